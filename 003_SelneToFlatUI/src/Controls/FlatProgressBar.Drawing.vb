' The bar's construction and drawing: the share of the range that Value has reached, filled with
' the gradient of its Status over a back that follows the UI mode, inside an optional border.
Imports System.Drawing.Drawing2D

Namespace Controls
    Partial Public Class FlatProgressBar

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            _MarqueeTimer = New Timer
            _BorderPen = New Pen(Color.Empty)
            FlatDefaults.Apply(Me)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(If(UIMode = ControlUIMode.Dark, Color.FromArgb(45, 45, 48), BackColor))
            Dim span As Integer = _Maximum - _Minimum
            _ProgressWidth = If(span > 0, CInt(Width * CLng(_Value - _Minimum) \ span), 0)
            If _ProgressWidth > 0 Then
                Dim colors() As Color = {ProgressColorStart, ProgressColorEnd}
                If _Status = ProgressBarStatus.Warning Then colors = {ProgressWarningColorStart, ProgressWarningColorEnd}
                If _Status = ProgressBarStatus.Error Then colors = {ProgressErrorColorStart, ProgressErrorColorEnd}
                Dim fill As New Rectangle(0, 0, _ProgressWidth, Height)
                Using brush As New LinearGradientBrush(fill, colors(0), colors(1), CSng(ProgressColorAngle))
                    e.Graphics.FillRectangle(brush, fill)
                End Using
            End If
            If DrawBorder Then
                _BorderPen.Color = BorderColor
                e.Graphics.DrawRectangle(_BorderPen, 0, 0, Width - 1, Height - 1)
            End If
        End Sub

    End Class
End Namespace
