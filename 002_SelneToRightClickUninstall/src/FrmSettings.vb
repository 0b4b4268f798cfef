' Code-behind for the toggle-switch settings form: each toggle shows its stored setting and stores
' each change at once.
Imports SelneTo.FlatUI.Theme
Imports SelneTo.FlatUI

Friend Class FrmSettings

    ''' <summary>
    ''' One AppConfiguration instance is shared by the initial reads below and by every change
    ''' handler, so all writes go through the same object.
    ''' </summary>
    Private ReadOnly _config As New Configuration.AppConfiguration

    Private Sub FrmSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        UIThemes.ThemeManager.ApplyTheme()
        ' The handlers are attached only after all five assignments, so loading the stored values
        ' into the toggles cannot trigger a write back.
        ToggleDebugMode.Toggled = _config.DebugModeEnabled
        ToggleAutoSendError.Toggled = _config.AutoSendError
        ToggleExtendFeedbackInfo.Toggled = _config.ExtendFeedbackInfo
        ToggleConfirmUninstall.Toggled = _config.ConfirmUninstall
        TogglePeriodicProgramsScan.Toggled = _config.PeriodicProgramsScan
        ' Each lambda copies the toggle's current state into its matching configuration property
        ' whenever that toggle changes.
        AddHandler ToggleDebugMode.ToggledChanged, Sub() _config.DebugModeEnabled = ToggleDebugMode.Toggled
        AddHandler ToggleAutoSendError.ToggledChanged, Sub() _config.AutoSendError = ToggleAutoSendError.Toggled
        AddHandler ToggleExtendFeedbackInfo.ToggledChanged, Sub() _config.ExtendFeedbackInfo = ToggleExtendFeedbackInfo.Toggled
        AddHandler ToggleConfirmUninstall.ToggledChanged, Sub() _config.ConfirmUninstall = ToggleConfirmUninstall.Toggled
        AddHandler TogglePeriodicProgramsScan.ToggledChanged, Sub() _config.PeriodicProgramsScan = TogglePeriodicProgramsScan.Toggled
    End Sub

End Class
