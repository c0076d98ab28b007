''' <summary>
''' The start of the program and the main window's connection tab, against the router
''' stand-in.
''' </summary>
Public Class ConnectionTabTests

    <Fact>
    Public Sub Start_ShowsTitleAndTheSavedLogin()
        ' The encrypted form must differ from the plain text, and start-up is expected to decrypt
        ' it back into the password box.
        Dim sEncrypted As String = EncryptString("s3cret")
        Assert.NotEqual("s3cret", sEncrypted)
        ' These three values go into VB's SaveSetting store under ZendeRel/Setting, where start-up
        ' is expected to read them.
        SaveSetting("ZendeRel", "Setting", "Host", "127.0.0.1")
        SaveSetting("ZendeRel", "Setting", "User", "someone")
        SaveSetting("ZendeRel", "Setting", "Password", sEncrypted)
        Dim f = StartProgram()
        Assert.StartsWith("ZendeRel, v.", f.Text)
        Assert.Equal("127.0.0.1", f.txtHost.Text)
        Assert.Equal("someone", f.txtUser.Text)
        Assert.Equal("s3cret", f.txtPassword.Text)
        ' Loading the saved login alone must not open a connection.
        Assert.False(moConnection.IsOpened)
    End Sub

    <Fact>
    Public Sub Start_WithHostUserPassword_ConnectsAtOnceAndSavesTheLogin()
        Using oRouter = RouterStandIn.Start()
            Dim f = StartProgram("127.0.0.1", "admin", "")
            Assert.True(moConnection.IsOpened)
            Assert.Equal("MikroTik", f.txtIdentity.Text)
            Assert.Equal("admin", GetSetting("ZendeRel", "Setting", "User", ""))
            ' The default 'x' would make the check fail if nothing had been saved. Even an empty
            ' password is stored encrypted and must decrypt back to an empty string.
            Assert.Equal("", DecryptString(GetSetting("ZendeRel", "Setting", "Password", "x")))
        End Using
    End Sub

    <Fact>
    Public Sub Connect_FillsTheTab_AndDisconnectClearsIt()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            Assert.Equal("Connected", f.lblConnection.Text)
            Assert.Equal("MikroTik", f.txtIdentity.Text)
            Assert.Equal("203.0.113.7", f.txtInternet_IP.Text)
            Assert.Equal("ether1", f.txtInternet_Interface.Text)
            Assert.Equal("203.0.113.1", f.txtInternet_Gate.Text)
            Assert.Equal("203.0.113.7", f.txtInternet_Wan_IP.Text)
            Assert.Equal("192.168.88.1", f.txtInternal_IP.Text)
            Assert.Equal(Color.LightPink, f.txtInternal_IP.BackColor)
            Assert.Equal("10", f.txtDhcpStart.Text)
            Assert.Equal("254", f.txtDhcpStop.Text)
            ClickOn(f.cmdDisConnect)
            Assert.False(moConnection.IsOpened)
            ' Disconnect must also clear the fields that the connect filled.
            Assert.Equal("", f.txtIdentity.Text)
            Assert.Equal("", f.txtInternal_IP.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Connect_WithAWrongPassword_ShowsTheRefusal()
        Using oRouter = RouterStandIn.Start()
            Dim f = StartProgram()
            f.txtHost.Text = "127.0.0.1"
            f.txtUser.Text = "admin"
            f.txtPassword.Text = "wrong"
            ClickOn(f.cmdConnect)
            Assert.False(moConnection.IsOpened)
            Assert.Contains("invalid user name or password", f.lblStatus.Text)
            Assert.Equal("", f.txtIdentity.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Resources_ShowTheRouter_AndFixClockTurnsTheClockGreen()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ' Checking the box starts the resource loading, and the 2.5 second wait is expected to
            ' cover at least one load.
            f.chkResource_Activate.Checked = True
            Wait(2500)
            Assert.Equal("hAP ac2", f.txtBoardName.Text)
            Assert.Equal("7.12", f.txtVersion.Text)
            Assert.Equal("arm", f.txtArchitecture.Text)
            Assert.Equal("4 x 716MHz", f.txtCpuFrequency.Text)
            Assert.Matches("^\d+[wdhms]", f.txtUpTime.Text)
            Assert.Equal(256, f.ProgressBarFreeMemory.Maximum)
            Assert.Equal(76, f.ProgressBarFreeMemory.Value)
            Assert.Equal(Color.LightPink, f.lblTimeOnMikrotik.BackColor)
            ' West of UTC with daylight saving on: the router's gmt-offset already holds the DST hour.
            oRouter.Command("/system/clock/set", "gmt-offset", "-04:00", "dst-active", "true")
            ClickOn(f.cmdFixClock)
            Assert.Equal(Color.LightGreen, f.lblTimeOnMikrotik.BackColor)
            ' The date is compared in the router's lower-case MMM/dd/yyyy form at UTC minus four
            ' hours. That is the router's local date under the offset just set.
            Assert.Equal(Now.ToUniversalTime.AddHours(-4).ToString("MMM/dd/yyyy", Globalization.CultureInfo.InvariantCulture).ToLower, oRouter.Print("/system/clock")(0)("date"))

            ' A click on Disconnect while the resources load waits until the load is done.
            f.BeginInvoke(Sub() ClickOn(f.cmdDisConnect))
            ' OnTick is protected, so it is called through reflection to run one load on this
            ' thread. Right after it returns the connection must still be open. Only the DoEvents
            ' that follows lets the queued Disconnect run and close it.
            f.TimerResources.GetType.GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.TimerResources, {EventArgs.Empty})
            Assert.True(moConnection.IsOpened)
            Application.DoEvents()
            Assert.False(moConnection.IsOpened)
        End Using
    End Sub

    <Fact>
    Public Sub Identity_SaveIsHeldByTheRouter()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            f.txtIdentity.Text = "Office-Router"
            ClickOn(f.cmdIdentitySave)
            ' A print on /system/identity gives one row, whose name must hold the saved value.
            Assert.Equal("Office-Router", oRouter.Print("/system/identity")(0)("name"))
            oRouter.Command("/system/identity/set", "name", "Renamed")
            ClickOn(f.cmdIdentityRead)
            Assert.Equal("Renamed", f.txtIdentity.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Internet_CloudAndWan_CheckAndSet()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            Assert.Equal(Color.LightPink, f.Label_IP_Cloud.BackColor)
            ClickOn(f.cmdIP_Cloud_Set)
            Assert.Equal("yes", oRouter.Print("/ip/cloud")(0)("ddns-enabled"))
            Assert.Equal(Color.LightGreen, f.Label_IP_Cloud.BackColor)

            ClickOn(f.cmdCheckWAN)
            Assert.False(f.chkWanExists.Checked)
            ClickOn(f.cmdSetWAN)
            Assert.Single(oRouter.Print("/interface/list", "name", "WAN"))
            Assert.True(f.chkWanExists.Checked)

            ClickOn(f.cmdWanCheckMembers)
            ' The label text carries the member count, which is 0 before Set and 1 after it adds
            ' ether1.
            Assert.Equal("WAN Has (0) Member(s)", f.chkWanHasMembers.Text)
            ClickOn(f.cmdWanSetMembers)
            Assert.Single(oRouter.Print("/interface/list/member", "list", "WAN", "interface", "ether1"))
            Assert.Equal("WAN Has (1) Member(s)", f.chkWanHasMembers.Text)
            Assert.True(f.chkWanHasMembers.Checked)

            ' Changing the cloud's public address on the router shows that Read takes the internet
            ' IP from /ip/cloud.
            oRouter.Command("/ip/cloud/set", "public-address", "203.0.113.99")
            ClickOn(f.cmdInternetRead)
            Assert.Equal("203.0.113.99", f.txtInternet_IP.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Network_SaveWritesThePool_AndTheLabelsTick()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ' Clearing the box first proves that Get reads the address from the router again.
            f.txtInternal_IP.Text = ""
            ClickOn(f.cmdInternalIP_Get)
            Assert.Equal("192.168.88.1", f.txtInternal_IP.Text)
            f.txtDhcpStart.Text = "100"
            f.txtDhcpStop.Text = "200"
            ClickOn(f.cmdNetworkSave)
            Assert.Equal("192.168.88.100-192.168.88.200", oRouter.Print("/ip/pool")(0)("ranges"))
            Assert.Equal(Color.LightGreen, f.txtDhcpStart.BackColor)

            f.txtUser.Text = "x"
            f.txtPassword.Text = "y"
            ' The button must reset the login boxes to admin with an empty password.
            ClickOn(f.cmdLoginSet_Admin)
            Assert.Equal("admin", f.txtUser.Text)
            Assert.Equal("", f.txtPassword.Text)

            ' The wait is expected to cover the periodic status update, after which the label
            ' reads Online and the time label starts with today's date.
            Wait(5500)
            Assert.Equal("Online", f.lblConnection.Text)
            Assert.Equal(Now.ToString("yyyy-MM-dd"), f.lblTime.Text.Substring(0, 10))
        End Using
        Dim f2 = Application.OpenForms.OfType(Of frmSetupRouter).First
        Wait(5500)
        Assert.Equal("Not Connected", f2.lblConnection.Text)
    End Sub

    <Fact>
    Public Sub ChangeInternalIP_WritesTheNewNetworkAndRunsTheScript()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            Dim bOpened As Boolean = False
            ' The handler runs when the dialog shows. It checks that the fields were filled from
            ' the router, then types a new address and applies it.
            WhenDialogShows(Of frmChangeIpAddress)(
                Sub(d)
                    bOpened = d.txtOldInternal_IP.Text = "192.168.88.1" AndAlso d.txtIp_Address.Text = "bridge" AndAlso
                              d.txtPool.Text = "192.168.88.10-192.168.88.254" AndAlso d.txtDhcp_Network.Text = "192.168.88.0/24"
                    d.txtNewInternal_IP.Text = "10.20.30.254"
                    ClickOn(d.cmdInternalIPSet)
                End Sub)
            ClickOn(f.cmdInternalIP_Change)
            Assert.True(bOpened)
            Dim oNetwork = oRouter.Print("/ip/dhcp-server/network")(0)
            Assert.Equal("10.20.30.0/24", oNetwork("address"))
            Assert.Equal("10.20.30.254", oNetwork("gateway"))
            Assert.Equal("10.20.30.254", oNetwork("dns-server"))
            ' The pool keeps its last-octet bounds, 10 to 254, moved onto the new network.
            Assert.Equal("10.20.30.10-10.20.30.254", oRouter.Print("/ip/pool")(0)("ranges"))
            Dim oScript = oRouter.Print("/system/script", "name", "ChangeIpAddress").Single
            ' The script changes the address it finds by its old value. A run-count of 1 means it
            ' ran once.
            Assert.Contains("address=10.20.30.254/24 [find address=""192.168.88.1/24""]", oScript("source"))
            Assert.Equal("1", oScript("run-count"))
            ' After a successful apply, no change dialog may be left visible.
            Assert.False(Application.OpenForms.OfType(Of frmChangeIpAddress).Any(Function(d) d.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub ChangeInternalIP_RefusesAnInvalidAddress_AndStopsWhenTheRouterRefusesThePool()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            Dim sNetworkAfterInvalid As String = ""
            WhenDialogShows(Of frmChangeIpAddress)(
                Sub(d)
                    ' 300 is not a valid octet, so this first apply must stop with a dialog before
                    ' the router is changed.
                    d.txtNewInternal_IP.Text = "10.20.300.1"
                    ClickOn(d.cmdInternalIPSet)
                    sNetworkAfterInvalid = oRouter.Print("/ip/dhcp-server/network")(0)("address")
                    oRouter.Command("/ip/pool/remove", ".id", "*1")
                    d.txtNewInternal_IP.Text = "10.20.30.1"
                    ClickOn(d.cmdInternalIPSet)
                    d.Close()
                End Sub)
            ClickOn(f.cmdInternalIP_Change)
            ' Both refusals must appear as dialogs, in this order.
            Assert.Equal({"Invalid IP address", "no such item"}, DialogTexts.ToArray)
            Assert.Equal("192.168.88.0/24", sNetworkAfterInvalid)
            ' No script exists afterwards, so the refused change stopped before the script step.
            Assert.Empty(oRouter.Print("/system/script"))
        End Using
    End Sub

End Class
