<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FeedbackForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FeedbackTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SendButton As System.Windows.Forms.Button
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents EmailTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents InfoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ProgressPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SuggestionPictureBox As JGfxtonSPL2t18GwaJcQj0IZEYRJiWcF3f2L07ZKs_bOIvIcG9Ru5wwaltua0gcmPQ
    Friend WithEvents OthersLabel As System.Windows.Forms.Label
    Friend WithEvents OthersPictureBox As JGfxtonSPL2t18GwaJcQj0IZEYRJiWcF3f2L07ZKs_bOIvIcG9Ru5wwaltua0gcmPQ
    Friend WithEvents QuestionLabel As System.Windows.Forms.Label
    Friend WithEvents QuestionPictureBox As JGfxtonSPL2t18GwaJcQj0IZEYRJiWcF3f2L07ZKs_bOIvIcG9Ru5wwaltua0gcmPQ
    Friend WithEvents BugReportLabel As System.Windows.Forms.Label
    Friend WithEvents BugReportPictureBox As JGfxtonSPL2t18GwaJcQj0IZEYRJiWcF3f2L07ZKs_bOIvIcG9Ru5wwaltua0gcmPQ
    Friend WithEvents SuggestionLabel As System.Windows.Forms.Label
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents ShowFormTimer As System.Windows.Forms.Timer
    Friend WithEvents SupportTicketButton As System.Windows.Forms.Button
    Friend WithEvents ScreenshotLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents AttachedFilePanel As System.Windows.Forms.Panel
    Friend WithEvents RemoveAttachedFileLink As System.Windows.Forms.LinkLabel
    Friend WithEvents AttachFileLink As System.Windows.Forms.LinkLabel
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AttachedFileNameLabel As System.Windows.Forms.Label
    Friend WithEvents PrivacyPolicyLink As System.Windows.Forms.LinkLabel
    Friend WithEvents SubmitWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents OptionsPanel As System.Windows.Forms.FlowLayoutPanel
End Class
