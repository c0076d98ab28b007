Imports tik4net

''' <summary>
''' What the set-up rows of frmSetupRouter and the matching buttons of frmMainForm both write.
''' </summary>
Module modRouterSetup
    Private msModuleName As String = "modRouterSetup"

    ''' <summary>
    ''' The router-side name of MyScript: ReturnScriptName's, or the enum name for the scripts it
    ''' does not name (the move scripts).
    ''' </summary>
    Public Function ProgramScriptName(MyScript As Script_enum) As String
        Dim sReturn As String = ""
        Try
            sReturn = ReturnScriptName(MyScript)
            If sReturn = "" Then sReturn = MyScript.ToString
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ProgramScriptName", ex.Message, Erl, "", False)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Adds or updates the script ReturnScriptName(MyScript) with the source MakeMikrotikScript(MyScript).
    ''' </summary>
    Public Function SetProgramScript(ByRef MyConnection As ITikConnection, MyScript As Script_enum, Optional ByRef sReturn As String = "") As Boolean
        SetProgramScript = False
        Try
            Dim X As New Script_Structure
            X.name = ProgramScriptName(MyScript)
            X.source = MakeMikrotikScript(MyScript)
            ' An id that is Nothing makes InsertOrUpdateScriptEntry add the script.
            Dim sID As String = GetID(MyConnection, Mikrotik_Module_enum.Scripts, "name", X.name)
            If sID <> "" Then X.id = sID
            Return InsertOrUpdateScriptEntry(MyConnection, X, sReturn)
        Catch ex As Exception
            sReturn = ex.Message
            WriteToErrorLog(msModuleName, "SetProgramScript", ex.Message, Erl, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Makes the service named sServiceName, or every enabled service when it is "", reachable only
    ''' from gsLocalSubNets.
    ''' </summary>
    Public Function RestrictIpServices(ByRef MyConnection As ITikConnection, Optional sServiceName As String = "", Optional ByRef sReturn As String = "") As Boolean
        RestrictIpServices = False
        Try
            Dim oDataTable As New DataTable
            MikrotikToDataTable(MyConnection, oDataTable, Mikrotik_Module_enum.IpService)
            For Each oRow As DataRow In oDataTable.Rows
                If (sServiceName = "" And oRow("disabled").ToString <> "true") Or (sServiceName <> "" And oRow("name").ToString = sServiceName) Then
                    Dim X As New Ip_Service_Structure
                    X.id = oRow(".id").ToString
                    X.address = gsLocalSubNets
                    If UpdateIpServiceEntry(MyConnection, X, sReturn) = False Then Return False
                End If
            Next
            Return True
        Catch ex As Exception
            sReturn = ex.Message
            WriteToErrorLog(msModuleName, "RestrictIpServices", ex.Message, Erl, "", False)
        End Try
    End Function

End Module
