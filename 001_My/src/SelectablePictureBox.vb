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
    Dim _normalBackColor As Color = Color.White
    Dim _normalBorderColor As Color = Color.Gainsboro
    Dim _normalBorderWidth As Integer = 1

    '... and selected button colors
    Dim _selectedBackColor As Color = Color.FromName("GradientInactiveCaption")
    ''' <summary>
    ''' FromName resolves a known system colour name, so this value follows the current Windows
    ''' theme rather than a fixed RGB value.
    ''' </summary>
    Dim _selectedBorderColor As Color = Color.FromName("GradientActiveCaption")
    Dim _selectedBorderWidth As Integer = 2

    'Mouse on color and width
    Dim _hoverBackColor As Color = Color.FromName("GradientInactiveCaption")
    Dim _hoverBorderColor As Color = Color.FromName("GradientActiveCaption")
    Dim _hoverBorderWidth As Integer = 1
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
            Return _normalBackColor
        End Get
        Set
            _normalBackColor = Value
            Invalidate()
        End Set
    End Property

    <Localizable(True)>
    <DefaultValue(GetType(Color), "Gainsboro")>
    <Category("Selectable PictureBox")>
    <Description("The border color of the PictureBox control in the normal state.")>
    Public Property NormalBorderColor() As Color
        Get
            Return _normalBorderColor
        End Get
        Set
            _normalBorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(1)>
    <Category("Selectable PictureBox")>
    <Description("The border width of the PictureBox control in the normal state.")>
    Public Property NormalBorderWidth() As Integer
        Get
            Return _normalBorderWidth
        End Get
        Set
            ' Width is taken as given, with no range check, so zero or negative values are stored
            ' as they are.
            _normalBorderWidth = Value
            Invalidate()
        End Set
    End Property
#End Region

#Region "Selected color properties"
    ''' <summary>
    ''' The default string names the same system colour as the _selectedBackColor initialiser, so
    ''' an unchanged value is not serialized.
    ''' </summary>
    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientInactiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The background color of the PictureBox control in the selected state.")>
    Public Property SelectedBackColor() As Color
        Get
            Return _selectedBackColor
        End Get
        Set
            _selectedBackColor = Value
            Invalidate()
        End Set
    End Property

    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientActiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The border color of the PictureBox control in the selected state.")>
    Public Property SelectedBorderColor() As Color
        Get
            Return _selectedBorderColor
        End Get
        Set
            _selectedBorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(2)>
    <Category("Selectable PictureBox")>
    <Description("The border width of the PictureBox control in the selected state.")>
    Public Property SelectedBorderWidth() As Integer
        Get
            Return _selectedBorderWidth
        End Get
        Set
            _selectedBorderWidth = Value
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
            Return _hoverBackColor
        End Get
        Set
            _hoverBackColor = Value
            Invalidate()
        End Set
    End Property

    <Localizable(True)>
    <DefaultValue(GetType(Color), "GradientActiveCaption")>
    <Category("Selectable PictureBox")>
    <Description("The border color of the PictureBox control in the mouse hover state.")>
    Public Property HoverBorderColor() As Color
        Get
            Return _hoverBorderColor
        End Get
        Set
            _hoverBorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(1)>
    <Category("Selectable PictureBox")>
    <Description("The border width of the PictureBox control in mouse the hover state.")>
    Public Property HoverBorderWidth() As Integer
        Get
            Return _hoverBorderWidth
        End Get
        Set
            _hoverBorderWidth = Value
            Invalidate()
        End Set
    End Property
#End Region

End Class
