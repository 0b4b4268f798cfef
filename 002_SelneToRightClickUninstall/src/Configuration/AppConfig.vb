' Holds the application's user settings in memory: language, error-reporting flags, debug mode,
' colour mode, accent colour, uninstall confirmation and periodic rescans. Each property reads and
' writes its own private field with no checks, conversion or side effects, so a value is returned
' exactly as it was stored. Until set, Booleans are False and the string is Nothing. The colour
' mode has two getters over one field, and the accent colour enum is turned into a Color through
' its member name.
Namespace Configuration
    ''' <summary>
    ''' Parameters defined in the configuration file
    ''' </summary>
    Friend Class AppConfig

#Region "INTERFACE"
        'Language
        Private _AppLang As String
        ''' <summary>
        ''' Accepts any string, including Nothing or empty; nothing here ties it to an available
        ''' translation.
        ''' </summary>
        Public Property AppLang As String
            Get
                Return _AppLang
            End Get
            Set(value As String)
                _AppLang = value
            End Set
        End Property

#Region "Error Reporting"
        'AutoSendError
        Private _AutoSendError As Boolean
        ''' <summary>
        ''' Both error-reporting flags start False until assigned, because Boolean fields default to
        ''' False.
        ''' </summary>
        Public Property AutoSendError As Boolean
            Get
                Return _AutoSendError
            End Get
            Set(value As Boolean)
                _AutoSendError = value
            End Set
        End Property
        'ExtendFeedbackInfo
        Private _ExtendFeedbackInfo As Boolean
        Public Property ExtendFeedbackInfo As Boolean
            Get
                Return _ExtendFeedbackInfo
            End Get
            Set(value As Boolean)
                _ExtendFeedbackInfo = value
            End Set
        End Property
#End Region

#Region "Advanced"
        'DebugModeEnabled
        Private _DebugModeEnabled As Boolean
        Public Property DebugModeEnabled As Boolean
            Get
                Return _DebugModeEnabled
            End Get
            Set(value As Boolean)
                _DebugModeEnabled = value
            End Set
        End Property
#End Region

#End Region

#Region "Interface parameters"
        'AppUIMode
        Private _AppUIMode As UIColorMode
        ''' <summary>
        ''' Reads the same field as AppUIMode, giving callers a get-only way to read the current
        ''' colour mode.
        ''' </summary>
        Public ReadOnly Property GetAppUIMode() As UIColorMode
            Get
                Return _AppUIMode
            End Get
        End Property
        Public Property AppUIMode() As UIColorMode
            Get
                Return _AppUIMode
            End Get
            Set(value As UIColorMode)
                _AppUIMode = value
            End Set
        End Property
        'AppUIAccentColor
        Private _AppUIAccentColor As UIAccentColor
        Public ReadOnly Property GetAppUIAccentColor() As Color
            Get
                ' The enum member's name is passed to Color.FromName, so a member named like a
                ' known colour, such as Red, maps to that colour; a name that is not a known
                ' colour gives a Color whose ARGB parts are all zero, which draws as transparent.
                Return Color.FromName([Enum].GetName(GetType(UIAccentColor), _AppUIAccentColor))
            End Get
        End Property
        Public Property AppUIAccentColor() As UIAccentColor
            Get
                Return _AppUIAccentColor
            End Get
            Set(value As UIAccentColor)
                _AppUIAccentColor = value
            End Set
        End Property
#End Region

#Region "Settings"

        'ConfirmUninstall
        Private _ConfirmUninstall As Boolean
        ''' <summary>
        ''' Holds only the preference; setting it neither asks the user anything nor starts an
        ''' uninstall.
        ''' </summary>
        Public Property ConfirmUninstall As Boolean
            Get
                Return _ConfirmUninstall
            End Get
            Set(value As Boolean)
                _ConfirmUninstall = value
            End Set
        End Property

        'PeriodicProgramsScan
        Private _PeriodicProgramsScan As Boolean
        ''' <summary>
        ''' Changing this flag only stores it; no scan or schedule is created or removed here.
        ''' </summary>
        Public Property PeriodicProgramsScan As Boolean
            Get
                Return _PeriodicProgramsScan
            End Get
            Set(value As Boolean)
                _PeriodicProgramsScan = value
            End Set
        End Property

#End Region

    End Class
End Namespace
