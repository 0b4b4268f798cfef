Imports SelneTo.FlatUI.Theme
Imports SelneTo.FlatUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUpdateNotify
    Inherits FlatUI.FlatAlert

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
        Me.LblUpdateStatus = New Label()
        Me.LnkReleaseNotes = New FlatUI.Controls.FlatLinkLabel()
        Me.TxtReleaseNotes = New FlatUI.Controls.FlatTextBox()
        Me.LblDiagnosticInfo = New Label()
        Me.BtnDownloadUpdate = New FlatUI.Controls.FlatButton()
        Me.BtnUpdateLater = New FlatUI.Controls.FlatButton()
        Me.SuspendLayout()
        '
        'LblUpdateStatus
        '
        Me.LblUpdateStatus.Location = New System.Drawing.Point(12, 12)
        Me.LblUpdateStatus.Size = New System.Drawing.Size(376, 22)
        Me.Controls.Add(Me.LblUpdateStatus)
        '
        'LnkReleaseNotes
        '
        Me.LnkReleaseNotes.Location = New System.Drawing.Point(12, 38)
        Me.LnkReleaseNotes.Size = New System.Drawing.Size(376, 20)
        Me.LnkReleaseNotes.Text = "Release notes"
        Me.Controls.Add(Me.LnkReleaseNotes)
        '
        'TxtReleaseNotes
        '
        Me.TxtReleaseNotes.Location = New System.Drawing.Point(12, 62)
        Me.TxtReleaseNotes.Size = New System.Drawing.Size(376, 120)
        Me.TxtReleaseNotes.Multiline = True
        Me.TxtReleaseNotes.ReadOnly = True
        Me.Controls.Add(Me.TxtReleaseNotes)
        '
        'LblDiagnosticInfo
        '
        Me.LblDiagnosticInfo.Location = New System.Drawing.Point(12, 188)
        Me.LblDiagnosticInfo.Size = New System.Drawing.Size(376, 18)
        Me.Controls.Add(Me.LblDiagnosticInfo)
        '
        'BtnDownloadUpdate
        '
        Me.BtnDownloadUpdate.Location = New System.Drawing.Point(180, 212)
        Me.BtnDownloadUpdate.Size = New System.Drawing.Size(100, 28)
        Me.BtnDownloadUpdate.Text = "Download"
        Me.Controls.Add(Me.BtnDownloadUpdate)
        '
        'BtnUpdateLater
        '
        Me.BtnUpdateLater.Location = New System.Drawing.Point(288, 212)
        Me.BtnUpdateLater.Size = New System.Drawing.Size(100, 28)
        Me.BtnUpdateLater.Text = "Later"
        Me.Controls.Add(Me.BtnUpdateLater)
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(400, 252)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Update available"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LnkReleaseNotes As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents BtnUpdateLater As FlatUI.Controls.FlatButton
    Friend WithEvents LblDiagnosticInfo As Label
    Friend WithEvents TxtReleaseNotes As FlatUI.Controls.FlatTextBox
    Friend WithEvents LblUpdateStatus As Label
    Friend WithEvents BtnDownloadUpdate As FlatUI.Controls.FlatButton
End Class
