<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUpdateCheck
    Inherits FlatUI.FlatAlert

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicUpdate As PictureBox
    Friend WithEvents LblTitle As Label
    Friend WithEvents BtnAction As FlatUI.Controls.FlatButton
    Friend WithEvents BWCheckForUpdates As System.ComponentModel.BackgroundWorker
End Class
