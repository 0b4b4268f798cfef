' Holds data about installed applications and about an update check, with no behaviour of its own.
' Win32App and MicrosoftStoreApp both implement IApplication through the same nine properties,
' from Id to InstallSize, so code written against the interface can list and show either kind
' alike. Each class then adds fields that only its own kind carries: registry and command-line
' details for Win32App, and package identifiers for MicrosoftStoreApp. AppUpdateInfo sits in the
' Updater namespace and carries the result, version, release notes and error details of an update
' check.
Imports System.Drawing
Namespace Applications

    ''' <summary>
    ''' The <see cref="Win32App"/> class is used to store information about Win32 applications.
    ''' </summary>
    Friend Class Win32App
        Implements IApplication

        ''' <summary>
        ''' Id is an Integer in the shared interface, so both application kinds can be keyed by the
        ''' same type; it reads 0 until assigned.
        ''' </summary>
        Public Property Id As Integer Implements IApplication.Id

        ''' <summary>
        ''' Image comes from System.Drawing, which is why that namespace is imported; the property
        ''' is Nothing until an icon is set.
        ''' </summary>
        Public Property DisplayIcon As Image Implements IApplication.DisplayIcon

        Public Property DisplayName As String Implements IApplication.DisplayName

        Public Property Description As String Implements IApplication.Description

        Public Property Publisher As String Implements IApplication.Publisher

        Public Property Version As String Implements IApplication.Version

        Public Property InstallLocation As String Implements IApplication.InstallLocation

        ''' <summary>
        ''' Date is a value type, so an unset InstallDate reads as Date.MinValue rather than
        ''' Nothing; test for that value to tell it apart from a real install date.
        ''' </summary>
        Public Property InstallDate As Date Implements IApplication.InstallDate

        Public Property InstallSize As Single Implements IApplication.InstallSize

        ''' <summary>
        ''' RegistryKeyPath and RegistryKeyName belong to Win32App only and are not part of
        ''' IApplication, so code holding an IApplication has to cast to Win32App to read them.
        ''' </summary>
        Public Property RegistryKeyPath As String

        Public Property RegistryKeyName As String

        Public Property InstallSource As String

        Public Property ContactInfo As String

        ''' <summary>
        ''' InfoUrl, UpdateUrl and HelpUrl are typed as Uri rather than String, so whatever fills
        ''' them has to build a Uri first.
        ''' </summary>
        Public Property InfoUrl As Uri

        Public Property UpdateUrl As Uri

        Public Property HelpUrl As Uri

        ''' <summary>
        ''' ProgramFiles has no initializer, so it is Nothing on a new Win32App until a list is
        ''' assigned.
        ''' </summary>
        Public Property ProgramFiles As List(Of String)

        Public Property NoModify As Boolean

        Public Property NoRepair As Boolean

        Public Property ModifyCommandLine As String

        Public Property UninstallCommandLine As String

        Public Property WindowsInstaller As Boolean

    End Class

    ''' <summary>
    ''' The <see cref="MicrosoftStoreApp"/> class is used to store information about Microsoft Store applications.
    ''' </summary>
    Friend Class MicrosoftStoreApp
        Implements IApplication

        Public Property Id As Integer Implements IApplication.Id

        Public Property DisplayIcon As Image Implements IApplication.DisplayIcon

        Public Property DisplayName As String Implements IApplication.DisplayName

        Public Property Description As String Implements IApplication.Description

        Public Property Publisher As String Implements IApplication.Publisher

        Public Property Version As String Implements IApplication.Version

        Public Property InstallLocation As String Implements IApplication.InstallLocation

        Public Property InstallDate As Date Implements IApplication.InstallDate

        Public Property InstallSize As Single Implements IApplication.InstallSize

        ''' <summary>
        ''' PackageFullName and AppUserModelId are the only members MicrosoftStoreApp adds beyond
        ''' IApplication.
        ''' </summary>
        Public Property PackageFullName As String

        Public Property AppUserModelId As String

    End Class

End Namespace

Namespace Updater

    ''' <summary>
    ''' The <see cref="AppUpdateInfo"/> class is used to store information about updates.
    ''' </summary>
    Friend Class AppUpdateInfo

        ''' <summary>
        ''' The Action property holds an AppUpdateAction value that determines
        ''' whether the program is up to date or needs to be updated.
        ''' </summary>
        ''' <returns>An AppUpdateAction value indicating whether the program is up to date or needs to be updated</returns>
        Public Property Action As AppUpdateAction

        ''' <summary>
        ''' The VersionStr property holds a String, the version number has the following format: W.X.Y.Z
        ''' </summary>
        ''' <returns>A String, the version number has the following format: W.X.Y.Z</returns>
        Public Property VersionStr As String

        ''' <summary>
        ''' The ReleaseNotes field holds a List(of String), with each element being a line of the release notes
        ''' </summary>
        Public ReleaseNotes As List(Of String)

        ''' <summary>
        ''' The ErrorMessage property holds a string.
        ''' It is used in case the heartbeat (update) server fails to respond.
        ''' </summary>
        ''' <returns>A string, with the error message itself</returns>
        Public Property ErrorMessage As String

        ''' <summary>
        ''' The ErrorCode property holds a string.
        ''' It is used in case the heartbeat (update) server fails to respond.
        ''' </summary>
        ''' <returns>A string, with the error code</returns>
        Public Property ErrorCode As String

    End Class

End Namespace
