Public Class ContextMenuForm

    Private Sub UserSelectedTag()
        EditForm.AutoCompleteOn = False
        EditForm.ColorKeyWords()
        EditForm.AutoCompleteCharList = String.Empty
        'put cursor in middle of autocomplete insertion
        Dim InsertPoint As Integer = EditForm.TextRichTextBox.SelectionStart
        Dim TagToInsert As String = Me.TagListBox.SelectedItem.ToString
        ' Worked out before the selection moves and before AutoCompleteLength is reset. With a
        ' 7-character tag, cursor at 10 and 2 typed characters, CInt rounds 2.5 to 2, so 2 + 10 -
        ' 2 = 10.
        Dim NewPosition As Integer = CInt((TagToInsert.Length - 2) / 2) + InsertPoint - EditForm.AutoCompleteLength

        ' Selects the typed characters before the cursor, so the tag replaces them.
        EditForm.TextRichTextBox.Select(EditForm.TextRichTextBox.SelectionStart - EditForm.AutoCompleteLength, EditForm.AutoCompleteLength)
        EditForm.AutoCompleteLength = 0

        EditForm.TextRichTextBox.SelectedText = String.Empty
        EditForm.TextRichTextBox.SelectedText = TagToInsert

        EditForm.TextRichTextBox.Select(NewPosition, 0)
        EditForm.TextRichTextBox.Focus()

        Me.Close()
    End Sub

    Private Sub TagListBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagListBox.DoubleClick
        ' A double-click below the items comes with no item selected, and then nothing is inserted.
        If Me.TagListBox.SelectedItem IsNot Nothing Then UserSelectedTag()
    End Sub

    Private Sub TagListBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TagListBox.KeyDown
        ' Up from the first item returns focus to the editor but leaves the list open.
        If e.KeyCode = Keys.Up And Me.TagListBox.SelectedIndex = 0 Then
            EditForm.Activate()
            EditForm.TextRichTextBox.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            EditForm.AutoCompleteOn = False
            EditForm.AutoCompleteCharList = String.Empty
            EditForm.AutoCompleteLength = 0
            EditForm.Activate()
            EditForm.TextRichTextBox.Focus()
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Tab Then
            Try
                UserSelectedTag()
            Catch 'user might press space before any focused item
            End Try
        End If
    End Sub

End Class
