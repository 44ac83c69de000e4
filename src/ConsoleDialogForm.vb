''' <summary>
''' Shows a message with either a lone OK button or a Yes/No pair, chosen once in the constructor;
''' each button sets the matching DialogResult and closes the form, so a caller using ShowDialog
''' gets the user's choice as its return value.
''' </summary>
Public Class ConsoleDialogForm

    Public Enum DialogType
        Ok = 0
        YesNo = 1
    End Enum

    Public Sub New(ByVal Message As String, ByVal TypeOfDialog As DialogType)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DialogLabel.Text = Message

        ' Any value other than Ok, including an undefined enum value such as 5, shows the Yes and
        ' No buttons.
        If TypeOfDialog = DialogType.Ok Then
            OkButton.Visible = True
            OkButton.Enabled = True
        Else
            YesButton.Visible = True
            YesButton.Enabled = True
            NoButton.Visible = True
            NoButton.Enabled = True
        End If
    End Sub

    Private Sub YesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YesButton.Click
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub NoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoButton.Click
        DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub
End Class
