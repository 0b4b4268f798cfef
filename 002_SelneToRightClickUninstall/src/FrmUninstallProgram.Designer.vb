<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUninstallProgram
    Inherits FlatUI.FlatForm

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblDisplayName As Label
    Friend WithEvents BtnUninstall As FlatUI.Controls.FlatButton
    Friend WithEvents PicDisplayIcon As PictureBox
    Friend WithEvents LblInstallSize As Label
    Friend WithEvents BtnCancel As FlatUI.Controls.FlatButton
    Friend WithEvents LblInstallDate As Label
    Friend WithEvents LblConfirmUninstall As Label
    Friend WithEvents LblPublisher As Label
    Friend WithEvents LblInstallLocaion As Label
    Friend WithEvents LnkInstallLocation As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents BtnDonate As FlatUI.Controls.FlatButton
End Class
