' Stand-in for a MikroTik router answering the RouterOS API, for ZendeRel's runs and tests: the wire side.
' Usage: mono RouterStandIn.exe [datafile] [port]. It listens on 127.0.0.1 (port 8728 unless
' given), prints "listening" once it accepts connections, and serves each client on its own
' thread. A sentence is a list of words, each its byte length (1 to 5 bytes) then its UTF-8 bytes,
' closed by an empty word.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module modProgram

    Private moRouter As clsRouter

    Sub Main(aArgs As String())
        Dim sDataFile As String = If(aArgs.Length > 0, aArgs(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "router.txt"))
        Dim iPort As Integer = If(aArgs.Length > 1, CInt(aArgs(1)), 8728)
        moRouter = New clsRouter(sDataFile)
        Dim oListener As New TcpListener(IPAddress.Loopback, iPort)
        oListener.Start()
        Console.WriteLine("listening")
        Console.Out.Flush()
        Do
            Dim oClient As TcpClient = oListener.AcceptTcpClient()
            Dim oThread As New Thread(AddressOf ServeClient)
            oThread.IsBackground = True
            oThread.Start(oClient)
        Loop
    End Sub

    ''' <summary>
    ''' Answers one client's sentences until it hangs up. Its login lives only on this connection.
    ''' </summary>
    Private Sub ServeClient(oState As Object)
        Dim oClient As TcpClient = CType(oState, TcpClient)
        Dim sUser As String = Nothing
        Try
            Using oClient
                Dim oStream As NetworkStream = oClient.GetStream()
                Do
                    Dim oSentence As List(Of String) = ReadSentence(oStream)
                    If oSentence Is Nothing Then Exit Do
                    For Each oReply As List(Of String) In moRouter.Execute(oSentence, sUser)
                        For Each sWord As String In oReply
                            WriteWord(oStream, sWord)
                        Next
                        WriteWord(oStream, "")
                    Next
                Loop
            End Using
        Catch ex As IOException
            ' The client went away.
        Catch ex As Exception
            Console.Error.WriteLine("ServeClient: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads words up to the closing empty word; empty sentences are skipped. Nothing when the
    ''' client has closed the connection.
    ''' </summary>
    Private Function ReadSentence(oStream As Stream) As List(Of String)
        Dim oWords As New List(Of String)
        Do
            Dim iFirst As Integer = oStream.ReadByte()
            If iFirst < 0 Then Return Nothing
            Dim iLength As Long
            If (iFirst And &H80) = 0 Then
                iLength = iFirst
            ElseIf (iFirst And &HC0) = &H80 Then
                iLength = ReadLength(oStream, iFirst And &H3F, 1)
            ElseIf (iFirst And &HE0) = &HC0 Then
                iLength = ReadLength(oStream, iFirst And &H1F, 2)
            ElseIf (iFirst And &HF0) = &HE0 Then
                iLength = ReadLength(oStream, iFirst And &HF, 3)
            Else
                iLength = ReadLength(oStream, 0, 4)
            End If
            If iLength = 0 Then
                If oWords.Count > 0 Then Return oWords
            Else
                Dim aBytes(CInt(iLength) - 1) As Byte
                Dim iRead As Integer = 0
                While iRead < iLength
                    Dim iCount As Integer = oStream.Read(aBytes, iRead, CInt(iLength) - iRead)
                    If iCount <= 0 Then Return Nothing
                    iRead += iCount
                End While
                oWords.Add(Encoding.UTF8.GetString(aBytes))
            End If
        Loop
    End Function

    Private Function ReadLength(oStream As Stream, iStart As Long, iMoreBytes As Integer) As Long
        Dim iLength As Long = iStart
        For i As Integer = 1 To iMoreBytes
            Dim iByte As Integer = oStream.ReadByte()
            If iByte < 0 Then Throw New IOException("Connection closed.")
            iLength = (iLength << 8) Or iByte
        Next
        Return iLength
    End Function

    Private Sub WriteWord(oStream As Stream, sWord As String)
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
            aLength = {CByte(&HF0), CByte((iLength >> 24) And &HFF), CByte((iLength >> 16) And &HFF), CByte((iLength >> 8) And &HFF), CByte(iLength And &HFF)}
        End If
        oStream.Write(aLength, 0, aLength.Length)
        oStream.Write(aBytes, 0, aBytes.Length)
    End Sub

    Private Function ToBytes(iValue As Long, iCount As Integer) As Byte()
        Dim aBytes(iCount - 1) As Byte
        For i As Integer = 0 To iCount - 1
            aBytes(i) = CByte((iValue >> (8 * (iCount - 1 - i))) And &HFF)
        Next
        Return aBytes
    End Function

End Module
