''' <summary>
''' The rules the router reads rest on: MakeZeroIfNull's fallback for text that is no number, and
''' MikrotikToDataTable's columns named as the router's fields.
''' </summary>
Public Class ReadRulesTests

    <Fact>
    Public Sub MakeZeroIfNull_GivesTheFallbackForTextThatIsNoNumber()
        Assert.Equal(7.0, MakeZeroIfNull("n/a", 7))
        Assert.Equal(0.0, MakeZeroIfNull("n/a"))
    End Sub

    <Fact>
    Public Sub PppProfiles_ReadIntoTheRoutersFieldNames()
        Using oRouter = RouterStandIn.Start()
            ConnectProgram()
            Dim oTable As New Data.DataTable
            Assert.True(MikrotikToDataTable(moConnection, oTable, Mikrotik_Module_enum.PPP_Profile))
            Assert.Equal({"default", "yes", "default"}, {CStr(oTable.Rows(0)("use-encryption")), CStr(oTable.Rows(0)("change-tcp-mss")), CStr(oTable.Rows(0)("use-upnp"))})
        End Using
    End Sub

End Class
