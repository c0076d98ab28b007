Imports System.Reflection
Imports MySqlConnector
Imports ZendeRel.Helpers.Db

''' <summary>
''' The address lists (Bad-Places, RDP places) against the router stand-in, and the list
''' kept on the server (MariaDB, reached through the Db module's settings).
''' </summary>
Public Class AddressListTests

    ''' <summary>
    ''' Empties the server's table and inserts the rows given as {Good, IpAddress, City, Country}.
    ''' </summary>
    Private Shared Sub FillServer(ParamArray aRows As Object()())
        ' Opens its own connection on each call, so every test starts from exactly the rows it
        ' passes. A call with no rows, as in the GetIpInfo test, leaves the table empty.
        Using oConnection As New MySqlConnection(ConnectionString())
            oConnection.Open()
            ' Clearing first keeps rows left by earlier tests out of the assertions, which count
            ' the rows and read them by position.
            Call New MySqlCommand("DELETE FROM AddressList", oConnection).ExecuteNonQuery()
            For Each aRow In aRows
                ' SourceRouter is fixed to 'Test' for these seeded rows. Rows the program inserts
                ' itself are expected with 'MikroTik' instead.
                Dim oCommand As New MySqlCommand("INSERT INTO AddressList (id, Good, SourceRouter, IpAddress, City, Country) VALUES (@id, @Good, 'Test', @IpAddress, @City, @Country)", oConnection)
                ' Each row gets a fresh GUID string as its key. The GetIpInfo test expects ids of
                ' the same 36-character form on the rows the program adds.
                oCommand.Parameters.AddWithValue("@id", Guid.NewGuid.ToString)
                ' The enum is stored as its integer. The GetIpInfo test expects Good to read back
                ' as 1 and Bad as 2.
                oCommand.Parameters.AddWithValue("@Good", CInt(aRow(0)))
                oCommand.Parameters.AddWithValue("@IpAddress", aRow(1))
                oCommand.Parameters.AddWithValue("@City", aRow(2))
                oCommand.Parameters.AddWithValue("@Country", aRow(3))
                oCommand.ExecuteNonQuery()
            Next
        End Using
    End Sub

    Private Shared Function ServerRows() As DataTable
        Dim dtRows As New DataTable
        Using oConnection As New MySqlConnection(ConnectionString())
            Call New MySqlDataAdapter("SELECT * FROM AddressList ORDER BY IpAddress", oConnection).Fill(dtRows)
        End Using
        Return dtRows
    End Function

    Private Shared Function Column(oList As ListView, iColumn As Integer) As String()
        ' Reads one column in the list's current display order, so any sort done by the list shows
        ' in the result. Index 0 is the item's own text, which holds the router's .id in these
        ' lists.
        Return oList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(iColumn).Text).ToArray
    End Function

    ''' <summary>
    ''' Brings the list's tab to the front, as a user does before selecting rows or clicking a
    ''' column header (Mono's ListView selects and sorts only once shown).
    ''' </summary>
    Private Shared Sub ShowList(oList As ListView)
        ' Walks up through every ancestor and selects each enclosing TabPage in its parent
        ' TabControl. A list nested in tabs within tabs therefore becomes visible.
        Dim oParent As Control = oList.Parent
        While oParent IsNot Nothing
            If TypeOf oParent Is TabPage Then CType(oParent.Parent, TabControl).SelectedTab = oParent
            oParent = oParent.Parent
        End While
        ' Lets the pending window messages from the tab switch be handled before the caller
        ' selects rows or sorts.
        Application.DoEvents()
    End Sub

    Private Shared Sub SelectOnly(oList As ListView, sIpAddress As String)
        ShowList(oList)
        For Each oItem As ListViewItem In oList.Items
            oItem.Selected = (oItem.SubItems(1).Text = sIpAddress)
        Next
    End Sub

    <Fact>
    Public Sub Refresh_ShowsTheRoutersListsAndTheServersRows_WithCounts()
        FillServer({frmSetupRouter.GooBadNotSet.Bad, "203.0.113.50", "Lagos", "NG"}, {frmSetupRouter.GooBadNotSet.Good, "192.0.2.200", "Oslo", "NO"})
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdBadPlacesList_Refresh)
            Assert.Equal({"198.51.100.23", "198.51.100.77"}, Column(f.lstBadPlaces, 1))
            Assert.Equal({"Spam Town", ""}, Column(f.lstBadPlaces, 3))
            Assert.Equal(oRouter.Print("/ip/firewall/address-list", "list", "Bad-Places").Select(Function(r) r(".id")).ToArray, Column(f.lstBadPlaces, 0))
            Assert.Equal("2", f.lblBadPlaceslistCount.Text)

            ClickOn(f.RdpPlacesList_Refresh)
            Assert.Equal({"198.51.100.40", "192.0.2.15"}, Column(f.lstRdpPlaces, 1))
            ' Each RDP row is expected to carry 14 sub-items before any IP info is fetched. That
            ' way the later columns, such as 4, 8 and 9, exist to be filled.
            Assert.Equal(14, f.lstRdpPlaces.Items(0).SubItems.Count)
            Assert.Equal("2", f.lblRdpPlaceslistCount.Text)

            ClickOn(f.cmdListFromServer_Refresh)
            Assert.Equal({"192.0.2.200", "203.0.113.50"}, Column(f.lstServerList, 3))
            Assert.Equal({"Good", "Bad"}, Column(f.lstServerList, 1))
            Assert.Equal({"Oslo", "Lagos"}, Column(f.lstServerList, 8))
            Assert.Equal("2", f.lblServerListCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SyncFromServer_AddsTheMissingBadAddresses_WithCityCountry()
        FillServer({frmSetupRouter.GooBadNotSet.Bad, "198.51.100.23", "Spamville", "ZZ"}, {frmSetupRouter.GooBadNotSet.Bad, "203.0.113.50", "Lagos", "NG"},
                   {frmSetupRouter.GooBadNotSet.Good, "192.0.2.200", "Oslo", "NO"})
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdBadPlacesSyncFromServer)
            Dim oBad = oRouter.Print("/ip/firewall/address-list", "list", "Bad-Places")
            Assert.Equal({"198.51.100.23", "198.51.100.77", "203.0.113.50"}, oBad.Select(Function(r) r("address")).ToArray)
            ' The existing entry keeps its router comment 'Spam Town' rather than the server's
            ' 'Spamville ZZ'. The new entry's comment is the city, a space and the country.
            Assert.Equal({"Spam Town", "Lagos NG"}, {oBad(0)("comment"), oBad(2)("comment")})
            ' After the sync the list must have been reloaded, in the router's order.
            Assert.Equal(Column(f.lstBadPlaces, 1), oBad.Select(Function(r) r("address")).ToArray)
            Assert.Equal("3", f.lblBadPlaceslistCount.Text)
            Assert.Empty(DialogTexts)
        End Using
    End Sub

    <Fact>
    Public Sub CompareWithServer_FillsTheRdpRowsFromTheServerRowsOfTheSameClassC()
        FillServer({frmSetupRouter.GooBadNotSet.Bad, "198.51.100.9", "Lagos", "NG"}, {frmSetupRouter.GooBadNotSet.Good, "203.0.113.60", "Oslo", "NO"})
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdCompareWithServer)
            Assert.Equal({"198.51.100.40", "192.0.2.15"}, Column(f.lstRdpPlaces, 1))
            Assert.Equal({"Bad", ""}, Column(f.lstRdpPlaces, 4))
            Assert.Equal({"Lagos", ""}, Column(f.lstRdpPlaces, 8))
            Assert.Equal({"NG", ""}, Column(f.lstRdpPlaces, 9))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheSelectedEntryOnceConfirmed_AndLeavesItWhenNot()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdBadPlacesList_Refresh)
            SelectOnly(f.lstBadPlaces, "198.51.100.77")
            ' The answer is set before the click. With No the entry must stay, and the one
            ' question asked is recorded in DialogTexts.
            AnswerDialogs(MsgBoxResult.No)
            ClickOn(f.DeletBadPlaceInRouter)
            Assert.Equal({"Are you sure you want to delete?"}, DialogTexts)
            Assert.Equal(2, oRouter.Print("/ip/firewall/address-list", "list", "Bad-Places").Count)

            ' With Yes the entry goes from the router, and the list and its count are reloaded to
            ' match.
            AnswerDialogs(MsgBoxResult.Yes)
            ClickOn(f.DeletBadPlaceInRouter)
            Assert.Equal({"198.51.100.23"}, oRouter.Print("/ip/firewall/address-list", "list", "Bad-Places").Select(Function(r) r("address")).ToArray)
            Assert.Equal({"198.51.100.23"}, Column(f.lstBadPlaces, 1))
            Assert.Equal("1", f.lblBadPlaceslistCount.Text)

            ClickOn(f.RdpPlacesList_Refresh)
            SelectOnly(f.lstRdpPlaces, "198.51.100.40")
            ClickOn(f.DeleteFromRouterToolStripMenuItem)
            Assert.Equal({"192.0.2.15"}, oRouter.Print("/ip/firewall/address-list", "list", "RDP-Places").Select(Function(r) r("address")).ToArray)
            Assert.Equal({"192.0.2.15"}, Column(f.lstRdpPlaces, 1))
        End Using
    End Sub

    <Fact>
    Public Sub GetIpInfo_FillsTheRow_AddToServer_InsertsItAsBadOrGood()
        ' An empty call clears the table, so the two rows read later are the only ones there.
        FillServer()
        Using oRouter = RouterStandIn.Start(), oWeb = WebStandIn.Start()
            oRouter.Command("/ip/firewall/address-list/add", "list", "RDP-Places", "address", "81.40.1.2")
            Dim f = ConnectProgram()
            ClickOn(f.RdpPlacesList_Refresh)
            SelectOnly(f.lstRdpPlaces, "81.40.1.2")
            ClickOn(f.GetIPInfoToolStripMenuItem)
            Dim oRow As ListViewItem = f.lstRdpPlaces.Items(2)
            Assert.Equal({"81-40-1-2.dyn.example.es", "40.4165,-3.7026", "Madrid", "Madrid", "ES", "28001", "AS64501 Example Telecom S.A.", "Europe/Madrid"},
                         Enumerable.Range(5, 8).Select(Function(i) oRow.SubItems(i).Text).ToArray)

            ClickOn(f.AddToServerToolStripMenuItem)
            SelectOnly(f.lstRdpPlaces, "192.0.2.15")
            ClickOn(f.AddToServerAsGOODToolStripMenuItem)
            Dim dtRows As DataTable = ServerRows()
            Assert.Equal(2, dtRows.Rows.Count)
            Assert.Equal({"192.0.2.15", "1", "MikroTik", ""}, {"IpAddress", "Good", "SourceRouter", "City"}.Select(Function(c) dtRows.Rows(0)(c).ToString).ToArray)
            Assert.Equal({"81.40.1.2", "2", "MikroTik", "Madrid", "ES", "Europe/Madrid"}, {"IpAddress", "Good", "SourceRouter", "City", "Country", "TimeZone"}.Select(Function(c) dtRows.Rows(1)(c).ToString).ToArray)
            ' The program's own row id is expected as a 36-character GUID string.
            Assert.Equal(36, dtRows.Rows(1)("id").ToString.Length)
            Assert.Empty(DialogTexts)
        End Using
    End Sub

    <Fact>
    Public Sub AddClassCToBadPlaces_AddsTheClassCToTheRouter()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.RdpPlacesList_Refresh)
            SelectOnly(f.lstRdpPlaces, "198.51.100.40")
            ClickOn(f.AddClassCToBadPlacesToolStripMenuItem)
            Assert.Single(oRouter.Print("/ip/firewall/address-list", "list", "Bad-Places", "address", "198.51.100.0/24"))
            Assert.Contains("198.51.100.0/24", Column(f.lstBadPlaces, 1))
        End Using
    End Sub

    <Fact>
    Public Sub RdpFirewallFilter_PinkOnAFreshRouter_MakeThenCheckIsGreen()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            Dim oBoxes As TextBox() = {f.txtRdpPlaces_InWanSourceBad, f.txtRdpPlaces_OutWanTargetBad, f.txtRdpPlaces_ForwardWanSourceBad, f.txtRdpPlaces_Marker}
            ClickOn(f.cmdRdpPlacesFirewallFilter_Check)
            Assert.All(oBoxes, Sub(b) Assert.Equal(Color.LightPink, b.BackColor))

            ClickOn(f.cmdRdpPlacesFirewallFilter_Make)
            Assert.All(oBoxes, Sub(b) Assert.Equal(Color.LightGreen, b.BackColor))
            ' Finds a rule by its comment and demands exactly one, so a missing or duplicated rule
            ' fails here.
            Dim oRule = Function(sComment As String) oRouter.Print("/ip/firewall/filter", "comment", sComment).Single()
            Assert.Equal({"input", "drop", "Bad-Places"}, {oRule("Drop In From Bad-Places")("chain"), oRule("Drop In From Bad-Places")("action"), oRule("Drop In From Bad-Places")("src-address-list")})
            ' The out rule sits in the forward chain and matches the destination list, unlike the
            ' two rules that match the source list.
            Assert.Equal({"forward", "drop", "Bad-Places"}, {oRule("Drop Out To Bad-Places")("chain"), oRule("Drop Out To Bad-Places")("action"), oRule("Drop Out To Bad-Places")("dst-address-list")})
            Assert.Equal({"forward", "drop", "Bad-Places"}, {oRule("Drop Forward From Bad-Places")("chain"), oRule("Drop Forward From Bad-Places")("action"), oRule("Drop Forward From Bad-Places")("src-address-list")})
            Dim oLog = oRule("Log RDP Connections")
            Assert.Equal({"forward", "add-src-to-address-list", "tcp", "3389", "RDP-Places"}, {oLog("chain"), oLog("action"), oLog("protocol"), oLog("dst-port"), oLog("address-list")})
            ' The move script is found by its source text, built by the same MakeMikrotikScript
            ' call the program uses. A run-count of 1 means Make ran it once.
            Dim oMove = oRouter.Print("/system/script", "source", MakeMikrotikScript(Script_enum.MoveIpFirewallFilters_BadPlaces)).Single()
            Assert.Equal("1", oMove("run-count"))
            Assert.Empty(DialogTexts)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnClick_SortsByThatColumn_AgainReverses()
        Using oRouter = RouterStandIn.Start()
            Dim f = ConnectProgram()
            ClickOn(f.cmdBadPlacesList_Refresh)
            ShowList(f.lstBadPlaces)
            Dim ClickColumn = Sub(iColumn As Integer)
                                  ' OnColumnClick is protected, so it is invoked through
                                  ' reflection to raise ColumnClick the way a header click does.
                                  ' DoEvents then lets the re-sort be handled.
                                  GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lstBadPlaces, {New ColumnClickEventArgs(iColumn)})
                                  Application.DoEvents()
                              End Sub
            ' The comment column: 198.51.100.77 has none, so it comes first.
            ClickColumn(3)
            Assert.Equal({"198.51.100.77", "198.51.100.23"}, Column(f.lstBadPlaces, 1))
            ' Clicking the same column a second time must reverse the order.
            ClickColumn(3)
            Assert.Equal({"198.51.100.23", "198.51.100.77"}, Column(f.lstBadPlaces, 1))
        End Using
    End Sub

End Class
