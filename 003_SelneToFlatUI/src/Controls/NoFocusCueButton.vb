' A Button that never draws the dotted focus rectangle; the base of the caption buttons.
Namespace Controls
    Public Class NoFocusCueButton
        Inherits Button

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                Return False
            End Get
        End Property

    End Class
End Namespace
