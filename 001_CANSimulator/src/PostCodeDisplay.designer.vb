<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PostCodeDisplay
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
        Me.RichT4Code = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RichT4Code
        '
        Me.RichT4Code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichT4Code.Location = New System.Drawing.Point(0, 0)
        Me.RichT4Code.Name = "RichT4Code"
        Me.RichT4Code.ReadOnly = True
        Me.RichT4Code.Size = New System.Drawing.Size(602, 324)
        Me.RichT4Code.TabIndex = 0
        Me.RichT4Code.Text = ""
        '
        'PostCodeDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 324)
        Me.Controls.Add(Me.RichT4Code)
        Me.MinimizeBox = False
        Me.Name = "PostCodeDisplay"
        Me.Text = "Pre-processed Script for "
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RichT4Code As System.Windows.Forms.RichTextBox

End Class
