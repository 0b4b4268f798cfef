' The context menu renderers of the light and dark themes.
Imports System.Drawing
Imports System.Windows.Forms

Namespace UIThemes
    Friend Class CMenuLightRenderer
        Inherits ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
            ' Clear fills the whole strip with one flat colour, and the professional renderer's
            ' own background is never drawn.
            e.Graphics.Clear(Color.FromArgb(249, 249, 249))
        End Sub

        Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
            ' Setting TextColor before the base call makes the base class draw the item text in
            ' this colour.
            e.TextColor = Color.FromArgb(30, 30, 30)
            MyBase.OnRenderItemText(e)
        End Sub
    End Class

    Friend Class CMenuDarkRenderer
        Inherits ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
            e.Graphics.Clear(Color.FromArgb(43, 43, 43))
        End Sub

        Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
            ' Light text keeps the items readable on the dark grey cleared above.
            e.TextColor = Color.FromArgb(241, 241, 241)
            MyBase.OnRenderItemText(e)
        End Sub
    End Class
End Namespace
