Imports MySqlConnector

Namespace Helpers.Db

    ''' <summary>
    ''' The list of addresses kept on the server (MariaDB), table AddressList of
    ''' src/Helpers/ZendeRel.sql. The connection comes from the program's settings.
    ''' </summary>
    Public Module modDb
        ''' <summary>
        ''' Passed to WriteToErrorLog by every handler here, so logged errors name this module.
        ''' </summary>
        Private msModuleName As String = "modDb"

        ''' <summary>
        ''' Builds the connection string from the per-user settings kept under the assembly name's
        ''' "Setting" section, each with a fallback when the key is absent. It is read again on
        ''' every call, so a changed setting takes effect at the next query without a restart.
        ''' </summary>
        Public Function ConnectionString() As String
            Dim MyBuilder As New MySqlConnectionStringBuilder
            MyBuilder.Server = GetSetting(My.Application.Info.AssemblyName, "Setting", "DbServer", "127.0.0.1")
            ' CUInt throws on a stored port that is not a number; both callers build the string
            ' inside their Try, so this is logged, not raised.
            MyBuilder.Port = CUInt(GetSetting(My.Application.Info.AssemblyName, "Setting", "DbPort", "3306"))
            MyBuilder.UserID = GetSetting(My.Application.Info.AssemblyName, "Setting", "DbUser", "zenderel")
            MyBuilder.Password = GetSetting(My.Application.Info.AssemblyName, "Setting", "DbPassword", "")
            MyBuilder.Database = GetSetting(My.Application.Info.AssemblyName, "Setting", "DbName", "zenderel")
            Return MyBuilder.ConnectionString
        End Function

        ''' <summary>
        ''' All rows, their columns in ListCol_SrvList's order. An error is logged and gives an
        ''' empty table.
        ''' </summary>
        Public Function GetAddressList() As DataTable
            ' Created before the Try so that a failed connect or query still returns a table to
            ' the caller.
            Dim dtReturn As New DataTable
            Try
                Using MyConnection As New MySqlConnection(ConnectionString())
                    ' The adapter opens and closes the connection itself, so no Open call is
                    ' needed. LoadServerAddressList reads these columns by position, so their
                    ' order here must match ListCol_SrvList.
                    Dim MyAdapter As New MySqlDataAdapter("SELECT id, Good, SourceRouter, IpAddress, Comment, HostName, Location, Region, City, Country, Postal, Organisation, TimeZone FROM AddressList ORDER BY IpAddress", MyConnection)
                    ' On an error the Catch below logs it and the table goes back as it is, with
                    ' no exception for the caller.
                    MyAdapter.Fill(dtReturn)
                End Using
            Catch ex As Exception
                WriteToErrorLog(msModuleName, "GetAddressList", ex.Message, Erl, "", False)
            End Try
            Return dtReturn
        End Function

        ''' <summary>
        ''' Inserts one row, with every value sent as a parameter so quotes or other SQL characters
        ''' in the texts cannot change the statement. The result is True only when ExecuteNonQuery
        ''' returns without an exception.
        ''' </summary>
        Public Function InsertAddress(sId As String, iGood As Integer, sSourceRouter As String, sIpAddress As String, sComment As String, sHostName As String, sLocation As String,
                                      sRegion As String, sCity As String, sCountry As String, sPostal As String, sOrganisation As String, sTimeZone As String) As Boolean
            ' Set first so that every path through the Catch gives False.
            InsertAddress = False
            Try
                Using MyConnection As New MySqlConnection(ConnectionString())
                    ' Unlike the adapter in GetAddressList, a command needs an already open
                    ' connection.
                    MyConnection.Open()
                    Dim MyCommand As New MySqlCommand("INSERT INTO AddressList (id, Good, SourceRouter, IpAddress, Comment, HostName, Location, Region, City, Country, Postal, Organisation, TimeZone) " &
                                                      "VALUES (@id, @Good, @SourceRouter, @IpAddress, @Comment, @HostName, @Location, @Region, @City, @Country, @Postal, @Organisation, @TimeZone)", MyConnection)
                    MyCommand.Parameters.AddWithValue("@id", sId)
                    ' AddWithValue takes its type from the value, so Good goes as an integer and
                    ' the other values go as strings.
                    MyCommand.Parameters.AddWithValue("@Good", iGood)
                    MyCommand.Parameters.AddWithValue("@SourceRouter", sSourceRouter)
                    MyCommand.Parameters.AddWithValue("@IpAddress", sIpAddress)
                    MyCommand.Parameters.AddWithValue("@Comment", sComment)
                    MyCommand.Parameters.AddWithValue("@HostName", sHostName)
                    MyCommand.Parameters.AddWithValue("@Location", sLocation)
                    MyCommand.Parameters.AddWithValue("@Region", sRegion)
                    MyCommand.Parameters.AddWithValue("@City", sCity)
                    MyCommand.Parameters.AddWithValue("@Country", sCountry)
                    MyCommand.Parameters.AddWithValue("@Postal", sPostal)
                    MyCommand.Parameters.AddWithValue("@Organisation", sOrganisation)
                    MyCommand.Parameters.AddWithValue("@TimeZone", sTimeZone)
                    ' The affected-row count is not checked; a row the server refuses throws and
                    ' ends in the Catch.
                    MyCommand.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                ' AddRdpPlacesToServer ignores the returned Boolean, so a failed insert shows only
                ' in this log entry.
                WriteToErrorLog(msModuleName, "InsertAddress", ex.Message, Erl, "", False)
            End Try
        End Function

    End Module

End Namespace
