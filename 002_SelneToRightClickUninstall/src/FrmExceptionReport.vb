' Code-behind for the exception report dialog. Its Load handler sets the window icon from the
' running executable, assigns BtnExit_Click to the base form's OnCloseClick delegate and
' FrmExceptionReport_ThemeChanged to OnThemeChanged, and then calls Show. BtnExit_Click ends the
' program through ExitApp, BtnSend_Click sends the report, BtnContinue_Click closes the report
' alone, BtnRestart_Click starts the program again, and ChkDetails shows the exception text while it
' is checked.
Imports SelneTo.RightClickUninstall.My.Resources
Partial Friend Class FrmExceptionReport

    ''' <summary>
    ''' Variable with path to Error Log file, used to check existence
    ''' of the file before performing possibly unsafe operations
    ''' </summary>
    Private ReadOnly _errorLogPath As String

    ''' <summary>
    ''' Shows the exception and keeps it in the error log beside the program's database.
    ''' </summary>
    Public Sub New(exception As Exception)
        InitializeComponent()
        TxtException.Text = exception.ToString()
        _errorLogPath = IO.Path.Combine(IO.Path.GetDirectoryName(Configuration.AppSettings.Database.FilePath), "Error.log")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(_errorLogPath))
        IO.File.AppendAllText(_errorLogPath, $"{Date.Now:u}{vbCrLf}{exception}{vbCrLf}")
    End Sub

    ''' <summary>
    ''' Handles the Load event of the form.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub FrmExceptionReport_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Set the application icon
        Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)

        ' Set the delegate for the close button
        OnCloseClick = AddressOf BtnExit_Click

        ' Set the delegate for the theme change
        OnThemeChanged = AddressOf FrmExceptionReport_ThemeChanged

        ' Take the stored theme, where the settings can be read
        Try
            UIThemes.ThemeManager.ApplyTheme()
        Catch ex As Exception
        End Try

        ' Show the details as the check box says
        TxtException.Visible = ChkDetails.Checked

        ' Show the form
        Show()

    End Sub

    ''' <summary>
    ''' Target of the OnThemeChanged delegate set in Load; its body is empty, so a theme change runs
    ''' no form-specific code here.
    ''' </summary>
    Private Sub FrmExceptionReport_ThemeChanged()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the BtnExit
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        ' Exit the program
        ExitApp()

    End Sub

    ''' <summary>
    ''' Handles the Click event of the BtnSend
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click

        ' Send the report and show the outcome
        LblMsg.Text = SendReport()

    End Sub

    ''' <summary>
    ''' Posts the exception text and the program's version to the feedback service and returns the
    ''' message that tells the outcome.
    ''' </summary>
    Friend Function SendReport() As String
        Using client As New Net.Http.HttpClient
            Return New FeedbackReport With {.Message = TxtException.Text, .Version = GetType(FrmExceptionReport).Assembly.GetName().Version.ToString()}.Send(client, My.Settings.FeedbackServerUrl)
        End Using
    End Function

    ''' <summary>
    ''' Handles the Click event of the BtnContinue
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click

        ' Close the report and go on with the program
        OnCloseClick = Nothing
        Close()

    End Sub

    ''' <summary>
    ''' Handles the Click event of the BtnRestart
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub BtnRestart_Click(sender As Object, e As EventArgs) Handles BtnRestart.Click

        ' Restart the program
        Application.Restart()

    End Sub

    ''' <summary>
    ''' Handles the CheckedChanged event of the ChkDetails
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub ChkDetails_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDetails.CheckedChanged

        ' Show the details while the box is checked
        TxtException.Visible = ChkDetails.Checked

    End Sub

End Class
