' The switch's construction, its click and its drawing: a rounded track with a round knob on the
' left when off and on the right when on, in the colours of its state, and the text beside it.
' In dark mode an untoggled track is drawn dark; an accent colour, where set, fills a toggled one.
Imports System.Drawing.Drawing2D

Namespace Controls
    Partial Public Class FlatToggleSwitch

        ''' <summary>
        ''' Owner-drawn with double buffering and repainted on every resize. With these values the
        ''' track sits at (1, 1) and is 40 by 20, and the knob is 14 across, so it stands (20 - 14)
        ''' \ 2 = 3 pixels in from the track's edge.
        ''' </summary>
        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            switchLeft = 1
            switchTop = 1
            switchWidth = 40
            switchHeight = 20
            switchDiameter = 14
            focusBorderPen = New Pen(Color.Gray)
            focusBackBrush = New SolidBrush(Color.Transparent)
            FlatDefaults.Apply(Me)
        End Sub

        Protected Overridable Sub OnToggledOn()
            Text = ToggledOnText
        End Sub

        Protected Overridable Sub OnToggledOff()
            Text = ToggledOffText
        End Sub

        ''' <summary>
        ''' Toggled flips before the base OnClick runs, so Click handlers already see the new state.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Toggled = Not Toggled
            MyBase.OnClick(e)
        End Sub

        ''' <summary>
        ''' Hover only changes the colours of an enabled, untoggled switch; Invalidate makes the
        ''' change show at once.
        ''' </summary>
        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            isMouseOver = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            isMouseOver = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(If(UIMode = ControlUIMode.Dark, Color.FromArgb(30, 30, 30), BackColor))
            Dim back, knob, border, fore As Color
            ' Colours are picked in this order: disabled, then toggled, then hovered, then plain.
            If Not Enabled Then
                back = DisabledSwitchBackColor : knob = DisabledSwitchColor : border = DisabledSwitchBorderColor : fore = DisabledForeColor
            ElseIf Toggled Then
                ' An AccentColor that is not Empty replaces both the toggled back colour and the
                ' toggled border colour.
                back = If(AccentColor.IsEmpty, ToggledSwitchBackColor, AccentColor)
                knob = ToggledSwitchColor : border = If(AccentColor.IsEmpty, ToggledSwitchBorderColor, AccentColor) : fore = ToggledForeColor
            ElseIf isMouseOver Then
                back = HoverSwitchBackColor : knob = HoverSwitchColor : border = HoverSwitchBorderColor : fore = HoverForeColor
            Else
                back = SwitchBackColor : knob = SwitchColor : border = SwitchBorderColor : fore = ForeColor
            End If
            ' A dark, untoggled track is always this grey, even when it is disabled or hovered; a
            ' toggled one keeps its colour.
            If UIMode = ControlUIMode.Dark AndAlso Not Toggled Then back = Color.FromArgb(45, 45, 48)
            Using path As New GraphicsPath, brush As New SolidBrush(back), pen As New Pen(border), knobBrush As New SolidBrush(knob)
                ' Two half circles of diameter switchHeight, the left from 90 to 270 degrees and
                ' the right at x = 1 + 40 - 20 = 21, are joined by CloseFigure into a 40 by 20
                ' pill.
                path.AddArc(switchLeft, switchTop, switchHeight, switchHeight, 90, 180)
                path.AddArc(switchLeft + switchWidth - switchHeight, switchTop, switchHeight, switchHeight, 270, 180)
                path.CloseFigure()
                g.FillPath(brush, path)
                g.DrawPath(pen, path)
                Dim gap As Integer = (switchHeight - switchDiameter) \ 2
                ' With the default sizes the knob's left edge is 1 + 3 = 4 when off and 1 + 40 - 3
                ' - 14 = 24 when on; its top is 1 + 3 = 4.
                Dim knobLeft As Integer = If(Toggled, switchLeft + switchWidth - gap - switchDiameter, switchLeft + gap)
                g.FillEllipse(knobBrush, knobLeft, switchTop + gap, switchDiameter, switchDiameter)
            End Using
            ' The text starts 6 pixels right of the track, at x = 47 with the defaults; Math.Max
            ' keeps its width at zero rather than negative on a narrow control.
            Dim textBounds As New Rectangle(switchLeft + switchWidth + 6, 0, Math.Max(0, Width - switchWidth - 8), Height)
            TextRenderer.DrawText(g, Text, Font, textBounds, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub

    End Class
End Namespace
