Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所需的方法
    '请勿使用代码编辑器修改此方法。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tblpSupportedPGN3.Location = New System.Drawing.Point(3, 0)
        Me.tblpSupportedPGN3.Name = "tblpSupportedPGN3"
        Me.tblpSupportedPGN3.RowCount = 1
        Me.tblpSupportedPGN3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpSupportedPGN3.Size = New System.Drawing.Size(782, 22)
        Me.tblpSupportedPGN3.TabIndex = 0
        Me.GroupBox13.Controls.Add(Me.Label569)
        Me.GroupBox13.Controls.Add(Me.chkArtrayAddrCapable3)
        Me.GroupBox13.Controls.Add(Me.cmbIndustryGroup3)
        Me.GroupBox13.Controls.Add(Me.cmbECUInstance3)
        Me.GroupBox13.Controls.Add(Me.cmbVehicleSystemInstance3)
        Me.GroupBox13.Controls.Add(Me.txtVehicleSystem3)
        Me.GroupBox13.Controls.Add(Me.txtFunctionInstance3)
        Me.GroupBox13.Controls.Add(Me.txtMfgCode3)
        Me.GroupBox13.Controls.Add(Me.txtIdentityNumber3)
        Me.GroupBox13.Controls.Add(Me.txtFunction3)
        Me.GroupBox13.Controls.Add(Me.Label269)
        Me.GroupBox13.Controls.Add(Me.Label270)
        Me.GroupBox13.Controls.Add(Me.Label271)
        Me.GroupBox13.Controls.Add(Me.Label272)
        Me.GroupBox13.Controls.Add(Me.Label273)
        Me.GroupBox13.Controls.Add(Me.Label274)
        Me.GroupBox13.Controls.Add(Me.Label275)
        Me.GroupBox13.Location = New System.Drawing.Point(355, 64)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox13.Size = New System.Drawing.Size(449, 126)
        Me.GroupBox13.TabIndex = 4
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Device Name Components (Decimal)"
        '
        'Label569
        '
        Me.Label569.AutoSize = True
        Me.Label569.Location = New System.Drawing.Point(8, 68)
        Me.Label569.Name = "Label569"
        Me.Label569.Size = New System.Drawing.Size(79, 13)
        Me.Label569.TabIndex = 5
        Me.Label569.Text = "Vehicle System"
        '
        'chkArtrayAddrCapable3
        '
        Me.chkArtrayAddrCapable3.AutoSize = True
        Me.chkArtrayAddrCapable3.Enabled = False
        Me.chkArtrayAddrCapable3.Location = New System.Drawing.Point(11, 104)
        Me.chkArtrayAddrCapable3.Name = "chkArtrayAddrCapable3"
        Me.chkArtrayAddrCapable3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtrayAddrCapable3.Size = New System.Drawing.Size(168, 17)
        Me.chkArtrayAddrCapable3.TabIndex = 4
        Me.chkArtrayAddrCapable3.Text = "        Arbitray Address Capable"
        Me.chkArtrayAddrCapable3.UseVisualStyleBackColor = True
        '
        'cmbIndustryGroup3
        '
        Me.cmbIndustryGroup3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndustryGroup3.FormattingEnabled = True
        Me.cmbIndustryGroup3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbIndustryGroup3.Location = New System.Drawing.Point(314, 99)
        Me.cmbIndustryGroup3.Name = "cmbIndustryGroup3"
        Me.cmbIndustryGroup3.Size = New System.Drawing.Size(107, 21)
        Me.cmbIndustryGroup3.TabIndex = 2
        '
        'cmbECUInstance3
        '
        Me.cmbECUInstance3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbECUInstance3.FormattingEnabled = True
        Me.cmbECUInstance3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbECUInstance3.Location = New System.Drawing.Point(314, 71)
        Me.cmbECUInstance3.Name = "cmbECUInstance3"
        Me.cmbECUInstance3.Size = New System.Drawing.Size(107, 21)
        Me.cmbECUInstance3.TabIndex = 2
        '
        'cmbVehicleSystemInstance3
        '
        Me.cmbVehicleSystemInstance3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicleSystemInstance3.FormattingEnabled = True
        Me.cmbVehicleSystemInstance3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbVehicleSystemInstance3.Location = New System.Drawing.Point(139, 82)
        Me.cmbVehicleSystemInstance3.Name = "cmbVehicleSystemInstance3"
        Me.cmbVehicleSystemInstance3.Size = New System.Drawing.Size(50, 21)
        Me.cmbVehicleSystemInstance3.TabIndex = 2
        '
        'txtVehicleSystem3
        '
        Me.txtVehicleSystem3.Location = New System.Drawing.Point(104, 63)
        Me.txtVehicleSystem3.Name = "txtVehicleSystem3"
        Me.txtVehicleSystem3.Size = New System.Drawing.Size(44, 20)
        Me.txtVehicleSystem3.TabIndex = 1
        '
        'txtFunctionInstance3
        '
        Me.txtFunctionInstance3.Location = New System.Drawing.Point(104, 41)
        Me.txtFunctionInstance3.Name = "txtFunctionInstance3"
        Me.txtFunctionInstance3.Size = New System.Drawing.Size(44, 20)
        Me.txtFunctionInstance3.TabIndex = 1
        '
        'txtMfgCode3
        '
        Me.txtMfgCode3.Location = New System.Drawing.Point(314, 45)
        Me.txtMfgCode3.Name = "txtMfgCode3"
        Me.txtMfgCode3.Size = New System.Drawing.Size(107, 20)
        Me.txtMfgCode3.TabIndex = 1
        '
        'txtIdentityNumber3
        '
        Me.txtIdentityNumber3.Location = New System.Drawing.Point(314, 19)
        Me.txtIdentityNumber3.Name = "txtIdentityNumber3"
        Me.txtIdentityNumber3.Size = New System.Drawing.Size(107, 20)
        Me.txtIdentityNumber3.TabIndex = 1
        '
        'txtFunction3
        '
        Me.txtFunction3.Location = New System.Drawing.Point(104, 19)
        Me.txtFunction3.Name = "txtFunction3"
        Me.txtFunction3.Size = New System.Drawing.Size(44, 20)
        Me.txtFunction3.TabIndex = 1
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(10, 87)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(123, 13)
        Me.Label269.TabIndex = 0
        Me.Label269.Text = "Vehicle System Instance"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(8, 44)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(92, 13)
        Me.Label270.TabIndex = 0
        Me.Label270.Text = "Function Instance"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(213, 100)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(76, 13)
        Me.Label271.TabIndex = 0
        Me.Label271.Text = "Industry Group"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(213, 74)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(73, 13)
        Me.Label272.TabIndex = 0
        Me.Label272.Text = "ECU Instance"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(213, 50)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(95, 13)
        Me.Label273.TabIndex = 0
        Me.Label273.Text = "Manufacture Code"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(215, 22)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(81, 13)
        Me.Label274.TabIndex = 0
        Me.Label274.Text = "Identity Number"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(10, 22)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(48, 13)
        Me.Label275.TabIndex = 0
        Me.Label275.Text = "Function"
        '
        'Label611
        '
        Me.Label611.AutoSize = True
        Me.Label611.Location = New System.Drawing.Point(540, 38)
        Me.Label611.Name = "Label611"
        Me.Label611.Size = New System.Drawing.Size(101, 13)
        Me.Label611.TabIndex = 24
        Me.Label611.Text = "Supported PGN Qty"
        '
        'numSupportPGNQty3
        '
        Me.numSupportPGNQty3.Location = New System.Drawing.Point(641, 32)
        Me.numSupportPGNQty3.Maximum = New Decimal(New Integer() {29, 0, 0, 0})
        Me.numSupportPGNQty3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSupportPGNQty3.Name = "numSupportPGNQty3"
        Me.numSupportPGNQty3.Size = New System.Drawing.Size(39, 20)
        Me.numSupportPGNQty3.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.numSupportPGNQty3, "Supported PGN qty, Not including VIN, DTC and TP ")
        Me.numSupportPGNQty3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(170, 38)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(26, 13)
        Me.Label266.TabIndex = 17
        Me.Label266.Text = "Hex"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(8, 9)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(143, 13)
        Me.Label268.TabIndex = 18
        Me.Label268.Text = "Simulated Device 3 Settings:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtDeviceName1_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName2_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName3_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName4_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName5_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName6_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName7_3)
        Me.GroupBox12.Controls.Add(Me.txtDeviceName8_3)
        Me.GroupBox12.Controls.Add(Me.Label276)
        Me.GroupBox12.Controls.Add(Me.Label277)
        Me.GroupBox12.Controls.Add(Me.Label278)
        Me.GroupBox12.Controls.Add(Me.Label279)
        Me.GroupBox12.Controls.Add(Me.Label280)
        Me.GroupBox12.Controls.Add(Me.Label281)
        Me.GroupBox12.Controls.Add(Me.Label282)
        Me.GroupBox12.Controls.Add(Me.Label283)
        Me.GroupBox12.Controls.Add(Me.Label284)
        Me.GroupBox12.Controls.Add(Me.Label460)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(341, 126)
        Me.GroupBox12.TabIndex = 16
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Device Name"
        '
        'txtDeviceName1_3
        '
        Me.txtDeviceName1_3.Location = New System.Drawing.Point(290, 69)
        Me.txtDeviceName1_3.Name = "txtDeviceName1_3"
        Me.txtDeviceName1_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName1_3.TabIndex = 3
        Me.txtDeviceName1_3.Text = "FF"
        '
        'txtDeviceName2_3
        '
        Me.txtDeviceName2_3.Location = New System.Drawing.Point(266, 69)
        Me.txtDeviceName2_3.Name = "txtDeviceName2_3"
        Me.txtDeviceName2_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName2_3.TabIndex = 3
        Me.txtDeviceName2_3.Text = "FF"
        '
        'txtDeviceName3_3
        '
        Me.txtDeviceName3_3.Location = New System.Drawing.Point(242, 69)
        Me.txtDeviceName3_3.Name = "txtDeviceName3_3"
        Me.txtDeviceName3_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName3_3.TabIndex = 3
        Me.txtDeviceName3_3.Text = "FF"
        '
        'txtDeviceName4_3
        '
        Me.txtDeviceName4_3.Location = New System.Drawing.Point(218, 69)
        Me.txtDeviceName4_3.Name = "txtDeviceName4_3"
        Me.txtDeviceName4_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName4_3.TabIndex = 3
        Me.txtDeviceName4_3.Text = "FF"
        '
        'txtDeviceName5_3
        '
        Me.txtDeviceName5_3.Location = New System.Drawing.Point(194, 69)
        Me.txtDeviceName5_3.Name = "txtDeviceName5_3"
        Me.txtDeviceName5_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName5_3.TabIndex = 3
        Me.txtDeviceName5_3.Text = "FF"
        '
        'txtDeviceName6_3
        '
        Me.txtDeviceName6_3.Location = New System.Drawing.Point(170, 69)
        Me.txtDeviceName6_3.Name = "txtDeviceName6_3"
        Me.txtDeviceName6_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName6_3.TabIndex = 3
        Me.txtDeviceName6_3.Text = "FF"
        '
        'txtDeviceName7_3
        '
        Me.txtDeviceName7_3.Location = New System.Drawing.Point(146, 69)
        Me.txtDeviceName7_3.Name = "txtDeviceName7_3"
        Me.txtDeviceName7_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName7_3.TabIndex = 3
        Me.txtDeviceName7_3.Text = "FF"
        '
        'txtDeviceName8_3
        '
        Me.txtDeviceName8_3.Location = New System.Drawing.Point(122, 69)
        Me.txtDeviceName8_3.Name = "txtDeviceName8_3"
        Me.txtDeviceName8_3.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName8_3.TabIndex = 3
        Me.txtDeviceName8_3.Text = "FF"
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(125, 45)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(13, 13)
        Me.Label276.TabIndex = 2
        Me.Label276.Text = "8"
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(149, 45)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(13, 13)
        Me.Label277.TabIndex = 2
        Me.Label277.Text = "7"
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(173, 45)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(13, 13)
        Me.Label278.TabIndex = 2
        Me.Label278.Text = "6"
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(197, 45)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(13, 13)
        Me.Label279.TabIndex = 2
        Me.Label279.Text = "5"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(221, 45)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(13, 13)
        Me.Label280.TabIndex = 2
        Me.Label280.Text = "4"
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(245, 45)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(13, 13)
        Me.Label281.TabIndex = 2
        Me.Label281.Text = "3"
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(269, 45)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(13, 13)
        Me.Label282.TabIndex = 2
        Me.Label282.Text = "2"
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(293, 45)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(13, 13)
        Me.Label283.TabIndex = 2
        Me.Label283.Text = "1"
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(6, 69)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(67, 13)
        Me.Label284.TabIndex = 1
        Me.Label284.Text = "Bytes (Hex) :"
        '
        'Label460
        '
        Me.Label460.AutoSize = True
        Me.Label460.Location = New System.Drawing.Point(6, 82)
        Me.Label460.Name = "Label460"
        Me.Label460.Size = New System.Drawing.Size(75, 13)
        Me.Label460.TabIndex = 0
        Me.Label460.Text = "Device Name:"
        '
        'Label461
        '
        Me.Label461.AutoSize = True
        Me.Label461.Location = New System.Drawing.Point(228, 38)
        Me.Label461.Name = "Label461"
        Me.Label461.Size = New System.Drawing.Size(35, 13)
        Me.Label461.TabIndex = 13
        Me.Label461.Text = "VIN#:"
        '
        'Label462
        '
        Me.Label462.AutoSize = True
        Me.Label462.Location = New System.Drawing.Point(26, 38)
        Me.Label462.Name = "Label462"
        Me.Label462.Size = New System.Drawing.Size(80, 13)
        Me.Label462.TabIndex = 12
        Me.Label462.Text = "J1939 Address:"
        '
        'txtVIN3
        '
        Me.txtVIN3.Location = New System.Drawing.Point(269, 35)
        Me.txtVIN3.Name = "txtVIN3"
        Me.txtVIN3.Size = New System.Drawing.Size(182, 20)
        Me.txtVIN3.TabIndex = 14
        Me.txtVIN3.Text = "PRINEZA1ELECTR0N12"
        '
        'txtJ1939Address3
        '
        Me.txtJ1939Address3.Location = New System.Drawing.Point(121, 35)
        Me.txtJ1939Address3.Name = "txtJ1939Address3"
        Me.txtJ1939Address3.Size = New System.Drawing.Size(44, 20)
        Me.txtJ1939Address3.TabIndex = 15
        '
        'tabDevice4forJ1939
        '
        Me.tabDevice4forJ1939.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice4forJ1939.Controls.Add(Me.GroupBox40)
        Me.tabDevice4forJ1939.Controls.Add(Me.GroupBox38)
        Me.tabDevice4forJ1939.Controls.Add(Me.GroupBox15)
        Me.tabDevice4forJ1939.Controls.Add(Me.Label612)
        Me.tabDevice4forJ1939.Controls.Add(Me.numSupportPGNQty4)
        Me.tabDevice4forJ1939.Controls.Add(Me.Label285)
        Me.tabDevice4forJ1939.Controls.Add(Me.Label287)
        Me.tabDevice4forJ1939.Controls.Add(Me.GroupBox14)
        Me.tabDevice4forJ1939.Controls.Add(Me.Label464)
        Me.tabDevice4forJ1939.Controls.Add(Me.Label465)
        Me.tabDevice4forJ1939.Controls.Add(Me.txtVIN4)
        Me.tabDevice4forJ1939.Controls.Add(Me.txtJ1939Address4)
        Me.tabDevice4forJ1939.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4forJ1939.Name = "tabDevice4forJ1939"
        Me.tabDevice4forJ1939.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice4forJ1939.TabIndex = 10
        Me.tabDevice4forJ1939.Text = "Dev4ForJ1939"
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.SplitContainer9)
        Me.GroupBox40.Location = New System.Drawing.Point(11, 194)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(808, 89)
        Me.GroupBox40.TabIndex = 26
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Combined Discrete Inputs"
        '
        'SplitContainer9
        '
        Me.SplitContainer9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer9.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer9.Name = "SplitContainer9"
        Me.SplitContainer9.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer9.Panel1
        '
        Me.SplitContainer9.Panel1.Controls.Add(Me.TableLayoutPanel17)
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.Controls.Add(Me.tblpCombinedDIN4)
        Me.SplitContainer9.Size = New System.Drawing.Size(802, 70)
        Me.SplitContainer9.SplitterDistance = 25
        Me.SplitContainer9.TabIndex = 0
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel17.ColumnCount = 5
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 313.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.Label646, 1, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label647, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label648, 2, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label649, 3, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label650, 4, 0)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(802, 25)
        Me.TableLayoutPanel17.TabIndex = 0
        '
        'Label646
        '
        Me.Label646.AutoSize = True
        Me.Label646.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label646.Location = New System.Drawing.Point(125, 1)
        Me.Label646.Name = "Label646"
        Me.Label646.Size = New System.Drawing.Size(114, 23)
        Me.Label646.TabIndex = 0
        Me.Label646.Text = "Bit7 Bit6"
        Me.Label646.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label647
        '
        Me.Label647.AutoSize = True
        Me.Label647.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label647.Location = New System.Drawing.Point(4, 1)
        Me.Label647.Name = "Label647"
        Me.Label647.Size = New System.Drawing.Size(114, 23)
        Me.Label647.TabIndex = 0
        Me.Label647.Text = "Combined DIN into Byte"
        Me.Label647.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label648
        '
        Me.Label648.AutoSize = True
        Me.Label648.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label648.Location = New System.Drawing.Point(246, 1)
        Me.Label648.Name = "Label648"
        Me.Label648.Size = New System.Drawing.Size(114, 23)
        Me.Label648.TabIndex = 0
        Me.Label648.Text = "Bit5  Bit4"
        Me.Label648.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label649
        '
        Me.Label649.AutoSize = True
        Me.Label649.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label649.Location = New System.Drawing.Point(367, 1)
        Me.Label649.Name = "Label649"
        Me.Label649.Size = New System.Drawing.Size(114, 23)
        Me.Label649.TabIndex = 0
        Me.Label649.Text = "Bit3 Bit2"
        Me.Label649.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label650
        '
        Me.Label650.AutoSize = True
        Me.Label650.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label650.Location = New System.Drawing.Point(488, 1)
        Me.Label650.Name = "Label650"
        Me.Label650.Size = New System.Drawing.Size(310, 23)
        Me.Label650.TabIndex = 0
        Me.Label650.Text = "Bit1 Bit0"
        Me.Label650.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tblpCombinedDIN4
        '
        Me.tblpCombinedDIN4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpCombinedDIN4.ColumnCount = 5
        Me.tblpCombinedDIN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblpCombinedDIN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 301.0!))
        Me.tblpCombinedDIN4.Location = New System.Drawing.Point(3, 0)
        Me.tblpCombinedDIN4.Name = "tblpCombinedDIN4"
        Me.tblpCombinedDIN4.RowCount = 1
        Me.tblpCombinedDIN4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpCombinedDIN4.Size = New System.Drawing.Size(790, 22)
        Me.tblpCombinedDIN4.TabIndex = 0
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.SplitContainer7)
        Me.GroupBox38.Location = New System.Drawing.Point(14, 286)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(808, 130)
        Me.GroupBox38.TabIndex = 25
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Supported PGN"
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer7.Name = "SplitContainer7"
        Me.SplitContainer7.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.TableLayoutPanel13)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.AutoScroll = True
        Me.SplitContainer7.Panel2.Controls.Add(Me.tblpSupportedPGN4)
        Me.SplitContainer7.Size = New System.Drawing.Size(802, 111)
        Me.SplitContainer7.SplitterDistance = 26
        Me.SplitContainer7.TabIndex = 0
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel13.ColumnCount = 14
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.Label627, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label628, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label629, 3, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label630, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label631, 4, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label632, 5, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label633, 6, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label634, 7, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label635, 8, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label636, 9, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label637, 10, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label638, 11, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label639, 12, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label640, 13, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(802, 26)
        Me.TableLayoutPanel13.TabIndex = 0
        '
        'Label627
        '
        Me.Label627.AutoSize = True
        Me.Label627.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label627.Location = New System.Drawing.Point(4, 1)
        Me.Label627.Name = "Label627"
        Me.Label627.Size = New System.Drawing.Size(44, 24)
        Me.Label627.TabIndex = 0
        Me.Label627.Text = "PGN"
        Me.Label627.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label627, "Supported PGN in Decimal")
        '
        'Label628
        '
        Me.Label628.AutoSize = True
        Me.Label628.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label628.Location = New System.Drawing.Point(101, 1)
        Me.Label628.Name = "Label628"
        Me.Label628.Size = New System.Drawing.Size(34, 24)
        Me.Label628.TabIndex = 0
        Me.Label628.Text = "Res"
        Me.Label628.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label629
        '
        Me.Label629.AutoSize = True
        Me.Label629.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label629.Location = New System.Drawing.Point(142, 1)
        Me.Label629.Name = "Label629"
        Me.Label629.Size = New System.Drawing.Size(34, 24)
        Me.Label629.TabIndex = 0
        Me.Label629.Text = "Page"
        Me.Label629.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label630
        '
        Me.Label630.AutoSize = True
        Me.Label630.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label630.Location = New System.Drawing.Point(55, 1)
        Me.Label630.Name = "Label630"
        Me.Label630.Size = New System.Drawing.Size(39, 24)
        Me.Label630.TabIndex = 0
        Me.Label630.Text = "Priority"
        Me.Label630.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label631
        '
        Me.Label631.AutoSize = True
        Me.Label631.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label631.Location = New System.Drawing.Point(183, 1)
        Me.Label631.Name = "Label631"
        Me.Label631.Size = New System.Drawing.Size(34, 24)
        Me.Label631.TabIndex = 0
        Me.Label631.Text = "DLC"
        Me.Label631.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label632
        '
        Me.Label632.AutoSize = True
        Me.Label632.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label632.Location = New System.Drawing.Point(224, 1)
        Me.Label632.Name = "Label632"
        Me.Label632.Size = New System.Drawing.Size(43, 24)
        Me.Label632.TabIndex = 0
        Me.Label632.Text = "D1"
        Me.Label632.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label633
        '
        Me.Label633.AutoSize = True
        Me.Label633.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label633.Location = New System.Drawing.Point(274, 1)
        Me.Label633.Name = "Label633"
        Me.Label633.Size = New System.Drawing.Size(43, 24)
        Me.Label633.TabIndex = 0
        Me.Label633.Text = "D2"
        Me.Label633.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label634
        '
        Me.Label634.AutoSize = True
        Me.Label634.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label634.Location = New System.Drawing.Point(324, 1)
        Me.Label634.Name = "Label634"
        Me.Label634.Size = New System.Drawing.Size(43, 24)
        Me.Label634.TabIndex = 0
        Me.Label634.Text = "D3"
        Me.Label634.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label635
        '
        Me.Label635.AutoSize = True
        Me.Label635.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label635.Location = New System.Drawing.Point(374, 1)
        Me.Label635.Name = "Label635"
        Me.Label635.Size = New System.Drawing.Size(43, 24)
        Me.Label635.TabIndex = 0
        Me.Label635.Text = "D4"
        Me.Label635.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label636
        '
        Me.Label636.AutoSize = True
        Me.Label636.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label636.Location = New System.Drawing.Point(424, 1)
        Me.Label636.Name = "Label636"
        Me.Label636.Size = New System.Drawing.Size(43, 24)
        Me.Label636.TabIndex = 0
        Me.Label636.Text = "D5"
        Me.Label636.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label637
        '
        Me.Label637.AutoSize = True
        Me.Label637.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label637.Location = New System.Drawing.Point(474, 1)
        Me.Label637.Name = "Label637"
        Me.Label637.Size = New System.Drawing.Size(43, 24)
        Me.Label637.TabIndex = 0
        Me.Label637.Text = "D6"
        Me.Label637.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label638
        '
        Me.Label638.AutoSize = True
        Me.Label638.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label638.Location = New System.Drawing.Point(524, 1)
        Me.Label638.Name = "Label638"
        Me.Label638.Size = New System.Drawing.Size(43, 24)
        Me.Label638.TabIndex = 0
        Me.Label638.Text = "D7"
        Me.Label638.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label639
        '
        Me.Label639.AutoSize = True
        Me.Label639.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label639.Location = New System.Drawing.Point(574, 1)
        Me.Label639.Name = "Label639"
        Me.Label639.Size = New System.Drawing.Size(43, 24)
        Me.Label639.TabIndex = 0
        Me.Label639.Text = "D8"
        Me.Label639.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label640
        '
        Me.Label640.AutoSize = True
        Me.Label640.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label640.Location = New System.Drawing.Point(624, 1)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(174, 24)
        Me.Label640.TabIndex = 0
        Me.Label640.Text = "Tx Rate (ms)"
        Me.Label640.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label640, "How often to transmit in ms")
        '
        'tblpSupportedPGN4
        '
        Me.tblpSupportedPGN4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblpSupportedPGN4.ColumnCount = 14
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tblpSupportedPGN4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tblpSupportedPGN4.Location = New System.Drawing.Point(3, 0)
        Me.tblpSupportedPGN4.Name = "tblpSupportedPGN4"
        Me.tblpSupportedPGN4.RowCount = 1
        Me.tblpSupportedPGN4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblpSupportedPGN4.Size = New System.Drawing.Size(782, 22)
        Me.tblpSupportedPGN4.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label570)
        Me.GroupBox15.Controls.Add(Me.chkArtrayAddrCapable4)
        Me.GroupBox15.Controls.Add(Me.cmbIndustryGroup4)
        Me.GroupBox15.Controls.Add(Me.cmbECUInstance4)
        Me.GroupBox15.Controls.Add(Me.cmbVehicleSystemInstance4)
        Me.GroupBox15.Controls.Add(Me.txtVehicleSystem4)
        Me.GroupBox15.Controls.Add(Me.txtFunctionInstance4)
        Me.GroupBox15.Controls.Add(Me.txtMfgCode4)
        Me.GroupBox15.Controls.Add(Me.txtIdentityNumber4)
        Me.GroupBox15.Controls.Add(Me.txtFunction4)
        Me.GroupBox15.Controls.Add(Me.Label288)
        Me.GroupBox15.Controls.Add(Me.Label289)
        Me.GroupBox15.Controls.Add(Me.Label290)
        Me.GroupBox15.Controls.Add(Me.Label291)
        Me.GroupBox15.Controls.Add(Me.Label292)
        Me.GroupBox15.Controls.Add(Me.Label293)
        Me.GroupBox15.Controls.Add(Me.Label294)
        Me.GroupBox15.Location = New System.Drawing.Point(355, 64)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox15.Size = New System.Drawing.Size(449, 126)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Device Name Components (Decimal)"
        '
        'Label570
        '
        Me.Label570.AutoSize = True
        Me.Label570.Location = New System.Drawing.Point(8, 68)
        Me.Label570.Name = "Label570"
        Me.Label570.Size = New System.Drawing.Size(79, 13)
        Me.Label570.TabIndex = 5
        Me.Label570.Text = "Vehicle System"
        '
        'chkArtrayAddrCapable4
        '
        Me.chkArtrayAddrCapable4.AutoSize = True
        Me.chkArtrayAddrCapable4.Enabled = False
        Me.chkArtrayAddrCapable4.Location = New System.Drawing.Point(11, 104)
        Me.chkArtrayAddrCapable4.Name = "chkArtrayAddrCapable4"
        Me.chkArtrayAddrCapable4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkArtrayAddrCapable4.Size = New System.Drawing.Size(168, 17)
        Me.chkArtrayAddrCapable4.TabIndex = 4
        Me.chkArtrayAddrCapable4.Text = "        Arbitray Address Capable"
        Me.chkArtrayAddrCapable4.UseVisualStyleBackColor = True
        '
        'cmbIndustryGroup4
        '
        Me.cmbIndustryGroup4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndustryGroup4.FormattingEnabled = True
        Me.cmbIndustryGroup4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbIndustryGroup4.Location = New System.Drawing.Point(314, 99)
        Me.cmbIndustryGroup4.Name = "cmbIndustryGroup4"
        Me.cmbIndustryGroup4.Size = New System.Drawing.Size(107, 21)
        Me.cmbIndustryGroup4.TabIndex = 2
        '
        'cmbECUInstance4
        '
        Me.cmbECUInstance4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbECUInstance4.FormattingEnabled = True
        Me.cmbECUInstance4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbECUInstance4.Location = New System.Drawing.Point(314, 71)
        Me.cmbECUInstance4.Name = "cmbECUInstance4"
        Me.cmbECUInstance4.Size = New System.Drawing.Size(107, 21)
        Me.cmbECUInstance4.TabIndex = 2
        '
        'cmbVehicleSystemInstance4
        '
        Me.cmbVehicleSystemInstance4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicleSystemInstance4.FormattingEnabled = True
        Me.cmbVehicleSystemInstance4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbVehicleSystemInstance4.Location = New System.Drawing.Point(139, 82)
        Me.cmbVehicleSystemInstance4.Name = "cmbVehicleSystemInstance4"
        Me.cmbVehicleSystemInstance4.Size = New System.Drawing.Size(50, 21)
        Me.cmbVehicleSystemInstance4.TabIndex = 2
        '
        'txtVehicleSystem4
        '
        Me.txtVehicleSystem4.Location = New System.Drawing.Point(104, 63)
        Me.txtVehicleSystem4.Name = "txtVehicleSystem4"
        Me.txtVehicleSystem4.Size = New System.Drawing.Size(44, 20)
        Me.txtVehicleSystem4.TabIndex = 1
        '
        'txtFunctionInstance4
        '
        Me.txtFunctionInstance4.Location = New System.Drawing.Point(104, 41)
        Me.txtFunctionInstance4.Name = "txtFunctionInstance4"
        Me.txtFunctionInstance4.Size = New System.Drawing.Size(44, 20)
        Me.txtFunctionInstance4.TabIndex = 1
        '
        'txtMfgCode4
        '
        Me.txtMfgCode4.Location = New System.Drawing.Point(314, 45)
        Me.txtMfgCode4.Name = "txtMfgCode4"
        Me.txtMfgCode4.Size = New System.Drawing.Size(107, 20)
        Me.txtMfgCode4.TabIndex = 1
        '
        'txtIdentityNumber4
        '
        Me.txtIdentityNumber4.Location = New System.Drawing.Point(314, 19)
        Me.txtIdentityNumber4.Name = "txtIdentityNumber4"
        Me.txtIdentityNumber4.Size = New System.Drawing.Size(107, 20)
        Me.txtIdentityNumber4.TabIndex = 1
        '
        'txtFunction4
        '
        Me.txtFunction4.Location = New System.Drawing.Point(104, 19)
        Me.txtFunction4.Name = "txtFunction4"
        Me.txtFunction4.Size = New System.Drawing.Size(44, 20)
        Me.txtFunction4.TabIndex = 1
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(10, 87)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(123, 13)
        Me.Label288.TabIndex = 0
        Me.Label288.Text = "Vehicle System Instance"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(8, 44)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(92, 13)
        Me.Label289.TabIndex = 0
        Me.Label289.Text = "Function Instance"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(213, 100)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(76, 13)
        Me.Label290.TabIndex = 0
        Me.Label290.Text = "Industry Group"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(213, 74)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(73, 13)
        Me.Label291.TabIndex = 0
        Me.Label291.Text = "ECU Instance"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(213, 50)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(95, 13)
        Me.Label292.TabIndex = 0
        Me.Label292.Text = "Manufacture Code"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(215, 22)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(81, 13)
        Me.Label293.TabIndex = 0
        Me.Label293.Text = "Identity Number"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(10, 22)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(48, 13)
        Me.Label294.TabIndex = 0
        Me.Label294.Text = "Function"
        '
        'Label612
        '
        Me.Label612.AutoSize = True
        Me.Label612.Location = New System.Drawing.Point(540, 38)
        Me.Label612.Name = "Label612"
        Me.Label612.Size = New System.Drawing.Size(101, 13)
        Me.Label612.TabIndex = 24
        Me.Label612.Text = "Supported PGN Qty"
        '
        'numSupportPGNQty4
        '
        Me.numSupportPGNQty4.Location = New System.Drawing.Point(641, 32)
        Me.numSupportPGNQty4.Maximum = New Decimal(New Integer() {29, 0, 0, 0})
    End Sub
End Class
