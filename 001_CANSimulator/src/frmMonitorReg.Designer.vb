<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonitorReg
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
        Me.tabMonitor = New System.Windows.Forms.TabControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PauseTraceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabDevice1 = New System.Windows.Forms.TabPage()
        Me.tabDevice2 = New System.Windows.Forms.TabPage()
        Me.tabDevice3 = New System.Windows.Forms.TabPage()
        Me.tabDevice4 = New System.Windows.Forms.TabPage()
        Me.tabMonitor.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMonitor
        '
        Me.tabMonitor.ContextMenuStrip = Me.ContextMenuStrip1
        Me.tabMonitor.Controls.Add(Me.tabDevice1)
        Me.tabMonitor.Controls.Add(Me.tabDevice2)
        Me.tabMonitor.Controls.Add(Me.tabDevice3)
        Me.tabMonitor.Controls.Add(Me.tabDevice4)
        Me.tabMonitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMonitor.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMonitor.Location = New System.Drawing.Point(0, 0)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.SelectedIndex = 0
        Me.tabMonitor.Size = New System.Drawing.Size(796, 387)
        Me.tabMonitor.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PauseTraceToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(138, 26)
        '
        'PauseTraceToolStripMenuItem
        '
        Me.PauseTraceToolStripMenuItem.Name = "PauseTraceToolStripMenuItem"
        Me.PauseTraceToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.PauseTraceToolStripMenuItem.Text = "Pause Trace"
        '
        'tabDevice1
        '
        Me.tabDevice1.AutoScroll = True
        Me.tabDevice1.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice1.Name = "tabDevice1"
        Me.tabDevice1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice1.Size = New System.Drawing.Size(788, 360)
        Me.tabDevice1.TabIndex = 0
        Me.tabDevice1.Tag = "1"
        Me.tabDevice1.Text = "Device 1"
        Me.tabDevice1.UseVisualStyleBackColor = True
        '
        'tabDevice2
        '
        Me.tabDevice2.AutoScroll = True
        Me.tabDevice2.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice2.Name = "tabDevice2"
        Me.tabDevice2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice2.Size = New System.Drawing.Size(737, 360)
        Me.tabDevice2.TabIndex = 1
        Me.tabDevice2.Tag = "2"
        Me.tabDevice2.Text = "Device 2"
        Me.tabDevice2.UseVisualStyleBackColor = True
        '
        'tabDevice3
        '
        Me.tabDevice3.AutoScroll = True
        Me.tabDevice3.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice3.Name = "tabDevice3"
        Me.tabDevice3.Size = New System.Drawing.Size(737, 360)
        Me.tabDevice3.TabIndex = 2
        Me.tabDevice3.Tag = "3"
        Me.tabDevice3.Text = "Device 3"
        Me.tabDevice3.UseVisualStyleBackColor = True
        '
        'tabDevice4
        '
        Me.tabDevice4.AutoScroll = True
        Me.tabDevice4.Location = New System.Drawing.Point(4, 23)
        Me.tabDevice4.Name = "tabDevice4"
        Me.tabDevice4.Size = New System.Drawing.Size(737, 360)
        Me.tabDevice4.TabIndex = 3
        Me.tabDevice4.Tag = "4"
        Me.tabDevice4.Text = "Device 4"
        Me.tabDevice4.UseVisualStyleBackColor = True
        '
        'frmMonitorReg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 387)
        Me.Controls.Add(Me.tabMonitor)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmMonitorReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Monitor CAN Activity"
        Me.tabMonitor.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMonitor As System.Windows.Forms.TabControl
    Friend WithEvents tabDevice1 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice2 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice3 As System.Windows.Forms.TabPage
    Friend WithEvents tabDevice4 As System.Windows.Forms.TabPage
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PauseTraceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
