''' <summary>
''' Drives the program's own forms on the test's thread, as a user does: buttons are clicked,
''' keys are typed with SendKeys and modal dialogs are answered from a timer.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Protected ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly Page As String = IO.Path.Combine(Folder, "page.html")

    Public Sub New()
        IO.Directory.CreateDirectory(Folder)
    End Sub

    Protected Shared Sub Pump(Optional ByVal milliseconds As Integer = 400)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Runs the answer once, from within the modal loop of the step that follows.</summary>
    Protected Shared Sub Answer(ByVal reply As Action)
        Dim t As New Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Try
                                   reply()
                               Catch
                                   ' Closing every window ends the modal loop or run that waits, so the test fails.
                                   CloseAll()
                               End Try
                           End Sub
        t.Start()
    End Sub

    Protected Shared Function Dialog() As ConsoleDialogForm
        Return Application.OpenForms.OfType(Of ConsoleDialogForm).Single()
    End Function

    Protected Shared Sub Type(ByVal keys As String)
        SendKeys.Send(keys)
        Pump()
    End Sub

    ''' <summary>Raises a control's event as the control itself does on a key or a click.</summary>
    Protected Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
        Pump()
    End Sub

    ''' <summary>Types the page's name into the start window's open or save dialog and confirms it.</summary>
    Protected Function Pick(ByVal button As Button, ByVal name As String) As String
        Dim path As String = IO.Path.Combine(Folder, name)
        Answer(Sub()
                   Type(path)
                   Form.ActiveForm.AcceptButton.PerformClick()
               End Sub)
        button.PerformClick()
        Pump()
        Return path
    End Function

    Protected Function OpenPage(ByVal text As String) As EditForm
        IO.File.WriteAllText(Page, text)
        My.Forms.StartupForm.Show()
        Pick(My.Forms.StartupForm.OpenButton, "page.html")
        Return Focused(My.Forms.EditForm)
    End Function

    ''' <summary>Puts the caret in the editor, as a click there does.</summary>
    Protected Shared Function Focused(ByVal editor As EditForm) As EditForm
        editor.Activate()
        editor.TextRichTextBox.Focus()
        Pump()
        Return editor
    End Function

    Private Shared Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = 1 To 3
            CloseAll()
            Pump(200)
        Next
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
    End Sub
End Class
