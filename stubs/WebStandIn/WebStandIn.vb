' Stand-in for the IP-information web service and the update server, on http://127.0.0.1:<port>/
' (port argument, default 8080). GET /<ip>/json (or /<ip>) answers from iprange.txt beside it the
' way the IP-information service does: the range holding the address gives city, region,
' country, loc, org, postal and timezone, the hostname is built from the address; an address in
' no range answers {"ip":"...","bogon":true}, a path that is no address a 404 error object.
' GET /<anything>.exe serves a generated installer file of miInstallerLength bytes.
' With --set-settings after the port it first points ZendeRel's IpInfoUrl and UpdateUrl settings
' at itself.
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Newtonsoft.Json.Linq

Module WebStandIn
    Private Const miInstallerLength As Integer = 262144

    Sub Main(args As String())
        Dim iPort As Integer = 8080
        If args.Length > 0 Then iPort = CInt(args(0))
        If args.Contains("--set-settings") Then
            SaveSetting("ZendeRel", "Setting", "IpInfoUrl", "http://127.0.0.1:" & iPort)
            SaveSetting("ZendeRel", "Setting", "UpdateUrl", "http://127.0.0.1:" & iPort & "/zips/Tools/ZendeRel/ZendeRel_Install.exe")
        End If
        Dim sRangeFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "iprange.txt")

        Dim oListener As New HttpListener
        oListener.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
        oListener.Start()
        Console.WriteLine("listening")

        Do
            Dim oContext As HttpListenerContext = oListener.GetContext()
            Try
                Answer(oContext, sRangeFile)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        Loop
    End Sub

    Private Sub Answer(oContext As HttpListenerContext, sRangeFile As String)
        Dim sPath As String = oContext.Request.Url.AbsolutePath
        Dim iStatus As Integer = 200
        Dim sType As String = "application/json; charset=utf-8"
        Dim bBody As Byte()

        If sPath.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then
            sType = "application/octet-stream"
            bBody = MakeInstaller()
        Else
            Dim lstSegments As New List(Of String)(sPath.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries))
            If lstSegments.Count > 0 AndAlso lstSegments(lstSegments.Count - 1) = "json" Then lstSegments.RemoveAt(lstSegments.Count - 1)
            ' No address asks about the asker's own address, as the real service does.
            If lstSegments.Count = 0 Then lstSegments.Add(CType(oContext.Request.RemoteEndPoint, IPEndPoint).Address.ToString)

            Dim oAddress As IPAddress = Nothing
            Dim oJson As JObject
            If lstSegments.Count = 1 AndAlso lstSegments(0).Split("."c).Length = 4 AndAlso IPAddress.TryParse(lstSegments(0), oAddress) AndAlso oAddress.AddressFamily = AddressFamily.InterNetwork Then
                oJson = LookUp(oAddress, sRangeFile)
            Else
                iStatus = 404
                oJson = New JObject(New JProperty("status", 404),
                                    New JProperty("error", New JObject(New JProperty("title", "Wrong ip"),
                                                                       New JProperty("message", "Please provide a valid IP address"))))
            End If
            bBody = Encoding.UTF8.GetBytes(oJson.ToString())
        End If

        Console.WriteLine(oContext.Request.HttpMethod & " " & sPath & " " & iStatus)
        oContext.Response.StatusCode = iStatus
        oContext.Response.ContentType = sType
        oContext.Response.ContentLength64 = bBody.Length
        oContext.Response.OutputStream.Write(bBody, 0, bBody.Length)
        oContext.Response.Close()
    End Sub

    Private Function LookUp(oAddress As IPAddress, sRangeFile As String) As JObject
        Dim sIp As String = oAddress.ToString
        Dim iAddress As UInteger = ToNumber(oAddress)
        For Each sLine As String In File.ReadAllLines(sRangeFile)
            If sLine.Trim = "" OrElse sLine.StartsWith("#") Then Continue For
            ' first|last|city|region|country|loc|org|postal|timezone|hostname pattern
            Dim sField As String() = sLine.Split("|"c)
            If iAddress >= ToNumber(IPAddress.Parse(sField(0))) AndAlso iAddress <= ToNumber(IPAddress.Parse(sField(1))) Then
                Return New JObject(New JProperty("ip", sIp),
                                   New JProperty("hostname", sField(9).Replace("*", sIp.Replace(".", "-"))),
                                   New JProperty("city", sField(2)),
                                   New JProperty("region", sField(3)),
                                   New JProperty("country", sField(4)),
                                   New JProperty("loc", sField(5)),
                                   New JProperty("org", sField(6)),
                                   New JProperty("postal", sField(7)),
                                   New JProperty("timezone", sField(8)))
            End If
        Next
        Return New JObject(New JProperty("ip", sIp), New JProperty("bogon", True))
    End Function

    Private Function ToNumber(oAddress As IPAddress) As UInteger
        Dim bBytes As Byte() = oAddress.GetAddressBytes()
        Return (CUInt(bBytes(0)) << 24) Or (CUInt(bBytes(1)) << 16) Or (CUInt(bBytes(2)) << 8) Or CUInt(bBytes(3))
    End Function

    Private Function MakeInstaller() As Byte()
        Dim bLine As Byte() = Encoding.ASCII.GetBytes("ZendeRel installer stand-in served by WebStandIn; not a program." & vbLf)
        Dim bBody(miInstallerLength - 1) As Byte
        For i As Integer = 0 To bBody.Length - 1
            bBody(i) = bLine(i Mod bLine.Length)
        Next
        Return bBody
    End Function
End Module
