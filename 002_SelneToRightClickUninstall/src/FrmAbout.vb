' When the form loads, it shows the application's product version in a label, then calls the theme
' manager's ApplyTheme.
Partial Friend Class FrmAbout

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        LblAppVersion.Text = "Version " & Application.ProductVersion
        UIThemes.ThemeManager.ApplyTheme()
    End Sub

End Class
