''' <summary>
''' Double-clicking a tag in the list writes it over EditForm's text selection and puts the caret
''' inside the tag; closing this form sets EditForm's tag-list label back to green.
''' </summary>
Public Class TagListForm

    Private Sub TagListBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagListBox.DoubleClick
        If TagListBox.SelectedItem Is Nothing Then Exit Sub ' nothing to insert until an item is selected

        Dim selectionStart As Integer = EditForm.TextRichTextBox.SelectionStart
        Dim cursorPoint As Integer
        Dim selectedTag As String = TagListBox.SelectedItem.ToString

        ' The caret goes two characters before the tag's midpoint, counted from where the
        ' selection started before the insert: a 10-character tag at position 4 gives 4 + 3 = 7.
        cursorPoint = CInt(((selectedTag.Length) / 2) - 2) + selectionStart

        EditForm.TextRichTextBox.SelectedText = String.Empty
        EditForm.TextRichTextBox.SelectedText = selectedTag

        EditForm.TextRichTextBox.Select(cursorPoint, 0)
        EditForm.TextRichTextBox.Focus()
    End Sub

    Private Sub TagListForm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' To set toolstrip label color back to green...
        EditForm.TagListToolstripLabel.ForeColor = Color.Green
    End Sub
End Class
