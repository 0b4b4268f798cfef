' Declares the designer-visible appearance settings of a vertical tab control derived from the
' Windows Forms TabControl. Each colour or flag is kept in a private field that its property reads
' and writes. Every setter except ParentTheme stores the value and then asks for a repaint, so the
' next paint pass draws with it. The Category, Description, DefaultValue and Localizable
' attributes only guide the Properties window and designer serialization; they never assign the
' fields. ParentTheme is the one setter with further behaviour: turning it on while the control
' sits on a flat form or control copies that parent's UIMode into this control's UIMode.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports SelneTo.FlatUI.Controls
Imports System.Windows.Forms.VisualStyles

Namespace Controls

#Region "Flat Vertical TabControl"
    <ToolboxBitmap(GetType(TabControl))>
    Partial Public Class FlatVerticalTabControl
        Inherits TabControl
        Implements IFlatControl

#Region " Variables "

        Private uiModeValue As ControlUIMode
        Private accentColorValue As Color

        ''' <summary>
        ''' Each field ending in Value backs the property of the matching name: the getter returns
        ''' it and the setter replaces it, with no range or validity check.
        ''' </summary>
        Private drawBorderValue As Boolean
        Private borderColorValue As Color
        Private tabsSeparatorColorValue As Color
        Private tabForeColorValue As Color
        Private disabledTabForeColorValue As Color
        Private tabBackColorValue As Color
        Private selectedTabForeColorValue As Color
        Private selectedTabBackColorValue As Color
        Private selectedTabBorderColorValue As Color
        Private disabledSelectedTabBorderColorValue As Color
        Private hoveredTabForeColorValue As Color
        Private isHovering As Boolean
        Private hoverLocation As Point
        Private verticalScrollBar As FlatScrollBar
        Private horizontalScrollBar As FlatScrollBar
        ''' <summary>
        ''' ReadOnly only fixes the reference, which can be assigned just in a declaration
        ''' initializer or a constructor; a GDI+ Pen holds an unmanaged handle until it is disposed.
        ''' </summary>
        Private ReadOnly borderPen As Pen
        Private hoveredTabBackColorValue As Color
        Private hoveredTabBorderColorValue As Color
        Private parentThemeValue As Boolean
#End Region

#Region "Properties"
        ''' <summary>
        ''' True to draw a border around the Flat Vertical TabControl control.
        ''' </summary>
        <Category("Appearance")>
        <Description("True to draw a border around the Flat Vertical TabControl control.")>
        <DefaultValue(True)>
        Public Property DrawBorder As Boolean
            Get
                Return drawBorderValue
            End Get
            Set
                ' The new value is not compared with the old one, so assigning the current value
                ' again still causes a repaint.
                drawBorderValue = Value
                ' Invalidate with no arguments marks the whole control as needing a repaint and
                ' returns at once; Windows merges pending invalid areas, so several property sets
                ' in a row lead to a single paint pass.
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The Flat Vertical TabControl control border color.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The Flat Vertical TabControl control border color.")>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        Public Property BorderColor As Color
            Get
                ' Localizable(True) lets the designer store this colour per culture in the form's
                ' resource file when the form is localized, instead of only in the generated
                ' initialization code.
                Return borderColorValue
            End Get
            Set
                borderColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tabs separator color.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tabs separator color.")>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        Public Property TabsSeparatorColor As Color
            Get
                Return tabsSeparatorColorValue
            End Get
            Set
                tabsSeparatorColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item forecolor in the normal state.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item forecolor in the normal state.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        Public Property TabForeColor As Color
            Get
                Return tabForeColorValue
            End Get
            Set
                tabForeColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item forecolor when the Flat VerticalTabControl is disabled.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item forecolor when the Flat VerticalTabControl is disabled.")>
        <DefaultValue(GetType(Color), "166, 166, 166")>
        Public Property DisabledTabForeColor As Color
            Get
                Return disabledTabForeColorValue
            End Get
            Set
                disabledTabForeColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item background color in the normal state.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item background color in the normal state.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        Public Property TabBackColor As Color
            Get
                Return tabBackColorValue
            End Get
            Set
                tabBackColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item forecolor when the tab is selected.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item forecolor when the tab is selected.")>
        <DefaultValue(GetType(Color), "White")>
        Public Property SelectedTabForeColor As Color
            Get
                ' The DefaultValue string "White" converts to the named Color.White, and Color
                ' equality also compares the name, so Color.FromArgb(255, 255, 255) draws the same
                ' but does not count as the default and the designer still writes it out.
                Return selectedTabForeColorValue
            End Get
            Set
                selectedTabForeColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item background color when the tab is selected.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item background color when the tab is selected.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        Public Property SelectedTabBackColor As Color
            Get
                Return selectedTabBackColorValue
            End Get
            Set
                selectedTabBackColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item border color when the tab is selected.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item border color when the tab is selected.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        Public Property SelectedTabBorderColor As Color
            Get
                ' This property shares its default, 0, 122, 204, with SelectedTabBackColor, but
                ' the two are separate fields, so changing one leaves the other unchanged.
                Return selectedTabBorderColorValue
            End Get
            Set
                selectedTabBorderColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item border color when the tab is selected and the Flat VerticalTabControl is disabled.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item border color when the tab is selected and the Flat VerticalTabControl is disabled.")>
        <DefaultValue(GetType(Color), "166, 166, 166")>
        Public Property DisabledSelectedTabBorderColor As Color
            Get
                Return disabledSelectedTabBorderColorValue
            End Get
            Set
                disabledSelectedTabBorderColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item forecolor when the mouse enters the tab.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item forecolor when the mouse enters the tab.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        Public Property HoveredTabForeColor As Color
            Get
                Return hoveredTabForeColorValue
            End Get
            Set
                hoveredTabForeColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item background color when the mouse enters the tab.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item background color when the mouse enters the tab.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        Public Property HoveredTabBackColor As Color
            Get
                Return hoveredTabBackColorValue
            End Get
            Set
                hoveredTabBackColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The tab item border color when the mouse enters the tab.
        ''' </summary>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The tab item border color when the mouse enters the tab.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        Public Property HoveredTabBorderColor As Color
            Get
                ' Its default, 251, 251, 251, matches the defaults of TabBackColor and
                ' HoveredTabBackColor, yet each is stored on its own and must be changed on its
                ' own.
                Return hoveredTabBorderColorValue
            End Get
            Set
                hoveredTabBorderColorValue = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Implements IFlatControl.ParentTheme, so code that holds the control as IFlatControl
        ''' reads and writes this same field.
        ''' </summary>
        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme
            Get
                Return parentThemeValue
            End Get
            Set
                ' The flag is stored before the parent is checked, so the getter returns the new
                ' value even when no theme gets copied.
                parentThemeValue = Value
                ' The theme is copied only at the moment of assignment: setting True while Parent
                ' is Nothing, for example before the control is added to a form, or while Parent
                ' is not an IFlatControl copies nothing, and setting False keeps the current UIMode.
                ' AndAlso stops at the first false test, and the TypeOf check guarantees that
                ' DirectCast succeeds.
                If parentThemeValue AndAlso Parent IsNot Nothing AndAlso
               TypeOf Parent Is IFlatControl Then UIMode = DirectCast(Parent, IFlatControl).UIMode
            End Set
        End Property
#End Region
    End Class
#End Region
End Namespace
