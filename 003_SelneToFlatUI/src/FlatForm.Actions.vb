' What a FlatForm hands on to the form built on it: the action of its close button, taken when
' the user closes the window, and the action to run after a theme change.
Imports System.ComponentModel

Partial Public Class FlatForm

    Public Property OnCloseClick As EventHandler
    Public Property OnThemeChanged As Action

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing AndAlso OnCloseClick IsNot Nothing Then
            e.Cancel = True
            OnCloseClick.Invoke(Me, EventArgs.Empty)
            Return
        End If
        MyBase.OnFormClosing(e)
    End Sub

End Class

''' <summary>
''' The blend settings shared by the fading FlatForms.
''' </summary>
Friend Class BlendContext
End Class
