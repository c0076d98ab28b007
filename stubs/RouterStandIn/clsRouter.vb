' Stand-in for a MikroTik router answering the RouterOS API, for ZendeRel's runs and tests: the router's state.
' Menus are generic: a menu path holds a list of rows, each an ordered name -> value dictionary;
' any field is accepted. The data file (see router.txt) gives the menus and their rows; rows of
' menus with ids get *1, *2, ... in file order. One shared state, guarded by one lock.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text

''' <summary>
''' Execute handles one parsed sentence under the lock: it checks the login and the read group,
''' refreshes the clock and uptime fields, then prints, adds, sets, removes or runs rows of the menu
''' that the command's path names.
''' </summary>
Public Class clsRouter

    Private ReadOnly moLock As New Object
    Private ReadOnly moMenus As New Dictionary(Of String, List(Of Dictionary(Of String, String)))
    Private ReadOnly moNextId As New Dictionary(Of String, Integer)
    Private ReadOnly moUptime As Stopwatch = Stopwatch.StartNew()
    ' How far the router's clock is off from the true time (besides its gmt-offset).
    Private mtsClockError As TimeSpan
    Private Shared ReadOnly masSingleMenus As String() = {"/system/identity", "/system/clock", "/ip/cloud", "/tool/e-mail", "/interface/l2tp-server/server", "/system/resource"}
    Private Shared ReadOnly masMonths As String() = {"jan", "feb", "mar", "apr", "may", "jun", "jul", "aug", "sep", "oct", "nov", "dec"}

    ''' <summary>
    ''' Reads the data file: "[/menu/path]" starts a menu, each other line is one row of
    ''' tab-separated name=value fields; blank lines and lines starting with # are skipped.
    ''' </summary>
    Public Sub New(sDataFile As String)
        Dim sMenu As String = Nothing
        For Each sLine As String In File.ReadAllLines(sDataFile, Encoding.UTF8)
            If sLine.Trim() = "" OrElse sLine.TrimStart().StartsWith("#") Then Continue For
            If sLine.StartsWith("[") Then
                sMenu = sLine.Trim().TrimStart("["c).TrimEnd("]"c)
                moMenus(sMenu) = New List(Of Dictionary(Of String, String))
                moNextId(sMenu) = 1
                Continue For
            End If
            Dim oRow As New Dictionary(Of String, String)
            If Not masSingleMenus.Contains(sMenu) Then oRow(".id") = NewId(sMenu)
            If sMenu = "/system/resource" Then oRow("uptime") = ""
            If sMenu = "/system/clock" Then
                oRow("time") = ""
                oRow("date") = ""
            End If
            For Each sField As String In sLine.Split(ControlChars.Tab)
                Dim iEqual As Integer = sField.IndexOf("="c)
                Dim sName As String = sField.Substring(0, iEqual)
                Dim sValue As String = sField.Substring(iEqual + 1)
                If sMenu = "/system/clock" AndAlso sName = "off-by-seconds" Then
                    mtsClockError = TimeSpan.FromSeconds(CDbl(sValue))
                Else
                    oRow(sName) = sValue
                End If
            Next
            moMenus(sMenu).Add(oRow)
        Next
    End Sub

    ''' <summary>
    ''' Answers one command sentence with the reply sentences to send (without their closing empty
    ''' words). sUser is the connection's login: Nothing until /login succeeds.
    ''' </summary>
    Public Function Execute(oSentence As List(Of String), ByRef sUser As String) As List(Of List(Of String))
        SyncLock moLock
            Try
                Dim sCommand As String = oSentence(0)
                Dim oArgs As New Dictionary(Of String, String)
                Dim oQueries As New Dictionary(Of String, String)
                ' Only words starting with = or ? are kept, so a .tag word is dropped and the
                ' replies carry no tag, unlike RouterOS, which echoes a sentence's .tag in each
                ' reply to it.
                For Each sWord As String In oSentence.Skip(1)
                    Dim iEqual As Integer = sWord.IndexOf("="c, 1)
                    Dim sName As String = If(iEqual < 0, sWord.Substring(1), sWord.Substring(1, iEqual - 1))
                    Dim sValue As String = If(iEqual < 0, Nothing, sWord.Substring(iEqual + 1))
                    If sWord.StartsWith("=") Then oArgs(sName) = If(sValue, "")
                    If sWord.StartsWith("?") Then oQueries(sName) = sValue
                Next

                If sCommand = "/login" Then
                    Dim oUser = moMenus("/user").FirstOrDefault(Function(r) Field(r, "name") = Field(oArgs, "name") AndAlso r.ContainsKey("password") AndAlso r("password") = Field(oArgs, "password"))
                    If oUser Is Nothing Then Return Trap("invalid user name or password (6)")
                    sUser = oUser("name")
                    Return Done()
                End If
                If sUser Is Nothing Then Return Trap("not logged in")

                Dim iSlash As Integer = sCommand.LastIndexOf("/"c)
                Dim sMenu As String = sCommand.Substring(0, Math.Max(iSlash, 0))
                Dim sVerb As String = sCommand.Substring(iSlash + 1)
                Dim bSingle As Boolean = masSingleMenus.Contains(sMenu)
                ' Only print, set, add, remove and script run exist here; verbs such as enable,
                ' disable or get, which RouterOS list menus also take, get a no such command
                ' prefix trap in this stub.
                Dim bKnownVerb As Boolean = sVerb = "print" OrElse sVerb = "set" OrElse (Not bSingle AndAlso (sVerb = "add" OrElse sVerb = "remove")) OrElse (sMenu = "/system/script" AndAlso sVerb = "run")
                If Not moMenus.ContainsKey(sMenu) OrElse Not bKnownVerb Then Return Trap("no such command prefix")
                Dim oRows As List(Of Dictionary(Of String, String)) = moMenus(sMenu)
                Dim sLoginName As String = sUser
                Dim oLogin = moMenus("/user").FirstOrDefault(Function(r) Field(r, "name") = sLoginName)
                If sVerb <> "print" AndAlso oLogin IsNot Nothing AndAlso Field(oLogin, "group") = "read" Then Return Trap("not enough permissions (9)")

                RefreshLiveFields()
                Dim oRow As Dictionary(Of String, String) = Nothing
                If bSingle Then
                    oRow = oRows.FirstOrDefault()
                ElseIf oArgs.ContainsKey(".id") Then
                    oRow = oRows.FirstOrDefault(Function(r) r(".id") = oArgs(".id"))
                End If

                Select Case sVerb
                    Case "print"
                        Dim oReplies As New List(Of List(Of String))
                        For Each oOne In oRows
                            Dim oMatch = oOne
                            ' Queries only test whether a field is present or equal to a value;
                            ' RouterOS's ?-, ?<, ?> and ?# operators become plain field names
                            ' here, so such a print matches no row, while RouterOS negates,
                            ' compares or combines them.
                            If oQueries.All(Function(q) oMatch.ContainsKey(q.Key) AndAlso (q.Value Is Nothing OrElse oMatch(q.Key) = q.Value)) Then
                                Dim oReply As New List(Of String) From {"!re"}
                                oReply.AddRange(oOne.Select(Function(f) "=" & f.Key & "=" & f.Value))
                                oReplies.Add(oReply)
                            End If
                        Next
                        oReplies.AddRange(Done())
                        Return oReplies
                    Case "add"
                        Dim oNew As New Dictionary(Of String, String) From {{".id", NewId(sMenu)}}
                        For Each oArg In oArgs.Where(Function(a) a.Key <> ".id")
                            oNew(oArg.Key) = oArg.Value
                        Next
                        If sMenu = "/ip/firewall/address-list" Then oNew("creation-time") = Field(moMenus("/system/clock")(0), "date") & " " & Field(moMenus("/system/clock")(0), "time")
                        If sMenu = "/system/script" OrElse sMenu = "/system/scheduler" Then oNew("run-count") = "0"
                        oRows.Add(oNew)
                        Return New List(Of List(Of String)) From {New List(Of String) From {"!done", "=ret=" & oNew(".id")}}
                End Select

                If oRow Is Nothing Then Return Trap("no such item")
                Select Case sVerb
                    Case "set"
                        For Each oArg In oArgs.Where(Function(a) a.Key <> ".id")
                            oRow(oArg.Key) = oArg.Value
                        Next
                        If sMenu = "/system/clock" Then SetClock(oArgs)
                    Case "remove"
                        oRows.Remove(oRow)
                    Case "run"
                        ' Run only raises the run count; unlike RouterOS, this stub never executes
                        ' the script's source.
                        oRow("run-count") = CStr(CInt(Val(Field(oRow, "run-count"))) + 1)
                End Select
                Return Done()
            Catch ex As Exception
                Return Trap(ex.Message)
            End Try
        End SyncLock
    End Function

    Private Function NewId(sMenu As String) As String
        Dim iId As Integer = moNextId(sMenu)
        moNextId(sMenu) = iId + 1
        Return "*" & Hex(iId)
    End Function

    Private Shared Function Field(oRow As Dictionary(Of String, String), sName As String) As String
        Return If(oRow.ContainsKey(sName), oRow(sName), "")
    End Function

    Private Shared Function Done() As List(Of List(Of String))
        Return New List(Of List(Of String)) From {New List(Of String) From {"!done"}}
    End Function

    Private Shared Function Trap(sMessage As String) As List(Of List(Of String))
        Return New List(Of List(Of String)) From {New List(Of String) From {"!trap", "=message=" & sMessage}, New List(Of String) From {"!done"}}
    End Function

    ''' <summary>
    ''' The router's local time: the true UTC time, plus its gmt-offset, plus how far it is off.
    ''' </summary>
    Private Function RouterNow() As DateTime
        Dim sOffset As String = ""
        If moMenus.ContainsKey("/system/clock") AndAlso moMenus("/system/clock").Count > 0 Then sOffset = Field(moMenus("/system/clock")(0), "gmt-offset")
        Dim tsOffset As TimeSpan = TimeSpan.Zero
        If sOffset.Length = 6 Then
            tsOffset = TimeSpan.ParseExact(sOffset.Substring(1), "hh\:mm", CultureInfo.InvariantCulture)
            If sOffset.StartsWith("-") Then tsOffset = tsOffset.Negate()
        End If
        Return DateTime.UtcNow + tsOffset + mtsClockError
    End Function

    ' The router's date form, e.g. dec/15/2026.
    Private Shared Function FormatDate(dDate As DateTime) As String
        Return masMonths(dDate.Month - 1) & "/" & dDate.ToString("dd") & "/" & dDate.Year
    End Function

    ''' <summary>
    ''' A set of date (mmm/dd/yyyy) and/or time (HH:mm:ss) moves the router's clock; it keeps running.
    ''' </summary>
    Private Sub SetClock(oArgs As Dictionary(Of String, String))
        Dim dNow As DateTime = RouterNow()
        Dim dDate As DateTime = dNow.Date
        Dim tsTime As TimeSpan = dNow.TimeOfDay
        If oArgs.ContainsKey("date") Then
            Dim aParts As String() = oArgs("date").Split("/"c)
            dDate = New DateTime(CInt(aParts(2)), Array.IndexOf(masMonths, aParts(0).ToLower()) + 1, CInt(aParts(1)))
        End If
        If oArgs.ContainsKey("time") Then tsTime = TimeSpan.ParseExact(oArgs("time"), "hh\:mm\:ss", CultureInfo.InvariantCulture)
        mtsClockError += (dDate + tsTime) - dNow
        RefreshLiveFields()
    End Sub

    ''' <summary>
    ''' Fields that follow the stand-in's own clock: the clock's time and date, the resource's uptime
    ''' (RouterOS form such as 1h2m3s or 2d4h0m1s).
    ''' </summary>
    Private Sub RefreshLiveFields()
        If moMenus.ContainsKey("/system/clock") AndAlso moMenus("/system/clock").Count > 0 Then
            Dim dNow As DateTime = RouterNow()
            moMenus("/system/clock")(0)("time") = dNow.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
            moMenus("/system/clock")(0)("date") = FormatDate(dNow)
        End If
        If moMenus.ContainsKey("/system/resource") AndAlso moMenus("/system/resource").Count > 0 Then
            Dim tsUp As TimeSpan = moUptime.Elapsed
            Dim sUptime As String = ""
            If tsUp.Days > 0 Then sUptime &= tsUp.Days & "d"
            If sUptime <> "" OrElse tsUp.Hours > 0 Then sUptime &= tsUp.Hours & "h"
            If sUptime <> "" OrElse tsUp.Minutes > 0 Then sUptime &= tsUp.Minutes & "m"
            moMenus("/system/resource")(0)("uptime") = sUptime & tsUp.Seconds & "s"
        End If
    End Sub

End Class
