' Declares the members every colour theme must supply, all abstract and read-only, so a caller
' holding a BaseTheme can read the name, menu renderer and colours without knowing which theme is
' active.
Imports System.Drawing
Imports System.Windows.Forms

Namespace UIThemes
    ''' <summary>
    ''' Default Themes : Light and Dark
    ''' </summary>
    Friend MustInherit Class BaseTheme

#Region "General UI"


        ' Forms
        Public MustOverride ReadOnly Property ThemeName() As String

        ''' <summary>
        ''' Typed as ToolStripProfessionalRenderer, so each theme's renderer must derive from that
        ''' class.
        ''' </summary>
        Public MustOverride ReadOnly Property ContextMenuRenderer() As ToolStripProfessionalRenderer


        ' Items
        Public MustOverride ReadOnly Property FlatImageColor() As Color
        Public MustOverride ReadOnly Property MenuImageColor() As Color

        ' Text
        Public MustOverride ReadOnly Property LabelLargeForeColor() As Color
        ''' <summary>
        ''' These four state colours let labels show success, warning, error or disabled text in the
        ''' active theme.
        ''' </summary>
        Public MustOverride ReadOnly Property LabelSuccessForeColor() As Color
        Public MustOverride ReadOnly Property LabelWarningForeColor() As Color
        Public MustOverride ReadOnly Property LabelErrorForeColor() As Color
        Public MustOverride ReadOnly Property LabelDisabledForeColor() As Color


        ' Lines
        Public MustOverride ReadOnly Property LineSeparator() As Color
#End Region

    End Class
End Namespace
