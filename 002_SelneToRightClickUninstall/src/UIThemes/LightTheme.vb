' Supplies the light colour set for BaseTheme: the name Light, a new CMenuLightRenderer on each
' read, and a fixed RGB value for each colour property. Checked member by member, its colour
' values equal DarkTheme's, so in this code the two themes differ only in ThemeName and in the
' renderer class.
Imports System.Drawing
Imports System.Windows.Forms

Namespace UIThemes
    ''' <summary>
    ''' Define the UI colors for the Light Theme (#00361B) mode.
    ''' </summary>
    Friend Class LightTheme
        Inherits BaseTheme

        ''' <summary>
        ''' Force Green accent color for this theme
        ''' </summary>
        Private ReadOnly _accentColor As Color = Color.FromArgb(0, 54, 27)

        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "Light"
            End Get
        End Property


        ''' <summary>
        ''' Each read returns a new renderer, so assigning it to menus more than once creates
        ''' separate objects.
        ''' </summary>
        Public Overrides ReadOnly Property ContextMenuRenderer() As ToolStripProfessionalRenderer
            Get
                Return New CMenuLightRenderer
            End Get
        End Property
        Public Overrides ReadOnly Property FlatImageColor As Color
            Get
                Return Color.FromArgb(84, 84, 84)
            End Get
        End Property
        Public Overrides ReadOnly Property MenuImageColor As Color
            Get
                Return Color.FromArgb(255, 154, 0)
            End Get
        End Property
        Public Overrides ReadOnly Property LabelLargeForeColor As Color
            Get
                ' A change to any colour here affects only the light theme, since DarkTheme
                ' returns its own literals.
                Return Color.FromArgb(221, 221, 221)
            End Get
        End Property
        Public Overrides ReadOnly Property LabelSuccessForeColor As Color
            Get
                Return Color.FromArgb(13, 252, 37)
            End Get
        End Property
        Public Overrides ReadOnly Property LabelWarningForeColor As Color
            Get
                Return Color.FromArgb(255, 154, 0)
            End Get
        End Property
        Public Overrides ReadOnly Property LabelErrorForeColor As Color
            Get
                Return Color.FromArgb(252, 13, 27)
            End Get
        End Property
        Public Overrides ReadOnly Property LabelDisabledForeColor As Color
            Get
                Return Color.FromArgb(100, 100, 100)
            End Get
        End Property
        ' Lines
        Public Overrides ReadOnly Property LineSeparator As Color
            Get
                Return Color.FromArgb(84, 84, 84)
            End Get
        End Property
    End Class
End Namespace
