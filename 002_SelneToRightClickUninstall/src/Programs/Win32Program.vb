' Holds the data for one installed Win32 program as a plain record behind the IProgram interface:
' registry location, display details, size, paths, date, links, file list, modify and repair
' flags, and command lines. Every property is a direct read and write of its own backing field,
' with no checks, conversion or notification, so whatever a caller stores is returned unchanged.
' Value-type fields start at their defaults (zero, False, the minimum Date) and reference-type
' fields at Nothing until assigned, so readers must allow for unset values.
Namespace Programs
    ''' <summary>
    ''' Represents a Win32 program. An instanced class for each program found in Registry.
    ''' </summary>
    Partial Friend Class Win32Program
        Implements IProgram

#Region "INTERFACE (IMPLEMENTS CLASS)"

#Region "Base property"
        ''' <summary>
        ''' Generic : DB program id
        ''' </summary>
        Private _ProgramId As Integer
        ''' <summary>
        ''' Starts at 0 because Integer fields default to zero; the setter accepts any value,
        ''' negatives included.
        ''' </summary>
        Public Property ProgramId As Integer Implements IProgram.ProgramId
            Get
                Return _ProgramId
            End Get
            Set(value As Integer)
                _ProgramId = value
            End Set
        End Property

        ''' <summary>
        ''' W32 Reg path
        ''' </summary>
        Private _RegistryKeyPath As String
        ''' <summary>
        ''' Stored exactly as given; nothing here checks that the path names an existing key or
        ''' joins it with RegistryKeyName.
        ''' </summary>
        Public Property RegistryKeyPath As String Implements IProgram.RegistryKeyPath
            Get
                Return _RegistryKeyPath
            End Get
            Set(value As String)
                _RegistryKeyPath = value
            End Set
        End Property

        ''' <summary>
        ''' W32 Reg URI
        ''' </summary>
        Private _RegistryKeyName As String
        ''' <summary>
        ''' Kept apart from RegistryKeyPath, so any full key location has to be built by the caller
        ''' from the two parts.
        ''' </summary>
        Public Property RegistryKeyName As String Implements IProgram.RegistryKeyName
            Get
                Return _RegistryKeyName
            End Get
            Set(value As String)
                _RegistryKeyName = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg DisplayIcon or DefaultIcon
        ''' </summary>
        Private _DisplayIcon As Image
        ''' <summary>
        ''' Only the Image reference is held; this class neither copies nor disposes it.
        ''' </summary>
        Public Property DisplayIcon As Image Implements IProgram.DisplayIcon
            Get
                Return _DisplayIcon
            End Get
            Set(value As Image)
                _DisplayIcon = value
            End Set
        End Property
        ''' <summary>
        ''' W32 : Reg DisplayName
        ''' </summary>
        Private _DisplayName As String
        ''' <summary>
        ''' Nothing until set; no trimming or empty-string check is applied, so an empty name is
        ''' kept as it is.
        ''' </summary>
        Public Property DisplayName As String Implements IProgram.DisplayName
            Get
                Return _DisplayName
            End Get
            Set(value As String)
                _DisplayName = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg Comments
        ''' </summary>
        Private _Description As String
        Public Property Description As String Implements IProgram.Description
            Get
                Return _Description
            End Get
            Set(value As String)
                _Description = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg Publisher, Manufacturer or ProviderName
        ''' </summary>
        Private _Publisher As String
        Public Property Publisher As String Implements IProgram.Publisher
            Get
                Return _Publisher
            End Get
            Set(value As String)
                _Publisher = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg DisplayVersion
        ''' </summary>
        Private _Version As String
        Public Property Version As String Implements IProgram.Version
            Get
                Return _Version
            End Get
            Set(value As String)
                _Version = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg InstallSize
        ''' </summary>
        Private _InstallSize As Single
        ''' <summary>
        ''' Single keeps about seven significant digits, so very large sizes lose their low digits;
        ''' it starts at 0 and no unit conversion is done here.
        ''' </summary>
        Public Property InstallSize As Single Implements IProgram.InstallSize
            Get
                Return _InstallSize
            End Get
            Set(value As Single)
                _InstallSize = value
            End Set
        End Property

#Region "Path/URI"
        ''' <summary>
        ''' W32 : Reg InstallLocation, InstallSource, or "Contact Information" in Control Panel. Must in "NTFS URI" format.
        ''' </summary>
        Private _InstallLocation As String
        ''' <summary>
        ''' Stored as plain text; the format named in the comment above is not enforced by this
        ''' setter.
        ''' </summary>
        Public Property InstallLocation As String Implements IProgram.InstallLocation
            Get
                Return _InstallLocation
            End Get
            Set(value As String)
                _InstallLocation = value
            End Set
        End Property
        ''' <summary>
        ''' W32 : Reg SourcePath
        ''' </summary>
        Private _InstallSource As String
        Public Property InstallSource As String Implements IProgram.InstallSource
            Get
                Return _InstallSource
            End Get
            Set(value As String)
                _InstallSource = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' W32 : Reg InstallDate
        ''' </summary>
        Private _InstallDate As Date
        ''' <summary>
        ''' Until assigned this holds Date's default, midnight on 1 January of year 1, so comparing
        ''' with Date.MinValue tells whether a date was set.
        ''' </summary>
        Public Property InstallDate As Date Implements IProgram.InstallDate
            Get
                Return _InstallDate
            End Get
            Set(value As Date)
                _InstallDate = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg Contact
        ''' </summary>
        Private _ContactInfo As String
        Public Property ContactInfo As String Implements IProgram.ContactInfo
            Get
                Return _ContactInfo
            End Get
            Set(value As String)
                _ContactInfo = value
            End Set
        End Property


#Region "URI"
        ''' <summary>
        ''' W32 : Reg URLInfoAbout
        ''' </summary>
        Private _InfoUrl As Uri
        ''' <summary>
        ''' The link properties hold Uri objects, so text must be parsed into a Uri before it is
        ''' stored; each starts as Nothing.
        ''' </summary>
        Public Property InfoUrl As Uri Implements IProgram.InfoUrl
            Get
                Return _InfoUrl
            End Get
            Set(value As Uri)
                _InfoUrl = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg URLUpdateInfo
        ''' </summary>
        Private _UpdateUrl As Uri
        Public Property UpdateUrl As Uri Implements IProgram.UpdateUrl
            Get
                Return _UpdateUrl
            End Get
            Set(value As Uri)
                _UpdateUrl = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Reg HelpLink
        ''' </summary>
        Private _HelpUrl As Uri
        Public Property HelpUrl As Uri Implements IProgram.HelpUrl
            Get
                Return _HelpUrl
            End Get
            Set(value As Uri)
                _HelpUrl = value
            End Set
        End Property
#End Region

#Region "Files/Libraries"
        ''' <summary>
        ''' W32 : Reg Comments
        ''' </summary>
        Private _ProgramFiles As List(Of String)
        ''' <summary>
        ''' The getter returns the stored list itself, not a copy, so adding or removing items
        ''' through it changes this program's list; it is Nothing until a list is assigned.
        ''' </summary>
        Public Property ProgramFiles As List(Of String) Implements IProgram.ProgramFiles
            Get
                Return _ProgramFiles
            End Get
            Set(value As List(Of String))
                _ProgramFiles = value
            End Set
        End Property
#End Region

#End Region

#Region "Outputs"
        ''' <summary>
        ''' W32 : Reg NoModify (token)
        ''' </summary>
        Private _NoModify As Boolean
        ''' <summary>
        ''' Starts False, as do NoRepair and WindowsInstaller, until a caller sets it.
        ''' </summary>
        Public Property NoModify As Boolean Implements IProgram.NoModify
            Get
                Return _NoModify
            End Get
            Set(value As Boolean)
                _NoModify = value
            End Set
        End Property
        ''' <summary>
        ''' W32 : Reg NoRepair (token)
        ''' </summary>
        Private _NoRepair As Boolean
        Public Property NoRepair As Boolean Implements IProgram.NoRepair
            Get
                Return _NoRepair
            End Get
            Set(value As Boolean)
                _NoRepair = value
            End Set
        End Property
        ''' <summary>
        ''' W32 program "Modify" command
        ''' </summary>
        Private _ModifyCommandLine As String
        ''' <summary>
        ''' Plain string with no parsing; quoting and arguments are kept exactly as stored.
        ''' </summary>
        Public Property ModifyCommandLine As String Implements IProgram.ModifyCommandLine
            Get
                Return _ModifyCommandLine
            End Get
            Set(value As String)
                _ModifyCommandLine = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : "UninstallString" or "QuietUninstallString" value of the selected program
        ''' </summary>
        Private _UninstallCommandLine As String
        ''' <summary>
        ''' Holds one command line; the property does not record which of the two registry values it
        ''' came from.
        ''' </summary>
        Public Property UninstallCommandLine As String Implements IProgram.UninstallCommandLine
            Get
                Return _UninstallCommandLine
            End Get
            Set(value As String)
                _UninstallCommandLine = value
            End Set
        End Property

        ''' <summary>
        ''' W32 : Pogram uses Windows Installer Engine
        ''' </summary>
        Private _WindowsInstaller As Boolean
        ''' <summary>
        ''' A plain flag kept next to UninstallCommandLine; nothing in this class reads it to choose
        ''' a command.
        ''' </summary>
        Public Property WindowsInstaller As Boolean Implements IProgram.WindowsInstaller
            Get
                Return _WindowsInstaller
            End Get
            Set(value As Boolean)
                _WindowsInstaller = value
            End Set
        End Property

#End Region

#End Region

    End Class

End Namespace
