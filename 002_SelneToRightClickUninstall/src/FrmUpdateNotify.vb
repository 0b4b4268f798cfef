' Update-offer alert whose AppUpdateInfo can be set only during construction and is never
' reassigned.
Imports System.ComponentModel
Imports SelneTo.FlatUI.Theme
Imports SelneTo.RightClickUninstall.Updater

Friend Class FrmUpdateNotify
    Private ReadOnly _appUpdate As AppUpdateInfo

    Public Sub New(appUpdate As AppUpdateInfo)
        InitializeComponent()
        _appUpdate = appUpdate
        LblUpdateStatus.Text = $"Version {appUpdate.VersionStr} is available."
        ' Each release-note entry is joined with CRLF so it appears on its own line.
        TxtReleaseNotes.Text = String.Join(vbCrLf, appUpdate.ReleaseNotes)
        LblDiagnosticInfo.Text = $"Installed version: {Application.ProductVersion}"
    End Sub

    Private Sub FrmUpdateNotify_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The theme is applied on Load, after the constructor has filled the text.
        UIThemes.ThemeManager.ApplyTheme()
    End Sub

    Private Sub BtnUpdateLater_Click(sender As Object, e As EventArgs) Handles BtnUpdateLater.Click
        Close()
    End Sub
End Class
