' Declares a TabControl subclass with the state for flat drawing: border and separator colours,
' per-state tab colours for normal, selected, hovered and disabled tabs, text and image placement,
' mouse tracking and two FlatScrollBar fields. Each public property carries designer attributes
' that set its Properties window category, description and default. The Windows Forms designer
' writes a property into the form's generated code only when its value differs from that default.
' Implementing IFlatControl lets code that holds the control through that interface read and set
' ParentTheme.
Imports System.ComponentModel

Namespace Controls
<ToolboxBitmap(GetType(System.Windows.Forms.TabControl))>
Partial Public Class FlatTabControl
    Inherits TabControl
    Implements IFlatControl

#Region "Variables"

    Private m_UIMode As ControlUIMode
    Private m_AccentColor As Color
    Private m_DrawBorder As Boolean
    Private m_BorderColor As Color
    Private m_TabsSeparatorColor As Color
    Private m_TabForeColor As Color
    Private m_DisabledTabForeColor As Color
    Private m_TabBackColor As Color
    Private m_SelectedTabForeColor As Color
    Private m_SelectedTabBackColor As Color
    Private m_SelectedTabBorderColor As Color
    Private m_DisabledSelectedTabBorderColor As Color
    Private m_HoveredTabForeColor As Color
    Private m_TextAlign As ContentAlignment
    Private m_ImageMargin As Integer
    Private m_ImageAtRight As Boolean
    Private m_IsMouseOver As Boolean
    Private m_MousePosition As Point
    Private m_ScrollBar1 As FlatScrollBar
    Private m_ScrollBar2 As FlatScrollBar
    ''' <summary>
    ''' ReadOnly fixes the Pen reference once construction ends. The Pen object itself stays
    ''' mutable, so its colour or width can change, but the field cannot point to a new Pen.
    ''' </summary>
    Private ReadOnly m_BorderPen As Pen
    Private m_HoveredTabBackColor As Color
    Private m_HoveredTabBorderColor As Color
    Private m_ParentTheme As Boolean

#End Region

#Region "Properties"
    <Category("Appearance"),
    Description("True to draw a border around the Flat TabControl control."),
    DefaultValue(True)>
    Public Property DrawBorder As Boolean

    ''' <summary>
    ''' Localizable(True) makes the designer store this value in the form's resource file when the
    ''' form's Localizable property is on, so each culture can carry its own colour. The Color type
    ''' converter parses the default string as red, green, blue.
    ''' </summary>
    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "204, 206, 219"),
    Description("The Flat TabControl control border color.")>
    Public Property BorderColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "204, 206, 219"),
    Description("The tabs separator color.")>
    Public Property TabsSeparatorColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "30, 30, 30"),
    Description("The tab item forecolor in the normal state.")>
    Public Property TabForeColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "166, 166, 166"),
    Description("The tab item forecolor when the Flat TabControl is disabled.")>
    Public Property DisabledTabForeColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "251, 251, 251"),
    Description("The tab item background color in the normal state.")>
    Public Property TabBackColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "30, 30, 30"),
    Description("The tab item forecolor when the tab is selected.")>
    Public Property SelectedTabForeColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "251, 251, 251"),
    Description("The tab item background color when the tab is selected.")>
    Public Property SelectedTabBackColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "0, 122, 204"),
    Description("The tab item border color when the tab is selected.")>
    Public Property SelectedTabBorderColor As Color

    ''' <summary>
    ''' This pairs with SelectedTabBorderColor. Per its description it applies instead when the
    ''' whole control is disabled, so the two defaults differ: grey 166, 166, 166 against 0, 122,
    ''' 204.
    ''' </summary>
    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "166, 166, 166"),
    Description("The tab item border color when the tab is selected and the Flat TabControl is disabled.")>
    Public Property DisabledSelectedTabBorderColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "0, 122, 204"),
    Description("The tab item forecolor when the mouse enters the tab.")>
    Public Property HoveredTabForeColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "251, 251, 251"),
    Description("The tab item background color when the mouse enters the tab.")>
    Public Property HoveredTabBackColor As Color

    <Localizable(True),
    Category("Appearance"),
    DefaultValue(GetType(Color), "251, 251, 251"),
    Description("The tab item border color when the mouse enters the tab.")>
    Public Property HoveredTabBorderColor As Color

    ''' <summary>
    ''' The default is ContentAlignment.MiddleCenter, so the designer omits this property from
    ''' generated code while the text stays centred both ways.
    ''' </summary>
    <Localizable(True),
    Category("Behavior"),
    Description("The tab text alignment."),
    DefaultValue(GetType(ContentAlignment), "MiddleCenter")>
    Public Property TextAlign As ContentAlignment

    <Localizable(True),
    Category("Behavior"),
    Description("Indicates whether to draw the image at the right of the tab area."),
    DefaultValue(False)>
    Public Property ImageAtRight As Boolean

    ''' <summary>
    ''' DefaultValue(10) is an Integer, matching the property type, so Reset in the Properties
    ''' window returns the spacing to 10.
    ''' </summary>
    <Category("Appearance"),
    Description("Specifies the spacing between the tab image and text."),
    DefaultValue(10)>
    Public Property ImageMargin As Integer

    ''' <summary>
    ''' This implements IFlatControl.ParentTheme, so calls made through the interface reach this
    ''' same property. Its default of True means a newly placed control starts with the flag on.
    ''' </summary>
    <Category("Appearance"),
    Description("True to allow the control to inherit the parent control theme."),
    DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

End Class
End Namespace
