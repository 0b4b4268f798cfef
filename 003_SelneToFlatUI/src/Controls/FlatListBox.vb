' Extends the standard ListBox with flat colours for the border, disabled text and selected items.
' A selected item uses one back, fore and border colour set while the list has focus and a second
' set when it does not. Each colour property is a getter and setter over one private field, and
' assigning it does nothing beyond storing the value. Theme fields sit beside the ParentTheme
' property that IFlatControl requires, along with a FlatScrollBar field and an item-height
' constant of 8.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Security.Permissions

Namespace Controls

    <ToolboxBitmap(GetType(ListBox))>
    Partial Public Class FlatListBox
        Inherits ListBox
        Implements IFlatControl

#Region " Variables "

        Private _uimode As ControlUIMode
        Private sbsize As FlatScrollBar
        ''' <summary>
        ''' Const, so every use reads the same 8. No property or theme setting can change it at run
        ''' time.
        ''' </summary>
        Private Const _itemHeight As Int32 = 8
        ''' <summary>
        ''' jej_itemfocolor, jej_itembdrcolor and jej_itembackcolor back the focused selection's
        ''' fore, border and back colours. The three jej_itemnonfoc fields back the same three roles
        ''' while the list lacks focus.
        ''' </summary>
        Private jej_itemfocolor, jej_itembdrcolor, jej_itemnonfocbackcolor, jej_itemnonfocforecolor, jej_itemnonfocbdrcolor, jej_itembackcolor As Color
        ''' <summary>
        ''' jej_bdrcolor backs BorderColor, and jej_dsbldclr backs DisabledForeColor.
        ''' </summary>
        Private jej_bdrcolor, jej_dsbldclr As Color
        Private _accentcolor As Color
        Private inheritTheme As Boolean

#End Region

#Region " Properties "

        ''' <summary>
        ''' Gets or sets a value indicating whether the control inherits the parent control theme.
        ''' </summary>
        ''' <value><c>true</c> if the control inherits the parent control theme; otherwise, <c>false</c>.</value>
        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

#Region " Custom Properties "

        ''' <summary>
        ''' Gray is a named colour that ColorConverter resolves by name. Localizable(True) sends a
        ''' changed value to the form's resources when the form is localized.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The forecolor of the Flat ListBox control when disabled.")>
        <DefaultValue(GetType(Color), "Gray")>
        Public Property DisabledForeColor As Color
            Get
                Return jej_dsbldclr
            End Get
            Set(value As Color)
                ' The setter only stores the value. It raises no event and requests no redraw
                ' itself.
                jej_dsbldclr = value
            End Set
        End Property

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The border color of the Flat ListBox control.")>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        Public Property BorderColor As Color
            Get
                Return jej_bdrcolor
            End Get
            Set(value As Color)
                jej_bdrcolor = value
            End Set
        End Property

        ''' <summary>
        ''' The designer parses the default as red 223, green 242, blue 255, and omits the property
        ''' from generated code while the value matches.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The background color of the selected items in Flat ListBox control.")>
        <DefaultValue(GetType(Color), "223, 242, 255")>
        Public Property SelectedItemBackColor As Color
            Get
                Return jej_itembackcolor
            End Get
            Set(value As Color)
                jej_itembackcolor = value
            End Set
        End Property

        ''' <summary>
        ''' Both selected fore colours default to Black. With all defaults, focused and unfocused
        ''' selections therefore differ only in back colour (223, 242, 255 against 246, 246, 246)
        ''' and border colour (132, 206, 255 against 218, 218, 218).
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The forecolor of the selected items in Flat ListBox control.")>
        <DefaultValue(GetType(Color), "Black")>
        Public Property SelectedItemForeColor As Color
            Get
                Return jej_itemfocolor
            End Get
            Set(value As Color)
                jej_itemfocolor = value
            End Set
        End Property

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The border color of the selected items in Flat ListBox control.")>
        <DefaultValue(GetType(Color), "132, 206, 255")>
        Public Property SelectedItemBorderColor As Color
            Get
                Return jej_itembdrcolor
            End Get
            Set(value As Color)
                jej_itembdrcolor = value
            End Set
        End Property

        ''' <summary>
        ''' The NonFocused trio mirrors the three SelectedItem properties one for one. Changing a
        ''' focused colour does not change its unfocused counterpart.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The background color of the selected items in Flat ListBox when the control has no focus.")>
        <DefaultValue(GetType(Color), "246, 246, 246")>
        Public Property NonFocusedSelectedItemBackColor As Color
            Get
                Return jej_itemnonfocbackcolor
            End Get
            Set(value As Color)
                jej_itemnonfocbackcolor = value
            End Set
        End Property

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The forecolor of the selected items in Flat ListBox when control has no focus.")>
        <DefaultValue(GetType(Color), "Black")>
        Public Property NonFocusedSelectedItemForeColor As Color
            Get
                Return jej_itemnonfocforecolor
            End Get
            Set(value As Color)
                jej_itemnonfocforecolor = value
            End Set
        End Property

        ''' <summary>
        ''' The default parses as red 218, green 218, blue 218, a grey, since all three channels are
        ''' equal.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The border color of the selected items in Flat ListBox when the control has no focus.")>
        <DefaultValue(GetType(Color), "218, 218, 218")>
        Public Property NonFocusedSelectedItemBorderColor As Color
            Get
                Return jej_itemnonfocbdrcolor
            End Get
            Set(value As Color)
                jej_itemnonfocbdrcolor = value
            End Set
        End Property

#End Region

    End Class
End Namespace
