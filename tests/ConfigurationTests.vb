' Tests of the stored settings: values kept in the database by key, and how AppConfiguration turns
' its stored UI mode and accent colour into effective ones. Each test starts from a fresh
' database.
Imports SelneTo.RightClickUninstall.Configuration
Imports SelneTo.RightClickUninstall.Configuration.AppSettings

Public Class ConfigurationTests

    Public Sub New()
        UseFreshDatabase()
    End Sub

    <Fact>
    Public Sub DatabaseKeepsAValueAndReadsAnUnsetKeyAsDefault()
        ' A second SetValue on the same key replaces the first; a key that was never set reads as
        ' the type's default, 0 for Integer and Nothing for a nullable.
        Database.SetValue("Answer", 42)
        Database.SetValue("Answer", 43)
        Assert.Equal(43, Database.GetValue(Of Integer)("Answer"))
        Assert.Equal(0, Database.GetValue(Of Integer)("Never set"))
        Assert.Null(Database.GetValue(Of UIColorMode?)("Never set"))
    End Sub

    <Fact>
    Public Sub EffectiveUIModeResolvesEachStoredMode()
        Dim config As New AppConfiguration
        ' A value written through one AppConfiguration is read back by a new one, so the setting
        ' lives in the store and not in the instance.
        config.AppUIMode = UIColorMode.Lumos
        Assert.Equal(UIColorMode.Yeans, New AppConfiguration().EffectiveAppUIMode)
        config.AppUIMode = UIColorMode.Nox
        Assert.Equal(UIColorMode.No, New AppConfiguration().EffectiveAppUIMode)
        ' System mode follows the registry value AppsUseLightTheme: 0 resolves to No and 1 to
        ' Yeans.
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Themes\Personalize")
            key.SetValue("AppsUseLightTheme", 0)
            config.AppUIMode = UIColorMode.System
            Assert.Equal(UIColorMode.No, New AppConfiguration().EffectiveAppUIMode)
            key.SetValue("AppsUseLightTheme", 1)
            Assert.Equal(UIColorMode.Yeans, New AppConfiguration().EffectiveAppUIMode)
        End Using
    End Sub

    <Fact>
    Public Sub EffectiveAccentColorIsDodgerBlueForAutoAndUserElseTheStoredColour()
        Dim config As New AppConfiguration
        config.AppUIAccentColor = UIAccentColor.Auto
        Assert.Equal(Color.DodgerBlue, config.EffectiveAppUIAccentColor)
        config.AppUIAccentColor = UIAccentColor.User
        Assert.Equal(Color.DodgerBlue, config.EffectiveAppUIAccentColor)
        config.AppUIAccentColor = UIAccentColor.Blue
        Assert.Equal(Color.FromArgb(0, 120, 215).ToArgb(), config.EffectiveAppUIAccentColor.ToArgb())
    End Sub

End Class
