Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
     
        '
        'txtReceiveCANID4_2
        '
        Me.txtReceiveCANID4_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID4_2.Location = New System.Drawing.Point(84, 73)
        Me.txtReceiveCANID4_2.Name = "txtReceiveCANID4_2"
        Me.txtReceiveCANID4_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID4_2.TabIndex = 1
        Me.txtReceiveCANID4_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID4_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID5_2
        '
        Me.txtReceiveCANID5_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID5_2.Location = New System.Drawing.Point(84, 96)
        Me.txtReceiveCANID5_2.Name = "txtReceiveCANID5_2"
        Me.txtReceiveCANID5_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID5_2.TabIndex = 1
        Me.txtReceiveCANID5_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID5_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID6_2
        '
        Me.txtReceiveCANID6_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID6_2.Location = New System.Drawing.Point(84, 119)
        Me.txtReceiveCANID6_2.Name = "txtReceiveCANID6_2"
        Me.txtReceiveCANID6_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID6_2.TabIndex = 1
        Me.txtReceiveCANID6_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID6_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID7_2
        '
        Me.txtReceiveCANID7_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID7_2.Location = New System.Drawing.Point(84, 142)
        Me.txtReceiveCANID7_2.Name = "txtReceiveCANID7_2"
        Me.txtReceiveCANID7_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID7_2.TabIndex = 1
        Me.txtReceiveCANID7_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID7_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID8_2
        '
        Me.txtReceiveCANID8_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID8_2.Location = New System.Drawing.Point(84, 165)
        Me.txtReceiveCANID8_2.Name = "txtReceiveCANID8_2"
        Me.txtReceiveCANID8_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID8_2.TabIndex = 1
        Me.txtReceiveCANID8_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID8_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID9_2
        '
        Me.txtReceiveCANID9_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID9_2.Location = New System.Drawing.Point(84, 188)
        Me.txtReceiveCANID9_2.Name = "txtReceiveCANID9_2"
        Me.txtReceiveCANID9_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID9_2.TabIndex = 1
        Me.txtReceiveCANID9_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID9_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID10_2
        '
        Me.txtReceiveCANID10_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID10_2.Location = New System.Drawing.Point(84, 211)
        Me.txtReceiveCANID10_2.Name = "txtReceiveCANID10_2"
        Me.txtReceiveCANID10_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID10_2.TabIndex = 1
        Me.txtReceiveCANID10_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID10_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID11_2
        '
        Me.txtReceiveCANID11_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID11_2.Location = New System.Drawing.Point(84, 234)
        Me.txtReceiveCANID11_2.Name = "txtReceiveCANID11_2"
        Me.txtReceiveCANID11_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID11_2.TabIndex = 1
        Me.txtReceiveCANID11_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID11_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID12_2
        '
        Me.txtReceiveCANID12_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID12_2.Location = New System.Drawing.Point(84, 257)
        Me.txtReceiveCANID12_2.Name = "txtReceiveCANID12_2"
        Me.txtReceiveCANID12_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID12_2.TabIndex = 1
        Me.txtReceiveCANID12_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID12_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID13_2
        '
        Me.txtReceiveCANID13_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID13_2.Location = New System.Drawing.Point(84, 280)
        Me.txtReceiveCANID13_2.Name = "txtReceiveCANID13_2"
        Me.txtReceiveCANID13_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID13_2.TabIndex = 1
        Me.txtReceiveCANID13_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID13_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID14_2
        '
        Me.txtReceiveCANID14_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID14_2.Location = New System.Drawing.Point(84, 303)
        Me.txtReceiveCANID14_2.Name = "txtReceiveCANID14_2"
        Me.txtReceiveCANID14_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID14_2.TabIndex = 1
        Me.txtReceiveCANID14_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID14_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID15_2
        '
        Me.txtReceiveCANID15_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID15_2.Location = New System.Drawing.Point(84, 326)
        Me.txtReceiveCANID15_2.Name = "txtReceiveCANID15_2"
        Me.txtReceiveCANID15_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID15_2.TabIndex = 1
        Me.txtReceiveCANID15_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID15_2, "Hex value for CAN ID")
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label156.Location = New System.Drawing.Point(217, 1)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(73, 22)
        Me.Label156.TabIndex = 0
        Me.Label156.Text = "Rx CAN ID 16:"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label157.Location = New System.Drawing.Point(217, 24)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(73, 22)
        Me.Label157.TabIndex = 0
        Me.Label157.Text = "Rx CAN ID 17:"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label158.Location = New System.Drawing.Point(217, 47)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(73, 22)
        Me.Label158.TabIndex = 0
        Me.Label158.Text = "Rx CAN ID 18:"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label159.Location = New System.Drawing.Point(217, 70)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(73, 22)
        Me.Label159.TabIndex = 0
        Me.Label159.Text = "Rx CAN ID 19:"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label160.Location = New System.Drawing.Point(217, 93)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(73, 22)
        Me.Label160.TabIndex = 0
        Me.Label160.Text = "Rx CAN ID 20:"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label161.Location = New System.Drawing.Point(217, 300)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(73, 22)
        Me.Label161.TabIndex = 0
        Me.Label161.Text = "Rx CAN ID 29:"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label162.Location = New System.Drawing.Point(217, 323)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(73, 26)
        Me.Label162.TabIndex = 0
        Me.Label162.Text = "Rx CAN ID 30:"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID16_2
        '
        Me.txtReceiveCANID16_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID16_2.Location = New System.Drawing.Point(297, 4)
        Me.txtReceiveCANID16_2.Name = "txtReceiveCANID16_2"
        Me.txtReceiveCANID16_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID16_2.TabIndex = 1
        Me.txtReceiveCANID16_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID16_2, "Hex value for CAN ID")
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label163.Location = New System.Drawing.Point(217, 116)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(73, 22)
        Me.Label163.TabIndex = 0
        Me.Label163.Text = "Rx CAN ID 21:"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label164.Location = New System.Drawing.Point(217, 139)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(73, 22)
        Me.Label164.TabIndex = 0
        Me.Label164.Text = "Rx CAN ID 22:"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label165.Location = New System.Drawing.Point(217, 162)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(73, 22)
        Me.Label165.TabIndex = 0
        Me.Label165.Text = "Rx CAN ID 23:"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label166.Location = New System.Drawing.Point(217, 185)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(73, 22)
        Me.Label166.TabIndex = 0
        Me.Label166.Text = "Rx CAN ID 24:"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label167.Location = New System.Drawing.Point(217, 208)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(73, 22)
        Me.Label167.TabIndex = 0
        Me.Label167.Text = "Rx CAN ID 25:"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label168.Location = New System.Drawing.Point(217, 231)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(73, 22)
        Me.Label168.TabIndex = 0
        Me.Label168.Text = "Rx CAN ID 26:"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label169.Location = New System.Drawing.Point(217, 254)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(73, 22)
        Me.Label169.TabIndex = 0
        Me.Label169.Text = "Rx CAN ID 27:"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label170.Location = New System.Drawing.Point(217, 277)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(73, 22)
        Me.Label170.TabIndex = 0
        Me.Label170.Text = "Rx CAN ID 28:"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label171.Location = New System.Drawing.Point(4, 323)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(73, 26)
        Me.Label171.TabIndex = 0
        Me.Label171.Text = "Rx CAN ID 15:"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID17_2
        '
        Me.txtReceiveCANID17_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID17_2.Location = New System.Drawing.Point(297, 27)
        Me.txtReceiveCANID17_2.Name = "txtReceiveCANID17_2"
        Me.txtReceiveCANID17_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID17_2.TabIndex = 1
        Me.txtReceiveCANID17_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID17_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID18_2
        '
        Me.txtReceiveCANID18_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID18_2.Location = New System.Drawing.Point(297, 50)
        Me.txtReceiveCANID18_2.Name = "txtReceiveCANID18_2"
        Me.txtReceiveCANID18_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID18_2.TabIndex = 1
        Me.txtReceiveCANID18_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID18_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID19_2
        '
        Me.txtReceiveCANID19_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID19_2.Location = New System.Drawing.Point(297, 73)
        Me.txtReceiveCANID19_2.Name = "txtReceiveCANID19_2"
        Me.txtReceiveCANID19_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID19_2.TabIndex = 1
        Me.txtReceiveCANID19_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID19_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID20_2
        '
        Me.txtReceiveCANID20_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID20_2.Location = New System.Drawing.Point(297, 96)
        Me.txtReceiveCANID20_2.Name = "txtReceiveCANID20_2"
        Me.txtReceiveCANID20_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID20_2.TabIndex = 1
        Me.txtReceiveCANID20_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID20_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID21_2
        '
        Me.txtReceiveCANID21_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID21_2.Location = New System.Drawing.Point(297, 119)
        Me.txtReceiveCANID21_2.Name = "txtReceiveCANID21_2"
        Me.txtReceiveCANID21_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID21_2.TabIndex = 1
        Me.txtReceiveCANID21_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID21_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID22_2
        '
        Me.txtReceiveCANID22_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID22_2.Location = New System.Drawing.Point(297, 142)
        Me.txtReceiveCANID22_2.Name = "txtReceiveCANID22_2"
        Me.txtReceiveCANID22_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID22_2.TabIndex = 1
        Me.txtReceiveCANID22_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID22_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID23_2
        '
        Me.txtReceiveCANID23_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID23_2.Location = New System.Drawing.Point(297, 165)
        Me.txtReceiveCANID23_2.Name = "txtReceiveCANID23_2"
        Me.txtReceiveCANID23_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID23_2.TabIndex = 1
        Me.txtReceiveCANID23_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID23_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID24_2
        '
        Me.txtReceiveCANID24_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID24_2.Location = New System.Drawing.Point(297, 188)
        Me.txtReceiveCANID24_2.Name = "txtReceiveCANID24_2"
        Me.txtReceiveCANID24_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID24_2.TabIndex = 1
        Me.txtReceiveCANID24_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID24_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID25_2
        '
        Me.txtReceiveCANID25_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID25_2.Location = New System.Drawing.Point(297, 211)
        Me.txtReceiveCANID25_2.Name = "txtReceiveCANID25_2"
        Me.txtReceiveCANID25_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID25_2.TabIndex = 1
        Me.txtReceiveCANID25_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID25_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID26_2
        '
        Me.txtReceiveCANID26_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID26_2.Location = New System.Drawing.Point(297, 234)
        Me.txtReceiveCANID26_2.Name = "txtReceiveCANID26_2"
        Me.txtReceiveCANID26_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID26_2.TabIndex = 1
        Me.txtReceiveCANID26_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID26_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID27_2
        '
        Me.txtReceiveCANID27_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID27_2.Location = New System.Drawing.Point(297, 257)
        Me.txtReceiveCANID27_2.Name = "txtReceiveCANID27_2"
        Me.txtReceiveCANID27_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID27_2.TabIndex = 1
        Me.txtReceiveCANID27_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID27_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID28_2
        '
        Me.txtReceiveCANID28_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID28_2.Location = New System.Drawing.Point(297, 280)
        Me.txtReceiveCANID28_2.Name = "txtReceiveCANID28_2"
        Me.txtReceiveCANID28_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID28_2.TabIndex = 1
        Me.txtReceiveCANID28_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID28_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID29_2
        '
        Me.txtReceiveCANID29_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID29_2.Location = New System.Drawing.Point(297, 303)
        Me.txtReceiveCANID29_2.Name = "txtReceiveCANID29_2"
        Me.txtReceiveCANID29_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID29_2.TabIndex = 1
        Me.txtReceiveCANID29_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID29_2, "Hex value for CAN ID")
        '
        'txtReceiveCANID30_2
        '
        Me.txtReceiveCANID30_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID30_2.Location = New System.Drawing.Point(297, 326)
        Me.txtReceiveCANID30_2.Name = "txtReceiveCANID30_2"
        Me.txtReceiveCANID30_2.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID30_2.TabIndex = 1
        Me.txtReceiveCANID30_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID30_2, "Hex value for CAN ID")
        '
        'chkD1ASMessageID2_2
        '
        Me.chkD1ASMessageID2_2.AutoSize = True
        Me.chkD1ASMessageID2_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID2_2.Location = New System.Drawing.Point(171, 27)
        Me.chkD1ASMessageID2_2.Name = "chkD1ASMessageID2_2"
        Me.chkD1ASMessageID2_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID2_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID2_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID2_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID1_2
        '
        Me.chkD1ASMessageID1_2.AutoSize = True
        Me.chkD1ASMessageID1_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID1_2.Location = New System.Drawing.Point(171, 4)
        Me.chkD1ASMessageID1_2.Name = "chkD1ASMessageID1_2"
        Me.chkD1ASMessageID1_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID1_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID1_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID1_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID3_2
        '
        Me.chkD1ASMessageID3_2.AutoSize = True
        Me.chkD1ASMessageID3_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID3_2.Location = New System.Drawing.Point(171, 50)
        Me.chkD1ASMessageID3_2.Name = "chkD1ASMessageID3_2"
        Me.chkD1ASMessageID3_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID3_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID3_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID3_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID4_2
        '
        Me.chkD1ASMessageID4_2.AutoSize = True
        Me.chkD1ASMessageID4_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID4_2.Location = New System.Drawing.Point(171, 73)
        Me.chkD1ASMessageID4_2.Name = "chkD1ASMessageID4_2"
        Me.chkD1ASMessageID4_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID4_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID4_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID4_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID5_2
        '
        Me.chkD1ASMessageID5_2.AutoSize = True
        Me.chkD1ASMessageID5_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID5_2.Location = New System.Drawing.Point(171, 96)
        Me.chkD1ASMessageID5_2.Name = "chkD1ASMessageID5_2"
        Me.chkD1ASMessageID5_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID5_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID5_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID5_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID6_2
        '
        Me.chkD1ASMessageID6_2.AutoSize = True
        Me.chkD1ASMessageID6_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID6_2.Location = New System.Drawing.Point(171, 119)
        Me.chkD1ASMessageID6_2.Name = "chkD1ASMessageID6_2"
        Me.chkD1ASMessageID6_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID6_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID6_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID6_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID7_2
        '
        Me.chkD1ASMessageID7_2.AutoSize = True
        Me.chkD1ASMessageID7_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID7_2.Location = New System.Drawing.Point(171, 142)
        Me.chkD1ASMessageID7_2.Name = "chkD1ASMessageID7_2"
        Me.chkD1ASMessageID7_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID7_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID7_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID7_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID8_2
        '
        Me.chkD1ASMessageID8_2.AutoSize = True
        Me.chkD1ASMessageID8_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID8_2.Location = New System.Drawing.Point(171, 165)
        Me.chkD1ASMessageID8_2.Name = "chkD1ASMessageID8_2"
        Me.chkD1ASMessageID8_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID8_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID8_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID8_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID9_2
        '
        Me.chkD1ASMessageID9_2.AutoSize = True
        Me.chkD1ASMessageID9_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID9_2.Location = New System.Drawing.Point(171, 188)
        Me.chkD1ASMessageID9_2.Name = "chkD1ASMessageID9_2"
        Me.chkD1ASMessageID9_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID9_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID9_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID9_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID10_2
        '
        Me.chkD1ASMessageID10_2.AutoSize = True
        Me.chkD1ASMessageID10_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID10_2.Location = New System.Drawing.Point(171, 211)
        Me.chkD1ASMessageID10_2.Name = "chkD1ASMessageID10_2"
        Me.chkD1ASMessageID10_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID10_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID10_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID10_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID11_2
        '
        Me.chkD1ASMessageID11_2.AutoSize = True
        Me.chkD1ASMessageID11_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID11_2.Location = New System.Drawing.Point(171, 234)
        Me.chkD1ASMessageID11_2.Name = "chkD1ASMessageID11_2"
        Me.chkD1ASMessageID11_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID11_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID11_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID11_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID12_2
        '
        Me.chkD1ASMessageID12_2.AutoSize = True
        Me.chkD1ASMessageID12_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID12_2.Location = New System.Drawing.Point(171, 257)
        Me.chkD1ASMessageID12_2.Name = "chkD1ASMessageID12_2"
        Me.chkD1ASMessageID12_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID12_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID12_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID12_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID13_2
        '
        Me.chkD1ASMessageID13_2.AutoSize = True
        Me.chkD1ASMessageID13_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID13_2.Location = New System.Drawing.Point(171, 280)
        Me.chkD1ASMessageID13_2.Name = "chkD1ASMessageID13_2"
        Me.chkD1ASMessageID13_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID13_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID13_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID13_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID14_2
        '
        Me.chkD1ASMessageID14_2.AutoSize = True
        Me.chkD1ASMessageID14_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID14_2.Location = New System.Drawing.Point(171, 303)
        Me.chkD1ASMessageID14_2.Name = "chkD1ASMessageID14_2"
        Me.chkD1ASMessageID14_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID14_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID14_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID14_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID15_2
        '
        Me.chkD1ASMessageID15_2.AutoSize = True
        Me.chkD1ASMessageID15_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID15_2.Location = New System.Drawing.Point(171, 326)
        Me.chkD1ASMessageID15_2.Name = "chkD1ASMessageID15_2"
        Me.chkD1ASMessageID15_2.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID15_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID15_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID15_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID30_2
        '
        Me.chkD1ASMessageID30_2.AutoSize = True
        Me.chkD1ASMessageID30_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID30_2.Location = New System.Drawing.Point(384, 326)
        Me.chkD1ASMessageID30_2.Name = "chkD1ASMessageID30_2"
        Me.chkD1ASMessageID30_2.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID30_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID30_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID30_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID29_2
        '
        Me.chkD1ASMessageID29_2.AutoSize = True
        Me.chkD1ASMessageID29_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID29_2.Location = New System.Drawing.Point(384, 303)
        Me.chkD1ASMessageID29_2.Name = "chkD1ASMessageID29_2"
        Me.chkD1ASMessageID29_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID29_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID29_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID29_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID28_2
        '
        Me.chkD1ASMessageID28_2.AutoSize = True
        Me.chkD1ASMessageID28_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID28_2.Location = New System.Drawing.Point(384, 280)
        Me.chkD1ASMessageID28_2.Name = "chkD1ASMessageID28_2"
        Me.chkD1ASMessageID28_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID28_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID28_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID28_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID27_2
        '
        Me.chkD1ASMessageID27_2.AutoSize = True
        Me.chkD1ASMessageID27_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID27_2.Location = New System.Drawing.Point(384, 257)
        Me.chkD1ASMessageID27_2.Name = "chkD1ASMessageID27_2"
        Me.chkD1ASMessageID27_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID27_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID27_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID27_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID26_2
        '
        Me.chkD1ASMessageID26_2.AutoSize = True
        Me.chkD1ASMessageID26_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID26_2.Location = New System.Drawing.Point(384, 234)
        Me.chkD1ASMessageID26_2.Name = "chkD1ASMessageID26_2"
        Me.chkD1ASMessageID26_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID26_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID26_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID26_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID24_2
        '
        Me.chkD1ASMessageID24_2.AutoSize = True
        Me.chkD1ASMessageID24_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID24_2.Location = New System.Drawing.Point(384, 188)
        Me.chkD1ASMessageID24_2.Name = "chkD1ASMessageID24_2"
        Me.chkD1ASMessageID24_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID24_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID24_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID24_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID25_2
        '
        Me.chkD1ASMessageID25_2.AutoSize = True
        Me.chkD1ASMessageID25_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID25_2.Location = New System.Drawing.Point(384, 211)
        Me.chkD1ASMessageID25_2.Name = "chkD1ASMessageID25_2"
        Me.chkD1ASMessageID25_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID25_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID25_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID25_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID23_2
        '
        Me.chkD1ASMessageID23_2.AutoSize = True
        Me.chkD1ASMessageID23_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID23_2.Location = New System.Drawing.Point(384, 165)
        Me.chkD1ASMessageID23_2.Name = "chkD1ASMessageID23_2"
        Me.chkD1ASMessageID23_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID23_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID23_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID23_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID22_2
        '
        Me.chkD1ASMessageID22_2.AutoSize = True
        Me.chkD1ASMessageID22_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID22_2.Location = New System.Drawing.Point(384, 142)
        Me.chkD1ASMessageID22_2.Name = "chkD1ASMessageID22_2"
        Me.chkD1ASMessageID22_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID22_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID22_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID22_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID21_2
        '
        Me.chkD1ASMessageID21_2.AutoSize = True
        Me.chkD1ASMessageID21_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID21_2.Location = New System.Drawing.Point(384, 119)
        Me.chkD1ASMessageID21_2.Name = "chkD1ASMessageID21_2"
        Me.chkD1ASMessageID21_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID21_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID21_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID21_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID20_2
        '
        Me.chkD1ASMessageID20_2.AutoSize = True
        Me.chkD1ASMessageID20_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID20_2.Location = New System.Drawing.Point(384, 96)
        Me.chkD1ASMessageID20_2.Name = "chkD1ASMessageID20_2"
        Me.chkD1ASMessageID20_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID20_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID20_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID20_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID19_2
        '
        Me.chkD1ASMessageID19_2.AutoSize = True
        Me.chkD1ASMessageID19_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID19_2.Location = New System.Drawing.Point(384, 73)
        Me.chkD1ASMessageID19_2.Name = "chkD1ASMessageID19_2"
        Me.chkD1ASMessageID19_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID19_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID19_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID19_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID18_2
        '
        Me.chkD1ASMessageID18_2.AutoSize = True
        Me.chkD1ASMessageID18_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID18_2.Location = New System.Drawing.Point(384, 50)
        Me.chkD1ASMessageID18_2.Name = "chkD1ASMessageID18_2"
        Me.chkD1ASMessageID18_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID18_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID18_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID18_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID17_2
        '
        Me.chkD1ASMessageID17_2.AutoSize = True
        Me.chkD1ASMessageID17_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID17_2.Location = New System.Drawing.Point(384, 27)
        Me.chkD1ASMessageID17_2.Name = "chkD1ASMessageID17_2"
        Me.chkD1ASMessageID17_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID17_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID17_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID17_2.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID16_2
        '
        Me.chkD1ASMessageID16_2.AutoSize = True
        Me.chkD1ASMessageID16_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID16_2.Location = New System.Drawing.Point(384, 4)
        Me.chkD1ASMessageID16_2.Name = "chkD1ASMessageID16_2"
        Me.chkD1ASMessageID16_2.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID16_2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID16_2, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" & _
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID16_2.UseVisualStyleBackColor = True
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(38, 32)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(216, 13)
        Me.Label172.TabIndex = 17
        Me.Label172.Text = "Supported Received CAN ID  Qty (Max: 30):"
        '
        'tabDevice3forCANBUS
        '
        Me.tabDevice3forCANBUS.BackColor = System.Drawing.SystemColors.Control
        Me.tabDevice3forCANBUS.Controls.Add(Me.numReceivedCANID_Qty3)
        Me.tabDevice3forCANBUS.Controls.Add(Me.GroupBox29)
        Me.tabDevice3forCANBUS.Controls.Add(Me.GroupBox30)
        Me.tabDevice3forCANBUS.Controls.Add(Me.Label187)
        Me.tabDevice3forCANBUS.Controls.Add(Me.TableLayoutPanel5)
        Me.tabDevice3forCANBUS.Controls.Add(Me.Label225)
        Me.tabDevice3forCANBUS.Location = New System.Drawing.Point(4, 22)
        Me.tabDevice3forCANBUS.Name = "tabDevice3forCANBUS"
        Me.tabDevice3forCANBUS.Size = New System.Drawing.Size(827, 416)
        Me.tabDevice3forCANBUS.TabIndex = 5
        Me.tabDevice3forCANBUS.Text = "Dev3ForCAN"
        '
        'numReceivedCANID_Qty3
        '
        Me.numReceivedCANID_Qty3.Location = New System.Drawing.Point(260, 25)
        Me.numReceivedCANID_Qty3.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numReceivedCANID_Qty3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numReceivedCANID_Qty3.Name = "numReceivedCANID_Qty3"
        Me.numReceivedCANID_Qty3.Size = New System.Drawing.Size(63, 20)
        Me.numReceivedCANID_Qty3.TabIndex = 22
        Me.numReceivedCANID_Qty3.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label173)
        Me.GroupBox29.Controls.Add(Me.Label174)
        Me.GroupBox29.Controls.Add(Me.numTxWatchdogDLC3)
        Me.GroupBox29.Controls.Add(Me.Label175)
        Me.GroupBox29.Controls.Add(Me.chkUseTxWatchdogAsSync3)
        Me.GroupBox29.Controls.Add(Me.txtTxWatchdogCANID3)
        Me.GroupBox29.Controls.Add(Me.Label176)
        Me.GroupBox29.Controls.Add(Me.chkTxWatchdogEnable3)
        Me.GroupBox29.Controls.Add(Me.Label177)
        Me.GroupBox29.Controls.Add(Me.Label178)
        Me.GroupBox29.Controls.Add(Me.cmbTxWatchdogValueStartPos3)
        Me.GroupBox29.Controls.Add(Me.cmbTxWatchdogValueLength3)
        Me.GroupBox29.Controls.Add(Me.cmbTxWatchdogMode3)
        Me.GroupBox29.Controls.Add(Me.txtTxWatchdogPeriods3)
        Me.GroupBox29.Controls.Add(Me.Label179)
        Me.GroupBox29.Location = New System.Drawing.Point(564, 233)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(255, 170)
        Me.GroupBox29.TabIndex = 20
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Transmitted Watchdog"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(12, 115)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(170, 13)
        Me.Label173.TabIndex = 20
        Me.Label173.Text = "Tx Watchdog Value Start Position:"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(12, 92)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(134, 13)
        Me.Label174.TabIndex = 20
        Me.Label174.Text = "Tx Watchdog Value length"
        '
        'numTxWatchdogDLC3
        '
        Me.numTxWatchdogDLC3.Enabled = False
        Me.numTxWatchdogDLC3.Location = New System.Drawing.Point(48, 60)
        Me.numTxWatchdogDLC3.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numTxWatchdogDLC3.Name = "numTxWatchdogDLC3"
        Me.numTxWatchdogDLC3.Size = New System.Drawing.Size(42, 20)
        Me.numTxWatchdogDLC3.TabIndex = 19
        Me.numTxWatchdogDLC3.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(13, 62)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(31, 13)
        Me.Label175.TabIndex = 18
        Me.Label175.Text = "DLC:"
        '
        'chkUseTxWatchdogAsSync3
        '
        Me.chkUseTxWatchdogAsSync3.AutoSize = True
        Me.chkUseTxWatchdogAsSync3.Enabled = False
        Me.chkUseTxWatchdogAsSync3.Location = New System.Drawing.Point(160, 18)
        Me.chkUseTxWatchdogAsSync3.Name = "chkUseTxWatchdogAsSync3"
        Me.chkUseTxWatchdogAsSync3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkUseTxWatchdogAsSync3.Size = New System.Drawing.Size(94, 17)
        Me.chkUseTxWatchdogAsSync3.TabIndex = 17
        Me.chkUseTxWatchdogAsSync3.Text = "Use it as Sync"
        Me.chkUseTxWatchdogAsSync3.UseVisualStyleBackColor = True
        '
        'txtTxWatchdogCANID3
        '
        Me.txtTxWatchdogCANID3.Enabled = False
        Me.txtTxWatchdogCANID3.Location = New System.Drawing.Point(129, 37)
        Me.txtTxWatchdogCANID3.Name = "txtTxWatchdogCANID3"
        Me.txtTxWatchdogCANID3.Size = New System.Drawing.Size(94, 20)
        Me.txtTxWatchdogCANID3.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtTxWatchdogCANID3, "Hex value for CAN ID")
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(10, 40)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(114, 13)
        Me.Label176.TabIndex = 15
        Me.Label176.Text = "Tx Watchdog CAN ID:"
        '
        'chkTxWatchdogEnable3
        '
        Me.chkTxWatchdogEnable3.AutoSize = True
        Me.chkTxWatchdogEnable3.Location = New System.Drawing.Point(6, 18)
        Me.chkTxWatchdogEnable3.Name = "chkTxWatchdogEnable3"
        Me.chkTxWatchdogEnable3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTxWatchdogEnable3.Size = New System.Drawing.Size(127, 17)
        Me.chkTxWatchdogEnable3.TabIndex = 9
        Me.chkTxWatchdogEnable3.Text = "Tx Watchdog Enable"
        Me.chkTxWatchdogEnable3.UseVisualStyleBackColor = True
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(87, 62)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(102, 13)
        Me.Label177.TabIndex = 10
        Me.Label177.Text = "Tx Watchdog Mode"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(150, 135)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(20, 13)
        Me.Label178.TabIndex = 14
        Me.Label178.Text = "ms"
        '
        'cmbTxWatchdogValueStartPos3
        '
        Me.cmbTxWatchdogValueStartPos3.AutoCompleteCustomSource.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbTxWatchdogValueStartPos3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxWatchdogValueStartPos3.Enabled = False
        Me.cmbTxWatchdogValueStartPos3.FormattingEnabled = True
        Me.cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th"})
        Me.cmbTxWatchdogValueStartPos3.Location = New System.Drawing.Point(189, 112)
    End Sub

End Class
