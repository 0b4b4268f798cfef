<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorReportForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents HeaderPicture As PictureBox
    Friend WithEvents HeaderLabel As Label
    Friend WithEvents ContinueButton As Button
    Friend WithEvents ExitButton As Button
    Friend WithEvents MainPanel As Panel
    Friend WithEvents DetailsCheckBox As CheckBox
    Friend WithEvents BottomPanel As Panel
    Public WithEvents MessageLabel As Label
    Public WithEvents ExceptionTextBox As TextBox
End Class
