' Applies the stored colour mode and accent colour to the open windows of the program: the theme's
' context menu renderer, light or dark flat controls, links in the accent colour, and the accent colours
' the forms read.
Imports SelneTo.FlatUI
Imports SelneTo.FlatUI.Theme
Imports SelneTo.RightClickUninstall.Configuration

Namespace UIThemes
    Friend Module ThemeManager

        ''' <summary>
        ''' The theme that the stored colour mode resolves to.
        ''' </summary>
        Friend Function CurrentTheme() As BaseTheme
            Return If(New AppConfiguration().EffectiveAppUIMode = UIColorMode.No, CType(New DarkTheme, BaseTheme), New LightTheme)
        End Function

        Friend Sub ApplyTheme()
            Dim config As New AppConfiguration
            Dim accent As Color = config.EffectiveAppUIAccentColor
            Dim dark As Boolean = config.EffectiveAppUIMode = UIColorMode.No
            FrmTheme.MainColor = accent
            FrmTheme.LinkColor = accent
            FrmTheme.MainColorHover_Main = ControlPaint.Dark(accent)
            FrmTheme.MainTextColor = Color.White
            For Each form As Form In Application.OpenForms
                ApplyTheme(form, If(dark, ControlUIMode.Dark, ControlUIMode.Light), accent)
                form.BackColor = If(dark, Color.FromArgb(32, 32, 32), Color.FromArgb(251, 251, 251))
                form.ForeColor = If(dark, Color.FromArgb(241, 241, 241), Color.FromArgb(30, 30, 30))
                If form.ContextMenuStrip IsNot Nothing Then form.ContextMenuStrip.Renderer = CurrentTheme().ContextMenuRenderer
                TryCast(form, IMainForm)?.RefreshTheme()
                TryCast(form, FlatForm)?.OnThemeChanged?.Invoke()
            Next
        End Sub

        Private Sub ApplyTheme(control As Control, mode As ControlUIMode, accent As Color)
            Dim flat = TryCast(control, IFlatControl)
            If flat IsNot Nothing Then flat.UIMode = mode : flat.AccentColor = accent
            If TypeOf control Is LinkLabel Then DirectCast(control, LinkLabel).LinkColor = accent
            For Each child As Control In control.Controls
                ApplyTheme(child, mode, accent)
            Next
        End Sub

    End Module
End Namespace
