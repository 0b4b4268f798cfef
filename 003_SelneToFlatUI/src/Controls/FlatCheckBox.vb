' Declares the properties that a flat check box, derived from the standard CheckBox, shows in the
' designer. It has private fields for per-state colors, hover and click flags, and fixed box
' geometry. Auto-implemented properties expose the box back, box border and check-mark colors for
' the normal, focused, mouse-down and disabled states. The attributes set each property's grid
' category, help text, reset value and resource localization. The class-level attributes bind the
' control to its own designer type and the stock CheckBox toolbox icon.
Imports System.ComponentModel

Namespace Controls

#Region " CheckBox "

<Designer(GetType(FlatCheckBoxDesigner)), ToolboxBitmap(GetType(CheckBox))>
Partial Public Class FlatCheckBox : Inherits CheckBox : Implements IFlatControl

#Region " Variables "

    Private ThemeMode As ControlUIMode
    Private _normalBackColor As Color
    Private _normalBorderColor As Color
    Private _normalCheckMarkColor As Color
    Private _focusBackColor As Color
    Private _focusBorderColor As Color
    Private _focusCheckMarkColor As Color
    Private _mouseDownBackColor As Color
    Private _mouseDownBorderColor As Color
    Private _mouseDownCheckMarkColor As Color
    Private _disabledTextColor As Color
    Private _disabledBackColor As Color
    Private _disabledBorderColor As Color
    Private _disabledCheckMarkColor As Color
    Private _cuesColor As Color
    Private _normalForeColor As Color
    Private _showFocusCues As Boolean
    Private _inheritTheme As Boolean
    ''' <summary>
    ''' The pen and the three box measurements are ReadOnly, so they are fixed once construction
    ''' ends and cannot follow later changes to the control's font or size.
    ''' </summary>
    ReadOnly pen As Pen
    ReadOnly boxSize As Integer
    ReadOnly boxOuterLeft As Integer
    ReadOnly boxOuterTop As Integer
    ''' <summary>
    ''' BoxPadding is a compile-time 0, so any offset built from it equals the value without it
    ''' until the constant is changed and the project is rebuilt.
    ''' </summary>
    Private Const BoxPadding As Integer = 0
    Private Const TextSpacing As Integer = 3
    ''' <summary>
    ''' One As clause covers both names here, so mouseLbtnHover and mouseLbtnClicked are both
    ''' Private Boolean fields.
    ''' </summary>
    Dim mouseLbtnHover, mouseLbtnClicked As Boolean
#End Region

#Region " Properties "

    ''' <summary>
    ''' The default here is True, while FlatButton.DrawFocusCues defaults to False. The attribute
    ''' does not assign the value, so the check box has to start with True for the designer to leave
    ''' this property out of generated code.
    ''' </summary>
    <Category("Appearance")>
    <Description("Whether to draw focus cues around the Flat CheckBox control text when the control has focus.")>
    <DefaultValue(True)>
    Public Property DrawFocusCues As Boolean

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The Flat CheckBox control forecolor when the control is disabled.")>
    <DefaultValue(GetType(Color), "179, 179, 179")>
    Public Property DisabledForeColor As Color

    ''' <summary>
    ''' The Box and CheckMark properties form a grid of part by state, and several defaults are
    ''' shared. For example, the normal, focus and disabled box backgrounds are all 251, 251, 251,
    ''' so by default a state looks different only where its own values differ.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box backcolor in the normal state.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property BoxNormalBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box backcolor when the Flat CheckBox control has focus.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property BoxFocusBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box backcolor when the Flat CheckBox control is clicked.")>
    <DefaultValue(GetType(Color), "0, 149, 249")>
    Public Property BoxMouseDownBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box backcolor when the Flat CheckBox control is disabled.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property BoxDisabledBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box border color in the normal state.")>
    <DefaultValue(GetType(Color), "166, 166, 166")>
    Public Property BoxNormalBorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box border color when the Flat CheckBox control has focus.")>
    <DefaultValue(GetType(Color), "0, 149, 249")>
    Public Property BoxFocusBorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box border color when the Flat CheckBox control is clicked.")>
    <DefaultValue(GetType(Color), "0, 149, 249")>
    Public Property BoxMouseDownBorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The box border color when the Flat CheckBox control is disabled.")>
    <DefaultValue(GetType(Color), "179, 179, 179")>
    Public Property BoxDisabledBorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check-mark color in the normal state.")>
    <DefaultValue(GetType(Color), "30, 30, 30")>
    Public Property CheckMarkNormalColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check-mark color when the Flat CheckBox control has focus.")>
    <DefaultValue(GetType(Color), "30, 30, 30")>
    Public Property CheckMarkFocusColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check-mark color when the Flat CheckBox control is clicked.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property CheckMarkMouseDownColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check-mark color when the Flat CheckBox control is disabled.")>
    <DefaultValue(GetType(Color), "179, 179, 179")>
    Public Property CheckMarkDisabledColor As Color

    ''' <summary>
    ''' Gray is a named color, so ColorConverter resolves it as the known color of that name rather
    ''' than parsing an R, G, B triple.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The Flat CheckBox control focus cues color.")>
    <DefaultValue(GetType(Color), "Gray")>
    Public Property FocusCuesColor As Color

    ''' <summary>
    ''' ParentTheme defaults to True here, as on FlatButton, and it fills the
    ''' IFlatControl.ParentTheme member.
    ''' </summary>
    <Category("Appearance")>
    <Description("True to allow the control to inherit the parent control theme.")>
    <DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

End Class   'Flat UI CheckBox

#End Region


End Namespace
