<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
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
        Me.MnuItmUiModeLight = New ToolStripMenuItem()
        Me.MnuItmUiModeDark = New ToolStripMenuItem()
        Me.MnuItmUiModeSystem = New ToolStripMenuItem()
        Me.MnuUiThemeSprtr1 = New ToolStripSeparator()
        Me.MnuItmAccentColorSystem = New ToolStripMenuItem()
        Me.MnuAccentColorSprtr1 = New ToolStripSeparator()
        Me.MnuItmAccentColorOrangeRed = New ToolStripMenuItem()
        Me.MnuItmAccentColorRust = New ToolStripMenuItem()
        Me.MnuItmAccentColorModRed = New ToolStripMenuItem()
        Me.MnuItmAccentColorBrickRed = New ToolStripMenuItem()
        Me.MnuItmAccentColorPaleRed = New ToolStripMenuItem()
        Me.MnuItmAccentColorRed = New ToolStripMenuItem()
        Me.MnuItmAccentColorPlumLight = New ToolStripMenuItem()
        Me.MnuItmAccentColorPlum = New ToolStripMenuItem()
        Me.MnuItmAccentColorOrchidLight = New ToolStripMenuItem()
        Me.MnuItmAccentColorOrchid = New ToolStripMenuItem()
        Me.MnuItmAccentColorBlue = New ToolStripMenuItem()
        Me.MnuItmAccentColorNavyBlue = New ToolStripMenuItem()
        Me.MnuItmAccentColorIrisPastel = New ToolStripMenuItem()
        Me.MnuItmAccentColorIrisSpring = New ToolStripMenuItem()
        Me.MnuItmAccentColorVioletRedLight = New ToolStripMenuItem()
        Me.MnuItmAccentColorVioletRed = New ToolStripMenuItem()
        Me.MnuItmAccentColorSeafoam = New ToolStripMenuItem()
        Me.MnuItmAccentColorSeafoamTeal = New ToolStripMenuItem()
        Me.MnuItmAccentColorMintLight = New ToolStripMenuItem()
        Me.MnuItmAccentColorMintDark = New ToolStripMenuItem()
        Me.MnuItmAccentColorTurfGreen = New ToolStripMenuItem()
        Me.MnuItmAccentColorSportGreen = New ToolStripMenuItem()
        Me.MnuItmAccentColorMeadowGreen = New ToolStripMenuItem()
        Me.MnuItmAccentColorGreen = New ToolStripMenuItem()
        Me.MnuItmUiAccentColor = New ToolStripMenuItem()
        Me.MnuItmUiTheme = New ToolStripMenuItem()
        Me.MnuItmUiLanguage = New ToolStripMenuItem()
        Me.MnuMainSprtr1 = New ToolStripSeparator()
        Me.MnuItmSettings = New ToolStripMenuItem()
        Me.MnuMainSprtr2 = New ToolStripSeparator()
        Me.MnuItmSupport = New ToolStripMenuItem()
        Me.MnuItmFeedback = New ToolStripMenuItem()
        Me.MnuItmTranslate = New ToolStripMenuItem()
        Me.MnuItmUserGuide = New ToolStripMenuItem()
        Me.MnuMainSprtr3 = New ToolStripSeparator()
        Me.MnuItmPrivacyPolicy = New ToolStripMenuItem()
        Me.MnuItmLicenseAgreement = New ToolStripMenuItem()
        Me.MnuMainSprtr4 = New ToolStripSeparator()
        Me.MnuItmCheckForUpdates = New ToolStripMenuItem()
        Me.MnuMainSprtr5 = New ToolStripSeparator()
        Me.MnuItmAbout = New ToolStripMenuItem()
        Me.MnuMain = New ContextMenuStrip(Me.components)
        Me.LblIntro = New Label()
        Me.BoxContextMnu = New FlatUI.Controls.FlatGroupBox()
        Me.PicUninstallCmdStatus = New PictureBox()
        Me.LnkToggleUninstallCmd = New FlatUI.Controls.FlatLinkLabel()
        Me.BoxPrograms = New FlatUI.Controls.FlatGroupBox()
        Me.PicProgramsCacheStatus = New PictureBox()
        Me.LblProgramsDescription = New Label()
        Me.ProgressBarScanPrograms = New FlatUI.Controls.FlatProgressBar()
        Me.LnkScanPrograms = New FlatUI.Controls.FlatLinkLabel()
        Me.BtnDonate = New FlatUI.Controls.FlatButton()
        Me.BWorkerScanPrograms = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'MnuItmUiModeLight
        '
        Me.MnuItmUiModeLight.Text = "Light"
        '
        'MnuItmUiModeDark
        '
        Me.MnuItmUiModeDark.Text = "Dark"
        '
        'MnuItmUiModeSystem
        '
        Me.MnuItmUiModeSystem.Text = "Use system setting"
        '
        'MnuUiThemeSprtr1
        '
        '
        'MnuItmAccentColorSystem
        '
        Me.MnuItmAccentColorSystem.Name = "MnuItmAccentColorSystem"
        Me.MnuItmAccentColorSystem.Text = "Use system setting"
        '
        'MnuAccentColorSprtr1
        '
        '
        'MnuItmAccentColorOrangeRed
        '
        Me.MnuItmAccentColorOrangeRed.Name = "MnuItmAccentColorOrangeRed"
        Me.MnuItmAccentColorOrangeRed.Text = "Orange Red"
        '
        'MnuItmAccentColorRust
        '
        Me.MnuItmAccentColorRust.Name = "MnuItmAccentColorRust"
        Me.MnuItmAccentColorRust.Text = "Rust"
        '
        'MnuItmAccentColorModRed
        '
        Me.MnuItmAccentColorModRed.Name = "MnuItmAccentColorModRed"
        Me.MnuItmAccentColorModRed.Text = "Mod Red"
        '
        'MnuItmAccentColorBrickRed
        '
        Me.MnuItmAccentColorBrickRed.Name = "MnuItmAccentColorBrickRed"
        Me.MnuItmAccentColorBrickRed.Text = "Brick Red"
        '
        'MnuItmAccentColorPaleRed
        '
        Me.MnuItmAccentColorPaleRed.Name = "MnuItmAccentColorPaleRed"
        Me.MnuItmAccentColorPaleRed.Text = "Pale Red"
        '
        'MnuItmAccentColorRed
        '
        Me.MnuItmAccentColorRed.Name = "MnuItmAccentColorRed"
        Me.MnuItmAccentColorRed.Text = "Red"
        '
        'MnuItmAccentColorPlumLight
        '
        Me.MnuItmAccentColorPlumLight.Name = "MnuItmAccentColorPlumLight"
        Me.MnuItmAccentColorPlumLight.Text = "Plum Light"
        '
        'MnuItmAccentColorPlum
        '
        Me.MnuItmAccentColorPlum.Name = "MnuItmAccentColorPlum"
        Me.MnuItmAccentColorPlum.Text = "Plum"
        '
        'MnuItmAccentColorOrchidLight
        '
        Me.MnuItmAccentColorOrchidLight.Name = "MnuItmAccentColorOrchidLight"
        Me.MnuItmAccentColorOrchidLight.Text = "Orchid Light"
        '
        'MnuItmAccentColorOrchid
        '
        Me.MnuItmAccentColorOrchid.Name = "MnuItmAccentColorOrchid"
        Me.MnuItmAccentColorOrchid.Text = "Orchid"
        '
        'MnuItmAccentColorBlue
        '
        Me.MnuItmAccentColorBlue.Name = "MnuItmAccentColorBlue"
        Me.MnuItmAccentColorBlue.Text = "Blue"
        '
        'MnuItmAccentColorNavyBlue
        '
        Me.MnuItmAccentColorNavyBlue.Name = "MnuItmAccentColorNavyBlue"
        Me.MnuItmAccentColorNavyBlue.Text = "Navy Blue"
        '
        'MnuItmAccentColorIrisPastel
        '
        Me.MnuItmAccentColorIrisPastel.Name = "MnuItmAccentColorIrisPastel"
        Me.MnuItmAccentColorIrisPastel.Text = "Iris Pastel"
        '
        'MnuItmAccentColorIrisSpring
        '
        Me.MnuItmAccentColorIrisSpring.Name = "MnuItmAccentColorIrisSpring"
        Me.MnuItmAccentColorIrisSpring.Text = "Iris Spring"
        '
        'MnuItmAccentColorVioletRedLight
        '
        Me.MnuItmAccentColorVioletRedLight.Name = "MnuItmAccentColorVioletRedLight"
        Me.MnuItmAccentColorVioletRedLight.Text = "Violet Red Light"
        '
        'MnuItmAccentColorVioletRed
        '
        Me.MnuItmAccentColorVioletRed.Name = "MnuItmAccentColorVioletRed"
        Me.MnuItmAccentColorVioletRed.Text = "Violet Red"
        '
        'MnuItmAccentColorSeafoam
        '
        Me.MnuItmAccentColorSeafoam.Name = "MnuItmAccentColorSeafoam"
        Me.MnuItmAccentColorSeafoam.Text = "Seafoam"
        '
        'MnuItmAccentColorSeafoamTeal
        '
        Me.MnuItmAccentColorSeafoamTeal.Name = "MnuItmAccentColorSeafoamTeal"
        Me.MnuItmAccentColorSeafoamTeal.Text = "Seafoam Teal"
        '
        'MnuItmAccentColorMintLight
        '
        Me.MnuItmAccentColorMintLight.Name = "MnuItmAccentColorMintLight"
        Me.MnuItmAccentColorMintLight.Text = "Mint Light"
        '
        'MnuItmAccentColorMintDark
        '
        Me.MnuItmAccentColorMintDark.Name = "MnuItmAccentColorMintDark"
        Me.MnuItmAccentColorMintDark.Text = "Mint Dark"
        '
        'MnuItmAccentColorTurfGreen
        '
        Me.MnuItmAccentColorTurfGreen.Name = "MnuItmAccentColorTurfGreen"
        Me.MnuItmAccentColorTurfGreen.Text = "Turf Green"
        '
        'MnuItmAccentColorSportGreen
        '
        Me.MnuItmAccentColorSportGreen.Name = "MnuItmAccentColorSportGreen"
        Me.MnuItmAccentColorSportGreen.Text = "Sport Green"
        '
        'MnuItmAccentColorMeadowGreen
        '
        Me.MnuItmAccentColorMeadowGreen.Name = "MnuItmAccentColorMeadowGreen"
        Me.MnuItmAccentColorMeadowGreen.Text = "Meadow Green"
        '
        'MnuItmAccentColorGreen
        '
        Me.MnuItmAccentColorGreen.Name = "MnuItmAccentColorGreen"
        Me.MnuItmAccentColorGreen.Text = "Green"
        '
        'MnuItmUiAccentColor
        '
        Me.MnuItmUiAccentColor.Text = "Accent color"
        Me.MnuItmUiAccentColor.DropDownItems.AddRange(New ToolStripItem() {Me.MnuItmAccentColorSystem, Me.MnuAccentColorSprtr1, Me.MnuItmAccentColorOrangeRed, Me.MnuItmAccentColorRust, Me.MnuItmAccentColorModRed, Me.MnuItmAccentColorBrickRed, Me.MnuItmAccentColorPaleRed, Me.MnuItmAccentColorRed, Me.MnuItmAccentColorPlumLight, Me.MnuItmAccentColorPlum, Me.MnuItmAccentColorOrchidLight, Me.MnuItmAccentColorOrchid, Me.MnuItmAccentColorBlue, Me.MnuItmAccentColorNavyBlue, Me.MnuItmAccentColorIrisPastel, Me.MnuItmAccentColorIrisSpring, Me.MnuItmAccentColorVioletRedLight, Me.MnuItmAccentColorVioletRed, Me.MnuItmAccentColorSeafoam, Me.MnuItmAccentColorSeafoamTeal, Me.MnuItmAccentColorMintLight, Me.MnuItmAccentColorMintDark, Me.MnuItmAccentColorTurfGreen, Me.MnuItmAccentColorSportGreen, Me.MnuItmAccentColorMeadowGreen, Me.MnuItmAccentColorGreen})
        '
        'MnuItmUiTheme
        '
        Me.MnuItmUiTheme.Text = "Theme"
        Me.MnuItmUiTheme.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Theme
        Me.MnuItmUiTheme.DropDownItems.AddRange(New ToolStripItem() {Me.MnuItmUiModeLight, Me.MnuItmUiModeDark, Me.MnuItmUiModeSystem, Me.MnuUiThemeSprtr1, Me.MnuItmUiAccentColor})
        '
        'MnuItmUiLanguage
        '
        Me.MnuItmUiLanguage.Text = "Language"
        Me.MnuItmUiLanguage.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Lang
        '
        'MnuMainSprtr1
        '
        '
        'MnuItmSettings
        '
        Me.MnuItmSettings.Text = "Settings"
        Me.MnuItmSettings.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Settings
        '
        'MnuMainSprtr2
        '
        '
        'MnuItmSupport
        '
        Me.MnuItmSupport.Text = "Support"
        Me.MnuItmSupport.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Support
        '
        'MnuItmFeedback
        '
        Me.MnuItmFeedback.Text = "Feedback"
        Me.MnuItmFeedback.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Feedback
        '
        'MnuItmTranslate
        '
        Me.MnuItmTranslate.Text = "Translate"
        Me.MnuItmTranslate.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Translate
        '
        'MnuItmUserGuide
        '
        Me.MnuItmUserGuide.Text = "User guide"
        Me.MnuItmUserGuide.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Doc
        '
        'MnuMainSprtr3
        '
        '
        'MnuItmPrivacyPolicy
        '
        Me.MnuItmPrivacyPolicy.Text = "Privacy policy"
        Me.MnuItmPrivacyPolicy.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Privacy
        '
        'MnuItmLicenseAgreement
        '
        Me.MnuItmLicenseAgreement.Text = "License agreement"
        Me.MnuItmLicenseAgreement.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_LicenseAgreement
        '
        'MnuMainSprtr4
        '
        '
        'MnuItmCheckForUpdates
        '
        Me.MnuItmCheckForUpdates.Text = "Check for updates"
        Me.MnuItmCheckForUpdates.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_Update
        '
        'MnuMainSprtr5
        '
        '
        'MnuItmAbout
        '
        Me.MnuItmAbout.Text = "About"
        Me.MnuItmAbout.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.FrmMain_Menu_About
        '
        'MnuMain
        '
        Me.MnuMain.Items.AddRange(New ToolStripItem() {Me.MnuItmUiLanguage, Me.MnuItmUiTheme, Me.MnuMainSprtr1, Me.MnuItmSettings, Me.MnuMainSprtr2, Me.MnuItmSupport, Me.MnuItmFeedback, Me.MnuItmTranslate, Me.MnuItmUserGuide, Me.MnuMainSprtr3, Me.MnuItmPrivacyPolicy, Me.MnuItmLicenseAgreement, Me.MnuMainSprtr4, Me.MnuItmCheckForUpdates, Me.MnuMainSprtr5, Me.MnuItmAbout})
        '
        'LblIntro
        '
        Me.LblIntro.Location = New System.Drawing.Point(12, 12)
        Me.LblIntro.Size = New System.Drawing.Size(436, 36)
        Me.LblIntro.Text = "Right-click a program's file to uninstall it. Right-click this window for more."
        Me.Controls.Add(Me.LblIntro)
        '
        'BoxContextMnu
        '
        Me.BoxContextMnu.Location = New System.Drawing.Point(12, 56)
        Me.BoxContextMnu.Size = New System.Drawing.Size(436, 64)
        Me.BoxContextMnu.Text = "Right-click command"
        Me.Controls.Add(Me.BoxContextMnu)
        '
        'PicUninstallCmdStatus
        '
        Me.PicUninstallCmdStatus.Location = New System.Drawing.Point(12, 26)
        Me.PicUninstallCmdStatus.Size = New System.Drawing.Size(16, 16)
        Me.BoxContextMnu.Controls.Add(Me.PicUninstallCmdStatus)
        '
        'LnkToggleUninstallCmd
        '
        Me.LnkToggleUninstallCmd.Location = New System.Drawing.Point(34, 26)
        Me.LnkToggleUninstallCmd.Size = New System.Drawing.Size(390, 20)
        Me.LnkToggleUninstallCmd.Text = "Add the uninstall command to the right-click menu"
        Me.BoxContextMnu.Controls.Add(Me.LnkToggleUninstallCmd)
        '
        'BoxPrograms
        '
        Me.BoxPrograms.Location = New System.Drawing.Point(12, 128)
        Me.BoxPrograms.Size = New System.Drawing.Size(436, 100)
        Me.BoxPrograms.Text = "Installed programs"
        Me.Controls.Add(Me.BoxPrograms)
        '
        'PicProgramsCacheStatus
        '
        Me.PicProgramsCacheStatus.Location = New System.Drawing.Point(12, 26)
        Me.PicProgramsCacheStatus.Size = New System.Drawing.Size(16, 16)
        Me.BoxPrograms.Controls.Add(Me.PicProgramsCacheStatus)
        '
        'LblProgramsDescription
        '
        Me.LblProgramsDescription.Location = New System.Drawing.Point(34, 26)
        Me.LblProgramsDescription.Size = New System.Drawing.Size(390, 20)
        Me.LblProgramsDescription.Text = "The installed programs have not been scanned yet."
        Me.BoxPrograms.Controls.Add(Me.LblProgramsDescription)
        '
        'ProgressBarScanPrograms
        '
        Me.ProgressBarScanPrograms.Location = New System.Drawing.Point(12, 52)
        Me.ProgressBarScanPrograms.Size = New System.Drawing.Size(412, 8)
        Me.ProgressBarScanPrograms.Maximum = 100
        Me.BoxPrograms.Controls.Add(Me.ProgressBarScanPrograms)
        '
        'LnkScanPrograms
        '
        Me.LnkScanPrograms.Location = New System.Drawing.Point(12, 68)
        Me.LnkScanPrograms.Size = New System.Drawing.Size(412, 20)
        Me.LnkScanPrograms.Text = "Scan the installed programs"
        Me.BoxPrograms.Controls.Add(Me.LnkScanPrograms)
        '
        'BtnDonate
        '
        Me.BtnDonate.Location = New System.Drawing.Point(348, 236)
        Me.BtnDonate.Size = New System.Drawing.Size(100, 28)
        Me.BtnDonate.Text = "Donate"
        Me.BtnDonate.BackColor = System.Drawing.Color.DodgerBlue
        Me.BtnDonate.FlatStyle = FlatStyle.Flat
        Me.BtnDonate.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.Heart_16px
        Me.BtnDonate.ImageAlign = ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.BtnDonate)
        '
        'BWorkerScanPrograms
        '
        Me.BWorkerScanPrograms.WorkerReportsProgress = True
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(460, 276)
        Me.ContextMenuStrip = Me.MnuMain
        Me.Icon = Global.SelneTo.RightClickUninstall.My.Resources.Resources.AppIco
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Right Click Uninstall"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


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
