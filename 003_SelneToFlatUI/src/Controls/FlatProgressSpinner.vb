' Declares a progress control that is drawn either as blocks or as a spinner, and whose colour
' follows a three-level status: normal, warning or error. Its designer-facing surface is a set of
' auto-implemented properties for value, colours, width, speed, style, status and border, plus a
' ValueChanged event that the designer opens by default. Private fields hold a timer, a pen, a
' current angle, a percentage and a fixed start angle that drawing state is built from.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Design
Imports System.Security.Permissions

Namespace Controls

    <Designer(GetType(FlatProgressSpinnerDesigner))>
    <ToolboxBitmap(GetType(ProgressBar))>
    <DefaultEvent("ValueChanged")>
    <DefaultProperty("Value")>
    Partial Public Class FlatProgressSpinner
        Inherits Control
        Implements IFlatControl

#Region " Variables "

        Private _uimode As ControlUIMode
        Private spincolor As Color
        Private spstyle As SpinnerStyle
        Private spinStatus As SpinnerStatus
        Private val As Integer
        Private spinwarncolor As Color
        Private spinerrcolor As Color
        Private brdcolor As Color
        Private drawbrd As Boolean
        Private brdradius As Integer
        Private _accentcolor As Color
        ''' <summary>
        ''' ReadOnly fixes the timer and the pen references after construction. Their own settings,
        ''' such as the timer's interval or enabled state, can still change.
        ''' </summary>
        Private ReadOnly spinTimer As Timer
        Private angle As Int32
        Private percentage As Single
        Private ReadOnly spinPen As Pen
        ''' <summary>
        ''' GDI+ measures angles in degrees clockwise from the positive x-axis, so 270 points
        ''' straight up, to twelve o'clock.
        ''' </summary>
        Private Const StartAngle As Int32 = 270
        Private inheritTheme As Boolean

#End Region

#Region " Enumerations "

        Public Enum SpinnerStatus As Integer
            Normal = 0
            Warning = 1
            ''' <summary>
            ''' Error is a Visual Basic keyword, so the brackets are needed to use it as a member
            ''' name. Referring to it still needs the brackets or qualification, as in
            ''' SpinnerStatus.Error.
            ''' </summary>
            [Error] = 2
        End Enum

        ''' <summary>
        ''' The style and status enums number their members from 0; the DefaultValue of Style and
        ''' Status names Blocks and Normal.
        ''' </summary>
        Public Enum SpinnerStyle As Integer
            Blocks = 0
            Spinner = 1
        End Enum

#End Region

#Region " Properties "

        ''' <summary>
        ''' Value is auto-implemented. An Integer default of 0 matches the property type, so the
        ''' designer omits Value from generated code while it stays 0.
        ''' </summary>
        <Category("Behavior")>
        <Description("The progress value in percentage to display in the Flat ProgressSpinner control.")>
        <DefaultValue(0)>
        Public Property Value As Integer

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The color used to draw the spinner when the Flat ProgressSpinner status is set to Normal.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        Public Property SpinnerColor As Color

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The color used to draw the spinner when the Flat ProgressSpinner status is set to Warning.")>
        <DefaultValue(GetType(Color), "218, 203, 38")>
        Public Property SpinnerWarningColor As Color

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The color used to draw the spinner when the Flat ProgressSpinner status is set to Error.")>
        <DefaultValue(GetType(Color), "218, 38, 38")>
        Public Property SpinnerErrorColor As Color

        <Category("Appearance")>
        <Description("The progress spinner width.")>
        <DefaultValue(3)>
        Public Property SpinnerWidth As Integer

        ''' <summary>
        ''' Spinning and SpinnerSpeed are auto-implemented, so setting either only stores the value.
        ''' They are independent of the spinTimer field as far as these declarations go.
        ''' </summary>
        <Category("Behavior")>
        <Description("True to start the spinner, False to stop the control from spinning.")>
        <DefaultValue(False)>
        Public Property Spinning As Boolean

        <Category("Behavior")>
        <Description("The speed of the spinner in Milliseconds.")>
        <DefaultValue(15)>
        Public Property SpinnerSpeed As Integer

        <Category("Behavior")>
        <Description("The progress style to use in the Flat ProgressSpinner control.")>
        <DefaultValue(GetType(SpinnerStyle), "Blocks")>
        Public Property Style As SpinnerStyle

        ''' <summary>
        ''' The enum's type converter turns the default's name into SpinnerStatus.Normal. Warning and
        ''' Error are the non-default cases that get serialized.
        ''' </summary>
        <Category("Behavior")>
        <Description("The Flat ProgressSpinner control status.")>
        <DefaultValue(GetType(SpinnerStatus), "Normal")>
        Public Property Status As SpinnerStatus

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The border color of the Flat ProgressSpinner control.")>
        <DefaultValue(GetType(Color), "212, 214, 224")>
        Public Property BorderColor As Color

        ''' <summary>
        ''' DrawBorder defaults to False, so BorderColor and BorderRadius are only serialized when
        ''' set away from their own defaults, regardless of this flag.
        ''' </summary>
        <Category("Appearance")>
        <Description("Whether to draw a border around the Flat ProgressSpinner control.")>
        <DefaultValue(False)>
        Public Property DrawBorder As Boolean

        <Category("Appearance")>
        <Description("The border radius of the Flat ProgressSpinner control.")>
        <DefaultValue(1)>
        Public Property BorderRadius As Integer

        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

#Region " Events "

        ''' <summary>
        ''' Declaring the event with its own parameter list makes Visual Basic create a matching
        ''' ValueChangedEventHandler delegate type. DefaultEvent on the class names this event, so
        ''' double-clicking the control in the designer wires a handler for it.
        ''' </summary>
        Public Event ValueChanged(sender As Object, e As EventArgs)

#End Region

    End Class
End Namespace
