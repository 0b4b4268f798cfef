' Declares the public settings of a drawn progress bar: a value held between a minimum and a
' maximum, three pairs of gradient colours (normal, warning, error), a gradient angle, border
' options, and a Style that chooses block fill or a marquee paced by a timer. Appearance setters
' store the new value and call Invalidate, so the change shows on the next paint. Value instead
' repaints at once with Refresh and then raises ValueChanged. Maximum and Minimum keep the pair
' ordered by moving the other bound whenever a new bound would cross it, and keep Value between.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms.Design

Namespace Controls
<DefaultProperty("Value")>
<DefaultEvent("ValueChanged")>
<Designer(GetType(FlatProgressBarDesigner))>
<ToolboxBitmap(GetType(ProgressBar))>
Partial Public Class FlatProgressBar
    Inherits Control
    Implements IFlatControl

#Region " Enums "

    ''' <summary>
    ''' Style's DefaultValue is Blocks, which the designer leaves out of generated code.
    ''' </summary>
    Public Enum ProgressBarStyle
        Blocks = 0
        Marquee = 1
    End Enum

    ''' <summary>
    ''' Normal is Status's DefaultValue; Error is bracketed because it is a Visual Basic keyword.
    ''' </summary>
    Public Enum ProgressBarStatus
        Normal = 0
        Warning = 1
        [Error] = 2
    End Enum

#End Region

#Region " Fields "

    Private _UIMode As ControlUIMode
    Private _AccentColor As Color
    Private _Style As ProgressBarStyle
    Private _Status As ProgressBarStatus
    Private _Value As Integer
    Private _Maximum As Integer
    Private _Minimum As Integer
    Private _ColorStart As Color
    Private _ColorEnd As Color
    Private _WarningColorStart As Color
    Private _WarningColorEnd As Color
    Private _ErrorColorStart As Color
    Private _ErrorColorEnd As Color
    Private _ColorAngle As Integer
    Private _DrawBorder As Boolean
    Private _BorderRadius As Integer
    Private _MarqueeX As Integer
    Private _BorderColor As Color
    ''' <summary>
    ''' ReadOnly, so one timer instance lives as long as the control; MarqueeSpeed writes straight
    ''' into its Interval.
    ''' </summary>
    ReadOnly _MarqueeTimer As Timer
    Private _ProgressWidth As Integer
    Private _MarqueeSpeed As Integer
    Private _IsMarqueeRunning As Boolean
    ''' <summary>
    ''' ReadOnly, so the pen reference is fixed once assigned.
    ''' </summary>
    Private ReadOnly _BorderPen As Pen
    Private Const SEGWIDTH As Integer = 10
    Private _ParentTheme As Boolean

#End Region

#Region " Properties "

    ''' <summary>
    ''' Gets or sets the value to display.
    ''' </summary>
    <Category("Behavior")>
    <Description("The progress value to display in the Flat ProgressBar control.")>
    <DefaultValue(0)>
    Public Property Value As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are dropped silently. With Minimum 0 and Maximum 100, setting
            ' 120 leaves Value unchanged, causes no repaint and raises no ValueChanged. Both
            ' bounds are inclusive, so 0 and 100 are accepted.
            If value < _Minimum OrElse value > _Maximum Then Return
            _Value = value
            ' Refresh paints synchronously, so the bar already shows the new value by the time
            ' ValueChanged handlers run. The event is raised even when the new value equals the
            ' old one.
            Refresh()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the maximum progress value to display. 
    ''' </summary>
    <Category("Behavior")>
    <Description("The maximum progress value to display in the Flat ProgressBar control.")>
    <DefaultValue(100)>
    Public Property Maximum As Integer
        Get
            Return _Maximum
        End Get
        Set(ByVal value As Integer)
            ' Select Case tests its cases in order, so a negative value throws before it is ever
            ' compared with Minimum; zero is allowed.
            Select Case value
                Case < 0
                    Throw New ArgumentOutOfRangeException("Maximum", $"'{value}' is not a valid value for 'Maximum'." & vbNewLine & "'Maximum' must be greater than Minimum.")
                ' A Maximum below the current Minimum pulls Minimum to one less, but not below zero.
                ' With Minimum 50, setting Maximum to 30 gives Minimum 29 and Maximum 30. A value
                ' equal to Minimum falls through to Case Else, so the two bounds may be equal.
                Case < _Minimum
                    _Minimum = Math.Max(value - 1, 0)
                    _Maximum = value
                Case Else
                    _Maximum = value
            End Select
            ' A Value above the new Maximum is brought down to it.
            _Value = Math.Min(_Value, _Maximum)
            ' Invalidate only queues a paint, unlike the immediate Refresh in the Value setter.
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the minimum progress value to display. 
    ''' </summary>
    <Category("Behavior")>
    <Description("The minimum progress value to display in the Flat ProgressBar control")>
    <DefaultValue(0)>
    Public Property Minimum As Integer
        Get
            Return _Minimum
        End Get
        Set(ByVal value As Integer)
            Select Case value
                ' As in Maximum, a negative value is rejected first and zero is accepted.
                Case < 0
                    Throw New ArgumentOutOfRangeException("Minimum", $"'{value}' is not a valid value for 'Minimum'." & vbNewLine & "'Minimum' must be less than Maximum.")
                ' A Minimum above the current Maximum pushes Maximum to one more. With Maximum
                ' 100, setting Minimum to 150 gives Maximum 151 and Minimum 150. A value equal to
                ' Maximum takes Case Else.
                Case > _Maximum
                    _Maximum = value + 1
                    _Minimum = value
                Case Else
                    _Minimum = value
            End Select
            ' A Value below the new Minimum is brought up to it.
            _Value = Math.Max(_Value, _Minimum)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the starting color used to draw progress in the Flat ProgressBar control when the progress status is set to Normal.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The starting color used to draw progress in the Flat ProgressBar control when the progress status is set to Normal.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Property ProgressColorStart As Color
        Get
            Return _ColorStart
        End Get
        Set(ByVal value As Color)
            ' Colours are stored exactly as given, including Color.Empty or transparent values. No
            ' check ties a start colour to its end colour.
            _ColorStart = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the final color used to draw progress in the Flat ProgressBar control when the progress status is set to Normal.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The final color used to draw progress in the Flat ProgressBar control when the progress status is set to Normal.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Property ProgressColorEnd As Color
        Get
            Return _ColorEnd
        End Get
        Set(ByVal value As Color)
            _ColorEnd = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the starting color used to draw progress in the Flat ProgressBar control when the progress status is set to Warning.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The starting color used to draw progress in the Flat ProgressBar control when the progress status is set to Warning.")>
    <DefaultValue(GetType(Color), "218, 203, 38")>
    Public Property ProgressWarningColorStart As Color
        Get
            Return _WarningColorStart
        End Get
        Set(ByVal value As Color)
            _WarningColorStart = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the final color used to draw progress in the Flat ProgressBar control when the progress status is set to Warning.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The final color used to draw progress in the Flat ProgressBar control when the progress status is set to Warning.")>
    <DefaultValue(GetType(Color), "218, 203, 38")>
    Public Property ProgressWarningColorEnd As Color
        Get
            Return _WarningColorEnd
        End Get
        Set(ByVal value As Color)
            _WarningColorEnd = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the starting color used to draw progress in the Flat ProgressBar control when the progress status is set to Error.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The starting color used to draw progress in the Flat ProgressBar control when the progress status is set to Error.")>
    <DefaultValue(GetType(Color), "218, 38, 38")>
    Public Property ProgressErrorColorStart As Color
        Get
            Return _ErrorColorStart
        End Get
        Set(ByVal value As Color)
            _ErrorColorStart = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the final color used to draw progress in the Flat ProgressBar control when the progress status is set to Error.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The final color used to draw progress in the Flat ProgressBar control when the progress status is set to Error.")>
    <DefaultValue(GetType(Color), "218, 38, 38")>
    Public Property ProgressErrorColorEnd As Color
        Get
            Return _ErrorColorEnd
        End Get
        Set(ByVal value As Color)
            _ErrorColorEnd = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the angle used to draw the gradient progress color  in the Flat ProgressBar control.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The angle used to draw the gradient progress color in the Flat ProgressBar control.")>
    <DefaultValue(0)>
    Public Property ProgressColorAngle As Integer
        Get
            Return _ColorAngle
        End Get
        Set(ByVal value As Integer)
            ' The angle is stored without normalising, so 450 stays 450 and negative angles are
            ' kept.
            _ColorAngle = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the border color of the Flat ProgressBar control.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat ProgressBar control.")>
    <DefaultValue(GetType(Color), "212, 214, 224")>
    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether to draw a border around the Flat ProgressBar control.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("Whether to draw a border around the Flat ProgressBar control.")>
    <DefaultValue(True)>
    Public Property DrawBorder As Boolean
        Get
            Return _DrawBorder
        End Get
        Set(ByVal value As Boolean)
            _DrawBorder = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the border radius of the Flat ProgressBar control.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border radius of the Flat ProgressBar control.")>
    <DefaultValue(1)>
    Public Property BorderRadius As Integer
        Get
            Return _BorderRadius
        End Get
        Set(ByVal value As Integer)
            ' The radius never holds less than 1: setting 0 or -5 stores 1, while 3 stays 3.
            _BorderRadius = If(value >= 1, value, 1)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the speed of the marquee animation in Milliseconds. 
    ''' </summary>
    <Category("Behavior")>
    <Description("The speed of the marquee animation in Milliseconds.")>
    <DefaultValue(35)>
    Public Property MarqueeSpeed As Integer
        Get
            Return _MarqueeSpeed
        End Get
        Set(ByVal value As Integer)
            ' The field is written first, then the timer's Interval in milliseconds. The Windows
            ' Forms timer rejects an interval below 1 with an exception. No repaint is requested
            ' here.
            _MarqueeSpeed = value
            _MarqueeTimer.Interval = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the progress style to use in the Flat ProgressBar control.
    ''' </summary>
    <Category("Behavior")>
    <Description("The progress style to use in the Flat ProgressBar control.")>
    <DefaultValue(GetType(ProgressBarStyle), "Blocks")>
    Public Property Style As ProgressBarStyle
        Get
            Return _Style
        End Get
        Set(ByVal value As ProgressBarStyle)
            ' This setter does not touch _MarqueeTimer or _IsMarqueeRunning; it only stores the
            ' style and queues a paint.
            _Style = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Flat ProgressBar control status.
    ''' </summary>
    <Category("Behavior")>
    <Description("The Flat ProgressBar control status.")>
    <DefaultValue(GetType(ProgressBarStatus), "Normal")>
    Public Property Status As ProgressBarStatus
        Get
            Return _Status
        End Get
        Set(ByVal value As ProgressBarStatus)
            ' Changing Status leaves Value and the bounds untouched; it only stores the status and
            ' queues a paint.
            _Status = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    '''  Determines whether to draw the control using the current theme. 
    ''' </summary>
    <Category("Appearance")>
    <Description("True to allow the control to inherit the parent control theme.")>
    <DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme
        Get
            Return _ParentTheme
        End Get
        Set(ByVal value As Boolean)
            ' Only the flag is stored. No Invalidate is called, so nothing repaints when it
            ' changes.
            _ParentTheme = value
        End Set
    End Property

#End Region

#Region " Events "

    ''' <summary>
    ''' Same shape as EventHandler; the Value setter always passes EventArgs.Empty.
    ''' </summary>
    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ValueChanged As ValueChangedEventHandler

#End Region

End Class
End Namespace
