<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContextMenuForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TagListBox = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'TagListBox
        '
        Me.TagListBox.BackColor = System.Drawing.Color.Black
        Me.TagListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TagListBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TagListBox.FormattingEnabled = True
        Me.TagListBox.Location = New System.Drawing.Point(0, 0)
        Me.TagListBox.Name = "TagListBox"
        Me.TagListBox.Size = New System.Drawing.Size(150, 0)
        Me.TagListBox.TabIndex = 0
        '
        'ContextMenuForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(150, 0)
        Me.Controls.Add(Me.TagListBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContextMenuForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ContextMenuForm"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TagListBox As System.Windows.Forms.ListBox
End Class
