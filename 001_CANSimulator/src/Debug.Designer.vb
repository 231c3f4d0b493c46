<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Debug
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
        Me.RichTextDebug = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RichTextDebug
        '
        Me.RichTextDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextDebug.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextDebug.Location = New System.Drawing.Point(0, 0)
        Me.RichTextDebug.Name = "RichTextDebug"
        Me.RichTextDebug.ReadOnly = True
        Me.RichTextDebug.Size = New System.Drawing.Size(618, 522)
        Me.RichTextDebug.TabIndex = 0
        Me.RichTextDebug.Text = ""
        '
        'Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 522)
        Me.Controls.Add(Me.RichTextDebug)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Debug"
        Me.ShowIcon = False
        Me.Text = "Debug"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextDebug As System.Windows.Forms.RichTextBox
End Class
