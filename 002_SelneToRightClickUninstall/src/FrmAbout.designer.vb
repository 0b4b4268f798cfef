<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits SelneTo.FlatUI.FlatForm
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
        Me.PnlAppInfo = New Panel()
        Me.PicAppLogo = New PictureBox()
        Me.LblAppName = New Label()
        Me.LblAppVersion = New System.Windows.Forms.Label()
        Me.LblAppCopyRight = New System.Windows.Forms.Label()
        Me.PnlWebResources = New Panel()
        Me.LblWebResources = New Label()
        Me.LnkProductPage = New FlatUI.Controls.FlatLinkLabel()
        Me.LnkProductFaqs = New FlatUI.Controls.FlatLinkLabel()
        Me.LnkPrivacyPolicy = New FlatUI.Controls.FlatLinkLabel()
        Me.LnkLicAgreement = New FlatUI.Controls.FlatLinkLabel()
        Me.PnlFollowUs = New Panel()
        Me.LblFollowUs = New Label()
        Me.BtnFacebook = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnYouTube = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnLinkedIn = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnX = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TipInfo = New FlatUI.Controls.FlatToolTip()
        Me.SuspendLayout()
        '
        'PnlAppInfo
        '
        Me.PnlAppInfo.Location = New System.Drawing.Point(0, 0)
        Me.PnlAppInfo.Size = New System.Drawing.Size(400, 90)
        Me.Controls.Add(Me.PnlAppInfo)
        '
        'PicAppLogo
        '
        Me.PicAppLogo.Location = New System.Drawing.Point(12, 16)
        Me.PicAppLogo.Size = New System.Drawing.Size(58, 58)
        Me.PicAppLogo.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.AppLogo_58px
        Me.PnlAppInfo.Controls.Add(Me.PicAppLogo)
        '
        'LblAppName
        '
        Me.LblAppName.Location = New System.Drawing.Point(80, 16)
        Me.LblAppName.Size = New System.Drawing.Size(300, 22)
        Me.LblAppName.Text = "Right Click Uninstall"
        Me.PnlAppInfo.Controls.Add(Me.LblAppName)
        '
        'LblAppVersion
        '
        Me.LblAppVersion.Location = New System.Drawing.Point(80, 40)
        Me.LblAppVersion.Size = New System.Drawing.Size(300, 18)
        Me.PnlAppInfo.Controls.Add(Me.LblAppVersion)
        '
        'LblAppCopyRight
        '
        Me.LblAppCopyRight.Location = New System.Drawing.Point(80, 60)
        Me.LblAppCopyRight.Size = New System.Drawing.Size(300, 18)
        Me.LblAppCopyRight.Text = My.Application.Info.Copyright
        Me.PnlAppInfo.Controls.Add(Me.LblAppCopyRight)
        '
        'PnlWebResources
        '
        Me.PnlWebResources.Location = New System.Drawing.Point(0, 96)
        Me.PnlWebResources.Size = New System.Drawing.Size(200, 120)
        Me.Controls.Add(Me.PnlWebResources)
        '
        'LblWebResources
        '
        Me.LblWebResources.Location = New System.Drawing.Point(12, 0)
        Me.LblWebResources.Size = New System.Drawing.Size(180, 20)
        Me.LblWebResources.Text = "Web resources"
        Me.PnlWebResources.Controls.Add(Me.LblWebResources)
        '
        'LnkProductPage
        '
        Me.LnkProductPage.Location = New System.Drawing.Point(12, 24)
        Me.LnkProductPage.Size = New System.Drawing.Size(180, 20)
        Me.LnkProductPage.Text = "Product page"
        Me.PnlWebResources.Controls.Add(Me.LnkProductPage)
        '
        'LnkProductFaqs
        '
        Me.LnkProductFaqs.Location = New System.Drawing.Point(12, 46)
        Me.LnkProductFaqs.Size = New System.Drawing.Size(180, 20)
        Me.LnkProductFaqs.Text = "FAQs"
        Me.PnlWebResources.Controls.Add(Me.LnkProductFaqs)
        '
        'LnkPrivacyPolicy
        '
        Me.LnkPrivacyPolicy.Location = New System.Drawing.Point(12, 68)
        Me.LnkPrivacyPolicy.Size = New System.Drawing.Size(180, 20)
        Me.LnkPrivacyPolicy.Text = "Privacy policy"
        Me.PnlWebResources.Controls.Add(Me.LnkPrivacyPolicy)
        '
        'LnkLicAgreement
        '
        Me.LnkLicAgreement.Location = New System.Drawing.Point(12, 90)
        Me.LnkLicAgreement.Size = New System.Drawing.Size(180, 20)
        Me.LnkLicAgreement.Text = "License agreement"
        Me.PnlWebResources.Controls.Add(Me.LnkLicAgreement)
        '
        'PnlFollowUs
        '
        Me.PnlFollowUs.Location = New System.Drawing.Point(200, 96)
        Me.PnlFollowUs.Size = New System.Drawing.Size(200, 120)
        Me.Controls.Add(Me.PnlFollowUs)
        '
        'LblFollowUs
        '
        Me.LblFollowUs.Location = New System.Drawing.Point(12, 0)
        Me.LblFollowUs.Size = New System.Drawing.Size(180, 20)
        Me.LblFollowUs.Text = "Follow us"
        Me.PnlFollowUs.Controls.Add(Me.LblFollowUs)
        '
        'BtnFacebook
        '
        Me.BtnFacebook.Location = New System.Drawing.Point(12, 24)
        Me.BtnFacebook.Size = New System.Drawing.Size(36, 36)
        Me.BtnFacebook.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.Facebook_24px
        Me.PnlFollowUs.Controls.Add(Me.BtnFacebook)
        '
        'BtnYouTube
        '
        Me.BtnYouTube.Location = New System.Drawing.Point(54, 24)
        Me.BtnYouTube.Size = New System.Drawing.Size(36, 36)
        Me.BtnYouTube.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.YouTube_24px
        Me.PnlFollowUs.Controls.Add(Me.BtnYouTube)
        '
        'BtnLinkedIn
        '
        Me.BtnLinkedIn.Location = New System.Drawing.Point(96, 24)
        Me.BtnLinkedIn.Size = New System.Drawing.Size(36, 36)
        Me.BtnLinkedIn.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.LinkedIn_24px
        Me.PnlFollowUs.Controls.Add(Me.BtnLinkedIn)
        '
        'BtnX
        '
        Me.BtnX.Location = New System.Drawing.Point(138, 24)
        Me.BtnX.Size = New System.Drawing.Size(36, 36)
        Me.BtnX.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.X_24px
        Me.PnlFollowUs.Controls.Add(Me.BtnX)
        '
        'TipInfo
        '
        Me.TipInfo.SetToolTip(Me.BtnFacebook, "Facebook")
        Me.TipInfo.SetToolTip(Me.BtnYouTube, "YouTube")
        Me.TipInfo.SetToolTip(Me.BtnLinkedIn, "LinkedIn")
        Me.TipInfo.SetToolTip(Me.BtnX, "X")
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(400, 224)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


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
