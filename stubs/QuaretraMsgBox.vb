' Stand-in for the Quaretra message box library, which cannot be had here: an error message shown
' in a WinForms message box.
Namespace Quaretra
    Public NotInheritable Class MsgBox
        Public Shared Sub [Error](text As String)
            MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class
End Namespace
