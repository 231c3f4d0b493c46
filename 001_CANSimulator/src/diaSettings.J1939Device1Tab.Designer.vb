Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()

        '
        'chkD1ASMessageID19_4
        '
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID19_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the " & _
        "same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID19_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID18_4
        '
        Me.chkD1ASMessageID18_4.AutoSize = True
        Me.chkD1ASMessageID18_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID18_4.Location = New System.Drawing.Point(384, 50)
        Me.chkD1ASMessageID18_4.Name = "chkD1ASMessageID18_4"
        Me.chkD1ASMessageID18_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID18_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID18_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the " & _
        "same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID18_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID17_4
        '
        Me.chkD1ASMessageID17_4.AutoSize = True
        Me.chkD1ASMessageID17_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID17_4.Location = New System.Drawing.Point(384, 27)
        Me.chkD1ASMessageID17_4.Name = "chkD1ASMessageID17_4"
        Me.chkD1ASMessageID17_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID17_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID17_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the " & _
        "same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID17_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID16_4
        '
        Me.chkD1ASMessageID16_4.AutoSize = True
        Me.chkD1ASMessageID16_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID16_4.Location = New System.Drawing.Point(384, 4)
        Me.chkD1ASMessageID16_4.Name = "chkD1ASMessageID16_4"
        Me.chkD1ASMessageID16_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID16_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID16_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the " & _
        "same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID16_4.UseVisualStyleBackColor = True
        '
        'Label567
        '
        Me.Label567.AutoSize = True
        Me.Label567.Location = New System.Drawing.Point(38, 32)
        Me.Label567.Name = "Label567"
        Me.Label567.Size = New System.Drawing.Size(216, 13)
        Me.Label567.TabIndex = 17
        Me.Label567.Text = "Supported Received CAN ID  Qty (Max: 30):"
        '
        'tabDevice1forJ1939
        '
        Me.tabDevice1forJ1939.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice1forJ1939.Controls.Add(Me.GroupBox8)
        Me.tabDevice1forJ1939.Controls.Add(Me.numSupportPGNQty1)
        Me.tabDevice1forJ1939.Controls.Add(Me.Label487)
        Me.tabDevice1forJ1939.Controls.Add(Me.GroupBox34)
        Me.tabDevice1forJ1939.Controls.Add(Me.GroupBox33)
        Me.tabDevice1forJ1939.Controls.Add(Me.Label456)
        Me.tabDevice1forJ1939.Controls.Add(Me.Label454)
        Me.tabDevice1forJ1939.Controls.Add(Me.GroupBox7)
        Me.tabDevice1forJ1939.Controls.Add(Me.Label228)
        Me.tabDevice1forJ1939.Controls.Add(Me.Label227)
        Me.tabDevice1forJ1939.Controls.Add(Me.txtVIN1)
        Me.tabDevice1forJ1939.Controls.Add(Me.txtJ1939Address1)
        Me.tabDevice1forJ1939.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1forJ1939.Name = "tabDevice1forJ1939"
        Me.tabDevice1forJ1939.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice1forJ1939.TabIndex = 7
        Me.tabDevice1forJ1939.Text = "Dev1ForJ1939"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkArtrayAddrCapable1)
        Me.GroupBox8.Controls.Add(Me.cmbIndustryGroup1)
        Me.GroupBox8.Controls.Add(Me.cmbECUInstance1)
        Me.GroupBox8.Controls.Add(Me.cmbVehicleSystemInstance1)
        Me.GroupBox8.Controls.Add(Me.Label242)
        Me.GroupBox8.Controls.Add(Me.txtVehicleSystem1)
        Me.GroupBox8.Controls.Add(Me.txtFunctionInstance1)
        Me.GroupBox8.Controls.Add(Me.txtMfgCode1)
        Me.GroupBox8.Controls.Add(Me.txtIdentityNumber1)
        Me.GroupBox8.Controls.Add(Me.txtFunction1)
        Me.GroupBox8.Controls.Add(Me.Label241)
        Me.GroupBox8.Controls.Add(Me.Label240)
        Me.GroupBox8.Controls.Add(Me.Label247)
        Me.GroupBox8.Controls.Add(Me.Label246)
        Me.GroupBox8.Controls.Add(Me.Label245)
        Me.GroupBox8.Controls.Add(Me.Label244)
        Me.GroupBox8.Controls.Add(Me.Label239)
        Me.GroupBox8.Location = New System.Drawing.Point(355, 64)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(449, 126)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Device Name Components (Decimal)"
        '
        'chkArtrayAddrCapable1
        '
        Me.chkArtrayAddrCapable1.AutoSize = True
        Me.chkArtrayAddrCapable1.Enabled = False
        Me.chkArtrayAddrCapable1.Location = New System.Drawing.Point(11, 104)
        Me.chkArtrayAddrCapable1.Name = "chkArtrayAddrCapable1"
        Me.chkArtrayAddrCapable1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtrayAddrCapable1.Size = New System.Drawing.Size(168, 17)
        Me.chkArtrayAddrCapable1.TabIndex = 4
        Me.chkArtrayAddrCapable1.Text = "        Arbitray Address Capable"
        Me.chkArtrayAddrCapable1.UseVisualStyleBackColor = True
        '
        'cmbIndustryGroup1
        '
        Me.cmbIndustryGroup1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndustryGroup1.FormattingEnabled = True
        Me.cmbIndustryGroup1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbIndustryGroup1.Location = New System.Drawing.Point(314, 99)
        Me.cmbIndustryGroup1.Name = "cmbIndustryGroup1"
        Me.cmbIndustryGroup1.Size = New System.Drawing.Size(107, 21)
        Me.cmbIndustryGroup1.TabIndex = 2
        '
        'cmbECUInstance1
        '
        Me.cmbECUInstance1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbECUInstance1.FormattingEnabled = True
        Me.cmbECUInstance1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbECUInstance1.Location = New System.Drawing.Point(314, 71)
        Me.cmbECUInstance1.Name = "cmbECUInstance1"
        Me.cmbECUInstance1.Size = New System.Drawing.Size(107, 21)
        Me.cmbECUInstance1.TabIndex = 2
        '
        'cmbVehicleSystemInstance1
        '
        Me.cmbVehicleSystemInstance1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicleSystemInstance1.FormattingEnabled = True
        Me.cmbVehicleSystemInstance1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbVehicleSystemInstance1.Location = New System.Drawing.Point(139, 82)
        Me.cmbVehicleSystemInstance1.Name = "cmbVehicleSystemInstance1"
        Me.cmbVehicleSystemInstance1.Size = New System.Drawing.Size(50, 21)
        Me.cmbVehicleSystemInstance1.TabIndex = 2
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(8, 68)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(79, 13)
        Me.Label242.TabIndex = 1
        Me.Label242.Text = "Vehicle System"
        '
        'txtVehicleSystem1
        '
        Me.txtVehicleSystem1.Location = New System.Drawing.Point(104, 63)
        Me.txtVehicleSystem1.Name = "txtVehicleSystem1"
        Me.txtVehicleSystem1.Size = New System.Drawing.Size(44, 20)
        Me.txtVehicleSystem1.TabIndex = 1
        '
        'txtFunctionInstance1
        '
        Me.txtFunctionInstance1.Location = New System.Drawing.Point(104, 41)
        Me.txtFunctionInstance1.Name = "txtFunctionInstance1"
        Me.txtFunctionInstance1.Size = New System.Drawing.Size(44, 20)
        Me.txtFunctionInstance1.TabIndex = 1
        '
        'txtMfgCode1
        '
        Me.txtMfgCode1.Location = New System.Drawing.Point(314, 45)
        Me.txtMfgCode1.Name = "txtMfgCode1"
        Me.txtMfgCode1.Size = New System.Drawing.Size(107, 20)
        Me.txtMfgCode1.TabIndex = 1
        '
        'txtIdentityNumber1
        '
        Me.txtIdentityNumber1.Location = New System.Drawing.Point(314, 19)
        Me.txtIdentityNumber1.Name = "txtIdentityNumber1"
        Me.txtIdentityNumber1.Size = New System.Drawing.Size(107, 20)
        Me.txtIdentityNumber1.TabIndex = 1
        Me.txtIdentityNumber1.Text = "1"
        '
        'txtFunction1
        '
        Me.txtFunction1.Location = New System.Drawing.Point(104, 19)
        Me.txtFunction1.Name = "txtFunction1"
        Me.txtFunction1.Size = New System.Drawing.Size(44, 20)
        Me.txtFunction1.TabIndex = 1
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(10, 87)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(123, 13)
        Me.Label241.TabIndex = 0
        Me.Label241.Text = "Vehicle System Instance"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(8, 44)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(92, 13)
        Me.Label240.TabIndex = 0
        Me.Label240.Text = "Function Instance"
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(213, 100)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(76, 13)
        Me.Label247.TabIndex = 0
        Me.Label247.Text = "Industry Group"
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(213, 74)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(73, 13)
        Me.Label246.TabIndex = 0
        Me.Label246.Text = "ECU Instance"
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(213, 50)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(95, 13)
        Me.Label245.TabIndex = 0
        Me.Label245.Text = "Manufacture Code"
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(215, 22)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(81, 13)
        Me.Label244.TabIndex = 0
        Me.Label244.Text = "Identity Number"
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(10, 22)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(48, 13)
        Me.Label239.TabIndex = 0
        Me.Label239.Text = "Function"
        '
        'numSupportPGNQty1
        '
        Me.numSupportPGNQty1.Location = New System.Drawing.Point(641, 32)
        Me.numSupportPGNQty1.Maximum = New Decimal(New Integer() {29, 0, 0, 0})
        Me.numSupportPGNQty1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSupportPGNQty1.Name = "numSupportPGNQty1"
        Me.numSupportPGNQty1.Size = New System.Drawing.Size(39, 20)
        Me.numSupportPGNQty1.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.numSupportPGNQty1, "Supported PGN qty, Not including VIN, DTC and TP ")
        Me.numSupportPGNQty1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label487
        '
        Me.Label487.AutoSize = True
        Me.Label487.Location = New System.Drawing.Point(540, 38)
        Me.Label487.Name = "Label487"
        Me.Label487.Size = New System.Drawing.Size(101, 13)
        Me.Label487.TabIndex = 13
        Me.Label487.Text = "Supported PGN Qty"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.SplitContainer3)
        Me.GroupBox34.Location = New System.Drawing.Point(14, 286)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(808, 130)
        Me.GroupBox34.TabIndex = 12
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Supported PGN"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TableLayoutPanel8)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.AutoScroll = True
        Me.SplitContainer3.Panel2.Controls.Add(Me.tblpSupportedPGN1)
        Me.SplitContainer3.Size = New System.Drawing.Size(802, 111)
        Me.SplitContainer3.SplitterDistance = 26
        Me.SplitContainer3.TabIndex = 0
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 14
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label571, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label572, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label573, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label580, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label581, 4, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label582, 5, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label583, 6, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label584, 7, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label585, 8, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label586, 9, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label587, 10, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label588, 11, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label589, 12, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label590, 13, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(802, 26)
        Me.TableLayoutPanel8.TabIndex = 0
        '
        'Label571
        '
        Me.Label571.AutoSize = True
        Me.Label571.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label571.Location = New System.Drawing.Point(4, 1)
        Me.Label571.Name = "Label571"
        Me.Label571.Size = New System.Drawing.Size(44, 24)
        Me.Label571.TabIndex = 0
        Me.Label571.Text = "PGN"
        Me.Label571.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label571, "Supported PGN in Decimal")
        '
        'Label572
        '
        Me.Label572.AutoSize = True
        Me.Label572.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label572.Location = New System.Drawing.Point(101, 1)
        Me.Label572.Name = "Label572"
        Me.Label572.Size = New System.Drawing.Size(34, 24)
        Me.Label572.TabIndex = 0
        Me.Label572.Text = "Res"
        Me.Label572.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label573
        '
        Me.Label573.AutoSize = True
        Me.Label573.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label573.Location = New System.Drawing.Point(142, 1)
        Me.Label573.Name = "Label573"
        Me.Label573.Size = New System.Drawing.Size(34, 24)
        Me.Label573.TabIndex = 0
        Me.Label573.Text = "Page"
        Me.Label573.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label580
        '
        Me.Label580.AutoSize = True
        Me.Label580.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label580.Location = New System.Drawing.Point(55, 1)
        Me.Label580.Name = "Label580"
        Me.Label580.Size = New System.Drawing.Size(39, 24)
        Me.Label580.TabIndex = 0
        Me.Label580.Text = "Priority"
        Me.Label580.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label581
        '
        Me.Label581.AutoSize = True
        Me.Label581.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label581.Location = New System.Drawing.Point(183, 1)
        Me.Label581.Name = "Label581"
        Me.Label581.Size = New System.Drawing.Size(34, 24)
        Me.Label581.TabIndex = 0
        Me.Label581.Text = "DLC"
        Me.Label581.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label582
        '
        Me.Label582.AutoSize = True
        Me.Label582.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label582.Location = New System.Drawing.Point(224, 1)
        Me.Label582.Name = "Label582"
        Me.Label582.Size = New System.Drawing.Size(43, 24)
        Me.Label582.TabIndex = 0
        Me.Label582.Text = "D1"
        Me.Label582.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label583
        '
        Me.Label583.AutoSize = True
        Me.Label583.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label583.Location = New System.Drawing.Point(274, 1)
        Me.Label583.Name = "Label583"
        Me.Label583.Size = New System.Drawing.Size(43, 24)
        Me.Label583.TabIndex = 0
        Me.Label583.Text = "D2"
        Me.Label583.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label584
        '
        Me.Label584.AutoSize = True
        Me.Label584.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label584.Location = New System.Drawing.Point(324, 1)
        Me.Label584.Name = "Label584"
        Me.Label584.Size = New System.Drawing.Size(43, 24)
        Me.Label584.TabIndex = 0
        Me.Label584.Text = "D3"
        Me.Label584.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label585
        '
        Me.Label585.AutoSize = True
        Me.Label585.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label585.Location = New System.Drawing.Point(374, 1)
        Me.Label585.Name = "Label585"
        Me.Label585.Size = New System.Drawing.Size(43, 24)
        Me.Label585.TabIndex = 0
        Me.Label585.Text = "D4"
        Me.Label585.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label586
        '
        Me.Label586.AutoSize = True
        Me.Label586.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label586.Location = New System.Drawing.Point(424, 1)
        Me.Label586.Name = "Label586"
        Me.Label586.Size = New System.Drawing.Size(43, 24)
        Me.Label586.TabIndex = 0
        Me.Label586.Text = "D5"
        Me.Label586.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label587
        '
        Me.Label587.AutoSize = True
        Me.Label587.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label587.Location = New System.Drawing.Point(474, 1)
        Me.Label587.Name = "Label587"
        Me.Label587.Size = New System.Drawing.Size(43, 24)
        Me.Label587.TabIndex = 0
        Me.Label587.Text = "D6"
        Me.Label587.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label588
        '
        Me.Label588.AutoSize = True
        Me.Label588.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label588.Location = New System.Drawing.Point(524, 1)
        Me.Label588.Name = "Label588"
        Me.Label588.Size = New System.Drawing.Size(43, 24)
        Me.Label588.TabIndex = 0
        Me.Label588.Text = "D7"
        Me.Label588.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label589
        '
        Me.Label589.AutoSize = True
        Me.Label589.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label589.Location = New System.Drawing.Point(574, 1)
        Me.Label589.Name = "Label589"
        Me.Label589.Size = New System.Drawing.Size(43, 24)
        Me.Label589.TabIndex = 0
        Me.Label589.Text = "D8"
        Me.Label589.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label590
        '
        Me.Label590.AutoSize = True
        Me.Label590.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label590.Location = New System.Drawing.Point(624, 1)
        Me.Label590.Name = "Label590"
        Me.Label590.Size = New System.Drawing.Size(174, 24)
        Me.Label590.TabIndex = 0
        Me.Label590.Text = "Tx Rate (ms)"
        Me.Label590.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label590, "How often to transmit in ms")
        '
        'tblpSupportedPGN1
        '
        Me.tblpSupportedPGN1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpSupportedPGN1.ColumnCount = 14
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tblpSupportedPGN1.Location = New System.Drawing.Point(3, 0)
        Me.tblpSupportedPGN1.Name = "tblpSupportedPGN1"
        Me.tblpSupportedPGN1.RowCount = 1
        Me.tblpSupportedPGN1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpSupportedPGN1.Size = New System.Drawing.Size(782, 22)
        Me.tblpSupportedPGN1.TabIndex = 0
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.SplitContainer2)
        Me.GroupBox33.Location = New System.Drawing.Point(11, 194)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(808, 89)
        Me.GroupBox33.TabIndex = 12
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Combined Discrete Inputs"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TableLayoutPanel7)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.tblpCombinedDIN1)
        Me.SplitContainer2.Size = New System.Drawing.Size(802, 70)
        Me.SplitContainer2.SplitterDistance = 25
        Me.SplitContainer2.TabIndex = 0
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 5
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 313.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label488, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label489, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label490, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label491, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label492, 4, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(802, 25)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'Label488
        '
        Me.Label488.AutoSize = True
        Me.Label488.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label488.Location = New System.Drawing.Point(125, 1)
        Me.Label488.Name = "Label488"
        Me.Label488.Size = New System.Drawing.Size(114, 23)
        Me.Label488.TabIndex = 0
        Me.Label488.Text = "Bit7 Bit6"
        Me.Label488.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label489
        '
        Me.Label489.AutoSize = True
        Me.Label489.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label489.Location = New System.Drawing.Point(4, 1)
        Me.Label489.Name = "Label489"
        Me.Label489.Size = New System.Drawing.Size(114, 23)
        Me.Label489.TabIndex = 0
        Me.Label489.Text = "Combined DIN into Byte"
        Me.Label489.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label490
        '
        Me.Label490.AutoSize = True
        Me.Label490.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label490.Location = New System.Drawing.Point(246, 1)
        Me.Label490.Name = "Label490"
        Me.Label490.Size = New System.Drawing.Size(114, 23)
        Me.Label490.TabIndex = 0
        Me.Label490.Text = "Bit5  Bit4"
        Me.Label490.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label491
        '
        Me.Label491.AutoSize = True
        Me.Label491.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label491.Location = New System.Drawing.Point(367, 1)
        Me.Label491.Name = "Label491"
        Me.Label491.Size = New System.Drawing.Size(114, 23)
        Me.Label491.TabIndex = 0
        Me.Label491.Text = "Bit3 Bit2"
        Me.Label491.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label492
        '
        Me.Label492.AutoSize = True
        Me.Label492.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label492.Location = New System.Drawing.Point(488, 1)
        Me.Label492.Name = "Label492"
        Me.Label492.Size = New System.Drawing.Size(310, 23)
        Me.Label492.TabIndex = 0
        Me.Label492.Text = "Bit1 Bit0"
        Me.Label492.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tblpCombinedDIN1
        '
        Me.tblpCombinedDIN1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpCombinedDIN1.ColumnCount = 5
        Me.tblpCombinedDIN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 301.0!))
        Me.tblpCombinedDIN1.Location = New System.Drawing.Point(3, 0)
        Me.tblpCombinedDIN1.Name = "tblpCombinedDIN1"
        Me.tblpCombinedDIN1.RowCount = 1
        Me.tblpCombinedDIN1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpCombinedDIN1.Size = New System.Drawing.Size(790, 22)
        Me.tblpCombinedDIN1.TabIndex = 0
        '
        'Label456
        '
        Me.Label456.AutoSize = True
        Me.Label456.Location = New System.Drawing.Point(170, 38)
        Me.Label456.Name = "Label456"
        Me.Label456.Size = New System.Drawing.Size(26, 13)
        Me.Label456.TabIndex = 5
        Me.Label456.Text = "Hex"
        '
        'Label454
        '
        Me.Label454.AutoSize = True
        Me.Label454.Location = New System.Drawing.Point(8, 9)
        Me.Label454.Name = "Label454"
        Me.Label454.Size = New System.Drawing.Size(143, 13)
        Me.Label454.TabIndex = 9
        Me.Label454.Text = "Simulated Device 1 Settings:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtDeviceName1_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName2_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName3_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName4_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName5_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName6_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName7_1)
        Me.GroupBox7.Controls.Add(Me.txtDeviceName8_1)
        Me.GroupBox7.Controls.Add(Me.Label238)
        Me.GroupBox7.Controls.Add(Me.Label237)
        Me.GroupBox7.Controls.Add(Me.Label236)
        Me.GroupBox7.Controls.Add(Me.Label235)
        Me.GroupBox7.Controls.Add(Me.Label234)
        Me.GroupBox7.Controls.Add(Me.Label233)
        Me.GroupBox7.Controls.Add(Me.Label232)
        Me.GroupBox7.Controls.Add(Me.Label231)
        Me.GroupBox7.Controls.Add(Me.Label230)
        Me.GroupBox7.Controls.Add(Me.Label229)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(341, 126)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Device Name"
        '
        'txtDeviceName1_1
        '
        Me.txtDeviceName1_1.Location = New System.Drawing.Point(290, 69)
        Me.txtDeviceName1_1.Name = "txtDeviceName1_1"
        Me.txtDeviceName1_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName1_1.TabIndex = 3
        Me.txtDeviceName1_1.Text = "FF"
        '
        'txtDeviceName2_1
        '
        Me.txtDeviceName2_1.Location = New System.Drawing.Point(266, 69)
        Me.txtDeviceName2_1.Name = "txtDeviceName2_1"
        Me.txtDeviceName2_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName2_1.TabIndex = 3
        Me.txtDeviceName2_1.Text = "FF"
        '
        'txtDeviceName3_1
        '
        Me.txtDeviceName3_1.Location = New System.Drawing.Point(242, 69)
        Me.txtDeviceName3_1.Name = "txtDeviceName3_1"
        Me.txtDeviceName3_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName3_1.TabIndex = 3
        Me.txtDeviceName3_1.Text = "FF"
        '
        'txtDeviceName4_1
        '
        Me.txtDeviceName4_1.Location = New System.Drawing.Point(218, 69)
        Me.txtDeviceName4_1.Name = "txtDeviceName4_1"
        Me.txtDeviceName4_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName4_1.TabIndex = 3
        Me.txtDeviceName4_1.Text = "FF"
        '
        'txtDeviceName5_1
        '
        Me.txtDeviceName5_1.Location = New System.Drawing.Point(194, 69)
        Me.txtDeviceName5_1.Name = "txtDeviceName5_1"
        Me.txtDeviceName5_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName5_1.TabIndex = 3
        Me.txtDeviceName5_1.Text = "FF"
        '
        'txtDeviceName6_1
        '
        Me.txtDeviceName6_1.Location = New System.Drawing.Point(170, 69)
        Me.txtDeviceName6_1.Name = "txtDeviceName6_1"
        Me.txtDeviceName6_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName6_1.TabIndex = 3
        Me.txtDeviceName6_1.Text = "FF"
        '
        'txtDeviceName7_1
        '
        Me.txtDeviceName7_1.Location = New System.Drawing.Point(146, 69)
        Me.txtDeviceName7_1.Name = "txtDeviceName7_1"
        Me.txtDeviceName7_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName7_1.TabIndex = 3
        Me.txtDeviceName7_1.Text = "FE"
        '
        'txtDeviceName8_1
        '
        Me.txtDeviceName8_1.Location = New System.Drawing.Point(122, 69)
        Me.txtDeviceName8_1.Name = "txtDeviceName8_1"
        Me.txtDeviceName8_1.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName8_1.TabIndex = 3
        Me.txtDeviceName8_1.Text = "7F"
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(125, 45)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(13, 13)
        Me.Label238.TabIndex = 2
        Me.Label238.Text = "8"
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(149, 45)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(13, 13)
        Me.Label237.TabIndex = 2
        Me.Label237.Text = "7"
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(173, 45)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(13, 13)
        Me.Label236.TabIndex = 2
        Me.Label236.Text = "6"
        '
        'Label235
        '
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(197, 45)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(13, 13)
        Me.Label235.TabIndex = 2
        Me.Label235.Text = "5"
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(221, 45)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(13, 13)
        Me.Label234.TabIndex = 2
        Me.Label234.Text = "4"
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(245, 45)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(13, 13)
        Me.Label233.TabIndex = 2
        Me.Label233.Text = "3"
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(269, 45)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(13, 13)
        Me.Label232.TabIndex = 2
        Me.Label232.Text = "2"
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(293, 45)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(13, 13)
        Me.Label231.TabIndex = 2
        Me.Label231.Text = "1"
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(6, 82)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(67, 13)
        Me.Label230.TabIndex = 1
        Me.Label230.Text = "Bytes (Hex) :"
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(6, 69)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(75, 13)
        Me.Label229.TabIndex = 0
        Me.Label229.Text = "Device Name:"
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(228, 38)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(35, 13)
        Me.Label228.TabIndex = 1
        Me.Label228.Text = "VIN#:"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(26, 38)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(80, 13)
        Me.Label227.TabIndex = 0
        Me.Label227.Text = "J1939 Address:"
        '
        'txtVIN1
        '
        Me.txtVIN1.Location = New System.Drawing.Point(269, 35)
        Me.txtVIN1.Name = "txtVIN1"
        Me.txtVIN1.Size = New System.Drawing.Size(182, 20)
        Me.txtVIN1.TabIndex = 1
        Me.txtVIN1.Text = "SIMULATE1VEHICLE0"
        '
        'txtJ1939Address1
        '
        Me.txtJ1939Address1.Location = New System.Drawing.Point(121, 35)
        Me.txtJ1939Address1.Name = "txtJ1939Address1"
        Me.txtJ1939Address1.Size = New System.Drawing.Size(44, 20)
        Me.txtJ1939Address1.TabIndex = 1
        '
        'tabDevice2forJ1939
        '
        Me.tabDevice2forJ1939.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice2forJ1939.Controls.Add(Me.GroupBox36)
        Me.tabDevice2forJ1939.Controls.Add(Me.GroupBox35)
        Me.tabDevice2forJ1939.Controls.Add(Me.GroupBox10)
        Me.tabDevice2forJ1939.Controls.Add(Me.Label591)
        Me.tabDevice2forJ1939.Controls.Add(Me.numSupportPGNQty2)
        Me.tabDevice2forJ1939.Controls.Add(Me.Label243)
        Me.tabDevice2forJ1939.Controls.Add(Me.Label249)
        Me.tabDevice2forJ1939.Controls.Add(Me.GroupBox9)
        Me.tabDevice2forJ1939.Controls.Add(Me.Label458)
        Me.tabDevice2forJ1939.Controls.Add(Me.Label459)
        Me.tabDevice2forJ1939.Controls.Add(Me.txtVIN2)
        Me.tabDevice2forJ1939.Controls.Add(Me.txtJ1939Address2)
        Me.tabDevice2forJ1939.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2forJ1939.Name = "tabDevice2forJ1939"
        Me.tabDevice2forJ1939.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice2forJ1939.TabIndex = 8
        Me.tabDevice2forJ1939.Text = "Dev2ForJ1939"
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.SplitContainer5)
        Me.GroupBox36.Location = New System.Drawing.Point(14, 286)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(808, 130)
        Me.GroupBox36.TabIndex = 24
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Supported PGN"
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.TableLayoutPanel10)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.AutoScroll = True
        Me.SplitContainer5.Panel2.Controls.Add(Me.tblpSupportedPGN2)
        Me.SplitContainer5.Size = New System.Drawing.Size(802, 111)
        Me.SplitContainer5.SplitterDistance = 26
        Me.SplitContainer5.TabIndex = 0
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel10.ColumnCount = 14
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Label597, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label598, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label599, 3, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label600, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label601, 4, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label602, 5, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label603, 6, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label604, 7, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label605, 8, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label606, 9, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label607, 10, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label608, 11, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label609, 12, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label610, 13, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(802, 26)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'Label597
        '
        Me.Label597.AutoSize = True
        Me.Label597.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label597.Location = New System.Drawing.Point(4, 1)
        Me.Label597.Name = "Label597"
        Me.Label597.Size = New System.Drawing.Size(44, 24)
        Me.Label597.TabIndex = 0
        Me.Label597.Text = "PGN"
        Me.Label597.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label597, "Supported PGN in Decimal")
        '
        'Label598
        '
        Me.Label598.AutoSize = True
        Me.Label598.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label598.Location = New System.Drawing.Point(101, 1)
        Me.Label598.Name = "Label598"
        Me.Label598.Size = New System.Drawing.Size(34, 24)
        Me.Label598.TabIndex = 0
        Me.Label598.Text = "Res"
        Me.Label598.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label599
        '
        Me.Label599.AutoSize = True
        Me.Label599.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label599.Location = New System.Drawing.Point(142, 1)
        Me.Label599.Name = "Label599"
        Me.Label599.Size = New System.Drawing.Size(34, 24)
        Me.Label599.TabIndex = 0
        Me.Label599.Text = "Page"
        Me.Label599.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label600
        '
        Me.Label600.AutoSize = True
        Me.Label600.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label600.Location = New System.Drawing.Point(55, 1)
        Me.Label600.Name = "Label600"
        Me.Label600.Size = New System.Drawing.Size(39, 24)
        Me.Label600.TabIndex = 0
        Me.Label600.Text = "Priority"
        Me.Label600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label601
        '
        Me.Label601.AutoSize = True
        Me.Label601.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label601.Location = New System.Drawing.Point(183, 1)
        Me.Label601.Name = "Label601"
        Me.Label601.Size = New System.Drawing.Size(34, 24)
        Me.Label601.TabIndex = 0
        Me.Label601.Text = "DLC"
        Me.Label601.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label602
        '
        Me.Label602.AutoSize = True
        Me.Label602.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label602.Location = New System.Drawing.Point(224, 1)
        Me.Label602.Name = "Label602"
        Me.Label602.Size = New System.Drawing.Size(43, 24)
    End Sub

End Class
