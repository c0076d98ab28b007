Imports System.IO
Imports System.Reflection

''' <summary>
''' The IP information lookup and the update download, against the web stand-in.
''' </summary>
Public Class IpInfoAndUpdateTests

    Private Shared Function IpInfoBoxes(f As frmSetupRouter) As String()
        Return {f.txtIpInfo_City.Text, f.txtIpInfo_Country.Text, f.txtIpInfo_HostName.Text, f.txtIpInfo_Location.Text,
                f.txtIpInfo_Organisation.Text, f.txtIpInfo_Postal.Text, f.txtIpInfo_Region.Text, f.txtIpInfo_TimeZone.Text}
    End Function

    Private Shared Sub PressEnter(oTextBox As TextBox)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oTextBox, {New KeyEventArgs(Keys.Enter)})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub GetInfoOnIp_ButtonAndEnter_FillTheBoxesFromTheAddressRange()
        Using oWeb = WebStandIn.Start()
            Dim f = StartProgram()
            f.txtGetInfoOnIP.Text = "40.100.51.198"
            ClickOn(f.cmdGetInfoOnIP)
            Assert.Equal({"Amsterdam", "NL", "40-100-51-198.example.net", "52.3740,4.8897", "AS64500 Example Cloud B.V.", "1012", "North Holland", "Europe/Amsterdam"}, IpInfoBoxes(f))

            f.txtGetInfoOnIP.Text = "81.40.1.2"
            PressEnter(f.txtGetInfoOnIP)
            Assert.Equal({"Madrid", "ES", "81-40-1-2.dyn.example.es", "40.4165,-3.7026", "AS64501 Example Telecom S.A.", "28001", "Madrid", "Europe/Madrid"}, IpInfoBoxes(f))
        End Using
    End Sub

    <Fact>
    Public Sub GetInfoOnIp_EmptyUnknownOrWrongAddress_LeavesTheBoxes()
        Using oWeb = WebStandIn.Start()
            Dim f = StartProgram()
            f.txtGetInfoOnIP.Text = "98.2.3.4"
            ClickOn(f.cmdGetInfoOnIP)
            Dim aBefore As String() = IpInfoBoxes(f)
            Assert.Equal("Denver", aBefore(0))

            ' Empty; in no range (the service answers "bogon"); no address (the service answers 404).
            For Each sAddress As String In {"", "10.1.2.3", "300.1.2.3"}
                f.txtGetInfoOnIP.Text = sAddress
                ClickOn(f.cmdGetInfoOnIP)
                Assert.Equal(aBefore, IpInfoBoxes(f))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Update_DownloadsTheInstaller_FillsTheBar_AndClosesTheWindow()
        Using oWeb = WebStandIn.Start()
            ' The program names the file LocalApplicationData & "\" & "ZendeRel_Install.exe";
            ' with MONO_IOMAP=all the backslash is a separator, so it lands inside that folder.
            Dim sInstaller As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ZendeRel_Install.exe")
            File.Delete(sInstaller)
            Dim f = StartProgram()
            ClickOn(f.cmdUpdate)
            Assert.Equal(WebStandIn.InstallerLength, New FileInfo(sInstaller).Length)
            Assert.Equal(f.ProgressBarDownload.Maximum, f.ProgressBarDownload.Value)
            Assert.True(f.IsDisposed)
        End Using
    End Sub

End Class

''' <summary>
''' The web stand-in (IP-information service and update server) on 127.0.0.1:8080 for one test,
''' with the program's IpInfoUrl and UpdateUrl settings pointing at it.
''' </summary>
Public Class WebStandIn
    Implements IDisposable

    Public Const Url As String = "http://127.0.0.1:8080"
    Public Const InstallerLength As Long = 262144

    Private moProcess As Process

    Public Shared Function Start() As WebStandIn
        SaveSetting("ZendeRel", "Setting", "IpInfoUrl", Url)
        SaveSetting("ZendeRel", "Setting", "UpdateUrl", Url & "/zips/Tools/ZendeRel/ZendeRel_Install.exe")
        Return New WebStandIn With {.moProcess = StartStandIn("WebStandIn", "8080")}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not moProcess.HasExited Then moProcess.Kill()
        moProcess.WaitForExit()
    End Sub
End Class
