' Handles the connection and status side of the router setup form. It shows status text, polls the
' router's resources and clock on a timer, and reads or writes the identity, public and internal
' addresses and DHCP pool. Most readers come in pairs: a private wrapper passes this form's
' connection and controls to a Shared version, which frmMainForm calls with its own. Several
' Shared versions call SetStatus late-bound on MyForm, so any form passed needs a matching
' SetStatus. ReadIpPool takes its pool prefix from txtInternal_IP, so the internal address must be
' filled in first.
Imports System.Net
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports tik4net
Imports tik4net.Objects
Imports tik4net.Objects.Interface
Imports tik4net.Objects.IP
Imports tik4net.Objects.IP.Dhcp
Imports tik4net.Objects.Routing
Imports tik4net.Objects.System
Imports tik4net.Objects.Tool
Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes this form's own status label to the Shared overload below.
    ''' </summary>
    Public Function SetStatus(ByVal sText As String, Optional cBackColor As Color = Nothing) As Boolean
        Return SetStatus(Me, lblStatus, sText, cBackColor)
    End Function

    ''' <summary>
    ''' Shared with frmMainForm, which passes its own status label.
    ''' </summary>
    Public Shared Function SetStatus(MyForm As Form, lblStatus As ToolStripStatusLabel, ByVal sText As String, Optional cBackColor As Color = Nothing) As Boolean
        ' Returns True only after the label and form have repainted; on any exception it logs and
        ' stays False. Leaving cBackColor unset gives Color.Empty, which compares equal to Nothing
        ' and selects ButtonFace.
        SetStatus = False
        Try
            lblStatus.Text = sText
            If cBackColor = Nothing Then
                lblStatus.BackColor = System.Drawing.SystemColors.ButtonFace
            Else
                lblStatus.BackColor = cBackColor
            End If
            ' Invalidate and Refresh force an immediate repaint, so the text appears even when the
            ' caller then keeps the UI thread busy with a router call.
            lblStatus.Invalidate()
            MyForm.Refresh()
            SetStatus = True
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "SetStatus", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' The list is taken ByRef so that the lambda in ReadResources can hand the loaded list back
    ''' through its captured local.
    ''' </summary>
    Private Shared Sub GetResourcesInOtherThread(MyConnection As ITikConnection, ByRef oResourcesList As Object)
        Try
            ' Runs off the UI thread, so it must not touch controls. Exceptions are swallowed
            ' because an unhandled exception on a worker thread ends the process. After a failed
            ' load oResourcesList keeps its previous contents, so the earlier values are shown
            ' again.
            oResourcesList = MyConnection.LoadAll(Of SystemResource)()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared with frmMainForm: loads the router's resources into oResourcesList (the calling
    ''' form's own list) and shows them in the controls passed.
    ''' </summary>
    Public Shared Sub ReadResources(MyForm As Object, MyConnection As ITikConnection, ByRef oResourcesList As Object, TimerResources As System.Windows.Forms.Timer,
                                    txtUpTime As TextBox, txtFreeMemory As TextBox, txtTotalMemory As TextBox, ProgressBarFreeMemory As ProgressBar,
                                    txtCpu As TextBox, txtCpuFrequency As TextBox, txtCpuLoad As TextBox, txtFreeHDD As TextBox, txtTotalHDD As TextBox,
                                    ProgressBarCPU As ProgressBar, txtBoardName As TextBox, txtVersion As TextBox, txtArchitecture As TextBox)
        Try
            If MyConnection.IsOpened Then
                ' The timer is stopped while the load runs. Finally turns it back on.
                TimerResources.Enabled = False

                ' The load runs on a worker thread and is waited for without pumping messages, so
                ' no click or timer can use or close the same connection during it.
                Dim oList As Object = oResourcesList
                ' The lambda captures oList, and the ByRef argument lets the worker write the new
                ' list into that local. The list is copied back only after Join.
                Dim oThread As System.Threading.Thread = New System.Threading.Thread(Sub() GetResourcesInOtherThread(MyConnection, oList))
                oThread.Start()
                oThread.Join()
                oResourcesList = oList

                ' Normally there is one entry; if there were several, the boxes would keep the
                ' last one's values.
                For Each oResource As SystemResource In oResourcesList
                    txtUpTime.Text = oResource.Uptime.ToString
                    ' Sizes arrive in bytes and are shown in megabytes, e.g. 268435456 bytes gives
                    ' 256.0Mb.
                    txtFreeMemory.Text = FormatNumber(oResource.FreeMemory / 1024 / 1024, 1) & "Mb"
                    txtTotalMemory.Text = FormatNumber(oResource.TotalMemory / 1024 / 1024, 1) & "Mb"
                    ' Maximum is set before Value so that Value stays in range. The bar shows used
                    ' memory, total minus free, e.g. 256 total and 200 free gives 56.
                    ProgressBarFreeMemory.Maximum = CInt(oResource.TotalMemory / 1024 / 1024)
                    ProgressBarFreeMemory.Value = CInt(oResource.TotalMemory / 1024 / 1024 - oResource.FreeMemory / 1024 / 1024)
                    txtCpu.Text = oResource.Cpu
                    txtCpuFrequency.Text = oResource.CpuCount & " x " & oResource.CpuFrequency & "MHz"
                    txtCpuLoad.Text = oResource.CpuLoad & "%"
                    txtFreeHDD.Text = FormatNumber(oResource.FreeHddSpace / 1024 / 1024, 1) & "Mb"
                    txtTotalHDD.Text = FormatNumber(oResource.TotalHddSpace / 1024 / 1024, 1) & "Mb"
                    ProgressBarCPU.Maximum = 100
                    ' CpuLoad is a percentage, which is why the maximum is fixed at 100.
                    ProgressBarCPU.Value = CInt(oResource.CpuLoad)
                    txtBoardName.Text = oResource.BoardName
                    txtVersion.Text = oResource.Version
                    txtArchitecture.Text = oResource.ArchitectureName
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "ReadResources", ex.Message, Erl, "", False)
        Finally
            ' Runs even when the connection is closed or the load throws, so polling always
            ' resumes.
            TimerResources.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Timer tick path: refreshes the resource boxes, then compares the router's clock with this
    ''' PC's clock in UTC.
    ''' </summary>
    Private Sub ReadResources()
        Try
            If moConnection.IsOpened Then
                ReadResources(Me, moConnection, moResourcesList, TimerResources, txtUpTime, txtFreeMemory, txtTotalMemory, ProgressBarFreeMemory,
                              txtCpu, txtCpuFrequency, txtCpuLoad, txtFreeHDD, txtTotalHDD, ProgressBarCPU, txtBoardName, txtVersion, txtArchitecture)

                'Get data for clock
                Dim oDataTable As New DataTable
                ' Rows(0) is read only when the clock query reports success.
                If MikrotikToDataTable(moConnection, oDataTable, Mikrotik_Module_enum.System_Clock) Then
                    Dim dtCurDate As Date = Now
                    Dim dMikrotikDate As Date = oDataTable.Rows(0)("date")
                    Dim dMikrotikTime As Date = oDataTable.Rows(0)("time")
                    Dim sGMTOffset As String = oDataTable.Rows(0)("gmt-offset")
                    ' The offset in minutes, e.g. "-05:30" gives -330. The router's gmt-offset
                    ' already holds the daylight saving hour while dst-active is on.
                    Dim iMikrotik_Offset As Integer = CInt(TimeSpan.Parse(sGMTOffset.TrimStart("+"c)).TotalMinutes)
                    ' The sign is flipped so that adding the result to the router's local time
                    ' gives UTC. A router east of UTC has its offset subtracted, and one west of
                    ' UTC has it added.
                    If iMikrotik_Offset < 0 Then
                        iMikrotik_Offset = Math.Abs(iMikrotik_Offset)
                    Else
                        If iMikrotik_Offset > 0 Then
                            iMikrotik_Offset = -iMikrotik_Offset
                        End If
                    End If

                    Dim dMikrotikCurDate As Date = dMikrotikDate & " " & dMikrotikTime
                    lblTimeOnMikrotik.Text = Format(dMikrotikCurDate, "yyyy-MM-dd HH:mm:ss")
                    ' Example: the router shows 10:00 with gmt-offset "-05:00", so the offset
                    ' becomes +300 minutes and the result is 15:00 UTC.
                    Dim dMikrotikDateWithOffset As DateTime = DateAdd(DateInterval.Minute, iMikrotik_Offset, dMikrotikCurDate)
                    Dim dtDateUTC As Date = Now.ToUniversalTime()
                    ' More than five minutes apart in either direction turns the label pink;
                    ' otherwise it turns green.
                    If DateDiff(DateInterval.Minute, dtDateUTC, dMikrotikDateWithOffset) > 5 Or DateDiff(DateInterval.Minute, dtDateUTC, dMikrotikDateWithOffset) < -5 Then
                        lblTimeOnMikrotik.BackColor = Color.LightPink
                    Else
                        lblTimeOnMikrotik.BackColor = Color.LightGreen
                    End If
                End If
            Else
                ' After a disconnect the timer still ticks, and this branch resets the clock
                ' label's colour.
                lblTimeOnMikrotik.BackColor = SystemColors.Control
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "IpServices_Refresh", ex.Message, Erl, "", False)
        Finally
            ' Re-enables the timer on this path as well, including when the exception happens
            ' before the Shared ReadResources runs.
            TimerResources.Enabled = True
        End Try
    End Sub

    Private Sub cmdDisConnect_Click(sender As Object, e As EventArgs) Handles cmdDisConnect.Click
        ' Closes the connection first and then blanks the boxes. TimerResources keeps running, and
        ' its ticks find the connection closed.
        moConnection.Close()
        ClearControls()
    End Sub

    ''' <summary>
    ''' Returns every display to its empty state: text boxes blank, cloud status N/A, setup labels
    ''' light gray, progress bars at their minimum. Called on load and on disconnect.
    ''' </summary>
    Public Sub ClearControls()
        txtIdentity.Text = ""
        txtInternet_IP.Text = ""
        txtInternet_Wan_IP.Text = ""
        txtInternet_Gate.Text = ""
        txtInternal_IP.Text = ""
        txtDhcpStart.Text = ""
        txtDhcpStop.Text = ""

        txtUpTime.Text = ""
        txtFreeMemory.Text = ""
        txtTotalMemory.Text = ""
        txtCpu.Text = ""
        txtCpuFrequency.Text = ""
        txtCpuLoad.Text = ""
        txtFreeHDD.Text = ""
        txtTotalHDD.Text = ""
        txtArchitecture.Text = ""
        txtBoardName.Text = ""
        txtVersion.Text = ""

        txtCloudName.Text = ""
        txtCloudEnabled.Text = ""
        lblCloudStatus.Text = "N/A"

        Label_AutoUpgrade.BackColor = Color.LightGray
        Label_BackupAndEmail.BackColor = Color.LightGray
        Label_BackupAndFtp.BackColor = Color.LightGray
        Label_BlockWinbox.BackColor = Color.LightGray
        Label_EnableVPN.BackColor = Color.LightGray
        Label_FirewallRules.BackColor = Color.LightGray
        Label_QOS.BackColor = Color.LightGray
        Label_SetEmail.BackColor = Color.LightGray
        Label_UpdateGoodPlaces.BackColor = Color.LightGray
        Label_IP_Services.BackColor = Color.LightGray
        Label_ZaldatiaUser.BackColor = Color.LightGray
        Label_Block_DNS_Request_From_WAN.BackColor = Color.LightGray

        ' Goes back to neutral because NetworkRead colours this box pink or green.
        txtInternal_IP.BackColor = SystemColors.Control

        ProgressBarCPU.Value = ProgressBarCPU.Minimum
        ProgressBarFreeMemory.Value = ProgressBarFreeMemory.Minimum

    End Sub

    Private Sub TimerResources_Tick(sender As Object, e As EventArgs) Handles TimerResources.Tick
        ReadResources()
    End Sub

    Private Sub IdentityRead()
        IdentityRead(Me, moConnection, txtIdentity)
    End Sub

    ''' <summary>
    ''' Shared with frmMainForm, which passes its own connection and box.
    ''' </summary>
    Public Shared Sub IdentityRead(MyForm As Object, MyConnection As ITikConnection, txtIdentity As TextBox)
        Try
            ' MyForm is Object, so SetStatus is resolved late-bound; the form passed must expose
            ' SetStatus(String, Color).
            MyForm.SetStatus("Reading Indentity...", Color.Yellow)
            Dim oDataTable As New DataTable
            MikrotikToDataTable(MyConnection, oDataTable, Mikrotik_Module_enum.Identity)
            If oDataTable.Rows.Count > 0 Then
                ' The identity comes from the first column of the first row. With no rows, the box
                ' keeps its previous text.
                txtIdentity.Text = oDataTable.Rows(0)(0).ToString
            End If
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "IdentityRead", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdIdentityRead_Click(sender As Object, e As EventArgs) Handles cmdIdentityRead.Click
        IdentityRead()
        SetStatus("Done")
    End Sub

    Private Sub cmdIdentitySave_Click(sender As Object, e As EventArgs) Handles cmdIdentitySave.Click
        ' The identity is read back after saving so that the box shows what the router now holds.
        SaveIdentity()
        IdentityRead()
        SetStatus("Done")
    End Sub

    Private Function SaveIdentity() As Boolean
        Return SaveIdentity(Me, moConnection, txtIdentity)
    End Function

    ''' <summary>
    ''' Shared with frmMainForm, which passes its own connection and box.
    ''' </summary>
    Public Shared Function SaveIdentity(MyForm As Object, MyConnection As ITikConnection, txtIdentity As TextBox) As Boolean
        SaveIdentity = False
        Try
            Dim sErr As String = ""
            ' On failure SetIdentity fills sErr, which is shown in a message box; nothing is shown
            ' on success.
            If SetIdentity(MyConnection, txtIdentity.Text, sErr) Then
            Else
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "SaveIdentity", ex.Message, Erl, "", True)
        End Try
    End Function

    Private Sub frmSetupRouter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Showing the form first makes it visible before the command-line connect below runs.
            Me.Show()
            ' Assumes cboServerList has at least one item. Otherwise the Catch logs the error and
            ' the rest of loading is skipped.
            cboServerList.SelectedIndex = 0
            cmdLoginSet_Zaldatia.Visible = My.Computer.Name.ToLower.Contains("jdoe")
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString

            ClearControls()
            ' Three arguments are expected, in the order host, user, password, and the connection
            ' starts at once. Without arguments the fields come from the saved settings and no
            ' connection is made.
            If My.Application.CommandLineArgs.Count > 0 Then
                txtHost.Text = My.Application.CommandLineArgs(0)
                txtUser.Text = My.Application.CommandLineArgs(1)
                txtPassword.Text = My.Application.CommandLineArgs(2)
                cmdConnect_Click(Nothing, Nothing)
            Else
                txtHost.Text = GetSetting(My.Application.Info.AssemblyName, "Setting", "Host", "")
                txtUser.Text = GetSetting(My.Application.Info.AssemblyName, "Setting", "User", "")
                ' The stored password goes through DecryptString before it is put in the box.
                txtPassword.Text = DecryptString(GetSetting(My.Application.Info.AssemblyName, "Setting", "Password", ""))
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmSetupRouter_Load", ex.Message, Erl, "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Shared with frmMainForm: shows the router's public address in txtInternet_IP and returns
    ''' the /ip/cloud table read, so that this form can show the rest of it.
    ''' </summary>
    Public Shared Function InternetRead(MyForm As Object, MyConnection As ITikConnection, txtInternet_IP As TextBox) As DataTable
        ' Created outside the Try so that the caller always gets a table, empty if the read
        ' failed, and can test Rows.Count.
        Dim oDataTable As New DataTable
        Try
            MyForm.SetStatus("Reading Internet...", Color.Yellow)
            ' Cleared first so that a failed read does not leave the previous address showing.
            txtInternet_IP.Text = ""

            MikrotikToDataTable(MyConnection, oDataTable, Mikrotik_Module_enum.Cloud)
            If oDataTable.Rows.Count > 0 Then
                txtInternet_IP.Text = oDataTable.Rows(0)("public-address").ToString
            End If
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "InternetRead", ex.Message, Erl, "", False)
        End Try
        Return oDataTable
    End Function

    Private Sub InternetRead()
        Try
            IP_Cloud_Check()
            Dim oDataTable As DataTable = InternetRead(Me, moConnection, txtInternet_IP)
            If oDataTable.Rows.Count > 0 Then
                ' The same /ip/cloud row also supplies the DNS name, the DDNS flag and the status,
                ' which only this form displays.
                txtCloudName.Text = oDataTable.Rows(0)("dns-name").ToString
                txtCloudEnabled.Text = oDataTable.Rows(0)("ddns-enabled").ToString
                lblCloudStatus.Text = oDataTable.Rows(0)("status").ToString
            End If

            ' The loop below keeps only addresses whose interface name equals
            ' txtInternet_Interface.Text.
            GetWanInterface()
            Dim oDataTable2 As New DataTable
            MikrotikToDataTable(moConnection, oDataTable2, Mikrotik_Module_enum.IP_Addresses)
            If oDataTable2.Rows.Count > 0 Then
                For Each oRow As DataRow In oDataTable2.Rows
                    If oRow("interface") Is Nothing Then
                    Else
                        If oRow("interface").ToString = txtInternet_Interface.Text Then
                            Dim sIp As String = oRow("address")
                            If sIp.Contains("/") Then
                                sIp = sIp.Substring(0, InStrRev(sIp, "/") - 1)
                            End If
                            txtInternet_Wan_IP.Text = sIp
                        Else
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "InternetRead", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdInternetRead_Click(sender As Object, e As EventArgs) Handles cmdInternetRead.Click
        InternetRead()
        SetStatus("Done")
    End Sub

    Private Function NetworkRead() As Boolean
        Return NetworkRead(Me, moConnection, txtInternal_IP)
    End Function

    ''' <summary>
    ''' Shared with frmMainForm, which passes its own connection and box.
    ''' </summary>
    Public Shared Function NetworkRead(MyForm As Object, MyConnection As ITikConnection, txtInternal_IP As TextBox) As Boolean
        NetworkRead = False
        Try
            If MyConnection.IsOpened Then
                MyForm.SetStatus("Reading Internal Network...", Color.Yellow)
                Dim oDataTable As New DataTable
                MikrotikToDataTable(MyConnection, oDataTable, Mikrotik_Module_enum.IP_Addresses)
                If oDataTable.Rows.Count > 0 Then
                    For Each oRow As DataRow In oDataTable.Rows
                        If oRow("interface").ToString.Contains("bridge") Then
                            txtInternal_IP.Text = oRow("address").ToString.Substring(0, InStr(oRow("address").ToString, "/") - 1)
                            txtInternal_IP.Tag = txtInternal_IP.Text
                            Exit For
                        End If
                    Next
                End If
                If txtInternal_IP.Text = "192.168.88.1" Or txtInternal_IP.Text.Trim = "" Then
                    txtInternal_IP.BackColor = Color.LightPink
                Else
                    NetworkRead = True
                    txtInternal_IP.BackColor = Color.LightGreen
                End If
            Else
                ' With the connection closed, the box gets a neutral colour and the result is
                ' False.
                txtInternal_IP.BackColor = SystemColors.Control
            End If
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "NetworkRead", ex.Message, Erl, "", False)
        End Try
    End Function

    Private Sub ReadIpPool()
        ReadIpPool(Me, moConnection, txtInternal_IP, txtDhcpStart, txtDhcpStop)
    End Sub

    ''' <summary>
    ''' Shared with frmMainForm, which passes its own connection and boxes.
    ''' </summary>
    Public Shared Sub ReadIpPool(MyForm As Object, MyConnection As ITikConnection, txtInternal_IP As TextBox, txtDhcpStart As TextBox, txtDhcpStop As TextBox)
        Try
            MyForm.SetStatus("Reading DHCP...", Color.Yellow)
            Dim pos As Integer = InStr(txtInternal_IP.Text, ".")
            pos = InStr(pos + 1, txtInternal_IP.Text, ".")
            pos = InStr(pos + 1, txtInternal_IP.Text, ".")
            Dim sIpPool As String = txtInternal_IP.Text.Substring(0, pos)

            Dim oDataTable As New DataTable
            MikrotikToDataTable(MyConnection, oDataTable, Mikrotik_Module_enum.IpPool)
            If oDataTable.Rows.Count > 0 Then
                For Each oRow As DataRow In oDataTable.Rows
                    Dim sRangeIp As String = oRow("ranges").ToString
                    If sRangeIp.Contains(sIpPool) Then
                        pos = InStr(sRangeIp, ".")
                        pos = InStr(pos + 1, sRangeIp, ".")
                        pos = InStr(pos + 1, sRangeIp, ".")
                        Dim iPos1 As Integer = InStr(sRangeIp, "-")
                        txtDhcpStart.Text = sRangeIp.Substring(pos, iPos1 - pos - 1)
                        ' A start octet below 100 is marked pink, and 100 or more is marked green.
                        If MakeZeroIfNull(txtDhcpStart.Text, "") < 100 Then
                            txtDhcpStart.BackColor = System.Drawing.Color.LightPink
                        Else
                            txtDhcpStart.BackColor = System.Drawing.Color.LightGreen
                        End If

                        ' Three more dots from position 11 reach the second address's third dot at
                        ' 26, so Substring(26) gives "200". Each matching pool overwrites the
                        ' boxes, so the last one wins.
                        pos = InStr(pos + 1, sRangeIp, ".")
                        pos = InStr(pos + 1, sRangeIp, ".")
                        pos = InStr(pos + 1, sRangeIp, ".")
                        txtDhcpStop.Text = sRangeIp.Substring(pos)
                    End If
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(MyForm.GetType.Name, "ReadIpPool", ex.Message, Erl, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the pool; the prefix comes from whatever txtInternal_IP already holds.
    ''' </summary>
    Private Sub cmdNetworkRead_Click(sender As Object, e As EventArgs) Handles cmdNetworkRead.Click
        ReadIpPool()
        SetStatus("Done")
    End Sub

End Class
