<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUninstallProgram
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
        Me.PicDisplayIcon = New PictureBox()
        Me.LblDisplayName = New Label()
        Me.LblPublisher = New Label()
        Me.LblInstallSize = New Label()
        Me.LblInstallDate = New Label()
        Me.LblInstallLocation = New Label()
        Me.LnkInstallLocation = New FlatUI.Controls.FlatLinkLabel()
        Me.LblConfirmUninstall = New Label()
        Me.BtnDonate = New FlatUI.Controls.FlatButton()
        Me.BtnUninstall = New FlatUI.Controls.FlatButton()
        Me.BtnCancel = New FlatUI.Controls.FlatButton()
        Me.SuspendLayout()
        '
        'PicDisplayIcon
        '
        Me.PicDisplayIcon.Location = New System.Drawing.Point(12, 12)
        Me.PicDisplayIcon.Size = New System.Drawing.Size(32, 32)
        Me.PicDisplayIcon.SizeMode = PictureBoxSizeMode.Zoom
        Me.Controls.Add(Me.PicDisplayIcon)
        '
        'LblDisplayName
        '
        Me.LblDisplayName.Location = New System.Drawing.Point(52, 12)
        Me.LblDisplayName.Size = New System.Drawing.Size(336, 22)
        Me.Controls.Add(Me.LblDisplayName)
        '
        'LblPublisher
        '
        Me.LblPublisher.Location = New System.Drawing.Point(52, 36)
        Me.LblPublisher.Size = New System.Drawing.Size(336, 18)
        Me.Controls.Add(Me.LblPublisher)
        '
        'LblInstallSize
        '
        Me.LblInstallSize.Location = New System.Drawing.Point(52, 56)
        Me.LblInstallSize.Size = New System.Drawing.Size(336, 18)
        Me.Controls.Add(Me.LblInstallSize)
        '
        'LblInstallDate
        '
        Me.LblInstallDate.Location = New System.Drawing.Point(52, 76)
        Me.LblInstallDate.Size = New System.Drawing.Size(336, 18)
        Me.Controls.Add(Me.LblInstallDate)
        '
        'LblInstallLocation
        '
        Me.LblInstallLocation.Location = New System.Drawing.Point(52, 96)
        Me.LblInstallLocation.Size = New System.Drawing.Size(100, 18)
        Me.LblInstallLocation.Text = "Location:"
        Me.Controls.Add(Me.LblInstallLocation)
        '
        'LnkInstallLocation
        '
        Me.LnkInstallLocation.Location = New System.Drawing.Point(152, 96)
        Me.LnkInstallLocation.Size = New System.Drawing.Size(236, 18)
        Me.Controls.Add(Me.LnkInstallLocation)
        '
        'LblConfirmUninstall
        '
        Me.LblConfirmUninstall.Location = New System.Drawing.Point(12, 124)
        Me.LblConfirmUninstall.Size = New System.Drawing.Size(376, 20)
        Me.LblConfirmUninstall.Text = "Do you want to uninstall this program?"
        Me.Controls.Add(Me.LblConfirmUninstall)
        '
        'BtnDonate
        '
        Me.BtnDonate.Location = New System.Drawing.Point(12, 152)
        Me.BtnDonate.Size = New System.Drawing.Size(100, 28)
        Me.BtnDonate.Text = "Donate"
        Me.BtnDonate.BackColor = System.Drawing.Color.DodgerBlue
        Me.BtnDonate.FlatStyle = FlatStyle.Flat
        Me.BtnDonate.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.Heart_16px
        Me.Controls.Add(Me.BtnDonate)
        '
        'BtnUninstall
        '
        Me.BtnUninstall.Location = New System.Drawing.Point(180, 152)
        Me.BtnUninstall.Size = New System.Drawing.Size(100, 28)
        Me.BtnUninstall.Text = "Uninstall"
        Me.Controls.Add(Me.BtnUninstall)
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(288, 152)
        Me.BtnCancel.Size = New System.Drawing.Size(100, 28)
        Me.BtnCancel.Text = "Cancel"
        Me.Controls.Add(Me.BtnCancel)
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(400, 192)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Uninstall program"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblDisplayName As Label
    Friend WithEvents BtnUninstall As FlatUI.Controls.FlatButton
    Friend WithEvents PicDisplayIcon As PictureBox
    Friend WithEvents LblInstallSize As Label
    Friend WithEvents BtnCancel As FlatUI.Controls.FlatButton
    Friend WithEvents LblInstallDate As Label
    Friend WithEvents LblConfirmUninstall As Label
    Friend WithEvents LblPublisher As Label
    Friend WithEvents LblInstallLocation As Label
    Friend WithEvents LnkInstallLocation As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents BtnDonate As FlatUI.Controls.FlatButton
End Class
