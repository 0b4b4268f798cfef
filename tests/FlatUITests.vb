' Tests of the flat controls. A form's controls are switched to dark mode and checked by the
' colour of one pixel. The progress bar is checked for keeping its bounds, and the toggle switch
' for its click.
Imports SelneTo.FlatUI
Imports SelneTo.FlatUI.Controls

Public Class FlatUITests

    ''' <summary>
    ''' Draws the whole control into a bitmap of its size and returns one pixel of it.
    ''' </summary>
    Private Shared Function PixelOf(control As Control, x As Integer, y As Integer) As Color
        Using bmp As New Bitmap(control.Width, control.Height)
            control.DrawToBitmap(bmp, New Rectangle(Point.Empty, control.Size))
            Return bmp.GetPixel(x, y)
        End Using
    End Function

    ''' <summary>
    ''' The README's example: a FlatForm with a few controls, switched from light to dark mode.
    ''' </summary>
    <Fact>
    Public Sub ReadmeExampleSwitchesItsControlsFromLightToDark()
        Dim form As New FlatForm With {.Text = "Flat UI", .Size = New Size(320, 180)}
        Dim toggle As New FlatToggleSwitch With {.Location = New Point(16, 70), .Size = New Size(140, 24)}
        form.Controls.Add(New FlatLabel With {.Text = "Flat controls", .Location = New Point(16, 40)})
        form.Controls.Add(toggle)
        form.Controls.Add(New FlatProgressBar With {.Location = New Point(16, 104), .Size = New Size(280, 12), .Value = 60})
        form.Controls.Add(New FlatButton With {.Text = "OK", .Location = New Point(16, 130)})
        form.Show()
        ' (20, 11) lies on the track but off the knob in both states: with the default sizes the
        ' knob spans x 4 to 18 when off and 24 to 38 when on.
        Dim light = PixelOf(toggle, 20, 11)

        form.UIMode = ControlUIMode.Dark
        form.BackColor = Color.FromArgb(32, 32, 32)
        ' The form and each flat control on it are set to dark.
        For Each control In form.Controls.OfType(Of IFlatControl)()
            control.UIMode = ControlUIMode.Dark
        Next

        Using form
            Assert.True(form.Controls.OfType(Of IFlatControl)().All(Function(c) c.UIMode = ControlUIMode.Dark))
            ' An untoggled switch in dark mode draws its track in 45, 45, 48.
            Assert.Equal(Color.FromArgb(45, 45, 48).ToArgb(), PixelOf(toggle, 20, 11).ToArgb())
            Assert.NotEqual(light.ToArgb(), PixelOf(toggle, 20, 11).ToArgb())
            toggle.Toggled = True
            toggle.AccentColor = Color.FromArgb(200, 0, 0)
            ' Once the switch is toggled the dark grey no longer applies, and the accent colour
            ' fills the track.
            Assert.Equal(Color.FromArgb(200, 0, 0).ToArgb(), PixelOf(toggle, 20, 11).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ProgressBarKeepsItsValueWithinItsBounds()
        Using bar As New FlatProgressBar
            Dim changes = 0
            AddHandler bar.ValueChanged, Sub() changes += 1
            ' 120 lies beyond the Maximum, so it is not taken and raises no second ValueChanged.
            bar.Value = 100
            bar.Value = 120
            Assert.Equal(100, bar.Value)
            Assert.Equal(1, changes)
            bar.Minimum = 50
            ' A Maximum below the Minimum pulls the Minimum to one under it (29) and Value into
            ' range (30). A Minimum above the Maximum pushes the Maximum to one over it (151).
            bar.Maximum = 30
            Assert.Equal(29, bar.Minimum)
            Assert.Equal(30, bar.Maximum)
            Assert.Equal(30, bar.Value)
            bar.Minimum = 150
            Assert.Equal(151, bar.Maximum)
            Assert.Equal(150, bar.Value)
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() bar.Maximum = -1)
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() bar.Minimum = -1)
        End Using
    End Sub

    <Fact>
    Public Sub ToggleSwitchFlipsOnClickAndShowsItsStateText()
        ' ClickableToggle exposes the protected OnClick. Each click must flip Toggled, set the
        ' state text and raise ToggledChanged with the control as sender.
        Using toggle As New ClickableToggle
            Dim changes = 0
            AddHandler toggle.ToggledChanged, Sub(sender, e) If sender Is toggle AndAlso e IsNot Nothing Then changes += 1
            Assert.False(toggle.Toggled)
            toggle.Click()
            Assert.True(toggle.Toggled)
            Assert.Equal("On", toggle.Text)
            toggle.Click()
            Assert.False(toggle.Toggled)
            Assert.Equal("Off", toggle.Text)
            Assert.Equal(2, changes)
        End Using
    End Sub

    Private Class ClickableToggle
        Inherits FlatToggleSwitch
        Public Shadows Sub Click()
            OnClick(EventArgs.Empty)
        End Sub
    End Class

End Class
