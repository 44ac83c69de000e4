''' <summary>
''' Runs the whole program through My.Application.Run with no arguments and inspects its start
''' window. Run blocks until the program ends, so each test queues its checks with Answer, which
''' fires from inside the running message loop. The reply records what it needs in local variables,
''' then clicks the close button so Run returns and the asserts can proceed.
''' </summary>
Public Class StartTests
    Inherits FormsTest

    <Fact>
    Public Sub StartShowsTheStartWindowInItsLimeFrame()
        Dim shown As StartupForm = Nothing
        Dim frame As Color = Nothing
        Answer(Sub()
                   shown = Application.OpenForms.OfType(Of StartupForm).Single()
                   Using b As New Bitmap(shown.Width, shown.Height)
                       shown.ShapeContainer1.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
                       ' The pixel at the left edge, halfway down, lies on the border that the
                       ' shape container paints, so its colour is the frame's colour.
                       frame = b.GetPixel(0, b.Height \ 2)
                   End Using
                   shown.CloseButton.PerformClick()
               End Sub)
        ' Run returns only after the queued reply clicks X; until then the reply's variables stay
        ' unset.
        My.Application.Run(New String() {})
        Assert.Equal(FormBorderStyle.None, shown.FormBorderStyle)
        Assert.Equal(Color.Black.ToArgb(), shown.BackColor.ToArgb())
        Assert.Equal(Color.Lime.ToArgb(), frame.ToArgb())
        Assert.Equal({"Open HTML Page", "New HTML Page", "X", "_"}, {shown.OpenButton.Text, shown.NewButton.Text, shown.CloseButton.Text, shown.MinimizeButton.Text})
    End Sub

    <Fact>
    Public Sub MinimizeThenXEndsTheProgramAndSavesSettings()
        Dim saved As Boolean = False
        ' The handler sets saved when the settings are saved, which must happen as the program
        ' ends.
        AddHandler My.Settings.SettingsSaving, Sub() saved = True
        Dim state As FormWindowState
        Answer(Sub()
                   Dim shown As StartupForm = Application.OpenForms.OfType(Of StartupForm).Single()
                   shown.MinimizeButton.PerformClick()
                   Pump()
                   ' The state is read inside the reply, while the window still exists, and
                   ' checked only after Run returns.
                   state = shown.WindowState
                   shown.CloseButton.PerformClick()
               End Sub)
        My.Application.Run(New String() {})
        Assert.Equal(FormWindowState.Minimized, state)
        Assert.True(saved)
    End Sub
End Class
