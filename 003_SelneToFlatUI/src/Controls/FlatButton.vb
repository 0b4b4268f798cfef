' Declares the properties that a flat button, derived from the standard Button, shows in the
' designer. It holds private fields for per-state colors, images, border sizes and mouse flags,
' plus auto-implemented properties grouped for the property grid. The properties cover the normal,
' hover, pressed, disabled, focused and checked looks. The attributes on each property set how
' Visual Studio lists, resets, localizes and serializes it. The class-level attributes bind the
' button to its own designer type and reuse the stock Button toolbox icon.
Imports System.ComponentModel

Namespace Controls

#Region " Button "

<Designer(GetType(FlatButtonDesigner)), ToolboxBitmap(GetType(Button))>
Partial Public Class FlatButton : Inherits Button : Implements IFlatControl

#Region " Variables "

    Private ThemeMode As ControlUIMode
    Private _backColor As Color
    Private _frameWidth As Integer
    Private _cornerRadius As Integer
    Private _isMouseHover As Boolean
    Private _frameColor As Color
    Private _frameFocusedColor As Color
    Private _normalImage As Image
    Private _disabledImage As Image
    Private _hoverImage As Image
    Private _pressedImage As Image
    Private _hoverForeColor As Color
    Private _hoverBackColor As Color
    Private _hoverBorderColor As Color
    Private _pressedForeColor As Color
    Private _pressedBackColor As Color
    Private _pressedBorderColor As Color
    Private _disabledImgColor As Color
    Private _isMouseDown As Boolean
    Private _inheritTheme As Boolean
    Private _normalCheckedBackColor As Color
    Private _normalCheckedBorderColor As Color
    Private _clickBackColor As Color
    Private _clickBorderColor As Color
    Private _isChecked As Boolean
    Private _itemDisplayStyle As ToolStripItemDisplayStyle
    ''' <summary>
    ''' ReadOnly means pen and brush can be assigned only in a field initializer or constructor, so
    ''' each FlatButton keeps the same Pen and SolidBrush for its whole lifetime; both wrap GDI+
    ''' handles and implement IDisposable.
    ''' </summary>
    ReadOnly pen As Pen
    ReadOnly brush As SolidBrush
    ''' <summary>
    ''' Both paddings are compile-time constants shared by every FlatButton, so they cannot be
    ''' changed per instance or from the designer; changing one means rebuilding.
    ''' </summary>
    Private Const ImagePadding As Integer = 6
    Private Const TextPadding As Integer = 6
    Private _showFocusCues As Boolean
    Private _cuesColor As Color
    Private _disabledTextColor As Color
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private lines above.
    ''' </summary>
    Dim mouseLbtnClicked As Boolean

#End Region

#Region " Properties "

    ''' <summary>
    ''' DefaultValue does not assign the property; it only tells the designer what Reset restores
    ''' and when to leave the value out of generated code. The real starting value has to equal it,
    ''' or the designer writes the property out on every form.
    ''' </summary>
    <Category("Appearance")>
    <Description("Indicates whether the FlatButton is pressed or not.")>
    <DefaultValue(False)>
    Public Property Checked As Boolean

    <Category("Behavior")>
    <Description("Indicates whether the FlatButton should toggle its selected state when clicked.")>
    <DefaultValue(False)>
    Public Property CheckOnClick As Boolean

    ''' <summary>
    ''' The member name goes through the enum's type converter to give the default.
    ''' </summary>
    <Category("Appearance")>
    <Description("Specifies whether the image and text are rendered.")>
    <DefaultValue(GetType(ToolStripItemDisplayStyle), "ImageAndText")>
    Public Property DisplayStyle As ToolStripItemDisplayStyle

    <Category("Appearance")>
    <Description("True to draw focus cues when the Flat Button control has focus.")>
    <DefaultValue(False)>
    Public Property DrawFocusCues As Boolean

    ''' <summary>
    ''' With Localizable(True), the designer stores this value in the form's resource file when the
    ''' form's Localizable setting is on, so each culture can carry its own color.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The focus cues color to draw when the Flat Button control has focus.")>
    <DefaultValue(GetType(Color), "166, 166, 166")>
    Public Property FocusCuesColor As Color

    ''' <summary>
    ''' The color defaults are parsed by ColorConverter: three comma-separated numbers such as 251,
    ''' 251, 251 give an opaque RGB color, and a name such as White is looked up as a known color.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The background color of the Flat Button control.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property BackgroundColor As Color

    ''' <summary>
    ''' Button already has an Image property; declaring one here without Overrides shadows it. Code
    ''' that holds the control as a Button reaches Button.Image, and only code typed as FlatButton
    ''' reaches this one.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The image displayed on the Flat Button control in the normal state.")>
    Public Property Image As Image

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The image displayed on the Flat Button control in the disabled state.")>
    Public Property ImageDisabled As Image

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The image displayed on the Flat Button control when the mouse enters the control.")>
    Public Property ImageMouseOver As Image

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The image displayed on the Flat Button control when the mouse is clicked.")>
    Public Property ImageMouseDown As Image

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the Flat Button control in the disabled state.")>
    <DefaultValue(GetType(Color), "204, 206, 219")>
    Public Property DisabledForeColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The backcolor of the Flat Button control in the disabled state.")>
    <DefaultValue(GetType(Color), "238, 238, 242")>
    Public Property DisabledBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The color of the image displayed on the Flat Button control in the disabled state.")>
    <DefaultValue(GetType(Color), "204, 206, 219")>
    Public Property DisabledImageColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border width of the Flat Button control.")>
    <DefaultValue(1)>
    Public Property BorderWidth As Integer

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border radius of the Flat Button control.")>
    <DefaultValue(1)>
    Public Property BorderRadius As Integer

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat Button control in the normal state.")>
    <DefaultValue(GetType(Color), "172, 172, 172")>
    Public Property BorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat Button control when the control has focus.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Property FocusedBorderColor As Color

    ''' <summary>
    ''' The MouseHover and MouseDown color properties are Overridable, so a class derived from
    ''' FlatButton can replace their getters and setters.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the Flat Button control when the mouse enters the control.")>
    <DefaultValue(GetType(Color), "46, 46, 46")>
    Public Overridable Property MouseHoverForeColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The backcolor of the Flat Button control when the mouse enters the control.")>
    <DefaultValue(GetType(Color), "242, 242, 242")>
    Public Overridable Property MouseHoverBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat Button control when the mouse enters the control.")>
    <DefaultValue(GetType(Color), "172, 172, 172")>
    Public Overridable Property MouseHoverBorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the Flat Button control when the mouse is clicked.")>
    <DefaultValue(GetType(Color), "White")>
    Public Overridable Property MouseDownForeColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The backcolor of the Flat Button control when the mouse is clicked.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Overridable Property MouseDownBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat Button control when the mouse is clicked.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Overridable Property MouseDownBorderColor As Color

    ''' <summary>
    ''' Implements IFlatControl.ParentTheme lets code that holds any of the flat controls only as
    ''' IFlatControl read or set this flag without knowing the concrete type.
    ''' </summary>
    <Category("Appearance")>
    <Description("True to allow the control to inherit the parent control theme.")>
    <DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

End Class   'Flat UI Button

#End Region

End Namespace
