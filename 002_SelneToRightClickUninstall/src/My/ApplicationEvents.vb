' The program's answers to the application framework's events.
Imports Microsoft.VisualBasic.ApplicationServices
Imports SelneTo.RightClickUninstall.Programs

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' FrmMain; or, started with a file path by the right-click command, the uninstall screen of
        ''' the scanned program that holds the file, else the search screen for that file.
        ''' </summary>
        Friend Shared Function CreateStartForm(args As IList(Of String)) As Form
            If args.Count = 0 Then Return New FrmMain
            Dim app = ProgramsManager.FindProgram(args(0))
            If app IsNot Nothing Then Return New FrmUninstallProgram(app)
            Return New FrmSearchProgram(args(0))
        End Function

        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            Dim report As New FrmExceptionReport(e.Exception)
            report.Show()
        End Sub

    End Class

End Namespace
