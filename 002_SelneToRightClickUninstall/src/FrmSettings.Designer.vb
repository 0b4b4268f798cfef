<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSettings
    Inherits FlatUI.FlatForm

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToggleDebugMode As FlatUI.Controls.FlatToggleSwitch
    Friend WithEvents LblDebugMode As Label
    Friend WithEvents LblAutoSendError As Label
    Friend WithEvents ToggleAutoSendError As FlatUI.Controls.FlatToggleSwitch
    Friend WithEvents LblExtendFeedbackInfo As Label
    Friend WithEvents ToggleExtendFeedbackInfo As FlatUI.Controls.FlatToggleSwitch
    Friend WithEvents LblConfirmUninstall As Label
    Friend WithEvents ToggleConfirmUninstall As FlatUI.Controls.FlatToggleSwitch
    Friend WithEvents LblPeriodicProgramsScan As Label
    Friend WithEvents TogglePeriodicProgramsScan As FlatUI.Controls.FlatToggleSwitch
End Class
