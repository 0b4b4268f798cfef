' Extends the Windows Forms ToolTip component with flat-look settings: a border colour, a second
' background colour, an icon size, and separate fonts, colour and alignment for the title and
' body. ToolTip is a component rather than a control, so these values live on the one component
' and cover the tips it shows. FlatToolTipDesigner supplies its design-time behaviour.
Imports System.ComponentModel

Namespace Controls
<Designer(GetType(FlatToolTipDesigner)),
 ToolboxBitmap(GetType(System.Windows.Forms.ToolTip))>
Partial Public Class FlatToolTip
    Inherits ToolTip
    Implements IFlatControl

#Region "Variables"

    Private m_UIMode As ControlUIMode
    Private m_AccentColor As Color

    ''' <summary>
    ''' Private constants, fixed at compile time and visible only inside this class. The larger gap
    ''' is 2 more than the smaller.
    ''' </summary>
    Private Const SmallSpacing As Integer = 4
    Private Const LargeSpacing As Integer = 6

    Private m_BorderColor As Color
    Private m_BackColor2 As Color
    Private m_ToolTipIconSize As Size
    Private m_ToolTipTitleFont As Font
    Private m_ToolTipTitleForeColor As Color
    Private m_ToolTipTextFont As Font
    Private m_ToolTipTextAlign As ContentAlignment
    Private m_ParentTheme As Boolean

#End Region

#Region "Properties"

#Region "Semi Standard Properties"

    <Category("Appearance"),
     Description("The border color of the Flat ToolTip control."),
     DefaultValue(GetType(Color), "204, 206, 219")>
    Public Property BorderColor As Color

    <Category("Misc"),
     Description("The end background color of the Flat ToolTip control."),
     DefaultValue(GetType(Color), "242, 242, 242")>
    Public Property BackColor2 As Color

    <Category("Misc"),
     Description("The ToolTip icon size."),
     DefaultValue(GetType(Size), "16, 16")>
    Public Property ToolTipIconSize As Size

    ''' <summary>
    ''' Font defaults are written in FontConverter form: name, size in points, then style. The
    ''' designer compares the current font with the parsed value to decide whether to serialize it.
    ''' </summary>
    <Category("Misc"),
     Description("The ToolTip title font."),
     DefaultValue(GetType(Font), "Segoe UI Semibold, 10pt, style=Regular")>
    Public Property ToolTipTitleFont As Font

    <Category("Misc"),
     Description("The ToolTip title forecolor."),
     DefaultValue(GetType(Color), "0, 82, 136")>
    Public Property ToolTipTitleForeColor As Color

    <Category("Misc"),
     Description("The ToolTip text font."),
     DefaultValue(GetType(Font), "Segoe UI, 9pt, style=Regular")>
    Public Property ToolTipTextFont As Font

    ''' <summary>
    ''' The default is ContentAlignment.MiddleLeft.
    ''' </summary>
    <Category("Misc"),
     Description("The ToolTip text alignment."),
     DefaultValue(GetType(ContentAlignment), "MiddleLeft")>
    Public Property ToolTipTextAlign As ContentAlignment

    <Category("Appearance"),
    Description("True to allow the Flat ToolTip to inherit the parent control theme."),
    DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

#End Region

End Class
End Namespace
