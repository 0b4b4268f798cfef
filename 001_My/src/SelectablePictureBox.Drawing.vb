' How a SelectablePictureBox follows the mouse and draws its state: the selected look when
' selected, the hover look while the mouse is over it, the normal look otherwise.
Imports System.Drawing.Drawing2D

Partial Friend Class SelectablePictureBox

    ''' <summary>
    ''' The flag only marks hover; Invalidate makes OnPaint pick its colours again, and selection
    ''' still outranks hover there.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        _mouseOn = True
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        _mouseOn = False
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnPaint(pe As PaintEventArgs)
        Dim back As Color = If(_selected, _selectedBackColor, If(_mouseOn, _hoverBackColor, _normalBackColor))
        Dim border As Color = If(_selected, _selectedBorderColor, If(_mouseOn, _hoverBorderColor, _normalBorderColor))
        Dim width As Integer = If(_selected, _selectedBorderWidth, If(_mouseOn, _hoverBorderWidth, _normalBorderWidth))
        pe.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' The corner diameter is twice the radius, kept below the smaller side and at least 1:
        ' radius 8 on a 100 by 30 box gives 16, and radius 20 gives 29.
        Dim d As Integer = Math.Max(1, Math.Min(_borderRadius * 2, Math.Min(Width, Height) - 1))
        Using path As New GraphicsPath, brush As New SolidBrush(back), pen As New Pen(border, Math.Max(1, width))
            path.AddArc(0, 0, d, d, 180, 90)
            path.AddArc(Width - d - 1, 0, d, d, 270, 90)
            path.AddArc(Width - d - 1, Height - d - 1, d, d, 0, 90)
            path.AddArc(0, Height - d - 1, d, d, 90, 90)
            path.CloseFigure()
            pe.Graphics.FillPath(brush, path)
            ' The base class paints the image between the fill and the border, so the image lies
            ' on the background and the border stays on top of it.
            MyBase.OnPaint(pe)
            pe.Graphics.DrawPath(pen, path)
        End Using
    End Sub

End Class
