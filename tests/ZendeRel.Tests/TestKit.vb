Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports tik4net

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window as the program does, clicks as a user does, answers the
''' dialogs the code under test opens, and starts the router stand-in.
''' </summary>
Public Module TestKit

    Public ReadOnly Property RepoRoot As String
        Get
            Dim oDir As New DirectoryInfo(Path.GetDirectoryName(GetType(TestKit).Assembly.Location))
            While Not Directory.Exists(Path.Combine(oDir.FullName, "stubs"))
                oDir = oDir.Parent
            End While
            Return oDir.FullName
        End Get
    End Property

    ''' <summary>
    ''' Starts a stand-in under Mono and waits for its "listening" line.
    ''' </summary>
    Public Function StartStandIn(sProject As String, ParamArray aArguments As String()) As Process
        Dim sExe As String = Path.Combine(RepoRoot, "stubs", sProject, "bin", "Debug", "net48", sProject & ".exe")
        Dim oInfo As New ProcessStartInfo("mono", """" & sExe & """ " & String.Join(" ", aArguments))
        oInfo.UseShellExecute = False
        oInfo.RedirectStandardOutput = True
        Dim oProcess As Process = Process.Start(oInfo)
        Dim oLine = oProcess.StandardOutput.ReadLineAsync()
        If Not oLine.Wait(30000) OrElse oLine.Result Is Nothing OrElse Not oLine.Result.Contains("listening") Then
            oProcess.Kill()
            Throw New InvalidOperationException(sProject & " did not start.")
        End If
        Return oProcess
    End Function

    ''' <summary>
    ''' Dialogs opened from now on are answered with this; DialogTexts keeps what they said.
    ''' </summary>
    Public Property DialogAnswer As MsgBoxResult = MsgBoxResult.No
    Public Property InputAnswer As String = Nothing
    Public ReadOnly DialogTexts As New List(Of String)
    Private ReadOnly moDialogActions As New List(Of Func(Of Form, Boolean))
    Private moDialogTimer As Timer

    Public Sub AnswerDialogs(Answer As MsgBoxResult, Optional sInput As String = Nothing)
        DialogAnswer = Answer
        InputAnswer = sInput
    End Sub

    ''' <summary>
    ''' Runs the action on the next form of type T that the code under test shows, once.
    ''' </summary>
    Public Sub WhenDialogShows(Of T As Form)(oAction As Action(Of T))
        moDialogActions.Add(Function(oForm As Form)
                                If TypeOf oForm Is T AndAlso oForm.Visible Then
                                    ' Run after this tick, so dialogs the action opens are answered too.
                                    oForm.BeginInvoke(oAction, CType(oForm, T))
                                    Return True
                                End If
                                Return False
                            End Function)
    End Sub

    Private Sub WatchDialogs()
        If moDialogTimer IsNot Nothing Then moDialogTimer.Dispose()
        DialogTexts.Clear()
        moDialogActions.Clear()
        DialogAnswer = MsgBoxResult.No
        InputAnswer = Nothing
        moDialogTimer = New Timer With {.Interval = 100}
        AddHandler moDialogTimer.Tick, AddressOf AnswerOpenDialogs
        moDialogTimer.Start()
    End Sub

    Private Sub AnswerOpenDialogs(sender As Object, e As EventArgs)
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not oForm.Visible Then Continue For
            Dim sType As String = oForm.GetType.Name
            If sType = "MessageBoxForm" Then
                Dim oText = oForm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                DialogTexts.Add(If(oText Is Nothing, oForm.Text, CStr(oText.GetValue(oForm))))
                oForm.DialogResult = CType(DialogAnswer, DialogResult)
            ElseIf sType = "VBInputBox" OrElse oForm.GetType Is GetType(Form) Then
                DialogTexts.Add(String.Join(" ", oForm.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                If InputAnswer Is Nothing Then
                    oForm.Close()
                Else
                    oForm.Controls.OfType(Of TextBox).First.Text = InputAnswer
                    ClickOn(oForm.Controls.OfType(Of Button).First(Function(b) b.Text.Contains("OK")))
                End If
            Else
                For Each oAction In moDialogActions.ToList
                    If oAction(oForm) Then moDialogActions.Remove(oAction)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Raises the Click of a control or a menu/tool strip item, as a user's click does; a disabled one fails the test.
    ''' </summary>
    Public Sub ClickOn(oItem As Object)
        Assert.True(oItem.Enabled, oItem.Name & " is disabled")
        oItem.GetType.GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(oItem, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Pumps the window's messages for a while, so its timers tick.
    ''' </summary>
    Public Sub Wait(iMilliseconds As Integer)
        Dim oWatch = Stopwatch.StartNew()
        While oWatch.ElapsedMilliseconds < iMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does: the command line given, the form shown and
    ''' loaded. Open windows of an earlier test are closed and the shared connection dropped.
    ''' </summary>
    Public Function StartProgram(ParamArray aArguments As String()) As frmSetupRouter
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList
            oForm.Dispose()
        Next
        modMikrotik.moConnection.Close()
        WatchDialogs()
        Dim oApplication As Object = GetType(frmSetupRouter).Assembly.GetType("ZendeRel.My.MyProject").GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Public).GetValue(Nothing)
        GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(oApplication, New ReadOnlyCollection(Of String)(aArguments))
        ' The program's own assembly stands where the test runner's would, as it does in a run.
        GetType(Microsoft.VisualBasic.ApplicationServices.ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(oApplication, New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(frmSetupRouter).Assembly))
        Dim oMainForm As New frmSetupRouter
        oMainForm.Show()
        Application.DoEvents()
        Return oMainForm
    End Function

    ''' <summary>
    ''' StartProgram, then Connect with the router's factory login (admin, no password).
    ''' </summary>
    Public Function ConnectProgram() As frmSetupRouter
        Dim oMainForm As frmSetupRouter = StartProgram()
        oMainForm.txtHost.Text = "127.0.0.1"
        oMainForm.txtUser.Text = "admin"
        oMainForm.txtPassword.Text = ""
        ClickOn(oMainForm.cmdConnect)
        Return oMainForm
    End Function

End Module

''' <summary>
''' A fresh router stand-in on 127.0.0.1:8728 for one test, and a look at what it holds.
''' </summary>
Public Class RouterStandIn
    Implements IDisposable

    Private moProcess As Process

    Public Shared Function Start() As RouterStandIn
        Return New RouterStandIn With {.moProcess = StartStandIn("RouterStandIn")}
    End Function

    Private Function Run(sCommand As String, aNamesAndValues As String()) As List(Of ITikReSentence)
        Dim oConnection As ITikConnection = ConnectionFactory.CreateConnection(TikConnectionType.Api_v2)
        oConnection.Open("127.0.0.1", "admin", "")
        Try
            Return oConnection.CreateCommandAndParameters(sCommand, aNamesAndValues).ExecuteList.ToList
        Finally
            oConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' The rows of a menu (e.g. "/ip/address"), narrowed by name/value pairs.
    ''' </summary>
    Public Function Print(sMenu As String, ParamArray aNamesAndValues As String()) As List(Of Dictionary(Of String, String))
        Return Run(sMenu & "/print", aNamesAndValues).Select(Function(r) New Dictionary(Of String, String)(r.Words)).ToList
    End Function

    Public Sub Command(sCommand As String, ParamArray aNamesAndValues As String())
        Run(sCommand, aNamesAndValues)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not moProcess.HasExited Then moProcess.Kill()
        moProcess.WaitForExit()
    End Sub
End Class
