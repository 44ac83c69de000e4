''' <summary>
''' Checks the editor's tag autocomplete. Typing "&lt;" opens a suggestion form whose list is
''' filtered by the typed prefix, and the list closes when the tag ends, when the bracket is erased,
''' or on Escape. Suggestions gathers the items of every open ContextMenuForm, so an empty result
''' means no such form is open. The last test covers the separate tag list window that the toolbar
''' label toggles.
''' </summary>
Public Class TagTests
    Inherits FormsTest

    Private Shared Function Suggestions() As String()
        ' SelectMany over the open suggestion forms yields an empty array when none is open, and
        ' would show duplicates if two were open at once.
        Return Application.OpenForms.OfType(Of ContextMenuForm).SelectMany(Function(f) f.TagListBox.Items.Cast(Of String)).ToArray()
    End Function

    <Fact>
    Public Sub TypedPrefixFiltersTheSuggestionsUntilTheTagEnds()
        Dim editor As EditForm = OpenPage("")
        Type("<h")
        ' Nine tags share the prefix "<h", and the list keeps them in this order.
        Assert.Equal({"<h1> </h1>", "<h2> </h2>", "<h3> </h3>", "<h4> </h4>", "<h5> </h5>", "<h6> </h6>", "<head> </head>", "<hr  />", "<html> </html>"}, Suggestions())
        ' A double-click with no item selected inserts nothing, so after "tx" the prefix reads
        ' "<htx" and nothing matches.
        Raise(My.Forms.ContextMenuForm.TagListBox, "OnDoubleClick", EventArgs.Empty)
        Type("tx")
        Assert.Empty(Suggestions())
        ' DOWN moves into the list, and BACKSPACE there still edits the prefix, leaving "<ht",
        ' which only <html> matches.
        Type("{DOWN}")
        Type("{BACKSPACE}")
        Assert.Equal({"<html> </html>"}, Suggestions())
        Type("{BACKSPACE}")
        ' Back at "<h", all nine matches return.
        Assert.Equal(9, Suggestions().Length)
        ' Shift and period type '>': Mono's SendKeys drops the shift of a plain ">".
        Type("+.")
        Assert.Empty(Suggestions())
        ' Typing ">" ends the tag, so the suggestion form closes and AutoCompleteOn is cleared.
        Assert.False(editor.AutoCompleteOn)
    End Sub

    <Fact>
    Public Sub BackspacePastTheBracketEndsAutocomplete()
        Dim editor As EditForm = OpenPage("")
        Type("<b")
        Type("{BACKSPACE}")
        ' With only "<" left, every tag in TagList is offered.
        Assert.Equal(My.Forms.EditForm.TagList.Count, Suggestions().Length)
        ' Erasing "<" ends autocomplete, so the letter typed next opens no list.
        Type("{BACKSPACE}")
        Type("b")
        Assert.Empty(Suggestions())
        Assert.False(editor.AutoCompleteOn)
    End Sub

    <Fact>
    Public Sub PickedSuggestionReplacesWhatWasTypedWithTheCaretInsideIt()
        Dim editor As EditForm = OpenPage("x")
        Type("{END}")
        Type("<dix")
        ' "<dix" matches no tag, and backspace leaves "<di" for the list to filter.
        Type("{BACKSPACE}")
        Type("{DOWN}")
        ' ENTER in the list replaces the typed "<di" with "<div> </div>" and keeps the x before
        ' it.
        Type("{ENTER}")
        Assert.Equal("x<div> </div>" & vbCrLf, editor.TextRichTextBox.Text)
        ' The caret lands 6 characters in, 1 for the x plus 5 for "<div>", so it sits at the space
        ' between the tag pair.
        Assert.Equal(6, editor.TextRichTextBox.SelectionStart)
        Assert.Empty(Suggestions())
    End Sub

    <Fact>
    Public Sub UpAndEscapeInTheListReturnToTheEditorAndEscapeEndsTheTag()
        Dim editor As EditForm = OpenPage("")
        Type("<h")
        Type("{DOWN}")
        ' DOWN moves focus from the editor into the list, and UP at the list's top hands it back.
        Assert.True(My.Forms.ContextMenuForm.TagListBox.Focused)
        Type("{UP}")
        Assert.True(editor.TextRichTextBox.Focused)
        Type("{DOWN}")
        ' Escape closes the focused list, and Mono crashes when SendKeys' key-up meets the closed window.
        Raise(My.Forms.ContextMenuForm.TagListBox, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        ' Escape ends the tag as well, so "<h" is left as plain text.
        Assert.Empty(Suggestions())
        Type("<di")
        Assert.Equal({"<div> </div>"}, Suggestions())
        Type("{DOWN}")
        Type("{ENTER}")
        ' The earlier "<h" stays, and the new "<di" starts a fresh match whose pick replaces only
        ' that prefix.
        Assert.Equal("<h<div> </div>", editor.TextRichTextBox.Text)
    End Sub

    <Fact>
    Public Sub TagListWindowInsertsOverTheSelectionAndFollowsItsLabel()
        Dim editor As EditForm = OpenPage("ab")
        ' Shift+Right selects the "a", so the inserted tag replaces it.
        Type("+{RIGHT}")
        editor.TagListToolstripLabel.PerformClick()
        Pump()
        Assert.Equal(Color.Lime, editor.TagListToolstripLabel.ForeColor)
        Dim list As TagListForm = Application.OpenForms.OfType(Of TagListForm).Single()
        ' A double-click before any item is selected inserts nothing.
        Raise(list.TagListBox, "OnDoubleClick", EventArgs.Empty)
        list.TagListBox.SelectedItem = "<div> </div>"
        Raise(list.TagListBox, "OnDoubleClick", EventArgs.Empty)
        ' The selected "a" is replaced, leaving "b" after the tag.
        Assert.Equal("<div> </div>b" & vbCrLf, editor.TextRichTextBox.Text)
        Assert.Equal(4, editor.TextRichTextBox.SelectionStart)
        editor.TagListToolstripLabel.PerformClick()
        Pump()
        ' A second click closes the window, and the label goes back to green, the colour for off.
        Assert.Equal(Color.Green, editor.TagListToolstripLabel.ForeColor)
        Assert.Empty(Application.OpenForms.OfType(Of TagListForm))
        editor.TagListToolstripLabel.PerformClick()
        Pump()
        ' Closing the window directly, not through the label, must also set the label back to
        ' green.
        My.Forms.TagListForm.Close()
        Assert.Equal(Color.Green, editor.TagListToolstripLabel.ForeColor)
    End Sub
End Class
