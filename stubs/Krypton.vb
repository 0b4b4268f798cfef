' Stand-in for the Krypton toolkit's button and text box, which cannot be had here: the plain
' WinForms controls under the toolkit's names.
Namespace ComponentFactory.Krypton.Toolkit
    Public Class KryptonButton
        Inherits Button
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
    End Class
End Namespace
