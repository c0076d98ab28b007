Imports tik4net

Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

#Region "Set-up rows"

#Region "Scripts and their scheduler entries"
    ''' <summary>
    ''' The scheduler entries (Scheduler_enum) that run MyScript. Each runs the script by its name.
    ''' </summary>
    Private Shared Function ProgramSchedules(MyScript As Script_enum) As Schedule_Structure()
        ' Each entry's name is its Scheduler_enum member's text, which is the key
        ' SetProgramSchedules looks up, and on_event is the script's name, so the router runs the
        ' script by name. A script with no case here, such as Backup_To_Date_Now or
        ' MoveBlockDnsRequestFromWAN, falls out of the Select to the empty array at the end. So it
        ' gets no scheduler entries, and its row checks only the script.
        Try
            Dim sScript As String = ReturnScriptName(MyScript)
            Select Case MyScript
                ' Both entries run weekly ("1w"), 30 minutes apart, and both call the same script.
                Case Script_enum.Auto_Upgrade_Firmware_Script
                    ' The second run comes after the reboot of the first, for the routerboard upgrade.
                    Return {New Schedule_Structure With {.name = Scheduler_enum.Run_Auto_Upgrade_Firmware_Script.ToString, .start_time = "03:00:00", .interval = "1w", .on_event = sScript},
                            New Schedule_Structure With {.name = Scheduler_enum.Run_Auto_Upgrade_Firmware_Script2.ToString, .start_time = "03:30:00", .interval = "1w", .on_event = sScript}}
                Case Script_enum.Script_Backup_And_FTP
                    Return {New Schedule_Structure With {.name = Scheduler_enum.Script_Backup_And_FTP.ToString, .start_time = "02:00:00", .interval = "1d", .on_event = sScript}}
                Case Script_enum.Script_Update_Address_List_Good_Places
                    ' "startup" as start_time runs the script when the router boots and then every
                    ' day after that.
                    Return {New Schedule_Structure With {.name = Scheduler_enum.Update_Address_List_Good_Places.ToString, .start_time = "startup", .interval = "1d", .on_event = sScript}}
                Case Script_enum.Backup_And_Email
                    Return {New Schedule_Structure With {.name = Scheduler_enum.Run_Backup_And_EMail.ToString, .start_time = "02:30:00", .interval = "1w", .on_event = sScript}}
            End Select
        Catch ex As Exception
            WriteToErrorLog("frmSetupRouter", "ProgramSchedules", ex.Message, Erl, "", False)
        End Try
        ' Reached after an exception or for a script with no case. Callers then loop over nothing.
        Return {}
    End Function

    ''' <summary>
    ''' Adds or updates the scheduler entries that run MyScript (frmMainForm's scheduler fix calls
    ''' this too). False with the router's message in sReturn when it refuses one.
    ''' </summary>
    Friend Shared Function SetProgramSchedules(ByRef MyConnection As ITikConnection, MyScript As Script_enum, Optional ByRef sReturn As String = "") As Boolean
        ' Stays False when the catch runs, because the catch never assigns the result.
        SetProgramSchedules = False
        Try
            ' An empty schedule list skips the loop and returns True. Setting a script that has no
            ' schedules therefore succeeds.
            For Each oSchedule As Schedule_Structure In ProgramSchedules(MyScript)
                ' An entry is matched by name only. When one is found, its id goes into the
                ' structure so that InsertOrUpdateSchedulerEntry updates it instead of adding a
                ' second entry with the same name.
                Dim sID As String = GetID(MyConnection, Mikrotik_Module_enum.Scheduler, "name", oSchedule.name)
                If sID <> "" Then oSchedule.id = sID
                ' Stops at the first refusal. Entries already written stay on the router, and the
                ' later ones are not attempted.
                If InsertOrUpdateSchedulerEntry(MyConnection, oSchedule, sReturn) = False Then Return False
            Next
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            WriteToErrorLog("frmSetupRouter", "SetProgramSchedules", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Green when the router holds the script with the program's source and every scheduler entry
    ''' that runs it.
    ''' </summary>
    Private Sub CheckScriptRow(MyScript As Script_enum, MyLabel As Label)
        ' The script lookup receives the name together with the source MakeMikrotikScript builds
        ' now. A copy on the router made from an older source can therefore leave the row pink.
        Try
            SetStatus("Checking " & ProgramScriptName(MyScript) & "...", Color.Yellow)
            Dim X As New Script_Structure
            X.name = ProgramScriptName(MyScript)
            X.source = MakeMikrotikScript(MyScript)
            Dim bOK As Boolean = (GetIDFromSctructure(moConnection, Mikrotik_Module_enum.Scripts, X) <> "")
            For Each oSchedule As Schedule_Structure In ProgramSchedules(MyScript)
                ' A single missing scheduler entry is enough to turn the row pink, even when the
                ' script itself was found.
                If GetIDFromSctructure(moConnection, Mikrotik_Module_enum.Scheduler, oSchedule) = "" Then bOK = False
            Next
            MyLabel.BackColor = IIf(bOK, Color.LightGreen, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CheckScriptRow", ex.Message, Erl, "", False)
        End Try
        ' Outside the Try, so the status is reset even after an error.
        SetStatus("Done")
    End Sub

    ''' <summary>
    ''' Writes the script, then its scheduler entries, then re-checks the row. AndAlso skips the
    ''' schedules when the script is refused, so no entry is written for a script the router did not
    ''' take. sErr carries the message of whichever step failed, and success shows no message.
    ''' </summary>
    Private Sub SetScriptRow(MyScript As Script_enum, MyLabel As Label)
        Try
            SetStatus("Setting " & ProgramScriptName(MyScript) & "...", Color.Yellow)
            Dim sErr As String = ""
            If SetProgramScript(moConnection, MyScript, sErr) AndAlso SetProgramSchedules(moConnection, MyScript, sErr) Then
            Else
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetScriptRow", ex.Message, Erl, "", False)
        End Try
        ' The re-check runs on failure too, so the label shows what the router actually holds
        ' afterwards.
        CheckScriptRow(MyScript, MyLabel)
    End Sub

    ''' <summary>
    ''' Finds the script by name only, not by source. It runs whatever copy the router holds under
    ''' that name, so the Set row should have written the current one first.
    ''' </summary>
    Private Sub RunScriptRow(MyScript As Script_enum)
        Try
            SetStatus("Running " & ProgramScriptName(MyScript) & "...", Color.Yellow)
            ' Run_My_Script shows its own message when the router refuses.
            Run_My_Script(moConnection, GetID(moConnection, Mikrotik_Module_enum.Scripts, "name", ProgramScriptName(MyScript)))
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RunScriptRow", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    ''' <summary>
    ''' The Check and Set handlers take no parameters, which VB allows for Handles. This lets
    ''' cmdCheckAll_Click and cmdSetAll_Click call them directly. Each row passes its own
    ''' Script_enum and label.
    ''' </summary>
    Private Sub AutoUpgrade_Check() Handles cmdAutoUpgrade_Check.Click
        CheckScriptRow(Script_enum.Auto_Upgrade_Firmware_Script, Label_AutoUpgrade)
    End Sub

    Private Sub AutoUpgrade_Set() Handles cmdAutoUpgrade_Set.Click
        SetScriptRow(Script_enum.Auto_Upgrade_Firmware_Script, Label_AutoUpgrade)
    End Sub

    ''' <summary>
    ''' The Run buttons use full handler signatures and are not called by the all-rows buttons.
    ''' </summary>
    Private Sub cmdAutoUpgrade_Run_Click(sender As Object, e As EventArgs) Handles cmdAutoUpgrade_Run.Click
        RunScriptRow(Script_enum.Auto_Upgrade_Firmware_Script)
    End Sub

    Private Sub BackupAndFtp_Check() Handles cmdBackupAndFtp_Check.Click
        CheckScriptRow(Script_enum.Script_Backup_And_FTP, Label_BackupAndFtp)
    End Sub

    Private Sub BackupAndFtp_Set() Handles cmdBackupAndFtp_Set.Click
        SetScriptRow(Script_enum.Script_Backup_And_FTP, Label_BackupAndFtp)
    End Sub

    Private Sub cmdBackupAndFtp_Run_Click(sender As Object, e As EventArgs) Handles cmdBackupAndFtp_Run.Click
        RunScriptRow(Script_enum.Script_Backup_And_FTP)
    End Sub

    Private Sub BackupAndEmail_Check() Handles cmdBackupAndEmail_Check.Click
        CheckScriptRow(Script_enum.Backup_And_Email, Label_BackupAndEmail)
    End Sub

    Private Sub BackupAndEmail_Set() Handles cmdBackupAndEmail_Set.Click
        SetScriptRow(Script_enum.Backup_And_Email, Label_BackupAndEmail)
    End Sub

    Private Sub cmdBackupAndEmail_Run_Click(sender As Object, e As EventArgs) Handles cmdBackupAndEmail_Run.Click
        RunScriptRow(Script_enum.Backup_And_Email)
    End Sub

    Private Sub UpdateGoodPlaces_Check() Handles cmdUpdateGoodPlaces_Check.Click
        CheckScriptRow(Script_enum.Script_Update_Address_List_Good_Places, Label_UpdateGoodPlaces)
    End Sub

    Private Sub UpdateGoodPlaces_Set() Handles cmdUpdateGoodPlaces_Set.Click
        SetScriptRow(Script_enum.Script_Update_Address_List_Good_Places, Label_UpdateGoodPlaces)
    End Sub

    Private Sub cmdUpdateGoodPlaces_Run_Click(sender As Object, e As EventArgs) Handles cmdUpdateGoodPlaces_Run.Click
        RunScriptRow(Script_enum.Script_Update_Address_List_Good_Places)
    End Sub

    ''' <summary>
    ''' The backup script has no scheduler entries, so only the script is written before it runs
    ''' once. RunScriptRow sets its own status, and the final "Done" repeats its last one.
    ''' </summary>
    Private Sub cmdBackup_Click(sender As Object, e As EventArgs) Handles cmdBackup.Click
        Try
            SetStatus("Writing " & ProgramScriptName(Script_enum.Backup_To_Date_Now) & "...", Color.Yellow)
            Dim sErr As String = ""
            ' The script is rewritten on every click so that the run uses the current generated
            ' source.
            If SetProgramScript(moConnection, Script_enum.Backup_To_Date_Now, sErr) Then
                RunScriptRow(Script_enum.Backup_To_Date_Now)
            Else
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdBackup_Click", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub
#End Region

#Region "Firewall filter rows"
    ''' <summary>
    ''' The eleven standard filter rules, in the order of the bFirewallFilter* fields. A rule is
    ''' found on the router by its comment.
    ''' </summary>
    Private Function FirewallFilterRules() As Ip_Firewall_Filter_Sctructure()
        ' The array order matters in two ways. The indexes 0 to 10 must match the bFound reads in
        ' FirewallRules_Check and the bHave list in FirewallRules_Set. AddMissingEntries also
        ' writes missing rules in this order, and the router evaluates a chain's rules from the
        ' top. For example, FastTrack at index 7 comes before the forward accept of established
        ' traffic at index 8. "!LAN" negates the interface list.
        Return {New Ip_Firewall_Filter_Sctructure With {.comment = "Input Accept Established Related", .chain = "input", .action = "accept", .connection_state = "established,related"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Input Drop Invalid", .chain = "input", .action = "drop", .connection_state = "invalid"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Input Accept ICMP", .chain = "input", .action = "accept", .protocol = "icmp"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Input Accept To Local Loopback", .chain = "input", .action = "accept", .dst_address = "127.0.0.1"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Input Drop All Not From LAN", .chain = "input", .action = "drop", .in_interface_list = "!LAN"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Forward Accept In IpSec Policy", .chain = "forward", .action = "accept", .ipsec_policy = "in,ipsec"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Forward Accept Out IpSec Policy", .chain = "forward", .action = "accept", .ipsec_policy = "out,ipsec"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Forward FastTrack", .chain = "forward", .action = "fasttrack-connection", .connection_state = "established,related"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Forward Accept Established Related", .chain = "forward", .action = "accept", .connection_state = "established,related"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Forward Drop Invalid", .chain = "forward", .action = "drop", .connection_state = "invalid"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Forward Drop From WAN Not DSTNATed", .chain = "forward", .action = "drop", .connection_state = "new", .connection_nat_state = "!dstnat", .in_interface_list = "WAN"}}
    End Function

    ''' <summary>
    ''' The input rules that let L2TP/IPsec in from the WAN list.
    ''' </summary>
    Private Function VpnFilterRules() As Ip_Firewall_Filter_Sctructure()
        ' UDP 500, 1701 and 4500 are the IKE, L2TP and IPsec NAT-traversal ports, and ipsec-esp
        ' carries the encrypted traffic. EnableVpnIn_Check needs both rules for a green row.
        Return {New Ip_Firewall_Filter_Sctructure With {.comment = "Accept L2TP IpSec From WAN", .chain = "input", .action = "accept", .protocol = "udp", .dst_port = "500,1701,4500", .in_interface_list = "WAN"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Accept IpSec ESP From WAN", .chain = "input", .action = "accept", .protocol = "ipsec-esp", .in_interface_list = "WAN"}}
    End Function

    ''' <summary>
    ''' A one-element array, so the rule can go through FirewallFiltersFound and AddMissingEntries
    ''' like the other rule lists. The check reads index 0.
    ''' </summary>
    Private Function BlockDnsFilterRules() As Ip_Firewall_Filter_Sctructure()
        ' The comment is the one MakeMikrotikScript's MoveBlockDnsRequestFromWAN looks for.
        Return {New Ip_Firewall_Filter_Sctructure With {.comment = "Block DNS Request From WAN", .chain = "input", .action = "drop", .protocol = "udp", .dst_port = "53", .in_interface_list = "WAN"}}
    End Function

    ''' <summary>
    ''' For each key, whether a row of the module has it in sKeyField.
    ''' </summary>
    Private Function EntriesFound(WhatModule As Mikrotik_Module_enum, sKeyField As String, sKeys As String()) As Boolean()
        ' One flag per key, all False until a row matches. Example: keys {"A","B"} with rows whose
        ' field holds "B" and "C" give {False, True}. A duplicate row just sets the same flag
        ' again. If reading the module throws, the catch returns the flags as they stand, so
        ' callers count the unread keys as missing.
        Dim bFound(sKeys.Length - 1) As Boolean
        Try
            Dim oDataTable As New DataTable
            MikrotikToDataTable(moConnection, oDataTable, WhatModule)
            For Each oRow As DataRow In oDataTable.Rows
                For i As Integer = 0 To sKeys.Length - 1
                    ' An exact string comparison of the whole field against the key.
                    If oRow(sKeyField).ToString = sKeys(i) Then bFound(i) = True
                Next
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EntriesFound", ex.Message, Erl, "", False)
        End Try
        Return bFound
    End Function

    ''' <summary>
    ''' The keys are the rules' comments, in rule order, so result index i belongs to oRules(i).
    ''' </summary>
    Private Function FirewallFiltersFound(oRules As Ip_Firewall_Filter_Sctructure()) As Boolean()
        Return EntriesFound(Mikrotik_Module_enum.IP_Firewall_Filter, "comment", oRules.Select(Function(oRule) oRule.comment).ToArray)
    End Function

    ''' <summary>
    ''' Adds to the module, in order, the entries the router lacks (filter rules, mangle rules,
    ''' queues). False with the router's message in sErr when it refuses one.
    ''' </summary>
    Private Function AddMissingEntries(Of T)(WhatModule As Mikrotik_Module_enum, oEntries As T(), bHave As Boolean(), ByRef sErr As String) As Boolean
        ' Stays False when the catch runs, with the exception text in sErr.
        AddMissingEntries = False
        Try
            ' bHave(i) must describe oEntries(i), and it must be at least as long as oEntries. The
            ' generic T lets filter rules, mangle rules and queues share this loop.
            For i As Integer = 0 To oEntries.Length - 1
                If bHave(i) = False Then
                    ' Entries are written one at a time in array order, and the first refusal ends
                    ' the loop. Entries added before it stay on the router.
                    If WriteToMikrotik(moConnection, WhatModule, oEntries(i), sErr) = False Then Return False
                End If
            Next
            Return True
        Catch ex As Exception
            sErr = ex.Message
            WriteToErrorLog(msModuleName, "AddMissingEntries", ex.Message, Erl, "", False)
        End Try
    End Function

    Private Sub FirewallRules_Check() Handles cmdFirewallRules_Check.Click
        Try
            SetStatus("Checking Firewall Rules...", Color.Yellow)
            Dim oRules() As Ip_Firewall_Filter_Sctructure = FirewallFilterRules()
            Dim bFound() As Boolean = FirewallFiltersFound(oRules)
            ' These assignments follow the order of FirewallFilterRules. Reordering that array
            ' means moving these lines and the bHave list in FirewallRules_Set with it.
            bFirewallFilterAcceptEstablish = bFound(0)
            bFirewallFilterDropInputInvalid = bFound(1)
            bFirewallFilterAcceptICMP = bFound(2)
            bFirewallFilterAcceptLocalLoopback = bFound(3)
            bFirewallFilterDropNotFromLAN = bFound(4)
            bFirewallFilterAcceptInIpSec = bFound(5)
            bFirewallFilterAcceptOutIpSec = bFound(6)
            bFirewallFilterFastTrack = bFound(7)
            bFirewallFilterAcceptEstablished = bFound(8)
            bFirewallFilterDropForwardInvalid = bFound(9)
            bFirewallFilterDropWanNotDstNat = bFound(10)
            ' Cleared first, so comments from an earlier check do not carry over.
            sFirewallFilterMissing = ""
            For i As Integer = 0 To oRules.Length - 1
                ' Each missing rule adds its comment plus a line break. The tooltip then lists one
                ' missing rule per line.
                If bFound(i) = False Then sFirewallFilterMissing &= oRules(i).comment & vbCrLf
            Next
            ' Green only when no comment was added, that is, all eleven rules were found.
            Label_FirewallRules.BackColor = IIf(sFirewallFilterMissing = "", Color.LightGreen, Color.LightPink)
            ToolTip1.SetToolTip(Label_FirewallRules, sFirewallFilterMissing)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FirewallRules_Check", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    Private Sub FirewallRules_Set() Handles cmdFirewallRules_Set.Click
        Try
            ' The check first, so the fields tell what the router lacks now.
            FirewallRules_Check()
            SetStatus("Setting Firewall Rules...", Color.Yellow)
            ' Built in the same order as FirewallFilterRules, so AddMissingEntries pairs each flag
            ' with its rule.
            Dim bHave() As Boolean = {bFirewallFilterAcceptEstablish, bFirewallFilterDropInputInvalid, bFirewallFilterAcceptICMP, bFirewallFilterAcceptLocalLoopback,
                                      bFirewallFilterDropNotFromLAN, bFirewallFilterAcceptInIpSec, bFirewallFilterAcceptOutIpSec, bFirewallFilterFastTrack,
                                      bFirewallFilterAcceptEstablished, bFirewallFilterDropForwardInvalid, bFirewallFilterDropWanNotDstNat}
            Dim sErr As String = ""
            If AddMissingEntries(Mikrotik_Module_enum.IP_Firewall_Filter, FirewallFilterRules(), bHave, sErr) = False Then MsgBox(sErr)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FirewallRules_Set", ex.Message, Erl, "", False)
        End Try
        ' Refreshes the fields, the label and the tooltip from the router after the write.
        FirewallRules_Check()
    End Sub

    Private Sub BlockDnsRequestFromWan_Check() Handles cmdBlockDnsRequestFromWan_Check.Click
        Try
            SetStatus("Checking Block DNS Request From WAN...", Color.Yellow)
            Label_Block_DNS_Request_From_WAN.BackColor = IIf(FirewallFiltersFound(BlockDnsFilterRules())(0), Color.LightGreen, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BlockDnsRequestFromWan_Check", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    Private Sub BlockDnsRequestFromWan_Set() Handles cmdBlockDnsRequestFromWan_Set.Click
        Try
            SetStatus("Setting Block DNS Request From WAN...", Color.Yellow)
            Dim sErr As String = ""
            ' The rule is added at the end of the filter; the move script puts it near the top.
            If AddMissingEntries(Mikrotik_Module_enum.IP_Firewall_Filter, BlockDnsFilterRules(), FirewallFiltersFound(BlockDnsFilterRules()), sErr) AndAlso SetProgramScript(moConnection, Script_enum.MoveBlockDnsRequestFromWAN, sErr) Then
                RunScriptRow(Script_enum.MoveBlockDnsRequestFromWAN)
            Else
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BlockDnsRequestFromWan_Set", ex.Message, Erl, "", False)
        End Try
        BlockDnsRequestFromWan_Check()
    End Sub

    Private Sub EnableVpnIn_Check() Handles cmdEnableVpnIn_Check.Click
        Try
            SetStatus("Checking L2TP Server...", Color.Yellow)
            Dim bOK As Boolean = False
            Dim oDataTable As New DataTable
            ' The L2TP server settings come back as one row, and only row 0 is read. When reading
            ' fails, bOK stays False and the row is pink.
            If MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.Interface_L2tp_Server_Server) Then
                ' The router answers yes/no or true/false depending on its version.
                bOK = (oDataTable.Rows(0)("enabled").ToString = "yes" Or oDataTable.Rows(0)("enabled").ToString = "true")
            End If
            ' Even with the server enabled, a single missing VPN rule turns the row pink.
            If FirewallFiltersFound(VpnFilterRules()).Contains(False) Then bOK = False
            Label_EnableVPN.BackColor = IIf(bOK, Color.LightGreen, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EnableVpnIn_Check", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    Private Sub EnableVpnIn_Set() Handles cmdEnableVpnIn_Set.Click
        Try
            SetStatus("Setting L2TP Server...", Color.Yellow)
            Dim sErr As String = ""
            ' Only enabled is set on the structure before it is written.
            Dim X As New Interface_L2tp_Server_Server_Structure
            X.enabled = "yes"
            ' Written with UseIDField:=False, as the server settings are read as one row rather
            ' than a list. The filter rules are added only after the server write succeeds.
            If WriteToMikrotik(moConnection, Mikrotik_Module_enum.Interface_L2tp_Server_Server, X, sErr, UseIDField:=False) AndAlso AddMissingEntries(Mikrotik_Module_enum.IP_Firewall_Filter, VpnFilterRules(), FirewallFiltersFound(VpnFilterRules()), sErr) Then
            Else
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EnableVpnIn_Set", ex.Message, Erl, "", False)
        End Try
        EnableVpnIn_Check()
    End Sub
#End Region

#Region "IP services"
    ''' <summary>
    ''' The services of the row (winbox, or every other enabled one) that are reachable from more
    ''' than gsLocalSubNets; Nothing when the router lists none of them.
    ''' </summary>
    Private Function IpServicesToRestrict(bWinbox As Boolean) As List(Of String)
        ' The condition picks rows in two ways. With bWinbox True, it picks only the "winbox" row,
        ' whether disabled or not. With bWinbox False, it picks every other row whose disabled
        ' field is not "true". For example, a disabled "telnet" row is skipped on the services
        ' row, and an enabled "api" row is picked.
        Dim oNames As New List(Of String)
        Dim bListed As Boolean = False
        Try
            Dim oDataTable As New DataTable
            MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.IpService)
            For Each oRow As DataRow In oDataTable.Rows
                Dim sName As String = oRow("name").ToString
                If (sName = "winbox") = bWinbox And (bWinbox Or oRow("disabled").ToString <> "true") Then
                    bListed = True
                    ' The whole address field must equal gsLocalSubNets exactly. Any other text,
                    ' including an empty field, puts the service on the list to restrict.
                    If oRow("address").ToString <> gsLocalSubNets Then oNames.Add(sName)
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "IpServicesToRestrict", ex.Message, Erl, "", False)
        End Try
        ' Nothing means no row matched the selection, and an empty list means every selected
        ' service already equals gsLocalSubNets. Callers tell these cases apart.
        If bListed Then Return oNames Else Return Nothing
    End Function

    Private Sub CheckIpServicesRow(bWinbox As Boolean, MyLabel As Label)
        Try
            SetStatus("Checking IP Services...", Color.Yellow)
            Dim oNames As List(Of String) = IpServicesToRestrict(bWinbox)
            ' Green needs both a matching service and none left to restrict. Nothing also shows
            ' pink.
            MyLabel.BackColor = IIf(oNames IsNot Nothing AndAlso oNames.Count = 0, Color.LightGreen, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CheckIpServicesRow", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    Private Sub SetIpServicesRow(bWinbox As Boolean, MyLabel As Label)
        Try
            SetStatus("Setting IP Services...", Color.Yellow)
            Dim sErr As String = ""
            Dim oNames As List(Of String) = IpServicesToRestrict(bWinbox)
            ' Nothing gives the loop no names, so nothing is written and the re-check shows pink.
            If oNames IsNot Nothing Then
                For Each sName As String In oNames
                    ' Each service is restricted by name. The first refusal shows its message and
                    ' stops the remaining names.
                    If RestrictIpServices(moConnection, sName, sErr) = False Then
                        MsgBox(sErr)
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetIpServicesRow", ex.Message, Erl, "", False)
        End Try
        CheckIpServicesRow(bWinbox, MyLabel)
    End Sub

    ''' <summary>
    ''' True selects the winbox row, and False selects the other enabled services.
    ''' </summary>
    Private Sub BlockWinbox_Check() Handles cmdBlockWinbox_Check.Click
        CheckIpServicesRow(True, Label_BlockWinbox)
    End Sub

    Private Sub BlockWinbox_Set() Handles cmdBlockWinbox_Set.Click
        SetIpServicesRow(True, Label_BlockWinbox)
    End Sub

    Private Sub IP_Services_Check() Handles cmdIP_Services_Check.Click
        CheckIpServicesRow(False, Label_IP_Services)
    End Sub

    Private Sub IP_Services_Set() Handles cmdIP_Services_Set.Click
        SetIpServicesRow(False, Label_IP_Services)
    End Sub
#End Region

#Region "E-mail and QOS"
    Private Sub Email_Check() Handles cmdEmail_Check.Click
        Try
            SetStatus("Checking E-Mail...", Color.Yellow)
            Dim bOK As Boolean = False
            Dim oDataTable As New DataTable
            If MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.Email) Then
                Dim sAddress As String = oDataTable.Rows(0)("address").ToString
                bOK = (sAddress <> "" And sAddress <> "0.0.0.0" And oDataTable.Rows(0)("port").ToString <> "")
            End If
            Label_SetEmail.BackColor = IIf(bOK, Color.LightGreen, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Email_Check", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    Private Sub Email_Set() Handles cmdEmail_Set.Click
        Try
            SetStatus("Setting E-Mail...", Color.Yellow)
            Dim sErr As String = ""
            Dim X As New Email_Structure
            ' The values are read from the program's stored settings under "Setting". A missing
            ' key gives an empty string, which is written as it stands and leaves the check pink.
            X.address = GetSetting(My.Application.Info.AssemblyName, "Setting", "EmailServer", "")
            X.port = GetSetting(My.Application.Info.AssemblyName, "Setting", "EmailPort", "")
            X.from = GetSetting(My.Application.Info.AssemblyName, "Setting", "EmailFrom", "")
            X.user = GetSetting(My.Application.Info.AssemblyName, "Setting", "EmailUser", "")
            ' Written without the id field, like the L2TP server settings, because this is a
            ' single settings row.
            If WriteToMikrotik(moConnection, Mikrotik_Module_enum.Email, X, sErr, UseIDField:=False) = False Then MsgBox(sErr)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Email_Set", ex.Message, Erl, "", False)
        End Try
        Email_Check()
    End Sub

    ''' <summary>
    ''' A packet mark per class of traffic, found by comment.
    ''' </summary>
    Private Function QosMangleRules() As Ip_Firewall_Mangle_Structure()
        ' Each new_packet_mark must match a packet_mark in QosQueues. With passthrough "no", a
        ' packet marked by one rule leaves the mangle chain there and is not re-marked by a later
        ' rule. UDP 53 is DNS, TCP 3389 is RDP, and TCP 80 and 443 are web.
        Return {New Ip_Firewall_Mangle_Structure With {.comment = "QOS Mark DNS", .chain = "forward", .action = "mark-packet", .new_packet_mark = "dns", .passthrough = "no", .protocol = "udp", .dst_port = "53"},
                New Ip_Firewall_Mangle_Structure With {.comment = "QOS Mark RDP", .chain = "forward", .action = "mark-packet", .new_packet_mark = "rdp", .passthrough = "no", .protocol = "tcp", .dst_port = "3389"},
                New Ip_Firewall_Mangle_Structure With {.comment = "QOS Mark Web", .chain = "forward", .action = "mark-packet", .new_packet_mark = "web", .passthrough = "no", .protocol = "tcp", .dst_port = "80,443"}}
    End Function

    ''' <summary>
    ''' A queue per packet mark under global, found by name.
    ''' </summary>
    Private Function QosQueues() As Queue_Tree_Structure()
        ' In a queue tree, a lower priority number is served first. That puts DNS (1) ahead of RDP
        ' (2) and web (4).
        Return {New Queue_Tree_Structure With {.name = "QOS DNS", .parent = "global", .packet_mark = "dns", .priority = "1"},
                New Queue_Tree_Structure With {.name = "QOS RDP", .parent = "global", .packet_mark = "rdp", .priority = "2"},
                New Queue_Tree_Structure With {.name = "QOS Web", .parent = "global", .packet_mark = "web", .priority = "4"}}
    End Function

    Private Sub QOS_Check() Handles cmdQOS_Check.Click
        Try
            SetStatus("Checking QOS...", Color.Yellow)
            ' Mangle rules are matched by comment and queues by name. All six must be present for
            ' green.
            Dim bOK As Boolean = Not EntriesFound(Mikrotik_Module_enum.IP_Firewall_Mangle, "comment", QosMangleRules().Select(Function(oRule) oRule.comment).ToArray).Contains(False)
            If EntriesFound(Mikrotik_Module_enum.Queue_Tree, "name", QosQueues().Select(Function(oQueue) oQueue.name).ToArray).Contains(False) Then bOK = False
            Label_QOS.BackColor = IIf(bOK, Color.LightGreen, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "QOS_Check", ex.Message, Erl, "", False)
        End Try
        SetStatus("Done")
    End Sub

    Private Sub QOS_Set() Handles cmdQOS_Set.Click
        Try
            SetStatus("Setting QOS...", Color.Yellow)
            Dim sErr As String = ""
            Dim oRules() As Ip_Firewall_Mangle_Structure = QosMangleRules()
            Dim oQueues() As Queue_Tree_Structure = QosQueues()
            ' Each EntriesFound result is taken at the moment of the call. Queues are added only
            ' after every missing mangle rule was written, and a refusal in either step shows its
            ' message.
            If AddMissingEntries(Mikrotik_Module_enum.IP_Firewall_Mangle, oRules, EntriesFound(Mikrotik_Module_enum.IP_Firewall_Mangle, "comment", oRules.Select(Function(oRule) oRule.comment).ToArray), sErr) AndAlso
               AddMissingEntries(Mikrotik_Module_enum.Queue_Tree, oQueues, EntriesFound(Mikrotik_Module_enum.Queue_Tree, "name", oQueues.Select(Function(oQueue) oQueue.name).ToArray), sErr) Then
            Else
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "QOS_Set", ex.Message, Erl, "", False)
        End Try
        QOS_Check()
    End Sub
#End Region

    ''' <summary>
    ''' Runs every check in turn on the UI thread, and each one updates its own label and the
    ''' status.
    ''' </summary>
    Private Sub cmdCheckAll_Click(sender As Object, e As EventArgs) Handles cmdCheckAll.Click
        AutoUpgrade_Check()
        BackupAndFtp_Check()
        BackupAndEmail_Check()
        Email_Check()
        FirewallRules_Check()
        BlockDnsRequestFromWan_Check()
        BlockWinbox_Check()
        IP_Services_Check()
        EnableVpnIn_Check()
        QOS_Check()
        UpdateGoodPlaces_Check()
    End Sub

    ''' <summary>
    ''' Each Set ends with its own check, so every label is refreshed. A refusal shows its message
    ''' box, and the next row runs after it is closed. FirewallRules_Set runs before
    ''' BlockDnsRequestFromWan_Set, so the move script sees the standard rules already in place.
    ''' </summary>
    Private Sub cmdSetAll_Click(sender As Object, e As EventArgs) Handles cmdSetAll.Click
        AutoUpgrade_Set()
        BackupAndFtp_Set()
        BackupAndEmail_Set()
        Email_Set()
        FirewallRules_Set()
        BlockDnsRequestFromWan_Set()
        BlockWinbox_Set()
        IP_Services_Set()
        EnableVpnIn_Set()
        QOS_Set()
        UpdateGoodPlaces_Set()
    End Sub

#End Region

End Class
