' Extends the standard picture control with a selected flag and three sets of styling (normal,
' hover and selected), each made of a background colour, a border colour and a border width, plus
' a shared corner radius. Every property setter stores its value in a private field and then calls
' Invalidate, so the control is queued for repainting with the new look, and the properties may be
' set in any order.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' Borrows the standard picture control's toolbox icon for the designer.
''' </summary>
<ToolboxBitmap(GetType(PictureBox))>
<Description("PictureBox control that supports selection")>
Friend Class SelectablePictureBox
    Inherits PictureBox

#Region "Private variables"
    ''' <summary>
    ''' 10 is also the designer default declared on BorderRadius, so a fresh control leaves it out
    ''' of generated code.
    ''' </summary>
    Dim _borderRadius As Integer = 10

    ''' <summary>
    ''' State flags, all starting False; only _selected is exposed, through the Selected property.
    ''' </summary>
    Dim _selected As Boolean = False
    Dim _mouseOn As Boolean = False
    Dim _pressed As Boolean = False

    'Normal colours
    Dim _inactiveBgColor As Color = Color.White
    Dim _inactiveBorderColor As Color = Color.Gainsboro
    Dim _inactiveBorderWidth As Integer = 1

    '... and selected button colors
    Dim _activeBgColor As Color = Color.FromName("GradientInactiveCaption")
    ''' <summary>
    ''' FromName resolves a known system colour name, so this value follows the current Windows
    ''' theme rather than a fixed RGB value.
    ''' </summary>
    Dim _activeBorderColor As Color = Color.FromName("GradientActiveCaption")
    Dim _activeBorderWidth As Integer = 2

    'Mouse on color and width
    Dim _mouseOnBgColor As Color = Color.FromName("GradientInactiveCaption")
    Dim _mouseOnBorderColor As Color = Color.FromName("GradientActiveCaption")
    Dim _mouseOnBorderWidth As Integer = 1
#End Region

    ''' <summary>
    ''' DefaultValue must match the field initialiser above: the designer compares against it to
    ''' decide whether to write the property into generated code and to offer Reset.
    ''' </summary>
    <DefaultValue(10)>
    <Category("Selectable PictureBox")>
    <Description("The border radius of the PictureBox control.")>
    Public Property BorderRadius() As Integer
        Get
            Return _borderRadius
        End Get
        Set
            _borderRadius = Value
            ' Invalidate only marks the control for repainting, so several property changes in a
            ' row are drawn in one later paint.
            Invalidate()
        End Set
    End Property

    <DefaultValue(False)>
    <Category("Selectable PictureBox")>
    <Description("True if the PictureBox control is selected.")>
    Public Property Selected() As Boolean
        Get
            Return _selected
        End Get
        Set
            _selected = Value
            Invalidate()
        End Set
    End Property

#Region "Normal color properties"
    ''' <summary>
    ''' Localizable lets the designer store this colour in the form's resource file per language;
    ''' the string White is turned into a Color by the type's converter.
    ''' </summary>
    <Localizable(True)>
    <DefaultValue(GetType(Color), "White")>
    <Category("Selectable PictureBox")>
    <Description("The background color of the PictureBox control in the normal state.")>
    Public Property NormalBackColor() As Color
        Get
            Return _inactiveBgColor
        End Get
        Set
            _inactiveBgColor = Value
            Invalidate()
        End Set
    End Property

    <Localizable(True)>
    <DefaultValue(GetType(Color), "Gainsboro")>
    <Category("Selectable PictureBox")>
    <Description("The border color of the PictureBox control in the normal state.")>
    Public Property NormalBorderColor() As Color
        Get
            Return _inactiveBorderColor
        End Get
        Set
            _inactiveBorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(1)>
    <Category("Selectable PictureBox")>
    <Description("The border width of the PictureBox control in the normal state.")>
    Public Property NormalBorderWidth() As Integer
        Get
            Return _inactiveBorderWidth
        End Get
        Set
            ' Width is taken as given, with no range check, so zero or negative values are stored
            ' as they are.
            _inactiveBorderWidth = Value
            Invalidate()
        End Set
    End Property
#End Region

#Region "Selected color properties"
    ''' <summary>
    ''' The default string names the same system colour as the _activeBgColor initialiser, so an
    ''' unchanged value is not serialized.
    ''' </summary>
    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientInactiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The background color of the PictureBox control in the selected state.")>
    Public Property SelectedBackColor() As Color
        Get
            Return _activeBgColor
        End Get
        Set
            _activeBgColor = Value
            Invalidate()
        End Set
    End Property

    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientActiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The border color of the PictureBox control in the selected state.")>
    Public Property SelectedBorderColor() As Color
        Get
            Return _activeBorderColor
        End Get
        Set
            _activeBorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(2)>
    <Category("Selectable PictureBox")>
    <Description("The border width of the PictureBox control in the selected state.")>
    Public Property SelectedBorderWidth() As Integer
        Get
            Return _activeBorderWidth
        End Get
        Set
            _activeBorderWidth = Value
            Invalidate()
        End Set
    End Property
#End Region

#Region "Hover color properties"
    ''' <summary>
    ''' Hover defaults equal the selected defaults for both colours; only the border width differs,
    ''' 1 here against 2 when selected.
    ''' </summary>
    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientInactiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The background color of the PictureBox control in the mouse hover state.")>
    Public Property HoverBackColor() As Color
        Get
            Return _mouseOnBgColor
        End Get
        Set
            _mouseOnBgColor = Value
            Invalidate()
        End Set
    End Property

    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientActiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The border color of the PictureBox control in the mouse hover state.")>
    Public Property HoverBorderColor() As Color
        Get
            Return _mouseOnBorderColor
        End Get
        Set
            _mouseOnBorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(1)>
    <Category("Selectable PictureBox")>
    <Description("The border width of the PictureBox control in mouse the hover state.")>
    Public Property HoverBorderWidth() As Integer
        Get
            Return _mouseOnBorderWidth
        End Get
        Set
            _mouseOnBorderWidth = Value
            Invalidate()
        End Set
    End Property
#End Region

End Class
