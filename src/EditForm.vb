''' <summary>
''' An HTML editing window that loads a file, or a starter page when the file does not exist, into a
''' rich text box. After loading, each text change writes the whole text back to that file and
''' points a separate preview form's browser at it. Typing '&lt;' starts a tag-name prefix, and
''' letters, digits and '!' extend it; each change filters a fixed list of tag templates and shows
''' the matches in a suggestion form near the caret. The window keeps the preview form the same size
''' and directly to its right, and on closing it closes the helper forms and shows the start form
''' again.
''' </summary>
Public Class EditForm

    ''' <summary>
    ''' FindTag returns this type; no code in this form reads or writes its fields.
    ''' </summary>
    Private Structure TagInfo
        Dim isFound As Boolean
        Dim Location As Integer
        Dim Length As Integer
    End Structure
    Public HTMLFileName As String = "" 'Path to File being edited.
    ''' <summary>
    ''' Set to False only at the end of EditForm_Load; while it is True, TextChanged neither writes
    ''' the file nor refreshes the preview.
    ''' </summary>
    Public Loading As Boolean = True ' Keep file writer from updating textreader in browser form
    ''' <summary>
    ''' Set by a typed '&lt;' and cleared by '&gt;' or by backspacing past the '&lt;'; while it is
    ''' True, the Down arrow hands focus to the suggestion list.
    ''' </summary>
    Public AutoCompleteOn As Boolean = False
    ''' <summary>
    ''' Holds only the characters after the '&lt;', so typing "&lt;di" leaves "di" here.
    ''' </summary>
    Public AutoCompleteCharList As String = "" 'Start accumulating letters after '<' for autoComplete
    ''' <summary>
    ''' Filled once by InitalizeTagList when the form loads; every entry starts with '&lt;', which
    ''' the filter skips when it compares.
    ''' </summary>
    Public TagList As New List(Of String) ' Html Tags
    ''' <summary>
    ''' The subset of TagList that matches the current prefix; FilterPartialTagList rebuilds it and
    ''' PopulateContextForm displays it.
    ''' </summary>
    Public PartialTagList As New List(Of String)
    ''' <summary>
    ''' Counts the '&lt;' as well, so while autocomplete is on it stays one more than the prefix
    ''' length: "&lt;di" gives 3.
    ''' </summary>
    Public AutoCompleteLength As Integer = 0 'Used for delete.

    ''' <summary>
    ''' Paired tags are stored as open and close tags with a space between them, and empty elements
    ''' end in "/&gt;". The filter keeps this order, so suggestions appear in the order listed here.
    ''' </summary>
    Private Sub InitalizeTagList()
        TagList.Add("<!-- -->")
        TagList.Add("<!doctype>")
        TagList.Add("<a> </a>")
        TagList.Add("<abbr> </abbr>")
        TagList.Add("<acronym> </acronym>")
        TagList.Add("<address> </address>")
        TagList.Add("<area  />")
        TagList.Add("<b> </b>")
        TagList.Add("<base  />")
        TagList.Add("<bdo> </bdo>")
        TagList.Add("<big> </big>")
        TagList.Add("<blockquote> </blockquote>")
        TagList.Add("<body> </body>")
        TagList.Add("<br/>")
        TagList.Add("<button> </button>")
        TagList.Add("<caption> </caption>")
        TagList.Add("<cite> </cite>")
        TagList.Add("<code> </code>")
        TagList.Add("<col  />")
        TagList.Add("<colgroup> </colgroup>")
        TagList.Add("<dd> </dd>")
        TagList.Add("<del> </del>")
        TagList.Add("<dfn> </dfn>")
        TagList.Add("<div> </div>")
        TagList.Add("<dl> </dl>")
        TagList.Add("<dt> </dt>")
        TagList.Add("<em> </em>")
        TagList.Add("<fieldset> </fieldset> ")
        TagList.Add("<form> </form>")
        TagList.Add("<frame  />")
        TagList.Add("<frameset> </frameset>")
        TagList.Add("<h1> </h1>")
        TagList.Add("<h2> </h2>")
        TagList.Add("<h3> </h3>")
        TagList.Add("<h4> </h4>")
        TagList.Add("<h5> </h5>")
        TagList.Add("<h6> </h6>")
        TagList.Add("<head> </head>")
        TagList.Add("<hr  />")
        TagList.Add("<html> </html>")
        TagList.Add("<i> </i>")
        TagList.Add("<iframe> </iframe>")
        TagList.Add("<img  />")
        TagList.Add("<input  />")
        TagList.Add("<ins> </ins>")
        TagList.Add("<kbd> </kbd>")
        TagList.Add("<label> </label>")
        TagList.Add("<legend> </legend>")
        TagList.Add("<li> </li>")
        TagList.Add("<link  />")
        TagList.Add("<map> </map>")
        TagList.Add("<meta  />")
        TagList.Add("<noframes> </noframes>")
        TagList.Add("<noscript> </noscript>")
        TagList.Add("<object> </object>")
        TagList.Add("<ol> </ol>")
        TagList.Add("<optgroup> </optgroup>")
        TagList.Add("<option> </option>")
        TagList.Add("<p> </p>")
        TagList.Add("<param  />")
        TagList.Add("<pre> </pre>")
        TagList.Add("<q> </q>")
        TagList.Add("<samp> </samp>")
        TagList.Add("<script> </script>")
        TagList.Add("<select> </select>")
        TagList.Add("<small> </small>")
        TagList.Add("<span> </span>")
        TagList.Add("<strong> </strong>")
        TagList.Add("<style> </style>")
        TagList.Add("<sub> </sub>")
        TagList.Add("<sup> </sup>")
        TagList.Add("<table> </table>")
        TagList.Add("<tbody> </tbody>")
        TagList.Add("<td> </td>")
        TagList.Add("<textarea> </textarea>")
        TagList.Add("<tfoot> </tfoot>")
        TagList.Add("<th> </th>")
        TagList.Add("<thead> </thead>")
        TagList.Add("<title> </title>")
        TagList.Add("<tr> </tr>")
        TagList.Add("<tt> </tt>")
        TagList.Add("<ul> </ul>")
        TagList.Add("<var> </var>")
    End Sub

    Private Function FindTag(ByVal TextToSearch As String, ByVal TagToSearch As String) As TagInfo
        '/////////////////////////////////////////////////////
        'TextToSearch is the textbox contents.
        'TagToSearch is the tag being searched for.
        '////////////////////////////////////////////////////

    End Function

    ''' <summary>
    ''' Rebuilds the visible suggestion list from PartialTagList, then shows and sizes the
    ''' suggestion form or closes it when nothing matches.
    ''' </summary>
    Private Sub PopulateContextForm()
        ContextMenuForm.TagListBox.Items.Clear()
        For Each s As String In PartialTagList
            ContextMenuForm.TagListBox.Items.Add(s)
        Next
        If ContextMenuForm.TagListBox.Items.Count <> 0 Then
            ' GetPositionFromCharIndex gives the caret's point, and the form is placed 75 pixels
            ' below it.
            Dim InsertionPoint As Point = TextRichTextBox.GetPositionFromCharIndex(TextRichTextBox.SelectionStart)
            InsertionPoint.Y = InsertionPoint.Y + 75
            ContextMenuForm.Location = InsertionPoint
            ' Each item is given 13 pixels plus 2 for the border, so 4 matches give 54. The full
            ' list would exceed the cap, so the height stops at 652.
            Dim TotalHeight As Integer = (ContextMenuForm.TagListBox.Items.Count * 13) + 2
            If TotalHeight > 652 Then
                TotalHeight = 652
            End If
            ContextMenuForm.Height = TotalHeight
            ContextMenuForm.Show()
            ' Showing the suggestion form takes focus, so the editor is reactivated and refocused
            ' to let typing continue in the text box.
            Me.Activate()
            TextRichTextBox.Focus()

        Else
            ' Any exception from closing the suggestion form is ignored, so this branch cannot
            ' interrupt typing.
            Try
                ContextMenuForm.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the new list in a copy and only then replaces PartialTagList, which keeps the same
    ''' list object that other code uses.
    ''' </summary>
    Private Sub FilterPartialTagList(ByVal TagString As String)
        'This is attempt to pare down the list of tags 
        'always searching the entire list is taking 
        'too much time.
        Dim TempTagList As New List(Of String)
        'Copy list of tag into temporary list
        For Each s As String In TagList
            TempTagList.Add(s)
        Next
        'Filter out tags that do not match the first TagString.length characters
        Dim Index As Integer = TempTagList.Count - 1
        ' Walking backwards means RemoveAt never shifts an entry that has not been checked yet.
        Do While (Index >= 0)
            ' The length test runs first, and OrElse skips Substring when the entry is too short.
            ' For prefix "ta", "<table> </table>" gives "ta" and stays, while "<b> </b>" gives
            ' "b>" and is removed. An empty prefix keeps every entry. The comparison is
            ' case-sensitive.
            If TempTagList(Index).Length - 1 < TagString.Length OrElse TempTagList(Index).Substring(1, TagString.Length) <> TagString Then
                TempTagList.RemoveAt(Index)
            End If
            Index -= 1
        Loop
        PartialTagList.Clear()
        For Each s As String In TempTagList
            PartialTagList.Add(s)
        Next

    End Sub

    Private Sub TextRichTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextRichTextBox.KeyDown
        If AutoCompleteOn = True Then
            ' Moves focus to the suggestion list and selects its first item, so the same key press
            ' selects an item there. Handled stops the caret from also moving in the editor.
            If e.KeyCode = Keys.Down Then
                ContextMenuForm.Activate()
                ContextMenuForm.TagListBox.Focus()
                ' The guard avoids setting SelectedIndex 0 on an empty list, which would throw.
                If ContextMenuForm.TagListBox.Items.Count > 0 Then ContextMenuForm.TagListBox.SelectedIndex = 0
                e.Handled = True
            End If
        Else
            If e.KeyCode = Keys.Delete Then
                AutoCompleteOn = False
            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs after KeyDown for character keys and keeps the prefix, the count and the suggestion
    ''' form in step.
    ''' </summary>
    Private Sub TextRichTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextRichTextBox.KeyPress
        If e.KeyChar = "<" Then
            ' A new '<' starts a new prefix, even when the last tag was left open.
            AutoCompleteOn = True
            AutoCompleteLength = 1
            AutoCompleteCharList = String.Empty

        ElseIf e.KeyChar = ">" Then
            AutoCompleteLength = 0
            AutoCompleteOn = False
            ColorKeyWords()
            AutoCompleteCharList = String.Empty
            Try
                ContextMenuForm.Close()
            Catch ex As Exception
            End Try

        Else
            If AutoCompleteOn = True Then
                ' Only letters, digits and '!' (for "<!-- -->" and "<!doctype>") extend the prefix.
                ' Other keys leave the prefix and the list as they are.
                If Char.IsLetterOrDigit(e.KeyChar) = True Or e.KeyChar = "!" Then


                    AutoCompleteLength += 1
                    AutoCompleteCharList += e.KeyChar

                    FilterPartialTagList(AutoCompleteCharList)
                    PopulateContextForm()

                ElseIf e.KeyChar = Chr(Keys.Back) Then
                    Try
                        ContextMenuForm.Close()
                    Catch ex As Exception
                    End Try
                    Try
                        ' When the prefix is already empty, Length - 1 is -1 and Substring throws,
                        ' so backspacing past the '<' lands in the Catch below, which ends
                        ' autocomplete and closes the list. Otherwise the count shrinks with the prefix.
                        AutoCompleteCharList = AutoCompleteCharList.Substring(0, AutoCompleteCharList.Length - 1)
                        AutoCompleteLength -= 1
                        FilterPartialTagList(AutoCompleteCharList)
                        PopulateContextForm()
                    Catch ex As Exception
                        AutoCompleteLength = 0
                        AutoCompleteOn = False
                        ColorKeyWords()
                        AutoCompleteCharList = String.Empty
                        Try
                            ContextMenuForm.Close()
                        Catch
                        End Try
                    End Try

                End If
            End If
        End If

    End Sub

    Sub ColorKeyWords()
        Dim Str As String = TextRichTextBox.Text
        Dim OpenCarets() As String = Split(Str, "<")
        For Each OC As String In OpenCarets
            Dim ClosedCarets() As String = Split(OC, ">")
        Next
    End Sub


    ''' <summary>
    ''' The preview form is closed directly, while the helper forms are closed inside Try blocks so
    ''' that a failure there does not stop the start form from being shown.
    ''' </summary>
    Private Sub EditForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        HTMLPageForm.Close()
        Try
            ContextMenuForm.Close()
        Catch ex As Exception

        End Try
        Try
            TagListForm.Close()
        Catch ex As Exception

        End Try

        ' Showing the start form returns the app to file selection after this window goes away.
        StartupForm.Show()
    End Sub

    Private Sub EditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitalizeTagList()
        WordWrapToolStripLabel.ForeColor = Color.Green
        ' The window gets half the screen width and the full height less 40 pixels, so a 1920x1080
        ' screen gives 960x1040. The preview form then fills the other half through SizeChanged.
        Me.Size = New Size(Screen.PrimaryScreen.Bounds.Width / 2, Screen.PrimaryScreen.Bounds.Height - 40)
        HTMLFileName = StartupForm.FileName
        Me.Text = Me.Text + " - [" + HTMLFileName + "]"
        ' An existing file is read line by line, and each line is appended with CRLF. Loading is
        ' still True here, so these repeated Text assignments do not write the file back.
        If System.IO.File.Exists(StartupForm.FileName) Then
            Dim sr As New IO.StreamReader(StartupForm.FileName)
            Dim tempFileString As New List(Of String)
            Do Until sr.EndOfStream
                tempFileString.Add(sr.ReadLine)
            Loop
            For Each s As String In tempFileString
                TextRichTextBox.Text += s + vbCrLf
            Next
            sr.Close()


        Else
            TextRichTextBox.Text += "<html>" & vbCrLf
            TextRichTextBox.Text += "<head>" & vbCrLf
            TextRichTextBox.Text += vbTab & "<title> </title>" & vbCrLf
            TextRichTextBox.Text += "</head>" & vbCrLf
            TextRichTextBox.Text += "<body style=""background-color: black; color: lime;"">" & vbCrLf
            TextRichTextBox.Text += vbTab & vbCrLf
            TextRichTextBox.Text += "</body>" & vbCrLf
            TextRichTextBox.Text += "</html>" & vbCrLf
        End If
        ' From this point on, each text change saves the file and reloads the preview.
        Loading = False
        TextRichTextBox.Text = TextRichTextBox.Text & ""
    End Sub

    ''' <summary>
    ''' Clicking the text reloads the preview from the file on disk. New Uri needs HTMLFileName to
    ''' be an absolute path.
    ''' </summary>
    Private Sub TextRichTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextRichTextBox.Click
        HTMLPageForm.HTMLWebBrowser.Navigate(New System.Uri(HTMLFileName))
        Me.Activate()

    End Sub

    Private Sub TextRichTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextRichTextBox.TextChanged
        Try
            If Loading = False Then
                ' Every change rewrites the whole file and reloads the preview from it. Any
                ' failure only shows the generic dialog, and the text stays in the box.
                ' The lines are joined, not each ended, so the box's empty last line adds no blank line.
                Dim sw As New System.IO.StreamWriter(HTMLFileName)
                sw.Write(String.Join(sw.NewLine, TextRichTextBox.Lines))
                sw.Close()
                HTMLPageForm.HTMLWebBrowser.Navigate(New System.Uri(HTMLFileName))
                Me.Activate()
            End If

        Catch ex As Exception
            Dim ConsDialogF As New ConsoleDialogForm("Oops!  It appears you have encountered an error.", ConsoleDialogForm.DialogType.Ok)
            ConsDialogF.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The preview form takes this window's size and sits flush to its right at the same top: an
    ''' editor at (0,0) that is 960 wide puts the preview at (960,0). Both helper forms copy the
    ''' window state, and the suggestion list is closed because it was placed for the old position.
    ''' </summary>
    Private Sub EditForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        HTMLPageForm.Size = Me.Size
        HTMLPageForm.Location = New Point(Me.Location.X + Me.Size.Width, Me.Location.Y)
        HTMLPageForm.WindowState = Me.WindowState
        TagListForm.WindowState = Me.WindowState
        ContextMenuForm.Close()
    End Sub
    ''' <summary>
    ''' Repeats the SizeChanged steps so that moving the editor also moves the preview with it.
    ''' </summary>
    Private Sub EditForm_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        HTMLPageForm.Size = Me.Size
        HTMLPageForm.Location = New Point(Me.Location.X + Me.Size.Width, Me.Location.Y)
        HTMLPageForm.WindowState = Me.WindowState
        TagListForm.WindowState = Me.WindowState
        ContextMenuForm.Close()
    End Sub


    ''' <summary>
    ''' Nothing is saved here, because each edit has already been written to disk. Closing runs
    ''' FormClosing, which closes the helper forms and shows the start form.
    ''' </summary>
    Private Sub NewOpenToolStripLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewOpenToolStripLabel.Click
        Dim CDForm As New ConsoleDialogForm("Are you sure you want to close this document and open / start a new one?", ConsoleDialogForm.DialogType.YesNo)
        Dim result As DialogResult = CDForm.ShowDialog
        If result = Windows.Forms.DialogResult.Yes Then
            StartupForm.FileName = ""
            StartupForm.Show()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' The file is removed before the form closes, and the form's text is then discarded with it.
    ''' </summary>
    Private Sub DeleteToolStripLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripLabel.Click
        Dim CDForm As New ConsoleDialogForm("Are you sure you want to PERMANENTLY delete this HTML document?" & vbCrLf & "This CANNOT be undone.", ConsoleDialogForm.DialogType.YesNo)
        Dim result As DialogResult = CDForm.ShowDialog
        If result = Windows.Forms.DialogResult.Yes Then
            System.IO.File.Delete(Me.HTMLFileName)
            StartupForm.FileName = ""
            StartupForm.Show()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same size rule as Load. Changing the location and size fires the handlers above,
    ''' which bring the preview back beside the editor; a ZoomFactor of 1.0 undoes any zoom.
    ''' </summary>
    Private Sub ResetWindowToolStripLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetWindowToolStripLabel.Click
        Me.Location = New Point(0, 0)
        Me.Size = New Size(Screen.PrimaryScreen.Bounds.Width / 2, Screen.PrimaryScreen.Bounds.Height - 40)
        TextRichTextBox.ZoomFactor = 1.0F
    End Sub

    ''' <summary>
    ''' The label's colour is also the toggle state: Green, as set in Load, means wrap is off, and
    ''' Lime means it is on.
    ''' </summary>
    Private Sub WordWrapToolStripLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WordWrapToolStripLabel.Click
        If WordWrapToolStripLabel.ForeColor = Color.Green Then
            WordWrapToolStripLabel.ForeColor = Color.Lime
            TextRichTextBox.WordWrap = True

        Else
            WordWrapToolStripLabel.ForeColor = Color.Green
            TextRichTextBox.WordWrap = False
        End If


    End Sub

    Private Sub TextRichTextBox_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextRichTextBox.StyleChanged

        Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same colour-as-state scheme for the tag list form. A colour other than Green or
    ''' Lime matches neither branch, so nothing happens.
    ''' </summary>
    Private Sub TagListToolstripLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TagListToolstripLabel.Click
        If TagListToolstripLabel.ForeColor = Color.Green Then
            TagListToolstripLabel.ForeColor = Color.Lime
            TagListForm.Show()
            Me.Activate()

        ElseIf TagListToolstripLabel.ForeColor = Color.Lime Then
            TagListToolstripLabel.ForeColor = Color.Green
            Try
                TagListForm.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub AboutToolStripLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripLabel.Click
        Dim CDForm As New ConsoleDialogForm("Html Live Update is an HTML IDE designed to help make creating HTML pages easier.", ConsoleDialogForm.DialogType.Ok)
        CDForm.ShowDialog()

    End Sub
End Class
