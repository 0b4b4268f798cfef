' A FlatButton variant for image buttons. Its UI mode, text and default size all forward unchanged
' to the base class, and the UIMode override only adds its own designer description.
Imports System.ComponentModel

Namespace Controls

    <ToolboxBitmap(GetType(Button))>
    Public Class FlatImageButton
        Inherits FlatButton

        <Description("The Flat ImageButton control UI mode.")>
        Public Overrides Property UIMode As ControlUIMode
            Get
                Return MyBase.UIMode
            End Get
            Set
                MyBase.UIMode = Value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes FlatButton's Text directly, so text set here behaves exactly as on the
        ''' base button.
        ''' </summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set
                MyBase.Text = Value
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return MyBase.DefaultSize
            End Get
        End Property

    End Class
End Namespace
