' Adds form state beside the designer part: an HTTP client, the attached file's path, and normal,
' hover and selected colours.
Imports System.Net.Http

Partial Friend Class FeedbackForm
    Private ReadOnly client As HttpClient
    Private attachedFilePath As String
    Private ReadOnly normalBackColor As Color
    Private ReadOnly hoverBackColor As Color
    Private ReadOnly selectedBackColor As Color
    Private ReadOnly normalForeColor As Color
    Private ReadOnly hoverForeColor As Color
    Private ReadOnly selectedForeColor As Color

    Public Sub New()
        InitializeComponent()
        client = New HttpClient()
        normalBackColor = Color.White
        hoverBackColor = Color.FromName("GradientInactiveCaption")
        selectedBackColor = Color.FromName("GradientInactiveCaption")
        normalForeColor = Color.Empty
        hoverForeColor = SystemColors.HotTrack
        selectedForeColor = SystemColors.Highlight
    End Sub

    ''' <summary>
    ''' The category options: each option box with its label.
    ''' </summary>
    Private Function CategoryOptions() As (Box As SelectablePictureBox, Label As Label)()
        Return {(SuggestionPictureBox, SuggestionLabel), (BugReportPictureBox, BugReportLabel), (QuestionPictureBox, QuestionLabel), (OthersPictureBox, OthersLabel)}
    End Function

    ''' <summary>
    ''' Selects the clicked category's option box and clears the others, so one category is
    ''' selected at a time.
    ''' </summary>
    Private Sub OptionPictureBox_Click(sender As Object, e As EventArgs) Handles SuggestionPictureBox.Click, BugReportPictureBox.Click, QuestionPictureBox.Click, OthersPictureBox.Click
        For Each pair In CategoryOptions()
            pair.Box.Selected = pair.Box Is sender
            pair.Label.ForeColor = If(pair.Box.Selected, selectedForeColor, normalForeColor)
        Next
    End Sub

    Private Sub AttachFileLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles AttachFileLink.LinkClicked
        If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then SetAttachedFile(OpenFileDialog.FileName)
    End Sub

    Private Sub RemoveAttachedFileLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles RemoveAttachedFileLink.LinkClicked
        SetAttachedFile(Nothing)
    End Sub

    ''' <summary>
    ''' Keeps the attached file's path, shows its name, and offers to remove it; Nothing clears it.
    ''' </summary>
    Private Sub SetAttachedFile(path As String)
        attachedFilePath = path
        AttachedFileNameLabel.Text = If(path Is Nothing, String.Empty, IO.Path.GetFileName(path))
        RemoveAttachedFileLink.Visible = path IsNot Nothing
    End Sub

    ''' <summary>
    ''' Sends the form's report on SubmitWorker, with what the program handed over in SharedState,
    ''' showing ProgressPictureBox meanwhile.
    ''' </summary>
    Private Sub SendButton_Click(sender As Object, e As EventArgs) Handles SendButton.Click
        If SubmitWorker.IsBusy Then Return
        Dim selected = CategoryOptions().FirstOrDefault(Function(pair) pair.Box.Selected)
        ProgressPictureBox.Visible = True
        SubmitWorker.RunWorkerAsync(New FeedbackReport With {
            .Message = FeedbackTextBox.Text, .Email = EmailTextBox.Text, .Category = selected.Label?.Text, .Version = AssemblyVersion?.ToString(),
            .OperatingSystem = ActiveContext?.OperatingSystem, .Language = ActiveContext?.Language})
    End Sub

    Private Sub SubmitWorker_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles SubmitWorker.DoWork
        e.Result = DirectCast(e.Argument, FeedbackReport).Send(client, My.Settings.FeedbackServerUrl, attachedFilePath)
    End Sub

    Private Sub SubmitWorker_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles SubmitWorker.RunWorkerCompleted
        ProgressPictureBox.Visible = False
        MessageBox.Show(Me, CStr(e.Result), Text)
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub
End Class
