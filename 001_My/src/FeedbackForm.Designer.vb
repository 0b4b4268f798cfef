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

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.OptionsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuggestionPictureBox = New SelectablePictureBox()
        Me.SuggestionLabel = New System.Windows.Forms.Label()
        Me.BugReportPictureBox = New SelectablePictureBox()
        Me.BugReportLabel = New System.Windows.Forms.Label()
        Me.QuestionPictureBox = New SelectablePictureBox()
        Me.QuestionLabel = New System.Windows.Forms.Label()
        Me.OthersPictureBox = New SelectablePictureBox()
        Me.OthersLabel = New System.Windows.Forms.Label()
        Me.FeedbackTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.EmailTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ScreenshotLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.AttachedFilePanel = New System.Windows.Forms.Panel()
        Me.AttachFileLink = New System.Windows.Forms.LinkLabel()
        Me.AttachedFileNameLabel = New System.Windows.Forms.Label()
        Me.RemoveAttachedFileLink = New System.Windows.Forms.LinkLabel()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.PrivacyPolicyLink = New System.Windows.Forms.LinkLabel()
        Me.ProgressPictureBox = New System.Windows.Forms.PictureBox()
        Me.SupportTicketButton = New System.Windows.Forms.Button()
        Me.SendButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.InfoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShowFormTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SubmitWorker = New System.ComponentModel.BackgroundWorker()
        Me.MainPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.AttachedFilePanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.SuggestionPictureBox)
        Me.OptionsPanel.Controls.Add(Me.SuggestionLabel)
        Me.OptionsPanel.Controls.Add(Me.BugReportPictureBox)
        Me.OptionsPanel.Controls.Add(Me.BugReportLabel)
        Me.OptionsPanel.Controls.Add(Me.QuestionPictureBox)
        Me.OptionsPanel.Controls.Add(Me.QuestionLabel)
        Me.OptionsPanel.Controls.Add(Me.OthersPictureBox)
        Me.OptionsPanel.Controls.Add(Me.OthersLabel)
        Me.OptionsPanel.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.OptionsPanel.Location = New System.Drawing.Point(12, 12)
        Me.OptionsPanel.Size = New System.Drawing.Size(456, 216)
        Me.OptionsPanel.WrapContents = True
        '
        'Option picture boxes and their labels
        '
        Me.SuggestionPictureBox.Image = ImageResources.SuggestionImage
        Me.SuggestionPictureBox.Size = New System.Drawing.Size(48, 48)
        Me.SuggestionPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SuggestionLabel.Size = New System.Drawing.Size(396, 48)
        Me.SuggestionLabel.Text = "Suggestion"
        Me.BugReportPictureBox.Image = ImageResources.BugReportImage
        Me.BugReportPictureBox.Size = New System.Drawing.Size(48, 48)
        Me.BugReportPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.BugReportLabel.Size = New System.Drawing.Size(396, 48)
        Me.BugReportLabel.Text = "Bug report"
        Me.QuestionPictureBox.Image = ImageResources.QuestionImage
        Me.QuestionPictureBox.Size = New System.Drawing.Size(48, 48)
        Me.QuestionPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.QuestionLabel.Size = New System.Drawing.Size(396, 48)
        Me.QuestionLabel.Text = "Question"
        Me.OthersPictureBox.Image = ImageResources.OtherImage
        Me.OthersPictureBox.Size = New System.Drawing.Size(48, 48)
        Me.OthersPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.OthersLabel.Size = New System.Drawing.Size(396, 48)
        Me.OthersLabel.Text = "Others"
        '
        'FeedbackTextBox
        '
        Me.FeedbackTextBox.Location = New System.Drawing.Point(12, 234)
        Me.FeedbackTextBox.Multiline = True
        Me.FeedbackTextBox.Size = New System.Drawing.Size(456, 110)
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(12, 350)
        Me.EmailTextBox.Size = New System.Drawing.Size(456, 23)
        Me.InfoToolTip.SetToolTip(Me.EmailTextBox, TextResources.EmailAddressHint)
        '
        'ScreenshotLinkLabel
        '
        Me.ScreenshotLinkLabel.Location = New System.Drawing.Point(12, 380)
        Me.ScreenshotLinkLabel.Size = New System.Drawing.Size(456, 20)
        Me.ScreenshotLinkLabel.Text = "Attach a screenshot"
        '
        'AttachedFilePanel
        '
        Me.AttachedFilePanel.Controls.Add(Me.AttachFileLink)
        Me.AttachedFilePanel.Controls.Add(Me.AttachedFileNameLabel)
        Me.AttachedFilePanel.Controls.Add(Me.RemoveAttachedFileLink)
        Me.AttachedFilePanel.Location = New System.Drawing.Point(12, 404)
        Me.AttachedFilePanel.Size = New System.Drawing.Size(456, 24)
        Me.AttachFileLink.Location = New System.Drawing.Point(0, 2)
        Me.AttachFileLink.Size = New System.Drawing.Size(120, 20)
        Me.AttachFileLink.Text = "Attach a file"
        Me.AttachedFileNameLabel.Location = New System.Drawing.Point(124, 2)
        Me.AttachedFileNameLabel.Size = New System.Drawing.Size(172, 20)
        Me.RemoveAttachedFileLink.Location = New System.Drawing.Point(300, 2)
        Me.RemoveAttachedFileLink.Size = New System.Drawing.Size(156, 20)
        Me.RemoveAttachedFileLink.Text = "Remove"
        Me.RemoveAttachedFileLink.Visible = False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.OptionsPanel)
        Me.MainPanel.Controls.Add(Me.FeedbackTextBox)
        Me.MainPanel.Controls.Add(Me.EmailTextBox)
        Me.MainPanel.Controls.Add(Me.ScreenshotLinkLabel)
        Me.MainPanel.Controls.Add(Me.AttachedFilePanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.PrivacyPolicyLink)
        Me.BottomPanel.Controls.Add(Me.ProgressPictureBox)
        Me.BottomPanel.Controls.Add(Me.SupportTicketButton)
        Me.BottomPanel.Controls.Add(Me.SendButton)
        Me.BottomPanel.Controls.Add(Me.CloseButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Size = New System.Drawing.Size(480, 112)
        Me.PrivacyPolicyLink.Location = New System.Drawing.Point(12, 12)
        Me.PrivacyPolicyLink.Size = New System.Drawing.Size(280, 20)
        Me.PrivacyPolicyLink.Text = "Privacy policy"
        Me.ProgressPictureBox.Image = ImageResources.LoaderImage
        Me.ProgressPictureBox.Location = New System.Drawing.Point(444, 8)
        Me.ProgressPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.ProgressPictureBox.Visible = False
        Me.SupportTicketButton.Location = New System.Drawing.Point(12, 40)
        Me.SupportTicketButton.Size = New System.Drawing.Size(180, 28)
        Me.SupportTicketButton.Text = TextResources.AskExpertText
        Me.SendButton.Image = ImageResources.BugReportImage
        Me.SendButton.Location = New System.Drawing.Point(12, 74)
        Me.SendButton.Size = New System.Drawing.Size(456, 28)
        Me.SendButton.Text = "Send"
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(248, 40)
        Me.CloseButton.Size = New System.Drawing.Size(220, 28)
        Me.CloseButton.Text = "Close"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.CheckFileExists = True
        '
        'FeedbackForm
        '
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(480, 552)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Icon = ImageResources.AppIcon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Feedback"
        Me.MainPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.AttachedFilePanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FeedbackTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SendButton As System.Windows.Forms.Button
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents EmailTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents InfoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ProgressPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SuggestionPictureBox As SelectablePictureBox
    Friend WithEvents OthersLabel As System.Windows.Forms.Label
    Friend WithEvents OthersPictureBox As SelectablePictureBox
    Friend WithEvents QuestionLabel As System.Windows.Forms.Label
    Friend WithEvents QuestionPictureBox As SelectablePictureBox
    Friend WithEvents BugReportLabel As System.Windows.Forms.Label
    Friend WithEvents BugReportPictureBox As SelectablePictureBox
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
