' Tests of the program around its main window: the right-click menu, the theme menu and how later
' windows take the stored theme, the settings toggles, the unhandled-exception report and its
' buttons, sending error reports to a local feedback service, and the update check. Each test
' starts from a fresh database, and Dispose closes every form. One test points the settings'
' update server URL elsewhere and resets it at the end.
Imports SelneTo.RightClickUninstall
Imports SelneTo.RightClickUninstall.Configuration
Imports SelneTo.RightClickUninstall.UIThemes

Public Class ProgramTests
    Implements IDisposable

    Private Shared ReadOnly Settings As Global.SelneTo.RightClickUninstall.My.MySettings = Global.SelneTo.RightClickUninstall.My.MySettings.Default

    Public Sub New()
        UseFreshDatabase()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    <Fact>
    Public Sub RightClickMenuOpensAboutSettingsAndUpdateCheck()
        Using form = StartMainWindow()
            ' The main menu serves as the window's context menu, and each item opens a modal
            ' window of its own type.
            Assert.Same(form.MnuMain, form.ContextMenuStrip)
            Assert.IsType(Of FrmAbout)(AnswerModal(Sub() form.MnuItmAbout.PerformClick()))
            Assert.IsType(Of FrmSettings)(AnswerModal(Sub() form.MnuItmSettings.PerformClick()))
            Assert.IsType(Of FrmUpdateCheck)(AnswerModal(Sub() form.MnuItmCheckForUpdates.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub ThemeMenuStoresModeAndAccentColourAndAppliesThemNowAndAtStart()
        Using form = StartMainWindow()
            ' Choosing dark mode and blue stores Nox and Blue, checks the menu item, switches the
            ' menu renderer, colours the progress bar with the effective accent and sets the
            ' form's back colour to 32, 32, 32.
            form.MnuItmUiModeDark.PerformClick()
            form.MnuItmAccentColorBlue.PerformClick()
            Dim config As New AppConfiguration
            Assert.Equal(UIColorMode.Nox, config.AppUIMode)
            Assert.Equal(UIAccentColor.Blue, config.AppUIAccentColor)
            Assert.True(form.MnuItmUiModeDark.Checked)
            Assert.IsType(Of CMenuDarkRenderer)(form.MnuMain.Renderer)
            Assert.Equal(config.EffectiveAppUIAccentColor, form.ProgressBarScanPrograms.ProgressColorStart)
            Assert.Equal(Color.FromArgb(32, 32, 32), form.BackColor)
        End Using
        ' A second main window starts dark from the stored mode; switching it to light stores
        ' Lumos and brings the light renderer.
        Using form = StartMainWindow()
            Assert.Equal(Color.FromArgb(32, 32, 32), form.BackColor)
            form.MnuItmUiModeLight.PerformClick()
            Assert.Equal(UIColorMode.Lumos, New AppConfiguration().AppUIMode)
            Assert.IsType(Of CMenuLightRenderer)(form.MnuMain.Renderer)
        End Using
    End Sub

    <Fact>
    Public Sub WindowOpenedAfterTheMainWindowTakesTheStoredTheme()
        Dim config As New AppConfiguration
        ' These are stored before the main window opens. The About window opened from it is read
        ' while it is shown, through AnswerModal's second argument.
        config.AppUIMode = UIColorMode.Nox
        config.AppUIAccentColor = UIAccentColor.Red
        Dim back As Color, link As Color
        Using form = StartMainWindow()
            AnswerModal(Sub() form.MnuItmAbout.PerformClick(), Sub(f)
                                                                   back = f.BackColor
                                                                   link = DirectCast(f, FrmAbout).LnkProductPage.LinkColor
                                                               End Sub)
            Assert.Equal(config.EffectiveAppUIAccentColor, form.LnkToggleUninstallCmd.LinkColor)
        End Using
        ' The dark back colour and the red accent reach both the main window's links and the About
        ' window.
        Assert.Equal(Color.FromArgb(32, 32, 32), back)
        Assert.Equal(config.EffectiveAppUIAccentColor, link)
    End Sub

    <Fact>
    Public Sub SettingsTogglesStoreTheirValuesForTheNextStart()
        Using form As New FrmSettings
            form.Show()
            ' Each toggle is clicked once through its protected OnClick, so every stored setting
            ' must then be the opposite of the toggle's first state.
            Dim toggles = {form.ToggleDebugMode, form.ToggleAutoSendError, form.ToggleExtendFeedbackInfo, form.ToggleConfirmUninstall, form.TogglePeriodicProgramsScan}
            Dim before = toggles.Select(Function(t) t.Toggled).ToList()
            For Each toggle In toggles
                Raise(toggle, "OnClick")
            Next
            Dim config As New AppConfiguration
            Assert.Equal(before.Select(Function(b) Not b),
                         {config.DebugModeEnabled, config.AutoSendError, config.ExtendFeedbackInfo, config.ConfirmUninstall, config.PeriodicProgramsScan})
        End Using
        ' A new settings window shows the values that were just stored.
        Using form As New FrmSettings
            form.Show()
            Assert.True(form.ToggleConfirmUninstall.Toggled = New AppConfiguration().ConfirmUninstall)
            Assert.True(form.TogglePeriodicProgramsScan.Toggled = New AppConfiguration().PeriodicProgramsScan)
        End Using
    End Sub

    <Fact>
    Public Sub UnhandledExceptionShowsTheReportWhoseExitEndsTheProgram()
        Dim app As New Global.SelneTo.RightClickUninstall.My.MyApplication
        ' The handler is private, so it is called by reflection. ExitApplication must come back
        ' False, and the report window must show the exception's message.
        Dim handler = app.GetType().GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim args As New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("Broken on purpose"))
        Dim report As FrmExceptionReport = Nothing
        AnswerModal(Sub() handler.Invoke(app, {app, args}), Sub(f) report = TryCast(f, FrmExceptionReport))
        Assert.False(args.ExitApplication)
        Assert.NotNull(report)
        Assert.Contains("Broken on purpose", report.TxtException.Text)

        ' The Exit button ends the program: every open form closes, the main window opened here
        ' included.
        Dim other = StartMainWindow()
        Dim shown As New FrmExceptionReport(New Exception("Again"))
        shown.Show()
        shown.BtnExit.PerformClick()
        Assert.True(WaitFor(Function() Application.OpenForms.Count = 0))
        ' A modal window ends at once while a quit message that ExitApp posted is pending: take them
        ' all, so later tests can open windows.
        Do Until AnswerModal(Sub()
                                 Using f As New Form
                                     f.ShowDialog()
                                 End Using
                             End Sub) IsNot Nothing
        Loop
    End Sub

    <Fact>
    Public Sub ReportShowsDetailsWhileCheckedAndContinueLeavesTheProgramRunning()
        Dim main = StartMainWindow()
        Dim app As New Global.SelneTo.RightClickUninstall.My.MyApplication
        Dim handler = app.GetType().GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        handler.Invoke(app, {app, New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("Broken on purpose"))})
        Dim report = Application.OpenForms.OfType(Of FrmExceptionReport).Single()
        Assert.True(WaitFor(Function() report.Visible))
        ' The details box shows only while ChkDetails is checked.
        Assert.False(report.TxtException.Visible)
        report.ChkDetails.Checked = True
        Assert.True(report.TxtException.Visible)
        report.ChkDetails.Checked = False
        Assert.False(report.TxtException.Visible)

        ' Continue closes only the report; the main window stays open and is then the only form.
        report.BtnContinue.PerformClick()
        Assert.True(WaitFor(Function() report.IsDisposed))
        Assert.True(main.Visible)
        Assert.Same(main, Application.OpenForms.Cast(Of Form).Single())
    End Sub

    <Fact>
    Public Sub ErrorReportIsSentByItsButtonOrAtOnceWithAutoSendError()
        Dim reports As String = Nothing
        ' StartFeedbackService sets reports to the folder where the service keeps one file for
        ' each report.
        Dim service = StartFeedbackService(reports)
        Try
            Using report As New FrmExceptionReport(New InvalidOperationException("Sent by the button"))
                report.Show()
                report.BtnSend.PerformClick()
                ' The Send button posts the report and shows the sent message, and the file that
                ' is kept must hold the exception's message.
                Assert.Equal(TextResources.BugReportSentMessage, report.LblMsg.Text)
            End Using
            Assert.Contains("Sent by the button", IO.File.ReadAllText(IO.Directory.GetFiles(reports).Single()))

            Dim config As New AppConfiguration
            ' With AutoSendError stored, an unhandled exception is sent at once and opens no
            ' report window.
            config.AutoSendError = True
            Dim app As New Global.SelneTo.RightClickUninstall.My.MyApplication
            Dim handler = app.GetType().GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            handler.Invoke(app, {app, New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("Sent at once"))})
            Assert.Empty(Application.OpenForms.OfType(Of FrmExceptionReport))
            Assert.Contains(IO.Directory.GetFiles(reports), Function(f) IO.File.ReadAllText(f).Contains("Sent at once"))
        Finally
            ' The service process is killed even when an assertion fails.
            service.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsTheNewerVersionOrTheError()
        Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "update-server")
        ' Python's http.server serves the update-server folder on port 8765 of this machine.
        Using server = Process.Start(New ProcessStartInfo("python3", $"-m http.server 8765 --bind 127.0.0.1 -d ""{folder}""") With {.UseShellExecute = False, .RedirectStandardError = True})
            Try
                ' Waits until the settings' update URL answers, so the check does not run before
                ' the server is up.
                WaitFor(Function() IsServing(Settings.UpdateServerUrl), 10)
                Dim notify As FrmUpdateNotify = Nothing
                Using check As New FrmUpdateCheck
                    check.Show()
                    Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of FrmUpdateNotify).Any()))
                    notify = Application.OpenForms.OfType(Of FrmUpdateNotify).Single()
                End Using
                ' The served files announce version 9.9.0, so the check opens FrmUpdateNotify with
                ' that version and its release notes.
                Assert.Contains("9.9.0", notify.LblUpdateStatus.Text)
                Assert.Contains("Shows the release notes of a newer version.", notify.TxtReleaseNotes.Text)
                notify.Close()
            Finally
                server.Kill()
            End Try
        End Using
        ' Nothing answers on port 1, so both the window and Updater.CheckForUpdates report a
        ' failure, the latter as Error with the code ConnectFailure.
        Settings.UpdateServerUrl = "http://localhost:1/latest.txt"
        Try
            Using check As New FrmUpdateCheck
                check.Show()
                Assert.True(WaitFor(Function() check.LblTitle.Text.StartsWith("The update check failed")))
            End Using
            Dim info = Updater.CheckForUpdates(Settings.UpdateServerUrl, New Version(1, 0))
            Assert.Equal(Updater.AppUpdateAction.Error, info.Action)
            Assert.Equal("ConnectFailure", info.ErrorCode)
        Finally
            ' Reset restores the default settings, the update URL included, for later tests.
            Settings.Reset()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the URL can be downloaded; a WebException, such as a refused connection,
    ''' gives False.
    ''' </summary>
    Private Shared Function IsServing(url As String) As Boolean
        Try
            Using client As New Net.WebClient
                client.DownloadString(url)
            End Using
            Return True
        Catch ex As Net.WebException
            Return False
        End Try
    End Function

End Class
