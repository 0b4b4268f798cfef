Imports SelneTo.RightClickUninstall

Public Class SharedFormsTests

    Public Sub New()
        UseFreshDatabase()
    End Sub

    <Fact>
    Public Sub FeedbackMenuItemOpensFeedbackFormWithItsOptions()
        Using main = StartMainWindow()
            ' AnswerModal hands over the first new visible window, here the feedback form itself,
            ' and closes it right after the callback, so every check on the form must sit inside
            ' the callback.
            Dim feedback = AnswerModal(Sub() main.MnuItmFeedback.PerformClick(), Sub(f)
                Dim form = Assert.IsType(Of FeedbackForm)(f)
                Assert.NotNull(form.SuggestionPictureBox.Image)
                Assert.NotNull(form.BugReportPictureBox.Image)
                Assert.Equal("Suggestion", form.SuggestionLabel.Text)
            End Sub)
            Assert.NotNull(feedback)
        End Using
    End Sub

    <Fact>
    Public Sub FeedbackOptionsSelectOneCategoryAtATime()
        Using form As New FeedbackForm
            form.Show()
            ' Clicking Suggestion and then Question checks that a second choice clears the first.
            Raise(form.SuggestionPictureBox, "OnClick")
            Raise(form.QuestionPictureBox, "OnClick")
            Assert.True(form.QuestionPictureBox.Selected)
            Assert.False(form.SuggestionPictureBox.Selected)
            Assert.False(form.BugReportPictureBox.Selected)
            Assert.False(form.OthersPictureBox.Selected)
        End Using
    End Sub

    <Fact>
    Public Sub FeedbackAttachesAndRemovesAFile()
        Using form As New FeedbackForm
            form.Show()
            Dim file = IO.Path.GetTempFileName()
            ' The dialog names neither control, so the file name box is found as the combo box
            ' whose top lies within 10 pixels of the "File name:" label.
            AnswerModal(Sub() ClickLink(form.AttachFileLink), Sub(dialog)
                Dim nameLabel = dialog.Controls.OfType(Of Label)().First(Function(l) l.Text = "File name:")
                dialog.Controls.OfType(Of ComboBox)().First(Function(c) Math.Abs(c.Top - nameLabel.Top) < 10).Text = file
                dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End Sub)
            Assert.Equal(IO.Path.GetFileName(file), form.AttachedFileNameLabel.Text)
            Assert.True(form.RemoveAttachedFileLink.Visible)
            ClickLink(form.RemoveAttachedFileLink)
            Assert.Equal("", form.AttachedFileNameLabel.Text)
            Assert.False(form.RemoveAttachedFileLink.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FeedbackSendsItsFieldsAndFileAndTellsTheOutcome()
        Dim reports As String = Nothing
        Dim config As New Configuration.AppConfiguration
        config.ExtendFeedbackInfo = True
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "attached content")
        Dim service = StartFeedbackService(reports)
        Try
            Using main = StartMainWindow()
                main.MnuItmFeedback.PerformClick()
                Dim form = Application.OpenForms.OfType(Of FeedbackForm).Single()
                form.FeedbackTextBox.Text = "The list is empty"
                form.EmailTextBox.Text = "user@example.org"
                Raise(form.BugReportPictureBox, "OnClick")
                ' SetAttachedFile is not public, so reflection attaches the file without going
                ' through the dialog.
                form.GetType().GetMethod("SetAttachedFile", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {file})
                Dim said As String = Nothing
                ' Each send clicks Send and stores the message box text in said, so the three
                ' outcomes below can be checked in turn.
                Dim send = Sub() AnswerModal(Sub() form.SendButton.PerformClick(), Sub(box) said = MessageText(box))

                send()
                Assert.Equal(TextResources.BugReportSentMessage, said)
                Dim report = IO.File.ReadAllText(IO.Directory.GetFiles(reports).Single())
                ' The report must carry the text, the e-mail, the category, "1.0.0", the OS
                ' version, and the file's name and content.
                For Each part In {"The list is empty", "user@example.org", "Bug report", "1.0.0", Environment.OSVersion.VersionString, IO.Path.GetFileName(file), "attached content"}
                    Assert.Contains(part, report)
                Next

                form.FeedbackTextBox.Text = ""
                send()
                Assert.Equal(TextResources.ServerOfflineMessage, said)
                ' After the empty-text send, the folder still holds only the first report.
                Assert.Single(IO.Directory.GetFiles(reports))

                service.Kill()
                service.WaitForExit()
                form.FeedbackTextBox.Text = "Again"
                send()
                Assert.Equal(TextResources.NetworkErrorMessage, said)
            End Using
        Finally
            If Not service.HasExited Then service.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub CloseButtonClosesFeedbackForm()
        ' No Using here, because the check needs the Close button itself to dispose the form.
        Dim form As New FeedbackForm
        form.Show()
        form.CloseButton.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ErrorReportFormOpens()
        Using form As New ErrorReportForm
            form.Show()
            Assert.True(form.Visible)
            Assert.NotEmpty(form.Controls)
        End Using
    End Sub

End Class
