Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        '
        'numSupportPGNQty4
        '
        Me.numSupportPGNQty4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSupportPGNQty4.Name = "numSupportPGNQty4"
        Me.numSupportPGNQty4.Size = New System.Drawing.Size(39, 20)
        Me.numSupportPGNQty4.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.numSupportPGNQty4, "Supported PGN qty, Not including VIN, DTC and TP  ")
        Me.numSupportPGNQty4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(170, 38)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(26, 13)
        Me.Label285.TabIndex = 17
        Me.Label285.Text = "Hex"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(8, 9)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(143, 13)
        Me.Label287.TabIndex = 18
        Me.Label287.Text = "Simulated Device 4 Settings:"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtDeviceName1_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName2_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName3_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName4_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName5_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName6_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName7_4)
        Me.GroupBox14.Controls.Add(Me.txtDeviceName8_4)
        Me.GroupBox14.Controls.Add(Me.Label295)
        Me.GroupBox14.Controls.Add(Me.Label296)
        Me.GroupBox14.Controls.Add(Me.Label297)
        Me.GroupBox14.Controls.Add(Me.Label298)
        Me.GroupBox14.Controls.Add(Me.Label299)
        Me.GroupBox14.Controls.Add(Me.Label300)
        Me.GroupBox14.Controls.Add(Me.Label301)
        Me.GroupBox14.Controls.Add(Me.Label302)
        Me.GroupBox14.Controls.Add(Me.Label303)
        Me.GroupBox14.Controls.Add(Me.Label463)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(341, 126)
        Me.GroupBox14.TabIndex = 16
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Device Name"
        '
        'txtDeviceName1_4
        '
        Me.txtDeviceName1_4.Location = New System.Drawing.Point(290, 69)
        Me.txtDeviceName1_4.Name = "txtDeviceName1_4"
        Me.txtDeviceName1_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName1_4.TabIndex = 3
        Me.txtDeviceName1_4.Text = "FF"
        '
        'txtDeviceName2_4
        '
        Me.txtDeviceName2_4.Location = New System.Drawing.Point(266, 69)
        Me.txtDeviceName2_4.Name = "txtDeviceName2_4"
        Me.txtDeviceName2_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName2_4.TabIndex = 3
        Me.txtDeviceName2_4.Text = "FF"
        '
        'txtDeviceName3_4
        '
        Me.txtDeviceName3_4.Location = New System.Drawing.Point(242, 69)
        Me.txtDeviceName3_4.Name = "txtDeviceName3_4"
        Me.txtDeviceName3_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName3_4.TabIndex = 3
        Me.txtDeviceName3_4.Text = "FF"
        '
        'txtDeviceName4_4
        '
        Me.txtDeviceName4_4.Location = New System.Drawing.Point(218, 69)
        Me.txtDeviceName4_4.Name = "txtDeviceName4_4"
        Me.txtDeviceName4_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName4_4.TabIndex = 3
        Me.txtDeviceName4_4.Text = "FF"
        '
        'txtDeviceName5_4
        '
        Me.txtDeviceName5_4.Location = New System.Drawing.Point(194, 69)
        Me.txtDeviceName5_4.Name = "txtDeviceName5_4"
        Me.txtDeviceName5_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName5_4.TabIndex = 3
        Me.txtDeviceName5_4.Text = "FF"
        '
        'txtDeviceName6_4
        '
        Me.txtDeviceName6_4.Location = New System.Drawing.Point(170, 69)
        Me.txtDeviceName6_4.Name = "txtDeviceName6_4"
        Me.txtDeviceName6_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName6_4.TabIndex = 3
        Me.txtDeviceName6_4.Text = "FF"
        '
        'txtDeviceName7_4
        '
        Me.txtDeviceName7_4.Location = New System.Drawing.Point(146, 69)
        Me.txtDeviceName7_4.Name = "txtDeviceName7_4"
        Me.txtDeviceName7_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName7_4.TabIndex = 3
        Me.txtDeviceName7_4.Text = "FF"
        '
        'txtDeviceName8_4
        '
        Me.txtDeviceName8_4.Location = New System.Drawing.Point(122, 69)
        Me.txtDeviceName8_4.Name = "txtDeviceName8_4"
        Me.txtDeviceName8_4.Size = New System.Drawing.Size(19, 20)
        Me.txtDeviceName8_4.TabIndex = 3
        Me.txtDeviceName8_4.Text = "FF"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(125, 45)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(13, 13)
        Me.Label295.TabIndex = 2
        Me.Label295.Text = "8"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Location = New System.Drawing.Point(149, 45)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(13, 13)
        Me.Label296.TabIndex = 2
        Me.Label296.Text = "7"
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Location = New System.Drawing.Point(173, 45)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(13, 13)
        Me.Label297.TabIndex = 2
        Me.Label297.Text = "6"
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Location = New System.Drawing.Point(197, 45)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(13, 13)
        Me.Label298.TabIndex = 2
        Me.Label298.Text = "5"
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Location = New System.Drawing.Point(221, 45)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(13, 13)
        Me.Label299.TabIndex = 2
        Me.Label299.Text = "4"
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Location = New System.Drawing.Point(245, 45)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(13, 13)
        Me.Label300.TabIndex = 2
        Me.Label300.Text = "3"
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Location = New System.Drawing.Point(269, 45)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(13, 13)
        Me.Label301.TabIndex = 2
        Me.Label301.Text = "2"
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(293, 45)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(13, 13)
        Me.Label302.TabIndex = 2
        Me.Label302.Text = "1"
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Location = New System.Drawing.Point(6, 82)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(67, 13)
        Me.Label303.TabIndex = 1
        Me.Label303.Text = "Bytes (Hex) :"
        '
        'Label463
        '
        Me.Label463.AutoSize = True
        Me.Label463.Location = New System.Drawing.Point(6, 69)
        Me.Label463.Name = "Label463"
        Me.Label463.Size = New System.Drawing.Size(75, 13)
        Me.Label463.TabIndex = 0
        Me.Label463.Text = "Device Name:"
        '
        'Label464
        '
        Me.Label464.AutoSize = True
        Me.Label464.Location = New System.Drawing.Point(228, 38)
        Me.Label464.Name = "Label464"
        Me.Label464.Size = New System.Drawing.Size(35, 13)
        Me.Label464.TabIndex = 13
        Me.Label464.Text = "VIN#:"
        '
        'Label465
        '
        Me.Label465.AutoSize = True
        Me.Label465.Location = New System.Drawing.Point(26, 38)
        Me.Label465.Name = "Label465"
        Me.Label465.Size = New System.Drawing.Size(80, 13)
        Me.Label465.TabIndex = 12
        Me.Label465.Text = "J1939 Address:"
        '
        'txtVIN4
        '
        Me.txtVIN4.Location = New System.Drawing.Point(269, 35)
        Me.txtVIN4.Name = "txtVIN4"
        Me.txtVIN4.Size = New System.Drawing.Size(182, 20)
        Me.txtVIN4.TabIndex = 14
        Me.txtVIN4.Text = "PRINEZA1ELECTR0N13"
        '
        'txtJ1939Address4
        '
        Me.txtJ1939Address4.Location = New System.Drawing.Point(121, 35)
        Me.txtJ1939Address4.Name = "txtJ1939Address4"
        Me.txtJ1939Address4.Size = New System.Drawing.Size(44, 20)
        Me.txtJ1939Address4.TabIndex = 15
        '
        'tabDevice1forCANOpen
        '
        Me.tabDevice1forCANOpen.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice1forCANOpen.Controls.Add(Me.Label466)
        Me.tabDevice1forCANOpen.Controls.Add(Me.GroupBox17)
        Me.tabDevice1forCANOpen.Controls.Add(Me.GroupBox16)
        Me.tabDevice1forCANOpen.Controls.Add(Me.cmbTPDO_QTY1)
        Me.tabDevice1forCANOpen.Controls.Add(Me.Label467)
        Me.tabDevice1forCANOpen.Controls.Add(Me.cmbRPDO_QTY1)
        Me.tabDevice1forCANOpen.Controls.Add(Me.Label305)
        Me.tabDevice1forCANOpen.Controls.Add(Me.txtNodeID1)
        Me.tabDevice1forCANOpen.Controls.Add(Me.Label304)
        Me.tabDevice1forCANOpen.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1forCANOpen.Name = "tabDevice1forCANOpen"
        Me.tabDevice1forCANOpen.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice1forCANOpen.TabIndex = 11
        Me.tabDevice1forCANOpen.Text = "Dev1ForCANOpen"
        '
        'Label466
        '
        Me.Label466.AutoSize = True
        Me.Label466.Location = New System.Drawing.Point(14, 11)
        Me.Label466.Name = "Label466"
        Me.Label466.Size = New System.Drawing.Size(143, 13)
        Me.Label466.TabIndex = 16
        Me.Label466.Text = "Simulated Device 1 Settings:"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.chkTPDO8_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO7_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO6_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO5_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO4_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO3_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO16_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO15_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO14_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO13_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO12_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO11_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO10_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO9_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO2_HW1)
        Me.GroupBox17.Controls.Add(Me.chkTPDO1_HW1)
        Me.GroupBox17.Controls.Add(Me.Label322)
        Me.GroupBox17.Controls.Add(Me.Label323)
        Me.GroupBox17.Controls.Add(Me.txtTPDO16_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO8_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label324)
        Me.GroupBox17.Controls.Add(Me.txtTPDO15_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label325)
        Me.GroupBox17.Controls.Add(Me.Label326)
        Me.GroupBox17.Controls.Add(Me.txtTPDO7_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO14_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label327)
        Me.GroupBox17.Controls.Add(Me.Label328)
        Me.GroupBox17.Controls.Add(Me.txtTPDO6_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO13_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label329)
        Me.GroupBox17.Controls.Add(Me.txtTPDO9_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO5_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label330)
        Me.GroupBox17.Controls.Add(Me.txtTPDO1_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO10_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label331)
        Me.GroupBox17.Controls.Add(Me.Label332)
        Me.GroupBox17.Controls.Add(Me.txtTPDO2_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO11_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label333)
        Me.GroupBox17.Controls.Add(Me.Label334)
        Me.GroupBox17.Controls.Add(Me.txtTPDO3_COBID1)
        Me.GroupBox17.Controls.Add(Me.txtTPDO12_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label335)
        Me.GroupBox17.Controls.Add(Me.Label336)
        Me.GroupBox17.Controls.Add(Me.txtTPDO4_COBID1)
        Me.GroupBox17.Controls.Add(Me.Label337)
        Me.GroupBox17.Location = New System.Drawing.Point(418, 81)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(373, 244)
        Me.GroupBox17.TabIndex = 14
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "TPDO"
        '
        'chkTPDO8_HW1
        '
        Me.chkTPDO8_HW1.AutoSize = True
        Me.chkTPDO8_HW1.Location = New System.Drawing.Point(143, 208)
        Me.chkTPDO8_HW1.Name = "chkTPDO8_HW1"
        Me.chkTPDO8_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO8_HW1.TabIndex = 14
        Me.chkTPDO8_HW1.Text = "HW"
        Me.chkTPDO8_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO7_HW1
        '
        Me.chkTPDO7_HW1.AutoSize = True
        Me.chkTPDO7_HW1.Location = New System.Drawing.Point(143, 185)
        Me.chkTPDO7_HW1.Name = "chkTPDO7_HW1"
        Me.chkTPDO7_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO7_HW1.TabIndex = 14
        Me.chkTPDO7_HW1.Text = "HW"
        Me.chkTPDO7_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO6_HW1
        '
        Me.chkTPDO6_HW1.AutoSize = True
        Me.chkTPDO6_HW1.Location = New System.Drawing.Point(143, 159)
        Me.chkTPDO6_HW1.Name = "chkTPDO6_HW1"
        Me.chkTPDO6_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO6_HW1.TabIndex = 14
        Me.chkTPDO6_HW1.Text = "HW"
        Me.chkTPDO6_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO5_HW1
        '
        Me.chkTPDO5_HW1.AutoSize = True
        Me.chkTPDO5_HW1.Location = New System.Drawing.Point(143, 133)
        Me.chkTPDO5_HW1.Name = "chkTPDO5_HW1"
        Me.chkTPDO5_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO5_HW1.TabIndex = 14
        Me.chkTPDO5_HW1.Text = "HW"
        Me.chkTPDO5_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO4_HW1
        '
        Me.chkTPDO4_HW1.AutoSize = True
        Me.chkTPDO4_HW1.Location = New System.Drawing.Point(143, 104)
        Me.chkTPDO4_HW1.Name = "chkTPDO4_HW1"
        Me.chkTPDO4_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO4_HW1.TabIndex = 14
        Me.chkTPDO4_HW1.Text = "HW"
        Me.chkTPDO4_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO3_HW1
        '
        Me.chkTPDO3_HW1.AutoSize = True
        Me.chkTPDO3_HW1.Location = New System.Drawing.Point(143, 77)
        Me.chkTPDO3_HW1.Name = "chkTPDO3_HW1"
        Me.chkTPDO3_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO3_HW1.TabIndex = 14
        Me.chkTPDO3_HW1.Text = "HW"
        Me.chkTPDO3_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO16_HW1
        '
        Me.chkTPDO16_HW1.AutoSize = True
        Me.chkTPDO16_HW1.Location = New System.Drawing.Point(323, 208)
        Me.chkTPDO16_HW1.Name = "chkTPDO16_HW1"
        Me.chkTPDO16_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO16_HW1.TabIndex = 14
        Me.chkTPDO16_HW1.Text = "HW"
        Me.chkTPDO16_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO15_HW1
        '
        Me.chkTPDO15_HW1.AutoSize = True
        Me.chkTPDO15_HW1.Location = New System.Drawing.Point(323, 183)
        Me.chkTPDO15_HW1.Name = "chkTPDO15_HW1"
        Me.chkTPDO15_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO15_HW1.TabIndex = 14
        Me.chkTPDO15_HW1.Text = "HW"
        Me.chkTPDO15_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO14_HW1
        '
        Me.chkTPDO14_HW1.AutoSize = True
        Me.chkTPDO14_HW1.Location = New System.Drawing.Point(323, 158)
        Me.chkTPDO14_HW1.Name = "chkTPDO14_HW1"
        Me.chkTPDO14_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO14_HW1.TabIndex = 14
        Me.chkTPDO14_HW1.Text = "HW"
        Me.chkTPDO14_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO13_HW1
        '
        Me.chkTPDO13_HW1.AutoSize = True
        Me.chkTPDO13_HW1.Location = New System.Drawing.Point(323, 131)
        Me.chkTPDO13_HW1.Name = "chkTPDO13_HW1"
        Me.chkTPDO13_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO13_HW1.TabIndex = 14
        Me.chkTPDO13_HW1.Text = "HW"
        Me.chkTPDO13_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO12_HW1
        '
        Me.chkTPDO12_HW1.AutoSize = True
        Me.chkTPDO12_HW1.Location = New System.Drawing.Point(323, 99)
        Me.chkTPDO12_HW1.Name = "chkTPDO12_HW1"
        Me.chkTPDO12_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO12_HW1.TabIndex = 14
        Me.chkTPDO12_HW1.Text = "HW"
        Me.chkTPDO12_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO11_HW1
        '
        Me.chkTPDO11_HW1.AutoSize = True
        Me.chkTPDO11_HW1.Location = New System.Drawing.Point(323, 75)
        Me.chkTPDO11_HW1.Name = "chkTPDO11_HW1"
        Me.chkTPDO11_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO11_HW1.TabIndex = 14
        Me.chkTPDO11_HW1.Text = "HW"
        Me.chkTPDO11_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO10_HW1
        '
        Me.chkTPDO10_HW1.AutoSize = True
        Me.chkTPDO10_HW1.Location = New System.Drawing.Point(323, 49)
        Me.chkTPDO10_HW1.Name = "chkTPDO10_HW1"
        Me.chkTPDO10_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO10_HW1.TabIndex = 14
        Me.chkTPDO10_HW1.Text = "HW"
        Me.chkTPDO10_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO9_HW1
        '
        Me.chkTPDO9_HW1.AutoSize = True
        Me.chkTPDO9_HW1.Location = New System.Drawing.Point(324, 26)
        Me.chkTPDO9_HW1.Name = "chkTPDO9_HW1"
        Me.chkTPDO9_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO9_HW1.TabIndex = 14
        Me.chkTPDO9_HW1.Text = "HW"
        Me.chkTPDO9_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO2_HW1
        '
        Me.chkTPDO2_HW1.AutoSize = True
        Me.chkTPDO2_HW1.Location = New System.Drawing.Point(143, 51)
        Me.chkTPDO2_HW1.Name = "chkTPDO2_HW1"
        Me.chkTPDO2_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO2_HW1.TabIndex = 14
        Me.chkTPDO2_HW1.Text = "HW"
        Me.chkTPDO2_HW1.UseVisualStyleBackColor = True
        '
        'chkTPDO1_HW1
        '
        Me.chkTPDO1_HW1.AutoSize = True
        Me.chkTPDO1_HW1.Location = New System.Drawing.Point(143, 26)
        Me.chkTPDO1_HW1.Name = "chkTPDO1_HW1"
        Me.chkTPDO1_HW1.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO1_HW1.TabIndex = 14
        Me.chkTPDO1_HW1.Text = "HW"
        Me.chkTPDO1_HW1.UseVisualStyleBackColor = True
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(200, 51)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(52, 13)
        Me.Label322.TabIndex = 4
        Me.Label322.Text = "TPDO10:"
        '
        'Label323
        '
        Me.Label323.AutoSize = True
        Me.Label323.Location = New System.Drawing.Point(17, 52)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(46, 13)
        Me.Label323.TabIndex = 4
        Me.Label323.Text = "TPDO2:"
        '
        'txtTPDO16_COBID1
        '
        Me.txtTPDO16_COBID1.Location = New System.Drawing.Point(260, 207)
        Me.txtTPDO16_COBID1.Name = "txtTPDO16_COBID1"
        Me.txtTPDO16_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO16_COBID1.TabIndex = 10
        '
        'txtTPDO8_COBID1
        '
        Me.txtTPDO8_COBID1.Location = New System.Drawing.Point(77, 208)
        Me.txtTPDO8_COBID1.Name = "txtTPDO8_COBID1"
        Me.txtTPDO8_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO8_COBID1.TabIndex = 10
        '
        'Label324
        '
        Me.Label324.AutoSize = True
        Me.Label324.Location = New System.Drawing.Point(200, 25)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(46, 13)
        Me.Label324.TabIndex = 4
        Me.Label324.Text = "TPDO9:"
        '
        'txtTPDO15_COBID1
        '
        Me.txtTPDO15_COBID1.Location = New System.Drawing.Point(260, 181)
        Me.txtTPDO15_COBID1.Name = "txtTPDO15_COBID1"
        Me.txtTPDO15_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO15_COBID1.TabIndex = 11
        '
        'Label325
        '
        Me.Label325.AutoSize = True
        Me.Label325.Location = New System.Drawing.Point(17, 26)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(46, 13)
        Me.Label325.TabIndex = 4
        Me.Label325.Text = "TPDO1:"
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.Location = New System.Drawing.Point(200, 77)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(52, 13)
        Me.Label326.TabIndex = 4
        Me.Label326.Text = "TPDO11:"
        '
        'txtTPDO7_COBID1
        '
        Me.txtTPDO7_COBID1.Location = New System.Drawing.Point(77, 182)
        Me.txtTPDO7_COBID1.Name = "txtTPDO7_COBID1"
        Me.txtTPDO7_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO7_COBID1.TabIndex = 11
        '
        'txtTPDO14_COBID1
        '
        Me.txtTPDO14_COBID1.Location = New System.Drawing.Point(260, 155)
        Me.txtTPDO14_COBID1.Name = "txtTPDO14_COBID1"
        Me.txtTPDO14_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO14_COBID1.TabIndex = 12
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.Location = New System.Drawing.Point(17, 78)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(46, 13)
        Me.Label327.TabIndex = 4
        Me.Label327.Text = "TPDO3:"
        '
        'Label328
        '
        Me.Label328.AutoSize = True
        Me.Label328.Location = New System.Drawing.Point(200, 103)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(52, 13)
        Me.Label328.TabIndex = 4
        Me.Label328.Text = "TPDO12:"
        '
        'txtTPDO6_COBID1
        '
        Me.txtTPDO6_COBID1.Location = New System.Drawing.Point(77, 156)
        Me.txtTPDO6_COBID1.Name = "txtTPDO6_COBID1"
        Me.txtTPDO6_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO6_COBID1.TabIndex = 12
        '
        'txtTPDO13_COBID1
        '
        Me.txtTPDO13_COBID1.Location = New System.Drawing.Point(260, 129)
        Me.txtTPDO13_COBID1.Name = "txtTPDO13_COBID1"
        Me.txtTPDO13_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO13_COBID1.TabIndex = 13
        '
        'Label329
        '
        Me.Label329.AutoSize = True
        Me.Label329.Location = New System.Drawing.Point(17, 104)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(46, 13)
        Me.Label329.TabIndex = 4
        Me.Label329.Text = "TPDO4:"
        '
        'txtTPDO9_COBID1
        '
        Me.txtTPDO9_COBID1.Location = New System.Drawing.Point(260, 22)
        Me.txtTPDO9_COBID1.Name = "txtTPDO9_COBID1"
        Me.txtTPDO9_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO9_COBID1.TabIndex = 5
        '
        'txtTPDO5_COBID1
        '
        Me.txtTPDO5_COBID1.Location = New System.Drawing.Point(77, 130)
        Me.txtTPDO5_COBID1.Name = "txtTPDO5_COBID1"
        Me.txtTPDO5_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO5_COBID1.TabIndex = 13
        '
        'Label330
        '
        Me.Label330.AutoSize = True
        Me.Label330.Location = New System.Drawing.Point(200, 210)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(52, 13)
        Me.Label330.TabIndex = 6
        Me.Label330.Text = "TPDO16:"
        '
        'txtTPDO1_COBID1
        '
        Me.txtTPDO1_COBID1.Enabled = False
        Me.txtTPDO1_COBID1.Location = New System.Drawing.Point(77, 23)
        Me.txtTPDO1_COBID1.Name = "txtTPDO1_COBID1"
        Me.txtTPDO1_COBID1.ReadOnly = True
        Me.txtTPDO1_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO1_COBID1.TabIndex = 5
        '
        'txtTPDO10_COBID1
        '
        Me.txtTPDO10_COBID1.Location = New System.Drawing.Point(260, 48)
        Me.txtTPDO10_COBID1.Name = "txtTPDO10_COBID1"
        Me.txtTPDO10_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO10_COBID1.TabIndex = 5
        '
        'Label331
        '
        Me.Label331.AutoSize = True
        Me.Label331.Location = New System.Drawing.Point(17, 211)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(46, 13)
        Me.Label331.TabIndex = 6
        Me.Label331.Text = "TPDO8:"
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Location = New System.Drawing.Point(200, 184)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(52, 13)
        Me.Label332.TabIndex = 7
        Me.Label332.Text = "TPDO15:"
        '
        'txtTPDO2_COBID1
        '
        Me.txtTPDO2_COBID1.Enabled = False
        Me.txtTPDO2_COBID1.Location = New System.Drawing.Point(77, 49)
        Me.txtTPDO2_COBID1.Name = "txtTPDO2_COBID1"
        Me.txtTPDO2_COBID1.ReadOnly = True
        Me.txtTPDO2_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO2_COBID1.TabIndex = 5
        '
        'txtTPDO11_COBID1
        '
        Me.txtTPDO11_COBID1.Location = New System.Drawing.Point(260, 74)
        Me.txtTPDO11_COBID1.Name = "txtTPDO11_COBID1"
        Me.txtTPDO11_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO11_COBID1.TabIndex = 5
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Location = New System.Drawing.Point(17, 185)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(46, 13)
        Me.Label333.TabIndex = 7
        Me.Label333.Text = "TPDO7:"
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Location = New System.Drawing.Point(200, 158)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(52, 13)
        Me.Label334.TabIndex = 8
        Me.Label334.Text = "TPDO14:"
        '
        'txtTPDO3_COBID1
        '
        Me.txtTPDO3_COBID1.Enabled = False
        Me.txtTPDO3_COBID1.Location = New System.Drawing.Point(77, 75)
        Me.txtTPDO3_COBID1.Name = "txtTPDO3_COBID1"
        Me.txtTPDO3_COBID1.ReadOnly = True
        Me.txtTPDO3_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO3_COBID1.TabIndex = 5
        '
        'txtTPDO12_COBID1
        '
        Me.txtTPDO12_COBID1.Location = New System.Drawing.Point(260, 100)
        Me.txtTPDO12_COBID1.Name = "txtTPDO12_COBID1"
        Me.txtTPDO12_COBID1.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO12_COBID1.TabIndex = 5
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Location = New System.Drawing.Point(17, 159)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(46, 13)
        Me.Label335.TabIndex = 8
        Me.Label335.Text = "TPDO6:"
        '
        'Label336
        '
        Me.Label336.AutoSize = True
        Me.Label336.Location = New System.Drawing.Point(200, 132)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(52, 13)
        Me.Label336.TabIndex = 9
        Me.Label336.Text = "TPDO13:"
        '
        'txtTPDO4_COBID1
        '
        Me.txtTPDO4_COBID1.Enabled = False
        Me.txtTPDO4_COBID1.Location = New System.Drawing.Point(77, 101)
        Me.txtTPDO4_COBID1.Name = "txtTPDO4_COBID1"
        Me.txtTPDO4_COBID1.ReadOnly = True
        Me.txtTPDO4_COBID1.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO4_COBID1.TabIndex = 5
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Location = New System.Drawing.Point(17, 133)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(46, 13)
        Me.Label337.TabIndex = 9
        Me.Label337.Text = "TPDO5:"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label321)
        Me.GroupBox16.Controls.Add(Me.Label307)
        Me.GroupBox16.Controls.Add(Me.txtRPDO16_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO8_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label320)
        Me.GroupBox16.Controls.Add(Me.txtRPDO15_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label306)
        Me.GroupBox16.Controls.Add(Me.Label319)
        Me.GroupBox16.Controls.Add(Me.txtRPDO7_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO14_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label308)
        Me.GroupBox16.Controls.Add(Me.Label318)
        Me.GroupBox16.Controls.Add(Me.txtRPDO6_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO13_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label309)
        Me.GroupBox16.Controls.Add(Me.txtRPDO9_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO5_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label317)
        Me.GroupBox16.Controls.Add(Me.txtRPDO1_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO10_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label310)
        Me.GroupBox16.Controls.Add(Me.Label316)
        Me.GroupBox16.Controls.Add(Me.txtRPDO2_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO11_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label311)
        Me.GroupBox16.Controls.Add(Me.Label315)
        Me.GroupBox16.Controls.Add(Me.txtRPDO3_COBID1)
        Me.GroupBox16.Controls.Add(Me.txtRPDO12_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label312)
        Me.GroupBox16.Controls.Add(Me.Label314)
        Me.GroupBox16.Controls.Add(Me.txtRPDO4_COBID1)
        Me.GroupBox16.Controls.Add(Me.Label313)
        Me.GroupBox16.Location = New System.Drawing.Point(35, 81)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(350, 244)
        Me.GroupBox16.TabIndex = 14
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "RPDO"
        '
        'Label321
        '
        Me.Label321.AutoSize = True
        Me.Label321.Location = New System.Drawing.Point(209, 49)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(53, 13)
        Me.Label321.TabIndex = 4
        Me.Label321.Text = "RPDO10:"
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.Location = New System.Drawing.Point(17, 52)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(47, 13)
        Me.Label307.TabIndex = 4
        Me.Label307.Text = "RPDO2:"
        '
        'txtRPDO16_COBID1
        '
        Me.txtRPDO16_COBID1.Location = New System.Drawing.Point(269, 205)
        Me.txtRPDO16_COBID1.Name = "txtRPDO16_COBID1"
        Me.txtRPDO16_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO16_COBID1.TabIndex = 10
        '
        'txtRPDO8_COBID1
        '
        Me.txtRPDO8_COBID1.Location = New System.Drawing.Point(77, 208)
        Me.txtRPDO8_COBID1.Name = "txtRPDO8_COBID1"
        Me.txtRPDO8_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO8_COBID1.TabIndex = 10
        '
        'Label320
        '
        Me.Label320.AutoSize = True
        Me.Label320.Location = New System.Drawing.Point(209, 23)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(47, 13)
        Me.Label320.TabIndex = 4
        Me.Label320.Text = "RPDO9:"
        '
        'txtRPDO15_COBID1
        '
        Me.txtRPDO15_COBID1.Location = New System.Drawing.Point(269, 179)
        Me.txtRPDO15_COBID1.Name = "txtRPDO15_COBID1"
        Me.txtRPDO15_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO15_COBID1.TabIndex = 11
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(17, 26)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(47, 13)
        Me.Label306.TabIndex = 4
        Me.Label306.Text = "RPDO1:"
        '
        'Label319
        '
        Me.Label319.AutoSize = True
        Me.Label319.Location = New System.Drawing.Point(209, 75)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(53, 13)
        Me.Label319.TabIndex = 4
        Me.Label319.Text = "RPDO11:"
        '
        'txtRPDO7_COBID1
        '
        Me.txtRPDO7_COBID1.Location = New System.Drawing.Point(77, 182)
        Me.txtRPDO7_COBID1.Name = "txtRPDO7_COBID1"
        Me.txtRPDO7_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO7_COBID1.TabIndex = 11
        '
        'txtRPDO14_COBID1
        '
        Me.txtRPDO14_COBID1.Location = New System.Drawing.Point(269, 153)
        Me.txtRPDO14_COBID1.Name = "txtRPDO14_COBID1"
        Me.txtRPDO14_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO14_COBID1.TabIndex = 12
        '
        'Label308
        '
        Me.Label308.AutoSize = True
        Me.Label308.Location = New System.Drawing.Point(17, 78)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(47, 13)
        Me.Label308.TabIndex = 4
        Me.Label308.Text = "RPDO3:"
        '
        'Label318
        '
        Me.Label318.AutoSize = True
        Me.Label318.Location = New System.Drawing.Point(209, 101)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(53, 13)
        Me.Label318.TabIndex = 4
        Me.Label318.Text = "RPDO12:"
        '
        'txtRPDO6_COBID1
        '
        Me.txtRPDO6_COBID1.Location = New System.Drawing.Point(77, 156)
        Me.txtRPDO6_COBID1.Name = "txtRPDO6_COBID1"
        Me.txtRPDO6_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO6_COBID1.TabIndex = 12
        '
        'txtRPDO13_COBID1
        '
        Me.txtRPDO13_COBID1.Location = New System.Drawing.Point(269, 127)
        Me.txtRPDO13_COBID1.Name = "txtRPDO13_COBID1"
        Me.txtRPDO13_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO13_COBID1.TabIndex = 13
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.Location = New System.Drawing.Point(17, 104)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(47, 13)
        Me.Label309.TabIndex = 4
        Me.Label309.Text = "RPDO4:"
        '
        'txtRPDO9_COBID1
        '
        Me.txtRPDO9_COBID1.Location = New System.Drawing.Point(269, 20)
        Me.txtRPDO9_COBID1.Name = "txtRPDO9_COBID1"
        Me.txtRPDO9_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO9_COBID1.TabIndex = 5
        '
        'txtRPDO5_COBID1
        '
        Me.txtRPDO5_COBID1.Location = New System.Drawing.Point(77, 130)
        Me.txtRPDO5_COBID1.Name = "txtRPDO5_COBID1"
        Me.txtRPDO5_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO5_COBID1.TabIndex = 13
        '
        'Label317
        '
        Me.Label317.AutoSize = True
        Me.Label317.Location = New System.Drawing.Point(209, 208)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(53, 13)
        Me.Label317.TabIndex = 6
        Me.Label317.Text = "RPDO16:"
        '
        'txtRPDO1_COBID1
        '
        Me.txtRPDO1_COBID1.Enabled = False
        Me.txtRPDO1_COBID1.Location = New System.Drawing.Point(77, 23)
        Me.txtRPDO1_COBID1.Name = "txtRPDO1_COBID1"
        Me.txtRPDO1_COBID1.ReadOnly = True
        Me.txtRPDO1_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO1_COBID1.TabIndex = 5
        '
        'txtRPDO10_COBID1
        '
        Me.txtRPDO10_COBID1.Location = New System.Drawing.Point(269, 46)
        Me.txtRPDO10_COBID1.Name = "txtRPDO10_COBID1"
        Me.txtRPDO10_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO10_COBID1.TabIndex = 5
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Location = New System.Drawing.Point(17, 211)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(47, 13)
        Me.Label310.TabIndex = 6
        Me.Label310.Text = "RPDO8:"
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.Location = New System.Drawing.Point(209, 182)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(53, 13)
        Me.Label316.TabIndex = 7
        Me.Label316.Text = "RPDO15:"
        '
        'txtRPDO2_COBID1
        '
        Me.txtRPDO2_COBID1.Enabled = False
        Me.txtRPDO2_COBID1.Location = New System.Drawing.Point(77, 49)
        Me.txtRPDO2_COBID1.Name = "txtRPDO2_COBID1"
        Me.txtRPDO2_COBID1.ReadOnly = True
        Me.txtRPDO2_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO2_COBID1.TabIndex = 5
        '
        'txtRPDO11_COBID1
        '
        Me.txtRPDO11_COBID1.Location = New System.Drawing.Point(269, 72)
        Me.txtRPDO11_COBID1.Name = "txtRPDO11_COBID1"
        Me.txtRPDO11_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO11_COBID1.TabIndex = 5
        '
        'Label311
        '
        Me.Label311.AutoSize = True
        Me.Label311.Location = New System.Drawing.Point(17, 185)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(47, 13)
        Me.Label311.TabIndex = 7
        Me.Label311.Text = "RPDO7:"
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.Location = New System.Drawing.Point(209, 156)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(53, 13)
        Me.Label315.TabIndex = 8
        Me.Label315.Text = "RPDO14:"
        '
        'txtRPDO3_COBID1
        '
        Me.txtRPDO3_COBID1.Enabled = False
        Me.txtRPDO3_COBID1.Location = New System.Drawing.Point(77, 75)
        Me.txtRPDO3_COBID1.Name = "txtRPDO3_COBID1"
        Me.txtRPDO3_COBID1.ReadOnly = True
        Me.txtRPDO3_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO3_COBID1.TabIndex = 5
        '
        'txtRPDO12_COBID1
        '
        Me.txtRPDO12_COBID1.Location = New System.Drawing.Point(269, 98)
        Me.txtRPDO12_COBID1.Name = "txtRPDO12_COBID1"
        Me.txtRPDO12_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO12_COBID1.TabIndex = 5
        '
        'Label312
        '
        Me.Label312.AutoSize = True
        Me.Label312.Location = New System.Drawing.Point(17, 159)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(47, 13)
        Me.Label312.TabIndex = 8
        Me.Label312.Text = "RPDO6:"
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.Location = New System.Drawing.Point(209, 130)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(53, 13)
        Me.Label314.TabIndex = 9
        Me.Label314.Text = "RPDO13:"
        '
        'txtRPDO4_COBID1
        '
        Me.txtRPDO4_COBID1.Enabled = False
        Me.txtRPDO4_COBID1.Location = New System.Drawing.Point(77, 101)
        Me.txtRPDO4_COBID1.Name = "txtRPDO4_COBID1"
        Me.txtRPDO4_COBID1.ReadOnly = True
        Me.txtRPDO4_COBID1.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO4_COBID1.TabIndex = 5
        '
        'Label313
        '
        Me.Label313.AutoSize = True
        Me.Label313.Location = New System.Drawing.Point(17, 133)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(47, 13)
        Me.Label313.TabIndex = 9
        Me.Label313.Text = "RPDO5:"
        '
        'cmbTPDO_QTY1
        '
        Me.cmbTPDO_QTY1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTPDO_QTY1.FormattingEnabled = True
        Me.cmbTPDO_QTY1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbTPDO_QTY1.Location = New System.Drawing.Point(683, 40)
        Me.cmbTPDO_QTY1.Name = "cmbTPDO_QTY1"
        Me.cmbTPDO_QTY1.Size = New System.Drawing.Size(69, 21)
        Me.cmbTPDO_QTY1.TabIndex = 3
        '
        'Label467
        '
        Me.Label467.AutoSize = True
        Me.Label467.Location = New System.Drawing.Point(552, 48)
        Me.Label467.Name = "Label467"
        Me.Label467.Size = New System.Drawing.Size(117, 13)
        Me.Label467.TabIndex = 2
        Me.Label467.Text = "Supported TPDO QTY:"
        '
        'cmbRPDO_QTY1
        '
        Me.cmbRPDO_QTY1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRPDO_QTY1.FormattingEnabled = True
        Me.cmbRPDO_QTY1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbRPDO_QTY1.Location = New System.Drawing.Point(428, 40)
        Me.cmbRPDO_QTY1.Name = "cmbRPDO_QTY1"
        Me.cmbRPDO_QTY1.Size = New System.Drawing.Size(69, 21)
        Me.cmbRPDO_QTY1.TabIndex = 3
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.Location = New System.Drawing.Point(297, 48)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(118, 13)
        Me.Label305.TabIndex = 2
        Me.Label305.Text = "Supported RPDO QTY:"
        '
        'txtNodeID1
        '
        Me.txtNodeID1.Location = New System.Drawing.Point(160, 41)
        Me.txtNodeID1.Name = "txtNodeID1"
        Me.txtNodeID1.Size = New System.Drawing.Size(64, 20)
        Me.txtNodeID1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtNodeID1, "Node ID in hex: 1 to 7F")
        '
        'Label304
        '
        Me.Label304.AutoSize = True
        Me.Label304.Location = New System.Drawing.Point(90, 48)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(47, 13)
        Me.Label304.TabIndex = 0
        Me.Label304.Text = "Node ID"
        '
        'tabDevice2forCANOpen
        '
        Me.tabDevice2forCANOpen.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice2forCANOpen.Controls.Add(Me.Label340)
        Me.tabDevice2forCANOpen.Controls.Add(Me.GroupBox18)
        Me.tabDevice2forCANOpen.Controls.Add(Me.GroupBox19)
        Me.tabDevice2forCANOpen.Controls.Add(Me.cmbTPDO_QTY2)
        Me.tabDevice2forCANOpen.Controls.Add(Me.Label375)
        Me.tabDevice2forCANOpen.Controls.Add(Me.cmbRPDO_QTY2)
        Me.tabDevice2forCANOpen.Controls.Add(Me.Label468)
        Me.tabDevice2forCANOpen.Controls.Add(Me.txtNodeID2)
        Me.tabDevice2forCANOpen.Controls.Add(Me.Label469)
        Me.tabDevice2forCANOpen.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2forCANOpen.Name = "tabDevice2forCANOpen"
        Me.tabDevice2forCANOpen.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice2forCANOpen.TabIndex = 12
        Me.tabDevice2forCANOpen.Text = "Dev2ForCANOpen"
        '
        'Label340
        '
        Me.Label340.AutoSize = True
        Me.Label340.Location = New System.Drawing.Point(18, 23)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(143, 13)
        Me.Label340.TabIndex = 27
        Me.Label340.Text = "Simulated Device 2 Settings:"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.chkTPDO8_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO7_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO6_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO5_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO4_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO3_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO16_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO15_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO14_HW2)
        Me.GroupBox18.Controls.Add(Me.chkTPDO13_HW2)
    End Sub

End Class
