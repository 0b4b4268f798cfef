' What FrmMain does: its context menu, the theme, the right-click uninstall command and the scan
' of the installed programs, once or again and again while PeriodicProgramsScan is on.
Imports System.ComponentModel
Imports Microsoft.Win32
Imports SelneTo.RightClickUninstall.Configuration
Imports SelneTo.RightClickUninstall.Programs
Imports SelneTo.RightClickUninstall.UIThemes
Imports SelneTo.FlatUI.Theme

Partial Friend Class FrmMain

    ''' <summary>
    ''' The right-click command, a shell verb for every file in the current user's classes.
    ''' </summary>
    Friend Const UNINSTALL_CMD_REG_KEY As String = "Software\Classes\*\shell\SelneToRightClickUninstall"

    ''' <summary>
    ''' The timer is created in the constructor and started on Load. Each tick reads the stored
    ''' settings again, so switching PeriodicProgramsScan off or on takes effect at the next tick
    ''' without stopping the timer.
    ''' </summary>
    Private WithEvents _scanTimer As Timer

    Public Sub New()
        InitializeComponent()
        ' The status images are kept in fields, so later status updates reuse them instead of
        ' reading the resources again.
        _imgAlert = My.Resources.Alert_16px
        _imgChecked = My.Resources.Check_16px
        _imgProgress = My.Resources.UpdateCheckAnim_Light_64px
        ' Passing components ties the timer to the form's container, so it is disposed with the
        ' form. Interval is in milliseconds, and the first tick comes one full interval after
        ' Start.
        _scanTimer = New Timer(components) With {.Interval = BACKGROUND_TASK_INTERVAL}
    End Sub

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The theme is applied before the status is shown and before the timer starts, so no scan
        ' runs at load.
        ThemeManager.ApplyTheme()
        RefreshUninstallCmdStatus()
        _scanTimer.Start()
    End Sub

    ''' <summary>
    ''' ThemeManager.ApplyTheme calls this after it sets FrmTheme and recolours the flat controls,
    ''' so the values read here are already the new accent and its darkened hover colour.
    ''' </summary>
    Friend Sub RefreshTheme() Implements IMainForm.RefreshTheme
        ProgressBarScanPrograms.ProgressColorStart = FrmTheme.MainColor
        ProgressBarScanPrograms.ProgressColorEnd = FrmTheme.MainColor
        BtnDonate.MouseHoverBackColor = FrmTheme.MainColor
        BtnDonate.ForeColor = FrmTheme.MainTextColor
        LnkScanPrograms.LinkColor = FrmTheme.LinkColor
        LnkScanPrograms.ActiveLinkColor = FrmTheme.MainColorHover_Main
        LnkToggleUninstallCmd.LinkColor = FrmTheme.LinkColor
        LnkToggleUninstallCmd.ActiveLinkColor = FrmTheme.MainColorHover_Main
        Dim config As New AppConfiguration
        ' The stored mode checks at most one of the three items; a stored value other than Lumos,
        ' Nox or System leaves all three unchecked.
        MnuItmUiModeLight.Checked = config.AppUIMode = UIColorMode.Lumos
        MnuItmUiModeDark.Checked = config.AppUIMode = UIColorMode.Nox
        MnuItmUiModeSystem.Checked = config.AppUIMode = UIColorMode.System
    End Sub

#Region "Menu"
    Private Sub MnuItmAbout_Click(sender As Object, e As EventArgs) Handles MnuItmAbout.Click
        Using form As New FrmAbout
            form.ShowDialog(Me)
        End Using
    End Sub

    Private Sub MnuItmSettings_Click(sender As Object, e As EventArgs) Handles MnuItmSettings.Click
        Using form As New FrmSettings
            form.ShowDialog(Me)
        End Using
    End Sub

    Private Sub MnuItmCheckForUpdates_Click(sender As Object, e As EventArgs) Handles MnuItmCheckForUpdates.Click
        ' The form is shown modeless and is not disposed here; with FrmMain as its owner, it stays
        ' above FrmMain and closes when FrmMain closes.
        Dim form As New FrmUpdateCheck
        form.Show(Me)
    End Sub

    ''' <summary>
    ''' Hands the program's version, and the system details while ExtendFeedbackInfo is on, to the
    ''' feedback form through SharedState.
    ''' </summary>
    Private Sub MnuItmFeedback_Click(sender As Object, e As EventArgs) Handles MnuItmFeedback.Click
        ' SharedState is filled before FeedbackForm is created, so the form finds the version and
        ' the report when it starts; without ExtendFeedbackInfo the report stays empty.
        SharedState.AssemblyVersion = GetType(FrmMain).Assembly.GetName().Version
        SharedState.ActiveContext = If(New AppConfiguration().ExtendFeedbackInfo,
            New FeedbackReport With {.OperatingSystem = Environment.OSVersion.VersionString, .Language = Globalization.CultureInfo.CurrentUICulture.Name}, New FeedbackReport)
        Dim form As New FeedbackForm
        form.Show(Me)
        ' The theme is applied after Show, once the new form is among Application.OpenForms, so
        ' the feedback form gets the theme too.
        ThemeManager.ApplyTheme()
    End Sub

    Private Sub MnuItmUiMode_Click(sender As Object, e As EventArgs) Handles MnuItmUiModeLight.Click, MnuItmUiModeDark.Click, MnuItmUiModeSystem.Click
        Dim config As New AppConfiguration
        ' The mode is stored first because ApplyTheme reads it back from the settings; a sender
        ' other than the light or dark item counts as System.
        config.AppUIMode = If(sender Is MnuItmUiModeLight, UIColorMode.Lumos, If(sender Is MnuItmUiModeDark, UIColorMode.Nox, UIColorMode.System))
        ThemeManager.ApplyTheme()
    End Sub

    ''' <summary>
    ''' Each accent colour item stores the accent colour named like it; the system item stores Auto.
    ''' </summary>
    Private Sub MnuItmAccentColor_Click(sender As Object, e As EventArgs) Handles MnuItmAccentColorSystem.Click, MnuItmAccentColorOrangeRed.Click, MnuItmAccentColorRust.Click,
            MnuItmAccentColorModRed.Click, MnuItmAccentColorBrickRed.Click, MnuItmAccentColorPaleRed.Click, MnuItmAccentColorRed.Click, MnuItmAccentColorPlumLight.Click,
            MnuItmAccentColorPlum.Click, MnuItmAccentColorOrchidLight.Click, MnuItmAccentColorOrchid.Click, MnuItmAccentColorBlue.Click, MnuItmAccentColorNavyBlue.Click,
            MnuItmAccentColorIrisPastel.Click, MnuItmAccentColorIrisSpring.Click, MnuItmAccentColorVioletRedLight.Click, MnuItmAccentColorVioletRed.Click,
            MnuItmAccentColorSeafoam.Click, MnuItmAccentColorSeafoamTeal.Click, MnuItmAccentColorMintLight.Click, MnuItmAccentColorMintDark.Click,
            MnuItmAccentColorTurfGreen.Click, MnuItmAccentColorSportGreen.Click, MnuItmAccentColorMeadowGreen.Click, MnuItmAccentColorGreen.Click
        ' The item name without its prefix must match a UIAccentColor member, so
        ' MnuItmAccentColorRust gives Rust. Enum.Parse is case-sensitive here and throws on a name
        ' that has no member; System maps to Auto.
        Dim name As String = DirectCast(sender, ToolStripMenuItem).Name.Substring("MnuItmAccentColor".Length)
        Dim config As New AppConfiguration
        config.AppUIAccentColor = If(name = "System", UIAccentColor.Auto, CType([Enum].Parse(GetType(UIAccentColor), name), UIAccentColor))
        ThemeManager.ApplyTheme()
    End Sub
#End Region

#Region "Right-click command"
    Private Function IsUninstallCmdInstalled() As Boolean
        ' Only the presence of the key counts; its text and command are not checked.
        Using key = Registry.CurrentUser.OpenSubKey(UNINSTALL_CMD_REG_KEY)
            Return key IsNot Nothing
        End Using
    End Function

    Private Sub RefreshUninstallCmdStatus()
        Dim installed As Boolean = IsUninstallCmdInstalled()
        PicUninstallCmdStatus.Image = If(installed, _imgChecked, _imgAlert)
        LnkToggleUninstallCmd.Text = If(installed, "Remove the uninstall command from the right-click menu", "Add the uninstall command to the right-click menu")
    End Sub

    Private Sub LnkToggleUninstallCmd_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkToggleUninstallCmd.LinkClicked
        If IsUninstallCmdInstalled() Then
            ' DeleteSubKeyTree removes the verb and its command subkey together.
            Registry.CurrentUser.DeleteSubKeyTree(UNINSTALL_CMD_REG_KEY)
        Else
            Using key = Registry.CurrentUser.CreateSubKey(UNINSTALL_CMD_REG_KEY)
                ' The empty value name sets the key's default value, which Explorer shows as the
                ' menu text.
                key.SetValue("", "Uninstall program")
                Using command = key.CreateSubKey("command")
                    ' The stored command is the quoted executable path followed by "%1". Explorer
                    ' puts the clicked file's path in place of %1, the quotes keep paths with
                    ' spaces whole, and the path arrives as args(0) in CreateStartForm.
                    command.SetValue("", $"""{Application.ExecutablePath}"" ""%1""")
                End Using
            End Using
        End If
        RefreshUninstallCmdStatus()
    End Sub
#End Region

#Region "Programs scan"
    Private Sub LnkScanPrograms_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkScanPrograms.LinkClicked
        StartProgramsScan()
    End Sub

    Private Sub ScanTimer_Tick(sender As Object, e As EventArgs) Handles _scanTimer.Tick
        If New AppConfiguration().PeriodicProgramsScan Then StartProgramsScan()
    End Sub

    Private Sub StartProgramsScan()
        ' RunWorkerAsync throws while the worker is busy, so a click or a tick during a running
        ' scan is ignored instead.
        If BWorkerScanPrograms.IsBusy Then Return
        PicProgramsCacheStatus.Image = _imgProgress
        ProgressBarScanPrograms.Value = 0
        BWorkerScanPrograms.RunWorkerAsync()
    End Sub

    Private Sub BWorkerScanPrograms_DoWork(sender As Object, e As DoWorkEventArgs) Handles BWorkerScanPrograms.DoWork
        ' This runs on a worker thread. ReportProgress, passed in as the progress callback, raises
        ' ProgressChanged on the UI thread, and the saved count becomes e.Result.
        e.Result = New ProgramsManager().ScanPrograms(AddressOf BWorkerScanPrograms.ReportProgress)
    End Sub

    Private Sub BWorkerScanPrograms_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BWorkerScanPrograms.ProgressChanged
        ProgressBarScanPrograms.Value = e.ProgressPercentage
    End Sub

    Private Sub BWorkerScanPrograms_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BWorkerScanPrograms.RunWorkerCompleted
        ' e.Error is checked first because reading e.Result throws when DoWork ended in an
        ' exception.
        If e.Error Is Nothing Then
            LblProgramsDescription.Text = $"{e.Result} installed programs found."
            PicProgramsCacheStatus.Image = _imgChecked
        Else
            LblProgramsDescription.Text = e.Error.Message
            PicProgramsCacheStatus.Image = _imgAlert
        End If
    End Sub
#End Region

End Class
