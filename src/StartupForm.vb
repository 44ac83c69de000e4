''' <summary>
''' Lets the user pick an existing or new .html file, stores its path in FileName, then shows
''' EditForm and HTMLPageForm and closes itself.
''' </summary>
Public Class StartupForm
    ''' <summary>
    ''' Stays empty until a dialog returns a usable path; it is set before the editor windows are
    ''' shown.
    ''' </summary>
    Public FileName As String = ""

    Private Sub OpenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        Dim ofd As New OpenFileDialog
        Dim dr As DialogResult

        ofd.Filter = "HTMLS Files (*.html)|*.html"
        ofd.FileName = "*.html"
        ofd.Title = "Choose a file to save to."
        dr = ofd.ShowDialog()
        ' Proceeds only if the dialog wasn't cancelled and the name is no longer the "*.html"
        ' placeholder.
        If (Not dr = Windows.Forms.DialogResult.Cancel) And (ofd.FileName = "*.html") = False Then
            FileName = ofd.FileName
            EditForm.Show()
            HTMLPageForm.Show()
            Me.Close()
        End If

    End Sub

    Private Sub NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton.Click
        Dim sfd As New SaveFileDialog
        Dim dr As DialogResult

        sfd.Filter = "HTMLS Files (*.html)|*.html"
        sfd.FileName = "*.html"
        sfd.Title = "Choose a file to save to."
        dr = sfd.ShowDialog()
        ' The save dialog only picks a path here; nothing is written to the file.
        If (Not dr = Windows.Forms.DialogResult.Cancel) And (sfd.FileName = "*.html") = False Then
            FileName = sfd.FileName
            EditForm.Show()
            HTMLPageForm.Show()
            Me.Close()
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub MinimizeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizeButton.Click
        WindowState = FormWindowState.Minimized
    End Sub
End Class
