Imports ComponentFactory.Krypton.Toolkit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSearchProgram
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
        Me.LblInfo = New Label()
        Me.ProgressBarScanPrograms = New FlatUI.Controls.FlatProgressBar()
        Me.LnkScanPrograms = New FlatUI.Controls.FlatLinkLabel()
        Me.BtnDonate = New FlatUI.Controls.FlatButton()
        Me.BWorkerScanPrograms = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(12, 12)
        Me.LblInfo.Size = New System.Drawing.Size(376, 40)
        Me.LblInfo.Text = "The program of this file was not found. Scan the installed programs again."
        Me.Controls.Add(Me.LblInfo)
        '
        'ProgressBarScanPrograms
        '
        Me.ProgressBarScanPrograms.Location = New System.Drawing.Point(12, 60)
        Me.ProgressBarScanPrograms.Size = New System.Drawing.Size(376, 8)
        Me.ProgressBarScanPrograms.Maximum = 100
        Me.Controls.Add(Me.ProgressBarScanPrograms)
        '
        'LnkScanPrograms
        '
        Me.LnkScanPrograms.Location = New System.Drawing.Point(12, 76)
        Me.LnkScanPrograms.Size = New System.Drawing.Size(376, 20)
        Me.LnkScanPrograms.Text = "Scan the installed programs"
        Me.Controls.Add(Me.LnkScanPrograms)
        '
        'BtnDonate
        '
        Me.BtnDonate.Location = New System.Drawing.Point(288, 104)
        Me.BtnDonate.Size = New System.Drawing.Size(100, 28)
        Me.BtnDonate.Text = "Donate"
        Me.BtnDonate.BackColor = System.Drawing.Color.DodgerBlue
        Me.BtnDonate.FlatStyle = FlatStyle.Flat
        Me.BtnDonate.Image = Global.SelneTo.RightClickUninstall.My.Resources.Resources.Heart_16px
        Me.Controls.Add(Me.BtnDonate)
        '
        'BWorkerScanPrograms
        '
        Me.BWorkerScanPrograms.WorkerReportsProgress = True
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(400, 144)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Search program"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnDonate As FlatUI.Controls.FlatButton
    Friend WithEvents LblInfo As Label
    Friend WithEvents LnkScanPrograms As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents ProgressBarScanPrograms As FlatUI.Controls.FlatProgressBar
    Friend WithEvents BWorkerScanPrograms As System.ComponentModel.BackgroundWorker
End Class
