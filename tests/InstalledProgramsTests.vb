' Tests of scanning the installed programs, of the right-click uninstall command, and of the
' uninstall and search windows, against registry entries that each test writes and Dispose
' deletes. Scan returns the description label only after a click on the scan link has filled it
' again, so the text belongs to that scan. Programs are looked up by the path of a file, and each
' test that opens a program's window scans first.
Imports Microsoft.Win32
Imports SelneTo.RightClickUninstall
Imports SelneTo.RightClickUninstall.Configuration
Imports SelneTo.RightClickUninstall.Programs

' Made-up uninstall entries in Mono's registry: one with a folder and an uninstall command that
' removes it, one whose folder is missing, and one without a name that a scan skips.
Public Class InstalledProgramsTests
    Implements IDisposable

    Private Const UninstallKey As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall\"
    ''' <summary>
    ''' _folder lies under a new GUID, so each test instance has its own; the tests never create
    ''' _missingFolder.
    ''' </summary>
    Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "rcu-tests", Guid.NewGuid().ToString("N"), "Tool")
    Private ReadOnly _file As String = IO.Path.Combine(_folder, "tool.exe")
    Private ReadOnly _missingFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "rcu-tests", "no-such-folder")

    Public Sub New()
        UseFreshDatabase()
        IO.Directory.CreateDirectory(_folder)
        IO.File.WriteAllText(_file, "")
        ' Only this entry's uninstall command removes something real, _folder itself, which the
        ' uninstall test checks for.
        WriteEntry("RcuTest.Tool", "Test Tool", _folder, $"/bin/rm -r ""{_folder}""")
        WriteEntry("RcuTest.Gone", "Gone Tool", _missingFolder, "/bin/true")
        ' This entry is written with no DisplayName and is expected to be skipped, so three
        ' entries give a count of 2.
        WriteEntry("RcuTest.Nameless", Nothing, _folder, "/bin/true")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
        For Each name In {"RcuTest.Tool", "RcuTest.Gone", "RcuTest.Nameless", "RcuTest.Later"}
            Registry.CurrentUser.DeleteSubKeyTree(UninstallKey & name, False)
        Next
        ' This also removes the right-click command that the toggle test writes.
        Registry.CurrentUser.DeleteSubKeyTree(FrmMain.UNINSTALL_CMD_REG_KEY, False)
    End Sub

    Private Shared Sub WriteEntry(name As String, displayName As String, folder As String, uninstall As String)
        Using key = Registry.CurrentUser.CreateSubKey(UninstallKey & name)
            If displayName IsNot Nothing Then key.SetValue("DisplayName", displayName)
            key.SetValue("Publisher", "Test Publisher")
            key.SetValue("InstallLocation", folder)
            key.SetValue("InstallDate", "20240131")
            ' The uninstall window shows 2048 as "2 MB".
            key.SetValue("EstimatedSize", 2048)
            key.SetValue("UninstallString", uninstall)
        End Using
    End Sub

    Private Shared Function Scan(form As FrmMain) As String
        form.LblProgramsDescription.Text = ""
        ClickLink(form.LnkScanPrograms)
        ' The label was emptied first, so the wait does not end on the previous scan's text.
        WaitFor(Function() form.LblProgramsDescription.Text <> "")
        Return form.LblProgramsDescription.Text
    End Function

    Private Shared Function FieldImage(form As FrmMain, field As String) As Image
        ' Reads a private Image field of FrmMain by reflection, so that the status pictures can be
        ' compared by reference with Assert.Same.
        Return DirectCast(GetType(FrmMain).GetField(field, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), Image)
    End Function

    <Fact>
    Public Sub ScanStoresEachNamedEntryAndUpdatesItsRecordOnTheNextScan()
        Using form = StartMainWindow()
            Assert.Equal("2 installed programs found.", Scan(form))
            Assert.Same(FieldImage(form, "_imgChecked"), form.PicProgramsCacheStatus.Image)
            Assert.Equal(100, form.ProgressBarScanPrograms.Value)
            Dim first = ProgramsManager.FindProgram(_file)
            Assert.Equal("Test Tool", first.DisplayName)
            ' A path inside an install location finds its entry even when that folder does not
            ' exist. A sibling folder whose name merely starts with _folder finds nothing.
            Assert.Equal(_missingFolder, ProgramsManager.FindProgram(IO.Path.Combine(_missingFolder, "x")).InstallLocation)
            Assert.Null(ProgramsManager.FindProgram(IO.Path.Combine(_folder & "2", "x")))

            ' Renaming the entry and scanning again keeps the record's Id and updates its
            ' DisplayName.
            Registry.CurrentUser.CreateSubKey(UninstallKey & "RcuTest.Tool").SetValue("DisplayName", "Test Tool 2")
            Assert.Equal("2 installed programs found.", Scan(form))
            Dim again = ProgramsManager.FindProgram(_file)
            Assert.Equal(first.Id, again.Id)
            Assert.Equal("Test Tool 2", again.DisplayName)
        End Using
    End Sub

    <Fact>
    Public Sub PeriodicScanRepeatsWhileTheWindowIsOpen()
        ' The stored setting makes the window scan repeatedly, so an entry added later must show
        ' in the count without a click.
        Dim config As New AppConfiguration With {.PeriodicProgramsScan = True}
        Using form = StartMainWindow()
            Assert.True(WaitFor(Function() form.LblProgramsDescription.Text = "2 installed programs found."))
            WriteEntry("RcuTest.Later", "Later Tool", _folder, "/bin/true")
            Assert.True(WaitFor(Function() form.LblProgramsDescription.Text = "3 installed programs found."))
        End Using
    End Sub

    <Fact>
    Public Sub ToggleLinkAddsAndRemovesTheRightClickCommand()
        Using form = StartMainWindow()
            ' Without the command the status shows the alert image. One click writes a command
            ' whose value ends in a quoted %1, and a second click deletes the key.
            Assert.Same(FieldImage(form, "_imgAlert"), form.PicUninstallCmdStatus.Image)
            ClickLink(form.LnkToggleUninstallCmd)
            Using command = Registry.CurrentUser.OpenSubKey(FrmMain.UNINSTALL_CMD_REG_KEY & "\command")
                Assert.EndsWith("""%1""", CStr(command.GetValue("")))
            End Using
            Assert.Same(FieldImage(form, "_imgChecked"), form.PicUninstallCmdStatus.Image)
            ClickLink(form.LnkToggleUninstallCmd)
            Assert.Null(Registry.CurrentUser.OpenSubKey(FrmMain.UNINSTALL_CMD_REG_KEY))
            Assert.Same(FieldImage(form, "_imgAlert"), form.PicUninstallCmdStatus.Image)
        End Using
    End Sub

    <Fact>
    Public Sub StartedWithAFileOpensItsProgramsUninstallScreenWhichUninstallsAfterAsking()
        ' The scan runs before the window opens, so StartProgram finds the file's program and
        ' opens FrmUninstallProgram.
        Call New ProgramsManager().ScanPrograms()
        Dim config As New AppConfiguration With {.ConfirmUninstall = True}
        Using form = Assert.IsType(Of FrmUninstallProgram)(StartProgram(_file))
            Assert.Equal("Test Tool", form.LblDisplayName.Text)
            Assert.Equal("Test Publisher", form.LblPublisher.Text)
            Assert.Equal("2 MB", form.LblInstallSize.Text)
            Assert.Equal(New Date(2024, 1, 31).ToShortDateString(), form.LblInstallDate.Text)
            Assert.Equal(_folder, form.LnkInstallLocation.Text)

            ' With ConfirmUninstall on, the click only opens a modal question; once that is
            ' dismissed the folder is still there. With it off, the uninstall command runs at
            ' once, removes the folder and disables the button.
            Assert.NotNull(AnswerModal(Sub() form.BtnUninstall.PerformClick()))
            Assert.True(IO.Directory.Exists(_folder))
            config.ConfirmUninstall = False
            form.BtnUninstall.PerformClick()
            Assert.False(IO.Directory.Exists(_folder))
            Assert.Equal("Test Tool was uninstalled.", form.LblConfirmUninstall.Text)
            Assert.False(form.BtnUninstall.Enabled)
            form.BtnCancel.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub MissingFolderLinkShowsTheMessage()
        Call New ProgramsManager().ScanPrograms()
        Using form = Assert.IsType(Of FrmUninstallProgram)(StartProgram(IO.Path.Combine(_missingFolder, "x")))
            ' A link to a folder that does not exist opens a message box, whose text MessageText
            ' reads.
            Dim message = AnswerModal(Sub() ClickLink(form.LnkInstallLocation))
            Assert.Contains("the folder cannot be found", MessageText(message))
        End Using
    End Sub

    <Fact>
    Public Sub StartedWithAnUnknownFileOpensTheSearchWhoseScanFindsItsProgram()
        Dim file = IO.Path.Combine(_missingFolder, "x")
        Using form = Assert.IsType(Of FrmSearchProgram)(StartProgram(file))
            Call New ProgramsManager().ScanPrograms()
            ClickLink(form.LnkScanPrograms)
            Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of FrmUninstallProgram).Any()))
            Assert.Equal("Gone Tool", Application.OpenForms.OfType(Of FrmUninstallProgram).Single().LblDisplayName.Text)
        End Using
        ' With the entry gone and a fresh database, no program holds the same file, and the search
        ' window says so.
        Registry.CurrentUser.DeleteSubKeyTree(UninstallKey & "RcuTest.Gone")
        UseFreshDatabase()
        Using form = Assert.IsType(Of FrmSearchProgram)(StartProgram(file))
            ClickLink(form.LnkScanPrograms)
            Assert.True(WaitFor(Function() form.LblInfo.Text = "No installed program holds this file."))
        End Using
    End Sub

    <Fact>
    Public Sub UninstallCommandThatFailsOrCannotStartReportsIt()
        Dim errInfo As Exception = Nothing
        ' RunUninstaller returns the command's exit code and leaves errInfo Nothing; a command
        ' that cannot start gives -1 and sets errInfo.
        Assert.Equal(3, New Win32Program With {.UninstallCommandLine = "/bin/sh -c ""exit 3"""}.RunUninstaller(errInfo))
        Assert.Null(errInfo)
        Assert.Equal(-1, New Win32Program With {.UninstallCommandLine = """/no/such/uninstaller"" /quiet"}.RunUninstaller(errInfo))
        Assert.NotNull(errInfo)
    End Sub

    Private Shared Function MessageText(box As Form) As String
        ' Reads the message text through the box's non-public field msgbox_text.
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
    End Function

End Class
