<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFaultInput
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
        Me.grpDevice1Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice1Fault = New System.Windows.Forms.GroupBox()
        Me.tabDevice2 = New System.Windows.Forms.TabPage()
        Me.grpDevice2Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice2Fault = New System.Windows.Forms.GroupBox()
        Me.tabDevice3 = New System.Windows.Forms.TabPage()
        Me.grpDevice3Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice3Fault = New System.Windows.Forms.GroupBox()
        Me.tabDevice4 = New System.Windows.Forms.TabPage()
        Me.grpDevice4Discrete = New System.Windows.Forms.GroupBox()
        Me.grpDevice4Fault = New System.Windows.Forms.GroupBox()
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
        Me.tabControl1.Size = New System.Drawing.Size(590, 355)
        Me.tabControl1.TabIndex = 0
        '
        'tabDevice1
        '
        Me.tabDevice1.Controls.Add(Me.grpDevice1Discrete)
        Me.tabDevice1.Controls.Add(Me.grpDevice1Fault)
        Me.tabDevice1.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1.Name = "tabDevice1"
        Me.tabDevice1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice1.Size = New System.Drawing.Size(582, 329)
        Me.tabDevice1.TabIndex = 0
        Me.tabDevice1.Tag = "1"
        Me.tabDevice1.Text = "Device 1"
        Me.tabDevice1.UseVisualStyleBackColor = True
        '
        'grpDevice1Discrete
        '
        Me.grpDevice1Discrete.Location = New System.Drawing.Point(6, 229)
        Me.grpDevice1Discrete.Name = "grpDevice1Discrete"
        Me.grpDevice1Discrete.Size = New System.Drawing.Size(570, 92)
        Me.grpDevice1Discrete.TabIndex = 1
        Me.grpDevice1Discrete.TabStop = False
        Me.grpDevice1Discrete.Text = "Discrete Inputs"
        '
        'grpDevice1Fault
        '
        Me.grpDevice1Fault.Location = New System.Drawing.Point(6, 3)
        Me.grpDevice1Fault.Name = "grpDevice1Fault"
        Me.grpDevice1Fault.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice1Fault.TabIndex = 0
        Me.grpDevice1Fault.TabStop = False
        Me.grpDevice1Fault.Text = "Fault Inputs"
        '
        'tabDevice2
        '
        Me.tabDevice2.Controls.Add(Me.grpDevice2Discrete)
        Me.tabDevice2.Controls.Add(Me.grpDevice2Fault)
        Me.tabDevice2.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2.Name = "tabDevice2"
        Me.tabDevice2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDevice2.Size = New System.Drawing.Size(582, 329)
        Me.tabDevice2.TabIndex = 1
        Me.tabDevice2.Tag = "2"
        Me.tabDevice2.Text = "Device 2"
        Me.tabDevice2.UseVisualStyleBackColor = True
        '
        'grpDevice2Discrete
        '
        Me.grpDevice2Discrete.Location = New System.Drawing.Point(6, 230)
        Me.grpDevice2Discrete.Name = "grpDevice2Discrete"
        Me.grpDevice2Discrete.Size = New System.Drawing.Size(570, 96)
        Me.grpDevice2Discrete.TabIndex = 3
        Me.grpDevice2Discrete.TabStop = False
        Me.grpDevice2Discrete.Text = "Discrete Inputs"
        '
        'grpDevice2Fault
        '
        Me.grpDevice2Fault.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice2Fault.Name = "grpDevice2Fault"
        Me.grpDevice2Fault.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice2Fault.TabIndex = 2
        Me.grpDevice2Fault.TabStop = False
        Me.grpDevice2Fault.Text = "Fault Inputs"
        '
        'tabDevice3
        '
        Me.tabDevice3.Controls.Add(Me.grpDevice3Discrete)
        Me.tabDevice3.Controls.Add(Me.grpDevice3Fault)
        Me.tabDevice3.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3.Name = "tabDevice3"
        Me.tabDevice3.Size = New System.Drawing.Size(582, 329)
        Me.tabDevice3.TabIndex = 2
        Me.tabDevice3.Tag = "3"
        Me.tabDevice3.Text = "Device 3"
        Me.tabDevice3.UseVisualStyleBackColor = True
        '
        'grpDevice3Discrete
        '
        Me.grpDevice3Discrete.Location = New System.Drawing.Point(6, 230)
        Me.grpDevice3Discrete.Name = "grpDevice3Discrete"
        Me.grpDevice3Discrete.Size = New System.Drawing.Size(570, 96)
        Me.grpDevice3Discrete.TabIndex = 3
        Me.grpDevice3Discrete.TabStop = False
        Me.grpDevice3Discrete.Text = "Discrete Inputs"
        '
        'grpDevice3Fault
        '
        Me.grpDevice3Fault.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice3Fault.Name = "grpDevice3Fault"
        Me.grpDevice3Fault.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice3Fault.TabIndex = 2
        Me.grpDevice3Fault.TabStop = False
        Me.grpDevice3Fault.Text = "Fault Inputs"
        '
        'tabDevice4
        '
        Me.tabDevice4.Controls.Add(Me.grpDevice4Discrete)
        Me.tabDevice4.Controls.Add(Me.grpDevice4Fault)
        Me.tabDevice4.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4.Name = "tabDevice4"
        Me.tabDevice4.Size = New System.Drawing.Size(582, 329)
        Me.tabDevice4.TabIndex = 3
        Me.tabDevice4.Tag = "4"
        Me.tabDevice4.Text = "Device 4"
        Me.tabDevice4.UseVisualStyleBackColor = True
        '
        'grpDevice4Discrete
        '
        Me.grpDevice4Discrete.Location = New System.Drawing.Point(6, 230)
        Me.grpDevice4Discrete.Name = "grpDevice4Discrete"
        Me.grpDevice4Discrete.Size = New System.Drawing.Size(570, 91)
        Me.grpDevice4Discrete.TabIndex = 3
        Me.grpDevice4Discrete.TabStop = False
        Me.grpDevice4Discrete.Text = "Discrete Inputs"
        '
        'grpDevice4Fault
        '
        Me.grpDevice4Fault.Location = New System.Drawing.Point(6, 4)
        Me.grpDevice4Fault.Name = "grpDevice4Fault"
        Me.grpDevice4Fault.Size = New System.Drawing.Size(570, 220)
        Me.grpDevice4Fault.TabIndex = 2
        Me.grpDevice4Fault.TabStop = False
        Me.grpDevice4Fault.Text = "Fault Inputs"
        '
        'frmFaultInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 355)
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmFaultInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fault And Discrete Inputs"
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
    Friend WithEvents grpDevice1Fault As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice1Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice2Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice2Fault As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice3Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice3Fault As System.Windows.Forms.GroupBox
    Friend WithEvents tabDevice4 As System.Windows.Forms.TabPage
    Friend WithEvents grpDevice4Discrete As System.Windows.Forms.GroupBox
    Friend WithEvents grpDevice4Fault As System.Windows.Forms.GroupBox
End Class
