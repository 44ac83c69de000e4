''' <summary>
''' Shows the browser document's title in this window's caption whenever it changes, then
''' reactivates EditForm.
''' </summary>
Public Class HTMLPageForm

    Private Sub HTMLWebBrowser_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HTMLWebBrowser.DocumentTitleChanged

        Text = "HTML Live View - [" + HTMLWebBrowser.Document.Title + "]"
        EditForm.Activate()

    End Sub

End Class
