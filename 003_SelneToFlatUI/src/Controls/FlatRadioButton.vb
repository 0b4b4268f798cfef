' Declares part of FlatRadioButton, a RadioButton that implements IFlatControl. It keeps separate
' ellipse back, ellipse border and check-mark colors for the normal, focus, mouse-down and
' disabled states, plus a disabled forecolor, a focus-cue color and a flag for drawing focus cues.
' Every appearance setter stores its value and calls Invalidate only when the value differs from
' the current one, so repaints are queued only for real changes; ParentTheme is the one setter
' stored without a check or repaint. isMouseDown and isMouseOver are private flags that only code
' inside the class can change. The ReadOnly pen, brush and ellipse-geometry fields can only be
' assigned in a constructor or initializer, so one instance of each lasts for the control's
' lifetime.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports SelneTo.FlatUI.Controls
Imports System.Drawing.Design

Namespace Controls

    <Designer(GetType(FlatRadioButtonDesigner))>
    <ToolboxBitmap(GetType(RadioButton))>
    Partial Public Class FlatRadioButton : Inherits RadioButton : Implements IFlatControl

#Region " Variables and Properties "

#Region " Public Variables "

        ''' <summary>
        ''' Get or sets the control UI mode.
        ''' </summary>
        Dim uiModeValue As ControlUIMode

#End Region

#Region " Private Variables "

        ''' <summary>
        ''' True to draw focus cues around the Flat RadioButton control text when the control has focus.
        ''' </summary>
        Dim drawFocusCuesValue As Boolean

        ''' <summary>
        ''' The ellipse backcolor in the normal state.
        ''' </summary>
        Private ellipseNormalBackColorValue As Color

        ''' <summary>
        ''' The ellipse backcolor when the Flat RadioButton control has focus.
        ''' </summary>
        Private ellipseFocusBackColorValue As Color

        ''' <summary>
        ''' The ellipse backcolor in the disabled state.
        ''' </summary>
        Private ellipseDisabledBackColorValue As Color

        ''' <summary>
        ''' The ellipse backcolor when the Flat RadioButton control is clicked.
        ''' </summary>
        Private ellipseMouseDownBackColorValue As Color

        ''' <summary>
        ''' The disabled state forecolor.
        ''' </summary>
        Private disabledForeColorValue As Color

        ''' <summary>
        ''' The ellipse border color in the normal state.
        ''' </summary>
        Private ellipseNormalBorderColorValue As Color

        ''' <summary>
        ''' The ellipse border color when the Flat RadioButton control has focus.
        ''' </summary>
        Private ellipseFocusBorderColorValue As Color

        ''' <summary>
        ''' The ellipse border color when the Flat RadioButton control is clicked.
        ''' </summary>
        Private ellipseMouseDownBorderColorValue As Color

        ''' <summary>
        ''' The ellipse border color when the Flat RadioButton control is disabled.
        ''' </summary>
        Private ellipseDisabledBorderColorValue As Color

        ''' <summary>
        ''' The check-mark color in the normal state.
        ''' </summary>
        Private checkMarkNormalColorValue As Color

        ''' <summary>
        ''' The check-mark color when the Flat RadioButton control has focus.
        ''' </summary>
        Private checkMarkFocusColorValue As Color

        ''' <summary>
        ''' The check-mark color when the Flat RadioButton control is clicked.
        ''' </summary>
        Private checkMarkMouseDownColorValue As Color

        ''' <summary>
        ''' The check-mark color when the Flat RadioButton control is disabled.
        ''' </summary>
        Private checkMarkDisabledColorValue As Color

        ''' <summary>
        ''' Gets or sets the Flat RadioButton focus cues color.
        ''' </summary>
        Private focusCuesColorValue As Color

        ''' <summary>
        ''' The field is Private, so only code inside FlatRadioButton can assign it. A Color field
        ''' that is never assigned holds Color.Empty, whose IsEmpty is True.
        ''' </summary>
        Private accentColorValue As Color

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        Private parentThemeValue As Boolean

#End Region

#Region " Public Properties "

        ''' <summary>
        ''' True to draw focus cues around the Flat RadioButton control text when the control has focus.
        ''' </summary>
        <Category("Appearance")>
        <Description("Whether to draw focus cues around the Flat RadioButton control text when the control has focus.")>
        <DefaultValue(True)>
        Public Property DrawFocusCues As Boolean

            Get
                Return drawFocusCuesValue
            End Get

            Set(ByVal value As Boolean)

                ' Booleans compare by value, so only a real flip queues a repaint. For example,
                ' assigning True twice in a row invalidates once.
                If (value <> drawFocusCuesValue) Then

                    drawFocusCuesValue = value
                    ' Without Invalidate, the changed setting would show only when something else
                    ' caused a paint.
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The Flat RadioButton control forecolor when the control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The Flat RadioButton control forecolor when the control is disabled.")>
        <DefaultValue(GetType(Color), "179, 179, 179")>
        <Localizable(True)>
        Public Property DisabledForeColor As Color

            Get
                Return disabledForeColorValue
            End Get

            Set(ByVal value As Color)

                ' The default 179, 179, 179 is an unnamed ARGB color, so assigning
                ' Color.FromArgb(179, 179, 179) over it counts as no change.
                If (value <> disabledForeColorValue) Then

                    disabledForeColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse backcolor in the normal state.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse backcolor in the normal state.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        <Localizable(True)>
        Public Property EllipseNormalBackColor As Color

            Get
                Return ellipseNormalBackColorValue
            End Get

            Set(ByVal value As Color)

                ' EllipseNormalBackColor, EllipseFocusBackColor and EllipseDisabledBackColor share
                ' the default 251, 251, 251, but each keeps its own field. Changing one leaves the
                ' other states as they were.
                If (value <> ellipseNormalBackColorValue) Then

                    ellipseNormalBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse backcolor when the Flat RadioButton control has focus.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse backcolor when the Flat RadioButton control has focus.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        <Localizable(True)>
        Public Property EllipseFocusBackColor As Color

            Get
                Return ellipseFocusBackColorValue
            End Get

            Set(ByVal value As Color)

                ' The setter does not look at the control's current state. Editing the focus color
                ' queues a repaint even when the control does not have focus.
                If (value <> ellipseFocusBackColorValue) Then

                    ellipseFocusBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse backcolor when the Flat RadioButton control is clicked.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse backcolor when the Flat RadioButton control is clicked.")>
        <DefaultValue(GetType(Color), "0, 149, 249")>
        <Localizable(True)>
        Public Property EllipseMouseDownBackColor As Color

            Get
                Return ellipseMouseDownBackColorValue
            End Get

            Set(ByVal value As Color)

                ' The default 0, 149, 249 is shared with EllipseFocusBorderColor and
                ' EllipseMouseDownBorderColor. The three are compared and stored independently.
                If (value <> ellipseMouseDownBackColorValue) Then

                    ellipseMouseDownBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse backcolor when the Flat RadioButton control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse backcolor when the Flat RadioButton control is disabled.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        <Localizable(True)>
        Public Property EllipseDisabledBackColor As Color

            Get
                Return ellipseDisabledBackColorValue
            End Get

            Set(ByVal value As Color)

                ' No validation is applied. Assigning Color.Empty, for example, differs from 251,
                ' 251, 251 and is stored and repainted like any other value.
                If (value <> ellipseDisabledBackColorValue) Then

                    ellipseDisabledBackColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse border color in the normal state.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse border color in the normal state.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        <Localizable(True)>
        Public Property EllipseNormalBorderColor As Color

            Get
                Return ellipseNormalBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' The default 30, 30, 30 matches CheckMarkNormalColor and CheckMarkFocusColor. The
                ' designer serializes each property only when it differs from its own
                ' DefaultValue, so these three can be changed one at a time.
                If (value <> ellipseNormalBorderColorValue) Then

                    ellipseNormalBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse border color when the Flat RadioButton control has focus.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse border color when the Flat RadioButton control has focus.")>
        <DefaultValue(GetType(Color), "0, 149, 249")>
        <Localizable(True)>
        Public Property EllipseFocusBorderColor As Color

            Get
                Return ellipseFocusBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' Alpha is part of the comparison. Color.FromArgb(0, 0, 149, 249) therefore
                ' differs from the default Color.FromArgb(0, 149, 249), which has alpha 255, so it
                ' is stored and repainted.
                If (value <> ellipseFocusBorderColorValue) Then

                    ellipseFocusBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse border color when the Flat RadioButton control is clicked.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse border color when the Flat RadioButton control is clicked.")>
        <DefaultValue(GetType(Color), "0, 149, 249")>
        <Localizable(True)>
        Public Property EllipseMouseDownBorderColor As Color

            Get
                Return ellipseMouseDownBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' Because of this check, reassigning the current value, for instance when every
                ' color is set again in one pass, queues no repaint.
                If (value <> ellipseMouseDownBorderColorValue) Then

                    ellipseMouseDownBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The ellipse border color when the Flat RadioButton control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The ellipse border color when the Flat RadioButton control is disabled.")>
        <DefaultValue(GetType(Color), "179, 179, 179")>
        <Localizable(True)>
        Public Property EllipseDisabledBorderColor As Color

            Get
                Return ellipseDisabledBorderColorValue
            End Get

            Set(ByVal value As Color)

                ' The default 179, 179, 179 is shared with DisabledForeColor and
                ' CheckMarkDisabledColor, so the disabled state uses one gray by default. Each of
                ' the three can still be changed on its own.
                If (value <> ellipseDisabledBorderColorValue) Then

                    ellipseDisabledBorderColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The check-mark color in the normal state.
        ''' </summary>
        <Category("Appearance")>
        <Description("The check-mark color in the normal state.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        <Localizable(True)>
        Public Property CheckMarkNormalColor As Color

            Get
                Return checkMarkNormalColorValue
            End Get

            Set(ByVal value As Color)

                ' No setter adjusts a paired color. Changing the check mark from its 30, 30, 30
                ' default leaves the ellipse back colors untouched, and the reverse also holds.
                If (value <> checkMarkNormalColorValue) Then

                    checkMarkNormalColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The check-mark color when the Flat RadioButton control has focus.
        ''' </summary>
        <Category("Appearance")>
        <Description("The check-mark color when the Flat RadioButton control has focus.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        <Localizable(True)>
        Public Property CheckMarkFocusColor As Color

            Get
                Return checkMarkFocusColorValue
            End Get

            Set(ByVal value As Color)

                If (value <> checkMarkFocusColorValue) Then

                    checkMarkFocusColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The check-mark color when the Flat RadioButton control is clicked.
        ''' </summary>
        <Category("Appearance")>
        <Description("The check-mark color when the Flat RadioButton control is clicked.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        <Localizable(True)>
        Public Property CheckMarkMouseDownColor As Color

            Get
                ' The mouse-down defaults swap the normal ones. At mouse down the ellipse back is
                ' 0, 149, 249 and the mark is 251, 251, 251. In the normal state the back is 251,
                ' 251, 251 and the mark is 30, 30, 30.
                Return checkMarkMouseDownColorValue
            End Get

            Set(ByVal value As Color)

                If (value <> checkMarkMouseDownColorValue) Then

                    checkMarkMouseDownColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The check-mark color when the Flat RadioButton control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The check-mark color when the Flat RadioButton control is disabled.")>
        <DefaultValue(GetType(Color), "179, 179, 179")>
        <Localizable(True)>
        Public Property CheckMarkDisabledColor As Color

            Get
                Return checkMarkDisabledColorValue
            End Get

            Set(ByVal value As Color)

                ' The same check as the other check-mark setters applies: assigning 179, 179, 179
                ' while it is already stored does nothing.
                If (value <> checkMarkDisabledColorValue) Then

                    checkMarkDisabledColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The Flat RadioButton control focus cues color.
        ''' </summary>
        <Category("Appearance")>
        <Description("The Flat RadioButton control focus cues color.")>
        <DefaultValue(GetType(Color), "Gray")>
        <Localizable(True)>
        Public Property FocusCuesColor As Color

            Get
                Return focusCuesColorValue
            End Get

            Set(ByVal value As Color)

                ' The DefaultValue "Gray" converts to the named Color.Gray, so only that named
                ' color matches the default. Color.FromArgb(128, 128, 128) has the same channels
                ' but compares unequal, so it repaints and is serialized by the designer.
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
                ' redraw the control by itself.
                parentThemeValue = value
            End Set

        End Property

#End Region

#End Region

#Region " Variables and Properties "

        ''' <summary>
        ''' Gets or sets the Flat RadioButton border color used when the control receives focus;
        ''' </summary>
        Private ReadOnly focusBorderPen As Pen

        ''' <summary>
        ''' Gets or sets the Flat RadioButton background brush used when the control receives focus;
        ''' </summary>
        Private ReadOnly focusBackBrush As SolidBrush

        ''' <summary>
        ''' Gets or sets the Flat RadioButton ellipse rectangle.
        ''' </summary>
        Private ReadOnly ellipseRectangleX As Integer

        ''' <summary>
        ''' Gets or sets the Flat RadioButton ellipse rectangle.
        ''' </summary>
        Private ReadOnly ellipseRectangleY As Integer

        ''' <summary>
        ''' Gets or sets the Flat RadioButton ellipse rectangle.
        ''' </summary>
        Private ReadOnly ellipseRectangleSize As Integer

        ''' <summary>
        ''' Flat RadioButton checked change animation step.
        ''' </summary>
        Private Const animationStepStart As Integer = 0

        ''' <summary>
        ''' Flat RadioButton checked change animation step.
        ''' </summary>
        Private Const animationStep As Integer = 3

        ''' <summary>
        ''' This is a private pointer flag that only code in FlatRadioButton can set. A Boolean
        ''' field left unassigned by an initializer or constructor starts as False.
        ''' </summary>
        Private isMouseDown As Boolean

        ''' <summary>
        ''' This is a private pointer flag with no public property, so callers outside the class
        ''' cannot read or set it.
        ''' </summary>
        Private isMouseOver As Boolean

#End Region

    End Class
End Namespace
