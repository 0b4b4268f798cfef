' The scroll bar that the scrollable flat controls keep for each direction.
Namespace Controls
    Public Class FlatScrollBar
        Inherits ScrollBar

        Public Property Orientation As ScrollBarOrientation

    End Class
End Namespace
