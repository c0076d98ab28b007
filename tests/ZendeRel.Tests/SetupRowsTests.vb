''' <summary>
''' The main window's set-up rows (Check, Set, Run), Check all / Set all, and a Set the
''' router refuses, against the router stand-in.
''' </summary>
Public Class SetupRowsTests

    ''' <summary>
    ''' Each row's label colour reports its state: LightPink after Check while the router differs,
    ''' and LightGreen once it matches. The test below reads all eleven labels through this helper.
    ''' </summary>
    Private Shared Function RowLabels(f As frmSetupRouter) As Label()
        Return {f.Label_AutoUpgrade, f.Label_BackupAndFtp, f.Label_BackupAndEmail, f.Label_UpdateGoodPlaces, f.Label_FirewallRules,
                f.Label_Block_DNS_Request_From_WAN, f.Label_BlockWinbox, f.Label_IP_Services, f.Label_EnableVPN, f.Label_SetEmail, f.Label_QOS}
    End Function

    <Fact>
    Public Sub ScriptRows_SetWritesScriptAndSchedules_RunRaisesRunCount()
        Using oRouter = RouterStandIn.Start()
            ' Saved before the program starts, so the FTP script is built with this host, as
            ' checked after the loop.
            SaveSetting("ZendeRel", "Setting", "FtpServer", "127.0.0.1")
            Dim f = ConnectProgram()
            ' Schedules is the number of scheduler entries whose on-event names the script: 2 for
            ' auto-upgrade and 1 for each of the others.
            Dim oRows = {New With {.Script = Script_enum.Auto_Upgrade_Firmware_Script, .cmdCheck = f.cmdAutoUpgrade_Check, .cmdSet = f.cmdAutoUpgrade_Set, .cmdRun = f.cmdAutoUpgrade_Run, .Label = f.Label_AutoUpgrade, .Schedules = 2},
                         New With {.Script = Script_enum.Script_Backup_And_FTP, .cmdCheck = f.cmdBackupAndFtp_Check, .cmdSet = f.cmdBackupAndFtp_Set, .cmdRun = f.cmdBackupAndFtp_Run, .Label = f.Label_BackupAndFtp, .Schedules = 1},
                         New With {.Script = Script_enum.Backup_And_Email, .cmdCheck = f.cmdBackupAndEmail_Check, .cmdSet = f.cmdBackupAndEmail_Set, .cmdRun = f.cmdBackupAndEmail_Run, .Label = f.Label_BackupAndEmail, .Schedules = 1},
                         New With {.Script = Script_enum.Script_Update_Address_List_Good_Places, .cmdCheck = f.cmdUpdateGoodPlaces_Check, .cmdSet = f.cmdUpdateGoodPlaces_Set, .cmdRun = f.cmdUpdateGoodPlaces_Run, .Label = f.Label_UpdateGoodPlaces, .Schedules = 1}}
            For Each oRow In oRows
                Dim sName As String = ReturnScriptName(oRow.Script)
                ' On the initial router none of these scripts exists, so Check gives pink.
                ClickOn(oRow.cmdCheck)
                Assert.Equal(Color.LightPink, oRow.Label.BackColor)
                ClickOn(oRow.cmdSet)
                Assert.Equal(Color.LightGreen, oRow.Label.BackColor)
                ' Set writes the exact text MakeMikrotikScript builds for the row and adds its
                ' schedules.
                Assert.Equal(MakeMikrotikScript(oRow.Script), oRouter.Print("/system/script", "name", sName).Single()("source"))
                Assert.Equal(oRow.Schedules, oRouter.Print("/system/scheduler", "on-event", sName).Count)
                ' One Run on the fresh script raises the router's run-count from 0 to 1.
                ClickOn(oRow.cmdRun)
                Assert.Equal("1", oRouter.Print("/system/script", "name", sName).Single()("run-count"))
                ' A script changed on the router is pink again until Set writes it back.
                oRouter.Command("/system/script/set", ".id", oRouter.Print("/system/script", "name", sName).Single()(".id"), "source", "changed")
                ClickOn(oRow.cmdCheck)
                Assert.Equal(Color.LightPink, oRow.Label.BackColor)
                ClickOn(oRow.cmdSet)
                Assert.Equal(Color.LightGreen, oRow.Label.BackColor)
                ' Writing back after a change must replace the source, not add a second script
                ' with the same name.
                Assert.Single(oRouter.Print("/system/script", "name", sName))
            Next

            ' The saved FTP host appears inside the script as a quoted local variable.
            Assert.Contains(":local backupftphost ""127.0.0.1""", oRouter.Print("/system/script", "name", ReturnScriptName(Script_enum.Script_Backup_And_FTP)).Single()("source"))

            ' Backup adds Script_Backup_To_Date_Now and runs it once without opening any dialog.
            ClickOn(f.cmdBackup)
            Dim oBackup = oRouter.Print("/system/script", "name", "Script_Backup_To_Date_Now").Single()
            Assert.Equal(MakeMikrotikScript(Script_enum.Backup_To_Date_Now), oBackup("source"))
            Assert.Equal("1", oBackup("run-count"))
            Assert.Empty(DialogTexts)
        End Using
    End Sub

    <Fact>
    Public Sub FirewallRules_SetAddsTheMissingStandardRulesInOrder()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ' One standard rule is added first, so Check must list only the rules that are still
            ' missing in the label's tooltip.
            oRouter.Command("/ip/firewall/filter/add", "chain", "input", "action", "accept", "protocol", "icmp", "comment", "Input Accept ICMP")
            ClickOn(f.cmdFirewallRules_Check)
            Assert.Equal(Color.LightPink, f.Label_FirewallRules.BackColor)
            Assert.Contains("Forward FastTrack", f.ToolTip1.GetToolTip(f.Label_FirewallRules))
            Assert.DoesNotContain("Input Accept ICMP", f.ToolTip1.GetToolTip(f.Label_FirewallRules))
            ClickOn(f.cmdFirewallRules_Set)
            Assert.Equal(Color.LightGreen, f.Label_FirewallRules.BackColor)
            Assert.Equal("", f.ToolTip1.GetToolTip(f.Label_FirewallRules))
            ' The first three filter rows were present before Set, the ICMP rule among them. Set
            ' appends the ten missing rules after them in exactly this order, so the tooltip is
            ' empty afterwards.
            Dim sComments = oRouter.Print("/ip/firewall/filter").Skip(3).Select(Function(r) r("comment")).ToArray
            Assert.Equal({"Input Accept Established Related", "Input Drop Invalid", "Input Accept To Local Loopback", "Input Drop All Not From LAN",
                          "Forward Accept In IpSec Policy", "Forward Accept Out IpSec Policy", "Forward FastTrack", "Forward Accept Established Related",
                          "Forward Drop Invalid", "Forward Drop From WAN Not DSTNATed"}, sComments)
            ' The last rule drops forwarded traffic from the WAN list unless its connection was
            ' destination-NATed.
            Dim oDrop = oRouter.Print("/ip/firewall/filter", "comment", "Forward Drop From WAN Not DSTNATed").Single()
            Assert.Equal("forward", oDrop("chain"))
            Assert.Equal("!dstnat", oDrop("connection-nat-state"))
            Assert.Equal("WAN", oDrop("in-interface-list"))
        End Using
    End Sub

    <Fact>
    Public Sub BlockDnsRequestFromWan_SetAddsTheRuleAndRunsTheMoveScript()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdBlockDnsRequestFromWan_Check)
            Assert.Equal(Color.LightPink, f.Label_Block_DNS_Request_From_WAN.BackColor)
            ClickOn(f.cmdBlockDnsRequestFromWan_Set)
            Assert.Equal(Color.LightGreen, f.Label_Block_DNS_Request_From_WAN.BackColor)
            ' The rule drops UDP port 53 arriving on the WAN interface list in the input chain.
            Dim oRule = oRouter.Print("/ip/firewall/filter", "comment", "Block DNS Request From WAN").Single()
            Assert.Equal({"input", "drop", "udp", "53", "WAN"}, {oRule("chain"), oRule("action"), oRule("protocol"), oRule("dst-port"), oRule("in-interface-list")})
            ' Set also leaves a script whose source is the move script, found by that source, and
            ' runs it once.
            Dim oMove = oRouter.Print("/system/script", "source", MakeMikrotikScript(Script_enum.MoveBlockDnsRequestFromWAN)).Single()
            Assert.Equal("1", oMove("run-count"))
        End Using
    End Sub

    <Fact>
    Public Sub IpServices_BlockWinboxThenEveryOtherEnabledService()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ' Both rows are checked before any Set, and both start pink.
            ClickOn(f.cmdBlockWinbox_Check)
            ClickOn(f.cmdIP_Services_Check)
            Assert.Equal(Color.LightPink, f.Label_BlockWinbox.BackColor)
            Assert.Equal(Color.LightPink, f.Label_IP_Services.BackColor)

            ' Setting the Winbox row restricts winbox only. ssh keeps its empty address, so the IP
            ' services row is still pink.
            ClickOn(f.cmdBlockWinbox_Set)
            Assert.Equal(Color.LightGreen, f.Label_BlockWinbox.BackColor)
            Assert.Equal(gsLocalSubNets, oRouter.Print("/ip/service", "name", "winbox").Single()("address"))
            Assert.Equal("", oRouter.Print("/ip/service", "name", "ssh").Single()("address"))
            ClickOn(f.cmdIP_Services_Check)
            Assert.Equal(Color.LightPink, f.Label_IP_Services.BackColor)

            ' Set restricts every enabled service to gsLocalSubNets, and disabled ones keep an
            ' empty address.
            ClickOn(f.cmdIP_Services_Set)
            Assert.Equal(Color.LightGreen, f.Label_IP_Services.BackColor)
            For Each oService In oRouter.Print("/ip/service")
                Assert.Equal(If(oService("disabled") = "true", "", gsLocalSubNets), oService("address"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub EnableVpnIn_SetEnablesTheL2tpServerAndLetsL2tpIpSecIn()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdEnableVpnIn_Check)
            Assert.Equal(Color.LightPink, f.Label_EnableVPN.BackColor)
            ClickOn(f.cmdEnableVpnIn_Set)
            Assert.Equal(Color.LightGreen, f.Label_EnableVPN.BackColor)
            ' Set turns on the L2TP server and adds two WAN input accepts: UDP 500, 1701 and 4500,
            ' plus the IPsec ESP protocol.
            Assert.Equal("yes", oRouter.Print("/interface/l2tp-server/server")(0)("enabled"))
            Assert.Single(oRouter.Print("/ip/firewall/filter", "chain", "input", "action", "accept", "protocol", "udp", "dst-port", "500,1701,4500", "in-interface-list", "WAN"))
            Assert.Single(oRouter.Print("/ip/firewall/filter", "chain", "input", "action", "accept", "protocol", "ipsec-esp", "in-interface-list", "WAN"))
        End Using
    End Sub

    <Fact>
    Public Sub Email_SetWritesTheSavedSettings()
        Using oRouter = RouterStandIn.Start()
            ' The e-mail settings must be saved before the program starts for Set to write them.
            SaveSetting("ZendeRel", "Setting", "EmailServer", "192.0.2.25")
            SaveSetting("ZendeRel", "Setting", "EmailPort", "587")
            SaveSetting("ZendeRel", "Setting", "EmailFrom", "router@mail.example")
            SaveSetting("ZendeRel", "Setting", "EmailUser", "router")
            Dim f = ConnectProgram()
            ClickOn(f.cmdEmail_Check)
            Assert.Equal(Color.LightPink, f.Label_SetEmail.BackColor)
            ClickOn(f.cmdEmail_Set)
            Assert.Equal(Color.LightGreen, f.Label_SetEmail.BackColor)
            Dim oEmail = oRouter.Print("/tool/e-mail")(0)
            Assert.Equal({"192.0.2.25", "587", "router@mail.example", "router"}, {oEmail("address"), oEmail("port"), oEmail("from"), oEmail("user")})
        End Using
    End Sub

    <Fact>
    Public Sub QOS_SetMarksTheClassesAndQueuesEachUnderGlobal()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdQOS_Check)
            Assert.Equal(Color.LightPink, f.Label_QOS.BackColor)
            ClickOn(f.cmdQOS_Set)
            Assert.Equal(Color.LightGreen, f.Label_QOS.BackColor)
            ' Set adds exactly three mark-packet rules. Each mark must have a single queue whose
            ' parent is global.
            Dim sMarks = oRouter.Print("/ip/firewall/mangle", "action", "mark-packet").Select(Function(r) r("new-packet-mark")).ToList
            Assert.Equal(3, sMarks.Count)
            For Each sMark In sMarks
                Assert.Single(oRouter.Print("/queue/tree", "parent", "global", "packet-mark", sMark))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CheckAll_ColoursEveryRow_SetAllTurnsThemGreen()
        Using oRouter = RouterStandIn.Start()
            ' E-mail settings are saved before the start so the e-mail row can be set along with
            ' the rest.
            SaveSetting("ZendeRel", "Setting", "EmailServer", "192.0.2.25")
            SaveSetting("ZendeRel", "Setting", "EmailPort", "25")
            Dim f = ConnectProgram()
            ClickOn(f.cmdCheckAll)
            Assert.All(RowLabels(f), Sub(l) Assert.Equal(Color.LightPink, l.BackColor))
            ClickOn(f.cmdSetAll)
            ' Labels are greyed after Set all, so the green that follows comes from Check all
            ' rather than from colours left by Set.
            For Each oLabel In RowLabels(f)
                oLabel.BackColor = Color.LightGray
            Next
            ClickOn(f.cmdCheckAll)
            Assert.All(RowLabels(f), Sub(l) Assert.Equal(Color.LightGreen, l.BackColor))
            ' Neither Check all nor Set all opened a dialog.
            Assert.Empty(DialogTexts)
        End Using
    End Sub

    <Fact>
    Public Sub Set_RefusedByTheRouter_ShowsItsMessageAndStaysPink()
        Using oRouter = RouterStandIn.Start()
            ' Host, user and password given on the command line connect at start without clicking
            ' Connect. The viewer login is refused writes by the router.
            Dim f = StartProgram("127.0.0.1", "viewer", "viewer")
            Assert.True(moConnection.IsOpened)
            ' The router's refusal arrives in a message box, which is answered Ok and whose text
            ' is kept in DialogTexts.
            AnswerDialogs(MsgBoxResult.Ok)
            ClickOn(f.cmdAutoUpgrade_Set)
            Assert.Contains("not enough permissions (9)", DialogTexts)
            Assert.Equal(Color.LightPink, f.Label_AutoUpgrade.BackColor)
            ' The refused Set writes nothing, and the row stays pink.
            Assert.Empty(oRouter.Print("/system/script"))
        End Using
    End Sub

End Class
