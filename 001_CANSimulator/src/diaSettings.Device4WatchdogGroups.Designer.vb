Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()

        'txtReceiveCANID25_3
        '
        Me.txtReceiveCANID25_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID25_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID26_3
        '
        Me.txtReceiveCANID26_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID26_3.Location = New System.Drawing.Point(297, 234)
        Me.txtReceiveCANID26_3.Name = "txtReceiveCANID26_3"
        Me.txtReceiveCANID26_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID26_3.TabIndex = 1
        Me.txtReceiveCANID26_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID26_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID27_3
        '
        Me.txtReceiveCANID27_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID27_3.Location = New System.Drawing.Point(297, 257)
        Me.txtReceiveCANID27_3.Name = "txtReceiveCANID27_3"
        Me.txtReceiveCANID27_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID27_3.TabIndex = 1
        Me.txtReceiveCANID27_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID27_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID28_3
        '
        Me.txtReceiveCANID28_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID28_3.Location = New System.Drawing.Point(297, 280)
        Me.txtReceiveCANID28_3.Name = "txtReceiveCANID28_3"
        Me.txtReceiveCANID28_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID28_3.TabIndex = 1
        Me.txtReceiveCANID28_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID28_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID29_3
        '
        Me.txtReceiveCANID29_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID29_3.Location = New System.Drawing.Point(297, 303)
        Me.txtReceiveCANID29_3.Name = "txtReceiveCANID29_3"
        Me.txtReceiveCANID29_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID29_3.TabIndex = 1
        Me.txtReceiveCANID29_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID29_3, "Hex value for CAN ID")
        '
        'txtReceiveCANID30_3
        '
        Me.txtReceiveCANID30_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID30_3.Location = New System.Drawing.Point(297, 326)
        Me.txtReceiveCANID30_3.Name = "txtReceiveCANID30_3"
        Me.txtReceiveCANID30_3.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID30_3.TabIndex = 1
        Me.txtReceiveCANID30_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID30_3, "Hex value for CAN ID")
        '
        'chkD1ASMessageID2_3
        '
        Me.chkD1ASMessageID2_3.AutoSize = True
        Me.chkD1ASMessageID2_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID2_3.Location = New System.Drawing.Point(171, 27)
        Me.chkD1ASMessageID2_3.Name = "chkD1ASMessageID2_3"
        Me.chkD1ASMessageID2_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID2_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID2_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID2_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID3_3
        '
        Me.chkD1ASMessageID3_3.AutoSize = True
        Me.chkD1ASMessageID3_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID3_3.Location = New System.Drawing.Point(171, 50)
        Me.chkD1ASMessageID3_3.Name = "chkD1ASMessageID3_3"
        Me.chkD1ASMessageID3_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID3_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID3_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID3_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID4_3
        '
        Me.chkD1ASMessageID4_3.AutoSize = True
        Me.chkD1ASMessageID4_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID4_3.Location = New System.Drawing.Point(171, 73)
        Me.chkD1ASMessageID4_3.Name = "chkD1ASMessageID4_3"
        Me.chkD1ASMessageID4_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID4_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID4_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID4_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID5_3
        '
        Me.chkD1ASMessageID5_3.AutoSize = True
        Me.chkD1ASMessageID5_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID5_3.Location = New System.Drawing.Point(171, 96)
        Me.chkD1ASMessageID5_3.Name = "chkD1ASMessageID5_3"
        Me.chkD1ASMessageID5_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID5_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID5_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID5_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID6_3
        '
        Me.chkD1ASMessageID6_3.AutoSize = True
        Me.chkD1ASMessageID6_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID6_3.Location = New System.Drawing.Point(171, 119)
        Me.chkD1ASMessageID6_3.Name = "chkD1ASMessageID6_3"
        Me.chkD1ASMessageID6_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID6_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID6_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID6_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID7_3
        '
        Me.chkD1ASMessageID7_3.AutoSize = True
        Me.chkD1ASMessageID7_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID7_3.Location = New System.Drawing.Point(171, 142)
        Me.chkD1ASMessageID7_3.Name = "chkD1ASMessageID7_3"
        Me.chkD1ASMessageID7_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID7_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID7_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID7_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID8_3
        '
        Me.chkD1ASMessageID8_3.AutoSize = True
        Me.chkD1ASMessageID8_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID8_3.Location = New System.Drawing.Point(171, 165)
        Me.chkD1ASMessageID8_3.Name = "chkD1ASMessageID8_3"
        Me.chkD1ASMessageID8_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID8_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID8_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID8_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID9_3
        '
        Me.chkD1ASMessageID9_3.AutoSize = True
        Me.chkD1ASMessageID9_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID9_3.Location = New System.Drawing.Point(171, 188)
        Me.chkD1ASMessageID9_3.Name = "chkD1ASMessageID9_3"
        Me.chkD1ASMessageID9_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID9_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID9_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID9_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID10_3
        '
        Me.chkD1ASMessageID10_3.AutoSize = True
        Me.chkD1ASMessageID10_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID10_3.Location = New System.Drawing.Point(171, 211)
        Me.chkD1ASMessageID10_3.Name = "chkD1ASMessageID10_3"
        Me.chkD1ASMessageID10_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID10_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID10_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID10_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID11_3
        '
        Me.chkD1ASMessageID11_3.AutoSize = True
        Me.chkD1ASMessageID11_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID11_3.Location = New System.Drawing.Point(171, 234)
        Me.chkD1ASMessageID11_3.Name = "chkD1ASMessageID11_3"
        Me.chkD1ASMessageID11_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID11_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID11_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID11_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID12_3
        '
        Me.chkD1ASMessageID12_3.AutoSize = True
        Me.chkD1ASMessageID12_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID12_3.Location = New System.Drawing.Point(171, 257)
        Me.chkD1ASMessageID12_3.Name = "chkD1ASMessageID12_3"
        Me.chkD1ASMessageID12_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID12_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID12_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID12_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID13_3
        '
        Me.chkD1ASMessageID13_3.AutoSize = True
        Me.chkD1ASMessageID13_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID13_3.Location = New System.Drawing.Point(171, 280)
        Me.chkD1ASMessageID13_3.Name = "chkD1ASMessageID13_3"
        Me.chkD1ASMessageID13_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID13_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID13_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID13_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID14_3
        '
        Me.chkD1ASMessageID14_3.AutoSize = True
        Me.chkD1ASMessageID14_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID14_3.Location = New System.Drawing.Point(171, 303)
        Me.chkD1ASMessageID14_3.Name = "chkD1ASMessageID14_3"
        Me.chkD1ASMessageID14_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID14_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID14_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID14_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID15_3
        '
        Me.chkD1ASMessageID15_3.AutoSize = True
        Me.chkD1ASMessageID15_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID15_3.Location = New System.Drawing.Point(171, 326)
        Me.chkD1ASMessageID15_3.Name = "chkD1ASMessageID15_3"
        Me.chkD1ASMessageID15_3.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID15_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID15_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID15_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID30_3
        '
        Me.chkD1ASMessageID30_3.AutoSize = True
        Me.chkD1ASMessageID30_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID30_3.Location = New System.Drawing.Point(384, 326)
        Me.chkD1ASMessageID30_3.Name = "chkD1ASMessageID30_3"
        Me.chkD1ASMessageID30_3.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID30_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID30_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID30_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID29_3
        '
        Me.chkD1ASMessageID29_3.AutoSize = True
        Me.chkD1ASMessageID29_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID29_3.Location = New System.Drawing.Point(384, 303)
        Me.chkD1ASMessageID29_3.Name = "chkD1ASMessageID29_3"
        Me.chkD1ASMessageID29_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID29_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID29_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID29_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID28_3
        '
        Me.chkD1ASMessageID28_3.AutoSize = True
        Me.chkD1ASMessageID28_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID28_3.Location = New System.Drawing.Point(384, 280)
        Me.chkD1ASMessageID28_3.Name = "chkD1ASMessageID28_3"
        Me.chkD1ASMessageID28_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID28_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID28_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID28_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID27_3
        '
        Me.chkD1ASMessageID27_3.AutoSize = True
        Me.chkD1ASMessageID27_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID27_3.Location = New System.Drawing.Point(384, 257)
        Me.chkD1ASMessageID27_3.Name = "chkD1ASMessageID27_3"
        Me.chkD1ASMessageID27_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID27_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID27_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID27_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID26_3
        '
        Me.chkD1ASMessageID26_3.AutoSize = True
        Me.chkD1ASMessageID26_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID26_3.Location = New System.Drawing.Point(384, 234)
        Me.chkD1ASMessageID26_3.Name = "chkD1ASMessageID26_3"
        Me.chkD1ASMessageID26_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID26_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID26_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID26_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID25_3
        '
        Me.chkD1ASMessageID25_3.AutoSize = True
        Me.chkD1ASMessageID25_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID25_3.Location = New System.Drawing.Point(384, 211)
        Me.chkD1ASMessageID25_3.Name = "chkD1ASMessageID25_3"
        Me.chkD1ASMessageID25_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID25_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID25_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID25_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID24_3
        '
        Me.chkD1ASMessageID24_3.AutoSize = True
        Me.chkD1ASMessageID24_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID24_3.Location = New System.Drawing.Point(384, 188)
        Me.chkD1ASMessageID24_3.Name = "chkD1ASMessageID24_3"
        Me.chkD1ASMessageID24_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID24_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID24_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID24_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID23_3
        '
        Me.chkD1ASMessageID23_3.AutoSize = True
        Me.chkD1ASMessageID23_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID23_3.Location = New System.Drawing.Point(384, 165)
        Me.chkD1ASMessageID23_3.Name = "chkD1ASMessageID23_3"
        Me.chkD1ASMessageID23_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID23_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID23_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID23_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID22_3
        '
        Me.chkD1ASMessageID22_3.AutoSize = True
        Me.chkD1ASMessageID22_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID22_3.Location = New System.Drawing.Point(384, 142)
        Me.chkD1ASMessageID22_3.Name = "chkD1ASMessageID22_3"
        Me.chkD1ASMessageID22_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID22_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID22_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID22_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID21_3
        '
        Me.chkD1ASMessageID21_3.AutoSize = True
        Me.chkD1ASMessageID21_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID21_3.Location = New System.Drawing.Point(384, 119)
        Me.chkD1ASMessageID21_3.Name = "chkD1ASMessageID21_3"
        Me.chkD1ASMessageID21_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID21_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID21_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID21_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID20_3
        '
        Me.chkD1ASMessageID20_3.AutoSize = True
        Me.chkD1ASMessageID20_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID20_3.Location = New System.Drawing.Point(384, 96)
        Me.chkD1ASMessageID20_3.Name = "chkD1ASMessageID20_3"
        Me.chkD1ASMessageID20_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID20_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID20_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID20_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID19_3
        '
        Me.chkD1ASMessageID19_3.AutoSize = True
        Me.chkD1ASMessageID19_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID19_3.Location = New System.Drawing.Point(384, 73)
        Me.chkD1ASMessageID19_3.Name = "chkD1ASMessageID19_3"
        Me.chkD1ASMessageID19_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID19_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID19_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID19_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID18_3
        '
        Me.chkD1ASMessageID18_3.AutoSize = True
        Me.chkD1ASMessageID18_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID18_3.Location = New System.Drawing.Point(384, 50)
        Me.chkD1ASMessageID18_3.Name = "chkD1ASMessageID18_3"
        Me.chkD1ASMessageID18_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID18_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID18_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID18_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID17_3
        '
        Me.chkD1ASMessageID17_3.AutoSize = True
        Me.chkD1ASMessageID17_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID17_3.Location = New System.Drawing.Point(384, 27)
        Me.chkD1ASMessageID17_3.Name = "chkD1ASMessageID17_3"
        Me.chkD1ASMessageID17_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID17_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID17_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID17_3.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID16_3
        '
        Me.chkD1ASMessageID16_3.AutoSize = True
        Me.chkD1ASMessageID16_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID16_3.Location = New System.Drawing.Point(384, 4)
        Me.chkD1ASMessageID16_3.Name = "chkD1ASMessageID16_3"
        Me.chkD1ASMessageID16_3.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID16_3.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID16_3, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID16_3.UseVisualStyleBackColor = True
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(38, 32)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(216, 13)
        Me.Label225.TabIndex = 17
        Me.Label225.Text = "Supported Received CAN ID  Qty (Max: 30):"
        '
        'tabDevice4forCANBUS
        '
        Me.tabDevice4forCANBUS.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice4forCANBUS.Controls.Add(Me.numReceivedCANID_Qty4)
        Me.tabDevice4forCANBUS.Controls.Add(Me.GroupBox31)
        Me.tabDevice4forCANBUS.Controls.Add(Me.GroupBox32)
        Me.tabDevice4forCANBUS.Controls.Add(Me.Label536)
        Me.tabDevice4forCANBUS.Controls.Add(Me.TableLayoutPanel6)
        Me.tabDevice4forCANBUS.Controls.Add(Me.Label567)
        Me.tabDevice4forCANBUS.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4forCANBUS.Name = "tabDevice4forCANBUS"
        Me.tabDevice4forCANBUS.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice4forCANBUS.TabIndex = 6
        Me.tabDevice4forCANBUS.Text = "Dev4ForCAN"
        '
        'numReceivedCANID_Qty4
        '
        Me.numReceivedCANID_Qty4.Location = New System.Drawing.Point(260, 25)
        Me.numReceivedCANID_Qty4.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numReceivedCANID_Qty4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numReceivedCANID_Qty4.Name = "numReceivedCANID_Qty4"
        Me.numReceivedCANID_Qty4.Size = New System.Drawing.Size(63, 20)
        Me.numReceivedCANID_Qty4.TabIndex = 22
        Me.numReceivedCANID_Qty4.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Label226)
        Me.GroupBox31.Controls.Add(Me.Label451)
        Me.GroupBox31.Controls.Add(Me.numTxWatchdogDLC4)
        Me.GroupBox31.Controls.Add(Me.Label452)
        Me.GroupBox31.Controls.Add(Me.chkUseTxWatchdogAsSync4)
        Me.GroupBox31.Controls.Add(Me.txtTxWatchdogCANID4)
        Me.GroupBox31.Controls.Add(Me.Label453)
        Me.GroupBox31.Controls.Add(Me.chkTxWatchdogEnable4)
        Me.GroupBox31.Controls.Add(Me.Label477)
        Me.GroupBox31.Controls.Add(Me.Label478)
        Me.GroupBox31.Controls.Add(Me.cmbTxWatchdogValueStartPos4)
        Me.GroupBox31.Controls.Add(Me.cmbTxWatchdogValueLength4)
        Me.GroupBox31.Controls.Add(Me.cmbTxWatchdogMode4)
        Me.GroupBox31.Controls.Add(Me.txtTxWatchdogPeriods4)
        Me.GroupBox31.Controls.Add(Me.Label479)
        Me.GroupBox31.Location = New System.Drawing.Point(564, 233)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(255, 170)
        Me.GroupBox31.TabIndex = 20
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Transmitted Watchdog"
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(12, 115)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(170, 13)
        Me.Label226.TabIndex = 20
        Me.Label226.Text = "Tx Watchdog Value Start Position:"
        '
        'Label451
        '
        Me.Label451.AutoSize = True
        Me.Label451.Location = New System.Drawing.Point(12, 92)
        Me.Label451.Name = "Label451"
        Me.Label451.Size = New System.Drawing.Size(134, 13)
        Me.Label451.TabIndex = 20
        Me.Label451.Text = "Tx Watchdog Value length"
        '
        'numTxWatchdogDLC4
        '
        Me.numTxWatchdogDLC4.Enabled = False
        Me.numTxWatchdogDLC4.Location = New System.Drawing.Point(48, 60)
        Me.numTxWatchdogDLC4.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numTxWatchdogDLC4.Name = "numTxWatchdogDLC4"
        Me.numTxWatchdogDLC4.Size = New System.Drawing.Size(42, 20)
        Me.numTxWatchdogDLC4.TabIndex = 19
        Me.numTxWatchdogDLC4.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label452
        '
        Me.Label452.AutoSize = True
        Me.Label452.Location = New System.Drawing.Point(13, 62)
        Me.Label452.Name = "Label452"
        Me.Label452.Size = New System.Drawing.Size(31, 13)
        Me.Label452.TabIndex = 18
        Me.Label452.Text = "DLC:"
        '
        'chkUseTxWatchdogAsSync4
        '
        Me.chkUseTxWatchdogAsSync4.AutoSize = True
        Me.chkUseTxWatchdogAsSync4.Enabled = False
        Me.chkUseTxWatchdogAsSync4.Location = New System.Drawing.Point(160, 18)
        Me.chkUseTxWatchdogAsSync4.Name = "chkUseTxWatchdogAsSync4"
        Me.chkUseTxWatchdogAsSync4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseTxWatchdogAsSync4.Size = New System.Drawing.Size(94, 17)
        Me.chkUseTxWatchdogAsSync4.TabIndex = 17
        Me.chkUseTxWatchdogAsSync4.Text = "Use it as Sync"
        Me.chkUseTxWatchdogAsSync4.UseVisualStyleBackColor = True
        '
        'txtTxWatchdogCANID4
        '
        Me.txtTxWatchdogCANID4.Enabled = False
        Me.txtTxWatchdogCANID4.Location = New System.Drawing.Point(129, 37)
        Me.txtTxWatchdogCANID4.Name = "txtTxWatchdogCANID4"
        Me.txtTxWatchdogCANID4.Size = New System.Drawing.Size(94, 20)
        Me.txtTxWatchdogCANID4.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtTxWatchdogCANID4, "Hex value for CAN ID")
        '
        'Label453
        '
        Me.Label453.AutoSize = True
        Me.Label453.Location = New System.Drawing.Point(10, 40)
        Me.Label453.Name = "Label453"
        Me.Label453.Size = New System.Drawing.Size(114, 13)
        Me.Label453.TabIndex = 15
        Me.Label453.Text = "Tx Watchdog CAN ID:"
        '
        'chkTxWatchdogEnable4
        '
        Me.chkTxWatchdogEnable4.AutoSize = True
        Me.chkTxWatchdogEnable4.Location = New System.Drawing.Point(6, 18)
        Me.chkTxWatchdogEnable4.Name = "chkTxWatchdogEnable4"
        Me.chkTxWatchdogEnable4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTxWatchdogEnable4.Size = New System.Drawing.Size(127, 17)
        Me.chkTxWatchdogEnable4.TabIndex = 9
        Me.chkTxWatchdogEnable4.Text = "Tx Watchdog Enable"
        Me.chkTxWatchdogEnable4.UseVisualStyleBackColor = True
        '
        'Label477
        '
        Me.Label477.AutoSize = True
        Me.Label477.Location = New System.Drawing.Point(87, 62)
        Me.Label477.Name = "Label477"
        Me.Label477.Size = New System.Drawing.Size(102, 13)
        Me.Label477.TabIndex = 10
        Me.Label477.Text = "Tx Watchdog Mode"
        '
        'Label478
        '
        Me.Label478.AutoSize = True
        Me.Label478.Location = New System.Drawing.Point(150, 135)
        Me.Label478.Name = "Label478"
        Me.Label478.Size = New System.Drawing.Size(20, 13)
        Me.Label478.TabIndex = 14
        Me.Label478.Text = "ms"
        '
        'cmbTxWatchdogValueStartPos4
        '
        Me.cmbTxWatchdogValueStartPos4.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbTxWatchdogValueStartPos4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueStartPos4.Enabled = False
        Me.cmbTxWatchdogValueStartPos4.FormattingEnabled = True
        Me.cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbTxWatchdogValueStartPos4.Location = New System.Drawing.Point(189, 112)
        Me.cmbTxWatchdogValueStartPos4.Name = "cmbTxWatchdogValueStartPos4"
        Me.cmbTxWatchdogValueStartPos4.Size = New System.Drawing.Size(60, 21)
        Me.cmbTxWatchdogValueStartPos4.TabIndex = 11
        '
        'cmbTxWatchdogValueLength4
        '
        Me.cmbTxWatchdogValueLength4.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbTxWatchdogValueLength4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueLength4.Enabled = False
        Me.cmbTxWatchdogValueLength4.FormattingEnabled = True
        Me.cmbTxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
        Me.cmbTxWatchdogValueLength4.Location = New System.Drawing.Point(153, 86)
        Me.cmbTxWatchdogValueLength4.Name = "cmbTxWatchdogValueLength4"
        Me.cmbTxWatchdogValueLength4.Size = New System.Drawing.Size(96, 21)
        Me.cmbTxWatchdogValueLength4.TabIndex = 11
        '
        'cmbTxWatchdogMode4
        '
        Me.cmbTxWatchdogMode4.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2", "Mode 3"})
        Me.cmbTxWatchdogMode4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogMode4.Enabled = False
        Me.cmbTxWatchdogMode4.FormattingEnabled = True
        Me.cmbTxWatchdogMode4.Items.AddRange(New Object() {"Mode1", "Mode2", "Mode3"})
        Me.cmbTxWatchdogMode4.Location = New System.Drawing.Point(189, 59)
        Me.cmbTxWatchdogMode4.Name = "cmbTxWatchdogMode4"
        Me.cmbTxWatchdogMode4.Size = New System.Drawing.Size(61, 21)
        Me.cmbTxWatchdogMode4.TabIndex = 11
        '
        'txtTxWatchdogPeriods4
        '
        Me.txtTxWatchdogPeriods4.Enabled = False
        Me.txtTxWatchdogPeriods4.Location = New System.Drawing.Point(101, 132)
        Me.txtTxWatchdogPeriods4.Name = "txtTxWatchdogPeriods4"
        Me.txtTxWatchdogPeriods4.Size = New System.Drawing.Size(43, 20)
        Me.txtTxWatchdogPeriods4.TabIndex = 13
        Me.txtTxWatchdogPeriods4.Text = "2000"
        Me.txtTxWatchdogPeriods4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label479
        '
        Me.Label479.AutoSize = True
        Me.Label479.Location = New System.Drawing.Point(14, 135)
        Me.Label479.Name = "Label479"
        Me.Label479.Size = New System.Drawing.Size(79, 13)
        Me.Label479.TabIndex = 12
        Me.Label479.Text = "Tx WD Periods"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Label480)
        Me.GroupBox32.Controls.Add(Me.Label481)
        Me.GroupBox32.Controls.Add(Me.numRxWatchdogDLC4)
        Me.GroupBox32.Controls.Add(Me.Label482)
        Me.GroupBox32.Controls.Add(Me.chkUseRxWatchdogAsSync4)
        Me.GroupBox32.Controls.Add(Me.txtRxWatchdogCANID4)
        Me.GroupBox32.Controls.Add(Me.Label483)
        Me.GroupBox32.Controls.Add(Me.chkRxWatchdogEnable4)
        Me.GroupBox32.Controls.Add(Me.Label484)
        Me.GroupBox32.Controls.Add(Me.Label485)
        Me.GroupBox32.Controls.Add(Me.cmbRxWatchdogValueStartPos4)
        Me.GroupBox32.Controls.Add(Me.cmbRxWatchdogValueLength4)
        Me.GroupBox32.Controls.Add(Me.cmbRxWatchdogMode4)
        Me.GroupBox32.Controls.Add(Me.txtRxWatchdogPeriods4)
        Me.GroupBox32.Controls.Add(Me.Label535)
        Me.GroupBox32.Location = New System.Drawing.Point(564, 61)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(255, 158)
        Me.GroupBox32.TabIndex = 21
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Received Watchdog"
        '
        'Label480
        '
        Me.Label480.AutoSize = True
        Me.Label480.Location = New System.Drawing.Point(12, 115)
        Me.Label480.Name = "Label480"
        Me.Label480.Size = New System.Drawing.Size(171, 13)
        Me.Label480.TabIndex = 20
        Me.Label480.Text = "Rx Watchdog Value Start Position:"
        '
        'Label481
        '
        Me.Label481.AutoSize = True
        Me.Label481.Location = New System.Drawing.Point(12, 92)
        Me.Label481.Name = "Label481"
        Me.Label481.Size = New System.Drawing.Size(135, 13)
        Me.Label481.TabIndex = 20
        Me.Label481.Text = "Rx Watchdog Value length"
        '
        'numRxWatchdogDLC4
        '
        Me.numRxWatchdogDLC4.Enabled = False
        Me.numRxWatchdogDLC4.Location = New System.Drawing.Point(48, 60)
        Me.numRxWatchdogDLC4.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numRxWatchdogDLC4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRxWatchdogDLC4.Name = "numRxWatchdogDLC4"
        Me.numRxWatchdogDLC4.Size = New System.Drawing.Size(42, 20)
        Me.numRxWatchdogDLC4.TabIndex = 19
        Me.numRxWatchdogDLC4.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label482
        '
        Me.Label482.AutoSize = True
        Me.Label482.Location = New System.Drawing.Point(13, 62)
        Me.Label482.Name = "Label482"
        Me.Label482.Size = New System.Drawing.Size(31, 13)
        Me.Label482.TabIndex = 18
        Me.Label482.Text = "DLC:"
        '
        'chkUseRxWatchdogAsSync4
        '
        Me.chkUseRxWatchdogAsSync4.AutoSize = True
        Me.chkUseRxWatchdogAsSync4.Enabled = False
        Me.chkUseRxWatchdogAsSync4.Location = New System.Drawing.Point(159, 18)
        Me.chkUseRxWatchdogAsSync4.Name = "chkUseRxWatchdogAsSync4"
        Me.chkUseRxWatchdogAsSync4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseRxWatchdogAsSync4.Size = New System.Drawing.Size(94, 17)
        Me.chkUseRxWatchdogAsSync4.TabIndex = 17
        Me.chkUseRxWatchdogAsSync4.Text = "Use it as Sync"
        Me.chkUseRxWatchdogAsSync4.UseVisualStyleBackColor = True
        '
        'txtRxWatchdogCANID4
        '
        Me.txtRxWatchdogCANID4.Enabled = False
        Me.txtRxWatchdogCANID4.Location = New System.Drawing.Point(129, 37)
        Me.txtRxWatchdogCANID4.Name = "txtRxWatchdogCANID4"
        Me.txtRxWatchdogCANID4.Size = New System.Drawing.Size(94, 20)
        Me.txtRxWatchdogCANID4.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtRxWatchdogCANID4, "Hex value for CAN ID")
        '
        'Label483
        '
        Me.Label483.AutoSize = True
        Me.Label483.Location = New System.Drawing.Point(10, 40)
        Me.Label483.Name = "Label483"
        Me.Label483.Size = New System.Drawing.Size(115, 13)
        Me.Label483.TabIndex = 15
        Me.Label483.Text = "Rx Watchdog CAN ID:"
        '
        'chkRxWatchdogEnable4
        '
        Me.chkRxWatchdogEnable4.AutoSize = True
        Me.chkRxWatchdogEnable4.Location = New System.Drawing.Point(6, 18)
        Me.chkRxWatchdogEnable4.Name = "chkRxWatchdogEnable4"
        Me.chkRxWatchdogEnable4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRxWatchdogEnable4.Size = New System.Drawing.Size(128, 17)
        Me.chkRxWatchdogEnable4.TabIndex = 9
        Me.chkRxWatchdogEnable4.Text = "Rx Watchdog Enable"
        Me.chkRxWatchdogEnable4.UseVisualStyleBackColor = True
        '
        'Label484
        '
        Me.Label484.AutoSize = True
        Me.Label484.Location = New System.Drawing.Point(88, 62)
        Me.Label484.Name = "Label484"
        Me.Label484.Size = New System.Drawing.Size(103, 13)
        Me.Label484.TabIndex = 10
        Me.Label484.Text = "Rx Watchdog Mode"
        '
        'Label485
        '
        Me.Label485.AutoSize = True
        Me.Label485.Location = New System.Drawing.Point(150, 135)
        Me.Label485.Name = "Label485"
        Me.Label485.Size = New System.Drawing.Size(20, 13)
        Me.Label485.TabIndex = 14
        Me.Label485.Text = "ms"
        '
        'cmbRxWatchdogValueStartPos4
        '
        Me.cmbRxWatchdogValueStartPos4.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbRxWatchdogValueStartPos4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueStartPos4.Enabled = False
        Me.cmbRxWatchdogValueStartPos4.FormattingEnabled = True
        Me.cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbRxWatchdogValueStartPos4.Location = New System.Drawing.Point(189, 112)
        Me.cmbRxWatchdogValueStartPos4.Name = "cmbRxWatchdogValueStartPos4"
        Me.cmbRxWatchdogValueStartPos4.Size = New System.Drawing.Size(60, 21)
        Me.cmbRxWatchdogValueStartPos4.TabIndex = 11
        '
        'cmbRxWatchdogValueLength4
        '
        Me.cmbRxWatchdogValueLength4.AutoCompleteCustomSource.AddRange(New String() {"1 byte", "2 bytes", "4 bytes", "8 bytes"})
        Me.cmbRxWatchdogValueLength4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogValueLength4.Enabled = False
        Me.cmbRxWatchdogValueLength4.FormattingEnabled = True
        Me.cmbRxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
        Me.cmbRxWatchdogValueLength4.Location = New System.Drawing.Point(153, 86)
        Me.cmbRxWatchdogValueLength4.Name = "cmbRxWatchdogValueLength4"
        Me.cmbRxWatchdogValueLength4.Size = New System.Drawing.Size(96, 21)
        Me.cmbRxWatchdogValueLength4.TabIndex = 11
        '
        'cmbRxWatchdogMode4
        '
        Me.cmbRxWatchdogMode4.AutoCompleteCustomSource.AddRange(New String() {"Mode 0", "Mode 1", "Mode 2"})
        Me.cmbRxWatchdogMode4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxWatchdogMode4.Enabled = False
        Me.cmbRxWatchdogMode4.FormattingEnabled = True
        Me.cmbRxWatchdogMode4.Items.AddRange(New Object() {"Mode0", "Mode1", "Mode2"})
        Me.cmbRxWatchdogMode4.Location = New System.Drawing.Point(192, 59)
        Me.cmbRxWatchdogMode4.Name = "cmbRxWatchdogMode4"
        Me.cmbRxWatchdogMode4.Size = New System.Drawing.Size(61, 21)
        Me.cmbRxWatchdogMode4.TabIndex = 11
        '
        'txtRxWatchdogPeriods4
        '
        Me.txtRxWatchdogPeriods4.Enabled = False
        Me.txtRxWatchdogPeriods4.Location = New System.Drawing.Point(101, 132)
        Me.txtRxWatchdogPeriods4.Name = "txtRxWatchdogPeriods4"
        Me.txtRxWatchdogPeriods4.Size = New System.Drawing.Size(43, 20)
        Me.txtRxWatchdogPeriods4.TabIndex = 13
        Me.txtRxWatchdogPeriods4.Text = "2000"
        Me.txtRxWatchdogPeriods4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label535
        '
        Me.Label535.AutoSize = True
        Me.Label535.Location = New System.Drawing.Point(14, 135)
        Me.Label535.Name = "Label535"
        Me.Label535.Size = New System.Drawing.Size(80, 13)
        Me.Label535.TabIndex = 12
        Me.Label535.Text = "Rx WD Periods"
        '
        'Label536
        '
        Me.Label536.AutoSize = True
        Me.Label536.Location = New System.Drawing.Point(6, 10)
        Me.Label536.Name = "Label536"
        Me.Label536.Size = New System.Drawing.Size(143, 13)
        Me.Label536.TabIndex = 19
        Me.Label536.Text = "Simulated Device 4 Settings:"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 6
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID1_4, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label537, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID1_4, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label538, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID2_4, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label539, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label540, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label541, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.Label542, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.Label543, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.Label544, 0, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.Label545, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label546, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.Label547, 0, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Label548, 0, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.Label549, 0, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.Label550, 0, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID3_4, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID4_4, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID5_4, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID6_4, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID7_4, 1, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID8_4, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID9_4, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID10_4, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID11_4, 1, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID12_4, 1, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID13_4, 1, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID14_4, 1, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID15_4, 1, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.Label551, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label552, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label553, 3, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label554, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label555, 3, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.Label556, 3, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.Label557, 3, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID16_4, 4, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label558, 3, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.Label559, 3, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.Label560, 3, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.Label561, 3, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label562, 3, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.Label563, 3, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Label564, 3, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.Label565, 3, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.Label566, 0, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID17_4, 4, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID18_4, 4, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID19_4, 4, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID20_4, 4, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID21_4, 4, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID22_4, 4, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID23_4, 4, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID24_4, 4, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID25_4, 4, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID26_4, 4, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID27_4, 4, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID28_4, 4, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID29_4, 4, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.txtReceiveCANID30_4, 4, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID2_4, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID3_4, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID4_4, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID5_4, 2, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID6_4, 2, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID7_4, 2, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID8_4, 2, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID9_4, 2, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID10_4, 2, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID11_4, 2, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID12_4, 2, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID13_4, 2, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID14_4, 2, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID15_4, 2, 14)
    End Sub

End Class
