<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarning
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
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDevice1 = New System.Windows.Forms.TabPage()
        Me.grpDevice1Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice2 = New System.Windows.Forms.TabPage()
        Me.grpDevice2Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice3 = New System.Windows.Forms.TabPage()
        Me.grpDevice3Warning = New System.Windows.Forms.GroupBox()
        Me.tabDevice4 = New System.Windows.Forms.TabPage()
        Me.grpDevice4Warning = New System.Windows.Forms.GroupBox()
        Me.tabControl1.SuspendLayout()
        Me.tabDevice1.SuspendLayout()
        Me.tabDevice2.SuspendLayout()
        Me.tabDevice3.SuspendLayout()
        Me.tabDevice4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabDevice1)
        Me.tabControl1.Controls.Add(Me.tabDevice2)
        Me.tabControl1.Controls.Add(Me.tabDevice3)
        Me.tabControl1.Controls.Add(Me.tabDevice4)
        Me.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl1.Location = New System.Drawing.Point(0, 0)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(590, 255)
        Me.tabControl1.TabIndex = 0
        '
        'tabDevice1
        '
        Me.tabDevice1.Controls.Add(Me.grpDevice1Warning)
        Me.tabDevice1.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1.Name = "tabDevice1"
        Me.tabDevice1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice1.Size = New System.Drawing.Size(582, 229)
        Me.tabDevice1.TabIndex = 0
        Me.tabDevice1.Tag = "1"
        Me.tabDevice1.Text = "Device 1"
        Me.tabDevice1.UseVisualStyleBackColor = True
        '
        'grpDevice1Warning
        '
        Me.grpDevice1Warning.Location = New System.Drawing.Point(6, 3)
        Me.grpDevice1Warning.Name = "grpDevice1Warning"
        Me.grpDevice1Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice1Warning.TabIndex = 0
        Me.grpDevice1Warning.TabStop = False
        Me.grpDevice1Warning.Text = "Warning Inputs"
        '
        'tabDevice2
        '
        Me.tabDevice2.Controls.Add(Me.grpDevice2Warning)
        Me.tabDevice2.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2.Name = "tabDevice2"
        Me.tabDevice2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice2.Size = New System.Drawing.Size(582, 229)
        Me.tabDevice2.TabIndex = 1
        Me.tabDevice2.Tag = "2"
        Me.tabDevice2.Text = "Device 2"
        Me.tabDevice2.UseVisualStyleBackColor = True
        '
        'grpDevice2Warning
        '
        Me.grpDevice2Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice2Warning.Name = "grpDevice2Warning"
        Me.grpDevice2Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice2Warning.TabIndex = 2
        Me.grpDevice2Warning.TabStop = False
        Me.grpDevice2Warning.Text = "Warning Inputs"
        '
        'tabDevice3
        '
        Me.tabDevice3.Controls.Add(Me.grpDevice3Warning)
        Me.tabDevice3.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3.Name = "tabDevice3"
        Me.tabDevice3.Size = New System.Drawing.Size(582, 229)
        Me.tabDevice3.TabIndex = 2
        Me.tabDevice3.Tag = "3"
        Me.tabDevice3.Text = "Device 3"
        Me.tabDevice3.UseVisualStyleBackColor = True
        '
        'grpDevice3Warning
        '
        Me.grpDevice3Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice3Warning.Name = "grpDevice3Warning"
        Me.grpDevice3Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice3Warning.TabIndex = 2
        Me.grpDevice3Warning.TabStop = False
        Me.grpDevice3Warning.Text = "Warning Inputs"
        '
        'tabDevice4
        '
        Me.tabDevice4.Controls.Add(Me.grpDevice4Warning)
        Me.tabDevice4.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4.Name = "tabDevice4"
        Me.tabDevice4.Size = New System.Drawing.Size(582, 229)
        Me.tabDevice4.TabIndex = 3
        Me.tabDevice4.Tag = "4"
        Me.tabDevice4.Text = "Device 4"
        Me.tabDevice4.UseVisualStyleBackColor = True
        '
        'grpDevice4Warning
        '
        Me.grpDevice4Warning.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice4Warning.Name = "grpDevice4Warning"
        Me.grpDevice4Warning.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice4Warning.TabIndex = 2
        Me.grpDevice4Warning.TabStop = False
        Me.grpDevice4Warning.Text = "Warning Inputs"
        '
        'frmWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 255)
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmWarning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Warning Inputs"
        Me.tabControl1.ResumeLayout(False)
        Me.tabDevice1.ResumeLayout(False)
        Me.tabDevice2.ResumeLayout(False)
        Me.tabDevice3.ResumeLayout(False)
        Me.tabDevice4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDevice1 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice2 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice3 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice1Warning As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice2Warning As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice3Warning As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice4 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice4Warning As System.Windows.Forms.GroupBox
End Class
