Imports Newtonsoft.Json.Linq

Module modIpInfo
    Private msModuleName As String = "modIpInfo"

    Public Structure IpInfo_Struc
        Public IpAddress As String
        Public city As String
        Public country As String
        Public hostname As String
        Public loc As String
        Public org As String
        Public postal As String
        Public region As String
        Public timezone As String
    End Structure

    ''' <summary>
    ''' Looks X.IpAddress up at the IP-information web service (setting IpInfoUrl) and fills the
    ''' other fields. False when there is nothing to show: no address, an error, or a reply
    ''' without data (a reserved address answers only {"ip":"...","bogon":true}).
    ''' </summary>
    Public Function GetIpInfo(ByRef X As IpInfo_Struc) As Boolean
        Dim bReturn As Boolean = False
        Try
            ' An empty address would ask the service about this PC's own address.
            If X.IpAddress = "" Then Return False

            Dim sServiceUrl As String = GetSetting(My.Application.Info.AssemblyName, "Setting", "IpInfoUrl", "https://ipinfo.io")
            Dim sJson As String = ""
            Using oWebClient As New System.Net.WebClient
                sJson = oWebClient.DownloadString(sServiceUrl.TrimEnd("/"c) & "/" & X.IpAddress & "/json")
            End Using

            Dim oJson As JObject = JObject.Parse(sJson)
            X.city = ReturnString(oJson("city"))
            X.country = ReturnString(oJson("country"))
            X.hostname = ReturnString(oJson("hostname"))
            X.loc = ReturnString(oJson("loc"))
            X.org = ReturnString(oJson("org"))
            X.postal = ReturnString(oJson("postal"))
            X.region = ReturnString(oJson("region"))
            X.timezone = ReturnString(oJson("timezone"))

            bReturn = (X.city & X.country & X.hostname & X.loc & X.org & X.postal & X.region & X.timezone) <> ""
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetIpInfo", ex.Message, Erl, "", False)
        End Try
        Return bReturn
    End Function

End Module
