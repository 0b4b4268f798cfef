' Declares part of FlatToggleSwitch, a Control drawn as an on/off switch that implements
' IFlatControl and holds a single Boolean state, Toggled, with separate text for its on and off
' states. Appearance is kept in per-state color fields for the switch, its back and its border
' across the normal, hover, toggled and disabled states, plus forecolors and a focus-cue color.
' Each sits behind a setter that stores the value and calls Invalidate only when it changes.
' Toggled is the exception: its setter always stores, invalidates, raises ToggledChanged if the
' state changed and then runs OnToggledOn or OnToggledOff, in that order. DefaultProperty and
' DefaultEvent make Toggled and ToggledChanged the member the designer selects and the event it
' wires by default, and the ReadOnly pen, brush and switch-geometry fields can only be assigned
' during construction.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports SelneTo.FlatUI.Controls

Namespace Controls

    ''' <summary>
    ''' Represents a windows Flat ToggleSwitch.
    ''' </summary>
    <Designer(GetType(FlatToggleSwitchDesigner))>
    <ToolboxBitmap(GetType(CheckBox))>
    <DefaultProperty("Toggled")>
    <DefaultEvent("ToggledChanged")>
    Partial Public Class FlatToggleSwitch : Inherits Control : Implements IFlatControl

#Region " Variables and Properties "

        ''' <summary>
        ''' Occurs whenever the value of the Toggled property has changed.
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        Public Event ToggledChanged(ByVal sender As Object, ByVal e As EventArgs)

#Region " Public Variables "

        ''' <summary>
        ''' Get or sets the control UI mode.
        ''' </summary>
        Private uiModeValue As ControlUIMode

#End Region

#Region " Private Variables "

        ''' <summary>
        ''' The switch color when the Flat ToggleSwitch control is not toggled.
        ''' </summary>
        Private switchColorValue As Color

        ''' <summary>
        ''' The Flat ToggleSwitch forecolor when the mouse enters the control.
        ''' </summary>
        Private hoverForeColorValue As Color

        ''' <summary>
        ''' The switch color when the mouse enters the Flat ToggleSwitch control.
        ''' </summary>
        Private hoverSwitchColorValue As Color

        ''' <summary>
        ''' The Flat ToggleSwitch forecolor when the control is toggled.
        ''' </summary>
        Private toggledForeColorValue As Color

        ''' <summary>
        ''' The switch color when the Flat ToggleSwitch control is toggled.
        ''' </summary>
        Private toggledSwitchColorValue As Color

        ''' <summary>
        ''' The Flat ToggleSwitch forecolor when the control is disabled.
        ''' </summary>
        Private disabledForeColorValue As Color

        ''' <summary>
        ''' The switch color when the Flat ToggleSwitch control is disabled.
        ''' </summary>
        Private disabledSwitchColorValue As Color

        ''' <summary>
        ''' The switch backcolor when the Flat ToggleSwitch is not toggled.
        ''' </summary>
        Private switchBackColorValue As Color

        ''' <summary>
        ''' The switch backcolor when the mouse enters the Flat ToggleSwitch control.
        ''' </summary>
        Private hoverSwitchBackColorValue As Color

        ''' <summary>
        ''' The switch backcolor when the Flat ToggleSwitch control is toggled.
        ''' </summary>
        Private toggledSwitchBackColorValue As Color

        ''' <summary>
        ''' The switch backcolor when the Flat ToggleSwitch control is disabled.
        ''' </summary>
        Private disabledSwitchBackColorValue As Color

        ''' <summary>
        ''' The switch border color when the Flat ToggleSwitch control is not toggled.
        ''' </summary>
        Private switchBorderColorValue As Color

        ''' <summary>
        ''' The switch border color when the mouse enters the Flat ToggleSwitch control.
        ''' </summary>
        Private hoverSwitchBorderColorValue As Color

        ''' <summary>
        ''' The switch border color when the Flat ToggleSwitch control is toggled.
        ''' </summary>
        Private toggledSwitchBorderColorValue As Color

        ''' <summary>
        ''' The field is Private, so only code inside FlatToggleSwitch can assign it. If nothing
        ''' does, it keeps Color.Empty.
        ''' </summary>
        Private alternateSwitchBorderColorValue As Color

        ''' <summary>
        ''' The switch border color when the Flat ToggleSwitch control is disabled.
        ''' </summary>
        Private disabledSwitchBorderColorValue As Color

        ''' <summary>
        ''' The focus cues color of the Flat ToggleSwitch control.
        ''' </summary>
        Private focusCuesColorValue As Color

        ''' <summary>
        ''' This is a private color with no DefaultValue attribute, so the designer has no reset
        ''' value for it.
        ''' </summary>
        Private accentColorValue As Color

        ''' <summary>
        ''' This is a private color that only code inside the class can assign. Unassigned, it is
        ''' Color.Empty.
        ''' </summary>
        Private themeColorValue As Color

        ''' <summary>
        ''' Determine whether the toggle switch control is toggled or not.
        ''' </summary>
        Private toggledValue As Boolean

        ''' <summary>
        ''' Specifies the Flat ToggleSwitch text when the control is toggled.
        ''' </summary>
        Private toggledOnTextValue As String

        ''' <summary>
        ''' Specifies the Flat ToggleSwitch text when the control is not toggled.
        ''' </summary>
        Private toggledOffTextValue As String

        ''' <summary>
        ''' The text alignment in the Flat ToggleSwitch control.
        ''' </summary>
        Private textAlignValue As ContentAlignment

        ''' <summary>
        ''' This is a private flag that callers outside the class cannot set. A Boolean field starts
        ''' as False until it is assigned.
        ''' </summary>
        Private isMouseOver As Boolean

        ''' <summary>
        ''' Enable the automatic handling of text that extends beyond the Flat ToggleSwitch control.
        ''' </summary>
        Private autoEllipsisValue As Boolean

        ''' <summary>
        ''' Gets or sets a value indicating whether the first character that is preceded by an ampersand (&) is used as the mnemonic key of the control.
        ''' </summary>
        Private useMnemonicValue As Boolean

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        Private parentThemeValue As Boolean

        ''' <summary>
        ''' True to draw focus cues when the Flat ToggleSwitch control receives focus.
        ''' </summary>
        Private drawFocusCuesValue As Boolean

#End Region

#Region " Public Properties "

        ''' <summary>
        ''' The switch color when the Flat ToggleSwitch control is not toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch color when the Flat ToggleSwitch control is not toggled.")>
        <DefaultValue(GetType(Color), "172, 172, 172")>
        <Localizable(True)>
        Public Property SwitchColor As Color

            Get
                Return switchColorValue
            End Get

            Set(ByVal value As Color)

                ' SwitchColor and SwitchBorderColor share the default 172, 172, 172 but use
                ' separate fields, so the fill and the outline can be set independently.
                If (value <> switchColorValue) Then

                    switchColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch backcolor when the Flat ToggleSwitch control is not toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch backcolor when the Flat ToggleSwitch control is not toggled.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        <Localizable(True)>
        Public Property SwitchBackColor As Color

            Get
                Return switchBackColorValue
            End Get

            Set(ByVal value As Color)

                ' With the defaults, SwitchBackColor and HoverSwitchBackColor are both 251, 251,
                ' 251. Among the switch fill, back and border, only the switch fill and border
                ' hover colors, Gray, differ from their normal values of 172, 172, 172.
                If (value <> switchBackColorValue) Then

                    switchBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch border color when the Flat ToggleSwitch control is un-toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch border color when the Flat ToggleSwitch control is un-toggled.")>
        <DefaultValue(GetType(Color), "172, 172, 172")>
        <Localizable(True)>
        Public Property SwitchBorderColor As Color

            Get
                Return switchBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' The border is compared and stored apart from the switch fill. Assigning 172,
                ' 172, 172 here while it is already stored skips the repaint.
                If (value <> switchBorderColorValue) Then

                    switchBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The Flat ToggleSwitch forecolor when the mouse enters the control.
        ''' </summary>
        <Category("Appearance")>
        <Description("The Flat ToggleSwitch forecolor when the mouse enters the control.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        <Localizable(True)>
        Public Property HoverForeColor As Color

            Get
                Return hoverForeColorValue
            End Get

            Set(ByVal value As Color)

                ' The default 30, 30, 30 equals the ToggledForeColor default. Both are stored
                ' apart from the inherited ForeColor, which this setter does not touch.
                If (value <> hoverForeColorValue) Then

                    hoverForeColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch color when the mouse enters the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch color when the mouse enters the Flat ToggleSwitch control.")>
        <DefaultValue(GetType(Color), "Gray")>
        <Localizable(True)>
        Public Property HoverSwitchColor As Color

            Get
                Return hoverSwitchColorValue
            End Get

            Set(ByVal value As Color)

                ' The default "Gray" is the named color, whose channels are 128, 128, 128 and so
                ' darker than the 172, 172, 172 normal switch color. A named color and an unnamed
                ' color with equal channels compare unequal here.
                If (value <> hoverSwitchColorValue) Then

                    hoverSwitchColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch backcolor when the mouse enters the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch backcolor when the mouse enters the Flat ToggleSwitch control.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        <Localizable(True)>
        Public Property HoverSwitchBackColor As Color

            Get
                Return hoverSwitchBackColorValue
            End Get

            Set(ByVal value As Color)

                ' Assigning a color equal to the stored one leaves the field unchanged and queues
                ' no repaint.
                If (value <> hoverSwitchBackColorValue) Then

                    hoverSwitchBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch border color when the mouse enters the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch border color when the mouse enters the Flat ToggleSwitch control.")>
        <DefaultValue(GetType(Color), "Gray")>
        <Localizable(True)>
        Public Property HoverSwitchBorderColor As Color

            Get
                Return hoverSwitchBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' The hover border is kept apart from the hover switch fill even though both
                ' default to Gray, so the two can be changed independently.
                If (value <> hoverSwitchBorderColorValue) Then

                    hoverSwitchBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The Flat ToggleSwitch forecolor when the control is toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The Flat ToggleSwitch forecolor when the control is toggled.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        <Localizable(True)>
        Public Property ToggledForeColor As Color

            Get
                Return toggledForeColorValue
            End Get

            Set(ByVal value As Color)

                ' Color.FromArgb(30, 30, 30) equals the stored default, so assigning it queues no
                ' repaint.
                If (value <> toggledForeColorValue) Then

                    toggledForeColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch color when the Flat ToggleSwitch control is toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch color when the Flat ToggleSwitch control is toggled.")>
        <DefaultValue(GetType(Color), "241, 241, 241")>
        <Localizable(True)>
        Public Property ToggledSwitchColor As Color

            Get
                Return toggledSwitchColorValue
            End Get

            Set(ByVal value As Color)

                ' The defaults give the toggled state a 241, 241, 241 switch on a 0, 122, 204 back
                ' and border. The untoggled state uses 172, 172, 172 on a 251, 251, 251 back.
                If (value <> toggledSwitchColorValue) Then

                    toggledSwitchColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch backcolor when the Flat ToggleSwitch control is toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch backcolor when the Flat ToggleSwitch control is toggled.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        <Localizable(True)>
        Public Property ToggledSwitchBackColor As Color

            Get
                Return toggledSwitchBackColorValue
            End Get

            Set(ByVal value As Color)

                ' The toggled back default 0, 122, 204 is shared with ToggledSwitchBorderColor.
                ' Changing only one of them makes the back and the border differ.
                If (value <> toggledSwitchBackColorValue) Then

                    toggledSwitchBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch border color when the Flat ToggleSwitch control is toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch border color when the Flat ToggleSwitch control is toggled.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        <Localizable(True)>
        Public Property ToggledSwitchBorderColor As Color

            Get
                Return toggledSwitchBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' The default is compared by ARGB and by name. Color.FromArgb(255, 0, 122, 204)
                ' equals it, so assigning it is not a change.
                If (value <> toggledSwitchBorderColorValue) Then

                    toggledSwitchBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The Flat ToggleSwitch forecolor when the control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The Flat ToggleSwitch forecolor when the control is disabled.")>
        <DefaultValue(GetType(Color), "Silver")>
        <Localizable(True)>
        Public Property DisabledForeColor As Color

            Get
                Return disabledForeColorValue
            End Get

            Set(ByVal value As Color)

                ' "Silver" converts to the named Color.Silver (192, 192, 192), which is also the
                ' default for DisabledSwitchColor and DisabledSwitchBorderColor.
                If (value <> disabledForeColorValue) Then

                    disabledForeColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch color when the Flat ToggleSwitch control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch color when the Flat ToggleSwitch control is disabled.")>
        <DefaultValue(GetType(Color), "Silver")>
        <Localizable(True)>
        Public Property DisabledSwitchColor As Color

            Get
                Return disabledSwitchColorValue
            End Get

            Set(ByVal value As Color)

                ' This is compared and stored independently of DisabledForeColor, even though both
                ' default to Silver.
                If (value <> disabledSwitchColorValue) Then

                    disabledSwitchColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch backcolor when the Flat ToggleSwitch control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch backcolor when the Flat ToggleSwitch control is disabled.")>
        <DefaultValue(GetType(Color), "242, 242, 242")>
        <Localizable(True)>
        Public Property DisabledSwitchBackColor As Color
            Get
                Return disabledSwitchBackColorValue
            End Get

            Set(ByVal value As Color)

                ' The disabled back defaults to the unnamed 242, 242, 242, unlike the named Silver
                ' defaults of the other disabled colors.
                If (value <> disabledSwitchBackColorValue) Then

                    disabledSwitchBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The switch border color when the Flat ToggleSwitch control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The switch border color when the Flat ToggleSwitch control is disabled.")>
        <DefaultValue(GetType(Color), "Silver")>
        <Localizable(True)>
        Public Property DisabledSwitchBorderColor As Color
            Get
                Return disabledSwitchBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' Assigning Color.Silver while it is already stored queues no repaint. Assigning
                ' Color.FromArgb(192, 192, 192) does queue one, because that color is unnamed.
                If (value <> disabledSwitchBorderColorValue) Then

                    disabledSwitchBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The focus cues color of the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Appearance")>
        <Description("The focus cues color of the Flat ToggleSwitch control.")>
        <DefaultValue(GetType(Color), "Gray")>
        <Localizable(True)>
        Public Property FocusCuesColor As Color

            Get
                Return focusCuesColorValue
            End Get

            Set(ByVal value As Color)

                ' The default "Gray" is the named color, as with HoverSwitchColor, so the same
                ' named-versus-ARGB rule decides whether a value counts as a change.
                If (value <> focusCuesColorValue) Then

                    focusCuesColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

            Get
                Return parentThemeValue
            End Get

            Set(ByVal value As Boolean)
                ' The flag is stored without a change check or Invalidate, so setting it does not
                ' redraw the switch by itself.
                parentThemeValue = value
            End Set

        End Property

        ''' <summary>
        ''' Get or set the toggle state of the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Behavior")>
        <Description("Get or set the toggle state of the Flat ToggleSwitch control.")>
        <DefaultValue(False)>
        Public Property Toggled As Boolean

            Get
                Return toggledValue
            End Get

            Set(ByVal value As Boolean)

                ' ToggledChanged is raised only when the state changes. Assigning False to a switch
                ' that is already off still repaints and runs OnToggledOff, which sets its text.
                Dim changed As Boolean = (value <> toggledValue)
                toggledValue = value
                ' Invalidate only queues a paint. ToggledChanged handlers and the OnToggled
                ' methods therefore run before the switch is redrawn in its new state, unless one
                ' of them forces a paint.
                Invalidate()
                ' The event fires after toggledValue is stored, so reading Toggled inside a handler
                ' returns the new value.
                If changed Then RaiseEvent ToggledChanged(Me, EventArgs.Empty)

                ' A True value selects OnToggledOn and False selects OnToggledOff. Both run after
                ' every ToggledChanged handler has returned.
                If (value = True) Then
                    OnToggledOn()
                Else
                    OnToggledOff()
                End If

            End Set

        End Property

        ''' <summary>
        ''' Gets or sets the Flat ToggleSwitch text when the control is toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("Gets or sets the Flat ToggleSwitch text when the control is toggled.")>
        <DefaultValue("On")>
        <Localizable(True)>
        Public Property ToggledOnText As String

            Get
                Return toggledOnTextValue
            End Get

            Set(ByVal value As String)

                ' Under VB string comparison, Nothing and "" compare equal. Assigning "" while the
                ' field is Nothing therefore leaves it Nothing and does not repaint.
                If (value <> toggledOnTextValue) Then

                    toggledOnTextValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' Gets or sets the Flat ToggleSwitch text when the control is not toggled.
        ''' </summary>
        <Category("Appearance")>
        <Description("Gets or sets the Flat ToggleSwitch text when the control is not toggled.")>
        <DefaultValue("Off")>
        <Localizable(True)>
        Public Property ToggledOffText As String

            Get
                Return toggledOffTextValue
            End Get

            Set(ByVal value As String)

                ' The DefaultValue "Off" is only the designer's reset value and is never copied
                ' into toggledOffTextValue. The same Nothing-equals-"" comparison applies here.
                If (value <> toggledOffTextValue) Then

                    toggledOffTextValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The text alignment in the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Behavior")>
        <Description("The text alignment in the Flat ToggleSwitch control.")>
        <DefaultValue(GetType(ContentAlignment), "MiddleLeft")>
        <Localizable(True)>
        Public Overloads Property TextAlign As ContentAlignment

            Get
                Return textAlignValue
            End Get

            Set(ByVal value As ContentAlignment)

                ' The DefaultValue MiddleLeft is the default the designer does not serialize.
                ' MiddleCenter, for example, differs and repaints.
                If (value <> textAlignValue) Then

                    textAlignValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' Enable the automatic handling of text that extends beyond the Flat ToggleSwitch control.
        ''' </summary>
        <Category("Behavior")>
        <Description("Enable the automatic handling of text that extends beyond the Flat ToggleSwitch control.")>
        <DefaultValue(True)>
        Public Overloads Property AutoEllipsis As Boolean

            Get
                Return autoEllipsisValue
            End Get

            Set(ByVal value As Boolean)

                ' Booleans compare by value, so assigning the same value again is ignored. Each
                ' real flip stores the value and queues one repaint.
                If (value <> autoEllipsisValue) Then

                    autoEllipsisValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' Gets or sets a value indicating whether the first character that is preceded by an ampersand (&) is used as the mnemonic key of the control.
        ''' </summary>
        <Category("Behavior")>
        <Description("Gets or sets a value indicating whether the first character that is preceded by an ampersand (&) is used as the mnemonic key of the control.")>
        <DefaultValue(True)>
        Public Overloads Property UseMnemonic As Boolean

            Get
                Return useMnemonicValue
            End Get

            Set(ByVal value As Boolean)

                ' Only a change between True and False stores the value and queues a repaint.
                If (value <> useMnemonicValue) Then

                    useMnemonicValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' Gets or sets a value indicating whether to draw focus cues when the Flat ToggleSwitch control receives focus.
        ''' </summary>
        <Category("Appearance")>
        <Description("Gets or sets a value indicating whether to draw focus cues when the Flat ToggleSwitch control receives focus.")>
        <DefaultValue(True)>
        Public Overloads Property DrawFocusCues As Boolean

            Get
                Return drawFocusCuesValue
            End Get

            Set(ByVal value As Boolean)

                ' This is kept apart from FocusCuesColor. Turning the cues off leaves that color
                ' stored for when they are turned back on.
                If (value <> drawFocusCuesValue) Then

                    drawFocusCuesValue = value
                    Invalidate()

                End If

            End Set

        End Property

#End Region

#Region " Private Variables "

        ''' <summary>
        ''' Gets or sets the Flat toggle switch border color used when the control receives focus;
        ''' </summary>
        Private ReadOnly focusBorderPen As Pen

        ''' <summary>
        ''' Gets or sets the Flat toggle switch background brush used when the control receives focus;
        ''' </summary>
        Private ReadOnly focusBackBrush As SolidBrush

        ''' <summary>
        ''' Gets or sets the Flat toggle switch ellipse rectangle.
        ''' </summary>
        Private ReadOnly switchLeft As Integer

        ''' <summary>
        ''' Gets or sets the Flat toggle switch ellipse rectangle.
        ''' </summary>
        Private ReadOnly switchTop As Integer

        ''' <summary>
        ''' Gets or sets the Flat toggle switch ellipse rectangle.
        ''' </summary>
        Private ReadOnly switchWidth As Integer

        ''' <summary>
        ''' Gets or sets the Flat toggle switch ellipse rectangle.
        ''' </summary>
        Private ReadOnly switchHeight As Integer

        ''' <summary>
        ''' Gets or sets the Flat toggle switch ellipse rectangle.
        ''' </summary>
        Private ReadOnly switchDiameter As Integer

        ''' <summary>
        ''' Flat ToggleSwitch checked change animation step.
        ''' </summary>
        Private Const animationStep As Integer = 5

        ''' <summary>
        ''' Flat ToggleSwitch checked change animation step.
        ''' </summary>
        Private Const animationStepSmall As Integer = 3

        ''' <summary>
        ''' ToggledChangedEventHandler is the delegate type VB declares implicitly for the
        ''' ToggledChanged event. This field is separate from the event's hidden backing field, so
        ''' RaiseEvent ToggledChanged invokes only the handlers added through the event.
        ''' </summary>
        Private toggledChangedHandler As ToggledChangedEventHandler

        ''' <summary>
        ''' True to process mouse move events.
        ''' </summary>
        Private processMouseMove As Boolean

#End Region

#End Region

    End Class
End Namespace
