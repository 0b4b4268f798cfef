<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
    Inherits FlatUI.FlatForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblIntro As Label
    Friend WithEvents MnuMain As ContextMenuStrip
    Friend WithEvents MnuItmUiLanguage As ToolStripMenuItem
    Friend WithEvents MnuItmUiTheme As ToolStripMenuItem
    Friend WithEvents MnuItmUiModeLight As ToolStripMenuItem
    Friend WithEvents MnuItmUiModeDark As ToolStripMenuItem
    Friend WithEvents MnuItmUiModeSystem As ToolStripMenuItem
    Friend WithEvents MnuMainSprtr1 As ToolStripSeparator
    Friend WithEvents MnuItmSupport As ToolStripMenuItem
    Friend WithEvents MnuMainSprtr2 As ToolStripSeparator
    Friend WithEvents MnuItmFeedback As ToolStripMenuItem
    Friend WithEvents MnuItmTranslate As ToolStripMenuItem
    Friend WithEvents MnuMainSprtr3 As ToolStripSeparator
    Friend WithEvents MnuItmPrivacyPolicy As ToolStripMenuItem
    Friend WithEvents MnuItmLicenseAgreement As ToolStripMenuItem
    Friend WithEvents MnuMainSprtr4 As ToolStripSeparator
    Friend WithEvents MnuMainSprtr5 As ToolStripSeparator
    Friend WithEvents MnuItmCheckForUpdates As ToolStripMenuItem
    Friend WithEvents MnuItmAbout As ToolStripMenuItem
    Friend WithEvents LnkToggleUninstallCmd As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents MnuItmSettings As ToolStripMenuItem
    Friend WithEvents MnuUiThemeSprtr1 As ToolStripSeparator
    Friend WithEvents MnuItmUiAccentColor As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorSystem As ToolStripMenuItem
    Friend WithEvents MnuAccentColorSprtr1 As ToolStripSeparator
    Friend WithEvents MnuItmAccentColorOrangeRed As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorRust As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorModRed As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorBrickRed As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorPaleRed As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorRed As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorPlumLight As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorPlum As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorOrchidLight As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorOrchid As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorBlue As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorNavyBlue As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorIrisPastel As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorIrisSpring As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorVioletRedLight As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorVioletRed As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorSeafoam As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorSeafoamTeal As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorMintLight As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorMintDark As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorTurfGreen As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorSportGreen As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorMeadowGreen As ToolStripMenuItem
    Friend WithEvents MnuItmAccentColorGreen As ToolStripMenuItem
    Friend WithEvents MnuItmUserGuide As ToolStripMenuItem
    Friend WithEvents BoxContextMnu As FlatUI.Controls.FlatGroupBox
    Friend WithEvents BoxPrograms As FlatUI.Controls.FlatGroupBox
    Friend WithEvents BtnDonate As FlatUI.Controls.FlatButton
    Friend WithEvents LblProgramsDescription As Label
    Friend WithEvents ProgressBarScanPrograms As FlatUI.Controls.FlatProgressBar
    Friend WithEvents LnkScanPrograms As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents BWorkerScanPrograms As System.ComponentModel.BackgroundWorker
    Friend WithEvents PicProgramsCacheStatus As PictureBox
    Friend WithEvents PicUninstallCmdStatus As PictureBox
End Class
