' The colours that the forms of a program read when they refresh their theme. The program sets
' them when its theme or accent colour changes.
Namespace Theme
    Public NotInheritable Class FrmTheme

        Public Shared Property MainColor As Color = Color.DodgerBlue
        Public Shared Property MainTextColor As Color = Color.White
        Public Shared Property LinkColor As Color = Color.DodgerBlue
        Public Shared Property MainColorHover_Main As Color = Color.RoyalBlue

    End Class
End Namespace
