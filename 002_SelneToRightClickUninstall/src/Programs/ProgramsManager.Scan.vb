' Reads the uninstall entries of the current user and of the machine into the database, and finds
' the scanned program that a file belongs to.
Imports Microsoft.Win32
Imports SelneTo.RightClickUninstall.Configuration.AppSettings

Namespace Programs
    Partial Friend Class ProgramsManager

        ''' <summary>
        ''' Saves every entry that has a name and an uninstall command, reporting the share of the
        ''' entries read so far, and returns how many were saved.
        ''' </summary>
        Friend Function ScanPrograms(Optional progress As Action(Of Integer) = Nothing) As Integer
            ' Both counters are instance fields reset at every call, so the same ProgramsManager
            ' can scan again.
            _programsCount = 0
            _savedProgramsCount = 0
            Dim roots As New List(Of RegistryKey)
            ' The current user is read first, then the machine, and a hive without the uninstall
            ' key is skipped. _programsCount sums the subkeys of both: for example, 40 plus 160
            ' gives 200.
            For Each hive In {Registry.CurrentUser, Registry.LocalMachine}
                Dim root = hive.OpenSubKey(UNINSTALL_REG_KEY)
                If root IsNot Nothing Then roots.Add(root) : _programsCount += root.SubKeyCount
            Next
            Dim read As Integer = 0
            ' One connection serves every Save in the scan.
            Using con = Database.Open()
                For Each root In roots
                    For Each name In root.GetSubKeyNames()
                        Using key = root.OpenSubKey(name)
                            Dim program = ReadProgram(key, name)
                            Dim errInfo As Exception = Nothing
                            ' A failed Save is not counted; its error is dropped and the scan
                            ' moves on to the next entry.
                            If program IsNot Nothing AndAlso program.Save(con, errInfo) Then _savedProgramsCount += 1
                        End Using
                        read += 1
                        ' read also counts skipped entries, so progress reaches 100 at the last
                        ' one: with 200 entries, 50 read gives 5000 \ 200 = 25. Math.Max keeps the
                        ' divisor at least 1.
                        progress?.Invoke(read * 100 \ Math.Max(1, _programsCount))
                    Next
                    root.Dispose()
                Next
            End Using
            Return _savedProgramsCount
        End Function

        ''' <summary>
        ''' The entry as a Win32Program, or Nothing for an entry without a name or uninstall command.
        ''' </summary>
        Private Shared Function ReadProgram(key As RegistryKey, name As String) As Win32Program
            Dim text = Function(valueName As String) CStr(key.GetValue(valueName, Nothing))
            ' The quiet uninstall string wins when present. An entry whose name is blank, or whose
            ' two commands are both missing or blank, is dropped.
            Dim uninstall As String = If(text("QuietUninstallString"), text("UninstallString"))
            If String.IsNullOrWhiteSpace(text("DisplayName")) OrElse String.IsNullOrWhiteSpace(uninstall) Then Return Nothing
            ' EstimatedSize is divided by 1024, so 51200 becomes 50, and a missing value gives 0.
            Dim program As New Win32Program With {
                .RegistryKeyPath = key.Name, .RegistryKeyName = name, .DisplayName = text("DisplayName"), .Publisher = text("Publisher"),
                .Version = text("DisplayVersion"), .InstallLocation = text("InstallLocation"), .InstallSource = text("InstallSource"),
                .Description = text("Comments"), .ContactInfo = text("Contact"), .ModifyCommandLine = text("ModifyPath"), .UninstallCommandLine = uninstall,
                .NoModify = CInt(key.GetValue("NoModify", 0)) = 1, .NoRepair = CInt(key.GetValue("NoRepair", 0)) = 1,
                .WindowsInstaller = CInt(key.GetValue("WindowsInstaller", 0)) = 1,
                .InstallSize = CSng(CInt(key.GetValue("EstimatedSize", 0)) / 1024.0F)}
            Dim installDate As Date
            ' Only eight digits in year, month, day order parse; anything else leaves InstallDate
            ' unset.
            If Date.TryParseExact(text("InstallDate"), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, installDate) Then program.InstallDate = installDate
            Dim url As Uri = Nothing
            ' Each link is kept only when it is an absolute URI; url is reused across the three
            ' calls.
            If Uri.TryCreate(text("URLInfoAbout"), UriKind.Absolute, url) Then program.InfoUrl = url
            If Uri.TryCreate(text("URLUpdateInfo"), UriKind.Absolute, url) Then program.UpdateUrl = url
            If Uri.TryCreate(text("HelpLink"), UriKind.Absolute, url) Then program.HelpUrl = url
            ' DisplayIcon may carry more after the path. The part before the first separatorComma,
            ' with its quotes stripped, is the file that is checked and read for its icon.
            Dim iconPath As String = If(text("DisplayIcon"), "").Split(separatorComma)(0).Trim(""""c)
            If IO.File.Exists(iconPath) Then program.DisplayIcon = Icon.ExtractAssociatedIcon(iconPath).ToBitmap()
            Return program
        End Function

        ''' <summary>
        ''' The scanned program whose install location holds the file, or Nothing; its icon is the
        ''' file's, when the file is there.
        ''' </summary>
        Friend Shared Function FindProgram(filePath As String) As Win32App
            Using con = Database.Open(), cmd = con.CreateCommand()
                ' A match needs the file path to start with the install location plus one
                ' separator, so C:\Apps\Tool matches C:\Apps\Tool\a.exe but not
                ' C:\Apps\Toolkit\a.exe. Trailing separators are trimmed first, and the longest
                ' location wins.
                cmd.CommandText = "SELECT ProgramId, DisplayName, Publisher, Version, InstallLocation, InstallDate, InstallSize, UninstallCommandLine, RegistryKeyPath FROM Programs " &
                    "WHERE InstallLocation <> '' AND substr($file, 1, length(rtrim(InstallLocation, $sep)) + 1) = rtrim(InstallLocation, $sep) || $sep ORDER BY length(InstallLocation) DESC"
                ' GetFullPath turns a relative path into an absolute one before the comparison,
                ' which SQLite makes case-sensitive by default.
                cmd.Parameters.AddWithValue("$file", IO.Path.GetFullPath(filePath))
                cmd.Parameters.AddWithValue("$sep", IO.Path.DirectorySeparatorChar.ToString())
                Using reader = cmd.ExecuteReader()
                    If Not reader.Read() Then Return Nothing
                    Dim installDate As Date
                    ' A NULL or unparsable date leaves Date's default value.
                    Date.TryParse(If(reader.IsDBNull(5), "", reader.GetString(5)), installDate)
                    ' Columns are read by position, so they must follow the order of the SELECT.
                    Return New Win32App With {.Id = reader.GetInt32(0), .DisplayName = reader.GetString(1), .Publisher = If(reader.IsDBNull(2), "", reader.GetString(2)),
                        .Version = If(reader.IsDBNull(3), "", reader.GetString(3)), .InstallLocation = reader.GetString(4), .InstallDate = installDate,
                        .InstallSize = CSng(reader.GetDouble(6)), .UninstallCommandLine = reader.GetString(7), .RegistryKeyPath = reader.GetString(8),
                        .DisplayIcon = If(IO.File.Exists(filePath), Icon.ExtractAssociatedIcon(filePath).ToBitmap(), Nothing)}
                End Using
            End Using
        End Function

    End Class
End Namespace
