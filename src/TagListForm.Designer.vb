<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TagListForm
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
        Me.TagListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TagListBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TagListBox.FormattingEnabled = True
        Me.TagListBox.Items.AddRange(New Object() {"<!-- -->", "<!doctype>", "<a> </a>", "<abbr> </abbr>", "<acronym> </acronym>", "<address> </address>", "<area  />", "<b> </b>", "<base  />", "<bdo> </bdo>", "<big> </big>", "<blockquote> </blockquote>", "<body> </body>", "<br/>", "<button> </button>", "<caption> </caption>", "<cite> </cite>", "<code> </code>", "<col  />", "<colgroup> </colgroup>", "<dd> </dd>", "<del> </del>", "<dfn> </dfn>", "<div> </div>", "<dl> </dl>", "<dt> </dt>", "<em> </em>", "<fieldset> </fieldset> ", "<form> </form>", "<frame  />", "<frameset> </frameset>", "<h1> </h1>", "<h2> </h2>", "<h3> </h3>", "<h4> </h4>", "<h5> </h5>", "<h6> </h6>", "<head> </head>", "<hr  />", "<html> </html>", "<i> </i>", "<iframe> </iframe>", "<img  />", "<input  />", "<ins> </ins>", "<kbd> </kbd>", "<label> </label>", "<legend> </legend>", "<li> </li>", "<link  />", "<map> </map>", "<meta  />", "<noframes> </noframes>", "<noscript> </noscript>", "<object> </object>", "<ol> </ol>", "<optgroup> </optgroup>", "<option> </option>", "<p> </p>", "<param  />", "<pre> </pre>", "<q> </q>", "<samp> </samp>", "<script> </script>", "<select> </select>", "<small> </small>", "<span> </span>", "<strong> </strong>", "<style> </style>", "<sub> </sub>", "<sup> </sup>", "<table> </table>", "<tbody> </tbody>", "<td> </td>", "<textarea> </textarea>", "<tfoot> </tfoot>", "<th> </th>", "<thead> </thead>", "<title> </title>", "<tr> </tr>", "<tt> </tt>", "<ul> </ul>", "<var> </var>"})
        Me.TagListBox.Location = New System.Drawing.Point(0, 0)
        Me.TagListBox.Name = "TagListBox"
        Me.TagListBox.Size = New System.Drawing.Size(176, 366)
        Me.TagListBox.TabIndex = 0
        '
        'TagListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(176, 366)
        Me.Controls.Add(Me.TagListBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TagListForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HTML Tag list"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TagListBox As System.Windows.Forms.ListBox
End Class
