' A window of the program that recolours its controls when the theme changes.
Friend Interface IMainForm
    Sub RefreshTheme()
End Interface

''' <summary>
''' Reads the user's Windows settings from the registry.
''' </summary>
Friend Module RegUtilities
    Private Const PERSONALIZE_REG_KEY As String = "Software\Microsoft\Windows\CurrentVersion\Themes\Personalize"

    ''' <summary>
    ''' True when the named personalisation value is set to 1; Windows' light theme, the default
    ''' where the value is missing.
    ''' </summary>
    Friend Function GetSystemThemePreference(valueName As String) As Boolean
        Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(PERSONALIZE_REG_KEY)
            Return key Is Nothing OrElse CInt(key.GetValue(valueName, 1)) = 1
        End Using
    End Function
End Module

Friend Module AppLifetime
    ''' <summary>
    ''' Ends the program: closes every window and stops its message loop.
    ''' </summary>
    Friend Sub ExitApp()
        Application.Exit()
    End Sub
End Module
