' Checks that the start form, created with no command-line arguments, is the main window and
' becomes visible.
Imports SelneTo.RightClickUninstall

Public Class MainWindowTests

    Public Sub New()
        UseFreshDatabase()
    End Sub

    <Fact>
    Public Sub StartOpensMainWindow()
        Using form = Global.SelneTo.RightClickUninstall.My.MyApplication.CreateStartForm(New List(Of String))
            form.Show()
            Assert.True(WaitFor(Function() form.Visible))
            Assert.IsType(Of FrmMain)(form)
        End Using
    End Sub

End Class
