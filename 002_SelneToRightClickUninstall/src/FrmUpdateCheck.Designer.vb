<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUpdateCheck
    Inherits FlatUI.FlatAlert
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
        Me.PicUpdate = New PictureBox()
        Me.LblTitle = New Label()
        Me.BtnAction = New FlatUI.Controls.FlatButton()
        Me.BWCheckForUpdates = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'PicUpdate
        '
        Me.PicUpdate.Location = New System.Drawing.Point(12, 12)
        Me.PicUpdate.Size = New System.Drawing.Size(64, 64)
        Me.PicUpdate.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.UpdateCheckAnim_Light_64px
        Me.Controls.Add(Me.PicUpdate)
        '
        'LblTitle
        '
        Me.LblTitle.Location = New System.Drawing.Point(84, 12)
        Me.LblTitle.Size = New System.Drawing.Size(304, 64)
        Me.LblTitle.Text = "Checking for updates..."
        Me.Controls.Add(Me.LblTitle)
        '
        'BtnAction
        '
        Me.BtnAction.Location = New System.Drawing.Point(288, 84)
        Me.BtnAction.Size = New System.Drawing.Size(100, 28)
        Me.BtnAction.Text = "Close"
        Me.Controls.Add(Me.BtnAction)
        '
        'BWCheckForUpdates
        '
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(400, 124)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Check for updates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicUpdate As PictureBox
    Friend WithEvents LblTitle As Label
    Friend WithEvents BtnAction As FlatUI.Controls.FlatButton
    Friend WithEvents BWCheckForUpdates As System.ComponentModel.BackgroundWorker
End Class
