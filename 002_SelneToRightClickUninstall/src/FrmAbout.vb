Partial Friend Class FrmAbout

    Private Sub FrmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        LblAppVersion.Text = "Version " & Application.ProductVersion
    End Sub

End Class
