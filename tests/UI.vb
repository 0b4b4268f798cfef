' Helpers of the tests: a fresh settings database for each test class, starting the program as it
' starts itself, starting the feedback service's stand-in, letting the WinForms queue run until a
' condition holds, answering a modal window that an action opens, reading a message box, and
' closing the windows that a test left open.
Imports SelneTo.RightClickUninstall.Configuration.AppSettings

Public Module UI

    Public Sub UseFreshDatabase()
        Database.FilePath = IO.Path.Combine(IO.Path.GetTempPath(), "rcu-tests", Guid.NewGuid().ToString("N"), "test.db")
    End Sub

    ''' <summary>
    ''' The window that the program opens at its start with these arguments, shown.
    ''' </summary>
    Public Function StartProgram(ParamArray args As String()) As Form
        Dim form = Global.SelneTo.RightClickUninstall.My.MyApplication.CreateStartForm(args)
        form.Show()
        WaitFor(Function() form.Visible)
        Return form
    End Function

    Friend Function StartMainWindow() As SelneTo.RightClickUninstall.FrmMain
        Return DirectCast(StartProgram(), SelneTo.RightClickUninstall.FrmMain)
    End Function

    ''' <summary>
    ''' The feedback service's stand-in on the address that the settings name, keeping its reports
    ''' in a new folder of its own.
    ''' </summary>
    Public Function StartFeedbackService(ByRef reports As String) As Process
        reports = IO.Path.Combine(IO.Path.GetTempPath(), "rcu-tests", Guid.NewGuid().ToString("N"))
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "feedback-server", "bin", "Debug", "net48", "FeedbackServer.exe")
        Dim service = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" http://localhost:8766/ ""{reports}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        service.StandardOutput.ReadLine()
        Return service
    End Function

    Public Sub CloseAllForms()
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
    End Sub

    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Runs the action; the first new window that it opens is handed to inspect and then closed.
    ''' Returns that window, or Nothing when none opened.
    ''' </summary>
    Public Function AnswerModal(action As Action, Optional inspect As Action(Of Form) = Nothing) As Form
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim found As Form = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim opened = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not before.Contains(f) AndAlso f.Visible)
                                   If opened Is Nothing Then Return
                                   timer.Stop()
                                   found = opened
                                   inspect?.Invoke(opened)
                                   opened.Close()
                               End Sub
        timer.Start()
        action()
        WaitFor(Function() found IsNot Nothing, 5)
        timer.Dispose()
        Return found
    End Function

End Module

Public Module Input

    ''' <summary>
    ''' Calls a control's protected On... method, as a click or a link click of the user does.
    ''' </summary>
    Public Sub Raise(control As Control, method As String, Optional args As EventArgs = Nothing)
        Dim info = control.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        info.Invoke(control, {If(args, EventArgs.Empty)})
    End Sub

    Public Sub ClickLink(link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    ''' <summary>
    ''' The text of a message box, as Mono's message box window keeps it.
    ''' </summary>
    Public Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
    End Function

End Module
