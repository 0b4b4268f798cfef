<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmExceptionReport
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
        Me.PnlHdr = New Panel()
        Me.PicHdr = New PictureBox()
        Me.LblHdr = New Label()
        Me.PnlMain = New Panel()
        Me.TxtException = New FlatUI.Controls.FlatTextBox()
        Me.ChkDetails = New FlatUI.Controls.FlatCheckBox()
        Me.LblMsg = New Label()
        Me.PnlBtm = New Panel()
        Me.BtnSend = New FlatUI.Controls.FlatButton()
        Me.BtnRestart = New FlatUI.Controls.FlatButton()
        Me.BtnContinue = New FlatUI.Controls.FlatButton()
        Me.BtnExit = New FlatUI.Controls.FlatButton()
        Me.SuspendLayout()
        '
        'PnlHdr
        '
        Me.PnlHdr.Dock = DockStyle.Top
        Me.PnlHdr.Size = New System.Drawing.Size(480, 52)
        '
        'PicHdr
        '
        Me.PicHdr.Location = New System.Drawing.Point(12, 10)
        Me.PicHdr.Size = New System.Drawing.Size(32, 32)
        Me.PicHdr.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.ExceptionReport_Header_32px
        Me.PnlHdr.Controls.Add(Me.PicHdr)
        '
        'LblHdr
        '
        Me.LblHdr.Location = New System.Drawing.Point(52, 10)
        Me.LblHdr.Size = New System.Drawing.Size(416, 32)
        Me.LblHdr.Text = "The program has met an error that it did not expect."
        Me.PnlHdr.Controls.Add(Me.LblHdr)
        '
        'PnlMain
        '
        Me.PnlMain.Dock = DockStyle.Fill
        Me.Controls.Add(Me.PnlMain)
        Me.Controls.Add(Me.PnlHdr)
        '
        'TxtException
        '
        Me.TxtException.Dock = DockStyle.Fill
        Me.TxtException.Multiline = True
        Me.TxtException.ReadOnly = True
        Me.TxtException.ScrollBars = ScrollBars.Both
        Me.PnlMain.Controls.Add(Me.TxtException)
        '
        'ChkDetails
        '
        Me.ChkDetails.Dock = DockStyle.Top
        Me.ChkDetails.Text = "Show details"
        Me.PnlMain.Controls.Add(Me.ChkDetails)
        '
        'LblMsg
        '
        Me.LblMsg.Dock = DockStyle.Top
        Me.LblMsg.Size = New System.Drawing.Size(480, 40)
        Me.LblMsg.Text = "You can send this report, continue, restart the program or exit."
        Me.PnlMain.Controls.Add(Me.LblMsg)
        '
        'PnlBtm
        '
        Me.PnlBtm.Dock = DockStyle.Bottom
        Me.PnlBtm.Size = New System.Drawing.Size(480, 48)
        Me.Controls.Add(Me.PnlBtm)
        '
        'BtnSend
        '
        Me.BtnSend.Location = New System.Drawing.Point(12, 10)
        Me.BtnSend.Size = New System.Drawing.Size(100, 28)
        Me.BtnSend.Text = "Send"
        Me.BtnSend.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.ExceptionReport_Send_16px
        Me.PnlBtm.Controls.Add(Me.BtnSend)
        '
        'BtnRestart
        '
        Me.BtnRestart.Location = New System.Drawing.Point(150, 10)
        Me.BtnRestart.Size = New System.Drawing.Size(100, 28)
        Me.BtnRestart.Text = "Restart"
        Me.BtnRestart.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.ExceptionReport_Restart_16px
        Me.PnlBtm.Controls.Add(Me.BtnRestart)
        '
        'BtnContinue
        '
        Me.BtnContinue.Location = New System.Drawing.Point(258, 10)
        Me.BtnContinue.Size = New System.Drawing.Size(100, 28)
        Me.BtnContinue.Text = "Continue"
        Me.BtnContinue.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.ExceptionReport_Continue_16px
        Me.PnlBtm.Controls.Add(Me.BtnContinue)
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(366, 10)
        Me.BtnExit.Size = New System.Drawing.Size(100, 28)
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.ExceptionReport_Exit_16px
        Me.PnlBtm.Controls.Add(Me.BtnExit)
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Error report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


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
