' A GroupBox that takes part in the flat theme.
Namespace Controls
    Public Class FlatGroupBox
        Inherits GroupBox
    End Class
End Namespace
