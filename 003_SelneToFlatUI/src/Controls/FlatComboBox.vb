' Declares the properties that a flat drop-down list, derived from the standard ComboBox, shows in
' the designer. It holds private fields for border, selected-item and drop-down button colors, a
' hover flag, drawing objects and a timer. Auto-implemented properties expose those colors in the
' Appearance category of the property grid. Unlike the button and check box, the class names no
' custom designer and sets only the stock ComboBox toolbox icon.
Imports System.ComponentModel

Namespace Controls

#Region " ComboBox "

<ToolboxBitmap(GetType(ComboBox))>
Partial Public Class FlatComboBox : Inherits ComboBox : Implements IFlatControl

#Region " Variables "

    Private ThemeMode As ControlUIMode
    Private _frameColor As Color
    ''' <summary>
    ''' buttonWidth, pen, brush and timer are ReadOnly, so each is set during construction and kept
    ''' for the control's lifetime; Pen and SolidBrush wrap GDI+ handles and implement IDisposable.
    ''' </summary>
    ReadOnly buttonWidth As Integer
    Private _frameActiveColor As Color
    Private _itemSelectedBackColor As Color
    Private _itemSelectedForeColor As Color
    Private _itemSelectedBorderColor As Color
    Private _buttonBackColor As Color
    Private _buttonForeColor As Color
    Private _buttonDisabledForeColor As Color
    Private _buttonActiveForeColor As Color
    ReadOnly pen As Pen
    ReadOnly brush As SolidBrush
    ReadOnly timer As Timer
    Private _hoverColor As Color
    Private _isMouseHover As Boolean
#End Region

#Region " Properties "

    ''' <summary>
    ''' ComboBox has no border color of its own, so BorderColor and BorderActiveColor are new
    ''' properties rather than shadows. Their default strings are parsed by ColorConverter as R, G,
    ''' B.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat ComboBox control.")>
    <DefaultValue(GetType(Color), "204, 206, 219")>
    Public Property BorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat ComboBox control when the control has focus.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Property BorderActiveColor As Color

    ''' <summary>
    ''' The three selected-item colors apply together to one highlighted entry: by default a 223,
    ''' 242, 255 fill, Black text and a 132, 206, 255 border.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The background color of the selected items in the Flat ComboBox control.")>
    <DefaultValue(GetType(Color), "223, 242, 255")>
    Public Property SelectedItemBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the selected items in the Flat ComboBox control.")>
    <DefaultValue(GetType(Color), "Black")>
    Public Property SelectedItemForeColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the selected items in the Flat ComboBox control.")>
    <DefaultValue(GetType(Color), "132, 206, 255")>
    Public Property SelectedItemBorderColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The background color of the drop down button of the Flat ComboBox control.")>
    <DefaultValue(GetType(Color), "White")>
    Public Property DropDownButtonBackColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the drop down button of the Flat ComboBox control.")>
    <DefaultValue(GetType(Color), "30, 30, 30")>
    Public Property DropDownButtonForeColor As Color

    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the drop down button of the Flat ComboBox control when the control is disabled.")>
    <DefaultValue(GetType(Color), "128, 128, 128")>
    Public Property DropDownButtonDisabledForeColor As Color

    ''' <summary>
    ''' The active fore color covers two conditions, focus or mouse hover, through this one
    ''' property.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the drop down button of the Flat ComboBox control when the control has focus or mouse hovered.")>
    <DefaultValue(GetType(Color), "White")>
    Public Property DropDownButtonActiveForeColor As Color

    ''' <summary>
    ''' As on the other flat controls, ParentTheme fills IFlatControl.ParentTheme, so shared code
    ''' can set it on a FlatComboBox without casting to the class.
    ''' </summary>
    <Category("Appearance")>
    <Description("True to allow the control to inherit the parent control theme.")>
    <DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

End Class   'Flat UI ComboBox

#End Region

End Namespace
