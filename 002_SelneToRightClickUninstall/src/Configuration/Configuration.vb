' Exposes the program's user preferences as properties backed by a configuration database. Each
' read-write property's getter asks Database for the value stored under a key equal to the
' property's name. Each setter stores the new value in a private field and then writes it under
' the same key, so every read comes from the database rather than from the field. Two read-only
' properties turn the stored theme and accent choices into concrete values: EffectiveAppUIMode
' resolves System through the Windows theme setting, and EffectiveAppUIAccentColor turns the
' accent enum into a Color.
Imports SelneTo.RightClickUninstall.Configuration.AppSettings
Imports System.Drawing
Namespace Configuration

    ''' <summary>
    ''' The <see cref="AppConfiguration"/> class is used to store the properties
    ''' of the program and to access the configuration database
    ''' </summary>
    Friend Class AppConfiguration

        ''' <summary>
        ''' Backing fields, one per stored preference. Each is assigned only by its property's
        ''' setter, while the getters read Database, so the current value does not come from these
        ''' fields.
        ''' </summary>
        Private _AppLang As String
        Private _AutoSendError As Boolean
        Private _ExtendFeedbackInfo As Boolean
        Private _DebugModeEnabled As Boolean
        Private _AppUIMode As UIColorMode
        Private _AppUIAccentColor As UIAccentColor
        Private _ConfirmUninstall As Boolean
        Private _PeriodicProgramsScan As Boolean

        ''' <summary>
        ''' The AppLang property holds a string that has the language identifier.
        ''' AppLang will be replaced by the .NET CultureInfo.Name
        ''' </summary>
        ''' <returns>A string with the CultureInfo.Name</returns>
        Public Property AppLang As String
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of String)("AppLang")
            End Get
            Set(value As String)
                ' Set the value of the _AppLang to the variable, up next, update the database
                _AppLang = value
                ' The key passed to SetValue must match the one GetValue uses in the getter, or a
                ' value written here would never be read back.
                Database.SetValue(Of String)("AppLang", value)
            End Set
        End Property

        ''' <summary>
        ''' The AutoSendError property holds a bool (True or False).
        ''' If True, then exception reports will be sent automatically
        ''' and the exception dialog will not be shown.
        ''' </summary>
        ''' <returns>A boolean value indicating whether to automatically send error reports or not</returns>
        Public Property AutoSendError As Boolean
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of Boolean)("AutoSendError")
            End Get
            Set(value As Boolean)
                ' Set the value of the _AutoSendError to the variable, up next, update the database
                _AutoSendError = value
                Database.SetValue(Of Boolean)("AutoSendError", value)
            End Set
        End Property

        ''' <summary>
        ''' The ExtendFeedbackInfo property holds a bool (True or False).
        ''' If set to true, then the feedback service will collect
        ''' additional system information.
        ''' </summary>
        ''' <returns>A boolean value indicating whether to collect additional system information or not</returns>
        Public Property ExtendFeedbackInfo As Boolean
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of Boolean)("ExtendFeedbackInfo")
            End Get
            Set(value As Boolean)
                ' Set the value of the _ExtendFeedbackInfo to the variable, up next, update the database
                _ExtendFeedbackInfo = value
                Database.SetValue(Of Boolean)("ExtendFeedbackInfo", value)
            End Set
        End Property

        ''' <summary>
        ''' The DebugModeEnabled property holds a bool (True or False).
        ''' If True, then the application will show debug information in logs
        ''' </summary>
        ''' <returns>A boolean value indicating whether to show debug information in logs or not</returns>
        Public Property DebugModeEnabled As Boolean
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of Boolean)("DebugModeEnabled")
            End Get
            Set(value As Boolean)
                ' Set the value of the _DebugModeEnabled to the variable, up next, update the database
                _DebugModeEnabled = value
                ' The setter writes the field before the database, so if SetValue throws, the
                ' field already holds the new value while the stored one is unchanged.
                Database.SetValue(Of Boolean)("DebugModeEnabled", value)
            End Set
        End Property

        ''' <summary>
        ''' The EffectiveAppUIMode property holds a value of one of
        ''' the UIColorMode constants, indicating the best interface
        ''' color mode for the program. This never resolves to System
        ''' </summary>
        ''' <returns>Yeans - The UI color mode is set to light, No - The UI color mode is set to dark, Another value - Depends on the system settings</returns>
        Public ReadOnly Property EffectiveAppUIMode As UIColorMode
            Get
                ' Maps the stored choice to a concrete mode: Lumos gives Yeans and Nox gives No,
                ' and System is decided by Windows, so callers of this property never see System.
                Select Case AppUIMode
                    Case UIColorMode.Lumos
                        Return UIColorMode.Yeans
                    Case UIColorMode.Nox
                        Return UIColorMode.No
                    ' For System, the Windows AppsUseLightTheme preference is read on each call,
                    ' so a change in Windows shows up the next time this property is read. For
                    ' example, with AppUIMode set to System and that preference False, the result
                    ' is No.
                    Case UIColorMode.System
                        ' Use the value from Windows itself
                        If RegUtilities.GetSystemThemePreference("AppsUseLightTheme") = True Then
                            Return UIColorMode.Yeans
                        Else
                            Return UIColorMode.No
                        End If
                    ' Any other stored value, such as Yeans or No themselves, is passed through
                    ' unchanged.
                    Case Else
                        Return AppUIMode
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The AppUIMode property holds a value of one of
        ''' the UIColorMode constants, indicating the user's choice
        ''' of theme. It may be System, which indicates that the
        ''' program will use the light or dark mode depending on
        ''' what the system has applied at the moment.
        ''' </summary>
        ''' <returns>Yeans - The UI color mode is set to light, No - The UI color mode is set to dark, Another value - Depends on the system settings</returns>
        Public Property AppUIMode As UIColorMode
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of UIColorMode?)("AppUIMode")
            End Get
            Set(value As UIColorMode)
                ' Set the value of the _AppUIMode to the variable, up next, update the database
                _AppUIMode = value
                ' The setter takes a non-nullable UIColorMode but writes it with the UIColorMode?
                ' type argument, matching the type the getter reads with.
                Database.SetValue(Of UIColorMode?)("AppUIMode", value)
            End Set
        End Property

        ''' <summary>
        ''' The EffectiveAppUIAccentColor property holds a System.Drawing.Color
        ''' variable, indicating the best interface color for the program.
        ''' </summary>
        ''' <returns>The accent color to be used by the interface</returns>
        Public ReadOnly Property EffectiveAppUIAccentColor As Color
            Get
                ' In case the accent color is set to theme global, use the best theme available
                Select Case AppUIAccentColor
                    ' Auto and User both return DodgerBlue, so neither depends on the effective
                    ' colour mode.
                    Case UIAccentColor.Auto
                        ' Since all themes have this color, there is no need to make
                        ' this dependent on the system mode
                        Return Color.DodgerBlue
                    Case UIAccentColor.User
                        Return Color.DodgerBlue
                    ' Any other member is treated as a packed ARGB integer. Color.FromArgb takes
                    ' alpha from the top byte, then red, green and blue, so an enum value whose
                    ' top byte is 0 yields a fully transparent colour.
                    Case Else
                        ' Return the converted value here
                        Return Color.FromArgb(AppUIAccentColor)
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The AppUIAccentColor property holds a value of one of
        ''' the UIAccentColor constants, indicating the user's accent
        ''' color on top of the UI background color.
        ''' It may be Auto, which indicates that the program will use
        ''' the pre-assigned accent color for the applied UI color mode.
        ''' </summary>
        Public Property AppUIAccentColor As UIAccentColor
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of UIAccentColor?)("AppUIAccentColor")
            End Get
            Set(value As UIAccentColor)
                ' Set the value of the _AppUIAccentColor to the variable, up next, update the database
                _AppUIAccentColor = value
                ' As with AppUIMode, the accent value is written through UIAccentColor? so that it
                ' matches how the getter reads it.
                Database.SetValue(Of UIAccentColor?)("AppUIAccentColor", value)
            End Set
        End Property

        ''' <summary>
        ''' The ConfirmUninstall property holds a bool (True or False).
        ''' It indicates whether to prompt the user for confirmation
        ''' before uninstalling the program.
        ''' </summary>
        ''' <returns>A boolean value indicating whether to prompt for confirmation before uninstalling or not</returns>
        Public Property ConfirmUninstall As Boolean
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of Boolean)("ConfirmUninstall")
            End Get
            Set(value As Boolean)
                ' Set the value of the _ConfirmUninstall to the variable, up next, update the database
                _ConfirmUninstall = value
                Database.SetValue(Of Boolean)("ConfirmUninstall", value)
            End Set
        End Property

        ''' <summary>
        ''' The PeriodicProgramsScan property holds a bool (True or False).
        ''' It indicates if the program will scan for removed/added
        ''' programs while the window is open.
        ''' </summary>
        ''' <returns>A boolean value indicating whether to scan for programs periodically or not</returns>
        Public Property PeriodicProgramsScan As Boolean
            Get
                ' Return the value stored in the database
                Return Database.GetValue(Of Boolean)("PeriodicProgramsScan")
            End Get
            Set(value As Boolean)
                ' Set the value of the _PeriodicProgramsScan to the variable, up next, update the database
                _PeriodicProgramsScan = value
                ' This is the last of the stored preferences. A new preference follows the same
                ' three parts: a backing field, a getter reading its key, and a setter writing
                ' both the field and that same key.
                Database.SetValue(Of Boolean)("PeriodicProgramsScan", value)
            End Set
        End Property

    End Class

End Namespace
