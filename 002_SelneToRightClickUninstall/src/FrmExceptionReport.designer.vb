<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmExceptionReport
    Inherits SelneTo.FlatUI.FlatForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PnlHdr As Panel
    Friend WithEvents BtnRestart As FlatUI.Controls.FlatButton
    Friend WithEvents PicHdr As PictureBox
    Friend WithEvents LblHdr As Label
    Friend WithEvents BtnContinue As FlatUI.Controls.FlatButton
    Friend WithEvents BtnExit As FlatUI.Controls.FlatButton
    Friend WithEvents PnlMain As Panel
    Friend WithEvents ChkDetails As FlatUI.Controls.FlatCheckBox
    Friend WithEvents PnlBtm As Panel
    Friend WithEvents LblMsg As Label
    Friend WithEvents BtnSend As FlatUI.Controls.FlatButton
    Friend WithEvents TxtException As FlatUI.Controls.FlatTextBox
End Class
