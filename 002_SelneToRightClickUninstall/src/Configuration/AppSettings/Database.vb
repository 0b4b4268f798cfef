' The program's own store, an SQLite file in the user's application-data folder: the settings, one
' value per key, and the scanned programs.
Imports Microsoft.Data.Sqlite

Namespace Configuration.AppSettings

    Friend Module Database

        ''' <summary>
        ''' The database file; a test may point it elsewhere.
        ''' </summary>
        Friend Property FilePath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SelneTo", "RightClickUninstall", "RightClickUninstall.db")

        ''' <summary>
        ''' Opens the database, creating the file and its tables when missing, with the colour mode and
        ''' accent colour that the program starts with: those of the system.
        ''' </summary>
        Friend Function Open() As SqliteConnection
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FilePath))
            Dim con As New SqliteConnection("Data Source=" & FilePath)
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = "CREATE TABLE IF NOT EXISTS Settings (Key TEXT PRIMARY KEY, Value TEXT);" &
                    "INSERT OR IGNORE INTO Settings (Key, Value) VALUES ('AppUIMode', 'System'), ('AppUIAccentColor', 'Auto');" &
                    "CREATE TABLE IF NOT EXISTS Programs (ProgramId INTEGER PRIMARY KEY AUTOINCREMENT, RegistryKeyPath TEXT UNIQUE, RegistryKeyName TEXT, DisplayName TEXT, Publisher TEXT, Version TEXT, InstallLocation TEXT, InstallSource TEXT, InstallDate TEXT, InstallSize REAL, UninstallCommandLine TEXT);"
                cmd.ExecuteNonQuery()
            End Using
            Return con
        End Function

        ''' <summary>
        ''' The value stored under the key, or the type's default (Nothing for a nullable) when
        ''' the key was never set.
        ''' </summary>
        Friend Function GetValue(Of T)(key As String) As T
            Using con = Open(), cmd = con.CreateCommand()
                cmd.CommandText = "SELECT Value FROM Settings WHERE Key = $key"
                cmd.Parameters.AddWithValue("$key", key)
                Dim stored = cmd.ExecuteScalar()
                If stored Is Nothing OrElse TypeOf stored Is DBNull Then Return Nothing
                Dim valueType As Type = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
                If valueType.IsEnum Then Return CType([Enum].Parse(valueType, CStr(stored)), T)
                Return CType(Convert.ChangeType(stored, valueType, Globalization.CultureInfo.InvariantCulture), T)
            End Using
        End Function

        Friend Sub SetValue(Of T)(key As String, value As T)
            Using con = Open(), cmd = con.CreateCommand()
                cmd.CommandText = "INSERT OR REPLACE INTO Settings (Key, Value) VALUES ($key, $value)"
                cmd.Parameters.AddWithValue("$key", key)
                cmd.Parameters.AddWithValue("$value", If(value Is Nothing, CObj(DBNull.Value), Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

    End Module

End Namespace
