<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaErrorRegister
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkGen = New System.Windows.Forms.CheckBox()
        Me.chkCurrent = New System.Windows.Forms.CheckBox()
        Me.chkVoltage = New System.Windows.Forms.CheckBox()
        Me.chkTemperature = New System.Windows.Forms.CheckBox()
        Me.chkComm = New System.Windows.Forms.CheckBox()
        Me.chkDevice = New System.Windows.Forms.CheckBox()
        Me.chkReserved = New System.Windows.Forms.CheckBox()
        Me.chkMfg = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(334, 167)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.TableLayoutPanel2.ColumnCount = 8
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 134.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 92.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.chkGen, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkCurrent, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkVoltage, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkTemperature, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkComm, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkDevice, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkReserved, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkMfg, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(-3, 84)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(810, 63)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(663, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bit1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(737, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 27)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Bit0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(589, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bit2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(494, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 27)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Bit3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(363, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 27)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bit4"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(224, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 27)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Bit5"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(143, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 27)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Bit6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(6, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 27)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Bit7"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "CANOpen Error Register Value:"
        '
        'chkGen
        '
        Me.chkGen.AutoSize = True
        Me.chkGen.Checked = True
        Me.chkGen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkGen.Enabled = False
        Me.chkGen.Location = New System.Drawing.Point(737, 36)
        Me.chkGen.Name = "chkGen"
        Me.chkGen.Size = New System.Drawing.Size(67, 21)
        Me.chkGen.TabIndex = 1
        Me.chkGen.Text = "Generic"
        Me.chkGen.UseVisualStyleBackColor = True
        '
        'chkCurrent
        '
        Me.chkCurrent.AutoSize = True
        Me.chkCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkCurrent.Location = New System.Drawing.Point(663, 36)
        Me.chkCurrent.Name = "chkCurrent"
        Me.chkCurrent.Size = New System.Drawing.Size(65, 21)
        Me.chkCurrent.TabIndex = 1
        Me.chkCurrent.Text = "Current"
        Me.chkCurrent.UseVisualStyleBackColor = True
        '
        'chkVoltage
        '
        Me.chkVoltage.AutoSize = True
        Me.chkVoltage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkVoltage.Location = New System.Drawing.Point(589, 36)
        Me.chkVoltage.Name = "chkVoltage"
        Me.chkVoltage.Size = New System.Drawing.Size(65, 21)
        Me.chkVoltage.TabIndex = 1
        Me.chkVoltage.Text = "Voltage"
        Me.chkVoltage.UseVisualStyleBackColor = True
        '
        'chkTemperature
        '
        Me.chkTemperature.AutoSize = True
        Me.chkTemperature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkTemperature.Location = New System.Drawing.Point(494, 36)
        Me.chkTemperature.Name = "chkTemperature"
        Me.chkTemperature.Size = New System.Drawing.Size(86, 21)
        Me.chkTemperature.TabIndex = 1
        Me.chkTemperature.Text = "Temperature"
        Me.chkTemperature.UseVisualStyleBackColor = True
        '
        'chkComm
        '
        Me.chkComm.AutoSize = True
        Me.chkComm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkComm.Location = New System.Drawing.Point(363, 36)
        Me.chkComm.Name = "chkComm"
        Me.chkComm.Size = New System.Drawing.Size(122, 21)
        Me.chkComm.TabIndex = 1
        Me.chkComm.Text = "Communication error"
        Me.chkComm.UseVisualStyleBackColor = True
        '
        'chkDevice
        '
        Me.chkDevice.AutoSize = True
        Me.chkDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkDevice.Location = New System.Drawing.Point(224, 36)
        Me.chkDevice.Name = "chkDevice"
        Me.chkDevice.Size = New System.Drawing.Size(130, 21)
        Me.chkDevice.TabIndex = 1
        Me.chkDevice.Text = "Device profile specific"
        Me.chkDevice.UseVisualStyleBackColor = True
        '
        'chkReserved
        '
        Me.chkReserved.AutoSize = True
        Me.chkReserved.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkReserved.Enabled = False
        Me.chkReserved.Location = New System.Drawing.Point(143, 36)
        Me.chkReserved.Name = "chkReserved"
        Me.chkReserved.Size = New System.Drawing.Size(72, 21)
        Me.chkReserved.TabIndex = 1
        Me.chkReserved.Text = "Reserved"
        Me.chkReserved.UseVisualStyleBackColor = True
        '
        'chkMfg
        '
        Me.chkMfg.AutoSize = True
        Me.chkMfg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkMfg.Location = New System.Drawing.Point(6, 36)
        Me.chkMfg.Name = "chkMfg"
        Me.chkMfg.Size = New System.Drawing.Size(128, 21)
        Me.chkMfg.TabIndex = 1
        Me.chkMfg.Text = "Manufacturer specific"
        Me.chkMfg.UseVisualStyleBackColor = True
        '
        'diaErrorRegister
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(811, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaErrorRegister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CANOpen Error Register"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkGen As System.Windows.Forms.CheckBox
    Friend WithEvents chkCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoltage As System.Windows.Forms.CheckBox
    Friend WithEvents chkTemperature As System.Windows.Forms.CheckBox
    Friend WithEvents chkComm As System.Windows.Forms.CheckBox
    Friend WithEvents chkDevice As System.Windows.Forms.CheckBox
    Friend WithEvents chkReserved As System.Windows.Forms.CheckBox
    Friend WithEvents chkMfg As System.Windows.Forms.CheckBox

End Class
