<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.HeaderPicture = New System.Windows.Forms.PictureBox()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.DetailsCheckBox = New System.Windows.Forms.CheckBox()
        Me.ExceptionTextBox = New System.Windows.Forms.TextBox()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.ContinueButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.HeaderPicture)
        Me.HeaderPanel.Controls.Add(Me.HeaderLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(480, 56)
        Me.HeaderPicture.Image = ImageResources.HelpImage
        Me.HeaderPicture.Location = New System.Drawing.Point(12, 12)
        Me.HeaderPicture.Size = New System.Drawing.Size(32, 32)
        Me.HeaderLabel.Location = New System.Drawing.Point(52, 12)
        Me.HeaderLabel.Size = New System.Drawing.Size(416, 32)
        Me.HeaderLabel.Text = "The program has met an error that it did not expect."
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.ExceptionTextBox)
        Me.MainPanel.Controls.Add(Me.DetailsCheckBox)
        Me.MainPanel.Controls.Add(Me.MessageLabel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.MessageLabel.Size = New System.Drawing.Size(480, 40)
        Me.DetailsCheckBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.DetailsCheckBox.Text = "Show details"
        Me.ExceptionTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExceptionTextBox.Multiline = True
        Me.ExceptionTextBox.ReadOnly = True
        Me.ExceptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.ContinueButton)
        Me.BottomPanel.Controls.Add(Me.ExitButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Size = New System.Drawing.Size(480, 48)
        Me.ContinueButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ContinueButton.Location = New System.Drawing.Point(262, 10)
        Me.ContinueButton.Size = New System.Drawing.Size(100, 28)
        Me.ContinueButton.Text = "Continue"
        Me.ExitButton.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.ExitButton.Location = New System.Drawing.Point(368, 10)
        Me.ExitButton.Size = New System.Drawing.Size(100, 28)
        Me.ExitButton.Text = "Exit"
        '
        'ErrorReportForm
        '
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Icon = ImageResources.AppIcon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error report"
        Me.ResumeLayout(False)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents HeaderPicture As PictureBox
    Friend WithEvents HeaderLabel As Label
    Friend WithEvents ContinueButton As Button
    Friend WithEvents ExitButton As Button
    Friend WithEvents MainPanel As Panel
    Friend WithEvents DetailsCheckBox As CheckBox
    Friend WithEvents BottomPanel As Panel
    Public WithEvents MessageLabel As Label
    Public WithEvents ExceptionTextBox As TextBox
End Class
