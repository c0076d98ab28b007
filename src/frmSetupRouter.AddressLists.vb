Imports tik4net
Imports ZendeRel.Helpers.Db

Partial Public Class frmSetupRouter
    Inherits System.Windows.Forms.Form

#Region "Address lists"
    ''' <summary>
    ''' Fills lstServerList from the server's table (cboServerList holds one server, the one the Db
    ''' settings name). Good shows as its GooBadNotSet name.
    ''' </summary>
    Private Sub LoadServerAddressList()
        Try
            ' Cleared first so a failed load leaves an empty list instead of the previous rows.
            lstServerList.Items.Clear()
            ' An error inside GetAddressList gives a table with no rows, so this loop then just
            ' runs zero times.
            Dim dtServerList As DataTable = GetAddressList()
            For Each oRow As DataRow In dtServerList.Rows
                Dim olItem As New ListViewItem(oRow("id").ToString)
                ' Good is cast to the GooBadNotSet enum, so the list shows the member's name, or
                ' the bare number for a value with no member. A null in this column throws, and
                ' the list stops partway.
                olItem.SubItems.Add(CType(oRow("Good"), GooBadNotSet).ToString)
                ' The enum values are used directly as DataTable column indexes, so they must
                ' equal the positions of these columns in GetAddressList's SELECT.
                For iCol As Integer = ListCol_SrvList.SourceRouter To ListCol_SrvList.TimeZone_e
                    olItem.SubItems.Add(oRow(iCol).ToString)
                Next
                lstServerList.Items.Add(olItem)
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadServerAddressList", ex.Message, Erl, "", False)
        Finally
            ' Runs even after an error, so the count shows how many rows were added before it
            ' happened.
            lblServerListCount.Text = lstServerList.Items.Count
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the router's "Bad-Places" entries, each with its router id, address, creation
    ''' time and comment.
    ''' </summary>
    Private Sub LoadTheBadPlacesList()
        Try
            lstBadPlaces.Items.Clear()
            Dim dtAddressList As New DataTable
            ' Reads the entries of every address list; the choice of list is made client-side
            ' below.
            MikrotikToDataTable(moConnection, dtAddressList, Mikrotik_Module_enum.IP_Firewall_AddressList)
            For Each oRow As DataRow In dtAddressList.Rows
                ' An exact, case-sensitive comparison: the list name must be written exactly this
                ' way on the router.
                If oRow("list").ToString = "Bad-Places" Then
                    ' The router's ".id" becomes the item text; DeleteAddressListFromRouter sends
                    ' it back to remove the entry.
                    Dim olItem As New ListViewItem(oRow(".id").ToString)
                    olItem.SubItems.Add(oRow("address").ToString)
                    olItem.SubItems.Add(oRow("creation-time").ToString)
                    olItem.SubItems.Add(oRow("comment").ToString)
                    lstBadPlaces.Items.Add(olItem)
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheBadPlacesList", ex.Message, Erl, "", False)
        Finally
            lblBadPlaceslistCount.Text = lstBadPlaces.Items.Count
        End Try
    End Sub

    ''' <summary>
    ''' The server's columns stay empty until cmdCompareWithServer or GetIPInfo fills them.
    ''' InBadList looks in lstBadPlaces as it is shown.
    ''' </summary>
    Private Sub LoadTheRdpPlacesList()
        Try
            lstRdpPlaces.Items.Clear()
            Dim dtAddressList As New DataTable
            MikrotikToDataTable(moConnection, dtAddressList, Mikrotik_Module_enum.IP_Firewall_AddressList)
            For Each oRow As DataRow In dtAddressList.Rows
                ' The marker box also names the list that the "Log RDP Connections" rule fills, so
                ' this shows the sources that rule has logged.
                If oRow("list").ToString = txtRdpPlaces_Marker.Text Then
                    Dim olItem As New ListViewItem(oRow(".id").ToString)
                    olItem.SubItems.Add(oRow("address").ToString)
                    olItem.SubItems.Add(oRow("creation-time").ToString)
                    ' Empty placeholders from ServerID to TimeZone, so that the columns GetIPInfo
                    ' writes into already exist at their ListCol_Rdp_List positions.
                    For iCol As Integer = ListCol_Rdp_List.ServerID To ListCol_Rdp_List.TimeZone
                        olItem.SubItems.Add("")
                    Next
                    ' Depends on lstBadPlaces being loaded first; a stale or empty bad list marks
                    ' nothing as "Yes".
                    olItem.SubItems.Add(IIf(MyAddressInThisList(lstBadPlaces, ListCol_Bad_List.IpAddress, oRow("address").ToString), "Yes", ""))
                    lstRdpPlaces.Items.Add(olItem)
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheRdpPlacesList", ex.Message, Erl, "", False)
        Finally
            lblRdpPlaceslistCount.Text = lstRdpPlaces.Items.Count
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected entries (their id is the first column) from the router's address
    ''' list once confirmed, then shows the list again.
    ''' </summary>
    Private Sub DeleteAddressListFromRouter(MyList As ListView)
        Try
            ' Nothing is removed unless ConfirmDeletion returns True; the Finally still sets the
            ' status.
            If ConfirmDeletion() Then
                SetStatus("Deleting...", Color.Yellow)
                For Each olItem As ListViewItem In MyList.SelectedItems
                    ' Only the id is set, since the entry is found by its router id alone.
                    Dim X As New Ip_Firewall_AddressList_Sctructure
                    X.id = olItem.Text
                    RemoveMikrotikEntry(moConnection, Mikrotik_Module_enum.IP_Firewall_AddressList, X)
                Next
                ' A reference check: lstBadPlaces reloads itself, and any other list reloads the
                ' RDP places list.
                If MyList Is lstBadPlaces Then
                    LoadTheBadPlacesList()
                Else
                    LoadTheRdpPlacesList()
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DeleteAddressListFromRouter", ex.Message, Erl, "", False)
        Finally
            SetStatus("Done")
        End Try
    End Sub

    ''' <summary>
    ''' Compares the text of one column; Descending reverses the order.
    ''' </summary>
    Private Class ListViewColumnSorter
        Implements IComparer
        ''' <summary>
        ''' Index into SubItems; 0 is the item's own text, the first column.
        ''' </summary>
        Public Column As Integer
        Public Descending As Boolean

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim iReturn As Integer = String.Compare(x.SubItems(Column).Text, y.SubItems(Column).Text)
            ' Negating the result reverses the order; equal items stay at 0.
            If Descending Then iReturn = -iReturn
            Return iReturn
        End Function
    End Class

    ''' <summary>
    ''' Sorts by the clicked column; a second click on the same column reverses the order.
    ''' </summary>
    Private Sub SortMyListViewByColumn(MyList As ListView, iColumn As Integer, bDescending As Boolean)
        Try
            ' Gives Nothing when the list has no sorter yet or has another kind, so the first
            ' click uses bDescending as passed.
            Dim oSorter As ListViewColumnSorter = TryCast(MyList.ListViewItemSorter, ListViewColumnSorter)
            ' A repeat click on the same column ignores bDescending and flips the previous
            ' direction.
            If oSorter IsNot Nothing AndAlso oSorter.Column = iColumn Then bDescending = Not oSorter.Descending
            MyList.ListViewItemSorter = New ListViewColumnSorter With {.Column = iColumn, .Descending = bDescending}
            MyList.Sort()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SortMyListViewByColumn", ex.Message, Erl, "", False)
        End Try
    End Sub

    Private Sub RdpPlacesList_Refresh_Click(sender As Object, e As EventArgs) Handles RdpPlacesList_Refresh.Click
        SetStatus("Loading RDP Places...", Color.Yellow)
        LoadTheRdpPlacesList()
        SetStatus("Done", Nothing)
    End Sub

    Private Sub cmdListFromServer_Refresh_Click(sender As Object, e As EventArgs) Handles cmdListFromServer_Refresh.Click
        SetStatus("Refreshing Server List...", Color.Yellow)
        LoadServerAddressList()
        SetStatus("Done", Nothing)
    End Sub
#End Region

#Region "RDP places menu"
    ''' <summary>
    ''' Each selected RDP place is looked up in turn. Its columns are overwritten only when
    ''' GetIpInfo returns True, so a failed lookup keeps what was shown.
    ''' </summary>
    Private Sub GetIPInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetIPInfoToolStripMenuItem.Click
        Try
            SetStatus("Getting Info...", Color.Yellow)
            For Each olItem As ListViewItem In lstRdpPlaces.SelectedItems
                Dim X As New IpInfo_Struc
                ' The lookup key is the address column; the other fields of X come back from
                ' GetIpInfo.
                X.IpAddress = olItem.SubItems(ListCol_Rdp_List.IpAddress).Text
                If GetIpInfo(X) Then
                    olItem.SubItems(ListCol_Rdp_List.HostName).Text = X.hostname
                    olItem.SubItems(ListCol_Rdp_List.Location).Text = X.loc
                    olItem.SubItems(ListCol_Rdp_List.Region).Text = X.region
                    olItem.SubItems(ListCol_Rdp_List.City).Text = X.city
                    olItem.SubItems(ListCol_Rdp_List.Country).Text = X.country
                    olItem.SubItems(ListCol_Rdp_List.Postal).Text = X.postal
                    olItem.SubItems(ListCol_Rdp_List.Organisation).Text = X.org
                    olItem.SubItems(ListCol_Rdp_List.TimeZone).Text = X.timezone
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetIPInfoToolStripMenuItem_Click", ex.Message, Erl, "", False)
        Finally
            SetStatus("Done", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the selected RDP places into the server's table, with their IP information where
    ''' GetIpInfo finds it.
    ''' </summary>
    Private Sub AddRdpPlacesToServer(Good As GooBadNotSet)
        ' GetIpInfo's result is not checked here, so a failed lookup still inserts the row with
        ' whatever fields X holds. Each row gets a new id from GenerateSugarID, the router
        ' identity from txtIdentity as SourceRouter, and an empty comment.
        Try
            SetStatus("Adding To Server...", Color.Yellow)
            For Each olItem As ListViewItem In lstRdpPlaces.SelectedItems
                Dim X As New IpInfo_Struc
                X.IpAddress = olItem.SubItems(ListCol_Rdp_List.IpAddress).Text
                GetIpInfo(X)
                InsertAddress(GenerateSugarID(), Good, txtIdentity.Text, X.IpAddress, "", X.hostname, X.loc, X.region, X.city, X.country, X.postal, X.org, X.timezone)
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AddRdpPlacesToServer", ex.Message, Erl, "", False)
        Finally
            SetStatus("Done", Nothing)
        End Try
    End Sub

    Private Sub AddToServerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToServerToolStripMenuItem.Click
        ' Same insert, marked Bad.
        AddRdpPlacesToServer(GooBadNotSet.Bad)
    End Sub

    Private Sub AddToServerAsGOODToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToServerAsGOODToolStripMenuItem.Click
        ' Same insert, marked Good.
        AddRdpPlacesToServer(GooBadNotSet.Good)
    End Sub

    Private Sub AddClassCToBadPlacesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddClassCToBadPlacesToolStripMenuItem.Click
        Try
            SetStatus("Adding Class C To Bad Places...", Color.Yellow)
            For Each olItem As ListViewItem In lstRdpPlaces.SelectedItems
                Dim X As New Ip_Firewall_AddressList_Sctructure
                X.list = "Bad-Places"
                ' The address is reshaped by ReFormatIpAddress with Zero24 before it goes into the
                ' Bad-Places list.
                X.address = ReFormatIpAddress(olItem.SubItems(ListCol_Rdp_List.IpAddress).Text, ReFormat_e.Zero24)
                InsertOrUpdateIpFirewallAddressListEntry(moConnection, X)
            Next
            ' Reloaded once after the whole loop, not once per item.
            LoadTheBadPlacesList()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AddClassCToBadPlacesToolStripMenuItem_Click", ex.Message, Erl, "", False)
        Finally
            SetStatus("Done", Nothing)
        End Try
    End Sub
#End Region

#Region "RDP places firewall filter"
    ''' <summary>
    ''' The four rules, found by their comments (those MakeMikrotikScript's
    ''' MoveIpFirewallFilters_BadPlaces moves), and the boxes that show them.
    ''' </summary>
    Private Function RdpPlacesFilterRules() As Ip_Firewall_Filter_Sctructure()
        ' Rules are found by their comment, so changing a comment here leaves the old rule
        ' unfound. The last rule adds the source of forwarded TCP traffic to port 3389 to the
        ' marker list, which LoadTheRdpPlacesList shows.
        Return {New Ip_Firewall_Filter_Sctructure With {.comment = "Drop In From Bad-Places", .chain = "input", .action = "drop", .src_address_list = "Bad-Places"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Drop Out To Bad-Places", .chain = "forward", .action = "drop", .dst_address_list = "Bad-Places"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Drop Forward From Bad-Places", .chain = "forward", .action = "drop", .src_address_list = "Bad-Places"},
                New Ip_Firewall_Filter_Sctructure With {.comment = "Log RDP Connections", .chain = "forward", .action = "add-src-to-address-list", .protocol = "tcp", .dst_port = "3389", .address_list = txtRdpPlaces_Marker.Text}}
    End Function

    Private Function RdpPlacesFilterBoxes() As TextBox()
        ' Must keep the same order as RdpPlacesFilterRules: box i is colored by the result for
        ' rule i.
        Return {txtRdpPlaces_InWanSourceBad, txtRdpPlaces_OutWanTargetBad, txtRdpPlaces_ForwardWanSourceBad, txtRdpPlaces_Marker}
    End Function

    Private Sub cmdRdpPlacesFirewallFilter_Check_Click(sender As Object, e As EventArgs) Handles cmdRdpPlacesFirewallFilter_Check.Click
        Try
            SetStatus("Checking RDP Places Firewall Filter...", Color.Yellow)
            ' FirewallFiltersFound returns one flag per rule, so its length drives the loop.
            Dim bFound() As Boolean = FirewallFiltersFound(RdpPlacesFilterRules())
            For i As Integer = 0 To bFound.Length - 1
                ' Green when the rule exists, pink when it is missing.
                RdpPlacesFilterBoxes()(i).BackColor = IIf(bFound(i), Color.LightGreen, Color.LightPink)
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdRdpPlacesFirewallFilter_Check_Click", ex.Message, Erl, "", False)
        End Try
        ' Outside the Try, so the status is reset even after a logged error.
        SetStatus("Done")
    End Sub

    Private Sub cmdRdpPlacesFirewallFilter_Make_Click(sender As Object, e As EventArgs) Handles cmdRdpPlacesFirewallFilter_Make.Click
        Try
            SetStatus("Making RDP Places Firewall Filter...", Color.Yellow)
            Dim sErr As String = ""
            ' The rules are added at the end of the filter; the move script puts them near the top.
            If AddMissingEntries(Mikrotik_Module_enum.IP_Firewall_Filter, RdpPlacesFilterRules(), FirewallFiltersFound(RdpPlacesFilterRules()), sErr) AndAlso SetProgramScript(moConnection, Script_enum.MoveIpFirewallFilters_BadPlaces, sErr) Then
                RunScriptRow(Script_enum.MoveIpFirewallFilters_BadPlaces)
            Else
                ' sErr holds the message from whichever step failed.
                MsgBox(sErr)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdRdpPlacesFirewallFilter_Make_Click", ex.Message, Erl, "", False)
        End Try
        ' Checks again whatever the outcome, so the boxes show the rules as they now are on the
        ' router.
        cmdRdpPlacesFirewallFilter_Check_Click(Nothing, Nothing)
    End Sub
#End Region

End Class
