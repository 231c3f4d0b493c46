Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'cmbRxWatchdogMode1
        '
        Me.cmbRxWatchdogMode1.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2"})
        Me.cmbRxWatchdogMode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogMode1.Enabled = False
        Me.cmbRxWatchdogMode1.FormattingEnabled = True
        Me.cmbRxWatchdogMode1.Items.AddRange(New Object() {"Mode0", "Mode1", "Mode2"})
        Me.cmbRxWatchdogMode1.Location = New System.Drawing.Point(192, 59)
        Me.cmbRxWatchdogMode1.Name = "cmbRxWatchdogMode1"
        Me.cmbRxWatchdogMode1.Size = New System.Drawing.Size(61, 21)
        Me.cmbRxWatchdogMode1.TabIndex = 11
        '
        'txtRxWatchdogPeriods1
        '
        Me.txtRxWatchdogPeriods1.Enabled = False
        Me.txtRxWatchdogPeriods1.Location = New System.Drawing.Point(101, 132)
        Me.txtRxWatchdogPeriods1.Name = "txtRxWatchdogPeriods1"
        Me.txtRxWatchdogPeriods1.Size = New System.Drawing.Size(43, 20)
        Me.txtRxWatchdogPeriods1.TabIndex = 13
        Me.txtRxWatchdogPeriods1.Text = "2000"
        Me.txtRxWatchdogPeriods1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label475
        '
        Me.Label475.AutoSize = True
        Me.Label475.Location = New System.Drawing.Point(14, 135)
        Me.Label475.Name = "Label475"
        Me.Label475.Size = New System.Drawing.Size(80, 13)
        Me.Label475.TabIndex = 12
        Me.Label475.Text = "Rx WD Periods"
        '
        'Label449
        '
        Me.Label449.AutoSize = True
        Me.Label449.Location = New System.Drawing.Point(6, 10)
        Me.Label449.Name = "Label449"
        Me.Label449.Size = New System.Drawing.Size(143, 13)
        Me.Label449.TabIndex = 8
        Me.Label449.Text = "Simulated Device 1 Settings:"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 6
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label92, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID1_1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label93, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID2_1, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label94, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label95, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label96, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label97, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label103, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.Label104, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.Label105, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.Label106, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.Label107, 0, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.Label108, 0, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.Label109, 0, 12)
        Me.TableLayoutPanel4.Controls.Add(Me.Label110, 0, 13)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID3_1, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID4_1, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID5_1, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID6_1, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID7_1, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID8_1, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID9_1, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID10_1, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID11_1, 1, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID12_1, 1, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID13_1, 1, 12)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID14_1, 1, 13)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID15_1, 1, 14)
        Me.TableLayoutPanel4.Controls.Add(Me.Label112, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label113, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label114, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label115, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label116, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label125, 3, 13)
        Me.TableLayoutPanel4.Controls.Add(Me.Label126, 3, 14)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID16_1, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label118, 3, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label119, 3, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.Label120, 3, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.Label121, 3, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.Label122, 3, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.Label123, 3, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.Label124, 3, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.Label117, 3, 12)
        Me.TableLayoutPanel4.Controls.Add(Me.Label111, 0, 14)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID17_1, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID18_1, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID19_1, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID20_1, 4, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID21_1, 4, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID22_1, 4, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID23_1, 4, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID24_1, 4, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID25_1, 4, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID26_1, 4, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID27_1, 4, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID28_1, 4, 12)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID29_1, 4, 13)
        Me.TableLayoutPanel4.Controls.Add(Me.txtReceiveCANID30_1, 4, 14)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID1_1, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID2_1, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID3_1, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID4_1, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID5_1, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID6_1, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID7_1, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID8_1, 2, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID9_1, 2, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID10_1, 2, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID11_1, 2, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID12_1, 2, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID13_1, 2, 12)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID14_1, 2, 13)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID15_1, 2, 14)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID16_1, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID17_1, 5, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID18_1, 5, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID19_1, 5, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID20_1, 5, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID21_1, 5, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID22_1, 5, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID23_1, 5, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID24_1, 5, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID25_1, 5, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID26_1, 5, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID27_1, 5, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID28_1, 5, 12)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID29_1, 5, 13)
        Me.TableLayoutPanel4.Controls.Add(Me.chkD1ASMessageID30_1, 5, 14)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(41, 57)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 15
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666666!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(502, 350)
        Me.TableLayoutPanel4.TabIndex = 7
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label92.Location = New System.Drawing.Point(4, 1)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(73, 22)
        Me.Label92.TabIndex = 0
        Me.Label92.Text = "Rx CAN ID 1:"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID1_1
        '
        Me.txtReceiveCANID1_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID1_1.Location = New System.Drawing.Point(84, 4)
        Me.txtReceiveCANID1_1.Name = "txtReceiveCANID1_1"
        Me.txtReceiveCANID1_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID1_1.TabIndex = 1
        Me.txtReceiveCANID1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID1_1, "Hex value for CAN ID")
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label93.Location = New System.Drawing.Point(4, 24)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(73, 22)
        Me.Label93.TabIndex = 0
        Me.Label93.Text = "Rx CAN ID 2:"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID2_1
        '
        Me.txtReceiveCANID2_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID2_1.Location = New System.Drawing.Point(84, 27)
        Me.txtReceiveCANID2_1.Name = "txtReceiveCANID2_1"
        Me.txtReceiveCANID2_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID2_1.TabIndex = 1
        Me.txtReceiveCANID2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID2_1, "Hex value for CAN ID")
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label94.Location = New System.Drawing.Point(4, 47)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(73, 22)
        Me.Label94.TabIndex = 0
        Me.Label94.Text = "Rx CAN ID 3:"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label95.Location = New System.Drawing.Point(4, 70)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(73, 22)
        Me.Label95.TabIndex = 0
        Me.Label95.Text = "Rx CAN ID 4:"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label96.Location = New System.Drawing.Point(4, 93)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(73, 22)
        Me.Label96.TabIndex = 0
        Me.Label96.Text = "Rx CAN ID 5:"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label97.Location = New System.Drawing.Point(4, 116)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(73, 22)
        Me.Label97.TabIndex = 0
        Me.Label97.Text = "Rx CAN ID 6:"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label103.Location = New System.Drawing.Point(4, 139)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(73, 22)
        Me.Label103.TabIndex = 0
        Me.Label103.Text = "Rx CAN ID 7:"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label104.Location = New System.Drawing.Point(4, 162)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(73, 22)
        Me.Label104.TabIndex = 0
        Me.Label104.Text = "Rx CAN ID 8:"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label105.Location = New System.Drawing.Point(4, 185)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(73, 22)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "Rx CAN ID 9:"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label106.Location = New System.Drawing.Point(4, 208)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(73, 22)
        Me.Label106.TabIndex = 0
        Me.Label106.Text = "Rx CAN ID 10:"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label107.Location = New System.Drawing.Point(4, 231)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(73, 22)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "Rx CAN ID 11:"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label108.Location = New System.Drawing.Point(4, 254)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(73, 22)
        Me.Label108.TabIndex = 0
        Me.Label108.Text = "Rx CAN ID 12:"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label109.Location = New System.Drawing.Point(4, 277)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(73, 22)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = "Rx CAN ID 13:"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label110.Location = New System.Drawing.Point(4, 300)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(73, 22)
        Me.Label110.TabIndex = 0
        Me.Label110.Text = "Rx CAN ID 14:"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID3_1
        '
        Me.txtReceiveCANID3_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID3_1.Location = New System.Drawing.Point(84, 50)
        Me.txtReceiveCANID3_1.Name = "txtReceiveCANID3_1"
        Me.txtReceiveCANID3_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID3_1.TabIndex = 1
        Me.txtReceiveCANID3_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID3_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID4_1
        '
        Me.txtReceiveCANID4_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID4_1.Location = New System.Drawing.Point(84, 73)
        Me.txtReceiveCANID4_1.Name = "txtReceiveCANID4_1"
        Me.txtReceiveCANID4_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID4_1.TabIndex = 1
        Me.txtReceiveCANID4_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID4_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID5_1
        '
        Me.txtReceiveCANID5_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID5_1.Location = New System.Drawing.Point(84, 96)
        Me.txtReceiveCANID5_1.Name = "txtReceiveCANID5_1"
        Me.txtReceiveCANID5_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID5_1.TabIndex = 1
        Me.txtReceiveCANID5_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID5_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID6_1
        '
        Me.txtReceiveCANID6_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID6_1.Location = New System.Drawing.Point(84, 119)
        Me.txtReceiveCANID6_1.Name = "txtReceiveCANID6_1"
        Me.txtReceiveCANID6_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID6_1.TabIndex = 1
        Me.txtReceiveCANID6_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID6_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID7_1
        '
        Me.txtReceiveCANID7_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID7_1.Location = New System.Drawing.Point(84, 142)
        Me.txtReceiveCANID7_1.Name = "txtReceiveCANID7_1"
        Me.txtReceiveCANID7_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID7_1.TabIndex = 1
        Me.txtReceiveCANID7_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID7_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID8_1
        '
        Me.txtReceiveCANID8_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID8_1.Location = New System.Drawing.Point(84, 165)
        Me.txtReceiveCANID8_1.Name = "txtReceiveCANID8_1"
        Me.txtReceiveCANID8_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID8_1.TabIndex = 1
        Me.txtReceiveCANID8_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID8_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID9_1
        '
        Me.txtReceiveCANID9_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID9_1.Location = New System.Drawing.Point(84, 188)
        Me.txtReceiveCANID9_1.Name = "txtReceiveCANID9_1"
        Me.txtReceiveCANID9_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID9_1.TabIndex = 1
        Me.txtReceiveCANID9_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID9_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID10_1
        '
        Me.txtReceiveCANID10_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID10_1.Location = New System.Drawing.Point(84, 211)
        Me.txtReceiveCANID10_1.Name = "txtReceiveCANID10_1"
        Me.txtReceiveCANID10_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID10_1.TabIndex = 1
        Me.txtReceiveCANID10_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID10_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID11_1
        '
        Me.txtReceiveCANID11_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID11_1.Location = New System.Drawing.Point(84, 234)
        Me.txtReceiveCANID11_1.Name = "txtReceiveCANID11_1"
        Me.txtReceiveCANID11_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID11_1.TabIndex = 1
        Me.txtReceiveCANID11_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID11_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID12_1
        '
        Me.txtReceiveCANID12_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID12_1.Location = New System.Drawing.Point(84, 257)
        Me.txtReceiveCANID12_1.Name = "txtReceiveCANID12_1"
        Me.txtReceiveCANID12_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID12_1.TabIndex = 1
        Me.txtReceiveCANID12_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID12_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID13_1
        '
        Me.txtReceiveCANID13_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID13_1.Location = New System.Drawing.Point(84, 280)
        Me.txtReceiveCANID13_1.Name = "txtReceiveCANID13_1"
        Me.txtReceiveCANID13_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID13_1.TabIndex = 1
        Me.txtReceiveCANID13_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID13_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID14_1
        '
        Me.txtReceiveCANID14_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID14_1.Location = New System.Drawing.Point(84, 303)
        Me.txtReceiveCANID14_1.Name = "txtReceiveCANID14_1"
        Me.txtReceiveCANID14_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID14_1.TabIndex = 1
        Me.txtReceiveCANID14_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID14_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID15_1
        '
        Me.txtReceiveCANID15_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID15_1.Location = New System.Drawing.Point(84, 326)
        Me.txtReceiveCANID15_1.Name = "txtReceiveCANID15_1"
        Me.txtReceiveCANID15_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID15_1.TabIndex = 1
        Me.txtReceiveCANID15_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID15_1, "Hex value for CAN ID")
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label112.Location = New System.Drawing.Point(217, 1)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(73, 22)
        Me.Label112.TabIndex = 0
        Me.Label112.Text = "Rx CAN ID 16:"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label113.Location = New System.Drawing.Point(217, 24)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(73, 22)
        Me.Label113.TabIndex = 0
        Me.Label113.Text = "Rx CAN ID 17:"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label114.Location = New System.Drawing.Point(217, 47)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(73, 22)
        Me.Label114.TabIndex = 0
        Me.Label114.Text = "Rx CAN ID 18:"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label115.Location = New System.Drawing.Point(217, 70)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(73, 22)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "Rx CAN ID 19:"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label116.Location = New System.Drawing.Point(217, 93)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(73, 22)
        Me.Label116.TabIndex = 0
        Me.Label116.Text = "Rx CAN ID 20:"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label125.Location = New System.Drawing.Point(217, 300)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(73, 22)
        Me.Label125.TabIndex = 0
        Me.Label125.Text = "Rx CAN ID 29:"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label126.Location = New System.Drawing.Point(217, 323)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(73, 26)
        Me.Label126.TabIndex = 0
        Me.Label126.Text = "Rx CAN ID 30:"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID16_1
        '
        Me.txtReceiveCANID16_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID16_1.Location = New System.Drawing.Point(297, 4)
        Me.txtReceiveCANID16_1.Name = "txtReceiveCANID16_1"
        Me.txtReceiveCANID16_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID16_1.TabIndex = 1
        Me.txtReceiveCANID16_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID16_1, "Hex value for CAN ID")
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label118.Location = New System.Drawing.Point(217, 116)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(73, 22)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "Rx CAN ID 21:"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label119.Location = New System.Drawing.Point(217, 139)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(73, 22)
        Me.Label119.TabIndex = 0
        Me.Label119.Text = "Rx CAN ID 22:"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label120.Location = New System.Drawing.Point(217, 162)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(73, 22)
        Me.Label120.TabIndex = 0
        Me.Label120.Text = "Rx CAN ID 23:"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label121.Location = New System.Drawing.Point(217, 185)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(73, 22)
        Me.Label121.TabIndex = 0
        Me.Label121.Text = "Rx CAN ID 24:"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label122.Location = New System.Drawing.Point(217, 208)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(73, 22)
        Me.Label122.TabIndex = 0
        Me.Label122.Text = "Rx CAN ID 25:"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label123.Location = New System.Drawing.Point(217, 231)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(73, 22)
        Me.Label123.TabIndex = 0
        Me.Label123.Text = "Rx CAN ID 26:"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label124.Location = New System.Drawing.Point(217, 254)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(73, 22)
        Me.Label124.TabIndex = 0
        Me.Label124.Text = "Rx CAN ID 27:"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label117.Location = New System.Drawing.Point(217, 277)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(73, 22)
        Me.Label117.TabIndex = 0
        Me.Label117.Text = "Rx CAN ID 28:"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label111.Location = New System.Drawing.Point(4, 323)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(73, 26)
        Me.Label111.TabIndex = 0
        Me.Label111.Text = "Rx CAN ID 15:"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID17_1
        '
        Me.txtReceiveCANID17_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID17_1.Location = New System.Drawing.Point(297, 27)
        Me.txtReceiveCANID17_1.Name = "txtReceiveCANID17_1"
        Me.txtReceiveCANID17_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID17_1.TabIndex = 1
        Me.txtReceiveCANID17_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID17_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID18_1
        '
        Me.txtReceiveCANID18_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID18_1.Location = New System.Drawing.Point(297, 50)
        Me.txtReceiveCANID18_1.Name = "txtReceiveCANID18_1"
        Me.txtReceiveCANID18_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID18_1.TabIndex = 1
        Me.txtReceiveCANID18_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID18_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID19_1
        '
        Me.txtReceiveCANID19_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID19_1.Location = New System.Drawing.Point(297, 73)
        Me.txtReceiveCANID19_1.Name = "txtReceiveCANID19_1"
        Me.txtReceiveCANID19_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID19_1.TabIndex = 1
        Me.txtReceiveCANID19_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID19_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID20_1
        '
        Me.txtReceiveCANID20_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID20_1.Location = New System.Drawing.Point(297, 96)
        Me.txtReceiveCANID20_1.Name = "txtReceiveCANID20_1"
        Me.txtReceiveCANID20_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID20_1.TabIndex = 1
        Me.txtReceiveCANID20_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID20_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID21_1
        '
        Me.txtReceiveCANID21_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID21_1.Location = New System.Drawing.Point(297, 119)
        Me.txtReceiveCANID21_1.Name = "txtReceiveCANID21_1"
        Me.txtReceiveCANID21_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID21_1.TabIndex = 1
        Me.txtReceiveCANID21_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID21_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID22_1
        '
        Me.txtReceiveCANID22_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID22_1.Location = New System.Drawing.Point(297, 142)
        Me.txtReceiveCANID22_1.Name = "txtReceiveCANID22_1"
        Me.txtReceiveCANID22_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID22_1.TabIndex = 1
        Me.txtReceiveCANID22_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID22_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID23_1
        '
        Me.txtReceiveCANID23_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID23_1.Location = New System.Drawing.Point(297, 165)
        Me.txtReceiveCANID23_1.Name = "txtReceiveCANID23_1"
        Me.txtReceiveCANID23_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID23_1.TabIndex = 1
        Me.txtReceiveCANID23_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID23_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID24_1
        '
        Me.txtReceiveCANID24_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID24_1.Location = New System.Drawing.Point(297, 188)
        Me.txtReceiveCANID24_1.Name = "txtReceiveCANID24_1"
        Me.txtReceiveCANID24_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID24_1.TabIndex = 1
        Me.txtReceiveCANID24_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID24_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID25_1
        '
        Me.txtReceiveCANID25_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID25_1.Location = New System.Drawing.Point(297, 211)
        Me.txtReceiveCANID25_1.Name = "txtReceiveCANID25_1"
        Me.txtReceiveCANID25_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID25_1.TabIndex = 1
        Me.txtReceiveCANID25_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID25_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID26_1
        '
        Me.txtReceiveCANID26_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID26_1.Location = New System.Drawing.Point(297, 234)
        Me.txtReceiveCANID26_1.Name = "txtReceiveCANID26_1"
        Me.txtReceiveCANID26_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID26_1.TabIndex = 1
        Me.txtReceiveCANID26_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID26_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID27_1
        '
        Me.txtReceiveCANID27_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID27_1.Location = New System.Drawing.Point(297, 257)
        Me.txtReceiveCANID27_1.Name = "txtReceiveCANID27_1"
        Me.txtReceiveCANID27_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID27_1.TabIndex = 1
        Me.txtReceiveCANID27_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID27_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID28_1
        '
        Me.txtReceiveCANID28_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID28_1.Location = New System.Drawing.Point(297, 280)
        Me.txtReceiveCANID28_1.Name = "txtReceiveCANID28_1"
        Me.txtReceiveCANID28_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID28_1.TabIndex = 1
        Me.txtReceiveCANID28_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID28_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID29_1
        '
        Me.txtReceiveCANID29_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID29_1.Location = New System.Drawing.Point(297, 303)
        Me.txtReceiveCANID29_1.Name = "txtReceiveCANID29_1"
        Me.txtReceiveCANID29_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID29_1.TabIndex = 1
        Me.txtReceiveCANID29_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID29_1, "Hex value for CAN ID")
        '
        'txtReceiveCANID30_1
        '
        Me.txtReceiveCANID30_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID30_1.Location = New System.Drawing.Point(297, 326)
        Me.txtReceiveCANID30_1.Name = "txtReceiveCANID30_1"
        Me.txtReceiveCANID30_1.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID30_1.TabIndex = 1
        Me.txtReceiveCANID30_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID30_1, "Hex value for CAN ID")
        '
        'chkD1ASMessageID1_1
        '
        Me.chkD1ASMessageID1_1.AutoSize = True
        Me.chkD1ASMessageID1_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID1_1.Location = New System.Drawing.Point(171, 4)
        Me.chkD1ASMessageID1_1.Name = "chkD1ASMessageID1_1"
        Me.chkD1ASMessageID1_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID1_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID1_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID1_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID2_1
        '
        Me.chkD1ASMessageID2_1.AutoSize = True
        Me.chkD1ASMessageID2_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID2_1.Location = New System.Drawing.Point(171, 27)
        Me.chkD1ASMessageID2_1.Name = "chkD1ASMessageID2_1"
        Me.chkD1ASMessageID2_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID2_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID2_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID2_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID3_1
        '
        Me.chkD1ASMessageID3_1.AutoSize = True
        Me.chkD1ASMessageID3_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID3_1.Location = New System.Drawing.Point(171, 50)
        Me.chkD1ASMessageID3_1.Name = "chkD1ASMessageID3_1"
        Me.chkD1ASMessageID3_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID3_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID3_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID3_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID4_1
        '
        Me.chkD1ASMessageID4_1.AutoSize = True
        Me.chkD1ASMessageID4_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID4_1.Location = New System.Drawing.Point(171, 73)
        Me.chkD1ASMessageID4_1.Name = "chkD1ASMessageID4_1"
        Me.chkD1ASMessageID4_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID4_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID4_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID4_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID5_1
        '
        Me.chkD1ASMessageID5_1.AutoSize = True
        Me.chkD1ASMessageID5_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID5_1.Location = New System.Drawing.Point(171, 96)
        Me.chkD1ASMessageID5_1.Name = "chkD1ASMessageID5_1"
        Me.chkD1ASMessageID5_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID5_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID5_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID5_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID6_1
        '
        Me.chkD1ASMessageID6_1.AutoSize = True
        Me.chkD1ASMessageID6_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID6_1.Location = New System.Drawing.Point(171, 119)
        Me.chkD1ASMessageID6_1.Name = "chkD1ASMessageID6_1"
        Me.chkD1ASMessageID6_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID6_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID6_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID6_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID7_1
        '
        Me.chkD1ASMessageID7_1.AutoSize = True
        Me.chkD1ASMessageID7_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID7_1.Location = New System.Drawing.Point(171, 142)
        Me.chkD1ASMessageID7_1.Name = "chkD1ASMessageID7_1"
        Me.chkD1ASMessageID7_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID7_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID7_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID7_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID8_1
        '
        Me.chkD1ASMessageID8_1.AutoSize = True
        Me.chkD1ASMessageID8_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID8_1.Location = New System.Drawing.Point(171, 165)
        Me.chkD1ASMessageID8_1.Name = "chkD1ASMessageID8_1"
        Me.chkD1ASMessageID8_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID8_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID8_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID8_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID9_1
        '
        Me.chkD1ASMessageID9_1.AutoSize = True
        Me.chkD1ASMessageID9_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID9_1.Location = New System.Drawing.Point(171, 188)
        Me.chkD1ASMessageID9_1.Name = "chkD1ASMessageID9_1"
        Me.chkD1ASMessageID9_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID9_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID9_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID9_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID10_1
        '
        Me.chkD1ASMessageID10_1.AutoSize = True
        Me.chkD1ASMessageID10_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID10_1.Location = New System.Drawing.Point(171, 211)
        Me.chkD1ASMessageID10_1.Name = "chkD1ASMessageID10_1"
        Me.chkD1ASMessageID10_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID10_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID10_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID10_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID11_1
        '
        Me.chkD1ASMessageID11_1.AutoSize = True
        Me.chkD1ASMessageID11_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID11_1.Location = New System.Drawing.Point(171, 234)
        Me.chkD1ASMessageID11_1.Name = "chkD1ASMessageID11_1"
        Me.chkD1ASMessageID11_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID11_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID11_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID11_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID12_1
        '
        Me.chkD1ASMessageID12_1.AutoSize = True
        Me.chkD1ASMessageID12_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID12_1.Location = New System.Drawing.Point(171, 257)
        Me.chkD1ASMessageID12_1.Name = "chkD1ASMessageID12_1"
        Me.chkD1ASMessageID12_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID12_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID12_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID12_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID13_1
        '
        Me.chkD1ASMessageID13_1.AutoSize = True
        Me.chkD1ASMessageID13_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID13_1.Location = New System.Drawing.Point(171, 280)
        Me.chkD1ASMessageID13_1.Name = "chkD1ASMessageID13_1"
        Me.chkD1ASMessageID13_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID13_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID13_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID13_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID14_1
        '
        Me.chkD1ASMessageID14_1.AutoSize = True
        Me.chkD1ASMessageID14_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID14_1.Location = New System.Drawing.Point(171, 303)
        Me.chkD1ASMessageID14_1.Name = "chkD1ASMessageID14_1"
        Me.chkD1ASMessageID14_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID14_1.TabIndex = 2
    End Sub
End Class
