''' <summary>
''' Exercises the editor's toolbar labels. Reply queues a Yes or No click on the confirmation dialog
''' before the label is clicked, because that dialog is modal. AssertBackAtTheStartWindow then
''' checks that the start window is the only form left open, that it is visible, and that its
''' remembered file name is cleared.
''' </summary>
Public Class ToolbarTests
    Inherits FormsTest

    Private Shared Sub Reply(ByVal yes As Boolean)
        Answer(Sub() CType(If(yes, Dialog().YesButton, Dialog().NoButton), Button).PerformClick())
    End Sub

    Private Shared Sub AssertBackAtTheStartWindow()
        Pump()
        ' The names are compared as a whole list, so any other form still open, such as the
        ' preview, fails the check.
        Assert.Equal({"StartupForm"}, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
        Assert.True(My.Forms.StartupForm.Visible)
        ' An empty FileName shows that the start window no longer points at the closed page.
        Assert.Equal("", My.Forms.StartupForm.FileName)
    End Sub

    <Fact>
    Public Sub NewOpenYesReturnsToTheStartWindow()
        Dim editor As EditForm = OpenPage("<p>")
        Reply(True)
        editor.NewOpenToolStripLabel.PerformClick()
        AssertBackAtTheStartWindow()
    End Sub

    <Fact>
    Public Sub DeleteNoKeepsThePageAndYesDeletesIt()
        Dim editor As EditForm = OpenPage("<p>")
        ' No keeps the file and leaves the editor shown; Yes deletes the file and returns to the
        ' start window.
        Reply(False)
        editor.DeleteToolStripLabel.PerformClick()
        Assert.True(IO.File.Exists(Page))
        Assert.True(editor.Visible)
        Reply(True)
        editor.DeleteToolStripLabel.PerformClick()
        Assert.False(IO.File.Exists(Page))
        AssertBackAtTheStartWindow()
    End Sub

    <Fact>
    Public Sub ResetWindowRestoresPlaceSizeAndZoom()
        Dim editor As EditForm = OpenPage("")
        editor.Bounds = New Rectangle(50, 60, 300, 200)
        editor.TextRichTextBox.ZoomFactor = 2.0F
        ' Reset moves the editor to the screen's top left at its default size, half the screen's
        ' width by its height less 40, and sets the zoom back to 1.
        editor.ResetWindowToolStripLabel.PerformClick()
        Pump()
        Assert.Equal(New Rectangle(0, 0, Screen.PrimaryScreen.Bounds.Width \ 2, Screen.PrimaryScreen.Bounds.Height - 40), editor.Bounds)
        Assert.Equal(1.0F, editor.TextRichTextBox.ZoomFactor)
    End Sub

    <Fact>
    Public Sub WordWrapTogglesWithItsLabelColour()
        Dim editor As EditForm = OpenPage("")
        ' Word wrap starts off, shown by a green label; lime marks it on.
        Assert.False(editor.TextRichTextBox.WordWrap)
        Assert.Equal(Color.Green, editor.WordWrapToolStripLabel.ForeColor)
        editor.WordWrapToolStripLabel.PerformClick()
        Assert.True(editor.TextRichTextBox.WordWrap)
        Assert.Equal(Color.Lime, editor.WordWrapToolStripLabel.ForeColor)
        editor.WordWrapToolStripLabel.PerformClick()
        Assert.False(editor.TextRichTextBox.WordWrap)
        Assert.Equal(Color.Green, editor.WordWrapToolStripLabel.ForeColor)
    End Sub

    <Fact>
    Public Sub AboutShowsItsTextInAnOkDialog()
        Dim editor As EditForm = OpenPage("")
        Dim message As String = Nothing
        Answer(Sub()
                   message = Dialog().DialogLabel.Text
                   Dialog().OkButton.PerformClick()
               End Sub)
        ' The About dialog is modal, so the reply queued above reads its label and presses OK.
        editor.AboutToolStripLabel.PerformClick()
        Assert.Equal("Html Live Update is an HTML IDE designed to help make creating HTML pages easier.", message)
    End Sub

    <Fact>
    Public Sub ClosingTheEditorClosesItsWindowsAndAPageOpensAgain()
        Dim editor As EditForm = OpenPage("")
        editor.TagListToolstripLabel.PerformClick()
        Focused(editor)
        Type("<h")
        ' The editor, the preview, the tag list window and the suggestion form opened by "<h" make
        ' four; the start window is not among them.
        Assert.Equal(4, Application.OpenForms.Count)
        editor.Close()
        Pump()
        ' Closing the editor takes down every window it opened and brings back the start window
        ' alone.
        Assert.Equal({"StartupForm"}, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
        ' Opening a page a second time must give an editor that shows the new text.
        Assert.Equal("again" & vbCrLf, OpenPage("again").TextRichTextBox.Text)
    End Sub
End Class
