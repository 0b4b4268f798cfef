<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSettings
    Inherits FlatUI.FlatForm
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LblDebugMode = New Label()
        Me.ToggleDebugMode = New FlatUI.Controls.FlatToggleSwitch()
        Me.LblAutoSendError = New Label()
        Me.ToggleAutoSendError = New FlatUI.Controls.FlatToggleSwitch()
        Me.LblExtendFeedbackInfo = New Label()
        Me.ToggleExtendFeedbackInfo = New FlatUI.Controls.FlatToggleSwitch()
        Me.LblConfirmUninstall = New Label()
        Me.ToggleConfirmUninstall = New FlatUI.Controls.FlatToggleSwitch()
        Me.LblPeriodicProgramsScan = New Label()
        Me.TogglePeriodicProgramsScan = New FlatUI.Controls.FlatToggleSwitch()
        Me.SuspendLayout()
        '
        'LblDebugMode
        '
        Me.LblDebugMode.Location = New System.Drawing.Point(12, 14)
        Me.LblDebugMode.Size = New System.Drawing.Size(280, 20)
        Me.LblDebugMode.Text = "Debug mode"
        Me.Controls.Add(Me.LblDebugMode)
        '
        'ToggleDebugMode
        '
        Me.ToggleDebugMode.Location = New System.Drawing.Point(300, 12)
        Me.ToggleDebugMode.Size = New System.Drawing.Size(88, 24)
        Me.Controls.Add(Me.ToggleDebugMode)
        '
        'LblAutoSendError
        '
        Me.LblAutoSendError.Location = New System.Drawing.Point(12, 46)
        Me.LblAutoSendError.Size = New System.Drawing.Size(280, 20)
        Me.LblAutoSendError.Text = "Send error reports automatically"
        Me.Controls.Add(Me.LblAutoSendError)
        '
        'ToggleAutoSendError
        '
        Me.ToggleAutoSendError.Location = New System.Drawing.Point(300, 44)
        Me.ToggleAutoSendError.Size = New System.Drawing.Size(88, 24)
        Me.Controls.Add(Me.ToggleAutoSendError)
        '
        'LblExtendFeedbackInfo
        '
        Me.LblExtendFeedbackInfo.Location = New System.Drawing.Point(12, 78)
        Me.LblExtendFeedbackInfo.Size = New System.Drawing.Size(280, 20)
        Me.LblExtendFeedbackInfo.Text = "Add system details to feedback"
        Me.Controls.Add(Me.LblExtendFeedbackInfo)
        '
        'ToggleExtendFeedbackInfo
        '
        Me.ToggleExtendFeedbackInfo.Location = New System.Drawing.Point(300, 76)
        Me.ToggleExtendFeedbackInfo.Size = New System.Drawing.Size(88, 24)
        Me.Controls.Add(Me.ToggleExtendFeedbackInfo)
        '
        'LblConfirmUninstall
        '
        Me.LblConfirmUninstall.Location = New System.Drawing.Point(12, 110)
        Me.LblConfirmUninstall.Size = New System.Drawing.Size(280, 20)
        Me.LblConfirmUninstall.Text = "Confirm before uninstalling"
        Me.Controls.Add(Me.LblConfirmUninstall)
        '
        'ToggleConfirmUninstall
        '
        Me.ToggleConfirmUninstall.Location = New System.Drawing.Point(300, 108)
        Me.ToggleConfirmUninstall.Size = New System.Drawing.Size(88, 24)
        Me.Controls.Add(Me.ToggleConfirmUninstall)
        '
        'LblPeriodicProgramsScan
        '
        Me.LblPeriodicProgramsScan.Location = New System.Drawing.Point(12, 142)
        Me.LblPeriodicProgramsScan.Size = New System.Drawing.Size(280, 20)
        Me.LblPeriodicProgramsScan.Text = "Scan the installed programs periodically"
        Me.Controls.Add(Me.LblPeriodicProgramsScan)
        '
        'TogglePeriodicProgramsScan
        '
        Me.TogglePeriodicProgramsScan.Location = New System.Drawing.Point(300, 140)
        Me.TogglePeriodicProgramsScan.Size = New System.Drawing.Size(88, 24)
        Me.Controls.Add(Me.TogglePeriodicProgramsScan)
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(400, 176)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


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
