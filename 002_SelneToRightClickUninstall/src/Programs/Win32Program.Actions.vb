' What a Win32Program does: run its uninstaller, and keep its record in the program's database.
Imports Microsoft.Data.Sqlite

Namespace Programs
    Partial Friend Class Win32Program

        ''' <summary>
        ''' Starts the uninstall command, waits for it and returns its exit code; a command that
        ''' cannot be started returns -1 with errInfo set.
        ''' </summary>
        Public Function RunUninstaller(ByRef errInfo As Exception) As Integer Implements IProgram.RunUninstaller
            Try
                Dim cmd As String = UninstallCommandLine.Trim()
                Dim fileEnd As Integer = If(cmd.StartsWith(""""), cmd.IndexOf(""""c, 1), cmd.IndexOf(" "c))
                If fileEnd < 0 Then fileEnd = cmd.Length
                Dim file As String = cmd.Substring(0, fileEnd).Trim(""""c)
                Dim args As String = If(fileEnd < cmd.Length, cmd.Substring(fileEnd + 1).Trim(), "")
                Using proc = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False})
                    proc.WaitForExit()
                    Return proc.ExitCode
                End Using
            Catch ex As Exception
                errInfo = ex
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Inserts the program's record, or updates the one already kept for its registry key,
        ''' and takes its ProgramId from it.
        ''' </summary>
        Public Function Save(sqlCon As SqliteConnection, ByRef errInfo As Exception) As Boolean Implements IProgram.Save
            Try
                Using cmd = sqlCon.CreateCommand()
                    cmd.CommandText = "INSERT INTO Programs (RegistryKeyPath, RegistryKeyName, DisplayName, Publisher, Version, InstallLocation, InstallSource, InstallDate, InstallSize, UninstallCommandLine) " &
                        "VALUES ($path, $name, $displayName, $publisher, $version, $location, $source, $date, $size, $uninstall) " &
                        "ON CONFLICT(RegistryKeyPath) DO UPDATE SET RegistryKeyName = $name, DisplayName = $displayName, Publisher = $publisher, Version = $version, InstallLocation = $location, " &
                        "InstallSource = $source, InstallDate = $date, InstallSize = $size, UninstallCommandLine = $uninstall;" &
                        "SELECT ProgramId FROM Programs WHERE RegistryKeyPath = $path"
                    For Each p In {("$path", CObj(RegistryKeyPath)), ("$name", RegistryKeyName), ("$displayName", DisplayName), ("$publisher", Publisher), ("$version", Version),
                                   ("$location", InstallLocation), ("$source", InstallSource), ("$date", InstallDate.ToString("yyyy-MM-dd")), ("$size", InstallSize), ("$uninstall", UninstallCommandLine)}
                        cmd.Parameters.AddWithValue(p.Item1, If(p.Item2, DBNull.Value))
                    Next
                    ProgramId = CInt(cmd.ExecuteScalar())
                End Using
                Return True
            Catch ex As Exception
                errInfo = ex
                Return False
            End Try
        End Function

    End Class
End Namespace
