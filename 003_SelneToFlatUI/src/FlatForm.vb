' Declares the state and designer-facing settings of a borderless form: private fields, two
' effect-completion events, the enums that name resize edges, open and close effects and corner
' placement, and the properties listed under the FlatForm category in the Properties window.
' UIMode and AccentColor come from IFlatControl and only store and return their fields. Most other
' settings are auto-implemented properties whose attributes guide the designer rather than set
' values. Shared fields hold one value for every FlatForm in the application domain. The hit-test
' codes and the grip, border, snap and fade constants are fixed for all instances.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports SelneTo.FlatUI.Controls
Imports System.Runtime.InteropServices

Partial Public Class FlatForm
    Inherits System.Windows.Forms.Form
    Implements IFlatControl

#Region "Fields"

    ''' <summary>
    ''' Backing field for UIMode. The setter writes it without validation or repaint, so nothing
    ''' redraws just because it changes.
    ''' </summary>
    Private _uiMode As ControlUIMode
    Private _accentColor As Color
    Private _displayCounter As Integer
    ''' <summary>
    ''' Unassigned Integer fields start at 0, so the tick count begins at zero for each new
    ''' instance.
    ''' </summary>
    Private _fadeTick As Integer
    Private _resizing As Boolean
    ''' <summary>
    ''' DialogResult.None is 0, so an unassigned pending result reads None.
    ''' </summary>
    Private _pendingDialogResult As DialogResult

    ''' <summary>
    ''' Shared fields exist once per application domain, not once per form, so a change made
    ''' through one FlatForm is seen by every other FlatForm.
    ''' </summary>
    Private Shared _instanceCount As Integer
    Private Shared _blendContext As BlendContext
    ''' <summary>
    ''' IntPtr.Zero is the default, so an unset handle compares equal to IntPtr.Zero.
    ''' </summary>
    Private Shared _hookHandle As IntPtr
    ''' <summary>
    ''' A GCHandle is a value type; its IsAllocated property stays False until GCHandle.Alloc
    ''' has been called and assigned here.
    ''' </summary>
    Private Shared _callbackHandle As GCHandle

    ''' <summary>
    ''' These values equal the Win32 WM_NCHITTEST results. 2 is the caption, 10 to 12 and 15 are
    ''' the left, right, top and bottom edges, and 13, 14, 16 and 17 are the four corners.
    ''' </summary>
    Private Const HTCAPTION As Integer = 2

    Private Const HTBOTTOM As Integer = 15

    Private Const HTBOTTOMLEFT As Integer = 16
    Private Const HTBOTTOMRIGHT As Integer = 17

    Private Const HTLEFT As Integer = 10

    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    Private Const HTTOPLEFT As Integer = 13

    Private Const HTTOPRIGHT As Integer = 14

    ''' <summary>
    ''' Sizes in pixels. A 6-pixel grip is three times the 2-pixel BorderSize.
    ''' </summary>
    Private Const ResizeGripSize As Integer = 6

    Private Const BorderSize As Integer = 2

    Private Const SnapDistance As Integer = 20

    ''' <summary>
    ''' Form.Opacity ranges from 0 to 1, so steps of 0.2 cover that range in five increments.
    ''' </summary>
    Private Const FadeStep As Double = 0.2

#End Region

#Region "Events"

    ''' <summary>
    ''' Declaring an event with a parameter list makes VB generate a nested delegate type,
    ''' OpenEffectCompletedEventHandler, that handlers must match.
    ''' </summary>
    Public Event OpenEffectCompleted(sender As Object, e As EventArgs)

    Public Event CloseEffectCompleted(sender As Object, e As EventArgs)

#End Region

#Region "Enumerations"


    ''' <summary>
    ''' Members 1 to 8 run clockwise from Left round the corners and edges, and 0 is kept for
    ''' None.
    ''' </summary>
    Protected Enum ResizeDirection As Integer
        None = 0
        Left = 1
        TopLeft = 2
        Top = 3
        TopRight = 4
        Right = 5
        BottomRight = 6
        Bottom = 7
        BottomLeft = 8
    End Enum

    ''' <summary>
    ''' None is 0, so a FormEffect field left unassigned holds None, while the designer default
    ''' on the effect properties below is Fade (2).
    ''' </summary>
    Public Enum FormEffect As Integer
        Fade = 2
        Slide = 1
        None = 0
    End Enum

    ''' <summary>
    ''' There is no member with value 0, so an unassigned FormLocation holds 0, and
    ''' Enum.IsDefined returns False for it. Default is 5.
    ''' </summary>
    Public Enum FormLocation As Integer
        TopLeft = 1
        TopReight = 2
        BottomLeft = 3
        BottomRight = 4
        [Default] = 5
    End Enum

#End Region

#Region "Properties"

    ''' <summary>
    ''' Implements the interface member directly, so code holding an IFlatControl reference
    ''' reads and writes the same field as code holding a FlatForm.
    ''' </summary>
    Public Property UIMode As ControlUIMode Implements IFlatControl.UIMode
        Get
            Return Me._uiMode
        End Get
        Set(value As ControlUIMode)
            Me._uiMode = value
        End Set
    End Property

    Public Property AccentColor As Color Implements IFlatControl.AccentColor
        Get
            Return Me._accentColor
        End Get
        Set(value As Color)
            Me._accentColor = value
        End Set
    End Property

    ''' <summary>
    ''' Overloads with the same signature hides Form.IsMdiContainer. Calls through a FlatForm
    ''' reference reach this auto-property, while calls through a Form reference still reach the
    ''' base property.
    ''' </summary>
    Public Overloads Property IsMdiContainer As Boolean

    ''' <summary>
    ''' DefaultValue does not assign anything. The designer only uses it to skip serializing a
    ''' matching value and as the target of Reset.
    ''' </summary>
    <Category("FlatForm")>
    <Description("True to display the system Aero shadow under the Form (The Form border color will use the system accent color instead of the BorderColor property.")>
    <DefaultValue(False)>
    Public Property DropAeroShadow As Boolean

    <Category("FlatForm")>
    <Description("True to explicitly focus and activate the Form when the Form is shown to the user.")>
    <DefaultValue(False)>
    Public Property ForceFocus As Boolean

    <Category("FlatForm")>
    <Description("True to draw a border around the Form.")>
    <DefaultValue(True)>
    Public Property DrawBorder As Boolean

    <Category("FlatForm")>
    <Description("True to show the Form without stealing focus.")>
    <DefaultValue(False)>
    Public Property NoFocusSteal As Boolean

    <Category("FlatForm")>
    <Description("True to make the Form use the Form.Opacity property.")>
    <DefaultValue(True)>
    Public Property Opaque As Boolean

    ''' <summary>
    ''' The default is written as the Integer 1, while the property type is Double.
    ''' </summary>
    <Category("FlatForm")>
    <Description("Alternative property to determine the Form opacity.")>
    <DefaultValue(1)>
    Public Property FormOpacity As Double

    <Category("FlatForm")>
    <Description("Form display time.")>
    <DefaultValue(5000)>
    Public Property DisplayTime As Integer

    <Category("FlatForm")>
    <Description("Form animation speed.")>
    <DefaultValue(10)>
    Public Property AnimationSpeed As Integer

    <Category("FlatForm")>
    <Description("True to automatically close the Form after a period of time.")>
    <DefaultValue(False)>
    Public Property AutoClose As Boolean

    <Category("FlatForm")>
    <Description("True to close the Form when the Escape key is pressed.")>
    <DefaultValue(False)>
    Public Property CloseOnEscKey As Boolean

    <Category("FlatForm")>
    <Description("True to show the Form control box.")>
    <DefaultValue(True)>
    Public Property ControlBoxVisible As Boolean

    <Category("FlatForm")>
    <Description("True to show the Menu button.")>
    <DefaultValue(False)>
    Public Property MenuButtonVisible As Boolean

    <Category("FlatForm")>
    <Description("True to show the Close button.")>
    <DefaultValue(True)>
    Public Property CloseButtonVisible As Boolean

    <Category("FlatForm")>
    <Description("True to show the Minimize button.")>
    <DefaultValue(True)>
    Public Property MinimizeButtonVisible As Boolean

    <Category("FlatForm")>
    <Description("True to show the Maximize button.")>
    <DefaultValue(True)>
    Public Property MaximizeButtonVisible As Boolean


    <Category("FlatForm")>
    <Description("True to enable the Menu button.")>
    <DefaultValue(True)>
    Public Property MenuButtonEnabled As Boolean

    <Category("FlatForm")>
    <Description("True to enable the Close button.")>
    <DefaultValue(True)>
    Public Property CloseButtonEnabled As Boolean

    <Category("FlatForm")>
    <Description("True to enable the Minimize button.")>
    <DefaultValue(True)>
    Public Property MinimizeButtonEnabled As Boolean

    <Category("FlatForm")>
    <Description("True to enable the Maximize button.")>
    <DefaultValue(True)>
    Public Property MaximizeButtonEnabled As Boolean

    ''' <summary>
    ''' The designer default here is Fade.
    ''' </summary>
    <Category("FlatForm")>
    <Description("Form opening effect.")>
    <DefaultValue(GetType(FlatForm.FormEffect), "Fade")>
    Public Property OpenEffect As FormEffect

    <Category("FlatForm")>
    <Description("Form closing effect")>
    <DefaultValue(GetType(FlatForm.FormEffect), "Fade")>
    Public Property CloseEffect As FormEffect

    ''' <summary>
    ''' The designer default is FormLocation.Default.
    ''' </summary>
    <Category("FlatForm")>
    <Description("Form startup location.")>
    <DefaultValue(GetType(FlatForm.FormLocation), "Default")>
    Public Property StartupLocation As FormLocation

    ''' <summary>
    ''' ColorConverter parses the "R, G, B" string into an opaque Color.
    ''' </summary>
    <Category("FlatForm")>
    <Description("Form border background color.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property BorderBackColor As Color

    <Category("FlatForm")>
    <Description("Form border forecolor when the Form has focus.")>
    <DefaultValue(GetType(Color), "30, 30, 30")>
    Public Property BorderForeColor As Color

    <Category("FlatForm")>
    <Description("Form border forecolor when the Form loses focus.")>
    <DefaultValue(GetType(Color), "140, 140, 140")>
    Public Property BorderForeColorInactive As Color

    <Category("FlatForm")>
    <Description("The text alignment of the Form title.")>
    <DefaultValue(GetType(ContentAlignment), "MiddleLeft")>
    Public Property TitleAlignment As ContentAlignment

    <Category("FlatForm")>
    <Description("Form border color when the Form has focus.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Property BorderColor As Color

    <Category("FlatForm")>
    <Description("Form border color when the Form loses focus.")>
    <DefaultValue(GetType(Color), "217, 217, 217")>
    Public Property BorderColorInactive As Color

    ''' <summary>
    ''' Localizable(True) makes the designer store this text in the form's resource file for
    ''' each culture when the form is localizable.
    ''' </summary>
    <Description("The Close button tool tip.")>
    <Category("FlatForm")>
    <Localizable(True)>
    Public Property CloseButtonToolTip As String

    <Description("The Menu button tool tip.")>
    <Category("FlatForm")>
    <Localizable(True)>
    Public Property MenuButtonToolTip As String

    <Description("The Minimize button tool tip.")>
    <Category("FlatForm")>
    <Localizable(True)>
    Public Property MinimizeButtonToolTip As String

    <Description("The Maximize button tool tip.")>
    <Category("FlatForm")>
    <Localizable(True)>
    Public Property MaximizeButtonToolTip As String

    <Description("The Maximize button tool tip when the Form is maximized.")>
    <Category("FlatForm")>
    <Localizable(True)>
    Public Property ButtonRestoreToolTip As String

    <Category("FlatForm")>
    <Description("The Form body backcolor.")>
    <DefaultValue(GetType(Color), "251, 251, 251")>
    Public Property BodyBackColor As Color

    <Category("FlatForm")>
    <Description("True to make the Form always on top.")>
    <DefaultValue(False)>
    Public Property AlwaysOnTop As Boolean

    <Category("FlatForm")>
    <Description("True to make the Form movable.")>
    <DefaultValue(True)>
    Public Property Movable As Boolean

    <Category("FlatForm")>
    <Description("True to make the Form resizable.")>
    <DefaultValue(True)>
    Public Property Resizable As Boolean

    <Category("FlatForm")>
    <Description("True to hide the Form instead of closing it.")>
    <DefaultValue(False)>
    Public Property Persistent As Boolean

    <Category("FlatForm")>
    <Description("True to hide the Form layout when resizing so that to improve the Form resize performance.")>
    <DefaultValue(False)>
    Public Property HideLayoutOnResize As Boolean

    <Category("Appearance")>
    <Description("True to allow the control to inherit the parent control theme.")>
    <DefaultValue(False)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

    ''' <summary>
    ''' A ReadOnly auto-property can only be assigned in a constructor or through its backing
    ''' field within this class.
    ''' </summary>
    Protected ReadOnly Property FormReady As Boolean

    Protected Property ResizeDir As ResizeDirection

#End Region

#Region "Fields"

    ''' <summary>
    ''' A second group of per-instance flags and colours. Boolean fields start False, Double
    ''' fields start 0 and Color fields start Color.Empty until assigned.
    ''' </summary>
    Private _isClosing As Boolean
    Private _isOpening As Boolean
    Private _isShown As Boolean
    Private _isMaximized As Boolean
    Private _currentOpacity As Double
    Private _isResizing As Boolean
    Private _isMoving As Boolean
    Private _activeBorderColor As Color
    Private _inactiveBorderColor As Color
    Private _isActive As Boolean
    Private _handleCreated As Boolean
    Private _closeRequested As Boolean
    Private _layoutSuspended As Boolean
    Private _closeEffectDone As Boolean
#End Region

End Class
