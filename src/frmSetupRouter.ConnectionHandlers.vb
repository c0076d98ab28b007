Imports tik4net

Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

    Private Sub cmdMainForm_Click(sender As Object, e As EventArgs) Handles cmdMainForm.Click
        ' Opens the main form and leaves this one open.
        frmMainForm.Show()
    End Sub

    Private Sub cmdConnect_Click(sender As Object, e As EventArgs) Handles cmdConnect.Click
        Try
            SetStatus("Connecting...", Color.Yellow)
            ' Cleared first so values from an earlier router do not stay on screen if this connect
            ' fails.
            ClearControls()
            Dim sErr As String = ""
            ' On failure, sErr holds the reason, which is then shown in the status bar.
            If ConnectToRouter(moConnection, txtHost.Text, txtUser.Text, txtPassword.Text, sErr) Then
                ' Saved only after a successful connect, so the settings hold the last login that
                ' worked. frmSetupRouter_Load reads the password back through DecryptString.
                SaveSetting(My.Application.Info.AssemblyName, "Setting", "Host", txtHost.Text)
                SaveSetting(My.Application.Info.AssemblyName, "Setting", "User", txtUser.Text)
                SaveSetting(My.Application.Info.AssemblyName, "Setting", "Password", EncryptString(txtPassword.Text))
                lblConnection.Text = "Connected"
                lblConnection.BackColor = Color.LightGreen
                ' NetworkRead must come before ReadIpPool, because ReadIpPool builds its pool
                ' prefix from the txtInternal_IP text that NetworkRead fills.
                IdentityRead()
                InternetRead()
                NetworkRead()
                ReadIpPool()
                ' ReadResources also turns TimerResources back on in its Finally.
                ReadResources()
                SetStatus("Done")
            Else
                lblConnection.Text = "Not Connected"
                lblConnection.BackColor = Color.LightPink
                SetStatus(sErr, Color.LightPink)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdConnect_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdLoginSet_Admin_Click(sender As Object, e As EventArgs) Handles cmdLoginSet_Admin.Click
        ' The router's factory login: admin with no password.
        txtUser.Text = "admin"
        txtPassword.Text = ""
    End Sub

    Private Sub TimerTime_Tick(sender As Object, e As EventArgs) Handles TimerTime.Tick
        ' Shows this PC's local time, for comparison with the router's clock label.
        lblTime.Text = Format(Now, "yyyy-MM-dd HH:mm:ss")
    End Sub

    Private Sub TimerIsOnline_Tick(sender As Object, e As EventArgs) Handles TimerIsOnline.Tick
        Try
            ' The read's result is not used; IsOpened is tested again after it, so the label shows
            ' the connection state after the read.
            If moConnection.IsOpened Then
                ' Any answer to a small read shows the router is still there.
                Dim oDataTable As New DataTable
                MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.Identity)
            End If
            If moConnection.IsOpened Then
                lblConnection.Text = "Online"
                lblConnection.BackColor = Color.LightGreen
            Else
                lblConnection.Text = "Not Connected"
                ' The neutral color, which tells this apart from the pink of a failed connect.
                lblConnection.BackColor = SystemColors.Control
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TimerIsOnline_Tick", ex.Message, Erl, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when ddns-enabled reads "yes" or "true", in any case. The label is set
    ''' pink first, so every failure path leaves it pink.
    ''' </summary>
    Private Function IP_Cloud_Check() As Boolean
        IP_Cloud_Check = False
        Try
            SetStatus("Reading IP Cloud...", Color.Yellow)
            Label_IP_Cloud.BackColor = Color.LightPink
            Dim oDataTable As New DataTable
            If MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.Cloud) Then
                ' Assumes the read gave at least one row; an empty table throws here, is logged,
                ' and the result stays False.
                Dim sEnabled As String = oDataTable.Rows(0)("ddns-enabled").ToString.ToLower
                If sEnabled = "yes" Or sEnabled = "true" Then
                    Label_IP_Cloud.BackColor = Color.LightGreen
                    IP_Cloud_Check = True
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "IP_Cloud_Check", ex.Message, Erl, "", False)
        End Try
    End Function

    Private Sub cmdIP_Cloud_Check_Click(sender As Object, e As EventArgs) Handles cmdIP_Cloud_Check.Click
        ' The result is not used here; only the label color shows the outcome.
        IP_Cloud_Check()
        SetStatus("Done")
    End Sub

    Private Sub cmdIP_Cloud_Set_Click(sender As Object, e As EventArgs) Handles cmdIP_Cloud_Set.Click
        Try
            SetStatus("Setting IP Cloud...", Color.Yellow)
            Dim sErr As String = ""
            Dim oCloud As New Cloud_Structure
            oCloud.ddns_enabled = "yes"
            If WriteToMikrotik(moConnection, Mikrotik_Module_enum.Cloud, oCloud, sErr, False) Then
                ' InternetRead calls IP_Cloud_Check again, so the label and the cloud boxes show
                ' the new state.
                InternetRead()
                SetStatus("Done")
            Else
                SetStatus(sErr, Color.LightPink)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdIP_Cloud_Set_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the interface list named "WAN"; Interface_WAN_Set_Member adds its member by that
    ''' name.
    ''' </summary>
    Private Function Interface_WAN_Set() As Boolean
        Interface_WAN_Set = False
        Try
            SetStatus("Creating the WAN list...", Color.Yellow)
            Dim sErr As String = ""
            Dim oList As New Interface_List_Structure
            oList.name = "WAN"
            Interface_WAN_Set = WriteToMikrotik(moConnection, Mikrotik_Module_enum.interface_list, oList, sErr)
            ' IIf evaluates both branches; on success Nothing gives the default Color, which
            ' SetStatus turns into the normal background.
            SetStatus(IIf(Interface_WAN_Set, "Done", sErr), IIf(Interface_WAN_Set, Nothing, Color.LightPink))
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Interface_WAN_Set", ex.Message, Erl, "", False)
        End Try
    End Function

    Private Function Interface_WAN_Set_Member() As Boolean
        Interface_WAN_Set_Member = False
        Try
            SetStatus("Adding the WAN member...", Color.Yellow)
            Dim sErr As String = ""
            Dim oMember As New Interface_List_Member_Structure
            oMember.list = "WAN"
            ' The interface name comes from txtInternet_Interface, which is filled during
            ' InternetRead, so the box is empty unless that has run.
            oMember.Interfaceå = txtInternet_Interface.Text
            Interface_WAN_Set_Member = WriteToMikrotik(moConnection, Mikrotik_Module_enum.interface_list_member, oMember, sErr)
            SetStatus(IIf(Interface_WAN_Set_Member, "Done", sErr), IIf(Interface_WAN_Set_Member, Nothing, Color.LightPink))
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Interface_WAN_Set_Member", ex.Message, Erl, "", False)
        End Try
    End Function

    Private Sub cmdInternalIP_Get_Click(sender As Object, e As EventArgs) Handles cmdInternalIP_Get.Click
        NetworkRead()
        SetStatus("Done")
    End Sub

    Private Sub cmdNetworkSave_Click(sender As Object, e As EventArgs) Handles cmdNetworkSave.Click
        Try
            SetStatus("Saving DHCP...", Color.Yellow)
            Dim sErr As String = ""
            ' The DHCP start and stop are taken from the boxes as they stand; on success the pool
            ' is read back so the boxes show what the router stored.
            If SaveIpPool(moConnection, txtInternal_IP.Text, txtDhcpStart.Text, txtDhcpStop.Text, sErr) Then
                ReadIpPool()
                SetStatus("Done")
            Else
                SetStatus(sErr, Color.LightPink)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdNetworkSave_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdFixClock_Click(sender As Object, e As EventArgs) Handles cmdFixClock.Click
        Try
            SetStatus("Setting the clock...", Color.Yellow)
            ' This PC's time in the router's own zone, as the router shows its clock.
            Dim dRouterNow As Date = Now.ToUniversalTime
            Dim oDataTable As New DataTable
            If MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.System_Clock) Then
                ' The "+" is trimmed before TimeSpan.Parse; a "-05:00" offset parses as negative.
                ' E.g. 12:00 UTC with "+02:00" gives 14:00. If the clock read fails, UTC is
                ' written unchanged.
                dRouterNow = dRouterNow.Add(TimeSpan.Parse(oDataTable.Rows(0)("gmt-offset").ToString.TrimStart("+"c)))
            End If
            Dim oClock As New System_Clock_Structure
            oClock.time = dRouterNow.ToString("HH:mm:ss")
            ' Invariant culture gives English month abbreviations whatever this PC's language,
            ' lowercased, with day and year after slashes.
            oClock.Date_æ = dRouterNow.ToString("MMM/dd/yyyy", Globalization.CultureInfo.InvariantCulture).ToLower
            Dim sErr As String = ""
            If WriteToMikrotik(moConnection, Mikrotik_Module_enum.System_Clock, oClock, sErr, False) Then
                ' ReadResources reads the clock again and recolors lblTimeOnMikrotik against this
                ' PC's time.
                ReadResources()
                SetStatus("Done")
            Else
                SetStatus(sErr, Color.LightPink)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdFixClock_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdInternalIP_Change_Click(sender As Object, e As EventArgs) Handles cmdInternalIP_Change.Click
        Try
            Dim sNewIP As String = ""
            Dim sNIC As String = ""
            Using oForm As New frmChangeIpAddress
                If oForm.LoadTheForm(txtInternal_IP.Text, Me, sNewIP, sNIC) Then
                    ' The network is read before the pool, because the pool prefix comes from the
                    ' refreshed txtInternal_IP.
                    ResetNic(sNIC)
                    NetworkRead()
                    ReadIpPool()
                    SetStatus("Done")
                End If
            End Using
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdInternalIP_Change_Click", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub txtIdentity_TextChanged(sender As Object, e As EventArgs) Handles txtIdentity.TextChanged

    End Sub

End Class
