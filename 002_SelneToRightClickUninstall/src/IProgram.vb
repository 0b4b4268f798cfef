Imports Microsoft.Data.Sqlite

''' <summary>
''' Common properties and methods for a .NET application program (Win32 Only)
''' </summary>
Friend Interface IProgram

    ''' <summary>
    ''' Generic : DB program id
    ''' </summary>
    Property ProgramId() As Integer
    ''' <summary>
    ''' W32 Reg path
    ''' </summary>
    Property RegistryKeyPath() As String
    ''' <summary>
    ''' W32 Reg URI
    ''' </summary>
    Property RegistryKeyName() As String
    ''' <summary>
    ''' W32 : Reg DisplayIcon or DefaultIcon
    ''' </summary>
    Property DisplayIcon() As Image
    ''' <summary>
    ''' W32 : Reg DisplayName
    ''' </summary>
    Property DisplayName() As String
    ''' <summary>
    ''' W32 : Reg Comments
    ''' </summary>
    Property Description() As String
    ''' <summary>
    ''' W32 : Reg Publisher, Manufacturer or ProviderName
    ''' </summary>
    Property Publisher() As String
    ''' <summary>
    ''' W32 : Reg DisplayVersion
    ''' </summary>
    Property Version() As String
    ''' <summary>
    ''' W32 : Reg InstallSize
    ''' </summary>
    Property InstallSize() As Single
    ''' <summary>
    ''' W32 : Reg InstallLocation, InstallSource, or "Contact Information" in Control Panel. Must in "NTFS URI" format.
    ''' </summary>
    Property InstallLocation() As String
    ''' <summary>
    ''' W32 : Reg SourcePath
    ''' </summary>
    Property InstallSource() As String
    ''' <summary>
    ''' W32 : Reg InstallDate
    ''' </summary>
    Property InstallDate() As Date
    ''' <summary>
    ''' W32 : Reg Contact
    ''' </summary>
    Property ContactInfo() As String
    ''' <summary>
    ''' W32 : Reg URLInfoAbout
    ''' </summary>
    Property InfoUrl() As Uri
    ''' <summary>
    ''' W32 : Reg URLUpdateInfo
    ''' </summary>
    Property UpdateUrl() As Uri
    ''' <summary>
    ''' W32 : Reg HelpLink
    ''' </summary>
    Property HelpUrl() As Uri
    ''' <summary>
    ''' W32 : Reg Comments
    ''' </summary>
    Property ProgramFiles() As List(Of String)
    ''' <summary>
    ''' W32 : Desinstallation output library (token)
    ''' </summary>
    Property NoModify As Boolean
    ''' <summary>
    ''' W32 : Desinstallation output repair (token)
    ''' </summary>
    Property NoRepair As Boolean
    ''' <summary>
    ''' W32 program "Modify" command
    ''' </summary>
    Property ModifyCommandLine() As String

    ''' <summary>
    ''' W32 : "UninstallString" or "QuietUninstallString" value of the selected program
    ''' </summary>
    Property UninstallCommandLine() As String
    ''' <summary>
    ''' W32 : Pogram uses Windows Installer Engine
    ''' </summary>
    Property WindowsInstaller As Boolean

    ''' <summary>
    ''' W32 : Launchs the program uninstaller
    ''' </summary>
    Function RunUninstaller(ByRef errInfo As Exception) As Integer
    ''' <summary>
    ''' Generic : INSERT/UPDATE DB record
    ''' </summary>
    Function Save(sqlCon As SqliteConnection, ByRef errInfo As Exception) As Boolean

End Interface
