' Holds one AppUpdateInfo for the update-check alert; unlike the notify form's, this field can be
' reassigned.
Friend Class FrmUpdateCheck

    Private _appUpdate As Updater.AppUpdateInfo

    Private Sub FrmUpdateCheck_Load(sender As Object, e As EventArgs) Handles Me.Load
        UIThemes.ThemeManager.ApplyTheme()
    End Sub

    Private Sub FrmUpdateCheck_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BWCheckForUpdates.RunWorkerAsync(My.Settings.UpdateServerUrl)
    End Sub

    Private Sub BWCheckForUpdates_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWCheckForUpdates.DoWork
        e.Result = Updater.CheckForUpdates(CStr(e.Argument), GetType(FrmUpdateCheck).Assembly.GetName().Version)
    End Sub

    ''' <summary>
    ''' Shows the answer: a newer version opens FrmUpdateNotify with its release notes in place of
    ''' this alert; otherwise the alert says that the program is up to date, or what went wrong.
    ''' An answer that comes after the alert was closed is dropped.
    ''' </summary>
    Private Sub BWCheckForUpdates_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWCheckForUpdates.RunWorkerCompleted
        If IsDisposed Then Return
        _appUpdate = DirectCast(e.Result, Updater.AppUpdateInfo)
        Select Case _appUpdate.Action
            Case Updater.AppUpdateAction.UpdateAvailable
                Call New FrmUpdateNotify(_appUpdate).Show(Owner)
                Close()
            Case Updater.AppUpdateAction.UpToDate
                PicUpdate.Image = My.Resources.UpToDate_64px
                LblTitle.Text = $"The program is up to date ({_appUpdate.VersionStr})."
            Case Else
                PicUpdate.Image = My.Resources.UpdateError_64px
                LblTitle.Text = $"The update check failed: {_appUpdate.ErrorMessage} ({_appUpdate.ErrorCode})"
        End Select
    End Sub

    Private Sub BtnAction_Click(sender As Object, e As EventArgs) Handles BtnAction.Click
        Close()
    End Sub

End Class
