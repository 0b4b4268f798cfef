<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits SelneTo.FlatUI.FlatForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblAppCopyRight As System.Windows.Forms.Label
    Friend WithEvents LnkLicAgreement As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents LnkProductPage As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents LblAppVersion As System.Windows.Forms.Label
    Friend WithEvents LnkPrivacyPolicy As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents LnkProductFaqs As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents PnlAppInfo As Panel
    Friend WithEvents PicAppLogo As PictureBox
    Friend WithEvents LblAppName As Label
    Friend WithEvents PnlWebResources As Panel
    Friend WithEvents PnlFollowUs As Panel
    Friend WithEvents LblWebResources As Label
    Friend WithEvents LblFollowUs As Label
    Friend WithEvents BtnFacebook As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnYouTube As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnLinkedIn As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnX As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TipInfo As FlatUI.Controls.FlatToolTip
End Class
