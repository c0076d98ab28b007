' Holds shared helpers for string encryption keyed by a module-wide value, null-tolerant
' conversion of values to text or numbers, launching a process with elevation, renewing a network
' adapter, confirming a deletion, and building GUID-shaped identifiers. Most routines catch their
' own exceptions and log them through WriteToErrorLog. The two identifier routines print the error
' with Debug.Print instead. After an error each routine returns its default: an empty string,
' False or 0.
Imports System.Net.NetworkInformation

Module modProgram
    Private msModuleName As String = "modProgram"

    ''' <summary>
    ''' This is a comma-separated list in CIDR notation, and the three defaults are the private IPv4
    ''' address blocks.
    ''' </summary>
    Public gsLocalSubNets As String = "10.0.0.0/8,172.16.0.0/12,192.168.0.0/16" ' this is default setting

    ''' <summary>
    ''' EncryptString and DecryptString read this field on every call and build a new Crypt_class
    ''' from it each time.
    ''' </summary>
    Public sEncryptionKey As String = "YOUR_ENCRYPTION_KEY"
    Public Function EncryptString(sStringToEncrypt As String) As String
        Dim sReturn As String = ""
        Try
            Dim encrypt = New Crypt_class(sEncryptionKey)
            sReturn = encrypt.EncryptData(sStringToEncrypt)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EncryptString", ex.Message, Erl, "", False)
        End Try
        Return sReturn
    End Function
    Public Function DecryptString(sStringToDecrypt As String) As String
        Dim sReturn As String = ""
        Try
            ' With VB string comparison, Nothing also equals String.Empty, so both empty and
            ' Nothing input are returned as they came in without building a decryptor.
            If sStringToDecrypt = String.Empty Then
                sReturn = sStringToDecrypt
            Else
                Dim decrypt = New Crypt_class(sEncryptionKey)
                sReturn = decrypt.DecryptData(sStringToDecrypt)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DecryptString", ex.Message, Erl, "", False)
        End Try
        Return sReturn
    End Function
    Public Function ReturnString(ByVal oValue As Object) As String
        Dim sReturn As String = ""
        Try
            ' A value of Nothing leaves the result as "". Anything else is converted with its own
            ' ToString.
            If oValue Is Nothing Then
            Else
                sReturn = oValue.ToString
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReturnString", ex.Message, Erl, "", False)
        End Try
        Return sReturn
    End Function
    Public Sub RunThisElevated(sPath As String, sArguments As String, Optional bCloseMainForm As Boolean = False, Optional bHide As Boolean = False)
        Try
            Dim startInfo As New ProcessStartInfo
            startInfo.FileName = sPath
            startInfo.Arguments = sArguments
            ' The Verb "runas" only takes effect when the shell starts the process, so
            ' UseShellExecute must stay True or the elevation request is ignored.
            startInfo.UseShellExecute = True
            startInfo.WorkingDirectory = Environment.CurrentDirectory
            If bHide Then startInfo.WindowStyle = ProcessWindowStyle.Hidden
            startInfo.Verb = "runas"
            Dim proc = System.Diagnostics.Process.Start(startInfo)
            ' End terminates this whole application at once and does not wait, so the launched
            ' program keeps running by itself.
            If bCloseMainForm Then
                End
            Else
                ' Blocks the calling thread until the launched program exits. If the elevation
                ' prompt is declined, Process.Start throws, the Catch logs it, and nothing is
                ' waited on.
                proc.WaitForExit()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RunThisElevated", ex.Message, Erl, "", False)
        End Try
    End Sub
    Public Sub MouseWait(MyForm As Form)
        MyForm.Cursor = Cursors.WaitCursor
    End Sub
    Public Sub MouseGo(MyForm As Form)
        MyForm.Cursor = Cursors.Default
    End Sub
    Public Function ResetNic(sName As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            ' Embedded quotes are removed from the name before it is wrapped in quotes, so the
            ' name reaches ipconfig as one argument. Shell waits up to 20000 ms. A True result
            ' means only that Shell did not throw, not that the renewal succeeded.
            Call Shell("ipconfig /renew """ & Replace(sName, """", "") & """", AppWinStyle.Hide, True, 20000)
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ResetNic", ex.Message, Erl, "", False)
        End Try
        Return bReturn
    End Function
    Public Function MakeZeroIfNull(oValue As Object, Optional ByVal ValueIfNull As Object = "") As Double
        Dim dReturn As Double = 0
        Try
            If oValue Is Nothing Then
            Else
                ' For example, "1, 234.5" becomes "1234.5" and returns 1234.5. Text that is not
                ' numeric returns ValueIfNull when that is non-empty, otherwise 0. Input of
                ' Nothing always returns 0, whatever ValueIfNull holds.
                oValue = oValue.ToString.Replace(",", "").Replace(" ", "")
                If IsNumeric(oValue) Then
                    dReturn = oValue
                Else
                    If CStr(ValueIfNull) <> "" Then dReturn = ValueIfNull
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MakeZeroIfNull", ex.Message, Erl, "", False)
        End Try
        Return dReturn
    End Function
    Public Function ConfirmDeletion(Optional sMessage As String = "Are you sure you want to delete?") As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim sReturn As MsgBoxResult = MsgBox(sMessage, MsgBoxStyle.YesNo)
            ' Any answer other than Yes returns False.
            If sReturn = MsgBoxResult.Yes Then
                bReturn = True
            Else
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ConfirmDeletion", ex.Message, Erl, "", False)
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Produces the 8-4-4-4-12 layout, 36 characters in all. Each section is cut from its own
    ''' freshly generated GUID.
    ''' </summary>
    Public Function GenerateSugarID() As String
        Dim sReturn As String = ""
        Try
            sReturn &= Create_Guid_Section(8)
            sReturn &= "-"
            sReturn &= Create_Guid_Section(4)
            sReturn &= "-"
            sReturn &= Create_Guid_Section(4)
            sReturn &= "-"
            sReturn &= Create_Guid_Section(4)
            sReturn &= "-"
            sReturn &= Create_Guid_Section(12)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function
    Private Function Create_Guid_Section(iLength As Integer) As String
        Dim sReturn As String = ""
        Try
            'start with an empty string 
            Dim sTempGuid As String = ""
            Dim iNumberOfNewIDsNecessary As Integer
            ' A GUID without its dashes supplies 32 hex digits. A length of 32 or less needs one
            ' GUID, while 40 needs 40 \ 32 + 1 = 2 GUIDs, whose 64 digits are then cut down to 40.
            If iLength <= 32 Then iNumberOfNewIDsNecessary = 1 Else iNumberOfNewIDsNecessary = iLength \ 32 + 1
            For i As Integer = 1 To iNumberOfNewIDsNecessary
                ' loop to get enough guid characters for our length 
                sTempGuid &= System.Guid.NewGuid.ToString
            Next

            'remove any extra dashes 
            sTempGuid = sTempGuid.Replace("-", "")

            'Trim down to the right number of Characters 
            sTempGuid = sTempGuid.Substring(0, iLength)
            ' A negative length makes Substring throw, and the function then returns "".
            sReturn = sTempGuid
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return sReturn
    End Function
End Module
