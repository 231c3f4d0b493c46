Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        '
        'chkD1ASMessageID14_1
        '
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID14_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID14_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID15_1
        '
        Me.chkD1ASMessageID15_1.AutoSize = True
        Me.chkD1ASMessageID15_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID15_1.Location = New System.Drawing.Point(171, 326)
        Me.chkD1ASMessageID15_1.Name = "chkD1ASMessageID15_1"
        Me.chkD1ASMessageID15_1.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID15_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID15_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID15_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID16_1
        '
        Me.chkD1ASMessageID16_1.AutoSize = True
        Me.chkD1ASMessageID16_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID16_1.Location = New System.Drawing.Point(384, 4)
        Me.chkD1ASMessageID16_1.Name = "chkD1ASMessageID16_1"
        Me.chkD1ASMessageID16_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID16_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID16_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID16_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID17_1
        '
        Me.chkD1ASMessageID17_1.AutoSize = True
        Me.chkD1ASMessageID17_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID17_1.Location = New System.Drawing.Point(384, 27)
        Me.chkD1ASMessageID17_1.Name = "chkD1ASMessageID17_1"
        Me.chkD1ASMessageID17_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID17_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID17_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID17_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID18_1
        '
        Me.chkD1ASMessageID18_1.AutoSize = True
        Me.chkD1ASMessageID18_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID18_1.Location = New System.Drawing.Point(384, 50)
        Me.chkD1ASMessageID18_1.Name = "chkD1ASMessageID18_1"
        Me.chkD1ASMessageID18_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID18_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID18_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID18_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID19_1
        '
        Me.chkD1ASMessageID19_1.AutoSize = True
        Me.chkD1ASMessageID19_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID19_1.Location = New System.Drawing.Point(384, 73)
        Me.chkD1ASMessageID19_1.Name = "chkD1ASMessageID19_1"
        Me.chkD1ASMessageID19_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID19_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID19_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID19_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID20_1
        '
        Me.chkD1ASMessageID20_1.AutoSize = True
        Me.chkD1ASMessageID20_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID20_1.Location = New System.Drawing.Point(384, 96)
        Me.chkD1ASMessageID20_1.Name = "chkD1ASMessageID20_1"
        Me.chkD1ASMessageID20_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID20_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID20_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID20_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID21_1
        '
        Me.chkD1ASMessageID21_1.AutoSize = True
        Me.chkD1ASMessageID21_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID21_1.Location = New System.Drawing.Point(384, 119)
        Me.chkD1ASMessageID21_1.Name = "chkD1ASMessageID21_1"
        Me.chkD1ASMessageID21_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID21_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID21_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID21_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID22_1
        '
        Me.chkD1ASMessageID22_1.AutoSize = True
        Me.chkD1ASMessageID22_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID22_1.Location = New System.Drawing.Point(384, 142)
        Me.chkD1ASMessageID22_1.Name = "chkD1ASMessageID22_1"
        Me.chkD1ASMessageID22_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID22_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID22_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID22_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID23_1
        '
        Me.chkD1ASMessageID23_1.AutoSize = True
        Me.chkD1ASMessageID23_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID23_1.Location = New System.Drawing.Point(384, 165)
        Me.chkD1ASMessageID23_1.Name = "chkD1ASMessageID23_1"
        Me.chkD1ASMessageID23_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID23_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID23_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID23_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID24_1
        '
        Me.chkD1ASMessageID24_1.AutoSize = True
        Me.chkD1ASMessageID24_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID24_1.Location = New System.Drawing.Point(384, 188)
        Me.chkD1ASMessageID24_1.Name = "chkD1ASMessageID24_1"
        Me.chkD1ASMessageID24_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID24_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID24_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID24_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID25_1
        '
        Me.chkD1ASMessageID25_1.AutoSize = True
        Me.chkD1ASMessageID25_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID25_1.Location = New System.Drawing.Point(384, 211)
        Me.chkD1ASMessageID25_1.Name = "chkD1ASMessageID25_1"
        Me.chkD1ASMessageID25_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID25_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID25_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID25_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID26_1
        '
        Me.chkD1ASMessageID26_1.AutoSize = True
        Me.chkD1ASMessageID26_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID26_1.Location = New System.Drawing.Point(384, 234)
        Me.chkD1ASMessageID26_1.Name = "chkD1ASMessageID26_1"
        Me.chkD1ASMessageID26_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID26_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID26_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID26_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID27_1
        '
        Me.chkD1ASMessageID27_1.AutoSize = True
        Me.chkD1ASMessageID27_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID27_1.Location = New System.Drawing.Point(384, 257)
        Me.chkD1ASMessageID27_1.Name = "chkD1ASMessageID27_1"
        Me.chkD1ASMessageID27_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID27_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID27_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID27_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID28_1
        '
        Me.chkD1ASMessageID28_1.AutoSize = True
        Me.chkD1ASMessageID28_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID28_1.Location = New System.Drawing.Point(384, 280)
        Me.chkD1ASMessageID28_1.Name = "chkD1ASMessageID28_1"
        Me.chkD1ASMessageID28_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID28_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID28_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID28_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID29_1
        '
        Me.chkD1ASMessageID29_1.AutoSize = True
        Me.chkD1ASMessageID29_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID29_1.Location = New System.Drawing.Point(384, 303)
        Me.chkD1ASMessageID29_1.Name = "chkD1ASMessageID29_1"
        Me.chkD1ASMessageID29_1.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID29_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID29_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID29_1.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID30_1
        '
        Me.chkD1ASMessageID30_1.AutoSize = True
        Me.chkD1ASMessageID30_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID30_1.Location = New System.Drawing.Point(384, 326)
        Me.chkD1ASMessageID30_1.Name = "chkD1ASMessageID30_1"
        Me.chkD1ASMessageID30_1.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID30_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID30_1, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy the" &
        " same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID30_1.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(38, 32)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(216, 13)
        Me.Label91.TabIndex = 0
        Me.Label91.Text = "Supported Received CAN ID  Qty (Max: 30):"
        '
        'tabDevice2forCANBUS
        '
        Me.tabDevice2forCANBUS.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice2forCANBUS.Controls.Add(Me.numReceivedCANID_Qty2)
        Me.tabDevice2forCANBUS.Controls.Add(Me.GroupBox27)
        Me.tabDevice2forCANBUS.Controls.Add(Me.GroupBox28)
        Me.tabDevice2forCANBUS.Controls.Add(Me.Label141)
        Me.tabDevice2forCANBUS.Controls.Add(Me.TableLayoutPanel3)
        Me.tabDevice2forCANBUS.Controls.Add(Me.Label172)
        Me.tabDevice2forCANBUS.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice2forCANBUS.Name = "tabDevice2forCANBUS"
        Me.tabDevice2forCANBUS.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice2forCANBUS.TabIndex = 4
        Me.tabDevice2forCANBUS.Text = "Dev2ForCAN"
        '
        'numReceivedCANID_Qty2
        '
        Me.numReceivedCANID_Qty2.Location = New System.Drawing.Point(260, 25)
        Me.numReceivedCANID_Qty2.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numReceivedCANID_Qty2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numReceivedCANID_Qty2.Name = "numReceivedCANID_Qty2"
        Me.numReceivedCANID_Qty2.Size = New System.Drawing.Size(63, 20)
        Me.numReceivedCANID_Qty2.TabIndex = 22
        Me.numReceivedCANID_Qty2.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label127)
        Me.GroupBox27.Controls.Add(Me.Label128)
        Me.GroupBox27.Controls.Add(Me.numTxWatchdogDLC2)
        Me.GroupBox27.Controls.Add(Me.Label129)
        Me.GroupBox27.Controls.Add(Me.chkUseTxWatchdogAsSync2)
        Me.GroupBox27.Controls.Add(Me.txtTxWatchdogCANID2)
        Me.GroupBox27.Controls.Add(Me.Label130)
        Me.GroupBox27.Controls.Add(Me.chkTxWatchdogEnable2)
        Me.GroupBox27.Controls.Add(Me.Label131)
        Me.GroupBox27.Controls.Add(Me.Label132)
        Me.GroupBox27.Controls.Add(Me.cmbTxWatchdogValueStartPos2)
        Me.GroupBox27.Controls.Add(Me.cmbTxWatchdogValueLength2)
        Me.GroupBox27.Controls.Add(Me.cmbTxWatchdogMode2)
        Me.GroupBox27.Controls.Add(Me.txtTxWatchdogPeriods2)
        Me.GroupBox27.Controls.Add(Me.Label133)
        Me.GroupBox27.Location = New System.Drawing.Point(564, 233)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(255, 170)
        Me.GroupBox27.TabIndex = 20
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Transmitted Watchdog"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(12, 115)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(170, 13)
        Me.Label127.TabIndex = 20
        Me.Label127.Text = "Tx Watchdog Value Start Position:"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(12, 92)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(134, 13)
        Me.Label128.TabIndex = 20
        Me.Label128.Text = "Tx Watchdog Value length"
        '
        'numTxWatchdogDLC2
        '
        Me.numTxWatchdogDLC2.Enabled = False
        Me.numTxWatchdogDLC2.Location = New System.Drawing.Point(48, 60)
        Me.numTxWatchdogDLC2.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numTxWatchdogDLC2.Name = "numTxWatchdogDLC2"
        Me.numTxWatchdogDLC2.Size = New System.Drawing.Size(42, 20)
        Me.numTxWatchdogDLC2.TabIndex = 19
        Me.numTxWatchdogDLC2.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(13, 62)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(31, 13)
        Me.Label129.TabIndex = 18
        Me.Label129.Text = "DLC:"
        '
        'chkUseTxWatchdogAsSync2
        '
        Me.chkUseTxWatchdogAsSync2.AutoSize = True
        Me.chkUseTxWatchdogAsSync2.Enabled = False
        Me.chkUseTxWatchdogAsSync2.Location = New System.Drawing.Point(160, 18)
        Me.chkUseTxWatchdogAsSync2.Name = "chkUseTxWatchdogAsSync2"
        Me.chkUseTxWatchdogAsSync2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseTxWatchdogAsSync2.Size = New System.Drawing.Size(94, 17)
        Me.chkUseTxWatchdogAsSync2.TabIndex = 17
        Me.chkUseTxWatchdogAsSync2.Text = "Use it as Sync"
        Me.chkUseTxWatchdogAsSync2.UseVisualStyleBackColor = True
        '
        'txtTxWatchdogCANID2
        '
        Me.txtTxWatchdogCANID2.Enabled = False
        Me.txtTxWatchdogCANID2.Location = New System.Drawing.Point(129, 37)
        Me.txtTxWatchdogCANID2.Name = "txtTxWatchdogCANID2"
        Me.txtTxWatchdogCANID2.Size = New System.Drawing.Size(94, 20)
        Me.txtTxWatchdogCANID2.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtTxWatchdogCANID2, "Hex value for CAN ID")
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(10, 40)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(114, 13)
        Me.Label130.TabIndex = 15
        Me.Label130.Text = "Tx Watchdog CAN ID:"
        '
        'chkTxWatchdogEnable2
        '
        Me.chkTxWatchdogEnable2.AutoSize = True
        Me.chkTxWatchdogEnable2.Location = New System.Drawing.Point(6, 18)
        Me.chkTxWatchdogEnable2.Name = "chkTxWatchdogEnable2"
        Me.chkTxWatchdogEnable2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTxWatchdogEnable2.Size = New System.Drawing.Size(127, 17)
        Me.chkTxWatchdogEnable2.TabIndex = 9
        Me.chkTxWatchdogEnable2.Text = "Tx Watchdog Enable"
        Me.chkTxWatchdogEnable2.UseVisualStyleBackColor = True
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(87, 62)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(102, 13)
        Me.Label131.TabIndex = 10
        Me.Label131.Text = "Tx Watchdog Mode"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(150, 135)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(20, 13)
        Me.Label132.TabIndex = 14
        Me.Label132.Text = "ms"
        '
        'cmbTxWatchdogValueStartPos2
        '
        Me.cmbTxWatchdogValueStartPos2.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbTxWatchdogValueStartPos2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueStartPos2.Enabled = False
        Me.cmbTxWatchdogValueStartPos2.FormattingEnabled = True
        Me.cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbTxWatchdogValueStartPos2.Location = New System.Drawing.Point(189, 112)
        Me.cmbTxWatchdogValueStartPos2.Name = "cmbTxWatchdogValueStartPos2"
        Me.cmbTxWatchdogValueStartPos2.Size = New System.Drawing.Size(60, 21)
        Me.cmbTxWatchdogValueStartPos2.TabIndex = 11
        '
        'cmbTxWatchdogValueLength2
        '
        Me.cmbTxWatchdogValueLength2.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbTxWatchdogValueLength2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueLength2.Enabled = False
        Me.cmbTxWatchdogValueLength2.FormattingEnabled = True
        Me.cmbTxWatchdogValueLength2.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
        Me.cmbTxWatchdogValueLength2.Location = New System.Drawing.Point(153, 86)
        Me.cmbTxWatchdogValueLength2.Name = "cmbTxWatchdogValueLength2"
        Me.cmbTxWatchdogValueLength2.Size = New System.Drawing.Size(96, 21)
        Me.cmbTxWatchdogValueLength2.TabIndex = 11
        '
        'cmbTxWatchdogMode2
        '
        Me.cmbTxWatchdogMode2.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2", "Mode 3"})
        Me.cmbTxWatchdogMode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogMode2.Enabled = False
        Me.cmbTxWatchdogMode2.FormattingEnabled = True
        Me.cmbTxWatchdogMode2.Items.AddRange(New Object() {"Mode1", "Mode2", "Mode3"})
        Me.cmbTxWatchdogMode2.Location = New System.Drawing.Point(189, 59)
        Me.cmbTxWatchdogMode2.Name = "cmbTxWatchdogMode2"
        Me.cmbTxWatchdogMode2.Size = New System.Drawing.Size(61, 21)
        Me.cmbTxWatchdogMode2.TabIndex = 11
        '
        'txtTxWatchdogPeriods2
        '
        Me.txtTxWatchdogPeriods2.Enabled = False
        Me.txtTxWatchdogPeriods2.Location = New System.Drawing.Point(101, 132)
        Me.txtTxWatchdogPeriods2.Name = "txtTxWatchdogPeriods2"
        Me.txtTxWatchdogPeriods2.Size = New System.Drawing.Size(43, 20)
        Me.txtTxWatchdogPeriods2.TabIndex = 13
        Me.txtTxWatchdogPeriods2.Text = "2000"
        Me.txtTxWatchdogPeriods2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(14, 135)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(79, 13)
        Me.Label133.TabIndex = 12
        Me.Label133.Text = "Tx WD Periods"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label134)
        Me.GroupBox28.Controls.Add(Me.Label135)
        Me.GroupBox28.Controls.Add(Me.numRxWatchdogDLC2)
        Me.GroupBox28.Controls.Add(Me.Label136)
        Me.GroupBox28.Controls.Add(Me.chkUseRxWatchdogAsSync2)
        Me.GroupBox28.Controls.Add(Me.txtRxWatchdogCANID2)
        Me.GroupBox28.Controls.Add(Me.Label137)
        Me.GroupBox28.Controls.Add(Me.chkRxWatchdogEnable2)
        Me.GroupBox28.Controls.Add(Me.Label138)
        Me.GroupBox28.Controls.Add(Me.Label139)
        Me.GroupBox28.Controls.Add(Me.cmbRxWatchdogValueStartPos2)
        Me.GroupBox28.Controls.Add(Me.cmbRxWatchdogValueLength2)
        Me.GroupBox28.Controls.Add(Me.cmbRxWatchdogMode2)
        Me.GroupBox28.Controls.Add(Me.txtRxWatchdogPeriods2)
        Me.GroupBox28.Controls.Add(Me.Label140)
        Me.GroupBox28.Location = New System.Drawing.Point(564, 61)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(255, 158)
        Me.GroupBox28.TabIndex = 21
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Received Watchdog"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(12, 115)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(171, 13)
        Me.Label134.TabIndex = 20
        Me.Label134.Text = "Rx Watchdog Value Start Position:"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(12, 92)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(135, 13)
        Me.Label135.TabIndex = 20
        Me.Label135.Text = "Rx Watchdog Value length"
        '
        'numRxWatchdogDLC2
        '
        Me.numRxWatchdogDLC2.Enabled = False
        Me.numRxWatchdogDLC2.Location = New System.Drawing.Point(48, 60)
        Me.numRxWatchdogDLC2.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numRxWatchdogDLC2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRxWatchdogDLC2.Name = "numRxWatchdogDLC2"
        Me.numRxWatchdogDLC2.Size = New System.Drawing.Size(42, 20)
        Me.numRxWatchdogDLC2.TabIndex = 19
        Me.numRxWatchdogDLC2.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(13, 62)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(31, 13)
        Me.Label136.TabIndex = 18
        Me.Label136.Text = "DLC:"
        '
        'chkUseRxWatchdogAsSync2
        '
        Me.chkUseRxWatchdogAsSync2.AutoSize = True
        Me.chkUseRxWatchdogAsSync2.Enabled = False
        Me.chkUseRxWatchdogAsSync2.Location = New System.Drawing.Point(159, 18)
        Me.chkUseRxWatchdogAsSync2.Name = "chkUseRxWatchdogAsSync2"
        Me.chkUseRxWatchdogAsSync2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseRxWatchdogAsSync2.Size = New System.Drawing.Size(94, 17)
        Me.chkUseRxWatchdogAsSync2.TabIndex = 17
        Me.chkUseRxWatchdogAsSync2.Text = "Use it as Sync"
        Me.chkUseRxWatchdogAsSync2.UseVisualStyleBackColor = True
        '
        'txtRxWatchdogCANID2
        '
        Me.txtRxWatchdogCANID2.Enabled = False
        Me.txtRxWatchdogCANID2.Location = New System.Drawing.Point(129, 37)
        Me.txtRxWatchdogCANID2.Name = "txtRxWatchdogCANID2"
        Me.txtRxWatchdogCANID2.Size = New System.Drawing.Size(94, 20)
        Me.txtRxWatchdogCANID2.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtRxWatchdogCANID2, "Hex value for CAN ID")
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(10, 40)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(115, 13)
        Me.Label137.TabIndex = 15
        Me.Label137.Text = "Rx Watchdog CAN ID:"
        '
        'chkRxWatchdogEnable2
        '
        Me.chkRxWatchdogEnable2.AutoSize = True
        Me.chkRxWatchdogEnable2.Location = New System.Drawing.Point(6, 18)
        Me.chkRxWatchdogEnable2.Name = "chkRxWatchdogEnable2"
        Me.chkRxWatchdogEnable2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRxWatchdogEnable2.Size = New System.Drawing.Size(128, 17)
        Me.chkRxWatchdogEnable2.TabIndex = 9
        Me.chkRxWatchdogEnable2.Text = "Rx Watchdog Enable"
        Me.chkRxWatchdogEnable2.UseVisualStyleBackColor = True
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(88, 62)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(103, 13)
        Me.Label138.TabIndex = 10
        Me.Label138.Text = "Rx Watchdog Mode"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(150, 135)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(20, 13)
        Me.Label139.TabIndex = 14
        Me.Label139.Text = "ms"
        '
        'cmbRxWatchdogValueStartPos2
        '
        Me.cmbRxWatchdogValueStartPos2.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbRxWatchdogValueStartPos2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueStartPos2.Enabled = False
        Me.cmbRxWatchdogValueStartPos2.FormattingEnabled = True
        Me.cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbRxWatchdogValueStartPos2.Location = New System.Drawing.Point(189, 112)
        Me.cmbRxWatchdogValueStartPos2.Name = "cmbRxWatchdogValueStartPos2"
        Me.cmbRxWatchdogValueStartPos2.Size = New System.Drawing.Size(60, 21)
        Me.cmbRxWatchdogValueStartPos2.TabIndex = 11
        '
        'cmbRxWatchdogValueLength2
        '
        Me.cmbRxWatchdogValueLength2.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbRxWatchdogValueLength2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueLength2.Enabled = False
        Me.cmbRxWatchdogValueLength2.FormattingEnabled = True
        Me.cmbRxWatchdogValueLength2.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
        Me.cmbRxWatchdogValueLength2.Location = New System.Drawing.Point(153, 86)
        Me.cmbRxWatchdogValueLength2.Name = "cmbRxWatchdogValueLength2"
        Me.cmbRxWatchdogValueLength2.Size = New System.Drawing.Size(96, 21)
        Me.cmbRxWatchdogValueLength2.TabIndex = 11
        '
        'cmbRxWatchdogMode2
        '
        Me.cmbRxWatchdogMode2.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2"})
        Me.cmbRxWatchdogMode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogMode2.Enabled = False
        Me.cmbRxWatchdogMode2.FormattingEnabled = True
        Me.cmbRxWatchdogMode2.Items.AddRange(New Object() {"Mode0", "Mode1", "Mode2"})
        Me.cmbRxWatchdogMode2.Location = New System.Drawing.Point(192, 59)
        Me.cmbRxWatchdogMode2.Name = "cmbRxWatchdogMode2"
        Me.cmbRxWatchdogMode2.Size = New System.Drawing.Size(61, 21)
        Me.cmbRxWatchdogMode2.TabIndex = 11
        '
        'txtRxWatchdogPeriods2
        '
        Me.txtRxWatchdogPeriods2.Enabled = False
        Me.txtRxWatchdogPeriods2.Location = New System.Drawing.Point(101, 132)
        Me.txtRxWatchdogPeriods2.Name = "txtRxWatchdogPeriods2"
        Me.txtRxWatchdogPeriods2.Size = New System.Drawing.Size(43, 20)
        Me.txtRxWatchdogPeriods2.TabIndex = 13
        Me.txtRxWatchdogPeriods2.Text = "2000"
        Me.txtRxWatchdogPeriods2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(14, 135)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(80, 13)
        Me.Label140.TabIndex = 12
        Me.Label140.Text = "Rx WD Periods"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(6, 10)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(143, 13)
        Me.Label141.TabIndex = 19
        Me.Label141.Text = "Simulated Device 2 Settings:"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 6
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label142, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID1_2, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label143, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID2_2, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label144, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label145, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label146, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label147, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label148, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label149, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label150, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Label151, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label152, 0, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Label153, 0, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label154, 0, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.Label155, 0, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID3_2, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID4_2, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID5_2, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID6_2, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID7_2, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID8_2, 1, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID9_2, 1, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID10_2, 1, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID11_2, 1, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID12_2, 1, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID13_2, 1, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID14_2, 1, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID15_2, 1, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.Label156, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label157, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label158, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label159, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label160, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label161, 3, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.Label162, 3, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID16_2, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label163, 3, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label164, 3, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label165, 3, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label166, 3, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Label167, 3, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label168, 3, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Label169, 3, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label170, 3, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.Label171, 0, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID17_2, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID18_2, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID19_2, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID20_2, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID21_2, 4, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID22_2, 4, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID23_2, 4, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID24_2, 4, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID25_2, 4, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID26_2, 4, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID27_2, 4, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID28_2, 4, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID29_2, 4, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.txtReceiveCANID30_2, 4, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID2_2, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID1_2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID3_2, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID4_2, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID5_2, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID6_2, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID7_2, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID8_2, 2, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID9_2, 2, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID10_2, 2, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID11_2, 2, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID12_2, 2, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID13_2, 2, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID14_2, 2, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID15_2, 2, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID30_2, 5, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID29_2, 5, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID28_2, 5, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID27_2, 5, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID26_2, 5, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID24_2, 5, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID25_2, 5, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID23_2, 5, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID22_2, 5, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID21_2, 5, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID20_2, 5, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID19_2, 5, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID18_2, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID17_2, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.chkD1ASMessageID16_2, 5, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(41, 57)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 15
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(502, 350)
        Me.TableLayoutPanel3.TabIndex = 18
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label142.Location = New System.Drawing.Point(4, 1)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(73, 22)
        Me.Label142.TabIndex = 0
        Me.Label142.Text = "Rx CAN ID 1:"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID1_2
        '
        Me.txtReceiveCANID1_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID1_2.Location = New System.Drawing.Point(84, 4)
        Me.txtReceiveCANID1_2.Name = "txtReceiveCANID1_2"
        Me.txtReceiveCANID1_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID1_2.TabIndex = 1
        Me.txtReceiveCANID1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID1_2, "Hex value for CAN ID")
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label143.Location = New System.Drawing.Point(4, 24)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(73, 22)
        Me.Label143.TabIndex = 0
        Me.Label143.Text = "Rx CAN ID 2:"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID2_2
        '
        Me.txtReceiveCANID2_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID2_2.Location = New System.Drawing.Point(84, 27)
        Me.txtReceiveCANID2_2.Name = "txtReceiveCANID2_2"
        Me.txtReceiveCANID2_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID2_2.TabIndex = 1
        Me.txtReceiveCANID2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID2_2, "Hex value for CAN ID")
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label144.Location = New System.Drawing.Point(4, 47)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(73, 22)
        Me.Label144.TabIndex = 0
        Me.Label144.Text = "Rx CAN ID 3:"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label145.Location = New System.Drawing.Point(4, 70)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(73, 22)
        Me.Label145.TabIndex = 0
        Me.Label145.Text = "Rx CAN ID 4:"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label146.Location = New System.Drawing.Point(4, 93)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(73, 22)
        Me.Label146.TabIndex = 0
        Me.Label146.Text = "Rx CAN ID 5:"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label147.Location = New System.Drawing.Point(4, 116)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(73, 22)
        Me.Label147.TabIndex = 0
        Me.Label147.Text = "Rx CAN ID 6:"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label148.Location = New System.Drawing.Point(4, 139)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(73, 22)
        Me.Label148.TabIndex = 0
        Me.Label148.Text = "Rx CAN ID 7:"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label149.Location = New System.Drawing.Point(4, 162)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(73, 22)
        Me.Label149.TabIndex = 0
        Me.Label149.Text = "Rx CAN ID 8:"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label150.Location = New System.Drawing.Point(4, 185)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(73, 22)
        Me.Label150.TabIndex = 0
        Me.Label150.Text = "Rx CAN ID 9:"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label151.Location = New System.Drawing.Point(4, 208)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(73, 22)
        Me.Label151.TabIndex = 0
        Me.Label151.Text = "Rx CAN ID 10:"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label152.Location = New System.Drawing.Point(4, 231)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(73, 22)
        Me.Label152.TabIndex = 0
        Me.Label152.Text = "Rx CAN ID 11:"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label153.Location = New System.Drawing.Point(4, 254)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(73, 22)
        Me.Label153.TabIndex = 0
        Me.Label153.Text = "Rx CAN ID 12:"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label154.Location = New System.Drawing.Point(4, 277)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(73, 22)
        Me.Label154.TabIndex = 0
        Me.Label154.Text = "Rx CAN ID 13:"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label155.Location = New System.Drawing.Point(4, 300)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(73, 22)
        Me.Label155.TabIndex = 0
        Me.Label155.Text = "Rx CAN ID 14:"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID3_2
        '
        Me.txtReceiveCANID3_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID3_2.Location = New System.Drawing.Point(84, 50)
        Me.txtReceiveCANID3_2.Name = "txtReceiveCANID3_2"
        Me.txtReceiveCANID3_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID3_2.TabIndex = 1
        Me.txtReceiveCANID3_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID3_2, "Hex value for CAN ID")
    End Sub
End Class
