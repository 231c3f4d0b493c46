Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart17()
        GroupBox18.Controls.Add(Me.chkTPDO12_HW2)
        GroupBox18.Controls.Add(Me.chkTPDO11_HW2)
        GroupBox18.Controls.Add(Me.chkTPDO10_HW2)
        GroupBox18.Controls.Add(Me.chkTPDO9_HW2)
        GroupBox18.Controls.Add(Me.chkTPDO2_HW2)
        GroupBox18.Controls.Add(Me.chkTPDO1_HW2)
        GroupBox18.Controls.Add(Me.Label343)
        GroupBox18.Controls.Add(Me.Label344)
        GroupBox18.Controls.Add(Me.txtTPDO16_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO8_COBID2)
        GroupBox18.Controls.Add(Me.Label345)
        GroupBox18.Controls.Add(Me.txtTPDO15_COBID2)
        GroupBox18.Controls.Add(Me.Label346)
        GroupBox18.Controls.Add(Me.Label347)
        GroupBox18.Controls.Add(Me.txtTPDO7_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO14_COBID2)
        GroupBox18.Controls.Add(Me.Label348)
        GroupBox18.Controls.Add(Me.Label349)
        GroupBox18.Controls.Add(Me.txtTPDO6_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO13_COBID2)
        GroupBox18.Controls.Add(Me.Label350)
        GroupBox18.Controls.Add(Me.txtTPDO9_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO5_COBID2)
        GroupBox18.Controls.Add(Me.Label351)
        GroupBox18.Controls.Add(Me.txtTPDO1_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO10_COBID2)
        GroupBox18.Controls.Add(Me.Label352)
        GroupBox18.Controls.Add(Me.Label353)
        GroupBox18.Controls.Add(Me.txtTPDO2_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO11_COBID2)
        GroupBox18.Controls.Add(Me.Label354)
        GroupBox18.Controls.Add(Me.Label355)
        GroupBox18.Controls.Add(Me.txtTPDO3_COBID2)
        GroupBox18.Controls.Add(Me.txtTPDO12_COBID2)
        GroupBox18.Controls.Add(Me.Label356)
        GroupBox18.Controls.Add(Me.Label357)
        GroupBox18.Controls.Add(Me.txtTPDO4_COBID2)
        GroupBox18.Controls.Add(Me.Label358)
        GroupBox18.Location = New System.Drawing.Point(422, 93)
        GroupBox18.Name = "GroupBox18"
        GroupBox18.Size = New System.Drawing.Size(373, 244)
        GroupBox18.TabIndex = 23
        GroupBox18.TabStop = False
        GroupBox18.Text = "TPDO"
        '
        'chkTPDO8_HW2
        '
        Me.chkTPDO8_HW2.AutoSize = True
        Me.chkTPDO8_HW2.Location = New System.Drawing.Point(143, 208)
        Me.chkTPDO8_HW2.Name = "chkTPDO8_HW2"
        Me.chkTPDO8_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO8_HW2.TabIndex = 14
        Me.chkTPDO8_HW2.Text = "HW"
        Me.chkTPDO8_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO7_HW2
        '
        Me.chkTPDO7_HW2.AutoSize = True
        Me.chkTPDO7_HW2.Location = New System.Drawing.Point(143, 185)
        Me.chkTPDO7_HW2.Name = "chkTPDO7_HW2"
        Me.chkTPDO7_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO7_HW2.TabIndex = 14
        Me.chkTPDO7_HW2.Text = "HW"
        Me.chkTPDO7_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO6_HW2
        '
        Me.chkTPDO6_HW2.AutoSize = True
        Me.chkTPDO6_HW2.Location = New System.Drawing.Point(143, 159)
        Me.chkTPDO6_HW2.Name = "chkTPDO6_HW2"
        Me.chkTPDO6_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO6_HW2.TabIndex = 14
        Me.chkTPDO6_HW2.Text = "HW"
        Me.chkTPDO6_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO5_HW2
        '
        Me.chkTPDO5_HW2.AutoSize = True
        Me.chkTPDO5_HW2.Location = New System.Drawing.Point(143, 133)
        Me.chkTPDO5_HW2.Name = "chkTPDO5_HW2"
        Me.chkTPDO5_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO5_HW2.TabIndex = 14
        Me.chkTPDO5_HW2.Text = "HW"
        Me.chkTPDO5_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO4_HW2
        '
        Me.chkTPDO4_HW2.AutoSize = True
        Me.chkTPDO4_HW2.Location = New System.Drawing.Point(143, 104)
        Me.chkTPDO4_HW2.Name = "chkTPDO4_HW2"
        Me.chkTPDO4_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO4_HW2.TabIndex = 14
        Me.chkTPDO4_HW2.Text = "HW"
        Me.chkTPDO4_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO3_HW2
        '
        Me.chkTPDO3_HW2.AutoSize = True
        Me.chkTPDO3_HW2.Location = New System.Drawing.Point(143, 77)
        Me.chkTPDO3_HW2.Name = "chkTPDO3_HW2"
        Me.chkTPDO3_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO3_HW2.TabIndex = 14
        Me.chkTPDO3_HW2.Text = "HW"
        Me.chkTPDO3_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO16_HW2
        '
        Me.chkTPDO16_HW2.AutoSize = True
        Me.chkTPDO16_HW2.Location = New System.Drawing.Point(323, 208)
        Me.chkTPDO16_HW2.Name = "chkTPDO16_HW2"
        Me.chkTPDO16_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO16_HW2.TabIndex = 14
        Me.chkTPDO16_HW2.Text = "HW"
        Me.chkTPDO16_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO15_HW2
        '
        Me.chkTPDO15_HW2.AutoSize = True
        Me.chkTPDO15_HW2.Location = New System.Drawing.Point(323, 184)
        Me.chkTPDO15_HW2.Name = "chkTPDO15_HW2"
        Me.chkTPDO15_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO15_HW2.TabIndex = 14
        Me.chkTPDO15_HW2.Text = "HW"
        Me.chkTPDO15_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO14_HW2
        '
        Me.chkTPDO14_HW2.AutoSize = True
        Me.chkTPDO14_HW2.Location = New System.Drawing.Point(323, 158)
        Me.chkTPDO14_HW2.Name = "chkTPDO14_HW2"
        Me.chkTPDO14_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO14_HW2.TabIndex = 14
        Me.chkTPDO14_HW2.Text = "HW"
        Me.chkTPDO14_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO13_HW2
        '
        Me.chkTPDO13_HW2.AutoSize = True
        Me.chkTPDO13_HW2.Location = New System.Drawing.Point(323, 131)
        Me.chkTPDO13_HW2.Name = "chkTPDO13_HW2"
        Me.chkTPDO13_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO13_HW2.TabIndex = 14
        Me.chkTPDO13_HW2.Text = "HW"
        Me.chkTPDO13_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO12_HW2
        '
        Me.chkTPDO12_HW2.AutoSize = True
        Me.chkTPDO12_HW2.Location = New System.Drawing.Point(323, 102)
        Me.chkTPDO12_HW2.Name = "chkTPDO12_HW2"
        Me.chkTPDO12_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO12_HW2.TabIndex = 14
        Me.chkTPDO12_HW2.Text = "HW"
        Me.chkTPDO12_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO11_HW2
        '
        Me.chkTPDO11_HW2.AutoSize = True
        Me.chkTPDO11_HW2.Location = New System.Drawing.Point(323, 75)
        Me.chkTPDO11_HW2.Name = "chkTPDO11_HW2"
        Me.chkTPDO11_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO11_HW2.TabIndex = 14
        Me.chkTPDO11_HW2.Text = "HW"
        Me.chkTPDO11_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO10_HW2
        '
        Me.chkTPDO10_HW2.AutoSize = True
        Me.chkTPDO10_HW2.Location = New System.Drawing.Point(323, 51)
        Me.chkTPDO10_HW2.Name = "chkTPDO10_HW2"
        Me.chkTPDO10_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO10_HW2.TabIndex = 14
        Me.chkTPDO10_HW2.Text = "HW"
        Me.chkTPDO10_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO9_HW2
        '
        Me.chkTPDO9_HW2.AutoSize = True
        Me.chkTPDO9_HW2.Location = New System.Drawing.Point(324, 26)
        Me.chkTPDO9_HW2.Name = "chkTPDO9_HW2"
        Me.chkTPDO9_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO9_HW2.TabIndex = 14
        Me.chkTPDO9_HW2.Text = "HW"
        Me.chkTPDO9_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO2_HW2
        '
        Me.chkTPDO2_HW2.AutoSize = True
        Me.chkTPDO2_HW2.Location = New System.Drawing.Point(143, 51)
        Me.chkTPDO2_HW2.Name = "chkTPDO2_HW2"
        Me.chkTPDO2_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO2_HW2.TabIndex = 14
        Me.chkTPDO2_HW2.Text = "HW"
        Me.chkTPDO2_HW2.UseVisualStyleBackColor = True
        '
        'chkTPDO1_HW2
        '
        Me.chkTPDO1_HW2.AutoSize = True
        Me.chkTPDO1_HW2.Location = New System.Drawing.Point(143, 26)
        Me.chkTPDO1_HW2.Name = "chkTPDO1_HW2"
        Me.chkTPDO1_HW2.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO1_HW2.TabIndex = 14
        Me.chkTPDO1_HW2.Text = "HW"
        Me.chkTPDO1_HW2.UseVisualStyleBackColor = True
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.Location = New System.Drawing.Point(200, 51)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(52, 13)
        Me.Label343.TabIndex = 4
        Me.Label343.Text = "TPDO10:"
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.Location = New System.Drawing.Point(17, 52)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(46, 13)
        Me.Label344.TabIndex = 4
        Me.Label344.Text = "TPDO2:"
        '
        'txtTPDO16_COBID2
        '
        Me.txtTPDO16_COBID2.Location = New System.Drawing.Point(260, 207)
        Me.txtTPDO16_COBID2.Name = "txtTPDO16_COBID2"
        Me.txtTPDO16_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO16_COBID2.TabIndex = 10
        '
        'txtTPDO8_COBID2
        '
        Me.txtTPDO8_COBID2.Location = New System.Drawing.Point(77, 208)
        Me.txtTPDO8_COBID2.Name = "txtTPDO8_COBID2"
        Me.txtTPDO8_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO8_COBID2.TabIndex = 10
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.Location = New System.Drawing.Point(200, 25)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(46, 13)
        Me.Label345.TabIndex = 4
        Me.Label345.Text = "TPDO9:"
        '
        'txtTPDO15_COBID2
        '
        Me.txtTPDO15_COBID2.Location = New System.Drawing.Point(260, 181)
        Me.txtTPDO15_COBID2.Name = "txtTPDO15_COBID2"
        Me.txtTPDO15_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO15_COBID2.TabIndex = 11
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.Location = New System.Drawing.Point(17, 26)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(46, 13)
        Me.Label346.TabIndex = 4
        Me.Label346.Text = "TPDO1:"
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(200, 77)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(52, 13)
        Me.Label347.TabIndex = 4
        Me.Label347.Text = "TPDO11:"
        '
        'txtTPDO7_COBID2
        '
        Me.txtTPDO7_COBID2.Location = New System.Drawing.Point(77, 182)
        Me.txtTPDO7_COBID2.Name = "txtTPDO7_COBID2"
        Me.txtTPDO7_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO7_COBID2.TabIndex = 11
        '
        'txtTPDO14_COBID2
        '
        Me.txtTPDO14_COBID2.Location = New System.Drawing.Point(260, 155)
        Me.txtTPDO14_COBID2.Name = "txtTPDO14_COBID2"
        Me.txtTPDO14_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO14_COBID2.TabIndex = 12
        '
        'Label348
        '
        Me.Label348.AutoSize = True
        Me.Label348.Location = New System.Drawing.Point(17, 78)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(46, 13)
        Me.Label348.TabIndex = 4
        Me.Label348.Text = "TPDO3:"
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(200, 103)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(52, 13)
        Me.Label349.TabIndex = 4
        Me.Label349.Text = "TPDO12:"
        '
        'txtTPDO6_COBID2
        '
        Me.txtTPDO6_COBID2.Location = New System.Drawing.Point(77, 156)
        Me.txtTPDO6_COBID2.Name = "txtTPDO6_COBID2"
        Me.txtTPDO6_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO6_COBID2.TabIndex = 12
        '
        'txtTPDO13_COBID2
        '
        Me.txtTPDO13_COBID2.Location = New System.Drawing.Point(260, 129)
        Me.txtTPDO13_COBID2.Name = "txtTPDO13_COBID2"
        Me.txtTPDO13_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO13_COBID2.TabIndex = 13
        '
        'Label350
        '
        Me.Label350.AutoSize = True
        Me.Label350.Location = New System.Drawing.Point(17, 104)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New System.Drawing.Size(46, 13)
        Me.Label350.TabIndex = 4
        Me.Label350.Text = "TPDO4:"
        '
        'txtTPDO9_COBID2
        '
        Me.txtTPDO9_COBID2.Location = New System.Drawing.Point(260, 22)
        Me.txtTPDO9_COBID2.Name = "txtTPDO9_COBID2"
        Me.txtTPDO9_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO9_COBID2.TabIndex = 5
        '
        'txtTPDO5_COBID2
        '
        Me.txtTPDO5_COBID2.Location = New System.Drawing.Point(77, 130)
        Me.txtTPDO5_COBID2.Name = "txtTPDO5_COBID2"
        Me.txtTPDO5_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO5_COBID2.TabIndex = 13
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.Location = New System.Drawing.Point(200, 210)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(52, 13)
        Me.Label351.TabIndex = 6
        Me.Label351.Text = "TPDO16:"
        '
        'txtTPDO1_COBID2
        '
        Me.txtTPDO1_COBID2.Enabled = False
        Me.txtTPDO1_COBID2.Location = New System.Drawing.Point(77, 23)
        Me.txtTPDO1_COBID2.Name = "txtTPDO1_COBID2"
        Me.txtTPDO1_COBID2.ReadOnly = True
        Me.txtTPDO1_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO1_COBID2.TabIndex = 5
        '
        'txtTPDO10_COBID2
        '
        Me.txtTPDO10_COBID2.Location = New System.Drawing.Point(260, 48)
        Me.txtTPDO10_COBID2.Name = "txtTPDO10_COBID2"
        Me.txtTPDO10_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO10_COBID2.TabIndex = 5
        '
        'Label352
        '
        Me.Label352.AutoSize = True
        Me.Label352.Location = New System.Drawing.Point(17, 211)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(46, 13)
        Me.Label352.TabIndex = 6
        Me.Label352.Text = "TPDO8:"
        '
        'Label353
        '
        Me.Label353.AutoSize = True
        Me.Label353.Location = New System.Drawing.Point(200, 184)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(52, 13)
        Me.Label353.TabIndex = 7
        Me.Label353.Text = "TPDO15:"
        '
        'txtTPDO2_COBID2
        '
        Me.txtTPDO2_COBID2.Enabled = False
        Me.txtTPDO2_COBID2.Location = New System.Drawing.Point(77, 49)
        Me.txtTPDO2_COBID2.Name = "txtTPDO2_COBID2"
        Me.txtTPDO2_COBID2.ReadOnly = True
        Me.txtTPDO2_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO2_COBID2.TabIndex = 5
        '
        'txtTPDO11_COBID2
        '
        Me.txtTPDO11_COBID2.Location = New System.Drawing.Point(260, 74)
        Me.txtTPDO11_COBID2.Name = "txtTPDO11_COBID2"
        Me.txtTPDO11_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO11_COBID2.TabIndex = 5
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.Location = New System.Drawing.Point(17, 185)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(46, 13)
        Me.Label354.TabIndex = 7
        Me.Label354.Text = "TPDO7:"
        '
        'Label355
        '
        Me.Label355.AutoSize = True
        Me.Label355.Location = New System.Drawing.Point(200, 158)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(52, 13)
        Me.Label355.TabIndex = 8
        Me.Label355.Text = "TPDO14:"
        '
        'txtTPDO3_COBID2
        '
        Me.txtTPDO3_COBID2.Enabled = False
        Me.txtTPDO3_COBID2.Location = New System.Drawing.Point(77, 75)
        Me.txtTPDO3_COBID2.Name = "txtTPDO3_COBID2"
        Me.txtTPDO3_COBID2.ReadOnly = True
        Me.txtTPDO3_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO3_COBID2.TabIndex = 5
        '
        'txtTPDO12_COBID2
        '
        Me.txtTPDO12_COBID2.Location = New System.Drawing.Point(260, 100)
        Me.txtTPDO12_COBID2.Name = "txtTPDO12_COBID2"
        Me.txtTPDO12_COBID2.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO12_COBID2.TabIndex = 5
        '
        'Label356
        '
        Me.Label356.AutoSize = True
        Me.Label356.Location = New System.Drawing.Point(17, 159)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(46, 13)
        Me.Label356.TabIndex = 8
        Me.Label356.Text = "TPDO6:"
        '
        'Label357
        '
        Me.Label357.AutoSize = True
        Me.Label357.Location = New System.Drawing.Point(200, 132)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(52, 13)
        Me.Label357.TabIndex = 9
        Me.Label357.Text = "TPDO13:"
        '
        'txtTPDO4_COBID2
        '
        Me.txtTPDO4_COBID2.Enabled = False
        Me.txtTPDO4_COBID2.Location = New System.Drawing.Point(77, 101)
        Me.txtTPDO4_COBID2.Name = "txtTPDO4_COBID2"
        Me.txtTPDO4_COBID2.ReadOnly = True
        Me.txtTPDO4_COBID2.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO4_COBID2.TabIndex = 5
        '
        'Label358
        '
        Me.Label358.AutoSize = True
        Me.Label358.Location = New System.Drawing.Point(17, 133)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(46, 13)
        Me.Label358.TabIndex = 9
        Me.Label358.Text = "TPDO5:"
        '
        'GroupBox19
        '
        GroupBox19.Controls.Add(Me.Label359)
        GroupBox19.Controls.Add(Me.Label360)
        GroupBox19.Controls.Add(Me.txtRPDO16_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO8_COBID2)
        GroupBox19.Controls.Add(Me.Label361)
        GroupBox19.Controls.Add(Me.txtRPDO15_COBID2)
        GroupBox19.Controls.Add(Me.Label362)
        GroupBox19.Controls.Add(Me.Label363)
        GroupBox19.Controls.Add(Me.txtRPDO7_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO14_COBID2)
        GroupBox19.Controls.Add(Me.Label364)
        GroupBox19.Controls.Add(Me.Label365)
        GroupBox19.Controls.Add(Me.txtRPDO6_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO13_COBID2)
        GroupBox19.Controls.Add(Me.Label366)
        GroupBox19.Controls.Add(Me.txtRPDO9_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO5_COBID2)
        GroupBox19.Controls.Add(Me.Label367)
        GroupBox19.Controls.Add(Me.txtRPDO1_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO10_COBID2)
        GroupBox19.Controls.Add(Me.Label368)
        GroupBox19.Controls.Add(Me.Label369)
        GroupBox19.Controls.Add(Me.txtRPDO2_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO11_COBID2)
        GroupBox19.Controls.Add(Me.Label370)
        GroupBox19.Controls.Add(Me.Label371)
        GroupBox19.Controls.Add(Me.txtRPDO3_COBID2)
        GroupBox19.Controls.Add(Me.txtRPDO12_COBID2)
        GroupBox19.Controls.Add(Me.Label372)
        GroupBox19.Controls.Add(Me.Label373)
        GroupBox19.Controls.Add(Me.txtRPDO4_COBID2)
        GroupBox19.Controls.Add(Me.Label374)
        GroupBox19.Location = New System.Drawing.Point(39, 93)
        GroupBox19.Name = "GroupBox19"
        GroupBox19.Size = New System.Drawing.Size(350, 244)
        GroupBox19.TabIndex = 24
        GroupBox19.TabStop = False
        GroupBox19.Text = "RPDO"
        '
        'Label359
        '
        Me.Label359.AutoSize = True
        Me.Label359.Location = New System.Drawing.Point(209, 49)
        Me.Label359.Name = "Label359"
        Me.Label359.Size = New System.Drawing.Size(53, 13)
        Me.Label359.TabIndex = 4
        Me.Label359.Text = "RPDO10:"
        '
        'Label360
        '
        Me.Label360.AutoSize = True
        Me.Label360.Location = New System.Drawing.Point(17, 52)
        Me.Label360.Name = "Label360"
        Me.Label360.Size = New System.Drawing.Size(47, 13)
        Me.Label360.TabIndex = 4
        Me.Label360.Text = "RPDO2:"
        '
        'txtRPDO16_COBID2
        '
        Me.txtRPDO16_COBID2.Location = New System.Drawing.Point(269, 205)
        Me.txtRPDO16_COBID2.Name = "txtRPDO16_COBID2"
        Me.txtRPDO16_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO16_COBID2.TabIndex = 10
        '
        'txtRPDO8_COBID2
        '
        Me.txtRPDO8_COBID2.Location = New System.Drawing.Point(77, 208)
        Me.txtRPDO8_COBID2.Name = "txtRPDO8_COBID2"
        Me.txtRPDO8_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO8_COBID2.TabIndex = 10
        '
        'Label361
        '
        Me.Label361.AutoSize = True
        Me.Label361.Location = New System.Drawing.Point(209, 23)
        Me.Label361.Name = "Label361"
        Me.Label361.Size = New System.Drawing.Size(47, 13)
        Me.Label361.TabIndex = 4
        Me.Label361.Text = "RPDO9:"
        '
        'txtRPDO15_COBID2
        '
        Me.txtRPDO15_COBID2.Location = New System.Drawing.Point(269, 179)
        Me.txtRPDO15_COBID2.Name = "txtRPDO15_COBID2"
        Me.txtRPDO15_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO15_COBID2.TabIndex = 11
        '
        'Label362
        '
        Me.Label362.AutoSize = True
        Me.Label362.Location = New System.Drawing.Point(17, 26)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(47, 13)
        Me.Label362.TabIndex = 4
        Me.Label362.Text = "RPDO1:"
        '
        'Label363
        '
        Me.Label363.AutoSize = True
        Me.Label363.Location = New System.Drawing.Point(209, 75)
        Me.Label363.Name = "Label363"
        Me.Label363.Size = New System.Drawing.Size(53, 13)
        Me.Label363.TabIndex = 4
        Me.Label363.Text = "RPDO11:"
        '
        'txtRPDO7_COBID2
        '
        Me.txtRPDO7_COBID2.Location = New System.Drawing.Point(77, 182)
        Me.txtRPDO7_COBID2.Name = "txtRPDO7_COBID2"
        Me.txtRPDO7_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO7_COBID2.TabIndex = 11
        '
        'txtRPDO14_COBID2
        '
        Me.txtRPDO14_COBID2.Location = New System.Drawing.Point(269, 153)
        Me.txtRPDO14_COBID2.Name = "txtRPDO14_COBID2"
        Me.txtRPDO14_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO14_COBID2.TabIndex = 12
        '
        'Label364
        '
        Me.Label364.AutoSize = True
        Me.Label364.Location = New System.Drawing.Point(17, 78)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(47, 13)
        Me.Label364.TabIndex = 4
        Me.Label364.Text = "RPDO3:"
        '
        'Label365
        '
        Me.Label365.AutoSize = True
        Me.Label365.Location = New System.Drawing.Point(209, 101)
        Me.Label365.Name = "Label365"
        Me.Label365.Size = New System.Drawing.Size(53, 13)
        Me.Label365.TabIndex = 4
        Me.Label365.Text = "RPDO12:"
        '
        'txtRPDO6_COBID2
        '
        Me.txtRPDO6_COBID2.Location = New System.Drawing.Point(77, 156)
        Me.txtRPDO6_COBID2.Name = "txtRPDO6_COBID2"
        Me.txtRPDO6_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO6_COBID2.TabIndex = 12
        '
        'txtRPDO13_COBID2
        '
        Me.txtRPDO13_COBID2.Location = New System.Drawing.Point(269, 127)
        Me.txtRPDO13_COBID2.Name = "txtRPDO13_COBID2"
        Me.txtRPDO13_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO13_COBID2.TabIndex = 13
        '
        'Label366
        '
        Me.Label366.AutoSize = True
        Me.Label366.Location = New System.Drawing.Point(17, 104)
        Me.Label366.Name = "Label366"
        Me.Label366.Size = New System.Drawing.Size(47, 13)
        Me.Label366.TabIndex = 4
        Me.Label366.Text = "RPDO4:"
        '
        'txtRPDO9_COBID2
        '
        Me.txtRPDO9_COBID2.Location = New System.Drawing.Point(269, 20)
        Me.txtRPDO9_COBID2.Name = "txtRPDO9_COBID2"
        Me.txtRPDO9_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO9_COBID2.TabIndex = 5
        '
        'txtRPDO5_COBID2
        '
        Me.txtRPDO5_COBID2.Location = New System.Drawing.Point(77, 130)
        Me.txtRPDO5_COBID2.Name = "txtRPDO5_COBID2"
        Me.txtRPDO5_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO5_COBID2.TabIndex = 13
        '
        'Label367
        '
        Me.Label367.AutoSize = True
        Me.Label367.Location = New System.Drawing.Point(209, 208)
        Me.Label367.Name = "Label367"
        Me.Label367.Size = New System.Drawing.Size(53, 13)
        Me.Label367.TabIndex = 6
        Me.Label367.Text = "RPDO16:"
        '
        'txtRPDO1_COBID2
        '
        Me.txtRPDO1_COBID2.Enabled = False
        Me.txtRPDO1_COBID2.Location = New System.Drawing.Point(77, 23)
        Me.txtRPDO1_COBID2.Name = "txtRPDO1_COBID2"
        Me.txtRPDO1_COBID2.ReadOnly = True
        Me.txtRPDO1_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO1_COBID2.TabIndex = 5
        '
        'txtRPDO10_COBID2
        '
        Me.txtRPDO10_COBID2.Location = New System.Drawing.Point(269, 46)
        Me.txtRPDO10_COBID2.Name = "txtRPDO10_COBID2"
        Me.txtRPDO10_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO10_COBID2.TabIndex = 5
        '
        'Label368
        '
        Me.Label368.AutoSize = True
        Me.Label368.Location = New System.Drawing.Point(17, 211)
        Me.Label368.Name = "Label368"
        Me.Label368.Size = New System.Drawing.Size(47, 13)
        Me.Label368.TabIndex = 6
        Me.Label368.Text = "RPDO8:"
        '
        'Label369
        '
        Me.Label369.AutoSize = True
        Me.Label369.Location = New System.Drawing.Point(209, 182)
        Me.Label369.Name = "Label369"
        Me.Label369.Size = New System.Drawing.Size(53, 13)
        Me.Label369.TabIndex = 7
        Me.Label369.Text = "RPDO15:"
        '
        'txtRPDO2_COBID2
        '
        Me.txtRPDO2_COBID2.Enabled = False
        Me.txtRPDO2_COBID2.Location = New System.Drawing.Point(77, 49)
        Me.txtRPDO2_COBID2.Name = "txtRPDO2_COBID2"
        Me.txtRPDO2_COBID2.ReadOnly = True
        Me.txtRPDO2_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO2_COBID2.TabIndex = 5
        '
        'txtRPDO11_COBID2
        '
        Me.txtRPDO11_COBID2.Location = New System.Drawing.Point(269, 72)
        Me.txtRPDO11_COBID2.Name = "txtRPDO11_COBID2"
        Me.txtRPDO11_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO11_COBID2.TabIndex = 5
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Location = New System.Drawing.Point(17, 185)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(47, 13)
        Me.Label370.TabIndex = 7
        Me.Label370.Text = "RPDO7:"
        '
        'Label371
        '
        Me.Label371.AutoSize = True
        Me.Label371.Location = New System.Drawing.Point(209, 156)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(53, 13)
        Me.Label371.TabIndex = 8
        Me.Label371.Text = "RPDO14:"
        '
        'txtRPDO3_COBID2
        '
        Me.txtRPDO3_COBID2.Enabled = False
        Me.txtRPDO3_COBID2.Location = New System.Drawing.Point(77, 75)
        Me.txtRPDO3_COBID2.Name = "txtRPDO3_COBID2"
        Me.txtRPDO3_COBID2.ReadOnly = True
        Me.txtRPDO3_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO3_COBID2.TabIndex = 5
        '
        'txtRPDO12_COBID2
        '
        Me.txtRPDO12_COBID2.Location = New System.Drawing.Point(269, 98)
        Me.txtRPDO12_COBID2.Name = "txtRPDO12_COBID2"
        Me.txtRPDO12_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO12_COBID2.TabIndex = 5
        '
        'Label372
        '
        Me.Label372.AutoSize = True
        Me.Label372.Location = New System.Drawing.Point(17, 159)
        Me.Label372.Name = "Label372"
        Me.Label372.Size = New System.Drawing.Size(47, 13)
        Me.Label372.TabIndex = 8
        Me.Label372.Text = "RPDO6:"
        '
        'Label373
        '
        Me.Label373.AutoSize = True
        Me.Label373.Location = New System.Drawing.Point(209, 130)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(53, 13)
        Me.Label373.TabIndex = 9
        Me.Label373.Text = "RPDO13:"
        '
        'txtRPDO4_COBID2
        '
        Me.txtRPDO4_COBID2.Enabled = False
        Me.txtRPDO4_COBID2.Location = New System.Drawing.Point(77, 101)
        Me.txtRPDO4_COBID2.Name = "txtRPDO4_COBID2"
        Me.txtRPDO4_COBID2.ReadOnly = True
        Me.txtRPDO4_COBID2.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO4_COBID2.TabIndex = 5
        '
        'Label374
        '
        Me.Label374.AutoSize = True
        Me.Label374.Location = New System.Drawing.Point(17, 133)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(47, 13)
        Me.Label374.TabIndex = 9
        Me.Label374.Text = "RPDO5:"
        '
        'cmbTPDO_QTY2
        '
        Me.cmbTPDO_QTY2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTPDO_QTY2.FormattingEnabled = True
        Me.cmbTPDO_QTY2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbTPDO_QTY2.Location = New System.Drawing.Point(687, 52)
        Me.cmbTPDO_QTY2.Name = "cmbTPDO_QTY2"
        Me.cmbTPDO_QTY2.Size = New System.Drawing.Size(69, 21)
        Me.cmbTPDO_QTY2.TabIndex = 21
        '
        'Label375
        '
        Me.Label375.AutoSize = True
        Me.Label375.Location = New System.Drawing.Point(556, 60)
        Me.Label375.Name = "Label375"
        Me.Label375.Size = New System.Drawing.Size(117, 13)
        Me.Label375.TabIndex = 19
        Me.Label375.Text = "Supported TPDO QTY:"
        '
        'cmbRPDO_QTY2
        '
        Me.cmbRPDO_QTY2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRPDO_QTY2.FormattingEnabled = True
        Me.cmbRPDO_QTY2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbRPDO_QTY2.Location = New System.Drawing.Point(432, 52)
        Me.cmbRPDO_QTY2.Name = "cmbRPDO_QTY2"
        Me.cmbRPDO_QTY2.Size = New System.Drawing.Size(69, 21)
        Me.cmbRPDO_QTY2.TabIndex = 22
        '
        'Label468
        '
        Me.Label468.AutoSize = True
        Me.Label468.Location = New System.Drawing.Point(301, 60)
        Me.Label468.Name = "Label468"
        Me.Label468.Size = New System.Drawing.Size(118, 13)
        Me.Label468.TabIndex = 20
        Me.Label468.Text = "Supported RPDO QTY:"
        '
        'txtNodeID2
        '
        Me.txtNodeID2.Location = New System.Drawing.Point(164, 53)
        Me.txtNodeID2.Name = "txtNodeID2"
        Me.txtNodeID2.Size = New System.Drawing.Size(64, 20)
        Me.txtNodeID2.TabIndex = 18
        '
        'Label469
        '
        Me.Label469.AutoSize = True
        Me.Label469.Location = New System.Drawing.Point(94, 60)
        Me.Label469.Name = "Label469"
        Me.Label469.Size = New System.Drawing.Size(47, 13)
        Me.Label469.TabIndex = 17
        Me.Label469.Text = "Node ID"
        '
        'tabDevice3forCANOpen
        '
        Me.tabDevice3forCANOpen.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice3forCANOpen.Controls.Add(Me.Label376)
        Me.tabDevice3forCANOpen.Controls.Add(Me.GroupBox20)
        Me.tabDevice3forCANOpen.Controls.Add(Me.GroupBox21)
        Me.tabDevice3forCANOpen.Controls.Add(Me.cmbTPDO_QTY3)
        Me.tabDevice3forCANOpen.Controls.Add(Me.Label411)
        Me.tabDevice3forCANOpen.Controls.Add(Me.cmbRPDO_QTY3)
        Me.tabDevice3forCANOpen.Controls.Add(Me.Label470)
        Me.tabDevice3forCANOpen.Controls.Add(Me.txtNodeID3)
        Me.tabDevice3forCANOpen.Controls.Add(Me.Label471)
        Me.tabDevice3forCANOpen.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3forCANOpen.Name = "tabDevice3forCANOpen"
        Me.tabDevice3forCANOpen.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice3forCANOpen.TabIndex = 13
        Me.tabDevice3forCANOpen.Text = "Dev3ForCANOpen"
        '
        'Label376
        '
        Me.Label376.AutoSize = True
        Me.Label376.Location = New System.Drawing.Point(18, 23)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New System.Drawing.Size(143, 13)
        Me.Label376.TabIndex = 27
        Me.Label376.Text = "Simulated Device 3 Settings:"
        '
        'GroupBox20
        '
        GroupBox20.Controls.Add(Me.chkTPDO8_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO7_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO6_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO5_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO4_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO3_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO16_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO15_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO14_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO13_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO12_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO11_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO10_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO9_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO2_HW3)
        GroupBox20.Controls.Add(Me.chkTPDO1_HW3)
        GroupBox20.Controls.Add(Me.Label379)
        GroupBox20.Controls.Add(Me.Label380)
        GroupBox20.Controls.Add(Me.txtTPDO16_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO8_COBID3)
        GroupBox20.Controls.Add(Me.Label381)
        GroupBox20.Controls.Add(Me.txtTPDO15_COBID3)
        GroupBox20.Controls.Add(Me.Label382)
        GroupBox20.Controls.Add(Me.Label383)
        GroupBox20.Controls.Add(Me.txtTPDO7_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO14_COBID3)
        GroupBox20.Controls.Add(Me.Label384)
        GroupBox20.Controls.Add(Me.Label385)
        GroupBox20.Controls.Add(Me.txtTPDO6_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO13_COBID3)
        GroupBox20.Controls.Add(Me.Label386)
        GroupBox20.Controls.Add(Me.txtTPDO9_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO5_COBID3)
        GroupBox20.Controls.Add(Me.Label387)
        GroupBox20.Controls.Add(Me.txtTPDO1_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO10_COBID3)
        GroupBox20.Controls.Add(Me.Label388)
        GroupBox20.Controls.Add(Me.Label389)
        GroupBox20.Controls.Add(Me.txtTPDO2_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO11_COBID3)
        GroupBox20.Controls.Add(Me.Label390)
        GroupBox20.Controls.Add(Me.Label391)
        GroupBox20.Controls.Add(Me.txtTPDO3_COBID3)
        GroupBox20.Controls.Add(Me.txtTPDO12_COBID3)
        GroupBox20.Controls.Add(Me.Label392)
        GroupBox20.Controls.Add(Me.Label393)
        GroupBox20.Controls.Add(Me.txtTPDO4_COBID3)
        GroupBox20.Controls.Add(Me.Label394)
        GroupBox20.Location = New System.Drawing.Point(422, 93)
        GroupBox20.Name = "GroupBox20"
        GroupBox20.Size = New System.Drawing.Size(373, 244)
        GroupBox20.TabIndex = 23
        GroupBox20.TabStop = False
        GroupBox20.Text = "TPDO"
        '
        'chkTPDO8_HW3
        '
        Me.chkTPDO8_HW3.AutoSize = True
        Me.chkTPDO8_HW3.Location = New System.Drawing.Point(143, 208)
        Me.chkTPDO8_HW3.Name = "chkTPDO8_HW3"
        Me.chkTPDO8_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO8_HW3.TabIndex = 14
        Me.chkTPDO8_HW3.Text = "HW"
        Me.chkTPDO8_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO7_HW3
        '
        Me.chkTPDO7_HW3.AutoSize = True
        Me.chkTPDO7_HW3.Location = New System.Drawing.Point(143, 185)
        Me.chkTPDO7_HW3.Name = "chkTPDO7_HW3"
        Me.chkTPDO7_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO7_HW3.TabIndex = 14
        Me.chkTPDO7_HW3.Text = "HW"
        Me.chkTPDO7_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO6_HW3
        '
        Me.chkTPDO6_HW3.AutoSize = True
        Me.chkTPDO6_HW3.Location = New System.Drawing.Point(143, 159)
        Me.chkTPDO6_HW3.Name = "chkTPDO6_HW3"
        Me.chkTPDO6_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO6_HW3.TabIndex = 14
        Me.chkTPDO6_HW3.Text = "HW"
        Me.chkTPDO6_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO5_HW3
        '
        Me.chkTPDO5_HW3.AutoSize = True
        Me.chkTPDO5_HW3.Location = New System.Drawing.Point(143, 133)
        Me.chkTPDO5_HW3.Name = "chkTPDO5_HW3"
        Me.chkTPDO5_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO5_HW3.TabIndex = 14
        Me.chkTPDO5_HW3.Text = "HW"
        Me.chkTPDO5_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO4_HW3
        '
        Me.chkTPDO4_HW3.AutoSize = True
        Me.chkTPDO4_HW3.Location = New System.Drawing.Point(143, 104)
        Me.chkTPDO4_HW3.Name = "chkTPDO4_HW3"
        Me.chkTPDO4_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO4_HW3.TabIndex = 14
        Me.chkTPDO4_HW3.Text = "HW"
        Me.chkTPDO4_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO3_HW3
        '
        Me.chkTPDO3_HW3.AutoSize = True
        Me.chkTPDO3_HW3.Location = New System.Drawing.Point(143, 77)
        Me.chkTPDO3_HW3.Name = "chkTPDO3_HW3"
        Me.chkTPDO3_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO3_HW3.TabIndex = 14
        Me.chkTPDO3_HW3.Text = "HW"
        Me.chkTPDO3_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO16_HW3
        '
        Me.chkTPDO16_HW3.AutoSize = True
        Me.chkTPDO16_HW3.Location = New System.Drawing.Point(323, 208)
        Me.chkTPDO16_HW3.Name = "chkTPDO16_HW3"
        Me.chkTPDO16_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO16_HW3.TabIndex = 14
        Me.chkTPDO16_HW3.Text = "HW"
        Me.chkTPDO16_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO15_HW3
        '
        Me.chkTPDO15_HW3.AutoSize = True
        Me.chkTPDO15_HW3.Location = New System.Drawing.Point(323, 185)
        Me.chkTPDO15_HW3.Name = "chkTPDO15_HW3"
        Me.chkTPDO15_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO15_HW3.TabIndex = 14
        Me.chkTPDO15_HW3.Text = "HW"
        Me.chkTPDO15_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO14_HW3
        '
        Me.chkTPDO14_HW3.AutoSize = True
        Me.chkTPDO14_HW3.Location = New System.Drawing.Point(323, 158)
        Me.chkTPDO14_HW3.Name = "chkTPDO14_HW3"
        Me.chkTPDO14_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO14_HW3.TabIndex = 14
        Me.chkTPDO14_HW3.Text = "HW"
        Me.chkTPDO14_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO13_HW3
        '
        Me.chkTPDO13_HW3.AutoSize = True
        Me.chkTPDO13_HW3.Location = New System.Drawing.Point(323, 131)
        Me.chkTPDO13_HW3.Name = "chkTPDO13_HW3"
        Me.chkTPDO13_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO13_HW3.TabIndex = 14
        Me.chkTPDO13_HW3.Text = "HW"
        Me.chkTPDO13_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO12_HW3
        '
        Me.chkTPDO12_HW3.AutoSize = True
        Me.chkTPDO12_HW3.Location = New System.Drawing.Point(323, 101)
        Me.chkTPDO12_HW3.Name = "chkTPDO12_HW3"
        Me.chkTPDO12_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO12_HW3.TabIndex = 14
        Me.chkTPDO12_HW3.Text = "HW"
        Me.chkTPDO12_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO11_HW3
        '
        Me.chkTPDO11_HW3.AutoSize = True
        Me.chkTPDO11_HW3.Location = New System.Drawing.Point(323, 75)
        Me.chkTPDO11_HW3.Name = "chkTPDO11_HW3"
        Me.chkTPDO11_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO11_HW3.TabIndex = 14
        Me.chkTPDO11_HW3.Text = "HW"
        Me.chkTPDO11_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO10_HW3
        '
        Me.chkTPDO10_HW3.AutoSize = True
        Me.chkTPDO10_HW3.Location = New System.Drawing.Point(323, 50)
        Me.chkTPDO10_HW3.Name = "chkTPDO10_HW3"
        Me.chkTPDO10_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO10_HW3.TabIndex = 14
        Me.chkTPDO10_HW3.Text = "HW"
        Me.chkTPDO10_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO9_HW3
        '
        Me.chkTPDO9_HW3.AutoSize = True
        Me.chkTPDO9_HW3.Location = New System.Drawing.Point(324, 26)
        Me.chkTPDO9_HW3.Name = "chkTPDO9_HW3"
        Me.chkTPDO9_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO9_HW3.TabIndex = 14
        Me.chkTPDO9_HW3.Text = "HW"
        Me.chkTPDO9_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO2_HW3
        '
        Me.chkTPDO2_HW3.AutoSize = True
        Me.chkTPDO2_HW3.Location = New System.Drawing.Point(143, 51)
        Me.chkTPDO2_HW3.Name = "chkTPDO2_HW3"
        Me.chkTPDO2_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO2_HW3.TabIndex = 14
        Me.chkTPDO2_HW3.Text = "HW"
        Me.chkTPDO2_HW3.UseVisualStyleBackColor = True
        '
        'chkTPDO1_HW3
        '
        Me.chkTPDO1_HW3.AutoSize = True
        Me.chkTPDO1_HW3.Location = New System.Drawing.Point(143, 26)
        Me.chkTPDO1_HW3.Name = "chkTPDO1_HW3"
        Me.chkTPDO1_HW3.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO1_HW3.TabIndex = 14
        Me.chkTPDO1_HW3.Text = "HW"
        Me.chkTPDO1_HW3.UseVisualStyleBackColor = True
        '
        'Label379
        '
        Me.Label379.AutoSize = True
        Me.Label379.Location = New System.Drawing.Point(200, 51)
        Me.Label379.Name = "Label379"
        Me.Label379.Size = New System.Drawing.Size(52, 13)
        Me.Label379.TabIndex = 4
        Me.Label379.Text = "TPDO10:"
        '
        'Label380
        '
        Me.Label380.AutoSize = True
        Me.Label380.Location = New System.Drawing.Point(17, 52)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(46, 13)
        Me.Label380.TabIndex = 4
        Me.Label380.Text = "TPDO2:"
        '
        'txtTPDO16_COBID3
        '
        Me.txtTPDO16_COBID3.Location = New System.Drawing.Point(260, 207)
        Me.txtTPDO16_COBID3.Name = "txtTPDO16_COBID3"
        Me.txtTPDO16_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO16_COBID3.TabIndex = 10
        '
        'txtTPDO8_COBID3
        '
        Me.txtTPDO8_COBID3.Location = New System.Drawing.Point(77, 208)
        Me.txtTPDO8_COBID3.Name = "txtTPDO8_COBID3"
        Me.txtTPDO8_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO8_COBID3.TabIndex = 10
        '
        'Label381
        '
        Me.Label381.AutoSize = True
        Me.Label381.Location = New System.Drawing.Point(200, 25)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(46, 13)
        Me.Label381.TabIndex = 4
        Me.Label381.Text = "TPDO9:"
        '
        'txtTPDO15_COBID3
        '
        Me.txtTPDO15_COBID3.Location = New System.Drawing.Point(260, 181)
        Me.txtTPDO15_COBID3.Name = "txtTPDO15_COBID3"
        Me.txtTPDO15_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO15_COBID3.TabIndex = 11
        '
        'Label382
        '
        Me.Label382.AutoSize = True
        Me.Label382.Location = New System.Drawing.Point(17, 26)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(46, 13)
        Me.Label382.TabIndex = 4
        Me.Label382.Text = "TPDO1:"
        '
        'Label383
        '
        Me.Label383.AutoSize = True
        Me.Label383.Location = New System.Drawing.Point(200, 77)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(52, 13)
        Me.Label383.TabIndex = 4
        Me.Label383.Text = "TPDO11:"
        '
        'txtTPDO7_COBID3
        '
        Me.txtTPDO7_COBID3.Location = New System.Drawing.Point(77, 182)
        Me.txtTPDO7_COBID3.Name = "txtTPDO7_COBID3"
        Me.txtTPDO7_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO7_COBID3.TabIndex = 11
        '
        'txtTPDO14_COBID3
        '
        Me.txtTPDO14_COBID3.Location = New System.Drawing.Point(260, 155)
        Me.txtTPDO14_COBID3.Name = "txtTPDO14_COBID3"
    End Sub

End Class
