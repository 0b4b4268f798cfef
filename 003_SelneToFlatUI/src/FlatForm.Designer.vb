Imports SelneTo.FlatUI.Controls
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<CLSCompliant(True)>
Partial Class FlatForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private WithEvents FlatFormTimerAutoClose As System.Windows.Forms.Timer
    Private WithEvents FlatFormTimerOpen As System.Windows.Forms.Timer
    Private WithEvents FlatFormTimerClose As System.Windows.Forms.Timer
    Private WithEvents FlatFormCloseButton As SelneTo.FlatUI.Controls.FormControlButton
    Private WithEvents FlatFormTipInfo As SelneTo.FlatUI.Controls.FlatToolTip
    Private WithEvents FlatFormPnlHeader As System.Windows.Forms.Panel
    Private WithEvents FlatFormLblHeader As System.Windows.Forms.Label
    Private WithEvents FlatFormPicIcon As System.Windows.Forms.PictureBox
    Private WithEvents FlatFormMinimizeButton As SelneTo.FlatUI.Controls.FormControlButton
    Private WithEvents FlatFormMaximizeButton As SelneTo.FlatUI.Controls.FormControlButton
    Protected Friend WithEvents FlatFormPnlBody As System.Windows.Forms.Panel
    Protected Friend WithEvents FlatFormMenuButton As SelneTo.FlatUI.Controls.FormControlButton
End Class
