Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart18()
        Me.txtTPDO14_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO14_COBID3.TabIndex = 12
        '
        'Label384
        '
        Me.Label384.AutoSize = True
        Me.Label384.Location = New System.Drawing.Point(17, 78)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(46, 13)
        Me.Label384.TabIndex = 4
        Me.Label384.Text = "TPDO3:"
        '
        'Label385
        '
        Me.Label385.AutoSize = True
        Me.Label385.Location = New System.Drawing.Point(200, 103)
        Me.Label385.Name = "Label385"
        Me.Label385.Size = New System.Drawing.Size(52, 13)
        Me.Label385.TabIndex = 4
        Me.Label385.Text = "TPDO12:"
        '
        'txtTPDO6_COBID3
        '
        Me.txtTPDO6_COBID3.Location = New System.Drawing.Point(77, 156)
        Me.txtTPDO6_COBID3.Name = "txtTPDO6_COBID3"
        Me.txtTPDO6_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO6_COBID3.TabIndex = 12
        '
        'txtTPDO13_COBID3
        '
        Me.txtTPDO13_COBID3.Location = New System.Drawing.Point(260, 129)
        Me.txtTPDO13_COBID3.Name = "txtTPDO13_COBID3"
        Me.txtTPDO13_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO13_COBID3.TabIndex = 13
        '
        'Label386
        '
        Me.Label386.AutoSize = True
        Me.Label386.Location = New System.Drawing.Point(17, 104)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(46, 13)
        Me.Label386.TabIndex = 4
        Me.Label386.Text = "TPDO4:"
        '
        'txtTPDO9_COBID3
        '
        Me.txtTPDO9_COBID3.Location = New System.Drawing.Point(260, 22)
        Me.txtTPDO9_COBID3.Name = "txtTPDO9_COBID3"
        Me.txtTPDO9_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO9_COBID3.TabIndex = 5
        '
        'txtTPDO5_COBID3
        '
        Me.txtTPDO5_COBID3.Location = New System.Drawing.Point(77, 130)
        Me.txtTPDO5_COBID3.Name = "txtTPDO5_COBID3"
        Me.txtTPDO5_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO5_COBID3.TabIndex = 13
        '
        'Label387
        '
        Me.Label387.AutoSize = True
        Me.Label387.Location = New System.Drawing.Point(200, 210)
        Me.Label387.Name = "Label387"
        Me.Label387.Size = New System.Drawing.Size(52, 13)
        Me.Label387.TabIndex = 6
        Me.Label387.Text = "TPDO16:"
        '
        'txtTPDO1_COBID3
        '
        Me.txtTPDO1_COBID3.Enabled = False
        Me.txtTPDO1_COBID3.Location = New System.Drawing.Point(77, 23)
        Me.txtTPDO1_COBID3.Name = "txtTPDO1_COBID3"
        Me.txtTPDO1_COBID3.ReadOnly = True
        Me.txtTPDO1_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO1_COBID3.TabIndex = 5
        '
        'txtTPDO10_COBID3
        '
        Me.txtTPDO10_COBID3.Location = New System.Drawing.Point(260, 48)
        Me.txtTPDO10_COBID3.Name = "txtTPDO10_COBID3"
        Me.txtTPDO10_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO10_COBID3.TabIndex = 5
        '
        'Label388
        '
        Me.Label388.AutoSize = True
        Me.Label388.Location = New System.Drawing.Point(17, 211)
        Me.Label388.Name = "Label388"
        Me.Label388.Size = New System.Drawing.Size(46, 13)
        Me.Label388.TabIndex = 6
        Me.Label388.Text = "TPDO8:"
        '
        'Label389
        '
        Me.Label389.AutoSize = True
        Me.Label389.Location = New System.Drawing.Point(200, 184)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New System.Drawing.Size(52, 13)
        Me.Label389.TabIndex = 7
        Me.Label389.Text = "TPDO15:"
        '
        'txtTPDO2_COBID3
        '
        Me.txtTPDO2_COBID3.Enabled = False
        Me.txtTPDO2_COBID3.Location = New System.Drawing.Point(77, 49)
        Me.txtTPDO2_COBID3.Name = "txtTPDO2_COBID3"
        Me.txtTPDO2_COBID3.ReadOnly = True
        Me.txtTPDO2_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO2_COBID3.TabIndex = 5
        '
        'txtTPDO11_COBID3
        '
        Me.txtTPDO11_COBID3.Location = New System.Drawing.Point(260, 74)
        Me.txtTPDO11_COBID3.Name = "txtTPDO11_COBID3"
        Me.txtTPDO11_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO11_COBID3.TabIndex = 5
        '
        'Label390
        '
        Me.Label390.AutoSize = True
        Me.Label390.Location = New System.Drawing.Point(17, 185)
        Me.Label390.Name = "Label390"
        Me.Label390.Size = New System.Drawing.Size(46, 13)
        Me.Label390.TabIndex = 7
        Me.Label390.Text = "TPDO7:"
        '
        'Label391
        '
        Me.Label391.AutoSize = True
        Me.Label391.Location = New System.Drawing.Point(200, 158)
        Me.Label391.Name = "Label391"
        Me.Label391.Size = New System.Drawing.Size(52, 13)
        Me.Label391.TabIndex = 8
        Me.Label391.Text = "TPDO14:"
        '
        'txtTPDO3_COBID3
        '
        Me.txtTPDO3_COBID3.Enabled = False
        Me.txtTPDO3_COBID3.Location = New System.Drawing.Point(77, 75)
        Me.txtTPDO3_COBID3.Name = "txtTPDO3_COBID3"
        Me.txtTPDO3_COBID3.ReadOnly = True
        Me.txtTPDO3_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO3_COBID3.TabIndex = 5
        '
        'txtTPDO12_COBID3
        '
        Me.txtTPDO12_COBID3.Location = New System.Drawing.Point(260, 100)
        Me.txtTPDO12_COBID3.Name = "txtTPDO12_COBID3"
        Me.txtTPDO12_COBID3.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO12_COBID3.TabIndex = 5
        '
        'Label392
        '
        Me.Label392.AutoSize = True
        Me.Label392.Location = New System.Drawing.Point(17, 159)
        Me.Label392.Name = "Label392"
        Me.Label392.Size = New System.Drawing.Size(46, 13)
        Me.Label392.TabIndex = 8
        Me.Label392.Text = "TPDO6:"
        '
        'Label393
        '
        Me.Label393.AutoSize = True
        Me.Label393.Location = New System.Drawing.Point(200, 132)
        Me.Label393.Name = "Label393"
        Me.Label393.Size = New System.Drawing.Size(52, 13)
        Me.Label393.TabIndex = 9
        Me.Label393.Text = "TPDO13:"
        '
        'txtTPDO4_COBID3
        '
        Me.txtTPDO4_COBID3.Enabled = False
        Me.txtTPDO4_COBID3.Location = New System.Drawing.Point(77, 101)
        Me.txtTPDO4_COBID3.Name = "txtTPDO4_COBID3"
        Me.txtTPDO4_COBID3.ReadOnly = True
        Me.txtTPDO4_COBID3.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO4_COBID3.TabIndex = 5
        '
        'Label394
        '
        Me.Label394.AutoSize = True
        Me.Label394.Location = New System.Drawing.Point(17, 133)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(46, 13)
        Me.Label394.TabIndex = 9
        Me.Label394.Text = "TPDO5:"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label395)
        Me.GroupBox21.Controls.Add(Me.Label396)
        Me.GroupBox21.Controls.Add(Me.txtRPDO16_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO8_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label397)
        Me.GroupBox21.Controls.Add(Me.txtRPDO15_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label398)
        Me.GroupBox21.Controls.Add(Me.Label399)
        Me.GroupBox21.Controls.Add(Me.txtRPDO7_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO14_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label400)
        Me.GroupBox21.Controls.Add(Me.Label401)
        Me.GroupBox21.Controls.Add(Me.txtRPDO6_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO13_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label402)
        Me.GroupBox21.Controls.Add(Me.txtRPDO9_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO5_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label403)
        Me.GroupBox21.Controls.Add(Me.txtRPDO1_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO10_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label404)
        Me.GroupBox21.Controls.Add(Me.Label405)
        Me.GroupBox21.Controls.Add(Me.txtRPDO2_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO11_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label406)
        Me.GroupBox21.Controls.Add(Me.Label407)
        Me.GroupBox21.Controls.Add(Me.txtRPDO3_COBID3)
        Me.GroupBox21.Controls.Add(Me.txtRPDO12_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label408)
        Me.GroupBox21.Controls.Add(Me.Label409)
        Me.GroupBox21.Controls.Add(Me.txtRPDO4_COBID3)
        Me.GroupBox21.Controls.Add(Me.Label410)
        Me.GroupBox21.Location = New System.Drawing.Point(39, 93)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(350, 244)
        Me.GroupBox21.TabIndex = 24
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "RPDO"
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(209, 49)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(53, 13)
        Me.Label395.TabIndex = 4
        Me.Label395.Text = "RPDO10:"
        '
        'Label396
        '
        Me.Label396.AutoSize = True
        Me.Label396.Location = New System.Drawing.Point(17, 52)
        Me.Label396.Name = "Label396"
        Me.Label396.Size = New System.Drawing.Size(47, 13)
        Me.Label396.TabIndex = 4
        Me.Label396.Text = "RPDO2:"
        '
        'txtRPDO16_COBID3
        '
        Me.txtRPDO16_COBID3.Location = New System.Drawing.Point(269, 205)
        Me.txtRPDO16_COBID3.Name = "txtRPDO16_COBID3"
        Me.txtRPDO16_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO16_COBID3.TabIndex = 10
        '
        'txtRPDO8_COBID3
        '
        Me.txtRPDO8_COBID3.Location = New System.Drawing.Point(77, 208)
        Me.txtRPDO8_COBID3.Name = "txtRPDO8_COBID3"
        Me.txtRPDO8_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO8_COBID3.TabIndex = 10
        '
        'Label397
        '
        Me.Label397.AutoSize = True
        Me.Label397.Location = New System.Drawing.Point(209, 23)
        Me.Label397.Name = "Label397"
        Me.Label397.Size = New System.Drawing.Size(47, 13)
        Me.Label397.TabIndex = 4
        Me.Label397.Text = "RPDO9:"
        '
        'txtRPDO15_COBID3
        '
        Me.txtRPDO15_COBID3.Location = New System.Drawing.Point(269, 179)
        Me.txtRPDO15_COBID3.Name = "txtRPDO15_COBID3"
        Me.txtRPDO15_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO15_COBID3.TabIndex = 11
        '
        'Label398
        '
        Me.Label398.AutoSize = True
        Me.Label398.Location = New System.Drawing.Point(17, 26)
        Me.Label398.Name = "Label398"
        Me.Label398.Size = New System.Drawing.Size(47, 13)
        Me.Label398.TabIndex = 4
        Me.Label398.Text = "RPDO1:"
        '
        'Label399
        '
        Me.Label399.AutoSize = True
        Me.Label399.Location = New System.Drawing.Point(209, 75)
        Me.Label399.Name = "Label399"
        Me.Label399.Size = New System.Drawing.Size(53, 13)
        Me.Label399.TabIndex = 4
        Me.Label399.Text = "RPDO11:"
        '
        'txtRPDO7_COBID3
        '
        Me.txtRPDO7_COBID3.Location = New System.Drawing.Point(77, 182)
        Me.txtRPDO7_COBID3.Name = "txtRPDO7_COBID3"
        Me.txtRPDO7_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO7_COBID3.TabIndex = 11
        '
        'txtRPDO14_COBID3
        '
        Me.txtRPDO14_COBID3.Location = New System.Drawing.Point(269, 153)
        Me.txtRPDO14_COBID3.Name = "txtRPDO14_COBID3"
        Me.txtRPDO14_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO14_COBID3.TabIndex = 12
        '
        'Label400
        '
        Me.Label400.AutoSize = True
        Me.Label400.Location = New System.Drawing.Point(17, 78)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(47, 13)
        Me.Label400.TabIndex = 4
        Me.Label400.Text = "RPDO3:"
        '
        'Label401
        '
        Me.Label401.AutoSize = True
        Me.Label401.Location = New System.Drawing.Point(209, 101)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(53, 13)
        Me.Label401.TabIndex = 4
        Me.Label401.Text = "RPDO12:"
        '
        'txtRPDO6_COBID3
        '
        Me.txtRPDO6_COBID3.Location = New System.Drawing.Point(77, 156)
        Me.txtRPDO6_COBID3.Name = "txtRPDO6_COBID3"
        Me.txtRPDO6_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO6_COBID3.TabIndex = 12
        '
        'txtRPDO13_COBID3
        '
        Me.txtRPDO13_COBID3.Location = New System.Drawing.Point(269, 127)
        Me.txtRPDO13_COBID3.Name = "txtRPDO13_COBID3"
        Me.txtRPDO13_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO13_COBID3.TabIndex = 13
        '
        'Label402
        '
        Me.Label402.AutoSize = True
        Me.Label402.Location = New System.Drawing.Point(17, 104)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(47, 13)
        Me.Label402.TabIndex = 4
        Me.Label402.Text = "RPDO4:"
        '
        'txtRPDO9_COBID3
        '
        Me.txtRPDO9_COBID3.Location = New System.Drawing.Point(269, 20)
        Me.txtRPDO9_COBID3.Name = "txtRPDO9_COBID3"
        Me.txtRPDO9_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO9_COBID3.TabIndex = 5
        '
        'txtRPDO5_COBID3
        '
        Me.txtRPDO5_COBID3.Location = New System.Drawing.Point(77, 130)
        Me.txtRPDO5_COBID3.Name = "txtRPDO5_COBID3"
        Me.txtRPDO5_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO5_COBID3.TabIndex = 13
        '
        'Label403
        '
        Me.Label403.AutoSize = True
        Me.Label403.Location = New System.Drawing.Point(209, 208)
        Me.Label403.Name = "Label403"
        Me.Label403.Size = New System.Drawing.Size(53, 13)
        Me.Label403.TabIndex = 6
        Me.Label403.Text = "RPDO16:"
        '
        'txtRPDO1_COBID3
        '
        Me.txtRPDO1_COBID3.Enabled = False
        Me.txtRPDO1_COBID3.Location = New System.Drawing.Point(77, 23)
        Me.txtRPDO1_COBID3.Name = "txtRPDO1_COBID3"
        Me.txtRPDO1_COBID3.ReadOnly = True
        Me.txtRPDO1_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO1_COBID3.TabIndex = 5
        '
        'txtRPDO10_COBID3
        '
        Me.txtRPDO10_COBID3.Location = New System.Drawing.Point(269, 46)
        Me.txtRPDO10_COBID3.Name = "txtRPDO10_COBID3"
        Me.txtRPDO10_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO10_COBID3.TabIndex = 5
        '
        'Label404
        '
        Me.Label404.AutoSize = True
        Me.Label404.Location = New System.Drawing.Point(17, 211)
        Me.Label404.Name = "Label404"
        Me.Label404.Size = New System.Drawing.Size(47, 13)
        Me.Label404.TabIndex = 6
        Me.Label404.Text = "RPDO8:"
        '
        'Label405
        '
        Me.Label405.AutoSize = True
        Me.Label405.Location = New System.Drawing.Point(209, 182)
        Me.Label405.Name = "Label405"
        Me.Label405.Size = New System.Drawing.Size(53, 13)
        Me.Label405.TabIndex = 7
        Me.Label405.Text = "RPDO15:"
        '
        'txtRPDO2_COBID3
        '
        Me.txtRPDO2_COBID3.Enabled = False
        Me.txtRPDO2_COBID3.Location = New System.Drawing.Point(77, 49)
        Me.txtRPDO2_COBID3.Name = "txtRPDO2_COBID3"
        Me.txtRPDO2_COBID3.ReadOnly = True
        Me.txtRPDO2_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO2_COBID3.TabIndex = 5
        '
        'txtRPDO11_COBID3
        '
        Me.txtRPDO11_COBID3.Location = New System.Drawing.Point(269, 72)
        Me.txtRPDO11_COBID3.Name = "txtRPDO11_COBID3"
        Me.txtRPDO11_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO11_COBID3.TabIndex = 5
        '
        'Label406
        '
        Me.Label406.AutoSize = True
        Me.Label406.Location = New System.Drawing.Point(17, 185)
        Me.Label406.Name = "Label406"
        Me.Label406.Size = New System.Drawing.Size(47, 13)
        Me.Label406.TabIndex = 7
        Me.Label406.Text = "RPDO7:"
        '
        'Label407
        '
        Me.Label407.AutoSize = True
        Me.Label407.Location = New System.Drawing.Point(209, 156)
        Me.Label407.Name = "Label407"
        Me.Label407.Size = New System.Drawing.Size(53, 13)
        Me.Label407.TabIndex = 8
        Me.Label407.Text = "RPDO14:"
        '
        'txtRPDO3_COBID3
        '
        Me.txtRPDO3_COBID3.Enabled = False
        Me.txtRPDO3_COBID3.Location = New System.Drawing.Point(77, 75)
        Me.txtRPDO3_COBID3.Name = "txtRPDO3_COBID3"
        Me.txtRPDO3_COBID3.ReadOnly = True
        Me.txtRPDO3_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO3_COBID3.TabIndex = 5
        '
        'txtRPDO12_COBID3
        '
        Me.txtRPDO12_COBID3.Location = New System.Drawing.Point(269, 98)
        Me.txtRPDO12_COBID3.Name = "txtRPDO12_COBID3"
        Me.txtRPDO12_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO12_COBID3.TabIndex = 5
        '
        'Label408
        '
        Me.Label408.AutoSize = True
        Me.Label408.Location = New System.Drawing.Point(17, 159)
        Me.Label408.Name = "Label408"
        Me.Label408.Size = New System.Drawing.Size(47, 13)
        Me.Label408.TabIndex = 8
        Me.Label408.Text = "RPDO6:"
        '
        'Label409
        '
        Me.Label409.AutoSize = True
        Me.Label409.Location = New System.Drawing.Point(209, 130)
        Me.Label409.Name = "Label409"
        Me.Label409.Size = New System.Drawing.Size(53, 13)
        Me.Label409.TabIndex = 9
        Me.Label409.Text = "RPDO13:"
        '
        'txtRPDO4_COBID3
        '
        Me.txtRPDO4_COBID3.Enabled = False
        Me.txtRPDO4_COBID3.Location = New System.Drawing.Point(77, 101)
        Me.txtRPDO4_COBID3.Name = "txtRPDO4_COBID3"
        Me.txtRPDO4_COBID3.ReadOnly = True
        Me.txtRPDO4_COBID3.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO4_COBID3.TabIndex = 5
        '
        'Label410
        '
        Me.Label410.AutoSize = True
        Me.Label410.Location = New System.Drawing.Point(17, 133)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(47, 13)
        Me.Label410.TabIndex = 9
        Me.Label410.Text = "RPDO5:"
        '
        'cmbTPDO_QTY3
        '
        Me.cmbTPDO_QTY3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTPDO_QTY3.FormattingEnabled = True
        Me.cmbTPDO_QTY3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbTPDO_QTY3.Location = New System.Drawing.Point(687, 52)
        Me.cmbTPDO_QTY3.Name = "cmbTPDO_QTY3"
        Me.cmbTPDO_QTY3.Size = New System.Drawing.Size(69, 21)
        Me.cmbTPDO_QTY3.TabIndex = 21
        '
        'Label411
        '
        Me.Label411.AutoSize = True
        Me.Label411.Location = New System.Drawing.Point(556, 60)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New System.Drawing.Size(117, 13)
        Me.Label411.TabIndex = 19
        Me.Label411.Text = "Supported TPDO QTY:"
        '
        'cmbRPDO_QTY3
        '
        Me.cmbRPDO_QTY3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRPDO_QTY3.FormattingEnabled = True
        Me.cmbRPDO_QTY3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbRPDO_QTY3.Location = New System.Drawing.Point(432, 52)
        Me.cmbRPDO_QTY3.Name = "cmbRPDO_QTY3"
        Me.cmbRPDO_QTY3.Size = New System.Drawing.Size(69, 21)
        Me.cmbRPDO_QTY3.TabIndex = 22
        '
        'Label470
        '
        Me.Label470.AutoSize = True
        Me.Label470.Location = New System.Drawing.Point(301, 60)
        Me.Label470.Name = "Label470"
        Me.Label470.Size = New System.Drawing.Size(118, 13)
        Me.Label470.TabIndex = 20
        Me.Label470.Text = "Supported RPDO QTY:"
        '
        'txtNodeID3
        '
        Me.txtNodeID3.Location = New System.Drawing.Point(164, 53)
        Me.txtNodeID3.Name = "txtNodeID3"
        Me.txtNodeID3.Size = New System.Drawing.Size(64, 20)
        Me.txtNodeID3.TabIndex = 18
        '
        'Label471
        '
        Me.Label471.AutoSize = True
        Me.Label471.Location = New System.Drawing.Point(94, 60)
        Me.Label471.Name = "Label471"
        Me.Label471.Size = New System.Drawing.Size(47, 13)
        Me.Label471.TabIndex = 17
        Me.Label471.Text = "Node ID"
        '
        'tabDevice4forCANOpen
        '
        Me.tabDevice4forCANOpen.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice4forCANOpen.Controls.Add(Me.Label412)
        Me.tabDevice4forCANOpen.Controls.Add(Me.GroupBox22)
        Me.tabDevice4forCANOpen.Controls.Add(Me.GroupBox23)
        Me.tabDevice4forCANOpen.Controls.Add(Me.cmbTPDO_QTY4)
        Me.tabDevice4forCANOpen.Controls.Add(Me.Label447)
        Me.tabDevice4forCANOpen.Controls.Add(Me.cmbRPDO_QTY4)
        Me.tabDevice4forCANOpen.Controls.Add(Me.Label472)
        Me.tabDevice4forCANOpen.Controls.Add(Me.txtNodeID4)
        Me.tabDevice4forCANOpen.Controls.Add(Me.Label473)
        Me.tabDevice4forCANOpen.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice4forCANOpen.Name = "tabDevice4forCANOpen"
        Me.tabDevice4forCANOpen.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice4forCANOpen.TabIndex = 14
        Me.tabDevice4forCANOpen.Text = "Dev4ForCANOpen"
        '
        'Label412
        '
        Me.Label412.AutoSize = True
        Me.Label412.Location = New System.Drawing.Point(18, 23)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(143, 13)
        Me.Label412.TabIndex = 27
        Me.Label412.Text = "Simulated Device 4 Settings:"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.chkTPDO8_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO7_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO6_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO5_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO4_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO3_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO16_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO15_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO14_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO13_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO12_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO11_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO10_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO9_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO2_HW4)
        Me.GroupBox22.Controls.Add(Me.chkTPDO1_HW4)
        Me.GroupBox22.Controls.Add(Me.Label415)
        Me.GroupBox22.Controls.Add(Me.Label416)
        Me.GroupBox22.Controls.Add(Me.txtTPDO16_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO8_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label417)
        Me.GroupBox22.Controls.Add(Me.txtTPDO15_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label418)
        Me.GroupBox22.Controls.Add(Me.Label419)
        Me.GroupBox22.Controls.Add(Me.txtTPDO7_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO14_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label420)
        Me.GroupBox22.Controls.Add(Me.Label421)
        Me.GroupBox22.Controls.Add(Me.txtTPDO6_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO13_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label422)
        Me.GroupBox22.Controls.Add(Me.txtTPDO9_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO5_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label423)
        Me.GroupBox22.Controls.Add(Me.txtTPDO1_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO10_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label424)
        Me.GroupBox22.Controls.Add(Me.Label425)
        Me.GroupBox22.Controls.Add(Me.txtTPDO2_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO11_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label426)
        Me.GroupBox22.Controls.Add(Me.Label427)
        Me.GroupBox22.Controls.Add(Me.txtTPDO3_COBID4)
        Me.GroupBox22.Controls.Add(Me.txtTPDO12_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label428)
        Me.GroupBox22.Controls.Add(Me.Label429)
        Me.GroupBox22.Controls.Add(Me.txtTPDO4_COBID4)
        Me.GroupBox22.Controls.Add(Me.Label430)
        Me.GroupBox22.Location = New System.Drawing.Point(422, 93)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(373, 244)
        Me.GroupBox22.TabIndex = 23
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "TPDO"
        '
        'chkTPDO8_HW4
        '
        Me.chkTPDO8_HW4.AutoSize = True
        Me.chkTPDO8_HW4.Location = New System.Drawing.Point(143, 208)
        Me.chkTPDO8_HW4.Name = "chkTPDO8_HW4"
        Me.chkTPDO8_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO8_HW4.TabIndex = 14
        Me.chkTPDO8_HW4.Text = "HW"
        Me.chkTPDO8_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO7_HW4
        '
        Me.chkTPDO7_HW4.AutoSize = True
        Me.chkTPDO7_HW4.Location = New System.Drawing.Point(143, 185)
        Me.chkTPDO7_HW4.Name = "chkTPDO7_HW4"
        Me.chkTPDO7_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO7_HW4.TabIndex = 14
        Me.chkTPDO7_HW4.Text = "HW"
        Me.chkTPDO7_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO6_HW4
        '
        Me.chkTPDO6_HW4.AutoSize = True
        Me.chkTPDO6_HW4.Location = New System.Drawing.Point(143, 159)
        Me.chkTPDO6_HW4.Name = "chkTPDO6_HW4"
        Me.chkTPDO6_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO6_HW4.TabIndex = 14
        Me.chkTPDO6_HW4.Text = "HW"
        Me.chkTPDO6_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO5_HW4
        '
        Me.chkTPDO5_HW4.AutoSize = True
        Me.chkTPDO5_HW4.Location = New System.Drawing.Point(143, 133)
        Me.chkTPDO5_HW4.Name = "chkTPDO5_HW4"
        Me.chkTPDO5_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO5_HW4.TabIndex = 14
        Me.chkTPDO5_HW4.Text = "HW"
        Me.chkTPDO5_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO4_HW4
        '
        Me.chkTPDO4_HW4.AutoSize = True
        Me.chkTPDO4_HW4.Location = New System.Drawing.Point(143, 104)
        Me.chkTPDO4_HW4.Name = "chkTPDO4_HW4"
        Me.chkTPDO4_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO4_HW4.TabIndex = 14
        Me.chkTPDO4_HW4.Text = "HW"
        Me.chkTPDO4_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO3_HW4
        '
        Me.chkTPDO3_HW4.AutoSize = True
        Me.chkTPDO3_HW4.Location = New System.Drawing.Point(143, 77)
        Me.chkTPDO3_HW4.Name = "chkTPDO3_HW4"
        Me.chkTPDO3_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO3_HW4.TabIndex = 14
        Me.chkTPDO3_HW4.Text = "HW"
        Me.chkTPDO3_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO16_HW4
        '
        Me.chkTPDO16_HW4.AutoSize = True
        Me.chkTPDO16_HW4.Location = New System.Drawing.Point(323, 208)
        Me.chkTPDO16_HW4.Name = "chkTPDO16_HW4"
        Me.chkTPDO16_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO16_HW4.TabIndex = 14
        Me.chkTPDO16_HW4.Text = "HW"
        Me.chkTPDO16_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO15_HW4
        '
        Me.chkTPDO15_HW4.AutoSize = True
        Me.chkTPDO15_HW4.Location = New System.Drawing.Point(323, 182)
        Me.chkTPDO15_HW4.Name = "chkTPDO15_HW4"
        Me.chkTPDO15_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO15_HW4.TabIndex = 14
        Me.chkTPDO15_HW4.Text = "HW"
        Me.chkTPDO15_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO14_HW4
        '
        Me.chkTPDO14_HW4.AutoSize = True
        Me.chkTPDO14_HW4.Location = New System.Drawing.Point(323, 158)
        Me.chkTPDO14_HW4.Name = "chkTPDO14_HW4"
        Me.chkTPDO14_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO14_HW4.TabIndex = 14
        Me.chkTPDO14_HW4.Text = "HW"
        Me.chkTPDO14_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO13_HW4
        '
        Me.chkTPDO13_HW4.AutoSize = True
        Me.chkTPDO13_HW4.Location = New System.Drawing.Point(323, 131)
        Me.chkTPDO13_HW4.Name = "chkTPDO13_HW4"
        Me.chkTPDO13_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO13_HW4.TabIndex = 14
        Me.chkTPDO13_HW4.Text = "HW"
        Me.chkTPDO13_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO12_HW4
        '
        Me.chkTPDO12_HW4.AutoSize = True
        Me.chkTPDO12_HW4.Location = New System.Drawing.Point(323, 101)
        Me.chkTPDO12_HW4.Name = "chkTPDO12_HW4"
        Me.chkTPDO12_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO12_HW4.TabIndex = 14
        Me.chkTPDO12_HW4.Text = "HW"
        Me.chkTPDO12_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO11_HW4
        '
        Me.chkTPDO11_HW4.AutoSize = True
        Me.chkTPDO11_HW4.Location = New System.Drawing.Point(323, 75)
        Me.chkTPDO11_HW4.Name = "chkTPDO11_HW4"
        Me.chkTPDO11_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO11_HW4.TabIndex = 14
        Me.chkTPDO11_HW4.Text = "HW"
        Me.chkTPDO11_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO10_HW4
        '
        Me.chkTPDO10_HW4.AutoSize = True
        Me.chkTPDO10_HW4.Location = New System.Drawing.Point(323, 50)
        Me.chkTPDO10_HW4.Name = "chkTPDO10_HW4"
        Me.chkTPDO10_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO10_HW4.TabIndex = 14
        Me.chkTPDO10_HW4.Text = "HW"
        Me.chkTPDO10_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO9_HW4
        '
        Me.chkTPDO9_HW4.AutoSize = True
        Me.chkTPDO9_HW4.Location = New System.Drawing.Point(324, 26)
        Me.chkTPDO9_HW4.Name = "chkTPDO9_HW4"
        Me.chkTPDO9_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO9_HW4.TabIndex = 14
        Me.chkTPDO9_HW4.Text = "HW"
        Me.chkTPDO9_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO2_HW4
        '
        Me.chkTPDO2_HW4.AutoSize = True
        Me.chkTPDO2_HW4.Location = New System.Drawing.Point(143, 51)
        Me.chkTPDO2_HW4.Name = "chkTPDO2_HW4"
        Me.chkTPDO2_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO2_HW4.TabIndex = 14
        Me.chkTPDO2_HW4.Text = "HW"
        Me.chkTPDO2_HW4.UseVisualStyleBackColor = True
        '
        'chkTPDO1_HW4
        '
        Me.chkTPDO1_HW4.AutoSize = True
        Me.chkTPDO1_HW4.Location = New System.Drawing.Point(143, 26)
        Me.chkTPDO1_HW4.Name = "chkTPDO1_HW4"
        Me.chkTPDO1_HW4.Size = New System.Drawing.Size(45, 17)
        Me.chkTPDO1_HW4.TabIndex = 14
        Me.chkTPDO1_HW4.Text = "HW"
        Me.chkTPDO1_HW4.UseVisualStyleBackColor = True
        '
        'Label415
        '
        Me.Label415.AutoSize = True
        Me.Label415.Location = New System.Drawing.Point(200, 51)
        Me.Label415.Name = "Label415"
        Me.Label415.Size = New System.Drawing.Size(52, 13)
        Me.Label415.TabIndex = 4
        Me.Label415.Text = "TPDO10:"
        '
        'Label416
        '
        Me.Label416.AutoSize = True
        Me.Label416.Location = New System.Drawing.Point(17, 52)
        Me.Label416.Name = "Label416"
        Me.Label416.Size = New System.Drawing.Size(46, 13)
        Me.Label416.TabIndex = 4
        Me.Label416.Text = "TPDO2:"
        '
        'txtTPDO16_COBID4
        '
        Me.txtTPDO16_COBID4.Location = New System.Drawing.Point(260, 207)
        Me.txtTPDO16_COBID4.Name = "txtTPDO16_COBID4"
        Me.txtTPDO16_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO16_COBID4.TabIndex = 10
        '
        'txtTPDO8_COBID4
        '
        Me.txtTPDO8_COBID4.Location = New System.Drawing.Point(77, 208)
        Me.txtTPDO8_COBID4.Name = "txtTPDO8_COBID4"
        Me.txtTPDO8_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO8_COBID4.TabIndex = 10
        '
        'Label417
        '
        Me.Label417.AutoSize = True
        Me.Label417.Location = New System.Drawing.Point(200, 25)
        Me.Label417.Name = "Label417"
        Me.Label417.Size = New System.Drawing.Size(46, 13)
        Me.Label417.TabIndex = 4
        Me.Label417.Text = "TPDO9:"
        '
        'txtTPDO15_COBID4
        '
        Me.txtTPDO15_COBID4.Location = New System.Drawing.Point(260, 181)
        Me.txtTPDO15_COBID4.Name = "txtTPDO15_COBID4"
        Me.txtTPDO15_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO15_COBID4.TabIndex = 11
        '
        'Label418
        '
        Me.Label418.AutoSize = True
        Me.Label418.Location = New System.Drawing.Point(17, 26)
        Me.Label418.Name = "Label418"
        Me.Label418.Size = New System.Drawing.Size(46, 13)
        Me.Label418.TabIndex = 4
        Me.Label418.Text = "TPDO1:"
        '
        'Label419
        '
        Me.Label419.AutoSize = True
        Me.Label419.Location = New System.Drawing.Point(200, 77)
        Me.Label419.Name = "Label419"
        Me.Label419.Size = New System.Drawing.Size(52, 13)
        Me.Label419.TabIndex = 4
        Me.Label419.Text = "TPDO11:"
        '
        'txtTPDO7_COBID4
        '
        Me.txtTPDO7_COBID4.Location = New System.Drawing.Point(77, 182)
        Me.txtTPDO7_COBID4.Name = "txtTPDO7_COBID4"
        Me.txtTPDO7_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO7_COBID4.TabIndex = 11
        '
        'txtTPDO14_COBID4
        '
        Me.txtTPDO14_COBID4.Location = New System.Drawing.Point(260, 155)
        Me.txtTPDO14_COBID4.Name = "txtTPDO14_COBID4"
        Me.txtTPDO14_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO14_COBID4.TabIndex = 12
        '
        'Label420
        '
        Me.Label420.AutoSize = True
        Me.Label420.Location = New System.Drawing.Point(17, 78)
        Me.Label420.Name = "Label420"
        Me.Label420.Size = New System.Drawing.Size(46, 13)
        Me.Label420.TabIndex = 4
        Me.Label420.Text = "TPDO3:"
        '
        'Label421
        '
        Me.Label421.AutoSize = True
        Me.Label421.Location = New System.Drawing.Point(200, 103)
        Me.Label421.Name = "Label421"
        Me.Label421.Size = New System.Drawing.Size(52, 13)
        Me.Label421.TabIndex = 4
        Me.Label421.Text = "TPDO12:"
        '
        'txtTPDO6_COBID4
        '
        Me.txtTPDO6_COBID4.Location = New System.Drawing.Point(77, 156)
        Me.txtTPDO6_COBID4.Name = "txtTPDO6_COBID4"
        Me.txtTPDO6_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO6_COBID4.TabIndex = 12
        '
        'txtTPDO13_COBID4
        '
        Me.txtTPDO13_COBID4.Location = New System.Drawing.Point(260, 129)
        Me.txtTPDO13_COBID4.Name = "txtTPDO13_COBID4"
        Me.txtTPDO13_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO13_COBID4.TabIndex = 13
        '
        'Label422
        '
        Me.Label422.AutoSize = True
        Me.Label422.Location = New System.Drawing.Point(17, 104)
        Me.Label422.Name = "Label422"
        Me.Label422.Size = New System.Drawing.Size(46, 13)
        Me.Label422.TabIndex = 4
        Me.Label422.Text = "TPDO4:"
        '
        'txtTPDO9_COBID4
        '
        Me.txtTPDO9_COBID4.Location = New System.Drawing.Point(260, 22)
        Me.txtTPDO9_COBID4.Name = "txtTPDO9_COBID4"
        Me.txtTPDO9_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO9_COBID4.TabIndex = 5
        '
        'txtTPDO5_COBID4
        '
        Me.txtTPDO5_COBID4.Location = New System.Drawing.Point(77, 130)
        Me.txtTPDO5_COBID4.Name = "txtTPDO5_COBID4"
        Me.txtTPDO5_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO5_COBID4.TabIndex = 13
        '
        'Label423
        '
        Me.Label423.AutoSize = True
        Me.Label423.Location = New System.Drawing.Point(200, 210)
        Me.Label423.Name = "Label423"
        Me.Label423.Size = New System.Drawing.Size(52, 13)
        Me.Label423.TabIndex = 6
        Me.Label423.Text = "TPDO16:"
        '
        'txtTPDO1_COBID4
        '
        Me.txtTPDO1_COBID4.Enabled = False
        Me.txtTPDO1_COBID4.Location = New System.Drawing.Point(77, 23)
        Me.txtTPDO1_COBID4.Name = "txtTPDO1_COBID4"
        Me.txtTPDO1_COBID4.ReadOnly = True
        Me.txtTPDO1_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO1_COBID4.TabIndex = 5
        '
        'txtTPDO10_COBID4
        '
        Me.txtTPDO10_COBID4.Location = New System.Drawing.Point(260, 48)
        Me.txtTPDO10_COBID4.Name = "txtTPDO10_COBID4"
        Me.txtTPDO10_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO10_COBID4.TabIndex = 5
        '
        'Label424
        '
        Me.Label424.AutoSize = True
        Me.Label424.Location = New System.Drawing.Point(17, 211)
        Me.Label424.Name = "Label424"
        Me.Label424.Size = New System.Drawing.Size(46, 13)
        Me.Label424.TabIndex = 6
        Me.Label424.Text = "TPDO8:"
        '
        'Label425
        '
        Me.Label425.AutoSize = True
        Me.Label425.Location = New System.Drawing.Point(200, 184)
        Me.Label425.Name = "Label425"
        Me.Label425.Size = New System.Drawing.Size(52, 13)
        Me.Label425.TabIndex = 7
        Me.Label425.Text = "TPDO15:"
        '
        'txtTPDO2_COBID4
        '
        Me.txtTPDO2_COBID4.Enabled = False
        Me.txtTPDO2_COBID4.Location = New System.Drawing.Point(77, 49)
        Me.txtTPDO2_COBID4.Name = "txtTPDO2_COBID4"
        Me.txtTPDO2_COBID4.ReadOnly = True
        Me.txtTPDO2_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO2_COBID4.TabIndex = 5
        '
        'txtTPDO11_COBID4
        '
        Me.txtTPDO11_COBID4.Location = New System.Drawing.Point(260, 74)
        Me.txtTPDO11_COBID4.Name = "txtTPDO11_COBID4"
        Me.txtTPDO11_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO11_COBID4.TabIndex = 5
        '
        'Label426
        '
        Me.Label426.AutoSize = True
        Me.Label426.Location = New System.Drawing.Point(17, 185)
        Me.Label426.Name = "Label426"
        Me.Label426.Size = New System.Drawing.Size(46, 13)
        Me.Label426.TabIndex = 7
        Me.Label426.Text = "TPDO7:"
        '
        'Label427
        '
        Me.Label427.AutoSize = True
        Me.Label427.Location = New System.Drawing.Point(200, 158)
        Me.Label427.Name = "Label427"
        Me.Label427.Size = New System.Drawing.Size(52, 13)
        Me.Label427.TabIndex = 8
        Me.Label427.Text = "TPDO14:"
        '
        'txtTPDO3_COBID4
        '
        Me.txtTPDO3_COBID4.Enabled = False
        Me.txtTPDO3_COBID4.Location = New System.Drawing.Point(77, 75)
        Me.txtTPDO3_COBID4.Name = "txtTPDO3_COBID4"
        Me.txtTPDO3_COBID4.ReadOnly = True
        Me.txtTPDO3_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO3_COBID4.TabIndex = 5
        '
        'txtTPDO12_COBID4
        '
        Me.txtTPDO12_COBID4.Location = New System.Drawing.Point(260, 100)
        Me.txtTPDO12_COBID4.Name = "txtTPDO12_COBID4"
        Me.txtTPDO12_COBID4.Size = New System.Drawing.Size(63, 20)
        Me.txtTPDO12_COBID4.TabIndex = 5
        '
        'Label428
        '
        Me.Label428.AutoSize = True
        Me.Label428.Location = New System.Drawing.Point(17, 159)
        Me.Label428.Name = "Label428"
        Me.Label428.Size = New System.Drawing.Size(46, 13)
        Me.Label428.TabIndex = 8
        Me.Label428.Text = "TPDO6:"
        '
        'Label429
        '
        Me.Label429.AutoSize = True
        Me.Label429.Location = New System.Drawing.Point(200, 132)
        Me.Label429.Name = "Label429"
        Me.Label429.Size = New System.Drawing.Size(52, 13)
        Me.Label429.TabIndex = 9
        Me.Label429.Text = "TPDO13:"
        '
        'txtTPDO4_COBID4
        '
        Me.txtTPDO4_COBID4.Enabled = False
        Me.txtTPDO4_COBID4.Location = New System.Drawing.Point(77, 101)
        Me.txtTPDO4_COBID4.Name = "txtTPDO4_COBID4"
        Me.txtTPDO4_COBID4.ReadOnly = True
        Me.txtTPDO4_COBID4.Size = New System.Drawing.Size(60, 20)
        Me.txtTPDO4_COBID4.TabIndex = 5
        '
        'Label430
        '
        Me.Label430.AutoSize = True
        Me.Label430.Location = New System.Drawing.Point(17, 133)
        Me.Label430.Name = "Label430"
        Me.Label430.Size = New System.Drawing.Size(46, 13)
        Me.Label430.TabIndex = 9
        Me.Label430.Text = "TPDO5:"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label431)
        Me.GroupBox23.Controls.Add(Me.Label432)
        Me.GroupBox23.Controls.Add(Me.txtRPDO16_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO8_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label433)
        Me.GroupBox23.Controls.Add(Me.txtRPDO15_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label434)
        Me.GroupBox23.Controls.Add(Me.Label435)
        Me.GroupBox23.Controls.Add(Me.txtRPDO7_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO14_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label436)
        Me.GroupBox23.Controls.Add(Me.Label437)
        Me.GroupBox23.Controls.Add(Me.txtRPDO6_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO13_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label438)
        Me.GroupBox23.Controls.Add(Me.txtRPDO9_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO5_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label439)
        Me.GroupBox23.Controls.Add(Me.txtRPDO1_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO10_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label440)
        Me.GroupBox23.Controls.Add(Me.Label441)
        Me.GroupBox23.Controls.Add(Me.txtRPDO2_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO11_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label442)
        Me.GroupBox23.Controls.Add(Me.Label443)
        Me.GroupBox23.Controls.Add(Me.txtRPDO3_COBID4)
        Me.GroupBox23.Controls.Add(Me.txtRPDO12_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label444)
        Me.GroupBox23.Controls.Add(Me.Label445)
        Me.GroupBox23.Controls.Add(Me.txtRPDO4_COBID4)
        Me.GroupBox23.Controls.Add(Me.Label446)
        Me.GroupBox23.Location = New System.Drawing.Point(39, 93)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(350, 244)
        Me.GroupBox23.TabIndex = 24
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "RPDO"
        '
        'Label431
        '
        Me.Label431.AutoSize = True
        Me.Label431.Location = New System.Drawing.Point(209, 49)
        Me.Label431.Name = "Label431"
        Me.Label431.Size = New System.Drawing.Size(53, 13)
        Me.Label431.TabIndex = 4
        Me.Label431.Text = "RPDO10:"
        '
        'Label432
        '
        Me.Label432.AutoSize = True
        Me.Label432.Location = New System.Drawing.Point(17, 52)
        Me.Label432.Name = "Label432"
        Me.Label432.Size = New System.Drawing.Size(47, 13)
        Me.Label432.TabIndex = 4
        Me.Label432.Text = "RPDO2:"
        '
        'txtRPDO16_COBID4
        '
        Me.txtRPDO16_COBID4.Location = New System.Drawing.Point(269, 205)
        Me.txtRPDO16_COBID4.Name = "txtRPDO16_COBID4"
        Me.txtRPDO16_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO16_COBID4.TabIndex = 10
        '
        'txtRPDO8_COBID4
        '
        Me.txtRPDO8_COBID4.Location = New System.Drawing.Point(77, 208)
        Me.txtRPDO8_COBID4.Name = "txtRPDO8_COBID4"
        Me.txtRPDO8_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO8_COBID4.TabIndex = 10
        '
        'Label433
        '
        Me.Label433.AutoSize = True
        Me.Label433.Location = New System.Drawing.Point(209, 23)
        Me.Label433.Name = "Label433"
        Me.Label433.Size = New System.Drawing.Size(47, 13)
        Me.Label433.TabIndex = 4
        Me.Label433.Text = "RPDO9:"
        '
        'txtRPDO15_COBID4
        '
        Me.txtRPDO15_COBID4.Location = New System.Drawing.Point(269, 179)
        Me.txtRPDO15_COBID4.Name = "txtRPDO15_COBID4"
        Me.txtRPDO15_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO15_COBID4.TabIndex = 11
        '
        'Label434
        '
        Me.Label434.AutoSize = True
        Me.Label434.Location = New System.Drawing.Point(17, 26)
        Me.Label434.Name = "Label434"
        Me.Label434.Size = New System.Drawing.Size(47, 13)
        Me.Label434.TabIndex = 4
        Me.Label434.Text = "RPDO1:"
        '
        'Label435
        '
        Me.Label435.AutoSize = True
        Me.Label435.Location = New System.Drawing.Point(209, 75)
        Me.Label435.Name = "Label435"
        Me.Label435.Size = New System.Drawing.Size(53, 13)
    End Sub
End Class
