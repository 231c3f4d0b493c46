Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()

        Me.Label602.TabIndex = 0
        Me.Label602.Text = "D1"
        Me.Label602.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label603.AutoSize = True
        Me.Label603.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label603.Location = New System.Drawing.Point(274, 1)
        Me.Label603.Name = "Label603"
        Me.Label603.Size = New System.Drawing.Size(43, 24)
        Me.Label603.TabIndex = 0
        Me.Label603.Text = "D2"
        Me.Label603.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label604.AutoSize = True
        Me.Label604.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label604.Location = New System.Drawing.Point(324, 1)
        Me.Label604.Name = "Label604"
        Me.Label604.Size = New System.Drawing.Size(43, 24)
        Me.Label604.TabIndex = 0
        Me.Label604.Text = "D3"
        Me.Label604.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label605.AutoSize = True
        Me.Label605.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label605.Location = New System.Drawing.Point(374, 1)
        Me.Label605.Name = "Label605"
        Me.Label605.Size = New System.Drawing.Size(43, 24)
        Me.Label605.TabIndex = 0
        Me.Label605.Text = "D4"
        Me.Label605.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label606.AutoSize = True
        Me.Label606.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label606.Location = New System.Drawing.Point(424, 1)
        Me.Label606.Name = "Label606"
        Me.Label606.Size = New System.Drawing.Size(43, 24)
        Me.Label606.TabIndex = 0
        Me.Label606.Text = "D5"
        Me.Label606.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label607.AutoSize = True
        Me.Label607.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label607.Location = New System.Drawing.Point(474, 1)
        Me.Label607.Name = "Label607"
        Me.Label607.Size = New System.Drawing.Size(43, 24)
        Me.Label607.TabIndex = 0
        Me.Label607.Text = "D6"
        Me.Label607.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label608.AutoSize = True
        Me.Label608.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label608.Location = New System.Drawing.Point(524, 1)
        Me.Label608.Name = "Label608"
        Me.Label608.Size = New System.Drawing.Size(43, 24)
        Me.Label608.TabIndex = 0
        Me.Label608.Text = "D7"
        Me.Label608.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label609.AutoSize = True
        Me.Label609.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label609.Location = New System.Drawing.Point(574, 1)
        Me.Label609.Name = "Label609"
        Me.Label609.Size = New System.Drawing.Size(43, 24)
        Me.Label609.TabIndex = 0
        Me.Label609.Text = "D8"
        Me.Label609.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label610.AutoSize = True
        Me.Label610.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label610.Location = New System.Drawing.Point(624, 1)
        Me.Label610.Name = "Label610"
        Me.Label610.Size = New System.Drawing.Size(174, 24)
        Me.Label610.TabIndex = 0
        Me.Label610.Text = "Tx Rate (ms)"
        Me.Label610.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label610, "How often to transmit in ms")
        Me.tblpSupportedPGN2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpSupportedPGN2.ColumnCount = 14
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tblpSupportedPGN2.Location = New System.Drawing.Point(3, 0)
        Me.tblpSupportedPGN2.Name = "tblpSupportedPGN2"
        Me.tblpSupportedPGN2.RowCount = 1
        Me.tblpSupportedPGN2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpSupportedPGN2.Size = New System.Drawing.Size(782, 22)
        Me.tblpSupportedPGN2.TabIndex = 0
        Me.GroupBox35.Controls.Add(Me.SplitContainer4)
        Me.GroupBox35.Location = New System.Drawing.Point(11, 194)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(808, 89)
        Me.GroupBox35.TabIndex = 23
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Combined Discrete Inputs"
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer4.Panel1.Controls.Add(Me.TableLayoutPanel9)
        Me.SplitContainer4.Panel2.Controls.Add(Me.tblpCombinedDIN2)
        Me.SplitContainer4.Size = New System.Drawing.Size(802, 70)
        Me.SplitContainer4.SplitterDistance = 25
        Me.SplitContainer4.TabIndex = 0
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 5
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 313.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label592, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label593, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label594, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label595, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label596, 4, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(802, 25)
        Me.TableLayoutPanel9.TabIndex = 0
        Me.Label592.AutoSize = True
        Me.Label592.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label592.Location = New System.Drawing.Point(125, 1)
        Me.Label592.Name = "Label592"
        Me.Label592.Size = New System.Drawing.Size(114, 23)
        Me.Label592.TabIndex = 0
        Me.Label592.Text = "Bit7 Bit6"
        Me.Label592.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label593.AutoSize = True
        Me.Label593.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label593.Location = New System.Drawing.Point(4, 1)
        Me.Label593.Name = "Label593"
        Me.Label593.Size = New System.Drawing.Size(114, 23)
        Me.Label593.TabIndex = 0
        Me.Label593.Text = "Combined DIN into Byte"
        Me.Label593.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label594.AutoSize = True
        Me.Label594.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label594.Location = New System.Drawing.Point(246, 1)
        Me.Label594.Name = "Label594"
        Me.Label594.Size = New System.Drawing.Size(114, 23)
        Me.Label594.TabIndex = 0
        Me.Label594.Text = "Bit5  Bit4"
        Me.Label594.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label595.AutoSize = True
        Me.Label595.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label595.Location = New System.Drawing.Point(367, 1)
        Me.Label595.Name = "Label595"
        Me.Label595.Size = New System.Drawing.Size(114, 23)
        Me.Label595.TabIndex = 0
        Me.Label595.Text = "Bit3 Bit2"
        Me.Label595.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label596.AutoSize = True
        Me.Label596.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label596.Location = New System.Drawing.Point(488, 1)
        Me.Label596.Name = "Label596"
        Me.Label596.Size = New System.Drawing.Size(310, 23)
        Me.Label596.TabIndex = 0
        Me.Label596.Text = "Bit1 Bit0"
        Me.Label596.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblpCombinedDIN2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpCombinedDIN2.ColumnCount = 5
        Me.tblpCombinedDIN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 301.0!))
        Me.tblpCombinedDIN2.Location = New System.Drawing.Point(3, 0)
        Me.tblpCombinedDIN2.Name = "tblpCombinedDIN2"
        Me.tblpCombinedDIN2.RowCount = 1
        Me.tblpCombinedDIN2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpCombinedDIN2.Size = New System.Drawing.Size(790, 22)
        Me.tblpCombinedDIN2.TabIndex = 0
        Me.GroupBox10.Controls.Add(Me.Label568)
        Me.GroupBox10.Controls.Add(Me.chkArtrayAddrCapable2)
        Me.GroupBox10.Controls.Add(Me.cmbIndustryGroup2)
        Me.GroupBox10.Controls.Add(Me.cmbECUInstance2)
        Me.GroupBox10.Controls.Add(Me.cmbVehicleSystemInstance2)
        Me.GroupBox10.Controls.Add(Me.txtVehicleSystem2)
        Me.GroupBox10.Controls.Add(Me.txtFunctionInstance2)
        Me.GroupBox10.Controls.Add(Me.txtMfgCode2)
        Me.GroupBox10.Controls.Add(Me.txtIdentityNumber2)
        Me.GroupBox10.Controls.Add(Me.txtFunction2)
        Me.GroupBox10.Controls.Add(Me.Label250)
        Me.GroupBox10.Controls.Add(Me.Label251)
        Me.GroupBox10.Controls.Add(Me.Label252)
        Me.GroupBox10.Controls.Add(Me.Label253)
        Me.GroupBox10.Controls.Add(Me.Label254)
        Me.GroupBox10.Controls.Add(Me.Label255)
        Me.GroupBox10.Controls.Add(Me.Label256)
        Me.GroupBox10.Location = New System.Drawing.Point(355, 64)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(449, 126)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Device Name Components (Decimal)"
        Me.Label568.AutoSize = True
        Me.Label568.Location = New System.Drawing.Point(8, 68)
        Me.Label568.Name = "Label568"
        Me.Label568.Size = New System.Drawing.Size(79, 13)
        Me.Label568.TabIndex = 5
        Me.Label568.Text = "Vehicle System"
        Me.chkArtrayAddrCapable2.AutoSize = True
        Me.chkArtrayAddrCapable2.Enabled = False
        Me.chkArtrayAddrCapable2.Location = New System.Drawing.Point(11, 104)
        Me.chkArtrayAddrCapable2.Name = "chkArtrayAddrCapable2"
        Me.chkArtrayAddrCapable2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtrayAddrCapable2.Size = New System.Drawing.Size(168, 17)
        Me.chkArtrayAddrCapable2.TabIndex = 4
        Me.chkArtrayAddrCapable2.Text = "        Arbitray Address Capable"
        Me.chkArtrayAddrCapable2.UseVisualStyleBackColor = True
        Me.cmbIndustryGroup2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndustryGroup2.FormattingEnabled = True
        Me.cmbIndustryGroup2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbIndustryGroup2.Location = New System.Drawing.Point(314, 99)
        Me.cmbIndustryGroup2.Name = "cmbIndustryGroup2"
        Me.cmbIndustryGroup2.Size = New System.Drawing.Size(107, 21)
        Me.cmbIndustryGroup2.TabIndex = 2
        Me.cmbECUInstance2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbECUInstance2.FormattingEnabled = True
        Me.cmbECUInstance2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbECUInstance2.Location = New System.Drawing.Point(314, 71)
        Me.cmbECUInstance2.Name = "cmbECUInstance2"
        Me.cmbECUInstance2.Size = New System.Drawing.Size(107, 21)
        Me.cmbECUInstance2.TabIndex = 2
        Me.cmbVehicleSystemInstance2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicleSystemInstance2.FormattingEnabled = True
        Me.cmbVehicleSystemInstance2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbVehicleSystemInstance2.Location = New System.Drawing.Point(139, 82)
        Me.cmbVehicleSystemInstance2.Name = "cmbVehicleSystemInstance2"
        Me.cmbVehicleSystemInstance2.Size = New System.Drawing.Size(50, 21)
        Me.cmbVehicleSystemInstance2.TabIndex = 2
        Me.txtVehicleSystem2.Location = New System.Drawing.Point(104, 63)
        Me.txtVehicleSystem2.Name = "txtVehicleSystem2"
        Me.txtVehicleSystem2.Size = New System.Drawing.Size(44, 20)
        Me.txtVehicleSystem2.TabIndex = 1
        Me.txtFunctionInstance2.Location = New System.Drawing.Point(104, 41)
        Me.txtFunctionInstance2.Name = "txtFunctionInstance2"
        Me.txtFunctionInstance2.Size = New System.Drawing.Size(44, 20)
        Me.txtFunctionInstance2.TabIndex = 1
        Me.txtMfgCode2.Location = New System.Drawing.Point(314, 45)
        Me.txtMfgCode2.Name = "txtMfgCode2"
        Me.txtMfgCode2.Size = New System.Drawing.Size(107, 20)
        Me.txtMfgCode2.TabIndex = 1
        Me.txtIdentityNumber2.Location = New System.Drawing.Point(314, 19)
        Me.txtIdentityNumber2.Name = "txtIdentityNumber2"
        Me.txtIdentityNumber2.Size = New System.Drawing.Size(107, 20)
        Me.txtIdentityNumber2.TabIndex = 1
        Me.txtFunction2.Location = New System.Drawing.Point(104, 19)
        Me.txtFunction2.Name = "txtFunction2"
        Me.txtFunction2.Size = New System.Drawing.Size(44, 20)
        Me.txtFunction2.TabIndex = 1
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(10, 87)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(123, 13)
        Me.Label250.TabIndex = 0
        Me.Label250.Text = "Vehicle System Instance"
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(8, 44)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(92, 13)
        Me.Label251.TabIndex = 0
        Me.Label251.Text = "Function Instance"
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(213, 100)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(76, 13)
        Me.Label252.TabIndex = 0
        Me.Label252.Text = "Industry Group"
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(213, 74)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(73, 13)
        Me.Label253.TabIndex = 0
        Me.Label253.Text = "ECU Instance"
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(213, 50)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(95, 13)
        Me.Label254.TabIndex = 0
        Me.Label254.Text = "Manufacture Code"
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(215, 22)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(81, 13)
        Me.Label255.TabIndex = 0
        Me.Label255.Text = "Identity Number"
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(10, 22)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(48, 13)
        Me.Label256.TabIndex = 0
        Me.Label256.Text = "Function"
        Me.Label591.AutoSize = True
        Me.Label591.Location = New System.Drawing.Point(540, 38)
        Me.Label591.Name = "Label591"
        Me.Label591.Size = New System.Drawing.Size(101, 13)
        Me.Label591.TabIndex = 22
        Me.Label591.Text = "Supported PGN Qty"
        Me.numSupportPGNQty2.Location = New System.Drawing.Point(641, 32)
        Me.numSupportPGNQty2.Maximum = New Decimal(New Integer() {29, 0, 0, 0})
        Me.numSupportPGNQty2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSupportPGNQty2.Name = "numSupportPGNQty2"
        Me.numSupportPGNQty2.Size = New System.Drawing.Size(39, 20)
        Me.numSupportPGNQty2.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.numSupportPGNQty2, "Supported PGN qty, Not including VIN, DTC and TP  ")
        Me.numSupportPGNQty2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(170, 38)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(26, 13)
        Me.Label243.TabIndex = 17
        Me.Label243.Text = "Hex"
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(8, 9)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(143, 13)
        Me.Label249.TabIndex = 18
        Me.Label249.Text = "Simulated Device 2 Settings:"
        Me.GroupBox9.Controls.Add(Me.txtDeviceName1_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName2_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName3_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName4_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName5_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName6_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName7_2)
        Me.GroupBox9.Controls.Add(Me.txtDeviceName8_2)
        Me.GroupBox9.Controls.Add(Me.Label257)
        Me.GroupBox9.Controls.Add(Me.Label258)
        Me.GroupBox9.Controls.Add(Me.Label259)
        Me.GroupBox9.Controls.Add(Me.Label260)
        Me.GroupBox9.Controls.Add(Me.Label261)
        Me.GroupBox9.Controls.Add(Me.Label262)
        Me.GroupBox9.Controls.Add(Me.Label263)
        Me.GroupBox9.Controls.Add(Me.Label264)
        Me.GroupBox9.Controls.Add(Me.Label265)
        Me.GroupBox9.Controls.Add(Me.Label457)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(341, 126)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Device Name"
        Me.txtDeviceName1_2.Location = New System.Drawing.Point(290, 69)
        Me.txtDeviceName1_2.Name = "txtDeviceName1_2"
        Me.txtDeviceName1_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName1_2.TabIndex = 3
        Me.txtDeviceName1_2.Text = "FF"
        Me.txtDeviceName2_2.Location = New System.Drawing.Point(266, 69)
        Me.txtDeviceName2_2.Name = "txtDeviceName2_2"
        Me.txtDeviceName2_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName2_2.TabIndex = 3
        Me.txtDeviceName2_2.Text = "FF"
        Me.txtDeviceName3_2.Location = New System.Drawing.Point(242, 69)
        Me.txtDeviceName3_2.Name = "txtDeviceName3_2"
        Me.txtDeviceName3_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName3_2.TabIndex = 3
        Me.txtDeviceName3_2.Text = "FF"
        Me.txtDeviceName4_2.Location = New System.Drawing.Point(218, 69)
        Me.txtDeviceName4_2.Name = "txtDeviceName4_2"
        Me.txtDeviceName4_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName4_2.TabIndex = 3
        Me.txtDeviceName4_2.Text = "FF"
        Me.txtDeviceName5_2.Location = New System.Drawing.Point(194, 69)
        Me.txtDeviceName5_2.Name = "txtDeviceName5_2"
        Me.txtDeviceName5_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName5_2.TabIndex = 3
        Me.txtDeviceName5_2.Text = "FF"
        Me.txtDeviceName6_2.Location = New System.Drawing.Point(170, 69)
        Me.txtDeviceName6_2.Name = "txtDeviceName6_2"
        Me.txtDeviceName6_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName6_2.TabIndex = 3
        Me.txtDeviceName6_2.Text = "FF"
        Me.txtDeviceName7_2.Location = New System.Drawing.Point(146, 69)
        Me.txtDeviceName7_2.Name = "txtDeviceName7_2"
        Me.txtDeviceName7_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName7_2.TabIndex = 3
        Me.txtDeviceName7_2.Text = "FF"
        Me.txtDeviceName8_2.Location = New System.Drawing.Point(122, 69)
        Me.txtDeviceName8_2.Name = "txtDeviceName8_2"
        Me.txtDeviceName8_2.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName8_2.TabIndex = 3
        Me.txtDeviceName8_2.Text = "FF"
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(125, 45)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(13, 13)
        Me.Label257.TabIndex = 2
        Me.Label257.Text = "8"
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(149, 45)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(13, 13)
        Me.Label258.TabIndex = 2
        Me.Label258.Text = "7"
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(173, 45)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(13, 13)
        Me.Label259.TabIndex = 2
        Me.Label259.Text = "6"
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(197, 45)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(13, 13)
        Me.Label260.TabIndex = 2
        Me.Label260.Text = "5"
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(221, 45)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(13, 13)
        Me.Label261.TabIndex = 2
        Me.Label261.Text = "4"
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(245, 45)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(13, 13)
        Me.Label262.TabIndex = 2
        Me.Label262.Text = "3"
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(269, 45)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(13, 13)
        Me.Label263.TabIndex = 2
        Me.Label263.Text = "2"
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(293, 45)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(13, 13)
        Me.Label264.TabIndex = 2
        Me.Label264.Text = "1"
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(6, 82)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(67, 13)
        Me.Label265.TabIndex = 1
        Me.Label265.Text = "Bytes (Hex) :"
        Me.Label457.AutoSize = True
        Me.Label457.Location = New System.Drawing.Point(6, 69)
        Me.Label457.Name = "Label457"
        Me.Label457.Size = New System.Drawing.Size(75, 13)
        Me.Label457.TabIndex = 0
        Me.Label457.Text = "Device Name:"
        Me.Label458.AutoSize = True
        Me.Label458.Location = New System.Drawing.Point(228, 38)
        Me.Label458.Name = "Label458"
        Me.Label458.Size = New System.Drawing.Size(35, 13)
        Me.Label458.TabIndex = 13
        Me.Label458.Text = "VIN#:"
        Me.Label459.AutoSize = True
        Me.Label459.Location = New System.Drawing.Point(26, 38)
        Me.Label459.Name = "Label459"
        Me.Label459.Size = New System.Drawing.Size(80, 13)
        Me.Label459.TabIndex = 12
        Me.Label459.Text = "J1939 Address:"
        Me.txtVIN2.Location = New System.Drawing.Point(269, 35)
        Me.txtVIN2.Name = "txtVIN2"
        Me.txtVIN2.Size = New System.Drawing.Size(182, 20)
        Me.txtVIN2.TabIndex = 14
        Me.txtVIN2.Text = "SAMPLE0VIN000002"
        Me.txtJ1939Address2.Location = New System.Drawing.Point(121, 35)
        Me.txtJ1939Address2.Name = "txtJ1939Address2"
        Me.txtJ1939Address2.Size = New System.Drawing.Size(44, 20)
        Me.txtJ1939Address2.TabIndex = 15
        Me.tabDevice3forJ1939.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice3forJ1939.Controls.Add(Me.GroupBox39)
        Me.tabDevice3forJ1939.Controls.Add(Me.GroupBox37)
        Me.tabDevice3forJ1939.Controls.Add(Me.GroupBox13)
        Me.tabDevice3forJ1939.Controls.Add(Me.Label611)
        Me.tabDevice3forJ1939.Controls.Add(Me.numSupportPGNQty3)
        Me.tabDevice3forJ1939.Controls.Add(Me.Label266)
        Me.tabDevice3forJ1939.Controls.Add(Me.Label268)
        Me.tabDevice3forJ1939.Controls.Add(Me.GroupBox12)
        Me.tabDevice3forJ1939.Controls.Add(Me.Label461)
        Me.tabDevice3forJ1939.Controls.Add(Me.Label462)
        Me.tabDevice3forJ1939.Controls.Add(Me.txtVIN3)
        Me.tabDevice3forJ1939.Controls.Add(Me.txtJ1939Address3)
        Me.tabDevice3forJ1939.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3forJ1939.Name = "tabDevice3forJ1939"
        Me.tabDevice3forJ1939.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice3forJ1939.TabIndex = 9
        Me.tabDevice3forJ1939.Text = "Dev3ForJ1939"
        Me.GroupBox39.Controls.Add(Me.SplitContainer8)
        Me.GroupBox39.Location = New System.Drawing.Point(11, 194)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(808, 89)
        Me.GroupBox39.TabIndex = 26
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Combined Discrete Inputs"
        Me.SplitContainer8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer8.Name = "SplitContainer8"
        Me.SplitContainer8.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer8.Panel1.Controls.Add(Me.TableLayoutPanel15)
        Me.SplitContainer8.Panel2.Controls.Add(Me.tblpCombinedDIN3)
        Me.SplitContainer8.Size = New System.Drawing.Size(802, 70)
        Me.SplitContainer8.SplitterDistance = 25
        Me.SplitContainer8.TabIndex = 0
        Me.TableLayoutPanel15.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel15.ColumnCount = 5
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 313.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Label641, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label642, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label643, 2, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label644, 3, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label645, 4, 0)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(802, 25)
        Me.TableLayoutPanel15.TabIndex = 0
        Me.Label641.AutoSize = True
        Me.Label641.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label641.Location = New System.Drawing.Point(125, 1)
        Me.Label641.Name = "Label641"
        Me.Label641.Size = New System.Drawing.Size(114, 23)
        Me.Label641.TabIndex = 0
        Me.Label641.Text = "Bit7 Bit6"
        Me.Label641.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label642.AutoSize = True
        Me.Label642.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label642.Location = New System.Drawing.Point(4, 1)
        Me.Label642.Name = "Label642"
        Me.Label642.Size = New System.Drawing.Size(114, 23)
        Me.Label642.TabIndex = 0
        Me.Label642.Text = "Combined DIN into Byte"
        Me.Label642.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label643.AutoSize = True
        Me.Label643.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label643.Location = New System.Drawing.Point(246, 1)
        Me.Label643.Name = "Label643"
        Me.Label643.Size = New System.Drawing.Size(114, 23)
        Me.Label643.TabIndex = 0
        Me.Label643.Text = "Bit5  Bit4"
        Me.Label643.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label644.AutoSize = True
        Me.Label644.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label644.Location = New System.Drawing.Point(367, 1)
        Me.Label644.Name = "Label644"
        Me.Label644.Size = New System.Drawing.Size(114, 23)
        Me.Label644.TabIndex = 0
        Me.Label644.Text = "Bit3 Bit2"
        Me.Label644.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label645.AutoSize = True
        Me.Label645.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label645.Location = New System.Drawing.Point(488, 1)
        Me.Label645.Name = "Label645"
        Me.Label645.Size = New System.Drawing.Size(310, 23)
        Me.Label645.TabIndex = 0
        Me.Label645.Text = "Bit1 Bit0"
        Me.Label645.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tblpCombinedDIN3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpCombinedDIN3.ColumnCount = 5
        Me.tblpCombinedDIN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 301.0!))
        Me.tblpCombinedDIN3.Location = New System.Drawing.Point(3, 0)
        Me.tblpCombinedDIN3.Name = "tblpCombinedDIN3"
        Me.tblpCombinedDIN3.RowCount = 1
        Me.tblpCombinedDIN3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpCombinedDIN3.Size = New System.Drawing.Size(790, 22)
        Me.tblpCombinedDIN3.TabIndex = 0
        Me.GroupBox37.Controls.Add(Me.SplitContainer6)
        Me.GroupBox37.Location = New System.Drawing.Point(14, 286)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(808, 130)
        Me.GroupBox37.TabIndex = 25
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Supported PGN"
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer6.Panel1.Controls.Add(Me.TableLayoutPanel11)
        Me.SplitContainer6.Panel2.AutoScroll = True
        Me.SplitContainer6.Panel2.Controls.Add(Me.tblpSupportedPGN3)
        Me.SplitContainer6.Size = New System.Drawing.Size(802, 111)
        Me.SplitContainer6.SplitterDistance = 26
        Me.SplitContainer6.TabIndex = 0
        Me.TableLayoutPanel11.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel11.ColumnCount = 14
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Label613, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label614, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label615, 3, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label616, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label617, 4, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label618, 5, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label619, 6, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label620, 7, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label621, 8, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label622, 9, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label623, 10, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label624, 11, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label625, 12, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label626, 13, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(802, 26)
        Me.TableLayoutPanel11.TabIndex = 0
        Me.Label613.AutoSize = True
        Me.Label613.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label613.Location = New System.Drawing.Point(4, 1)
        Me.Label613.Name = "Label613"
        Me.Label613.Size = New System.Drawing.Size(44, 24)
        Me.Label613.TabIndex = 0
        Me.Label613.Text = "PGN"
        Me.Label613.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label613, "Supported PGN in Decimal")
        Me.Label614.AutoSize = True
        Me.Label614.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label614.Location = New System.Drawing.Point(101, 1)
        Me.Label614.Name = "Label614"
        Me.Label614.Size = New System.Drawing.Size(34, 24)
        Me.Label614.TabIndex = 0
        Me.Label614.Text = "Res"
        Me.Label614.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label615.AutoSize = True
        Me.Label615.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label615.Location = New System.Drawing.Point(142, 1)
        Me.Label615.Name = "Label615"
        Me.Label615.Size = New System.Drawing.Size(34, 24)
        Me.Label615.TabIndex = 0
        Me.Label615.Text = "Page"
        Me.Label615.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label616.AutoSize = True
        Me.Label616.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label616.Location = New System.Drawing.Point(55, 1)
        Me.Label616.Name = "Label616"
        Me.Label616.Size = New System.Drawing.Size(39, 24)
        Me.Label616.TabIndex = 0
        Me.Label616.Text = "Priority"
        Me.Label616.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label617.AutoSize = True
        Me.Label617.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label617.Location = New System.Drawing.Point(183, 1)
        Me.Label617.Name = "Label617"
        Me.Label617.Size = New System.Drawing.Size(34, 24)
        Me.Label617.TabIndex = 0
        Me.Label617.Text = "DLC"
        Me.Label617.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label618.AutoSize = True
        Me.Label618.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label618.Location = New System.Drawing.Point(224, 1)
        Me.Label618.Name = "Label618"
        Me.Label618.Size = New System.Drawing.Size(43, 24)
        Me.Label618.TabIndex = 0
        Me.Label618.Text = "D1"
        Me.Label618.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label619.AutoSize = True
        Me.Label619.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label619.Location = New System.Drawing.Point(274, 1)
        Me.Label619.Name = "Label619"
        Me.Label619.Size = New System.Drawing.Size(43, 24)
        Me.Label619.TabIndex = 0
        Me.Label619.Text = "D2"
        Me.Label619.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label620.AutoSize = True
        Me.Label620.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label620.Location = New System.Drawing.Point(324, 1)
        Me.Label620.Name = "Label620"
        Me.Label620.Size = New System.Drawing.Size(43, 24)
        Me.Label620.TabIndex = 0
        Me.Label620.Text = "D3"
        Me.Label620.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label621.AutoSize = True
        Me.Label621.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label621.Location = New System.Drawing.Point(374, 1)
        Me.Label621.Name = "Label621"
        Me.Label621.Size = New System.Drawing.Size(43, 24)
        Me.Label621.TabIndex = 0
        Me.Label621.Text = "D4"
        Me.Label621.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label622.AutoSize = True
        Me.Label622.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label622.Location = New System.Drawing.Point(424, 1)
        Me.Label622.Name = "Label622"
        Me.Label622.Size = New System.Drawing.Size(43, 24)
        Me.Label622.TabIndex = 0
        Me.Label622.Text = "D5"
        Me.Label622.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label623.AutoSize = True
        Me.Label623.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label623.Location = New System.Drawing.Point(474, 1)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(43, 24)
        Me.Label623.TabIndex = 0
        Me.Label623.Text = "D6"
        Me.Label623.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label624.AutoSize = True
        Me.Label624.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label624.Location = New System.Drawing.Point(524, 1)
        Me.Label624.Name = "Label624"
        Me.Label624.Size = New System.Drawing.Size(43, 24)
        Me.Label624.TabIndex = 0
        Me.Label624.Text = "D7"
        Me.Label624.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label625.AutoSize = True
        Me.Label625.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label625.Location = New System.Drawing.Point(574, 1)
        Me.Label625.Name = "Label625"
        Me.Label625.Size = New System.Drawing.Size(43, 24)
        Me.Label625.TabIndex = 0
        Me.Label625.Text = "D8"
        Me.Label625.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label626.AutoSize = True
        Me.Label626.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label626.Location = New System.Drawing.Point(624, 1)
        Me.Label626.Name = "Label626"
        Me.Label626.Size = New System.Drawing.Size(174, 24)
        Me.Label626.TabIndex = 0
        Me.Label626.Text = "Tx Rate (ms)"
        Me.Label626.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label626, "How often to transmit in ms")
        Me.tblpSupportedPGN3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpSupportedPGN3.ColumnCount = 14
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
    End Sub

End Class
