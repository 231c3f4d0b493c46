Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'cmbTxWatchdogValueStartPos3
        '
        Me.cmbTxWatchdogValueStartPos3.Name = "cmbTxWatchdogValueStartPos3"
        Me.cmbTxWatchdogValueStartPos3.Size = New System.Drawing.Size(60, 21)
        Me.cmbTxWatchdogValueStartPos3.TabIndex = 11
        '
        'cmbTxWatchdogValueLength3
        '
        Me.cmbTxWatchdogValueLength3.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbTxWatchdogValueLength3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueLength3.Enabled = False
        Me.cmbTxWatchdogValueLength3.FormattingEnabled = True
        Me.cmbTxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
        Me.cmbTxWatchdogValueLength3.Location = New System.Drawing.Point(153, 86)
        Me.cmbTxWatchdogValueLength3.Name = "cmbTxWatchdogValueLength3"
        Me.cmbTxWatchdogValueLength3.Size = New System.Drawing.Size(96, 21)
        Me.cmbTxWatchdogValueLength3.TabIndex = 11
        '
        'cmbTxWatchdogMode3
        '
        Me.cmbTxWatchdogMode3.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2", "Mode 3"})
        Me.cmbTxWatchdogMode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogMode3.Enabled = False
        Me.cmbTxWatchdogMode3.FormattingEnabled = True
        Me.cmbTxWatchdogMode3.Items.AddRange(New Object() {"Mode1", "Mode2", "Mode3"})
        Me.cmbTxWatchdogMode3.Location = New System.Drawing.Point(189, 59)
        Me.cmbTxWatchdogMode3.Name = "cmbTxWatchdogMode3"
        Me.cmbTxWatchdogMode3.Size = New System.Drawing.Size(61, 21)
        Me.cmbTxWatchdogMode3.TabIndex = 11
        '
        'txtTxWatchdogPeriods3
        '
        Me.txtTxWatchdogPeriods3.Enabled = False
        Me.txtTxWatchdogPeriods3.Location = New System.Drawing.Point(101, 132)
        Me.txtTxWatchdogPeriods3.Name = "txtTxWatchdogPeriods3"
        Me.txtTxWatchdogPeriods3.Size = New System.Drawing.Size(43, 20)
        Me.txtTxWatchdogPeriods3.TabIndex = 13
        Me.txtTxWatchdogPeriods3.Text = "2000"
        Me.txtTxWatchdogPeriods3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(14, 135)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(79, 13)
        Me.Label179.TabIndex = 12
        Me.Label179.Text = "Tx WD Periods"
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label180)
        Me.GroupBox30.Controls.Add(Me.Label181)
        Me.GroupBox30.Controls.Add(Me.numRxWatchdogDLC3)
        Me.GroupBox30.Controls.Add(Me.Label182)
        Me.GroupBox30.Controls.Add(Me.chkUseRxWatchdogAsSync3)
        Me.GroupBox30.Controls.Add(Me.txtRxWatchdogCANID3)
        Me.GroupBox30.Controls.Add(Me.Label183)
        Me.GroupBox30.Controls.Add(Me.chkRxWatchdogEnable3)
        Me.GroupBox30.Controls.Add(Me.Label184)
        Me.GroupBox30.Controls.Add(Me.Label185)
        Me.GroupBox30.Controls.Add(Me.cmbRxWatchdogValueStartPos3)
        Me.GroupBox30.Controls.Add(Me.cmbRxWatchdogValueLength3)
        Me.GroupBox30.Controls.Add(Me.cmbRxWatchdogMode3)
        Me.GroupBox30.Controls.Add(Me.txtRxWatchdogPeriods3)
        Me.GroupBox30.Controls.Add(Me.Label186)
        Me.GroupBox30.Location = New System.Drawing.Point(564, 61)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(255, 158)
        Me.GroupBox30.TabIndex = 21
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Received Watchdog"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(12, 115)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(171, 13)
        Me.Label180.TabIndex = 20
        Me.Label180.Text = "Rx Watchdog Value Start Position:"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(12, 92)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(135, 13)
        Me.Label181.TabIndex = 20
        Me.Label181.Text = "Rx Watchdog Value length"
        '
        'numRxWatchdogDLC3
        '
        Me.numRxWatchdogDLC3.Enabled = False
        Me.numRxWatchdogDLC3.Location = New System.Drawing.Point(48, 60)
        Me.numRxWatchdogDLC3.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numRxWatchdogDLC3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRxWatchdogDLC3.Name = "numRxWatchdogDLC3"
        Me.numRxWatchdogDLC3.Size = New System.Drawing.Size(42, 20)
        Me.numRxWatchdogDLC3.TabIndex = 19
        Me.numRxWatchdogDLC3.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(13, 62)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(31, 13)
        Me.Label182.TabIndex = 18
        Me.Label182.Text = "DLC:"
        '
        'chkUseRxWatchdogAsSync3
        '
        Me.chkUseRxWatchdogAsSync3.AutoSize = True
        Me.chkUseRxWatchdogAsSync3.Enabled = False
        Me.chkUseRxWatchdogAsSync3.Location = New System.Drawing.Point(159, 18)
        Me.chkUseRxWatchdogAsSync3.Name = "chkUseRxWatchdogAsSync3"
        Me.chkUseRxWatchdogAsSync3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseRxWatchdogAsSync3.Size = New System.Drawing.Size(94, 17)
        Me.chkUseRxWatchdogAsSync3.TabIndex = 17
        Me.chkUseRxWatchdogAsSync3.Text = "Use it as Sync"
        Me.chkUseRxWatchdogAsSync3.UseVisualStyleBackColor = True
        '
        'txtRxWatchdogCANID3
        '
        Me.txtRxWatchdogCANID3.Enabled = False
        Me.txtRxWatchdogCANID3.Location = New System.Drawing.Point(129, 37)
        Me.txtRxWatchdogCANID3.Name = "txtRxWatchdogCANID3"
        Me.txtRxWatchdogCANID3.Size = New System.Drawing.Size(94, 20)
        Me.txtRxWatchdogCANID3.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtRxWatchdogCANID3, "Hex value for CAN ID")
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(10, 40)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(115, 13)
        Me.Label183.TabIndex = 15
        Me.Label183.Text = "Rx Watchdog CAN ID:"
        '
        'chkRxWatchdogEnable3
        '
        Me.chkRxWatchdogEnable3.AutoSize = True
        Me.chkRxWatchdogEnable3.Location = New System.Drawing.Point(6, 18)
        Me.chkRxWatchdogEnable3.Name = "chkRxWatchdogEnable3"
        Me.chkRxWatchdogEnable3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRxWatchdogEnable3.Size = New System.Drawing.Size(128, 17)
        Me.chkRxWatchdogEnable3.TabIndex = 9
        Me.chkRxWatchdogEnable3.Text = "Rx Watchdog Enable"
        Me.chkRxWatchdogEnable3.UseVisualStyleBackColor = True
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(88, 62)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(103, 13)
        Me.Label184.TabIndex = 10
        Me.Label184.Text = "Rx Watchdog Mode"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(150, 135)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(20, 13)
        Me.Label185.TabIndex = 14
        Me.Label185.Text = "ms"
        '
        'cmbRxWatchdogValueStartPos3
        '
        Me.cmbRxWatchdogValueStartPos3.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbRxWatchdogValueStartPos3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueStartPos3.Enabled = False
        Me.cmbRxWatchdogValueStartPos3.FormattingEnabled = True
        Me.cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbRxWatchdogValueStartPos3.Location = New System.Drawing.Point(189, 112)
        Me.cmbRxWatchdogValueStartPos3.Name = "cmbRxWatchdogValueStartPos3"
        Me.cmbRxWatchdogValueStartPos3.Size = New System.Drawing.Size(60, 21)
        Me.cmbRxWatchdogValueStartPos3.TabIndex = 11
        '
        'cmbRxWatchdogValueLength3
        '
        Me.cmbRxWatchdogValueLength3.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbRxWatchdogValueLength3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueLength3.Enabled = False
        Me.cmbRxWatchdogValueLength3.FormattingEnabled = True
        Me.cmbRxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
        Me.cmbRxWatchdogValueLength3.Location = New System.Drawing.Point(153, 86)
        Me.cmbRxWatchdogValueLength3.Name = "cmbRxWatchdogValueLength3"
        Me.cmbRxWatchdogValueLength3.Size = New System.Drawing.Size(96, 21)
        Me.cmbRxWatchdogValueLength3.TabIndex = 11
        '
        'cmbRxWatchdogMode3
        '
        Me.cmbRxWatchdogMode3.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2"})
        Me.cmbRxWatchdogMode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogMode3.Enabled = False
        Me.cmbRxWatchdogMode3.FormattingEnabled = True
        Me.cmbRxWatchdogMode3.Items.AddRange(New Object() {"Mode0", "Mode1", "Mode2"})
        Me.cmbRxWatchdogMode3.Location = New System.Drawing.Point(192, 59)
        Me.cmbRxWatchdogMode3.Name = "cmbRxWatchdogMode3"
        Me.cmbRxWatchdogMode3.Size = New System.Drawing.Size(61, 21)
        Me.cmbRxWatchdogMode3.TabIndex = 11
        '
        'txtRxWatchdogPeriods3
        '
        Me.txtRxWatchdogPeriods3.Enabled = False
        Me.txtRxWatchdogPeriods3.Location = New System.Drawing.Point(101, 132)
        Me.txtRxWatchdogPeriods3.Name = "txtRxWatchdogPeriods3"
        Me.txtRxWatchdogPeriods3.Size = New System.Drawing.Size(43, 20)
        Me.txtRxWatchdogPeriods3.TabIndex = 13
        Me.txtRxWatchdogPeriods3.Text = "2000"
        Me.txtRxWatchdogPeriods3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(14, 135)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(80, 13)
        Me.Label186.TabIndex = 12
        Me.Label186.Text = "Rx WD Periods"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(6, 10)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(143, 13)
        Me.Label187.TabIndex = 19
        Me.Label187.Text = "Simulated Device 3 Settings:"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 6
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID1_3, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label188, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID1_3, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label189, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID2_3, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label190, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label191, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label192, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label193, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label194, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.Label195, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.Label196, 0, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.Label197, 0, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.Label198, 0, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.Label199, 0, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.Label200, 0, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.Label201, 0, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID3_3, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID4_3, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID5_3, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID6_3, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID7_3, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID8_3, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID9_3, 1, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID10_3, 1, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID11_3, 1, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID12_3, 1, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID13_3, 1, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID14_3, 1, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID15_3, 1, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.Label209, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label210, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label211, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label212, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label213, 3, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label214, 3, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.Label215, 3, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID16_3, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label216, 3, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label217, 3, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.Label218, 3, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.Label219, 3, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.Label220, 3, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.Label221, 3, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.Label222, 3, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.Label223, 3, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.Label224, 0, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID17_3, 4, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID18_3, 4, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID19_3, 4, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID20_3, 4, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID21_3, 4, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID22_3, 4, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID23_3, 4, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID24_3, 4, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID25_3, 4, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID26_3, 4, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID27_3, 4, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID28_3, 4, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID29_3, 4, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.txtReceiveCANID30_3, 4, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID2_3, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID3_3, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID4_3, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID5_3, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID6_3, 2, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID7_3, 2, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID8_3, 2, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID9_3, 2, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID10_3, 2, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID11_3, 2, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID12_3, 2, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID13_3, 2, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID14_3, 2, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID15_3, 2, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID30_3, 5, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID29_3, 5, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID28_3, 5, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID27_3, 5, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID26_3, 5, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID25_3, 5, 9)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID24_3, 5, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID23_3, 5, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID22_3, 5, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID21_3, 5, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID20_3, 5, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID19_3, 5, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID18_3, 5, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID17_3, 5, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.chkD1ASMessageID16_3, 5, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(41, 57)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 15
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(502, 350)
        Me.TableLayoutPanel5.TabIndex = 18
        '
        'chkD1ASMessageID1_3
        '
        Me.chkD1ASMessageID1_3.AutoSize = True
        Me.chkD1ASMessageID1_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID1_3.Location = New System.Drawing.Point(171, 4)
        Me.chkD1ASMessageID1_3.Name = "chkD1ASMessageID1_3"
        Me.chkD1ASMessageID1_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID1_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID1_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID1_3.UseVisualStyleBackColor = True
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label188.Location = New System.Drawing.Point(4, 1)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(73, 22)
        Me.Label188.TabIndex = 0
        Me.Label188.Text = "Rx CAN ID 1:"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID1_3
        '
        Me.txtReceiveCANID1_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID1_3.Location = New System.Drawing.Point(84, 4)
        Me.txtReceiveCANID1_3.Name = "txtReceiveCANID1_3"
        Me.txtReceiveCANID1_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID1_3.TabIndex = 1
        Me.txtReceiveCANID1_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID1_3, "Hex value for CAN ID")
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label189.Location = New System.Drawing.Point(4, 24)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(73, 22)
        Me.Label189.TabIndex = 0
        Me.Label189.Text = "Rx CAN ID 2:"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID2_3
        '
        Me.txtReceiveCANID2_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID2_3.Location = New System.Drawing.Point(84, 27)
        Me.txtReceiveCANID2_3.Name = "txtReceiveCANID2_3"
        Me.txtReceiveCANID2_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID2_3.TabIndex = 1
        Me.txtReceiveCANID2_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID2_3, "Hex value for CAN ID")
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label190.Location = New System.Drawing.Point(4, 47)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(73, 22)
        Me.Label190.TabIndex = 0
        Me.Label190.Text = "Rx CAN ID 3:"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label191.Location = New System.Drawing.Point(4, 70)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(73, 22)
        Me.Label191.TabIndex = 0
        Me.Label191.Text = "Rx CAN ID 4:"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label192.Location = New System.Drawing.Point(4, 93)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(73, 22)
        Me.Label192.TabIndex = 0
        Me.Label192.Text = "Rx CAN ID 5:"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label193.Location = New System.Drawing.Point(4, 116)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(73, 22)
        Me.Label193.TabIndex = 0
        Me.Label193.Text = "Rx CAN ID 6:"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label194.Location = New System.Drawing.Point(4, 139)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(73, 22)
        Me.Label194.TabIndex = 0
        Me.Label194.Text = "Rx CAN ID 7:"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label195.Location = New System.Drawing.Point(4, 162)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(73, 22)
        Me.Label195.TabIndex = 0
        Me.Label195.Text = "Rx CAN ID 8:"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label196.Location = New System.Drawing.Point(4, 185)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(73, 22)
        Me.Label196.TabIndex = 0
        Me.Label196.Text = "Rx CAN ID 9:"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label197.Location = New System.Drawing.Point(4, 208)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(73, 22)
        Me.Label197.TabIndex = 0
        Me.Label197.Text = "Rx CAN ID 10:"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label198.Location = New System.Drawing.Point(4, 231)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(73, 22)
        Me.Label198.TabIndex = 0
        Me.Label198.Text = "Rx CAN ID 11:"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label199.Location = New System.Drawing.Point(4, 254)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(73, 22)
        Me.Label199.TabIndex = 0
        Me.Label199.Text = "Rx CAN ID 12:"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label200.Location = New System.Drawing.Point(4, 277)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(73, 22)
        Me.Label200.TabIndex = 0
        Me.Label200.Text = "Rx CAN ID 13:"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label201.Location = New System.Drawing.Point(4, 300)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(73, 22)
        Me.Label201.TabIndex = 0
        Me.Label201.Text = "Rx CAN ID 14:"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID3_3
        '
        Me.txtReceiveCANID3_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID3_3.Location = New System.Drawing.Point(84, 50)
        Me.txtReceiveCANID3_3.Name = "txtReceiveCANID3_3"
        Me.txtReceiveCANID3_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID3_3.TabIndex = 1
        Me.txtReceiveCANID3_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID3_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID4_3
        '
        Me.txtReceiveCANID4_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID4_3.Location = New System.Drawing.Point(84, 73)
        Me.txtReceiveCANID4_3.Name = "txtReceiveCANID4_3"
        Me.txtReceiveCANID4_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID4_3.TabIndex = 1
        Me.txtReceiveCANID4_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID4_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID5_3
        '
        Me.txtReceiveCANID5_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID5_3.Location = New System.Drawing.Point(84, 96)
        Me.txtReceiveCANID5_3.Name = "txtReceiveCANID5_3"
        Me.txtReceiveCANID5_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID5_3.TabIndex = 1
        Me.txtReceiveCANID5_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID5_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID6_3
        '
        Me.txtReceiveCANID6_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID6_3.Location = New System.Drawing.Point(84, 119)
        Me.txtReceiveCANID6_3.Name = "txtReceiveCANID6_3"
        Me.txtReceiveCANID6_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID6_3.TabIndex = 1
        Me.txtReceiveCANID6_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID6_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID7_3
        '
        Me.txtReceiveCANID7_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID7_3.Location = New System.Drawing.Point(84, 142)
        Me.txtReceiveCANID7_3.Name = "txtReceiveCANID7_3"
        Me.txtReceiveCANID7_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID7_3.TabIndex = 1
        Me.txtReceiveCANID7_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID7_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID8_3
        '
        Me.txtReceiveCANID8_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID8_3.Location = New System.Drawing.Point(84, 165)
        Me.txtReceiveCANID8_3.Name = "txtReceiveCANID8_3"
        Me.txtReceiveCANID8_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID8_3.TabIndex = 1
        Me.txtReceiveCANID8_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID8_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID9_3
        '
        Me.txtReceiveCANID9_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID9_3.Location = New System.Drawing.Point(84, 188)
        Me.txtReceiveCANID9_3.Name = "txtReceiveCANID9_3"
        Me.txtReceiveCANID9_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID9_3.TabIndex = 1
        Me.txtReceiveCANID9_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID9_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID10_3
        '
        Me.txtReceiveCANID10_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID10_3.Location = New System.Drawing.Point(84, 211)
        Me.txtReceiveCANID10_3.Name = "txtReceiveCANID10_3"
        Me.txtReceiveCANID10_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID10_3.TabIndex = 1
        Me.txtReceiveCANID10_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID10_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID11_3
        '
        Me.txtReceiveCANID11_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID11_3.Location = New System.Drawing.Point(84, 234)
        Me.txtReceiveCANID11_3.Name = "txtReceiveCANID11_3"
        Me.txtReceiveCANID11_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID11_3.TabIndex = 1
        Me.txtReceiveCANID11_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID11_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID12_3
        '
        Me.txtReceiveCANID12_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID12_3.Location = New System.Drawing.Point(84, 257)
        Me.txtReceiveCANID12_3.Name = "txtReceiveCANID12_3"
        Me.txtReceiveCANID12_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID12_3.TabIndex = 1
        Me.txtReceiveCANID12_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID12_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID13_3
        '
        Me.txtReceiveCANID13_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID13_3.Location = New System.Drawing.Point(84, 280)
        Me.txtReceiveCANID13_3.Name = "txtReceiveCANID13_3"
        Me.txtReceiveCANID13_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID13_3.TabIndex = 1
        Me.txtReceiveCANID13_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID13_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID14_3
        '
        Me.txtReceiveCANID14_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID14_3.Location = New System.Drawing.Point(84, 303)
        Me.txtReceiveCANID14_3.Name = "txtReceiveCANID14_3"
        Me.txtReceiveCANID14_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID14_3.TabIndex = 1
        Me.txtReceiveCANID14_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID14_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID15_3
        '
        Me.txtReceiveCANID15_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID15_3.Location = New System.Drawing.Point(84, 326)
        Me.txtReceiveCANID15_3.Name = "txtReceiveCANID15_3"
        Me.txtReceiveCANID15_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID15_3.TabIndex = 1
        Me.txtReceiveCANID15_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID15_3, "Hex value for CAN ID")
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label209.Location = New System.Drawing.Point(217, 1)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(73, 22)
        Me.Label209.TabIndex = 0
        Me.Label209.Text = "Rx CAN ID 16:"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label210.Location = New System.Drawing.Point(217, 24)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(73, 22)
        Me.Label210.TabIndex = 0
        Me.Label210.Text = "Rx CAN ID 17:"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label211.Location = New System.Drawing.Point(217, 47)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(73, 22)
        Me.Label211.TabIndex = 0
        Me.Label211.Text = "Rx CAN ID 18:"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label212.Location = New System.Drawing.Point(217, 70)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(73, 22)
        Me.Label212.TabIndex = 0
        Me.Label212.Text = "Rx CAN ID 19:"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label213.Location = New System.Drawing.Point(217, 93)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(73, 22)
        Me.Label213.TabIndex = 0
        Me.Label213.Text = "Rx CAN ID 20:"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label214.Location = New System.Drawing.Point(217, 300)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(73, 22)
        Me.Label214.TabIndex = 0
        Me.Label214.Text = "Rx CAN ID 29:"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label215.Location = New System.Drawing.Point(217, 323)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(73, 26)
        Me.Label215.TabIndex = 0
        Me.Label215.Text = "Rx CAN ID 30:"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID16_3
        '
        Me.txtReceiveCANID16_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID16_3.Location = New System.Drawing.Point(297, 4)
        Me.txtReceiveCANID16_3.Name = "txtReceiveCANID16_3"
        Me.txtReceiveCANID16_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID16_3.TabIndex = 1
        Me.txtReceiveCANID16_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID16_3, "Hex value for CAN ID")
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label216.Location = New System.Drawing.Point(217, 116)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(73, 22)
        Me.Label216.TabIndex = 0
        Me.Label216.Text = "Rx CAN ID 21:"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label217.Location = New System.Drawing.Point(217, 139)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(73, 22)
        Me.Label217.TabIndex = 0
        Me.Label217.Text = "Rx CAN ID 22:"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label218.Location = New System.Drawing.Point(217, 162)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(73, 22)
        Me.Label218.TabIndex = 0
        Me.Label218.Text = "Rx CAN ID 23:"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label219.Location = New System.Drawing.Point(217, 185)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(73, 22)
        Me.Label219.TabIndex = 0
        Me.Label219.Text = "Rx CAN ID 24:"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label220.Location = New System.Drawing.Point(217, 208)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(73, 22)
        Me.Label220.TabIndex = 0
        Me.Label220.Text = "Rx CAN ID 25:"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label221.Location = New System.Drawing.Point(217, 231)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(73, 22)
        Me.Label221.TabIndex = 0
        Me.Label221.Text = "Rx CAN ID 26:"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label222.Location = New System.Drawing.Point(217, 254)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(73, 22)
        Me.Label222.TabIndex = 0
        Me.Label222.Text = "Rx CAN ID 27:"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label223.Location = New System.Drawing.Point(217, 277)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(73, 22)
        Me.Label223.TabIndex = 0
        Me.Label223.Text = "Rx CAN ID 28:"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label224.Location = New System.Drawing.Point(4, 323)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(73, 26)
        Me.Label224.TabIndex = 0
        Me.Label224.Text = "Rx CAN ID 15:"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID17_3
        '
        Me.txtReceiveCANID17_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID17_3.Location = New System.Drawing.Point(297, 27)
        Me.txtReceiveCANID17_3.Name = "txtReceiveCANID17_3"
        Me.txtReceiveCANID17_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID17_3.TabIndex = 1
        Me.txtReceiveCANID17_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID17_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID18_3
        '
        Me.txtReceiveCANID18_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID18_3.Location = New System.Drawing.Point(297, 50)
        Me.txtReceiveCANID18_3.Name = "txtReceiveCANID18_3"
        Me.txtReceiveCANID18_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID18_3.TabIndex = 1
        Me.txtReceiveCANID18_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID18_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID19_3
        '
        Me.txtReceiveCANID19_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID19_3.Location = New System.Drawing.Point(297, 73)
        Me.txtReceiveCANID19_3.Name = "txtReceiveCANID19_3"
        Me.txtReceiveCANID19_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID19_3.TabIndex = 1
        Me.txtReceiveCANID19_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID19_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID20_3
        '
        Me.txtReceiveCANID20_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID20_3.Location = New System.Drawing.Point(297, 96)
        Me.txtReceiveCANID20_3.Name = "txtReceiveCANID20_3"
        Me.txtReceiveCANID20_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID20_3.TabIndex = 1
        Me.txtReceiveCANID20_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID20_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID21_3
        '
        Me.txtReceiveCANID21_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID21_3.Location = New System.Drawing.Point(297, 119)
        Me.txtReceiveCANID21_3.Name = "txtReceiveCANID21_3"
        Me.txtReceiveCANID21_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID21_3.TabIndex = 1
        Me.txtReceiveCANID21_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID21_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID22_3
        '
        Me.txtReceiveCANID22_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID22_3.Location = New System.Drawing.Point(297, 142)
        Me.txtReceiveCANID22_3.Name = "txtReceiveCANID22_3"
        Me.txtReceiveCANID22_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID22_3.TabIndex = 1
        Me.txtReceiveCANID22_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID22_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID23_3
        '
        Me.txtReceiveCANID23_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID23_3.Location = New System.Drawing.Point(297, 165)
        Me.txtReceiveCANID23_3.Name = "txtReceiveCANID23_3"
        Me.txtReceiveCANID23_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID23_3.TabIndex = 1
        Me.txtReceiveCANID23_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID23_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID24_3
        '
        Me.txtReceiveCANID24_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID24_3.Location = New System.Drawing.Point(297, 188)
        Me.txtReceiveCANID24_3.Name = "txtReceiveCANID24_3"
        Me.txtReceiveCANID24_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID24_3.TabIndex = 1
        Me.txtReceiveCANID24_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID24_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID25_3
        '
        Me.txtReceiveCANID25_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID25_3.Location = New System.Drawing.Point(297, 211)
        Me.txtReceiveCANID25_3.Name = "txtReceiveCANID25_3"
        Me.txtReceiveCANID25_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID25_3.TabIndex = 1
    End Sub
End Class
