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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LnkReleaseNotes As FlatUI.Controls.FlatLinkLabel
    Friend WithEvents BtnUpdateLater As FlatUI.Controls.FlatButton
    Friend WithEvents LblDiagnosticInfo As Label
    Friend WithEvents TxtReleaseNotes As FlatUI.Controls.FlatTextBox
    Friend WithEvents LblUpdateStatus As Label
    Friend WithEvents BtnDownloadUpdate As FlatUI.Controls.FlatButton
End Class
