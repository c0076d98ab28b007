''' <summary>
''' frmMainForm, opened from the main window's menu, against the router stand-in.
''' </summary>
Public Class MainFormTests

    ''' <summary>
    ''' Starts the main window through StartProgram, which first disposes every open form, and then
    ''' clicks the menu button. Single fails the test unless that click leaves exactly one
    ''' frmMainForm open.
    ''' </summary>
    Private Shared Function OpenMainForm() As frmMainForm
        Dim f = StartProgram()
        ClickOn(f.cmdMainForm)
        Return Application.OpenForms.OfType(Of frmMainForm).Single
    End Function

    ''' <summary>
    ''' Fills the connection fields with the local router and user admin, then clicks Connect. The
    ''' empty default password is the one the router accepts, and "wrong" is passed to see a
    ''' refusal. The form is returned whether or not the connect succeeded, so the caller checks the
    ''' outcome.
    ''' </summary>
    Private Shared Function ConnectMainForm(Optional sPassword As String = "") As frmMainForm
        Dim m = OpenMainForm()
        m.txtHost.Text = "127.0.0.1"
        m.txtUser.Text = "admin"
        m.txtPassword.Text = sPassword
        ClickOn(m.cmdConnect)
        Return m
    End Function

    ''' <summary>
    ''' Rows are matched on their second column (SubItems(1)). Single fails the test if no row has
    ''' the name, or more than one does.
    ''' </summary>
    Private Shared Function Item(oList As ListView, sName As String) As ListViewItem
        Return oList.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = sName)
    End Function

    ''' <summary>
    ''' Callers need this before a context-menu item, because those items act on the list's selected
    ''' rows.
    ''' </summary>
    Private Shared Sub SelectOnly(oList As ListView, sName As String)
        ' As a user does, the list's tab is shown before choosing in it.
        Dim oPage As Control = oList.Parent
        ' The list must sit somewhere inside a TabPage. Otherwise the walk reaches Nothing and the
        ' next .Parent throws.
        Do Until TypeOf oPage Is TabPage
            oPage = oPage.Parent
        Loop
        ' A TabPage's parent is its TabControl. DoEvents then lets the tab change be handled
        ' before the selection is made.
        CType(oPage.Parent, TabControl).SelectedTab = oPage
        Application.DoEvents()
        ' Clearing first keeps a selection left from an earlier step from being acted on as well.
        oList.SelectedItems.Clear()
        Item(oList, sName).Selected = True
    End Sub

    <Fact>
    Public Sub Opens_ConnectsWithTheRightPasswordOnly_AndDisconnects()
        ' Dispose kills the router process, so each test starts against a router in its initial
        ' state.
        Using oRouter = RouterStandIn.Start()
            ' A refused connect leaves the form open, with the router's message in the status
            ' label, and leaves Disconnect disabled. The same form can therefore be retried.
            Dim m = ConnectMainForm("wrong")
            Assert.True(m.Visible)
            Assert.Contains("invalid user name or password", m.ToolStripStatusLabel6.Text)
            Assert.Equal("", m.txtIdentity.Text)
            Assert.False(m.cmdDisConnect.Enabled)

            ' The retry uses the empty password, which the router accepts for admin.
            m.txtPassword.Text = ""
            ClickOn(m.cmdConnect)
            Assert.Equal("Connected", m.ToolStripStatusLabel6.Text)
            Assert.Equal("MikroTik", m.txtIdentity.Text)
            Assert.True(m.cmdDisConnect.Enabled)

            ClickOn(m.cmdDisConnect)
            Assert.Equal("", m.txtIdentity.Text)
            Assert.False(m.cmdDisConnect.Enabled)
            ' ClickOn asserts the button is still enabled; without a connection it fills nothing.
            ClickOn(m.cmdIdentityRead)
            Assert.Equal("", m.txtIdentity.Text)
        End Using
    End Sub

    <Fact>
    Public Sub IdentityInternetNetwork_ReadAndSave_ResourcesAndTime()
        Using oRouter = RouterStandIn.Start()
            Dim m = ConnectMainForm()
            ' Connect alone fills the internet, internal and DHCP fields; no Read button has been
            ' clicked yet.
            Assert.Equal("203.0.113.7", m.txtInternet_IP.Text)
            Assert.Equal("ether1", m.txtInternet_Interface.Text)
            Assert.Equal("203.0.113.1", m.txtInternet_Gate.Text)
            Assert.Equal("192.168.88.1", m.txtInternal_IP.Text)
            Assert.Equal(Color.LightPink, m.txtInternal_IP.BackColor)
            ' The DHCP fields hold only the last octet of the pool's start and end addresses.
            Assert.Equal("10", m.txtDhcpStart.Text)
            Assert.Equal("254", m.txtDhcpStop.Text)

            m.txtIdentity.Text = "Branch-Router"
            ClickOn(m.cmdIdentitySave)
            ' Save is checked by reading the router directly, not the form.
            Assert.Equal("Branch-Router", oRouter.Print("/system/identity")(0)("name"))
            ' The router is changed behind the form, so Read must show the router's value rather
            ' than what the form held.
            oRouter.Command("/system/identity/set", "name", "Renamed")
            ClickOn(m.cmdIdentityRead)
            Assert.Equal("Renamed", m.txtIdentity.Text)

            oRouter.Command("/ip/cloud/set", "public-address", "198.51.100.9")
            ClickOn(m.cmdInternetRead)
            Assert.Equal("198.51.100.9", m.txtInternet_IP.Text)

            m.txtDhcpStart.Text = "100"
            m.txtDhcpStop.Text = "200"
            ClickOn(m.cmdNetworkSave)
            Assert.Equal("192.168.88.100-192.168.88.200", oRouter.Print("/ip/pool")(0)("ranges"))
            oRouter.Command("/ip/pool/set", ".id", "*1", "ranges", "192.168.88.50-192.168.88.60")
            ClickOn(m.cmdNetworkRead)
            Assert.Equal("50", m.txtDhcpStart.Text)
            Assert.Equal("60", m.txtDhcpStop.Text)

            ' The timers fill the resources again and show this PC's time.
            m.txtBoardName.Text = ""
            ' The board name is cleared first, so its return proves the form's timers refilled it.
            ' Wait pumps messages so those timers tick.
            Wait(2500)
            Assert.Equal("hAP ac2", m.txtBoardName.Text)
            Assert.Equal("7.12", m.txtVersion.Text)
            Assert.Equal("4 x 716MHz", m.txtCpuFrequency.Text)
            Assert.Equal(256, m.ProgressBarFreeMemory.Maximum)
            Assert.Equal(76, m.ProgressBarFreeMemory.Value)
            Assert.Equal(3, m.ProgressBarCPU.Value)
            ' ParseExact throws unless the label uses exactly this format. The 5-second window
            ' allows for the timer's delay.
            Assert.True(Math.Abs((Date.ParseExact(m.lblTime.Text, "yyyy-MM-dd HH:mm:ss", Nothing) - Now).TotalSeconds) < 5)
        End Using
    End Sub

    <Fact>
    Public Sub IpServices_ListEnableDisableSetAddressModify_AndFixRestrictsThemAll()
        Using oRouter = RouterStandIn.Start()
            Dim m = ConnectMainForm()
            ClickOn(m.cmdIpServices_Refresh)
            ' Column 2 holds the port, 3 the address and 4 the disabled flag.
            Assert.Equal("8", m.lblIpServices_Count.Text)
            Assert.Equal("23", Item(m.lstIPServices, "telnet").SubItems(2).Text)
            Assert.Equal("8291", Item(m.lstIPServices, "winbox").SubItems(2).Text)
            Assert.Equal("true", Item(m.lstIPServices, "www-ssl").SubItems(4).Text)

            SelectOnly(m.lstIPServices, "telnet")
            ClickOn(m.DisableToolStripMenuItem)
            Assert.Equal("true", oRouter.Print("/ip/service", "name", "telnet")(0)("disabled"))
            Assert.Equal("true", Item(m.lstIPServices, "telnet").SubItems(4).Text)

            SelectOnly(m.lstIPServices, "telnet")
            ClickOn(m.EnableToolStripMenuItem)
            Assert.Equal("false", oRouter.Print("/ip/service", "name", "telnet")(0)("disabled"))

            ' The answer is set before the click, because the input box opens during the click.
            ' TestKit's timer types the address and presses OK.
            AnswerDialogs(MsgBoxResult.Ok, "192.168.88.0/24")
            SelectOnly(m.lstIPServices, "ftp")
            ClickOn(m.SetAddressToolStripMenuItem)
            ' The prompt names the selected service.
            Assert.Contains("ftp", DialogTexts.Last)
            Assert.Equal("192.168.88.0/24", oRouter.Print("/ip/service", "name", "ftp")(0)("address"))

            ' Modify changes only the port; the service's empty address stays empty.
            AnswerDialogs(MsgBoxResult.Ok, "2222")
            SelectOnly(m.lstIPServices, "ssh")
            ClickOn(m.ModifyToolStripMenuItem)
            Dim oSsh = oRouter.Print("/ip/service", "name", "ssh")(0)
            Assert.Equal("2222", oSsh("port"))
            Assert.Equal("", oSsh("address"))
            Assert.Equal("2222", Item(m.lstIPServices, "ssh").SubItems(2).Text)

            ClickOn(m.cmdIpServices_Fix)
            ' Only enabled services are checked here.
            For Each oService In oRouter.Print("/ip/service", "disabled", "false")
                Assert.Equal(gsLocalSubNets, oService("address"))
            Next
            Assert.Equal(gsLocalSubNets, Item(m.lstIPServices, "winbox").SubItems(3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ScriptsAndScheduler_ListFixAndDeleteOnceConfirmed()
        Using oRouter = RouterStandIn.Start()
            ' The script is added before connecting, so the first Refresh counts exactly one.
            oRouter.Command("/system/script/add", "name", "Old_Script", "source", ":log info old")
            Dim m = ConnectMainForm()
            ClickOn(m.cmdScripts_Refresh)
            Assert.Equal("1", m.ToolStripStatusLabel10.Text)
            Assert.Equal(":log info old", Item(m.lstScripts, "Old_Script").SubItems(6).Text)

            ' Fix writes the four standard scripts beside the old one, so the count goes from 1 to
            ' 5.
            ClickOn(m.cmdScripts_Fix)
            For Each MyScript In {Script_enum.Auto_Upgrade_Firmware_Script, Script_enum.Script_Backup_And_FTP, Script_enum.Script_Update_Address_List_Good_Places, Script_enum.Backup_And_Email}
                Dim sName As String = ReturnScriptName(MyScript)
                Assert.Equal(MakeMikrotikScript(MyScript), oRouter.Print("/system/script", "name", sName).Single()("source"))
                Assert.Equal(sName, Item(m.lstScripts, sName).SubItems(1).Text)
            Next
            Assert.Equal("5", m.ToolStripStatusLabel10.Text)

            ' The scheduler count in the status bar must match the router's rows. Each of the four
            ' scripts must be named in some schedule's on-event.
            ClickOn(m.cmdScheduler_Fix)
            Dim oSchedules = oRouter.Print("/system/scheduler")
            Assert.Equal(oSchedules.Count.ToString, m.ToolStripStatusLabel5.Text)
            For Each MyScript In {Script_enum.Auto_Upgrade_Firmware_Script, Script_enum.Script_Backup_And_FTP, Script_enum.Script_Update_Address_List_Good_Places, Script_enum.Backup_And_Email}
                Assert.Contains(oSchedules, Function(s) s("on-event").Contains(ReturnScriptName(MyScript)))
            Next

            ' Delete asks for confirmation, and No leaves the script in place.
            AnswerDialogs(MsgBoxResult.No)
            SelectOnly(m.lstScripts, "Old_Script")
            ClickOn(m.cmdMikrotik_Delete)
            Assert.Single(oRouter.Print("/system/script", "name", "Old_Script"))

            ' The selection from the earlier SelectOnly still holds, so Yes deletes Old_Script and
            ' the count drops from 5 to 4.
            AnswerDialogs(MsgBoxResult.Yes)
            ClickOn(m.cmdMikrotik_Delete)
            Assert.Empty(oRouter.Print("/system/script", "name", "Old_Script"))
            Assert.Equal("4", m.ToolStripStatusLabel10.Text)
        End Using
    End Sub

End Class
