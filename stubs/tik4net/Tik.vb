' Stand-in for the tik4net library, which no package registry here serves. It holds only the
' members ZendeRel calls, and speaks the RouterOS API (TCP port 8728) for them: a sentence is a
' list of length-prefixed words closed by an empty word; print takes ?name=value queries, the
' other verbs =name=value attributes; !re rows, !done, and !trap raised as an exception.
Imports System.Collections.Generic
Imports System.Net.Sockets
Imports System.Text

Namespace tik4net

    Public Enum TikConnectionType
        Api
        Api_v2
    End Enum

    Public Interface ITikReSentence
        ReadOnly Property Words As Dictionary(Of String, String)
        Function GetResponseField(sFieldName As String) As String
        Function GetId() As String
    End Interface

    Public Interface ITikCommand
        Function ExecuteList() As IEnumerable(Of ITikReSentence)
        Sub ExecuteNonQuery()
    End Interface

    Public Interface ITikConnection
        ReadOnly Property IsOpened As Boolean
        Sub Open(sHost As String, sUser As String, sPassword As String)
        Sub Close()
        Function CreateCommandAndParameters(sCommandText As String, ParamArray aNamesAndValues As String()) As ITikCommand
    End Interface

    Public Class TikCommandException
        Inherits Exception
        Public Sub New(sMessage As String)
            MyBase.New(sMessage)
        End Sub
    End Class

    Public NotInheritable Class ConnectionFactory
        Public Shared Function CreateConnection(ConnectionType As TikConnectionType) As ITikConnection
            ' The connection type is ignored, so both kinds get the same plain connection on port
            ' 8728, logging in with name and password in one /login sentence. tik4net instead
            ' picks the connection kind and its login method from the type given.
            Return New ApiConnection
        End Function
    End Class

    Friend Class ReSentence
        Implements ITikReSentence

        Private ReadOnly moWords As New Dictionary(Of String, String)

        Public ReadOnly Property Words As Dictionary(Of String, String) Implements ITikReSentence.Words
            Get
                Return moWords
            End Get
        End Property

        ''' <summary>
        ''' Field names are matched exactly, as the router sends them; a field the row lacks throws.
        ''' </summary>
        Public Function GetResponseField(sFieldName As String) As String Implements ITikReSentence.GetResponseField
            If Not moWords.ContainsKey(sFieldName) Then Throw New KeyNotFoundException("No field '" & sFieldName & "' in the reply.")
            Return moWords(sFieldName)
        End Function

        Public Function GetId() As String Implements ITikReSentence.GetId
            Return GetResponseField(".id")
        End Function

        Public Overrides Function ToString() As String
            Return "!re " & String.Join(" ", moWords.Select(Function(w) "=" & w.Key & "=" & w.Value))
        End Function
    End Class

    Friend Class ApiCommand
        Implements ITikCommand

        Private ReadOnly moConnection As ApiConnection
        Private ReadOnly moWords As New List(Of String)

        Public Sub New(oConnection As ApiConnection, sCommandText As String, aNamesAndValues As String())
            moConnection = oConnection
            moWords.Add(sCommandText)
            ' A print narrows its rows with queries; every other verb takes attributes. A pair
            ' whose value is Nothing was never set by the caller and is not sent.
            Dim sPrefix As String = If(sCommandText.EndsWith("/print"), "?", "=")
            If aNamesAndValues IsNot Nothing Then
                For i As Integer = 0 To aNamesAndValues.Length - 2 Step 2
                    If aNamesAndValues(i) IsNot Nothing AndAlso aNamesAndValues(i + 1) IsNot Nothing Then
                        moWords.Add(sPrefix & aNamesAndValues(i) & "=" & aNamesAndValues(i + 1))
                    End If
                Next
            End If
        End Sub

        Public Function ExecuteList() As IEnumerable(Of ITikReSentence) Implements ITikCommand.ExecuteList
            Return moConnection.Execute(moWords)
        End Function

        Public Sub ExecuteNonQuery() Implements ITikCommand.ExecuteNonQuery
            moConnection.Execute(moWords)
        End Sub
    End Class

    Friend Class ApiConnection
        Implements ITikConnection

        Private moClient As TcpClient
        Private moStream As NetworkStream
        Private mbOpened As Boolean
        Private ReadOnly moLock As New Object

        Public ReadOnly Property IsOpened As Boolean Implements ITikConnection.IsOpened
            Get
                Return mbOpened
            End Get
        End Property

        Public Sub Open(sHost As String, sUser As String, sPassword As String) Implements ITikConnection.Open
            Close()
            moClient = New TcpClient(sHost, 8728)
            moClient.ReceiveTimeout = 30000
            moStream = moClient.GetStream()
            Try
                Execute(New List(Of String) From {"/login", "=name=" & sUser, "=password=" & sPassword})
            Catch
                Close()
                Throw
            End Try
            mbOpened = True
        End Sub

        Public Sub Close() Implements ITikConnection.Close
            mbOpened = False
            If moClient IsNot Nothing Then moClient.Close()
            moClient = Nothing
            moStream = Nothing
        End Sub

        Public Function CreateCommandAndParameters(sCommandText As String, ParamArray aNamesAndValues As String()) As ITikCommand Implements ITikConnection.CreateCommandAndParameters
            Return New ApiCommand(Me, sCommandText, aNamesAndValues)
        End Function

        ''' <summary>
        ''' Sends one sentence and reads the reply up to !done. Calls from other threads wait
        ''' their turn, so their replies do not mix.
        ''' </summary>
        Friend Function Execute(oWords As List(Of String)) As List(Of ITikReSentence)
            SyncLock moLock
                If moStream Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
                Try
                    For Each sWord As String In oWords
                        WriteWord(sWord)
                    Next
                    WriteWord("")
                    Dim oRows As New List(Of ITikReSentence)
                    Dim sTrap As String = Nothing
                    Do
                        Dim oSentence As List(Of String) = ReadSentence()
                        Dim oRow As New ReSentence
                        For Each sWord As String In oSentence.Skip(1)
                            If sWord.StartsWith("=") Then
                                Dim iEqual As Integer = sWord.IndexOf("="c, 1)
                                oRow.Words(sWord.Substring(1, iEqual - 1)) = sWord.Substring(iEqual + 1)
                            End If
                        Next
                        Select Case oSentence(0)
                            Case "!re"
                                oRows.Add(oRow)
                            Case "!trap", "!fatal"
                                sTrap = If(oRow.Words.ContainsKey("message"), oRow.Words("message"), oSentence(0))
                                If oSentence(0) = "!fatal" Then Exit Do
                            Case "!done"
                                If oRow.Words.Count > 0 Then oRows.Add(oRow)
                                Exit Do
                        End Select
                    Loop
                    If sTrap IsNot Nothing Then Throw New TikCommandException(sTrap)
                    Return oRows
                Catch ex As System.IO.IOException
                    Close()
                    Throw
                End Try
            End SyncLock
        End Function

        Private Sub WriteWord(sWord As String)
            Dim aBytes As Byte() = Encoding.UTF8.GetBytes(sWord)
            Dim iLength As Long = aBytes.Length
            Dim aLength As Byte()
            If iLength < &H80 Then
                aLength = {CByte(iLength)}
            ElseIf iLength < &H4000 Then
                aLength = ToBytes(iLength Or &H8000, 2)
            ElseIf iLength < &H200000 Then
                aLength = ToBytes(iLength Or &HC00000, 3)
            ElseIf iLength < &H10000000 Then
                aLength = ToBytes(iLength Or &HE0000000L, 4)
            Else
                aLength = {CByte(&HF0)}.Concat(ToBytes(iLength, 4)).ToArray
            End If
            moStream.Write(aLength, 0, aLength.Length)
            moStream.Write(aBytes, 0, aBytes.Length)
        End Sub

        Private Shared Function ToBytes(iValue As Long, iCount As Integer) As Byte()
            Dim aBytes(iCount - 1) As Byte
            For i As Integer = 0 To iCount - 1
                aBytes(i) = CByte((iValue >> (8 * (iCount - 1 - i))) And &HFF)
            Next
            Return aBytes
        End Function

        Private Function ReadSentence() As List(Of String)
            Dim oWords As New List(Of String)
            Do
                Dim sWord As String = ReadWord()
                If sWord = "" Then
                    If oWords.Count > 0 Then Return oWords
                Else
                    oWords.Add(sWord)
                End If
            Loop
        End Function

        Private Function ReadWord() As String
            Dim iFirst As Integer = ReadByte()
            Dim iLength As Long
            If (iFirst And &H80) = 0 Then
                iLength = iFirst
            ElseIf (iFirst And &HC0) = &H80 Then
                iLength = ((iFirst And &H3F) << 8) Or ReadByte()
            ElseIf (iFirst And &HE0) = &HC0 Then
                iLength = ((iFirst And &H1F) << 16) Or (ReadByte() << 8) Or ReadByte()
            ElseIf (iFirst And &HF0) = &HE0 Then
                iLength = (CLng(iFirst And &HF) << 24) Or (ReadByte() << 16) Or (ReadByte() << 8) Or ReadByte()
            Else
                iLength = (CLng(ReadByte()) << 24) Or (ReadByte() << 16) Or (ReadByte() << 8) Or ReadByte()
            End If
            Dim aBytes(CInt(iLength) - 1) As Byte
            Dim iRead As Integer = 0
            While iRead < iLength
                Dim n As Integer = moStream.Read(aBytes, iRead, CInt(iLength) - iRead)
                If n <= 0 Then Throw New System.IO.IOException("The router closed the connection.")
                iRead += n
            End While
            Return Encoding.UTF8.GetString(aBytes)
        End Function

        Private Function ReadByte() As Integer
            Dim b As Integer = moStream.ReadByte()
            If b < 0 Then Throw New System.IO.IOException("The router closed the connection.")
            Return b
        End Function
    End Class

End Namespace
