<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalogInput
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
        Me.components = New System.ComponentModel.Container()
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDevice1 = New System.Windows.Forms.TabPage()
        Me.panelDevice1 = New System.Windows.Forms.Panel()
        Me.tabDevice2 = New System.Windows.Forms.TabPage()
        Me.panelDevice2 = New System.Windows.Forms.Panel()
        Me.tabDevice3 = New System.Windows.Forms.TabPage()
        Me.panelDevice3 = New System.Windows.Forms.Panel()
        Me.tabDevice4 = New System.Windows.Forms.TabPage()
        Me.panelDevice4 = New System.Windows.Forms.Panel()
        Me.ContextMenuAnalog = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetGroupAnalogValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllAnalogValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetAllAnalogsToMaximumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabControl1.SuspendLayout()
        Me.tabDevice1.SuspendLayout()
        Me.tabDevice2.SuspendLayout()
        Me.tabDevice3.SuspendLayout()
        Me.tabDevice4.SuspendLayout()
        Me.ContextMenuAnalog.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.ContextMenuStrip = Me.ContextMenuAnalog
        Me.tabControl1.Controls.Add(Me.tabDevice1)
        Me.tabControl1.Controls.Add(Me.tabDevice2)
        Me.tabControl1.Controls.Add(Me.tabDevice3)
        Me.tabControl1.Controls.Add(Me.tabDevice4)
        Me.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl1.Location = New System.Drawing.Point(0, 0)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(590, 313)
        Me.tabControl1.TabIndex = 0
        '
        'tabDevice1
        '
        Me.tabDevice1.Controls.Add(Me.panelDevice1)
        Me.tabDevice1.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1.Name = "tabDevice1"
        Me.tabDevice1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice1.Size = New System.Drawing.Size(582, 287)
        Me.tabDevice1.TabIndex = 0
        Me.tabDevice1.Tag = "1"
        Me.tabDevice1.Text = "Device 1"
        Me.tabDevice1.UseVisualStyleBackColor = True
        '
        'panelDevice1
        '
        Me.panelDevice1.AutoScroll = True
        Me.panelDevice1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDevice1.Location = New System.Drawing.Point(3, 3)
        Me.panelDevice1.Name = "panelDevice1"
        Me.panelDevice1.Size = New System.Drawing.Size(576, 281)
        Me.panelDevice1.TabIndex = 0
        '
        'tabDevice2
        '
        Me.tabDevice2.Controls.Add(Me.panelDevice2)
        Me.tabDevice2.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2.Name = "tabDevice2"
        Me.tabDevice2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice2.Size = New System.Drawing.Size(582, 287)
        Me.tabDevice2.TabIndex = 1
        Me.tabDevice2.Tag = "2"
        Me.tabDevice2.Text = "Device 2"
        Me.tabDevice2.UseVisualStyleBackColor = True
        '
        'panelDevice2
        '
        Me.panelDevice2.AutoScroll = True
        Me.panelDevice2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDevice2.Location = New System.Drawing.Point(3, 3)
        Me.panelDevice2.Name = "panelDevice2"
        Me.panelDevice2.Size = New System.Drawing.Size(576, 281)
        Me.panelDevice2.TabIndex = 0
        '
        'tabDevice3
        '
        Me.tabDevice3.Controls.Add(Me.panelDevice3)
        Me.tabDevice3.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3.Name = "tabDevice3"
        Me.tabDevice3.Size = New System.Drawing.Size(582, 287)
        Me.tabDevice3.TabIndex = 2
        Me.tabDevice3.Tag = "3"
        Me.tabDevice3.Text = "Device 3"
        Me.tabDevice3.UseVisualStyleBackColor = True
        '
        'panelDevice3
        '
        Me.panelDevice3.AutoScroll = True
        Me.panelDevice3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDevice3.Location = New System.Drawing.Point(0, 0)
        Me.panelDevice3.Name = "panelDevice3"
        Me.panelDevice3.Size = New System.Drawing.Size(582, 287)
        Me.panelDevice3.TabIndex = 0
        '
        'tabDevice4
        '
        Me.tabDevice4.Controls.Add(Me.panelDevice4)
        Me.tabDevice4.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4.Name = "tabDevice4"
        Me.tabDevice4.Size = New System.Drawing.Size(582, 287)
        Me.tabDevice4.TabIndex = 3
        Me.tabDevice4.Tag = "4"
        Me.tabDevice4.Text = "Device 4"
        Me.tabDevice4.UseVisualStyleBackColor = True
        '
        'panelDevice4
        '
        Me.panelDevice4.AutoScroll = True
        Me.panelDevice4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDevice4.Location = New System.Drawing.Point(0, 0)
        Me.panelDevice4.Name = "panelDevice4"
        Me.panelDevice4.Size = New System.Drawing.Size(582, 287)
        Me.panelDevice4.TabIndex = 0
        '
        'ContextMenuAnalog
        '
        Me.ContextMenuAnalog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetGroupAnalogValueToolStripMenuItem, Me.ClearAllAnalogValuesToolStripMenuItem, Me.SetAllAnalogsToMaximumToolStripMenuItem})
        Me.ContextMenuAnalog.Name = "ContextMenuAnalog"
        Me.ContextMenuAnalog.Size = New System.Drawing.Size(235, 70)
        '
        'SetGroupAnalogValueToolStripMenuItem
        '
        Me.SetGroupAnalogValueToolStripMenuItem.Name = "SetGroupAnalogValueToolStripMenuItem"
        Me.SetGroupAnalogValueToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SetGroupAnalogValueToolStripMenuItem.Text = "Set Group Analog Values"
        '
        'ClearAllAnalogValuesToolStripMenuItem
        '
        Me.ClearAllAnalogValuesToolStripMenuItem.Name = "ClearAllAnalogValuesToolStripMenuItem"
        Me.ClearAllAnalogValuesToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ClearAllAnalogValuesToolStripMenuItem.Text = "Clear All Analogs to Minimum"
        '
        'SetAllAnalogsToMaximumToolStripMenuItem
        '
        Me.SetAllAnalogsToMaximumToolStripMenuItem.Name = "SetAllAnalogsToMaximumToolStripMenuItem"
        Me.SetAllAnalogsToMaximumToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.SetAllAnalogsToMaximumToolStripMenuItem.Text = "Set All Analogs to Maximum"
        '
        'frmAnalogInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(590, 313)
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAnalogInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Analog Inputs"
        Me.tabControl1.ResumeLayout(False)
        Me.tabDevice1.ResumeLayout(False)
        Me.tabDevice2.ResumeLayout(False)
        Me.tabDevice3.ResumeLayout(False)
        Me.tabDevice4.ResumeLayout(False)
        Me.ContextMenuAnalog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDevice1 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice2 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice3 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice4 As System.Windows.Forms.TabPage
    Friend WithEvents panelDevice1 As System.Windows.Forms.Panel
    Friend WithEvents panelDevice2 As System.Windows.Forms.Panel
    Friend WithEvents panelDevice3 As System.Windows.Forms.Panel
    Friend WithEvents panelDevice4 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuAnalog As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetGroupAnalogValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllAnalogValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetAllAnalogsToMaximumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
