''' <summary>
''' Checks the editor window through the FormsTest helpers. A page is opened or created through the
''' start window's dialogs, and keys are typed with SendKeys. The tests then read the editor's text,
''' the file on disk, the preview form's bounds and state, and any open suggestion or message forms.
''' Each test gets its own temporary folder, and Dispose closes every form afterwards, so the tests
''' do not depend on running in any order.
''' </summary>
Public Class EditorTests
    Inherits FormsTest

    <Fact>
    Public Sub OpenShowsThePageInTheEditorBesideThePreview()
        ' The file holds a bare line feed, but the expected text has CRLF breaks and one more CRLF
        ' at the end, so the editor normalizes line breaks when it loads a page.
        Dim editor As EditForm = OpenPage("<p>" & vbLf & "Hi</p>")
        Assert.Equal("<p>" & vbCrLf & "Hi</p>" & vbCrLf, editor.TextRichTextBox.Text)
        Assert.Equal("HTML Live Update - [" & Page & "]", editor.Text)
        ' The expected size is half the primary screen's width by its height less 40; on a 1920 by
        ' 1080 screen that is 960 by 1040.
        Assert.Equal(New Size(Screen.PrimaryScreen.Bounds.Width \ 2, Screen.PrimaryScreen.Bounds.Height - 40), editor.Size)
        Assert.True(My.Forms.HTMLPageForm.Visible)
        ' Once a page opens, the start window must be closed, not just hidden.
        Assert.Empty(Application.OpenForms.OfType(Of StartupForm))
    End Sub

    <Fact>
    Public Sub CancelInTheOpenDialogOpensNothing()
        My.Forms.StartupForm.Show()
        ' The reply is queued before the click because the open dialog is modal, and the click
        ' returns only after the timer's reply cancels it.
        Answer(Sub() Form.ActiveForm.CancelButton.PerformClick())
        My.Forms.StartupForm.OpenButton.PerformClick()
        Pump()
        Assert.Empty(Application.OpenForms.OfType(Of EditForm))
        Assert.True(My.Forms.StartupForm.Visible)
    End Sub

    <Fact>
    Public Sub NewPageStartsFromTheTemplateAndReachesDiskAtTheFirstEdit()
        My.Forms.StartupForm.Show()
        Dim path As String = Pick(My.Forms.StartupForm.NewButton, "new.html")
        Dim editor As EditForm = Focused(My.Forms.EditForm)
        Assert.StartsWith("<html>" & vbCrLf & "<head>" & vbCrLf & vbTab & "<title> </title>", editor.TextRichTextBox.Text)
        ' The template alone is not saved; the file appears only once a key changes the text.
        Assert.False(IO.File.Exists(path))
        Type("x")
        ' The file equals the editor's Lines joined with the platform newline, so each write
        ' rebuilds the file from the lines; the x lands before <html> because the caret starts at
        ' the beginning.
        Assert.Equal(String.Join(Environment.NewLine, editor.TextRichTextBox.Lines), IO.File.ReadAllText(path))
        Assert.Equal("x<html>", IO.File.ReadAllLines(path)(0))
    End Sub

    <Fact>
    Public Sub EachKeyRewritesTheFileFromTheEditorsLines()
        ' Each keystroke rewrites the whole file, so the file matches the text after every single
        ' key.
        OpenPage("<p>" & vbLf)
        Type("H")
        Assert.Equal({"H<p>"}, IO.File.ReadAllLines(Page))
        Type("i")
        Assert.Equal({"Hi<p>"}, IO.File.ReadAllLines(Page))
    End Sub

    <Fact>
    Public Sub AFailedWriteShowsOopsAndKeepsTheText()
        Dim editor As EditForm = OpenPage("<p>")
        ' Deleting the folder makes the next write fail, which brings up the error dialog.
        IO.Directory.Delete(Folder, True)
        Dim message As String = Nothing
        ' The reply is queued first because the error dialog from the failing write is modal and
        ' blocks Type until OK is pressed.
        Answer(Sub()
                   message = Dialog().DialogLabel.Text
                   Dialog().OkButton.PerformClick()
               End Sub)
        Type("H")
        Assert.Equal("Oops!  It appears you have encountered an error.", message)
        ' The typed H stays in the editor even though the file could not be written.
        Assert.Equal("H<p>" & vbCrLf, editor.TextRichTextBox.Text)
    End Sub

    <Fact>
    Public Sub PreviewFollowsTheEditorsRightEdgeSizeAndStateAndTheSuggestionsClose()
        Dim editor As EditForm = OpenPage("")
        ' Typing "<h" opens a suggestion form, so the test can check that moving the editor closes
        ' it.
        Type("<h")
        Assert.Single(Application.OpenForms.OfType(Of ContextMenuForm))
        editor.Location = New Point(30, 40)
        editor.Size = New Size(300, 200)
        ' Pump lets the move and resize handlers run before the preview's bounds are read.
        Pump()
        Dim preview As HTMLPageForm = My.Forms.HTMLPageForm
        ' The preview sits against the editor's right edge with the same top and size: with the
        ' editor at 30,40 and 300 by 200, the preview is at editor.Right, 40, with the same 300 by
        ' 200.
        Assert.Equal(New Rectangle(editor.Right, editor.Top, 300, 200), preview.Bounds)
        Assert.Empty(Application.OpenForms.OfType(Of ContextMenuForm))
        editor.WindowState = FormWindowState.Minimized
        Pump()
        Assert.Equal(FormWindowState.Minimized, preview.WindowState)
    End Sub
End Class
