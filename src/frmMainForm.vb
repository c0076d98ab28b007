' Lets one window connect to a router through the tik4net API, show its identity, addresses, DHCP
' pool and live resources, and manage its IP services, scripts and scheduler entries. Most reading
' and writing is handed to frmSetupRouter's shared routines and to helpers, with this form passing
' its own controls in. All of them share moConnection: cmdConnect_Click creates it, and
' cmdDisConnect_Click closes it and sets it to Nothing. Each handler reports through SetStatus:
' yellow while working, then "Done" or the error text on pink. Lists are refilled from the router
' after each change, so they show what the router now holds.
Imports System.Security.Cryptography
Imports tik4net
Imports tik4net.Objects

Imports ZendeRel.Helpers.Db
Imports ZendeRel.Helpers.Log

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip5 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel16 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel17 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel18 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel19 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Email_User_tab As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEmail_Read As System.Windows.Forms.Button
    Friend WithEvents cmdEmail_Save As System.Windows.Forms.Button
    Friend WithEvents txtSmtpServer As System.Windows.Forms.TextBox
    Friend WithEvents txtSmtpPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label_Smtp_Server As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSmtpUser As System.Windows.Forms.TextBox
    Friend WithEvents txtSmtpPort As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblSmtpLastAddress As System.Windows.Forms.Label
    Friend WithEvents lblSmtpLastStatus As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmdSmtpTest As System.Windows.Forms.Button
    Friend WithEvents txtInternet_Interface As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdZaldatiaUser_Read As System.Windows.Forms.Button
    Friend WithEvents cmdZaldatiaUser_Fix As System.Windows.Forms.Button
    Friend WithEvents txtZaldatiaUser_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label_ZaldatiaUser_Name As System.Windows.Forms.Label
    Friend WithEvents txtZaldatiaUser_Group As System.Windows.Forms.TextBox
    Friend WithEvents txtZaldatiaUser_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label_ZaldatiaUser_Group As System.Windows.Forms.Label
    Friend WithEvents lblZaldatiaUser_LastLogin As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblZaldatiaUser_ID As System.Windows.Forms.Label
    Friend WithEvents TimerIsOnline As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxInfo As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' The name this form's routines give WriteToErrorLog.
    ''' </summary>
    Private msModuleName As String = "frmMainForm"

    ''' <summary>
    ''' The one router connection all handlers use. It is Nothing before the first connect and after
    ''' a disconnect.
    ''' </summary>
    Private WithEvents moConnection As ITikConnection
    Private mbUsedRightButton As Boolean

    'Form overrides dispose to clean up the component list: without it the timers go on
    'ticking, and reading the router, after the form is closed.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' This form's own resource list, kept between ticks as frmSetupRouter keeps its own.
    ''' </summary>
    Private moResourcesList As Object

    ''' <summary>
    ''' The scripts the program writes, each with its scheduler entries.
    ''' </summary>
    Private ReadOnly maProgramScripts As Script_enum() = {Script_enum.Auto_Upgrade_Firmware_Script, Script_enum.Script_Backup_And_FTP, Script_enum.Script_Update_Address_List_Good_Places, Script_enum.Backup_And_Email}

    ''' <summary>
    ''' Called by frmSetupRouter's shared routines too. The text goes to the label beside the time.
    ''' </summary>
    Public Function SetStatus(ByVal sText As String, Optional cBackColor As Color = Nothing) As Boolean
        ' Passes this form and its own status label to the shared routine, and returns that
        ' routine's Boolean unchanged.
        Return frmSetupRouter.SetStatus(Me, ToolStripStatusLabel6, sText, cBackColor)
    End Function

    ''' <summary>
    ''' Connects, then fills the boxes in a fixed order: identity, internet, network, resources.
    ''' Disconnect is enabled only after every read has run; a failed login leaves it disabled, as
    ''' ClearControls set it.
    ''' </summary>
    Private Sub cmdConnect_Click(sender As Object, e As EventArgs) Handles cmdConnect.Click
        Try
            SetStatus("Connecting...", Color.Yellow)
            ClearControls()
            Dim sErr As String = ""
            ' Close the connection this one replaces.
            If moConnection IsNot Nothing Then moConnection.Close()
            ' Each connect makes a new Api_v2 connection object rather than reopening the old one.
            moConnection = ConnectionFactory.CreateConnection(TikConnectionType.Api_v2)
            ' When this returns False, sErr is the text the Else branch shows on pink.
            If ConnectToRouter(moConnection, txtHost.Text, txtUser.Text, txtPassword.Text, sErr) Then
                frmSetupRouter.IdentityRead(Me, moConnection, txtIdentity)
                InternetRead()
                NetworkRead()
                ReadResources()
                SetStatus("Connected", Color.LightGreen)
                cmdDisConnect.Enabled = True
            Else
                SetStatus(sErr, Color.LightPink)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdConnect_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdDisConnect_Click(sender As Object, e As EventArgs) Handles cmdDisConnect.Click
        Try
            ' Closes before dropping the reference, so the router session ends here and is not
            ' left to the garbage collector.
            moConnection.Close()
            moConnection = Nothing
            ClearControls()
            SetStatus("Not Connected")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdDisConnect_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the screen to its unconnected state before a connect and after a disconnect.
    ''' </summary>
    Private Sub ClearControls()
        Try
            cmdDisConnect.Enabled = False
            ' Every box of the router's information, read again on the next connect.
            For Each oControl As Control In GroupBoxInfo.Controls
                ' Controls holds only direct children, so only text boxes placed straight in
                ' GroupBoxInfo are emptied.
                If TypeOf oControl Is TextBox Then oControl.Text = ""
            Next
            ' Undoes any colour given to the internal IP box by an earlier read.
            txtInternal_IP.BackColor = SystemColors.Control
            ProgressBarCPU.Value = ProgressBarCPU.Minimum
            ProgressBarFreeMemory.Value = ProgressBarFreeMemory.Minimum
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ClearControls", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdIdentity_Click(sender As Object, e As EventArgs) Handles cmdIdentityRead.Click, cmdIdentitySave.Click
        ' One handler serves both buttons. The sender picks whether the typed name is saved before
        ' the read.
        If sender Is cmdIdentitySave Then frmSetupRouter.SaveIdentity(Me, moConnection, txtIdentity)
        ' Save reads the name back too, so the box shows what the router now holds.
        frmSetupRouter.IdentityRead(Me, moConnection, txtIdentity)
        SetStatus("Done")
    End Sub

    Private Sub cmdInternetRead_Click(sender As Object, e As EventArgs) Handles cmdInternetRead.Click
        InternetRead()
        SetStatus("Done")
    End Sub

    Private Sub InternetRead()
        ' The internet IP first, then the WAN route's interface and gateway, each written into its
        ' own box.
        frmSetupRouter.InternetRead(Me, moConnection, txtInternet_IP)
        frmSetupRouter.ReadWanRoute(moConnection, txtInternet_Interface, txtInternet_Gate)
    End Sub

    ''' <summary>
    ''' The internal IP first, since the DHCP pool is found by its prefix.
    ''' </summary>
    Private Sub NetworkRead()
        frmSetupRouter.NetworkRead(Me, moConnection, txtInternal_IP)
        frmSetupRouter.ReadIpPool(Me, moConnection, txtInternal_IP, txtDhcpStart, txtDhcpStop)
    End Sub

    Private Sub cmdNetwork_Click(sender As Object, e As EventArgs) Handles cmdNetworkRead.Click, cmdNetworkSave.Click
        Try
            ' sErr stays "" when only reading, so Read always ends in "Done".
            Dim sErr As String = ""
            If sender Is cmdNetworkSave Then
                SetStatus("Saving DHCP...", Color.Yellow)
                ' The pool is built from the internal IP and the start and stop boxes. Its error,
                ' if any, is kept in sErr and shown after the read-back.
                SaveIpPool(moConnection, txtInternal_IP.Text, txtDhcpStart.Text, txtDhcpStop.Text, sErr)
            End If
            ' Save reads the pool back too, so the boxes show what the router now holds.
            NetworkRead()
            If sErr = "" Then SetStatus("Done") Else SetStatus(sErr, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdNetwork_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub ReadResources()
        ' moResourcesList and TimerResources are handed over with the boxes. The same routine
        ' serves connect and every timer tick, so both fill the same boxes the same way.
        frmSetupRouter.ReadResources(Me, moConnection, moResourcesList, TimerResources, txtUpTime, txtFreeMemory, txtTotalMemory, ProgressBarFreeMemory,
                                     txtCpu, txtCpuFrequency, txtCpuLoad, txtFreeHDD, txtTotalHDD, ProgressBarCPU, txtBoardName, txtVersion, txtArchitecture)
    End Sub

    Private Sub TimerResources_Tick(sender As Object, e As EventArgs) Handles TimerResources.Tick
        ' moConnection is made on connect and dropped on disconnect; without it there is nothing
        ' to read.
        If moConnection IsNot Nothing Then ReadResources()
    End Sub

    ''' <summary>
    ''' These events call for no behaviour.
    ''' </summary>
    Private Sub NoAction_Event(sender As Object, e As EventArgs) Handles Label_IpServices.Click, lstScripts.Click, lstScripts.SelectedIndexChanged
    End Sub

    Private Sub TimerTime_Tick(sender As Object, e As EventArgs) Handles TimerTime.Tick
        ' 24-hour clock, year first. The time is taken from the local machine on each tick, not
        ' from the router.
        lblTime.Text = Format(Now, "yyyy-MM-dd HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Fills MyList from the router's MyModule menu: the .id as each item's text, the fields named
    ''' in sFields as its sub-items, and the count in lblCount.
    ''' </summary>
    Private Sub FillList(MyList As ListView, lblCount As ToolStripStatusLabel, MyModule As Mikrotik_Module_enum, ParamArray sFields() As String)
        ' Reads the whole menu into a DataTable and rebuilds the list from it. With the IpService
        ' fields "name", "port", "address" and "disabled", each item gets four sub-items after its
        ' text. SubItems(0) is the .id, so SubItems(1) is the name and SubItems(2) is the port, as
        ' rcListIpService_Click reads them. If a named field is missing from the table, the
        ' indexer throws. The list is then left part-filled, the count keeps its old value, and
        ' the error goes to the log.
        Try
            SetStatus("Reading " & MyModule.ToString & "...", Color.Yellow)
            Dim oDataTable As New DataTable
            MikrotikToDataTable(moConnection, oDataTable, MyModule)
            ' Cleared only after the router has answered, so a failed read keeps the old rows.
            MyList.Items.Clear()
            For Each oRow As DataRow In oDataTable.Rows
                Dim oItem As ListViewItem = MyList.Items.Add(oRow(".id").ToString)
                For Each sField As String In sFields
                    oItem.SubItems.Add(oRow(sField).ToString)
                Next
            Next
            ' The count of rows listed, which equals the rows the router returned when no error
            ' was thrown.
            lblCount.Text = MyList.Items.Count.ToString
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FillList", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub IpServicesRefresh()
        ' The field order here fixes the sub-item positions the context menu handler reads.
        FillList(lstIPServices, lblIpServices_Count, Mikrotik_Module_enum.IpService, "name", "port", "address", "disabled")
    End Sub

    Private Sub cmdIpServices_Refresh_Click(sender As Object, e As EventArgs) Handles cmdIpServices_Refresh.Click
        IpServicesRefresh()
        SetStatus("Done")
    End Sub

    ''' <summary>
    ''' The items of rcListIpService, each on every selected service: Enable, Disable, Set Address
    ''' (asks where the service may be reached from) and Modify (asks for its port).
    ''' </summary>
    Private Sub rcListIpService_Click(sender As Object, e As EventArgs) Handles EnableToolStripMenuItem.Click, DisableToolStripMenuItem.Click, SetAddressToolStripMenuItem.Click, ModifyToolStripMenuItem.Click
        Try
            SetStatus("Changing IP Services...", Color.Yellow)
            Dim sErr As String = ""
            ' Each selected row is handled on its own, so one menu click can change several
            ' services.
            For Each oItem As ListViewItem In lstIPServices.SelectedItems
                ' Only the fields set here are sent; the others stay Nothing.
                Dim oService As New Ip_Service_Structure
                oService.id = oItem.Text
                ' Enable and Disable share one call; the last argument is True for Enable and
                ' False for Disable.
                If sender Is EnableToolStripMenuItem Or sender Is DisableToolStripMenuItem Then
                    EnableDisableEntry(moConnection, Mikrotik_Module_enum.IpService, oService.id, sender Is EnableToolStripMenuItem)
                ElseIf sender Is SetAddressToolStripMenuItem Then
                    ' The box opens on gsLocalSubNets, and the prompt names the service from
                    ' SubItems(1).
                    oService.address = InputBox("Where may " & oItem.SubItems(1).Text & " be reached from?", "Set Address", gsLocalSubNets)
                    ' Cancel gives "", which the router would take as reachable from anywhere.
                    If oService.address <> "" Then UpdateIpServiceEntry(moConnection, oService, sErr)
                Else
                    ' The box opens on the current port from SubItems(2). Cancel or an empty
                    ' answer leaves the service unchanged.
                    Dim sPort As String = InputBox("Port of " & oItem.SubItems(1).Text, "Modify", oItem.SubItems(2).Text)
                    If sPort <> "" Then
                        oService.port = sPort
                        ' Only id and port are set on oService, so only the port is changed for
                        ' this service.
                        WriteToMikrotik(moConnection, Mikrotik_Module_enum.IpService, oService, sErr)
                    End If
                End If
            Next
            ' Refreshed once after all selected rows, whether or not any change failed.
            IpServicesRefresh()
            If sErr = "" Then SetStatus("Done") Else SetStatus(sErr, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "rcListIpService_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdIpServices_Fix_Click(sender As Object, e As EventArgs) Handles cmdIpServices_Fix.Click
        Try
            SetStatus("Restricting IP Services...", Color.Yellow)
            Dim sErr As String = ""
            ' Success is judged by the returned Boolean, not by sErr. The list is refreshed either
            ' way.
            Dim bOK As Boolean = RestrictIpServices(moConnection, "", sErr)
            IpServicesRefresh()
            If bOK Then SetStatus("Done") Else SetStatus(sErr, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdIpServices_Fix_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub ScriptsRefresh()
        ' Columns: name, owner, policy, permissions flag, run count and source, after the .id.
        FillList(lstScripts, ToolStripStatusLabel10, Mikrotik_Module_enum.Scripts, "name", "owner", "policy", "dont-require-permissions", "run-count", "source")
    End Sub

    Private Sub SchedulerRefresh()
        ' Columns: name, start date and time, interval, the event run and run count, after the
        ' .id.
        FillList(lstScheduler, ToolStripStatusLabel5, Mikrotik_Module_enum.Scheduler, "name", "start-date", "start-time", "interval", "on-event", "run-count")
    End Sub

    Private Sub cmdScripts_Refresh_Click(sender As Object, e As EventArgs) Handles cmdScripts_Refresh.Click
        ScriptsRefresh()
        SetStatus("Done")
    End Sub

    Private Sub cmdScheduler_Refresh_Click(sender As Object, e As EventArgs) Handles cmdScheduler_Refresh.Click
        SchedulerRefresh()
        SetStatus("Done")
    End Sub

    Private Sub cmdMikrotik_Delete_Click(sender As Object, e As EventArgs) Handles cmdMikrotik_Delete.Click
        Try
            ' AndAlso makes sure the confirmation is asked only when at least one script is
            ' selected. Declining it changes nothing.
            If lstScripts.SelectedItems.Count > 0 AndAlso ConfirmDeletion() Then
                SetStatus("Deleting Scripts...", Color.Yellow)
                For Each oItem As ListViewItem In lstScripts.SelectedItems
                    Dim oScript As New Script_Structure
                    ' A script is removed by its .id alone, taken from the item text.
                    oScript.id = oItem.Text
                    RemoveMikrotikEntry(moConnection, Mikrotik_Module_enum.Scripts, oScript)
                Next
                ' Refreshed once after the whole selection is removed.
                ScriptsRefresh()
                SetStatus("Done")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdMikrotik_Delete_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Scripts' Fix writes the program's scripts, Scheduler's Fix the scheduler entries that run
    ''' them, as the main window's set-up rows do.
    ''' </summary>
    Private Sub cmdScripts_Fix_Click(sender As Object, e As EventArgs) Handles cmdScripts_Fix.Click, cmdScheduler_Fix.Click
        Try
            SetStatus("Writing Scripts And Scheduler...", Color.Yellow)
            Dim sErr As String = ""
            ' Goes through the four scripts of maProgramScripts in their order. The sender decides
            ' whether each script or its schedule is written.
            For Each MyScript As Script_enum In maProgramScripts
                If sender Is cmdScripts_Fix Then
                    SetProgramScript(moConnection, MyScript, sErr)
                Else
                    ' Schedules are written by frmSetupRouter's shared routine, the same one the
                    ' main window's set-up rows use.
                    frmSetupRouter.SetProgramSchedules(moConnection, MyScript, sErr)
                End If
            Next
            ' Both lists are refilled whichever button was pressed, so scripts and their schedules
            ' can be seen side by side.
            ScriptsRefresh()
            SchedulerRefresh()
            If sErr = "" Then SetStatus("Done") Else SetStatus(sErr, Color.LightPink)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdScripts_Fix_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

End Class
