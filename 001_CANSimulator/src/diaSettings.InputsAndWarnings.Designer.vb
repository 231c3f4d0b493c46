Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'tblLayoutDiscrete1
        '
        Me.tblLayoutDiscrete1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblLayoutDiscrete1.ColumnCount = 2
        Me.tblLayoutDiscrete1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblLayoutDiscrete1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.tblLayoutDiscrete1.Controls.Add(Me.Label13, 0, 0)
        Me.tblLayoutDiscrete1.Controls.Add(Me.lblName, 1, 0)
        Me.tblLayoutDiscrete1.Controls.Add(Me.Label18, 0, 1)
        Me.tblLayoutDiscrete1.Controls.Add(Me.Label99, 0, 2)
        Me.tblLayoutDiscrete1.Controls.Add(Me.Label100, 0, 3)
        Me.tblLayoutDiscrete1.Controls.Add(Me.Label101, 0, 4)
        Me.tblLayoutDiscrete1.Controls.Add(Me.Label102, 0, 5)
        Me.tblLayoutDiscrete1.Location = New System.Drawing.Point(10, 39)
        Me.tblLayoutDiscrete1.Name = "tblLayoutDiscrete1"
        Me.tblLayoutDiscrete1.RowCount = 6
        Me.tblLayoutDiscrete1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutDiscrete1.Size = New System.Drawing.Size(388, 126)
        Me.tblLayoutDiscrete1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 19)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Input No"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(133, 1)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(251, 19)
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(4, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 19)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "1"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label99.Location = New System.Drawing.Point(4, 41)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(122, 19)
        Me.Label99.TabIndex = 6
        Me.Label99.Text = "2"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label100.Location = New System.Drawing.Point(4, 61)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(122, 19)
        Me.Label100.TabIndex = 6
        Me.Label100.Text = "3"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label101.Location = New System.Drawing.Point(4, 81)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(122, 19)
        Me.Label101.TabIndex = 6
        Me.Label101.Text = "4"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label102.Location = New System.Drawing.Point(4, 101)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(122, 24)
        Me.Label102.TabIndex = 6
        Me.Label102.Text = "5"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbDigitalInputQty
        '
        Me.cmbDigitalInputQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDigitalInputQty.FormattingEnabled = True
        Me.cmbDigitalInputQty.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbDigitalInputQty.Location = New System.Drawing.Point(327, 12)
        Me.cmbDigitalInputQty.Name = "cmbDigitalInputQty"
        Me.cmbDigitalInputQty.Size = New System.Drawing.Size(65, 21)
        Me.cmbDigitalInputQty.TabIndex = 2
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(7, 20)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(296, 13)
        Me.Label98.TabIndex = 1
        Me.Label98.Text = "Supported External Discrete Input Quantities for each device:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.SplitContainer1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cmbAnalogInputQTY)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(818, 228)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Analog Input config"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 41)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.tblLayoutAnalogInput)
        Me.SplitContainer1.Size = New System.Drawing.Size(812, 187)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.TabIndex = 9
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 9
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 241.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label574, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label486, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label575, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label576, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label577, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label579, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label578, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label651, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label652, 8, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(812, 21)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'Label574
        '
        Me.Label574.AutoSize = True
        Me.Label574.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label574.Location = New System.Drawing.Point(4, 1)
        Me.Label574.Name = "Label574"
        Me.Label574.Size = New System.Drawing.Size(24, 19)
        Me.Label574.TabIndex = 0
        Me.Label574.Text = "No."
        Me.Label574.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label486
        '
        Me.Label486.AutoSize = True
        Me.Label486.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label486.Location = New System.Drawing.Point(35, 1)
        Me.Label486.Name = "Label486"
        Me.Label486.Size = New System.Drawing.Size(75, 19)
        Me.Label486.TabIndex = 1
        Me.Label486.Text = "Name"
        Me.Label486.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label575
        '
        Me.Label575.AutoSize = True
        Me.Label575.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label575.Location = New System.Drawing.Point(117, 1)
        Me.Label575.Name = "Label575"
        Me.Label575.Size = New System.Drawing.Size(75, 19)
        Me.Label575.TabIndex = 1
        Me.Label575.Text = "Unit"
        Me.Label575.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label576
        '
        Me.Label576.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label576.AutoSize = True
        Me.Label576.Location = New System.Drawing.Point(221, 4)
        Me.Label576.Name = "Label576"
        Me.Label576.Size = New System.Drawing.Size(31, 13)
        Me.Label576.TabIndex = 1
        Me.Label576.Text = "Type"
        Me.Label576.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label577
        '
        Me.Label577.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label577.AutoSize = True
        Me.Label577.Location = New System.Drawing.Point(298, 4)
        Me.Label577.Name = "Label577"
        Me.Label577.Size = New System.Drawing.Size(40, 13)
        Me.Label577.TabIndex = 1
        Me.Label577.Text = "Endian"
        Me.Label577.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label579
        '
        Me.Label579.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label579.AutoSize = True
        Me.Label579.Location = New System.Drawing.Point(457, 1)
        Me.Label579.Name = "Label579"
        Me.Label579.Size = New System.Drawing.Size(51, 19)
        Me.Label579.TabIndex = 1
        Me.Label579.Text = "Offset (Decimal)"
        Me.Label579.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label578
        '
        Me.Label578.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label578.AutoSize = True
        Me.Label578.Location = New System.Drawing.Point(379, 4)
        Me.Label578.Name = "Label578"
        Me.Label578.Size = New System.Drawing.Size(43, 13)
        Me.Label578.TabIndex = 1
        Me.Label578.Text = "Unit/Bit"
        Me.Label578.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label651
        '
        Me.Label651.AutoSize = True
        Me.Label651.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label651.Location = New System.Drawing.Point(527, 1)
        Me.Label651.Name = "Label651"
        Me.Label651.Size = New System.Drawing.Size(34, 19)
        Me.Label651.TabIndex = 2
        Me.Label651.Text = "Min"
        Me.Label651.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label652
        '
        Me.Label652.AutoSize = True
        Me.Label652.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label652.Location = New System.Drawing.Point(568, 1)
        Me.Label652.Name = "Label652"
        Me.Label652.Size = New System.Drawing.Size(240, 19)
        Me.Label652.TabIndex = 3
        Me.Label652.Text = "Max"
        Me.Label652.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tblLayoutAnalogInput
        '
        Me.tblLayoutAnalogInput.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblLayoutAnalogInput.ColumnCount = 9
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblLayoutAnalogInput.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 241.0!))
        Me.tblLayoutAnalogInput.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblLayoutAnalogInput.Location = New System.Drawing.Point(0, 0)
        Me.tblLayoutAnalogInput.Name = "tblLayoutAnalogInput"
        Me.tblLayoutAnalogInput.RowCount = 1
        Me.tblLayoutAnalogInput.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblLayoutAnalogInput.Size = New System.Drawing.Size(812, 25)
        Me.tblLayoutAnalogInput.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(106, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(196, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Analog input Quantities for each device:"
        '
        'cmbAnalogInputQTY
        '
        Me.cmbAnalogInputQTY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnalogInputQTY.FormattingEnabled = True
        Me.cmbAnalogInputQTY.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbAnalogInputQTY.Location = New System.Drawing.Point(310, 14)
        Me.cmbAnalogInputQTY.Name = "cmbAnalogInputQTY"
        Me.cmbAnalogInputQTY.Size = New System.Drawing.Size(81, 21)
        Me.cmbAnalogInputQTY.TabIndex = 5
        '
        'tabFaultWarning
        '
        Me.tabFaultWarning.BackColor = System.Drawing.SystemColors.Control
        Me.tabFaultWarning.Controls.Add(Me.GroupBox6)
        Me.tabFaultWarning.Controls.Add(Me.GroupBox5)
        Me.tabFaultWarning.Location = New System.Drawing.Point(4, 22)
        Me.tabFaultWarning.Name = "tabFaultWarning"
        Me.tabFaultWarning.Size = New System.Drawing.Size(827, 416)
        Me.tabFaultWarning.TabIndex = 15
        Me.tabFaultWarning.Text = "fault/warnings"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtWarning32)
        Me.GroupBox6.Controls.Add(Me.txtWarning16)
        Me.GroupBox6.Controls.Add(Me.txtWarning31)
        Me.GroupBox6.Controls.Add(Me.txtWarning15)
        Me.GroupBox6.Controls.Add(Me.txtWarning30)
        Me.GroupBox6.Controls.Add(Me.txtWarning14)
        Me.GroupBox6.Controls.Add(Me.txtWarning29)
        Me.GroupBox6.Controls.Add(Me.txtWarning13)
        Me.GroupBox6.Controls.Add(Me.txtWarning28)
        Me.GroupBox6.Controls.Add(Me.txtWarning12)
        Me.GroupBox6.Controls.Add(Me.txtWarning27)
        Me.GroupBox6.Controls.Add(Me.txtWarning11)
        Me.GroupBox6.Controls.Add(Me.txtWarning26)
        Me.GroupBox6.Controls.Add(Me.txtWarning10)
        Me.GroupBox6.Controls.Add(Me.txtWarning25)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC32)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC31)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC30)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC29)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC28)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC27)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC26)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC25)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC24)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC23)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC22)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC21)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC20)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC19)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC18)
        Me.GroupBox6.Controls.Add(Me.lblWarning32ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning31ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning30ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning29ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning28ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning27ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning26ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning25ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning24ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning23ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning22ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning21ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning20ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning19ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning18ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning17ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning16ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning15ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning14ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning13ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning12ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning11ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning10ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning9ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning8ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning7ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning6ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning5ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning4ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning3ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning2ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.lblWarning1ErrorRegister)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC17)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC16)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC15)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC14)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC13)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC12)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC11)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC10)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC9)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC8)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC7)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC6)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC5)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC4)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC3)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC2)
        Me.GroupBox6.Controls.Add(Me.txtW_DTC1)
        Me.GroupBox6.Controls.Add(Me.txtWarning9)
        Me.GroupBox6.Controls.Add(Me.txtWarning24)
        Me.GroupBox6.Controls.Add(Me.txtWarning8)
        Me.GroupBox6.Controls.Add(Me.txtWarning23)
        Me.GroupBox6.Controls.Add(Me.txtWarning7)
        Me.GroupBox6.Controls.Add(Me.txtWarning22)
        Me.GroupBox6.Controls.Add(Me.txtWarning6)
        Me.GroupBox6.Controls.Add(Me.txtWarning21)
        Me.GroupBox6.Controls.Add(Me.txtWarning5)
        Me.GroupBox6.Controls.Add(Me.txtWarning20)
        Me.GroupBox6.Controls.Add(Me.txtWarning4)
        Me.GroupBox6.Controls.Add(Me.txtWarning19)
        Me.GroupBox6.Controls.Add(Me.txtWarning3)
        Me.GroupBox6.Controls.Add(Me.txtWarning18)
        Me.GroupBox6.Controls.Add(Me.txtWarning2)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.Label66)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.Controls.Add(Me.Label72)
        Me.GroupBox6.Controls.Add(Me.Label73)
        Me.GroupBox6.Controls.Add(Me.Label74)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Controls.Add(Me.Label76)
        Me.GroupBox6.Controls.Add(Me.Label77)
        Me.GroupBox6.Controls.Add(Me.Label78)
        Me.GroupBox6.Controls.Add(Me.Label79)
        Me.GroupBox6.Controls.Add(Me.Label80)
        Me.GroupBox6.Controls.Add(Me.Label81)
        Me.GroupBox6.Controls.Add(Me.txtWarning17)
        Me.GroupBox6.Controls.Add(Me.txtWarning1)
        Me.GroupBox6.Controls.Add(Me.Label82)
        Me.GroupBox6.Controls.Add(Me.Label83)
        Me.GroupBox6.Controls.Add(Me.cmbWarningQty)
        Me.GroupBox6.Controls.Add(Me.Label84)
        Me.GroupBox6.Location = New System.Drawing.Point(408, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(416, 407)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Warning Settings"
        '
        'txtWarning32
        '
        Me.txtWarning32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning32.Location = New System.Drawing.Point(281, 385)
        Me.txtWarning32.Name = "txtWarning32"
        Me.txtWarning32.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning32.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning32, "Warning Name")
        '
        'txtWarning16
        '
        Me.txtWarning16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning16.Location = New System.Drawing.Point(70, 383)
        Me.txtWarning16.Name = "txtWarning16"
        Me.txtWarning16.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning16.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning16, "Warning Name")
        '
        'txtWarning31
        '
        Me.txtWarning31.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning31.Location = New System.Drawing.Point(281, 362)
        Me.txtWarning31.Name = "txtWarning31"
        Me.txtWarning31.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning31.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning31, "Warning Name")
        '
        'txtWarning15
        '
        Me.txtWarning15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning15.Location = New System.Drawing.Point(70, 360)
        Me.txtWarning15.Name = "txtWarning15"
        Me.txtWarning15.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning15.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning15, "Warning Name")
        '
        'txtWarning30
        '
        Me.txtWarning30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning30.Location = New System.Drawing.Point(281, 339)
        Me.txtWarning30.Name = "txtWarning30"
        Me.txtWarning30.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning30.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning30, "Warning Name")
        '
        'txtWarning14
        '
        Me.txtWarning14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning14.Location = New System.Drawing.Point(70, 337)
        Me.txtWarning14.Name = "txtWarning14"
        Me.txtWarning14.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning14.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning14, "Warning Name")
        '
        'txtWarning29
        '
        Me.txtWarning29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning29.Location = New System.Drawing.Point(281, 316)
        Me.txtWarning29.Name = "txtWarning29"
        Me.txtWarning29.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning29.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning29, "Warning Name")
        '
        'txtWarning13
        '
        Me.txtWarning13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning13.Location = New System.Drawing.Point(70, 314)
        Me.txtWarning13.Name = "txtWarning13"
        Me.txtWarning13.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning13.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning13, "Warning Name")
        '
        'txtWarning28
        '
        Me.txtWarning28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning28.Location = New System.Drawing.Point(281, 293)
        Me.txtWarning28.Name = "txtWarning28"
        Me.txtWarning28.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning28.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning28, "Warning Name")
        '
        'txtWarning12
        '
        Me.txtWarning12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning12.Location = New System.Drawing.Point(70, 291)
        Me.txtWarning12.Name = "txtWarning12"
        Me.txtWarning12.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning12.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning12, "Warning Name")
        '
        'txtWarning27
        '
        Me.txtWarning27.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning27.Location = New System.Drawing.Point(281, 270)
        Me.txtWarning27.Name = "txtWarning27"
        Me.txtWarning27.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning27.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning27, "Warning Name")
        '
        'txtWarning11
        '
        Me.txtWarning11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning11.Location = New System.Drawing.Point(70, 268)
        Me.txtWarning11.Name = "txtWarning11"
        Me.txtWarning11.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning11.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning11, "Warning Name")
        '
        'txtWarning26
        '
        Me.txtWarning26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning26.Location = New System.Drawing.Point(281, 247)
        Me.txtWarning26.Name = "txtWarning26"
        Me.txtWarning26.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning26.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning26, "Warning Name")
        '
        'txtWarning10
        '
        Me.txtWarning10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning10.Location = New System.Drawing.Point(70, 245)
        Me.txtWarning10.Name = "txtWarning10"
        Me.txtWarning10.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning10.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning10, "Warning Name")
        '
        'txtWarning25
        '
        Me.txtWarning25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning25.Location = New System.Drawing.Point(281, 224)
        Me.txtWarning25.Name = "txtWarning25"
        Me.txtWarning25.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning25.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning25, "Warning Name")
        '
        'txtW_DTC32
        '
        Me.txtW_DTC32.Location = New System.Drawing.Point(331, 385)
        Me.txtW_DTC32.Name = "txtW_DTC32"
        Me.txtW_DTC32.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC32.TabIndex = 4
        Me.txtW_DTC32.Text = "abhdD"
        Me.ToolTip1.SetToolTip(Me.txtW_DTC32, "DTC (Hex)for J1939")
        '
        'txtW_DTC31
        '
        Me.txtW_DTC31.Location = New System.Drawing.Point(331, 362)
        Me.txtW_DTC31.Name = "txtW_DTC31"
        Me.txtW_DTC31.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC31.TabIndex = 4
        Me.txtW_DTC31.Text = "AD"
        Me.ToolTip1.SetToolTip(Me.txtW_DTC31, "DTC (Hex)for J1939")
        '
        'txtW_DTC30
        '
        Me.txtW_DTC30.Location = New System.Drawing.Point(331, 339)
        Me.txtW_DTC30.Name = "txtW_DTC30"
        Me.txtW_DTC30.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC30.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC30, "DTC (Hex)for J1939")
        '
        'txtW_DTC29
        '
        Me.txtW_DTC29.Location = New System.Drawing.Point(331, 316)
        Me.txtW_DTC29.Name = "txtW_DTC29"
        Me.txtW_DTC29.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC29.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC29, "DTC (Hex)for J1939")
        '
        'txtW_DTC28
        '
        Me.txtW_DTC28.Location = New System.Drawing.Point(331, 293)
        Me.txtW_DTC28.Name = "txtW_DTC28"
        Me.txtW_DTC28.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC28.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC28, "DTC (Hex)for J1939")
        '
        'txtW_DTC27
        '
        Me.txtW_DTC27.Location = New System.Drawing.Point(331, 270)
        Me.txtW_DTC27.Name = "txtW_DTC27"
        Me.txtW_DTC27.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC27.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC27, "DTC (Hex)for J1939")
        '
        'txtW_DTC26
        '
        Me.txtW_DTC26.Location = New System.Drawing.Point(331, 247)
        Me.txtW_DTC26.Name = "txtW_DTC26"
        Me.txtW_DTC26.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC26.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC26, "DTC (Hex)for J1939")
        '
        'txtW_DTC25
        '
        Me.txtW_DTC25.Location = New System.Drawing.Point(331, 224)
        Me.txtW_DTC25.Name = "txtW_DTC25"
        Me.txtW_DTC25.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC25.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC25, "DTC (Hex)for J1939")
        '
        'txtW_DTC24
        '
        Me.txtW_DTC24.Location = New System.Drawing.Point(331, 201)
        Me.txtW_DTC24.Name = "txtW_DTC24"
        Me.txtW_DTC24.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC24.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC24, "DTC (Hex)for J1939")
        '
        'txtW_DTC23
        '
        Me.txtW_DTC23.Location = New System.Drawing.Point(331, 178)
        Me.txtW_DTC23.Name = "txtW_DTC23"
        Me.txtW_DTC23.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC23.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC23, "DTC (Hex)for J1939")
        '
        'txtW_DTC22
        '
        Me.txtW_DTC22.Location = New System.Drawing.Point(331, 155)
        Me.txtW_DTC22.Name = "txtW_DTC22"
        Me.txtW_DTC22.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC22.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC22, "DTC (Hex)for J1939")
        '
        'txtW_DTC21
        '
        Me.txtW_DTC21.Location = New System.Drawing.Point(331, 132)
        Me.txtW_DTC21.Name = "txtW_DTC21"
        Me.txtW_DTC21.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC21.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC21, "DTC (Hex)for J1939")
        '
        'txtW_DTC20
        '
        Me.txtW_DTC20.Location = New System.Drawing.Point(331, 109)
        Me.txtW_DTC20.Name = "txtW_DTC20"
        Me.txtW_DTC20.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC20.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC20, "DTC (Hex)for J1939")
        '
        'txtW_DTC19
        '
        Me.txtW_DTC19.Location = New System.Drawing.Point(331, 86)
        Me.txtW_DTC19.Name = "txtW_DTC19"
        Me.txtW_DTC19.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC19.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC19, "DTC (Hex)for J1939")
        '
        'txtW_DTC18
        '
        Me.txtW_DTC18.Location = New System.Drawing.Point(331, 63)
        Me.txtW_DTC18.Name = "txtW_DTC18"
        Me.txtW_DTC18.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC18.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC18, "DTC (Hex)for J1939")
        '
        'lblWarning32ErrorRegister
        '
        Me.lblWarning32ErrorRegister.AutoSize = True
        Me.lblWarning32ErrorRegister.Location = New System.Drawing.Point(396, 388)
        Me.lblWarning32ErrorRegister.Name = "lblWarning32ErrorRegister"
        Me.lblWarning32ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning32ErrorRegister.TabIndex = 6
        Me.lblWarning32ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning32ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning31ErrorRegister
        '
        Me.lblWarning31ErrorRegister.AutoSize = True
        Me.lblWarning31ErrorRegister.Location = New System.Drawing.Point(396, 365)
        Me.lblWarning31ErrorRegister.Name = "lblWarning31ErrorRegister"
        Me.lblWarning31ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning31ErrorRegister.TabIndex = 6
        Me.lblWarning31ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning31ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning30ErrorRegister
        '
        Me.lblWarning30ErrorRegister.AutoSize = True
        Me.lblWarning30ErrorRegister.Location = New System.Drawing.Point(396, 340)
        Me.lblWarning30ErrorRegister.Name = "lblWarning30ErrorRegister"
        Me.lblWarning30ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning30ErrorRegister.TabIndex = 6
        Me.lblWarning30ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning30ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning29ErrorRegister
        '
        Me.lblWarning29ErrorRegister.AutoSize = True
        Me.lblWarning29ErrorRegister.Location = New System.Drawing.Point(396, 319)
        Me.lblWarning29ErrorRegister.Name = "lblWarning29ErrorRegister"
        Me.lblWarning29ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning29ErrorRegister.TabIndex = 6
        Me.lblWarning29ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning29ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning28ErrorRegister
        '
        Me.lblWarning28ErrorRegister.AutoSize = True
        Me.lblWarning28ErrorRegister.Location = New System.Drawing.Point(396, 297)
        Me.lblWarning28ErrorRegister.Name = "lblWarning28ErrorRegister"
        Me.lblWarning28ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning28ErrorRegister.TabIndex = 6
        Me.lblWarning28ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning28ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning27ErrorRegister
        '
        Me.lblWarning27ErrorRegister.AutoSize = True
        Me.lblWarning27ErrorRegister.Location = New System.Drawing.Point(396, 273)
        Me.lblWarning27ErrorRegister.Name = "lblWarning27ErrorRegister"
        Me.lblWarning27ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning27ErrorRegister.TabIndex = 6
        Me.lblWarning27ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning27ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning26ErrorRegister
        '
        Me.lblWarning26ErrorRegister.AutoSize = True
        Me.lblWarning26ErrorRegister.Location = New System.Drawing.Point(396, 250)
        Me.lblWarning26ErrorRegister.Name = "lblWarning26ErrorRegister"
        Me.lblWarning26ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning26ErrorRegister.TabIndex = 6
        Me.lblWarning26ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning26ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning25ErrorRegister
        '
        Me.lblWarning25ErrorRegister.AutoSize = True
        Me.lblWarning25ErrorRegister.Location = New System.Drawing.Point(396, 227)
        Me.lblWarning25ErrorRegister.Name = "lblWarning25ErrorRegister"
        Me.lblWarning25ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning25ErrorRegister.TabIndex = 6
        Me.lblWarning25ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning25ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning24ErrorRegister
        '
        Me.lblWarning24ErrorRegister.AutoSize = True
        Me.lblWarning24ErrorRegister.Location = New System.Drawing.Point(396, 204)
        Me.lblWarning24ErrorRegister.Name = "lblWarning24ErrorRegister"
        Me.lblWarning24ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning24ErrorRegister.TabIndex = 6
        Me.lblWarning24ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning24ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning23ErrorRegister
        '
        Me.lblWarning23ErrorRegister.AutoSize = True
        Me.lblWarning23ErrorRegister.Location = New System.Drawing.Point(396, 179)
        Me.lblWarning23ErrorRegister.Name = "lblWarning23ErrorRegister"
        Me.lblWarning23ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning23ErrorRegister.TabIndex = 6
        Me.lblWarning23ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning23ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning22ErrorRegister
        '
        Me.lblWarning22ErrorRegister.AutoSize = True
        Me.lblWarning22ErrorRegister.Location = New System.Drawing.Point(396, 158)
        Me.lblWarning22ErrorRegister.Name = "lblWarning22ErrorRegister"
        Me.lblWarning22ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning22ErrorRegister.TabIndex = 6
        Me.lblWarning22ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning22ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning21ErrorRegister
        '
        Me.lblWarning21ErrorRegister.AutoSize = True
        Me.lblWarning21ErrorRegister.Location = New System.Drawing.Point(396, 135)
        Me.lblWarning21ErrorRegister.Name = "lblWarning21ErrorRegister"
        Me.lblWarning21ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning21ErrorRegister.TabIndex = 6
        Me.lblWarning21ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning21ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning20ErrorRegister
        '
        Me.lblWarning20ErrorRegister.AutoSize = True
        Me.lblWarning20ErrorRegister.Location = New System.Drawing.Point(396, 113)
        Me.lblWarning20ErrorRegister.Name = "lblWarning20ErrorRegister"
        Me.lblWarning20ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning20ErrorRegister.TabIndex = 6
        Me.lblWarning20ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning20ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning19ErrorRegister
        '
        Me.lblWarning19ErrorRegister.AutoSize = True
        Me.lblWarning19ErrorRegister.Location = New System.Drawing.Point(396, 87)
        Me.lblWarning19ErrorRegister.Name = "lblWarning19ErrorRegister"
        Me.lblWarning19ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning19ErrorRegister.TabIndex = 6
        Me.lblWarning19ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning19ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning18ErrorRegister
        '
        Me.lblWarning18ErrorRegister.AutoSize = True
        Me.lblWarning18ErrorRegister.Location = New System.Drawing.Point(396, 66)
        Me.lblWarning18ErrorRegister.Name = "lblWarning18ErrorRegister"
        Me.lblWarning18ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning18ErrorRegister.TabIndex = 6
        Me.lblWarning18ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning18ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning17ErrorRegister
        '
        Me.lblWarning17ErrorRegister.AutoSize = True
        Me.lblWarning17ErrorRegister.Location = New System.Drawing.Point(397, 41)
        Me.lblWarning17ErrorRegister.Name = "lblWarning17ErrorRegister"
        Me.lblWarning17ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning17ErrorRegister.TabIndex = 6
        Me.lblWarning17ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning17ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning16ErrorRegister
        '
        Me.lblWarning16ErrorRegister.AutoSize = True
        Me.lblWarning16ErrorRegister.Location = New System.Drawing.Point(192, 388)
        Me.lblWarning16ErrorRegister.Name = "lblWarning16ErrorRegister"
        Me.lblWarning16ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning16ErrorRegister.TabIndex = 6
        Me.lblWarning16ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning16ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning15ErrorRegister
        '
        Me.lblWarning15ErrorRegister.AutoSize = True
        Me.lblWarning15ErrorRegister.Location = New System.Drawing.Point(192, 366)
        Me.lblWarning15ErrorRegister.Name = "lblWarning15ErrorRegister"
        Me.lblWarning15ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning15ErrorRegister.TabIndex = 6
        Me.lblWarning15ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning15ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning14ErrorRegister
        '
        Me.lblWarning14ErrorRegister.AutoSize = True
        Me.lblWarning14ErrorRegister.Location = New System.Drawing.Point(192, 340)
        Me.lblWarning14ErrorRegister.Name = "lblWarning14ErrorRegister"
        Me.lblWarning14ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning14ErrorRegister.TabIndex = 6
        Me.lblWarning14ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning14ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning13ErrorRegister
        '
        Me.lblWarning13ErrorRegister.AutoSize = True
        Me.lblWarning13ErrorRegister.Location = New System.Drawing.Point(192, 319)
        Me.lblWarning13ErrorRegister.Name = "lblWarning13ErrorRegister"
        Me.lblWarning13ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning13ErrorRegister.TabIndex = 6
        Me.lblWarning13ErrorRegister.Text = "DD"
    End Sub

End Class
