' Extends the standard NumericUpDown with a flat look built from two border colours, one for the
' normal state and one for when the control has focus, and four colours for the up and down
' buttons covering normal, active, disabled and highlighted states. Each colour property is a
' getter and setter over its own private field, and assigning one does nothing beyond storing the
' value. A nested NativeWindow subclass keeps the host control together with a pen and a brush,
' all fixed once it is constructed.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Security.Permissions

Namespace Controls

    <ToolboxBitmap(GetType(NumericUpDown))>
    Partial Public Class FlatNumericUpDown
        Inherits NumericUpDown
        Implements IFlatControl

#Region " Variables "

        Private _uimode As ControlUIMode
        ''' <summary>
        ''' Border pair: brdcolor is read and written only through BorderColor, and brdactivecolor
        ''' only through BorderActiveColor, the focused variant.
        ''' </summary>
        Private brdcolor, brdactivecolor As Color
        ''' <summary>
        ''' Each field backs exactly one property below: btncolor backs ButtonColor, btnactivecolor
        ''' ButtonActiveColor, btndisabledcolor ButtonDisabledColor and btnhighlightcolor
        ''' ButtonHighlightColor.
        ''' </summary>
        Private btncolor, btnactivecolor, btndisabledcolor, btnhighlightcolor As Color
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

#Region " Properties "

        ''' <summary>
        ''' The designer writes BorderColor into the form's code only when it differs from this
        ''' DefaultValue, which ColorConverter parses as red 204, green 206, blue 219. The attribute
        ''' never assigns brdcolor itself, so the field's starting value must match it for the
        ''' designer's default to be honest.
        ''' </summary>
        <Category("Appearance")>
        <Localizable(True)>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        <Description("The border color of the Flat NumericUpDown control in the normal state.")>
        Public Property BorderColor As Color
            Get
                Return brdcolor
            End Get
            Set(value As Color)
                ' The setter only stores the value. It raises no event and requests no repaint of
                ' its own.
                brdcolor = value
            End Set
        End Property

        <Category("Appearance")>
        <Localizable(True)>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        <Description("The border color of the Flat NumericUpDown control when the control has focus.")>
        Public Property BorderActiveColor As Color
            Get
                Return brdactivecolor
            End Get
            Set(value As Color)
                brdactivecolor = value
            End Set
        End Property

        ''' <summary>
        ''' Localizable(True) makes the designer keep this value in the form's resource file for
        ''' each culture when the form's Localizable setting is on, instead of writing it into code.
        ''' </summary>
        <Category("Appearance")>
        <Localizable(True)>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        <Description("The color of the Up and Down buttons.")>
        Public Property ButtonColor As Color
            Get
                Return btncolor
            End Get
            Set(value As Color)
                btncolor = value
            End Set
        End Property

        ''' <summary>
        ''' White is a named colour, which ColorConverter resolves by name rather than from a red,
        ''' green, blue triple.
        ''' </summary>
        <Category("Appearance")>
        <Localizable(True)>
        <DefaultValue(GetType(Color), "White")>
        <Description("The color of the Up and Down buttons when the button is clicked or mouse hovers.")>
        Public Property ButtonActiveColor As Color
            Get
                Return btnactivecolor
            End Get
            Set(value As Color)
                btnactivecolor = value
            End Set
        End Property

        <Category("Appearance")>
        <Localizable(True)>
        <DefaultValue(GetType(Color), "128, 128, 128")>
        <Description("The color of the Up and Down buttons when the control is disabled.")>
        Public Property ButtonDisabledColor As Color
            Get
                Return btndisabledcolor
            End Get
            Set(value As Color)
                btndisabledcolor = value
            End Set
        End Property

        <Category("Appearance")>
        <Localizable(True)>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        <Description("The background color of the Up and Down buttons when the button is clicked or mouse hovers.")>
        Public Property ButtonHighlightColor As Color
            Get
                Return btnhighlightcolor
            End Get
            Set(value As Color)
                btnhighlightcolor = value
            End Set
        End Property

#End Region

#Region " Flat NumericUpDown Classes "

        ''' <summary>
        ''' Represents a native window attached to the hosted control.
        ''' </summary>
        Private Class BorderWindow
            Inherits NativeWindow

#Region " Variables "

            ''' <summary>
            ''' The hosted control.
            ''' </summary>
            Private ReadOnly Host As Control

            ''' <summary>
            ''' The pen used for drawing.
            ''' </summary>
            Private ReadOnly borderPen As Pen
            ''' <summary>
            ''' ReadOnly only fixes which brush this field refers to after construction. The brush's
            ''' Color can still be changed through the same reference.
            ''' </summary>
            Private ReadOnly buttonBrush As SolidBrush

#End Region

        End Class

#End Region

    End Class
End Namespace
