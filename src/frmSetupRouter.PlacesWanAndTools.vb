' Handles the router setup form's address-list, WAN and utility actions. Server-list rows marked
' Bad are pushed to the router's Bad-Places firewall address list after both lists are reloaded,
' and RDP rows are filled in from server rows that share their address prefix. WAN checks read the
' default route and the interface-list tables through MikrotikToDataTable, and show the result in
' checkboxes, tags and tooltips. The remaining handlers look up IP details, open a map, toggle the
' resource timer and start an updater download. The column enums give the SubItems indexes that
' the list handlers read.
Imports tik4net

Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

#Region "Bad-Places-List"
    Private Sub cmdBadPlacesSyncFromServer_Click(sender As Object, e As EventArgs) Handles cmdBadPlacesSyncFromServer.Click
        ' Both lists are reloaded first so the membership test below compares against the router's
        ' current Bad-Places entries rather than a stale view.
        Try
            SetStatus("Refreshing Server List...", Color.Yellow)
            LoadServerAddressList()

            SetStatus("Refreshing Bad List...", Color.Yellow)
            LoadTheBadPlacesList()

            'CHECK IF ALL IPs from the server list are in the Bad List, if not ADD it and upadte lstBadPlaces
            Dim iRowCount As Integer = 0
            For Each olItem_Server As ListViewItem In lstServerList.Items
                ' iRowCount counts every server row, not just Bad ones, so the status reads like
                ' "3/10" over the whole server list.
                iRowCount += 1
                ' Only rows marked "Bad" are pushed to the router.
                If olItem_Server.SubItems(ListCol_SrvList.Good).Text = "Bad" Then
                    Dim sIpAddress As String = olItem_Server.SubItems(ListCol_SrvList.IpAddress).Text
                    ' The match is an exact, case-insensitive string compare on the IP column, so
                    ' an address stored in a different textual form is treated as new and
                    ' inserted.
                    If MyAddressInThisList(lstBadPlaces, ListCol_Bad_List.IpAddress, sIpAddress) = True Then

                        SetStatus((iRowCount & "/" & lstServerList.Items.Count & ", " & "already in"), Color.Yellow)
                        Debug.Print("already in")
                    Else
                        Dim X As New Ip_Firewall_AddressList_Sctructure
                        X.Address = sIpAddress
                        ' The router comment reads "City Country".
                        X.Comment = olItem_Server.SubItems(ListCol_SrvList.City).Text & " " & olItem_Server.SubItems(ListCol_SrvList.Country).Text
                        X.List = "Bad-Places"
                        SetStatus((iRowCount & "/" & lstServerList.Items.Count & ", " & "Adding: " & sIpAddress & "..."), Color.Yellow)
                        ' The insert result is not acted on; the view is refreshed in Finally
                        ' either way.
                        If InsertOrUpdateIpFirewallAddressListEntry(moConnection, X, "") = True Then
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdBadPlacesSyncFromServer_Click", ex.Message, Erl, "", False)
        Finally
            ' Runs even after an exception, so the Bad-Places view shows whatever entries were
            ' actually added before the failure.
            SetStatus("Refreshing Bad List...", Color.Yellow)
            LoadTheBadPlacesList()

            SetStatus("Done", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan of one column of a ListView; returns True on the first case-insensitive match
    ''' and False for an empty list, no match, or a logged exception (for example a column index
    ''' past the row's SubItems).
    ''' </summary>
    Private Function MyAddressInThisList(ByRef MyList As ListView, iColumn As Integer, sAddress As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            For Each olItem_Server As ListViewItem In MyList.Items
                If olItem_Server.SubItems(iColumn).Text.ToUpper = sAddress.ToUpper Then
                    Return True
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MyAddressInThisList", ex.Message, Erl, "", False)
        End Try
        Return bReturn
    End Function

    Private Sub cmdBadPlacesList_Refresh_Click(sender As Object, e As EventArgs) Handles cmdBadPlacesList_Refresh.Click
        SetStatus("Loading Bad-Places...", Color.Yellow)
        LoadTheBadPlacesList()
        SetStatus("Done", Nothing)
    End Sub

#End Region


#Region "Checked /Updated Good-Places"
    Private Sub lstRdpPlaces_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRdpPlaces.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The column header clicked is passed straight through as the sort column index.
    ''' </summary>
    Private Sub lstRdpPlaces_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstRdpPlaces.ColumnClick
        SortMyListViewByColumn(lstRdpPlaces, e.Column, False)
    End Sub

    Private Sub lstBadPlaces_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstBadPlaces.SelectedIndexChanged

    End Sub

    Private Sub lstBadPlaces_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstBadPlaces.ColumnClick
        SortMyListViewByColumn(lstBadPlaces, e.Column, False)
    End Sub

    Private Sub lstServerList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstServerList.SelectedIndexChanged

    End Sub

    Private Sub lstServerList_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstServerList.ColumnClick
        SortMyListViewByColumn(lstServerList, e.Column, False)
    End Sub


    ''' <summary>
    ''' Three-state flag with NotSet as the zero value.
    ''' </summary>
    Public Enum GooBadNotSet As Integer
        NotSet = 0
        Good = 1
        Bad = 2
    End Enum

    ''' <summary>
    ''' Each value is a SubItems index into lstRdpPlaces rows; it must follow the column order the
    ''' RDP list is filled with, or the copy in cmdCompareWithServer_Click writes to the wrong
    ''' cells.
    ''' </summary>
    Private Enum ListCol_Rdp_List As Integer
        id = 0
        IpAddress = 1
        CreationDate = 2
        ServerID = 3
        Good_rdp = 4
        HostName = 5
        Location = 6
        Region = 7
        City = 8
        Country = 9
        Postal = 10
        Organisation = 11
        TimeZone = 12
        InBadList = 13
    End Enum

    ''' <summary>
    ''' SubItems indexes for lstServerList rows, read by both the Bad-Places sync and the RDP
    ''' compare; Good holds the text "Bad" for rows to push to the router.
    ''' </summary>
    Private Enum ListCol_SrvList As Integer
        id = 0
        Good = 1
        SourceRouter = 2
        IpAddress = 3
        Comment_e = 4
        HostName = 5
        Location_e = 6
        Region_e = 7
        City = 8
        Country = 9
        Postal = 10
        Organisation = 11
        TimeZone_e = 12
    End Enum

    ''' <summary>
    ''' SubItems indexes for lstBadPlaces rows; IpAddress is the column MyAddressInThisList checks
    ''' during the sync.
    ''' </summary>
    Private Enum ListCol_Bad_List As Integer
        id = 0
        IpAddress = 1
        CreationDate = 2
        Comment_e = 3
    End Enum

    Private Enum Scheduler_enum As Integer
        Run_Auto_Upgrade_Firmware_Script = 0
        Run_Auto_Upgrade_Firmware_Script2 = 1
        Script_Backup_And_FTP = 2
        Update_Address_List_Good_Places = 3
        Run_Backup_And_EMail = 4
    End Enum


    ''' <summary>
    ''' Enriches the RDP list on screen only: values are copied into the ListView cells and nothing
    ''' is written back to the router here.
    ''' </summary>
    Private Sub cmdCompareWithServer_Click(sender As Object, e As EventArgs) Handles cmdCompareWithServer.Click
        Try
            SetStatus("Refreshing Server List...", Color.Yellow)
            LoadServerAddressList()

            SetStatus("Refreshing RDP List...", Color.Yellow)
            LoadTheRdpPlacesList()

            'Loop trough rdp-list copy data from server list.
            For Each olItem_rdp As ListViewItem In lstRdpPlaces.Items
                For Each olItem_Server As ListViewItem In lstServerList.Items
                    Dim sStartOfIp As String = olItem_rdp.SubItems(ListCol_Rdp_List.IpAddress).Text
                    sStartOfIp = sStartOfIp.Substring(0, InStrRev(sStartOfIp, "."))
                    Dim sServerIP As String = olItem_Server.SubItems(ListCol_SrvList.IpAddress).Text
                    ' The server address must start with the prefix. When several server rows
                    ' match, the last one's values stay on the RDP row.
                    If sServerIP.StartsWith(sStartOfIp) Then

                        olItem_rdp.SubItems(ListCol_Rdp_List.City).Text = olItem_Server.SubItems(ListCol_SrvList.City).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.Country).Text = olItem_Server.SubItems(ListCol_SrvList.Country).Text
                        ' The server's Good/Bad text becomes the RDP row's Good_rdp cell.
                        olItem_rdp.SubItems(ListCol_Rdp_List.Good_rdp).Text = olItem_Server.SubItems(ListCol_SrvList.Good).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.HostName).Text = olItem_Server.SubItems(ListCol_SrvList.HostName).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.Location).Text = olItem_Server.SubItems(ListCol_SrvList.Location_e).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.Organisation).Text = olItem_Server.SubItems(ListCol_SrvList.Organisation).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.Postal).Text = olItem_Server.SubItems(ListCol_SrvList.Postal).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.Region).Text = olItem_Server.SubItems(ListCol_SrvList.Region_e).Text
                        olItem_rdp.SubItems(ListCol_Rdp_List.TimeZone).Text = olItem_Server.SubItems(ListCol_SrvList.TimeZone_e).Text
                    End If
                Next
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdCompareWithServer_Click", ex.Message, Erl, "", False)
        Finally
            SetStatus("Done", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the router entries for the RDP list, using the same helper as the Bad-Places delete
    ''' below.
    ''' </summary>
    Private Sub DeleteFromRouterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteFromRouterToolStripMenuItem.Click
        DeleteAddressListFromRouter(lstRdpPlaces)
    End Sub

#End Region

    Private Sub DeletBadPlaceInRouter_Click(sender As Object, e As EventArgs) Handles DeletBadPlaceInRouter.Click
        DeleteAddressListFromRouter(lstBadPlaces)
    End Sub


    Private Sub chkResource_Activate_CheckedChanged(sender As Object, e As EventArgs) Handles chkResource_Activate.CheckedChanged
        ' The resource timer runs only while the checkbox is ticked.
        TimerResources.Enabled = chkResource_Activate.Checked
    End Sub

    Private Sub cmdGetInfoOnIP_Click(sender As Object, e As EventArgs) Handles cmdGetInfoOnIP.Click
        Try
            SetStatus("Getting Info...", Color.Yellow)
            ' The typed address is passed in the structure, and GetIpInfo fills the remaining
            ' fields.
            Dim X As New IpInfo_Struc
            X.IpAddress = txtGetInfoOnIP.Text
            ' On a failed lookup the text boxes keep their previous values rather than being
            ' cleared.
            If GetIpInfo(X) Then
                txtIpInfo_City.Text = X.city
                txtIpInfo_Country.Text = X.country
                txtIpInfo_HostName.Text = X.hostname
                txtIpInfo_Location.Text = X.loc
                txtIpInfo_Organisation.Text = X.org
                txtIpInfo_Postal.Text = X.postal
                txtIpInfo_Region.Text = X.region
                txtIpInfo_TimeZone.Text = X.timezone
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdGetInfoOnIP_Click", ex.Message, Erl, "", False)
        Finally
            SetStatus("Done", Nothing)
        End Try
    End Sub

    Private Sub txtGetInfoOnIP_TextChanged(sender As Object, e As EventArgs) Handles txtGetInfoOnIP.TextChanged

    End Sub

    Private Sub txtGetInfoOnIP_KeyUp(sender As Object, e As KeyEventArgs) Handles txtGetInfoOnIP.KeyUp

    End Sub

    Private Sub txtGetInfoOnIP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGetInfoOnIP.KeyDown
        Try
            ' Enter runs the lookup; SuppressKeyPress also keeps the key from reaching the text
            ' box as input.
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                cmdGetInfoOnIP_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "txtGetInfoOnIP_KeyUp", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub cmdIpInfo_MapIt_Click(sender As Object, e As EventArgs) Handles cmdIpInfo_MapIt.Click
        ' The location text is appended to the map service's place path and opened with the
        ' system's default handler.
        Process.Start("https://www.google.com/maps/place/" & txtIpInfo_Location.Text)
    End Sub

    ''' <summary>
    ''' Shows the default route's interface and gateway; shared with frmMainForm.
    ''' </summary>
    Public Shared Sub ReadWanRoute(MyConnection As ITikConnection, txtInternet_Interface As TextBox, txtInternet_Gate As TextBox)
        ' Shared and parameterised so another form can fill its own boxes over its own connection.
        Try
            Dim dtRouterRoutes As New DataTable
            MikrotikToDataTable(MyConnection, dtRouterRoutes, Mikrotik_Module_enum.Routes)
            For Each row As DataRow In dtRouterRoutes.Rows
                If row("dst-address") Is Nothing Then
                Else
                    If row("dst-address").ToString = "0.0.0.0/0" Then
                        Dim Status As String = row("gateway-status").ToString()
                        If Status.ToLower.Contains(" via ") Then
                            txtInternet_Interface.Text = Status.Substring(InStr(Status, " via ") + 3).Trim
                        End If
                        ' The gateway box is set whenever a default route is found, even if the
                        ' interface could not be parsed.
                        txtInternet_Gate.Text = row("gateway")
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog("frmSetupRouter", "ReadWanRoute", ex.Message, Erl, "", False)
        End Try
    End Sub

    Public Function GetWanInterface() As Boolean
        Dim bReturn As Boolean = False
        Try
            SetStatus("Reading WAN Interface...", Color.Yellow)

            ' Fills the internet interface and gateway boxes before the interface-list scan.
            ReadWanRoute(moConnection, txtInternet_Interface, txtInternet_Gate)

            Dim mdTableInterface As New DataTable
            MikrotikToDataTable(moConnection, mdTableInterface, Mikrotik_Module_enum.interface_list)

            ' Each non-WAN row seen before the WAN row marks the box unchecked and pink; a WAN row
            ' (any case) turns it green, keeps its .id in Tag and stops the scan. With no rows the
            ' box keeps its previous state.
            For Each row As DataRow In mdTableInterface.Rows
                If row("name") Is Nothing Then
                Else
                    If row("name").ToString.ToUpper() = "WAN" Then
                        chkWanExists.Tag = row(".id").ToString
                        chkWanExists.Checked = True
                        chkWanExists.BackColor = Color.LightGreen
                        Exit For
                    Else
                        chkWanExists.Checked = False
                        chkWanExists.BackColor = Color.LightPink
                    End If
                End If
            Next

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetWanInterface", ex.Message, Erl, "", False)
        End Try
        Return bReturn
    End Function


    Private Function WanCheckMembers() As Boolean
        Dim bReturn As Boolean = False
        Dim iCt As Integer = 0
        Try
            ' Reset first, so a WAN list with no members ends unchecked and pink.
            chkWanHasMembers.Checked = False
            chkWanHasMembers.BackColor = Color.LightPink
            Dim mdTable As New DataTable
            Dim sMembers As String = ""
            MikrotikToDataTable(moConnection, mdTable, Mikrotik_Module_enum.interface_list_member)

            For Each row As DataRow In mdTable.Rows
                If row("list") Is Nothing Then
                Else

                    If row("list").ToString.ToUpper() = "WAN" Then
                        iCt += 1
                        ' With several members, Tag ends up holding the .id of the last WAN member
                        ' in table order.
                        chkWanHasMembers.Tag = row(".id").ToString
                        sMembers &= row("interface").ToString & ", "
                        chkWanHasMembers.Checked = True
                        chkWanHasMembers.BackColor = Color.LightGreen
                    End If

                End If
            Next
            ' Drops the trailing separator: "ether1, ether2, " becomes "ether1, ether2".
            If sMembers.Length >= 2 Then
                sMembers = sMembers.Substring(0, sMembers.Length - 2)
            End If
            ToolTip1.SetToolTip(chkWanHasMembers, sMembers)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WanCheckMembers", ex.Message, Erl, "", False)
        Finally
            ' Runs even after an exception, so the label shows how many members were counted
            ' before the failure.
            chkWanHasMembers.Text = "WAN Has (" & iCt & ") Member(s)"
        End Try
        Return bReturn
    End Function

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        ' The installer is saved in the user's local application data folder, named after the
        ' assembly with "_Install.exe" appended.
        Dim sDownloadDestination As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" & My.Application.Info.AssemblyName & "_Install.exe"
        Try
            Cursor = Cursors.WaitCursor

            ' The URL is read from the application's stored "UpdateUrl" setting, with a built-in
            ' fallback; constructing the downloader is the only step, and its reference is dropped
            ' at once.
            Dim Dl As New Downloader_class(GetSetting(My.Application.Info.AssemblyName, "Setting", "UpdateUrl", "https://updates.example/zips/Tools/ZendeRel/ZendeRel_Install.exe"), sDownloadDestination, ProgressBarDownload, lblDownloadStatus, True, True, False)
            Dl = Nothing

            ' The form closes right after the downloader is constructed.
            Close()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdUpdate_Click", ex.Message, Erl, "", False)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub cmdCheckWAN_Click(sender As Object, e As EventArgs) Handles cmdCheckWAN.Click
        GetWanInterface()
    End Sub

    Private Sub cmdSetWAN_Click(sender As Object, e As EventArgs) Handles cmdSetWAN.Click
        ' The WAN state is re-read only when Interface_WAN_Set reports success.
        If Interface_WAN_Set() Then
            GetWanInterface()
        End If
    End Sub

    Private Sub cmdWanCheckMembers_Click(sender As Object, e As EventArgs) Handles cmdWanCheckMembers.Click
        If WanCheckMembers() Then

        End If
    End Sub

    Private Sub cmdWanSetMembers_Click(sender As Object, e As EventArgs) Handles cmdWanSetMembers.Click
        ' Members are re-checked only when Interface_WAN_Set_Member reports success.
        If Interface_WAN_Set_Member() Then
            WanCheckMembers()
        End If
    End Sub
End Class
