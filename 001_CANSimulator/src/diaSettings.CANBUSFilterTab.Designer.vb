Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.rdoTxWatchdogSyncEnable.TabStop = True
        Me.rdoTxWatchdogSyncEnable.Text = "Tx Watchdog"
        Me.rdoTxWatchdogSyncEnable.UseVisualStyleBackColor = True
        '
        'rdoRxWatchdogSyncEnable
        '
        Me.rdoRxWatchdogSyncEnable.AutoCheck = False
        Me.rdoRxWatchdogSyncEnable.AutoSize = True
        Me.rdoRxWatchdogSyncEnable.Location = New System.Drawing.Point(11, 14)
        Me.rdoRxWatchdogSyncEnable.Name = "rdoRxWatchdogSyncEnable"
        Me.rdoRxWatchdogSyncEnable.Size = New System.Drawing.Size(91, 17)
        Me.rdoRxWatchdogSyncEnable.TabIndex = 0
        Me.rdoRxWatchdogSyncEnable.TabStop = True
        Me.rdoRxWatchdogSyncEnable.Text = "Rx Watchdog"
        Me.ToolTip1.SetToolTip(Me.rdoRxWatchdogSyncEnable, "Use RxWatchdog as Sync")
        Me.rdoRxWatchdogSyncEnable.UseVisualStyleBackColor = True
        '
        'cmbFilterQTY
        '
        Me.cmbFilterQTY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterQTY.FormattingEnabled = True
        Me.cmbFilterQTY.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbFilterQTY.Location = New System.Drawing.Point(760, 27)
        Me.cmbFilterQTY.Name = "cmbFilterQTY"
        Me.cmbFilterQTY.Size = New System.Drawing.Size(56, 21)
        Me.cmbFilterQTY.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(757, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Filter Qty:"
        '
        'Label527
        '
        Me.Label527.AutoSize = True
        Me.Label527.Location = New System.Drawing.Point(530, 37)
        Me.Label527.Name = "Label527"
        Me.Label527.Size = New System.Drawing.Size(188, 13)
        Me.Label527.TabIndex = 3
        Me.Label527.Text = "Filter bit value ""X"" means ""Don't care"""
        '
        'btnAllbitsSetToX
        '
        Me.btnAllbitsSetToX.Location = New System.Drawing.Point(646, 10)
        Me.btnAllbitsSetToX.Name = "btnAllbitsSetToX"
        Me.btnAllbitsSetToX.Size = New System.Drawing.Size(92, 21)
        Me.btnAllbitsSetToX.TabIndex = 2
        Me.btnAllbitsSetToX.Text = "All bits set to X"
        Me.btnAllbitsSetToX.UseVisualStyleBackColor = True
        '
        'btnAllbitsSetTo0
        '
        Me.btnAllbitsSetTo0.Location = New System.Drawing.Point(552, 10)
        Me.btnAllbitsSetTo0.Name = "btnAllbitsSetTo0"
        Me.btnAllbitsSetTo0.Size = New System.Drawing.Size(92, 21)
        Me.btnAllbitsSetTo0.TabIndex = 2
        Me.btnAllbitsSetTo0.Text = "All bits set to 0"
        Me.btnAllbitsSetTo0.UseVisualStyleBackColor = True
        '
        'btnAllbitsSetTo1
        '
        Me.btnAllbitsSetTo1.Location = New System.Drawing.Point(459, 10)
        Me.btnAllbitsSetTo1.Name = "btnAllbitsSetTo1"
        Me.btnAllbitsSetTo1.Size = New System.Drawing.Size(92, 21)
        Me.btnAllbitsSetTo1.TabIndex = 2
        Me.btnAllbitsSetTo1.Text = "All bits set to 1"
        Me.btnAllbitsSetTo1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutCANFilter)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(796, 359)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "CAN BUS Filter"
        '
        'TableLayoutCANFilter
        '
        Me.TableLayoutCANFilter.ColumnCount = 30
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.571429!))
        Me.TableLayoutCANFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutCANFilter.Controls.Add(Me.Label88, 0, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label5, 29, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label6, 28, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label7, 1, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label9, 2, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label12, 0, 1)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label85, 0, 2)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label86, 0, 16)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label87, 0, 15)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label89, 0, 3)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label90, 0, 4)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label493, 0, 5)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label494, 0, 6)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label495, 0, 7)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label496, 0, 8)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label497, 0, 9)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label498, 0, 10)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label499, 0, 11)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label500, 0, 12)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label501, 0, 13)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label502, 0, 14)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label503, 4, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label504, 5, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label505, 6, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label506, 7, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label507, 8, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label508, 9, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label509, 27, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label510, 26, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label511, 25, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label512, 24, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label513, 23, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label514, 22, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label515, 21, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label516, 20, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label517, 19, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label518, 18, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label519, 17, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label520, 16, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label521, 15, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label522, 14, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label523, 13, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label524, 12, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label525, 11, 0)
        Me.TableLayoutCANFilter.Controls.Add(Me.Label526, 10, 0)
        Me.TableLayoutCANFilter.Location = New System.Drawing.Point(6, 22)
        Me.TableLayoutCANFilter.Name = "TableLayoutCANFilter"
        Me.TableLayoutCANFilter.RowCount = 17
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCANFilter.Size = New System.Drawing.Size(777, 343)
        Me.TableLayoutCANFilter.TabIndex = 0
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(3, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(18, 13)
        Me.Label88.TabIndex = 1
        Me.Label88.Text = "bit"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(761, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(735, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "28"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(59, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "27"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(85, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "26"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "F0"
        Me.ToolTip1.SetToolTip(Me.Label12, "Filter0 Settings")
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(3, 40)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(19, 13)
        Me.Label85.TabIndex = 8
        Me.Label85.Text = "F1"
        Me.ToolTip1.SetToolTip(Me.Label85, "Filter1 Settings")
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(3, 320)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(19, 13)
        Me.Label86.TabIndex = 8
        Me.Label86.Text = "15"
        Me.ToolTip1.SetToolTip(Me.Label86, "Filter15 Settings")
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(3, 300)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(19, 13)
        Me.Label87.TabIndex = 8
        Me.Label87.Text = "14"
        Me.ToolTip1.SetToolTip(Me.Label87, "Filter14 Settings")
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(3, 60)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(19, 13)
        Me.Label89.TabIndex = 8
        Me.Label89.Text = "F2"
        Me.ToolTip1.SetToolTip(Me.Label89, "Filter2 Settings")
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(3, 80)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(19, 13)
        Me.Label90.TabIndex = 8
        Me.Label90.Text = "F3"
        Me.ToolTip1.SetToolTip(Me.Label90, "Filter3 Settings")
        '
        'Label493
        '
        Me.Label493.AutoSize = True
        Me.Label493.Location = New System.Drawing.Point(3, 100)
        Me.Label493.Name = "Label493"
        Me.Label493.Size = New System.Drawing.Size(19, 13)
        Me.Label493.TabIndex = 8
        Me.Label493.Text = "F4"
        Me.ToolTip1.SetToolTip(Me.Label493, "Filter4 Settings")
        '
        'Label494
        '
        Me.Label494.AutoSize = True
        Me.Label494.Location = New System.Drawing.Point(3, 120)
        Me.Label494.Name = "Label494"
        Me.Label494.Size = New System.Drawing.Size(19, 13)
        Me.Label494.TabIndex = 8
        Me.Label494.Text = "F5"
        Me.ToolTip1.SetToolTip(Me.Label494, "Filter5 Settings")
        '
        'Label495
        '
        Me.Label495.AutoSize = True
        Me.Label495.Location = New System.Drawing.Point(3, 140)
        Me.Label495.Name = "Label495"
        Me.Label495.Size = New System.Drawing.Size(19, 13)
        Me.Label495.TabIndex = 8
        Me.Label495.Text = "F6"
        Me.ToolTip1.SetToolTip(Me.Label495, "Filter6 Settings")
        '
        'Label496
        '
        Me.Label496.AutoSize = True
        Me.Label496.Location = New System.Drawing.Point(3, 160)
        Me.Label496.Name = "Label496"
        Me.Label496.Size = New System.Drawing.Size(19, 13)
        Me.Label496.TabIndex = 8
        Me.Label496.Text = "F7"
        Me.ToolTip1.SetToolTip(Me.Label496, "Filter7 Settings")
        '
        'Label497
        '
        Me.Label497.AutoSize = True
        Me.Label497.Location = New System.Drawing.Point(3, 180)
        Me.Label497.Name = "Label497"
        Me.Label497.Size = New System.Drawing.Size(19, 13)
        Me.Label497.TabIndex = 8
        Me.Label497.Text = "F8"
        Me.ToolTip1.SetToolTip(Me.Label497, "Filter8 Settings")
        '
        'Label498
        '
        Me.Label498.AutoSize = True
        Me.Label498.Location = New System.Drawing.Point(3, 200)
        Me.Label498.Name = "Label498"
        Me.Label498.Size = New System.Drawing.Size(19, 13)
        Me.Label498.TabIndex = 8
        Me.Label498.Text = "F9"
        Me.ToolTip1.SetToolTip(Me.Label498, "Filter9 Settings")
        '
        'Label499
        '
        Me.Label499.AutoSize = True
        Me.Label499.Location = New System.Drawing.Point(3, 220)
        Me.Label499.Name = "Label499"
        Me.Label499.Size = New System.Drawing.Size(19, 13)
        Me.Label499.TabIndex = 8
        Me.Label499.Text = "10"
        Me.ToolTip1.SetToolTip(Me.Label499, "Filter10 Settings")
        '
        'Label500
        '
        Me.Label500.AutoSize = True
        Me.Label500.Location = New System.Drawing.Point(3, 240)
        Me.Label500.Name = "Label500"
        Me.Label500.Size = New System.Drawing.Size(19, 13)
        Me.Label500.TabIndex = 8
        Me.Label500.Text = "11"
        Me.ToolTip1.SetToolTip(Me.Label500, "Filter11 Settings")
        '
        'Label501
        '
        Me.Label501.AutoSize = True
        Me.Label501.Location = New System.Drawing.Point(3, 260)
        Me.Label501.Name = "Label501"
        Me.Label501.Size = New System.Drawing.Size(19, 13)
        Me.Label501.TabIndex = 8
        Me.Label501.Text = "12"
        Me.ToolTip1.SetToolTip(Me.Label501, "Filter12 Settings")
        '
        'Label502
        '
        Me.Label502.AutoSize = True
        Me.Label502.Location = New System.Drawing.Point(3, 280)
        Me.Label502.Name = "Label502"
        Me.Label502.Size = New System.Drawing.Size(19, 13)
        Me.Label502.TabIndex = 8
        Me.Label502.Text = "13"
        Me.ToolTip1.SetToolTip(Me.Label502, "Filter13 Settings")
        '
        'Label503
        '
        Me.Label503.AutoSize = True
        Me.Label503.Location = New System.Drawing.Point(111, 0)
        Me.Label503.Name = "Label503"
        Me.Label503.Size = New System.Drawing.Size(19, 13)
        Me.Label503.TabIndex = 7
        Me.Label503.Text = "25"
        '
        'Label504
        '
        Me.Label504.AutoSize = True
        Me.Label504.Location = New System.Drawing.Point(137, 0)
        Me.Label504.Name = "Label504"
        Me.Label504.Size = New System.Drawing.Size(19, 13)
        Me.Label504.TabIndex = 7
        Me.Label504.Text = "24"
        '
        'Label505
        '
        Me.Label505.AutoSize = True
        Me.Label505.Location = New System.Drawing.Point(163, 0)
        Me.Label505.Name = "Label505"
        Me.Label505.Size = New System.Drawing.Size(19, 13)
        Me.Label505.TabIndex = 7
        Me.Label505.Text = "23"
        '
        'Label506
        '
        Me.Label506.AutoSize = True
        Me.Label506.Location = New System.Drawing.Point(189, 0)
        Me.Label506.Name = "Label506"
        Me.Label506.Size = New System.Drawing.Size(19, 13)
        Me.Label506.TabIndex = 7
        Me.Label506.Text = "22"
        '
        'Label507
        '
        Me.Label507.AutoSize = True
        Me.Label507.Location = New System.Drawing.Point(215, 0)
        Me.Label507.Name = "Label507"
        Me.Label507.Size = New System.Drawing.Size(19, 13)
        Me.Label507.TabIndex = 7
        Me.Label507.Text = "21"
        '
        'Label508
        '
        Me.Label508.AutoSize = True
        Me.Label508.Location = New System.Drawing.Point(241, 0)
        Me.Label508.Name = "Label508"
        Me.Label508.Size = New System.Drawing.Size(19, 13)
        Me.Label508.TabIndex = 7
        Me.Label508.Text = "20"
        '
        'Label509
        '
        Me.Label509.AutoSize = True
        Me.Label509.Location = New System.Drawing.Point(709, 0)
        Me.Label509.Name = "Label509"
        Me.Label509.Size = New System.Drawing.Size(13, 13)
        Me.Label509.TabIndex = 6
        Me.Label509.Text = "2"
        '
        'Label510
        '
        Me.Label510.AutoSize = True
        Me.Label510.Location = New System.Drawing.Point(683, 0)
        Me.Label510.Name = "Label510"
        Me.Label510.Size = New System.Drawing.Size(13, 13)
        Me.Label510.TabIndex = 6
        Me.Label510.Text = "3"
        '
        'Label511
        '
        Me.Label511.AutoSize = True
        Me.Label511.Location = New System.Drawing.Point(657, 0)
        Me.Label511.Name = "Label511"
        Me.Label511.Size = New System.Drawing.Size(13, 13)
        Me.Label511.TabIndex = 6
        Me.Label511.Text = "4"
        '
        'Label512
        '
        Me.Label512.AutoSize = True
        Me.Label512.Location = New System.Drawing.Point(631, 0)
        Me.Label512.Name = "Label512"
        Me.Label512.Size = New System.Drawing.Size(13, 13)
        Me.Label512.TabIndex = 6
        Me.Label512.Text = "5"
        '
        'Label513
        '
        Me.Label513.AutoSize = True
        Me.Label513.Location = New System.Drawing.Point(605, 0)
        Me.Label513.Name = "Label513"
        Me.Label513.Size = New System.Drawing.Size(13, 13)
        Me.Label513.TabIndex = 6
        Me.Label513.Text = "6"
        '
        'Label514
        '
        Me.Label514.AutoSize = True
        Me.Label514.Location = New System.Drawing.Point(579, 0)
        Me.Label514.Name = "Label514"
        Me.Label514.Size = New System.Drawing.Size(13, 13)
        Me.Label514.TabIndex = 6
        Me.Label514.Text = "7"
        '
        'Label515
        '
        Me.Label515.AutoSize = True
        Me.Label515.Location = New System.Drawing.Point(553, 0)
        Me.Label515.Name = "Label515"
        Me.Label515.Size = New System.Drawing.Size(13, 13)
        Me.Label515.TabIndex = 6
        Me.Label515.Text = "8"
        '
        'Label516
        '
        Me.Label516.AutoSize = True
        Me.Label516.Location = New System.Drawing.Point(527, 0)
        Me.Label516.Name = "Label516"
        Me.Label516.Size = New System.Drawing.Size(13, 13)
        Me.Label516.TabIndex = 6
        Me.Label516.Text = "9"
        '
        'Label517
        '
        Me.Label517.AutoSize = True
        Me.Label517.Location = New System.Drawing.Point(501, 0)
        Me.Label517.Name = "Label517"
        Me.Label517.Size = New System.Drawing.Size(19, 13)
        Me.Label517.TabIndex = 6
        Me.Label517.Text = "10"
        '
        'Label518
        '
        Me.Label518.AutoSize = True
        Me.Label518.Location = New System.Drawing.Point(475, 0)
        Me.Label518.Name = "Label518"
        Me.Label518.Size = New System.Drawing.Size(19, 13)
        Me.Label518.TabIndex = 6
        Me.Label518.Text = "11"
        '
        'Label519
        '
        Me.Label519.AutoSize = True
        Me.Label519.Location = New System.Drawing.Point(449, 0)
        Me.Label519.Name = "Label519"
        Me.Label519.Size = New System.Drawing.Size(19, 13)
        Me.Label519.TabIndex = 6
        Me.Label519.Text = "12"
        '
        'Label520
        '
        Me.Label520.AutoSize = True
        Me.Label520.Location = New System.Drawing.Point(423, 0)
        Me.Label520.Name = "Label520"
        Me.Label520.Size = New System.Drawing.Size(19, 13)
        Me.Label520.TabIndex = 6
        Me.Label520.Text = "13"
        '
        'Label521
        '
        Me.Label521.AutoSize = True
        Me.Label521.Location = New System.Drawing.Point(397, 0)
        Me.Label521.Name = "Label521"
        Me.Label521.Size = New System.Drawing.Size(19, 13)
        Me.Label521.TabIndex = 6
        Me.Label521.Text = "14"
        '
        'Label522
        '
        Me.Label522.AutoSize = True
        Me.Label522.Location = New System.Drawing.Point(371, 0)
        Me.Label522.Name = "Label522"
        Me.Label522.Size = New System.Drawing.Size(19, 13)
        Me.Label522.TabIndex = 6
        Me.Label522.Text = "15"
        '
        'Label523
        '
        Me.Label523.AutoSize = True
        Me.Label523.Location = New System.Drawing.Point(345, 0)
        Me.Label523.Name = "Label523"
        Me.Label523.Size = New System.Drawing.Size(19, 13)
        Me.Label523.TabIndex = 6
        Me.Label523.Text = "16"
        '
        'Label524
        '
        Me.Label524.AutoSize = True
        Me.Label524.Location = New System.Drawing.Point(319, 0)
        Me.Label524.Name = "Label524"
        Me.Label524.Size = New System.Drawing.Size(19, 13)
        Me.Label524.TabIndex = 6
        Me.Label524.Text = "17"
        '
        'Label525
        '
        Me.Label525.AutoSize = True
        Me.Label525.Location = New System.Drawing.Point(293, 0)
        Me.Label525.Name = "Label525"
        Me.Label525.Size = New System.Drawing.Size(19, 13)
        Me.Label525.TabIndex = 6
        Me.Label525.Text = "18"
        '
        'Label526
        '
        Me.Label526.AutoSize = True
        Me.Label526.Location = New System.Drawing.Point(267, 0)
        Me.Label526.Name = "Label526"
        Me.Label526.Size = New System.Drawing.Size(19, 13)
        Me.Label526.TabIndex = 9
        Me.Label526.Text = "19"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdo29BitsCANID)
        Me.GroupBox2.Controls.Add(Me.rdo11BitsCANID)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(325, 41)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CAN Bus ID Type"
        '
        'rdo29BitsCANID
        '
        Me.rdo29BitsCANID.AutoSize = True
        Me.rdo29BitsCANID.Location = New System.Drawing.Point(180, 19)
        Me.rdo29BitsCANID.Name = "rdo29BitsCANID"
        Me.rdo29BitsCANID.Size = New System.Drawing.Size(143, 17)
        Me.rdo29BitsCANID.TabIndex = 0
        Me.rdo29BitsCANID.TabStop = True
        Me.rdo29BitsCANID.Text = "29 bits Extended CAN ID"
        Me.rdo29BitsCANID.UseVisualStyleBackColor = True
        '
        'rdo11BitsCANID
        '
        Me.rdo11BitsCANID.AutoSize = True
        Me.rdo11BitsCANID.Location = New System.Drawing.Point(11, 19)
        Me.rdo11BitsCANID.Name = "rdo11BitsCANID"
        Me.rdo11BitsCANID.Size = New System.Drawing.Size(141, 17)
        Me.rdo11BitsCANID.TabIndex = 0
        Me.rdo11BitsCANID.TabStop = True
        Me.rdo11BitsCANID.Text = "11 bits Standard CAN ID"
        Me.rdo11BitsCANID.UseVisualStyleBackColor = True
        '
        'tabDevice1forCANBUS
        '
        Me.tabDevice1forCANBUS.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice1forCANBUS.Controls.Add(Me.numReceivedCANID_Qty1)
        Me.tabDevice1forCANBUS.Controls.Add(Me.GroupBox25)
        Me.tabDevice1forCANBUS.Controls.Add(Me.GroupBox24)
        Me.tabDevice1forCANBUS.Controls.Add(Me.Label449)
        Me.tabDevice1forCANBUS.Controls.Add(Me.TableLayoutPanel4)
        Me.tabDevice1forCANBUS.Controls.Add(Me.Label91)
        Me.tabDevice1forCANBUS.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice1forCANBUS.Name = "tabDevice1forCANBUS"
        Me.tabDevice1forCANBUS.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice1forCANBUS.TabIndex = 3
        Me.tabDevice1forCANBUS.Text = "Dev1ForCAN"
        '
        'numReceivedCANID_Qty1
        '
        Me.numReceivedCANID_Qty1.Location = New System.Drawing.Point(260, 25)
        Me.numReceivedCANID_Qty1.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numReceivedCANID_Qty1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numReceivedCANID_Qty1.Name = "numReceivedCANID_Qty1"
        Me.numReceivedCANID_Qty1.Size = New System.Drawing.Size(63, 20)
        Me.numReceivedCANID_Qty1.TabIndex = 16
        Me.numReceivedCANID_Qty1.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Label204)
        Me.GroupBox25.Controls.Add(Me.Label529)
        Me.GroupBox25.Controls.Add(Me.numTxWatchdogDLC1)
        Me.GroupBox25.Controls.Add(Me.Label530)
        Me.GroupBox25.Controls.Add(Me.chkUseTxWatchdogAsSync1)
        Me.GroupBox25.Controls.Add(Me.txtTxWatchdogCANID1)
        Me.GroupBox25.Controls.Add(Me.Label531)
        Me.GroupBox25.Controls.Add(Me.chkTxWatchdogEnable1)
        Me.GroupBox25.Controls.Add(Me.Label532)
        Me.GroupBox25.Controls.Add(Me.Label533)
        Me.GroupBox25.Controls.Add(Me.cmbTxWatchdogValueStartPos1)
        Me.GroupBox25.Controls.Add(Me.cmbTxWatchdogValueLength1)
        Me.GroupBox25.Controls.Add(Me.cmbTxWatchdogMode1)
        Me.GroupBox25.Controls.Add(Me.txtTxWatchdogPeriods1)
        Me.GroupBox25.Controls.Add(Me.Label534)
        Me.GroupBox25.Location = New System.Drawing.Point(564, 233)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(255, 170)
        Me.GroupBox25.TabIndex = 15
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Transmitted Watchdog"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(12, 115)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(170, 13)
        Me.Label204.TabIndex = 20
        Me.Label204.Text = "Tx Watchdog Value Start Position:"
        '
        'Label529
        '
        Me.Label529.AutoSize = True
        Me.Label529.Location = New System.Drawing.Point(12, 92)
        Me.Label529.Name = "Label529"
        Me.Label529.Size = New System.Drawing.Size(134, 13)
        Me.Label529.TabIndex = 20
        Me.Label529.Text = "Tx Watchdog Value length"
        '
        'numTxWatchdogDLC1
        '
        Me.numTxWatchdogDLC1.Enabled = False
        Me.numTxWatchdogDLC1.Location = New System.Drawing.Point(48, 60)
        Me.numTxWatchdogDLC1.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numTxWatchdogDLC1.Name = "numTxWatchdogDLC1"
        Me.numTxWatchdogDLC1.Size = New System.Drawing.Size(42, 20)
        Me.numTxWatchdogDLC1.TabIndex = 19
        Me.numTxWatchdogDLC1.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label530
        '
        Me.Label530.AutoSize = True
        Me.Label530.Location = New System.Drawing.Point(13, 62)
        Me.Label530.Name = "Label530"
        Me.Label530.Size = New System.Drawing.Size(31, 13)
        Me.Label530.TabIndex = 18
        Me.Label530.Text = "DLC:"
        '
        'chkUseTxWatchdogAsSync1
        '
        Me.chkUseTxWatchdogAsSync1.AutoSize = True
        Me.chkUseTxWatchdogAsSync1.Enabled = False
        Me.chkUseTxWatchdogAsSync1.Location = New System.Drawing.Point(160, 18)
        Me.chkUseTxWatchdogAsSync1.Name = "chkUseTxWatchdogAsSync1"
        Me.chkUseTxWatchdogAsSync1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseTxWatchdogAsSync1.Size = New System.Drawing.Size(94, 17)
        Me.chkUseTxWatchdogAsSync1.TabIndex = 17
        Me.chkUseTxWatchdogAsSync1.Text = "Use it as Sync"
        Me.chkUseTxWatchdogAsSync1.UseVisualStyleBackColor = True
        '
        'txtTxWatchdogCANID1
        '
        Me.txtTxWatchdogCANID1.Enabled = False
        Me.txtTxWatchdogCANID1.Location = New System.Drawing.Point(129, 37)
        Me.txtTxWatchdogCANID1.Name = "txtTxWatchdogCANID1"
        Me.txtTxWatchdogCANID1.Size = New System.Drawing.Size(94, 20)
        Me.txtTxWatchdogCANID1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtTxWatchdogCANID1, "Hex value for CAN ID")
        '
        'Label531
        '
        Me.Label531.AutoSize = True
        Me.Label531.Location = New System.Drawing.Point(10, 40)
        Me.Label531.Name = "Label531"
        Me.Label531.Size = New System.Drawing.Size(114, 13)
        Me.Label531.TabIndex = 15
        Me.Label531.Text = "Tx Watchdog CAN ID:"
        '
        'chkTxWatchdogEnable1
        '
        Me.chkTxWatchdogEnable1.AutoSize = True
        Me.chkTxWatchdogEnable1.Location = New System.Drawing.Point(6, 18)
        Me.chkTxWatchdogEnable1.Name = "chkTxWatchdogEnable1"
        Me.chkTxWatchdogEnable1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTxWatchdogEnable1.Size = New System.Drawing.Size(127, 17)
        Me.chkTxWatchdogEnable1.TabIndex = 9
        Me.chkTxWatchdogEnable1.Text = "Tx Watchdog Enable"
        Me.chkTxWatchdogEnable1.UseVisualStyleBackColor = True
        '
        'Label532
        '
        Me.Label532.AutoSize = True
        Me.Label532.Location = New System.Drawing.Point(87, 62)
        Me.Label532.Name = "Label532"
        Me.Label532.Size = New System.Drawing.Size(102, 13)
        Me.Label532.TabIndex = 10
        Me.Label532.Text = "Tx Watchdog Mode"
        '
        'Label533
        '
        Me.Label533.AutoSize = True
        Me.Label533.Location = New System.Drawing.Point(150, 135)
        Me.Label533.Name = "Label533"
        Me.Label533.Size = New System.Drawing.Size(20, 13)
        Me.Label533.TabIndex = 14
        Me.Label533.Text = "ms"
        '
        'cmbTxWatchdogValueStartPos1
        '
        Me.cmbTxWatchdogValueStartPos1.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbTxWatchdogValueStartPos1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueStartPos1.Enabled = False
        Me.cmbTxWatchdogValueStartPos1.FormattingEnabled = True
        Me.cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbTxWatchdogValueStartPos1.Location = New System.Drawing.Point(189, 112)
        Me.cmbTxWatchdogValueStartPos1.Name = "cmbTxWatchdogValueStartPos1"
        Me.cmbTxWatchdogValueStartPos1.Size = New System.Drawing.Size(60, 21)
        Me.cmbTxWatchdogValueStartPos1.TabIndex = 11
        '
        'cmbTxWatchdogValueLength1
        '
        Me.cmbTxWatchdogValueLength1.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbTxWatchdogValueLength1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueLength1.Enabled = False
        Me.cmbTxWatchdogValueLength1.FormattingEnabled = True
        Me.cmbTxWatchdogValueLength1.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
        Me.cmbTxWatchdogValueLength1.Location = New System.Drawing.Point(153, 86)
        Me.cmbTxWatchdogValueLength1.Name = "cmbTxWatchdogValueLength1"
        Me.cmbTxWatchdogValueLength1.Size = New System.Drawing.Size(96, 21)
        Me.cmbTxWatchdogValueLength1.TabIndex = 11
        '
        'cmbTxWatchdogMode1
        '
        Me.cmbTxWatchdogMode1.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2", "Mode 3"})
        Me.cmbTxWatchdogMode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogMode1.Enabled = False
        Me.cmbTxWatchdogMode1.FormattingEnabled = True
        Me.cmbTxWatchdogMode1.Items.AddRange(New Object() {"Mode1", "Mode2", "Mode3"})
        Me.cmbTxWatchdogMode1.Location = New System.Drawing.Point(189, 59)
        Me.cmbTxWatchdogMode1.Name = "cmbTxWatchdogMode1"
        Me.cmbTxWatchdogMode1.Size = New System.Drawing.Size(61, 21)
        Me.cmbTxWatchdogMode1.TabIndex = 11
        '
        'txtTxWatchdogPeriods1
        '
        Me.txtTxWatchdogPeriods1.Enabled = False
        Me.txtTxWatchdogPeriods1.Location = New System.Drawing.Point(101, 132)
        Me.txtTxWatchdogPeriods1.Name = "txtTxWatchdogPeriods1"
        Me.txtTxWatchdogPeriods1.Size = New System.Drawing.Size(43, 20)
        Me.txtTxWatchdogPeriods1.TabIndex = 13
        Me.txtTxWatchdogPeriods1.Text = "2000"
        Me.txtTxWatchdogPeriods1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label534
        '
        Me.Label534.AutoSize = True
        Me.Label534.Location = New System.Drawing.Point(14, 135)
        Me.Label534.Name = "Label534"
        Me.Label534.Size = New System.Drawing.Size(79, 13)
        Me.Label534.TabIndex = 12
        Me.Label534.Text = "Tx WD Periods"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label203)
        Me.GroupBox24.Controls.Add(Me.Label17)
        Me.GroupBox24.Controls.Add(Me.numRxWatchdogDLC1)
        Me.GroupBox24.Controls.Add(Me.Label15)
        Me.GroupBox24.Controls.Add(Me.chkUseRxWatchdogAsSync1)
        Me.GroupBox24.Controls.Add(Me.txtRxWatchdogCANID1)
        Me.GroupBox24.Controls.Add(Me.Label14)
        Me.GroupBox24.Controls.Add(Me.chkRxWatchdogEnable1)
        Me.GroupBox24.Controls.Add(Me.Label474)
        Me.GroupBox24.Controls.Add(Me.Label476)
        Me.GroupBox24.Controls.Add(Me.cmbRxWatchdogValueStartPos1)
        Me.GroupBox24.Controls.Add(Me.cmbRxWatchdogValueLength1)
        Me.GroupBox24.Controls.Add(Me.cmbRxWatchdogMode1)
        Me.GroupBox24.Controls.Add(Me.txtRxWatchdogPeriods1)
        Me.GroupBox24.Controls.Add(Me.Label475)
        Me.GroupBox24.Location = New System.Drawing.Point(564, 61)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(255, 158)
        Me.GroupBox24.TabIndex = 15
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Received Watchdog"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(12, 115)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(171, 13)
        Me.Label203.TabIndex = 20
        Me.Label203.Text = "Rx Watchdog Value Start Position:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Rx Watchdog Value length"
        '
        'numRxWatchdogDLC1
        '
        Me.numRxWatchdogDLC1.Enabled = False
        Me.numRxWatchdogDLC1.Location = New System.Drawing.Point(48, 60)
        Me.numRxWatchdogDLC1.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numRxWatchdogDLC1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRxWatchdogDLC1.Name = "numRxWatchdogDLC1"
        Me.numRxWatchdogDLC1.Size = New System.Drawing.Size(42, 20)
        Me.numRxWatchdogDLC1.TabIndex = 19
        Me.numRxWatchdogDLC1.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "DLC:"
        '
        'chkUseRxWatchdogAsSync1
        '
        Me.chkUseRxWatchdogAsSync1.AutoSize = True
        Me.chkUseRxWatchdogAsSync1.Enabled = False
        Me.chkUseRxWatchdogAsSync1.Location = New System.Drawing.Point(159, 18)
        Me.chkUseRxWatchdogAsSync1.Name = "chkUseRxWatchdogAsSync1"
        Me.chkUseRxWatchdogAsSync1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseRxWatchdogAsSync1.Size = New System.Drawing.Size(94, 17)
        Me.chkUseRxWatchdogAsSync1.TabIndex = 17
        Me.chkUseRxWatchdogAsSync1.Text = "Use it as Sync"
        Me.chkUseRxWatchdogAsSync1.UseVisualStyleBackColor = True
        '
        'txtRxWatchdogCANID1
        '
        Me.txtRxWatchdogCANID1.Enabled = False
        Me.txtRxWatchdogCANID1.Location = New System.Drawing.Point(129, 37)
        Me.txtRxWatchdogCANID1.Name = "txtRxWatchdogCANID1"
        Me.txtRxWatchdogCANID1.Size = New System.Drawing.Size(94, 20)
        Me.txtRxWatchdogCANID1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtRxWatchdogCANID1, "Hex value for CAN ID")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Rx Watchdog CAN ID:"
        '
        'chkRxWatchdogEnable1
        '
        Me.chkRxWatchdogEnable1.AutoSize = True
        Me.chkRxWatchdogEnable1.Location = New System.Drawing.Point(6, 18)
        Me.chkRxWatchdogEnable1.Name = "chkRxWatchdogEnable1"
        Me.chkRxWatchdogEnable1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRxWatchdogEnable1.Size = New System.Drawing.Size(128, 17)
        Me.chkRxWatchdogEnable1.TabIndex = 9
        Me.chkRxWatchdogEnable1.Text = "Rx Watchdog Enable"
        Me.chkRxWatchdogEnable1.UseVisualStyleBackColor = True
        '
        'Label474
        '
        Me.Label474.AutoSize = True
        Me.Label474.Location = New System.Drawing.Point(88, 62)
        Me.Label474.Name = "Label474"
        Me.Label474.Size = New System.Drawing.Size(103, 13)
        Me.Label474.TabIndex = 10
        Me.Label474.Text = "Rx Watchdog Mode"
        '
        'Label476
        '
        Me.Label476.AutoSize = True
        Me.Label476.Location = New System.Drawing.Point(150, 135)
        Me.Label476.Name = "Label476"
        Me.Label476.Size = New System.Drawing.Size(20, 13)
        Me.Label476.TabIndex = 14
        Me.Label476.Text = "ms"
        '
        'cmbRxWatchdogValueStartPos1
        '
        Me.cmbRxWatchdogValueStartPos1.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbRxWatchdogValueStartPos1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueStartPos1.Enabled = False
        Me.cmbRxWatchdogValueStartPos1.FormattingEnabled = True
        Me.cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbRxWatchdogValueStartPos1.Location = New System.Drawing.Point(189, 112)
        Me.cmbRxWatchdogValueStartPos1.Name = "cmbRxWatchdogValueStartPos1"
        Me.cmbRxWatchdogValueStartPos1.Size = New System.Drawing.Size(60, 21)
        Me.cmbRxWatchdogValueStartPos1.TabIndex = 11
        '
        'cmbRxWatchdogValueLength1
        '
        Me.cmbRxWatchdogValueLength1.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbRxWatchdogValueLength1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueLength1.Enabled = False
        Me.cmbRxWatchdogValueLength1.FormattingEnabled = True
        Me.cmbRxWatchdogValueLength1.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
        Me.cmbRxWatchdogValueLength1.Location = New System.Drawing.Point(153, 86)
        Me.cmbRxWatchdogValueLength1.Name = "cmbRxWatchdogValueLength1"
        Me.cmbRxWatchdogValueLength1.Size = New System.Drawing.Size(96, 21)
        Me.cmbRxWatchdogValueLength1.TabIndex = 11
    End Sub
End Class
