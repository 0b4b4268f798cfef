' Supplies the dark colour set by overriding every BaseTheme member with fixed values: a theme
' name, a dark context-menu renderer, and RGB colours for images, labels and separator lines. Each
' getter builds its value on every read and nothing is cached, so every read returns equal
' colours.
Imports System.Drawing
Imports System.Windows.Forms

Namespace UIThemes
    ''' <summary>
    ''' Define the UI colors for the Dark Theme (#2ECC71) mode.
    ''' </summary>
    Friend Class DarkTheme
        Inherits BaseTheme

        ''' <summary>
        ''' Force Green accent color for this theme
        ''' </summary>
        Private ReadOnly _accentColor As Color = Color.FromArgb(46, 204, 113)

        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "Dark"
            End Get
        End Property


        ''' <summary>
        ''' A new renderer object is created on each read, so code that assigns this to several
        ''' menus gives each menu its own instance.
        ''' </summary>
        Public Overrides ReadOnly Property ContextMenuRenderer() As ToolStripProfessionalRenderer
            Get
                Return New CMenuDarkRenderer
            End Get
        End Property
        Public Overrides ReadOnly Property FlatImageColor As Color
            Get
                ' Same grey as LineSeparator, so flat images and separator lines match unless one
                ' of the two values is changed alone.
                Return Color.FromArgb(84, 84, 84)
            End Get
        End Property
        Public Overrides ReadOnly Property MenuImageColor As Color
            Get
                ' Shares its orange with LabelWarningForeColor; editing only one of them makes
                ' menu images and warning text differ.
                Return Color.FromArgb(255, 154, 0)
            End Get
        End Property
        ' Text
        Public Overrides ReadOnly Property LabelLargeForeColor As Color
            Get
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
