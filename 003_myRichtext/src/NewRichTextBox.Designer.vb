<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewRichTextBox
    Inherits System.Windows.Forms.UserControl

    'NewRichTextBox overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SyntaxColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstHint = New System.Windows.Forms.ListBox()
        Me.lstKeyWords = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AcceptsTab = True
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(127, 96)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.WordWrap = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SyntaxColorToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 48)
        '
        'SyntaxColorToolStripMenuItem
        '
        Me.SyntaxColorToolStripMenuItem.Name = "SyntaxColorToolStripMenuItem"
        Me.SyntaxColorToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SyntaxColorToolStripMenuItem.Text = "Syntax Color"
        '
        'lstHint
        '
        Me.lstHint.FormattingEnabled = True
        Me.lstHint.Items.AddRange(New Object() {"ReadOnyReg", "ReadWriteReg", "CoilReg", "DiscreteReg", "AnalogInput", "DigitalInput", "EnableCom", "FaultInput", "WarningInput"})
        Me.lstHint.Location = New System.Drawing.Point(15, 31)
        Me.lstHint.Name = "lstHint"
        Me.lstHint.Size = New System.Drawing.Size(70, 290)
        Me.lstHint.TabIndex = 1
        Me.lstHint.Visible = False
        '
        'lstKeyWords
        '
        Me.lstKeyWords.FormattingEnabled = True
        Me.lstKeyWords.Items.AddRange(New Object() {"orelse", "andalso", "And", "Or", "True", "False", "If", "Then", "Else", "End", "Not", "Xor"})
        Me.lstKeyWords.Location = New System.Drawing.Point(44, 18)
        Me.lstKeyWords.Name = "lstKeyWords"
        Me.lstKeyWords.Size = New System.Drawing.Size(106, 329)
        Me.lstKeyWords.TabIndex = 2
        Me.lstKeyWords.Visible = False
        '
        'NewRichTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstKeyWords)
        Me.Controls.Add(Me.lstHint)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Name = "NewRichTextBox"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents lstHint As System.Windows.Forms.ListBox
    Friend WithEvents lstKeyWords As System.Windows.Forms.ListBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SyntaxColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
