Imports ComponentFactory.Krypton.Toolkit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSearchProgram
    Inherits FlatUI.FlatForm

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnDonate As FlatUI.Controls.FlatButton
    Friend WithEvents LblInfo As Label
    Friend WithEvents LnkScanPrograms As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents ProgressBarScanPrograms As FlatUI.Controls.FlatProgressBar
    Friend WithEvents BWorkerScanPrograms As System.ComponentModel.BackgroundWorker
End Class
