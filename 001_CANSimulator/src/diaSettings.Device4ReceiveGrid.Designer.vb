Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID30_4, 5, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID29_4, 5, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID28_4, 5, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID27_4, 5, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID26_4, 5, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID25_4, 5, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID24_4, 5, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID23_4, 5, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID22_4, 5, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID21_4, 5, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID20_4, 5, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID19_4, 5, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID18_4, 5, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID17_4, 5, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.chkD1ASMessageID16_4, 5, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(41, 57)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 15
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(502, 350)
        Me.TableLayoutPanel6.TabIndex = 18
        '
        'chkD1ASMessageID1_4
        '
        Me.chkD1ASMessageID1_4.AutoSize = True
        Me.chkD1ASMessageID1_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID1_4.Location = New System.Drawing.Point(171, 4)
        Me.chkD1ASMessageID1_4.Name = "chkD1ASMessageID1_4"
        Me.chkD1ASMessageID1_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID1_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID1_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID1_4.UseVisualStyleBackColor = True
        '
        'Label537
        '
        Label537.AutoSize = True
        Label537.Dock = System.Windows.Forms.DockStyle.Fill
        Label537.Location = New System.Drawing.Point(4, 1)
        Label537.Name = "Label537"
        Label537.Size = New System.Drawing.Size(73, 22)
        Label537.TabIndex = 0
        Label537.Text = "Rx CAN ID 1:"
        Label537.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID1_4
        '
        Me.txtReceiveCANID1_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID1_4.Location = New System.Drawing.Point(84, 4)
        Me.txtReceiveCANID1_4.Name = "txtReceiveCANID1_4"
        Me.txtReceiveCANID1_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID1_4.TabIndex = 1
        Me.txtReceiveCANID1_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID1_4, "Hex value for CAN ID")
        '
        'Label538
        '
        Label538.AutoSize = True
        Label538.Dock = System.Windows.Forms.DockStyle.Fill
        Label538.Location = New System.Drawing.Point(4, 24)
        Label538.Name = "Label538"
        Label538.Size = New System.Drawing.Size(73, 22)
        Label538.TabIndex = 0
        Label538.Text = "Rx CAN ID 2:"
        Label538.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID2_4
        '
        Me.txtReceiveCANID2_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID2_4.Location = New System.Drawing.Point(84, 27)
        Me.txtReceiveCANID2_4.Name = "txtReceiveCANID2_4"
        Me.txtReceiveCANID2_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID2_4.TabIndex = 1
        Me.txtReceiveCANID2_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID2_4, "Hex value for CAN ID")
        '
        'Label539
        '
        Label539.AutoSize = True
        Label539.Dock = System.Windows.Forms.DockStyle.Fill
        Label539.Location = New System.Drawing.Point(4, 47)
        Label539.Name = "Label539"
        Label539.Size = New System.Drawing.Size(73, 22)
        Label539.TabIndex = 0
        Label539.Text = "Rx CAN ID 3:"
        Label539.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label540
        '
        Label540.AutoSize = True
        Label540.Dock = System.Windows.Forms.DockStyle.Fill
        Label540.Location = New System.Drawing.Point(4, 70)
        Label540.Name = "Label540"
        Label540.Size = New System.Drawing.Size(73, 22)
        Label540.TabIndex = 0
        Label540.Text = "Rx CAN ID 4:"
        Label540.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label541
        '
        Label541.AutoSize = True
        Label541.Dock = System.Windows.Forms.DockStyle.Fill
        Label541.Location = New System.Drawing.Point(4, 93)
        Label541.Name = "Label541"
        Label541.Size = New System.Drawing.Size(73, 22)
        Label541.TabIndex = 0
        Label541.Text = "Rx CAN ID 5:"
        Label541.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label542
        '
        Label542.AutoSize = True
        Label542.Dock = System.Windows.Forms.DockStyle.Fill
        Label542.Location = New System.Drawing.Point(4, 116)
        Label542.Name = "Label542"
        Label542.Size = New System.Drawing.Size(73, 22)
        Label542.TabIndex = 0
        Label542.Text = "Rx CAN ID 6:"
        Label542.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label543
        '
        Label543.AutoSize = True
        Label543.Dock = System.Windows.Forms.DockStyle.Fill
        Label543.Location = New System.Drawing.Point(4, 139)
        Label543.Name = "Label543"
        Label543.Size = New System.Drawing.Size(73, 22)
        Label543.TabIndex = 0
        Label543.Text = "Rx CAN ID 7:"
        Label543.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label544
        '
        Label544.AutoSize = True
        Label544.Dock = System.Windows.Forms.DockStyle.Fill
        Label544.Location = New System.Drawing.Point(4, 162)
        Label544.Name = "Label544"
        Label544.Size = New System.Drawing.Size(73, 22)
        Label544.TabIndex = 0
        Label544.Text = "Rx CAN ID 8:"
        Label544.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label545
        '
        Label545.AutoSize = True
        Label545.Dock = System.Windows.Forms.DockStyle.Fill
        Label545.Location = New System.Drawing.Point(4, 185)
        Label545.Name = "Label545"
        Label545.Size = New System.Drawing.Size(73, 22)
        Label545.TabIndex = 0
        Label545.Text = "Rx CAN ID 9:"
        Label545.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label546
        '
        Label546.AutoSize = True
        Label546.Dock = System.Windows.Forms.DockStyle.Fill
        Label546.Location = New System.Drawing.Point(4, 208)
        Label546.Name = "Label546"
        Label546.Size = New System.Drawing.Size(73, 22)
        Label546.TabIndex = 0
        Label546.Text = "Rx CAN ID 10:"
        Label546.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label547
        '
        Label547.AutoSize = True
        Label547.Dock = System.Windows.Forms.DockStyle.Fill
        Label547.Location = New System.Drawing.Point(4, 231)
        Label547.Name = "Label547"
        Label547.Size = New System.Drawing.Size(73, 22)
        Label547.TabIndex = 0
        Label547.Text = "Rx CAN ID 11:"
        Label547.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label548
        '
        Label548.AutoSize = True
        Label548.Dock = System.Windows.Forms.DockStyle.Fill
        Label548.Location = New System.Drawing.Point(4, 254)
        Label548.Name = "Label548"
        Label548.Size = New System.Drawing.Size(73, 22)
        Label548.TabIndex = 0
        Label548.Text = "Rx CAN ID 12:"
        Label548.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label549
        '
        Label549.AutoSize = True
        Label549.Dock = System.Windows.Forms.DockStyle.Fill
        Label549.Location = New System.Drawing.Point(4, 277)
        Label549.Name = "Label549"
        Label549.Size = New System.Drawing.Size(73, 22)
        Label549.TabIndex = 0
        Label549.Text = "Rx CAN ID 13:"
        Label549.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label550
        '
        Label550.AutoSize = True
        Label550.Dock = System.Windows.Forms.DockStyle.Fill
        Label550.Location = New System.Drawing.Point(4, 300)
        Label550.Name = "Label550"
        Label550.Size = New System.Drawing.Size(73, 22)
        Label550.TabIndex = 0
        Label550.Text = "Rx CAN ID 14:"
        Label550.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID3_4
        '
        Me.txtReceiveCANID3_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID3_4.Location = New System.Drawing.Point(84, 50)
        Me.txtReceiveCANID3_4.Name = "txtReceiveCANID3_4"
        Me.txtReceiveCANID3_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID3_4.TabIndex = 1
        Me.txtReceiveCANID3_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID3_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID4_4
        '
        Me.txtReceiveCANID4_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID4_4.Location = New System.Drawing.Point(84, 73)
        Me.txtReceiveCANID4_4.Name = "txtReceiveCANID4_4"
        Me.txtReceiveCANID4_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID4_4.TabIndex = 1
        Me.txtReceiveCANID4_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID4_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID5_4
        '
        Me.txtReceiveCANID5_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID5_4.Location = New System.Drawing.Point(84, 96)
        Me.txtReceiveCANID5_4.Name = "txtReceiveCANID5_4"
        Me.txtReceiveCANID5_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID5_4.TabIndex = 1
        Me.txtReceiveCANID5_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID5_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID6_4
        '
        Me.txtReceiveCANID6_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID6_4.Location = New System.Drawing.Point(84, 119)
        Me.txtReceiveCANID6_4.Name = "txtReceiveCANID6_4"
        Me.txtReceiveCANID6_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID6_4.TabIndex = 1
        Me.txtReceiveCANID6_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID6_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID7_4
        '
        Me.txtReceiveCANID7_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID7_4.Location = New System.Drawing.Point(84, 142)
        Me.txtReceiveCANID7_4.Name = "txtReceiveCANID7_4"
        Me.txtReceiveCANID7_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID7_4.TabIndex = 1
        Me.txtReceiveCANID7_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID7_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID8_4
        '
        Me.txtReceiveCANID8_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID8_4.Location = New System.Drawing.Point(84, 165)
        Me.txtReceiveCANID8_4.Name = "txtReceiveCANID8_4"
        Me.txtReceiveCANID8_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID8_4.TabIndex = 1
        Me.txtReceiveCANID8_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID8_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID9_4
        '
        Me.txtReceiveCANID9_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID9_4.Location = New System.Drawing.Point(84, 188)
        Me.txtReceiveCANID9_4.Name = "txtReceiveCANID9_4"
        Me.txtReceiveCANID9_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID9_4.TabIndex = 1
        Me.txtReceiveCANID9_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID9_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID10_4
        '
        Me.txtReceiveCANID10_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID10_4.Location = New System.Drawing.Point(84, 211)
        Me.txtReceiveCANID10_4.Name = "txtReceiveCANID10_4"
        Me.txtReceiveCANID10_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID10_4.TabIndex = 1
        Me.txtReceiveCANID10_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID10_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID11_4
        '
        Me.txtReceiveCANID11_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID11_4.Location = New System.Drawing.Point(84, 234)
        Me.txtReceiveCANID11_4.Name = "txtReceiveCANID11_4"
        Me.txtReceiveCANID11_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID11_4.TabIndex = 1
        Me.txtReceiveCANID11_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID11_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID12_4
        '
        Me.txtReceiveCANID12_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID12_4.Location = New System.Drawing.Point(84, 257)
        Me.txtReceiveCANID12_4.Name = "txtReceiveCANID12_4"
        Me.txtReceiveCANID12_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID12_4.TabIndex = 1
        Me.txtReceiveCANID12_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID12_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID13_4
        '
        Me.txtReceiveCANID13_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID13_4.Location = New System.Drawing.Point(84, 280)
        Me.txtReceiveCANID13_4.Name = "txtReceiveCANID13_4"
        Me.txtReceiveCANID13_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID13_4.TabIndex = 1
        Me.txtReceiveCANID13_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID13_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID14_4
        '
        Me.txtReceiveCANID14_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID14_4.Location = New System.Drawing.Point(84, 303)
        Me.txtReceiveCANID14_4.Name = "txtReceiveCANID14_4"
        Me.txtReceiveCANID14_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID14_4.TabIndex = 1
        Me.txtReceiveCANID14_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID14_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID15_4
        '
        Me.txtReceiveCANID15_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID15_4.Location = New System.Drawing.Point(84, 326)
        Me.txtReceiveCANID15_4.Name = "txtReceiveCANID15_4"
        Me.txtReceiveCANID15_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID15_4.TabIndex = 1
        Me.txtReceiveCANID15_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID15_4, "Hex value for CAN ID")
        '
        'Label551
        '
        Label551.AutoSize = True
        Label551.Dock = System.Windows.Forms.DockStyle.Fill
        Label551.Location = New System.Drawing.Point(217, 1)
        Label551.Name = "Label551"
        Label551.Size = New System.Drawing.Size(73, 22)
        Label551.TabIndex = 0
        Label551.Text = "Rx CAN ID 16:"
        Label551.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label552
        '
        Label552.AutoSize = True
        Label552.Dock = System.Windows.Forms.DockStyle.Fill
        Label552.Location = New System.Drawing.Point(217, 24)
        Label552.Name = "Label552"
        Label552.Size = New System.Drawing.Size(73, 22)
        Label552.TabIndex = 0
        Label552.Text = "Rx CAN ID 17:"
        Label552.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label553
        '
        Label553.AutoSize = True
        Label553.Dock = System.Windows.Forms.DockStyle.Fill
        Label553.Location = New System.Drawing.Point(217, 47)
        Label553.Name = "Label553"
        Label553.Size = New System.Drawing.Size(73, 22)
        Label553.TabIndex = 0
        Label553.Text = "Rx CAN ID 18:"
        Label553.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label554
        '
        Label554.AutoSize = True
        Label554.Dock = System.Windows.Forms.DockStyle.Fill
        Label554.Location = New System.Drawing.Point(217, 70)
        Label554.Name = "Label554"
        Label554.Size = New System.Drawing.Size(73, 22)
        Label554.TabIndex = 0
        Label554.Text = "Rx CAN ID 19:"
        Label554.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label555
        '
        Label555.AutoSize = True
        Label555.Dock = System.Windows.Forms.DockStyle.Fill
        Label555.Location = New System.Drawing.Point(217, 93)
        Label555.Name = "Label555"
        Label555.Size = New System.Drawing.Size(73, 22)
        Label555.TabIndex = 0
        Label555.Text = "Rx CAN ID 20:"
        Label555.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label556
        '
        Label556.AutoSize = True
        Label556.Dock = System.Windows.Forms.DockStyle.Fill
        Label556.Location = New System.Drawing.Point(217, 300)
        Label556.Name = "Label556"
        Label556.Size = New System.Drawing.Size(73, 22)
        Label556.TabIndex = 0
        Label556.Text = "Rx CAN ID 29:"
        Label556.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label557
        '
        Label557.AutoSize = True
        Label557.Dock = System.Windows.Forms.DockStyle.Fill
        Label557.Location = New System.Drawing.Point(217, 323)
        Label557.Name = "Label557"
        Label557.Size = New System.Drawing.Size(73, 26)
        Label557.TabIndex = 0
        Label557.Text = "Rx CAN ID 30:"
        Label557.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID16_4
        '
        Me.txtReceiveCANID16_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID16_4.Location = New System.Drawing.Point(297, 4)
        Me.txtReceiveCANID16_4.Name = "txtReceiveCANID16_4"
        Me.txtReceiveCANID16_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID16_4.TabIndex = 1
        Me.txtReceiveCANID16_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID16_4, "Hex value for CAN ID")
        '
        'Label558
        '
        Label558.AutoSize = True
        Label558.Dock = System.Windows.Forms.DockStyle.Fill
        Label558.Location = New System.Drawing.Point(217, 116)
        Label558.Name = "Label558"
        Label558.Size = New System.Drawing.Size(73, 22)
        Label558.TabIndex = 0
        Label558.Text = "Rx CAN ID 21:"
        Label558.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label559
        '
        Label559.AutoSize = True
        Label559.Dock = System.Windows.Forms.DockStyle.Fill
        Label559.Location = New System.Drawing.Point(217, 139)
        Label559.Name = "Label559"
        Label559.Size = New System.Drawing.Size(73, 22)
        Label559.TabIndex = 0
        Label559.Text = "Rx CAN ID 22:"
        Label559.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label560
        '
        Label560.AutoSize = True
        Label560.Dock = System.Windows.Forms.DockStyle.Fill
        Label560.Location = New System.Drawing.Point(217, 162)
        Label560.Name = "Label560"
        Label560.Size = New System.Drawing.Size(73, 22)
        Label560.TabIndex = 0
        Label560.Text = "Rx CAN ID 23:"
        Label560.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label561
        '
        Label561.AutoSize = True
        Label561.Dock = System.Windows.Forms.DockStyle.Fill
        Label561.Location = New System.Drawing.Point(217, 185)
        Label561.Name = "Label561"
        Label561.Size = New System.Drawing.Size(73, 22)
        Label561.TabIndex = 0
        Label561.Text = "Rx CAN ID 24:"
        Label561.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label562
        '
        Label562.AutoSize = True
        Label562.Dock = System.Windows.Forms.DockStyle.Fill
        Label562.Location = New System.Drawing.Point(217, 208)
        Label562.Name = "Label562"
        Label562.Size = New System.Drawing.Size(73, 22)
        Label562.TabIndex = 0
        Label562.Text = "Rx CAN ID 25:"
        Label562.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label563
        '
        Label563.AutoSize = True
        Label563.Dock = System.Windows.Forms.DockStyle.Fill
        Label563.Location = New System.Drawing.Point(217, 231)
        Label563.Name = "Label563"
        Label563.Size = New System.Drawing.Size(73, 22)
        Label563.TabIndex = 0
        Label563.Text = "Rx CAN ID 26:"
        Label563.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label564
        '
        Label564.AutoSize = True
        Label564.Dock = System.Windows.Forms.DockStyle.Fill
        Label564.Location = New System.Drawing.Point(217, 254)
        Label564.Name = "Label564"
        Label564.Size = New System.Drawing.Size(73, 22)
        Label564.TabIndex = 0
        Label564.Text = "Rx CAN ID 27:"
        Label564.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label565
        '
        Label565.AutoSize = True
        Label565.Dock = System.Windows.Forms.DockStyle.Fill
        Label565.Location = New System.Drawing.Point(217, 277)
        Label565.Name = "Label565"
        Label565.Size = New System.Drawing.Size(73, 22)
        Label565.TabIndex = 0
        Label565.Text = "Rx CAN ID 28:"
        Label565.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label566
        '
        Label566.AutoSize = True
        Label566.Dock = System.Windows.Forms.DockStyle.Fill
        Label566.Location = New System.Drawing.Point(4, 323)
        Label566.Name = "Label566"
        Label566.Size = New System.Drawing.Size(73, 26)
        Label566.TabIndex = 0
        Label566.Text = "Rx CAN ID 15:"
        Label566.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReceiveCANID17_4
        '
        Me.txtReceiveCANID17_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID17_4.Location = New System.Drawing.Point(297, 27)
        Me.txtReceiveCANID17_4.Name = "txtReceiveCANID17_4"
        Me.txtReceiveCANID17_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID17_4.TabIndex = 1
        Me.txtReceiveCANID17_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID17_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID18_4
        '
        Me.txtReceiveCANID18_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID18_4.Location = New System.Drawing.Point(297, 50)
        Me.txtReceiveCANID18_4.Name = "txtReceiveCANID18_4"
        Me.txtReceiveCANID18_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID18_4.TabIndex = 1
        Me.txtReceiveCANID18_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID18_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID19_4
        '
        Me.txtReceiveCANID19_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID19_4.Location = New System.Drawing.Point(297, 73)
        Me.txtReceiveCANID19_4.Name = "txtReceiveCANID19_4"
        Me.txtReceiveCANID19_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID19_4.TabIndex = 1
        Me.txtReceiveCANID19_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID19_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID20_4
        '
        Me.txtReceiveCANID20_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID20_4.Location = New System.Drawing.Point(297, 96)
        Me.txtReceiveCANID20_4.Name = "txtReceiveCANID20_4"
        Me.txtReceiveCANID20_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID20_4.TabIndex = 1
        Me.txtReceiveCANID20_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID20_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID21_4
        '
        Me.txtReceiveCANID21_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID21_4.Location = New System.Drawing.Point(297, 119)
        Me.txtReceiveCANID21_4.Name = "txtReceiveCANID21_4"
        Me.txtReceiveCANID21_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID21_4.TabIndex = 1
        Me.txtReceiveCANID21_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID21_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID22_4
        '
        Me.txtReceiveCANID22_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID22_4.Location = New System.Drawing.Point(297, 142)
        Me.txtReceiveCANID22_4.Name = "txtReceiveCANID22_4"
        Me.txtReceiveCANID22_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID22_4.TabIndex = 1
        Me.txtReceiveCANID22_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID22_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID23_4
        '
        Me.txtReceiveCANID23_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID23_4.Location = New System.Drawing.Point(297, 165)
        Me.txtReceiveCANID23_4.Name = "txtReceiveCANID23_4"
        Me.txtReceiveCANID23_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID23_4.TabIndex = 1
        Me.txtReceiveCANID23_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID23_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID24_4
        '
        Me.txtReceiveCANID24_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID24_4.Location = New System.Drawing.Point(297, 188)
        Me.txtReceiveCANID24_4.Name = "txtReceiveCANID24_4"
        Me.txtReceiveCANID24_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID24_4.TabIndex = 1
        Me.txtReceiveCANID24_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID24_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID25_4
        '
        Me.txtReceiveCANID25_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID25_4.Location = New System.Drawing.Point(297, 211)
        Me.txtReceiveCANID25_4.Name = "txtReceiveCANID25_4"
        Me.txtReceiveCANID25_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID25_4.TabIndex = 1
        Me.txtReceiveCANID25_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID25_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID26_4
        '
        Me.txtReceiveCANID26_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID26_4.Location = New System.Drawing.Point(297, 234)
        Me.txtReceiveCANID26_4.Name = "txtReceiveCANID26_4"
        Me.txtReceiveCANID26_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID26_4.TabIndex = 1
        Me.txtReceiveCANID26_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID26_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID27_4
        '
        Me.txtReceiveCANID27_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID27_4.Location = New System.Drawing.Point(297, 257)
        Me.txtReceiveCANID27_4.Name = "txtReceiveCANID27_4"
        Me.txtReceiveCANID27_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID27_4.TabIndex = 1
        Me.txtReceiveCANID27_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID27_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID28_4
        '
        Me.txtReceiveCANID28_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID28_4.Location = New System.Drawing.Point(297, 280)
        Me.txtReceiveCANID28_4.Name = "txtReceiveCANID28_4"
        Me.txtReceiveCANID28_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID28_4.TabIndex = 1
        Me.txtReceiveCANID28_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID28_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID29_4
        '
        Me.txtReceiveCANID29_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID29_4.Location = New System.Drawing.Point(297, 303)
        Me.txtReceiveCANID29_4.Name = "txtReceiveCANID29_4"
        Me.txtReceiveCANID29_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID29_4.TabIndex = 1
        Me.txtReceiveCANID29_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID29_4, "Hex value for CAN ID")
        '
        'txtReceiveCANID30_4
        '
        Me.txtReceiveCANID30_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReceiveCANID30_4.Location = New System.Drawing.Point(297, 326)
        Me.txtReceiveCANID30_4.Name = "txtReceiveCANID30_4"
        Me.txtReceiveCANID30_4.Size = New System.Drawing.Size(80, 20)
        Me.txtReceiveCANID30_4.TabIndex = 1
        Me.txtReceiveCANID30_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtReceiveCANID30_4, "Hex value for CAN ID")
        '
        'chkD1ASMessageID2_4
        '
        Me.chkD1ASMessageID2_4.AutoSize = True
        Me.chkD1ASMessageID2_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID2_4.Location = New System.Drawing.Point(171, 27)
        Me.chkD1ASMessageID2_4.Name = "chkD1ASMessageID2_4"
        Me.chkD1ASMessageID2_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID2_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID2_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID2_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID3_4
        '
        Me.chkD1ASMessageID3_4.AutoSize = True
        Me.chkD1ASMessageID3_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID3_4.Location = New System.Drawing.Point(171, 50)
        Me.chkD1ASMessageID3_4.Name = "chkD1ASMessageID3_4"
        Me.chkD1ASMessageID3_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID3_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID3_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID3_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID4_4
        '
        Me.chkD1ASMessageID4_4.AutoSize = True
        Me.chkD1ASMessageID4_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID4_4.Location = New System.Drawing.Point(171, 73)
        Me.chkD1ASMessageID4_4.Name = "chkD1ASMessageID4_4"
        Me.chkD1ASMessageID4_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID4_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID4_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID4_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID5_4
        '
        Me.chkD1ASMessageID5_4.AutoSize = True
        Me.chkD1ASMessageID5_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID5_4.Location = New System.Drawing.Point(171, 96)
        Me.chkD1ASMessageID5_4.Name = "chkD1ASMessageID5_4"
        Me.chkD1ASMessageID5_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID5_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID5_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID5_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID6_4
        '
        Me.chkD1ASMessageID6_4.AutoSize = True
        Me.chkD1ASMessageID6_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID6_4.Location = New System.Drawing.Point(171, 119)
        Me.chkD1ASMessageID6_4.Name = "chkD1ASMessageID6_4"
        Me.chkD1ASMessageID6_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID6_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID6_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID6_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID7_4
        '
        Me.chkD1ASMessageID7_4.AutoSize = True
        Me.chkD1ASMessageID7_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID7_4.Location = New System.Drawing.Point(171, 142)
        Me.chkD1ASMessageID7_4.Name = "chkD1ASMessageID7_4"
        Me.chkD1ASMessageID7_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID7_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID7_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID7_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID8_4
        '
        Me.chkD1ASMessageID8_4.AutoSize = True
        Me.chkD1ASMessageID8_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID8_4.Location = New System.Drawing.Point(171, 165)
        Me.chkD1ASMessageID8_4.Name = "chkD1ASMessageID8_4"
        Me.chkD1ASMessageID8_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID8_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID8_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID8_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID9_4
        '
        Me.chkD1ASMessageID9_4.AutoSize = True
        Me.chkD1ASMessageID9_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID9_4.Location = New System.Drawing.Point(171, 188)
        Me.chkD1ASMessageID9_4.Name = "chkD1ASMessageID9_4"
        Me.chkD1ASMessageID9_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID9_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID9_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID9_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID10_4
        '
        Me.chkD1ASMessageID10_4.AutoSize = True
        Me.chkD1ASMessageID10_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID10_4.Location = New System.Drawing.Point(171, 211)
        Me.chkD1ASMessageID10_4.Name = "chkD1ASMessageID10_4"
        Me.chkD1ASMessageID10_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID10_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID10_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID10_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID11_4
        '
        Me.chkD1ASMessageID11_4.AutoSize = True
        Me.chkD1ASMessageID11_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID11_4.Location = New System.Drawing.Point(171, 234)
        Me.chkD1ASMessageID11_4.Name = "chkD1ASMessageID11_4"
        Me.chkD1ASMessageID11_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID11_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID11_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID11_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID12_4
        '
        Me.chkD1ASMessageID12_4.AutoSize = True
        Me.chkD1ASMessageID12_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID12_4.Location = New System.Drawing.Point(171, 257)
        Me.chkD1ASMessageID12_4.Name = "chkD1ASMessageID12_4"
        Me.chkD1ASMessageID12_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID12_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID12_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID12_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID13_4
        '
        Me.chkD1ASMessageID13_4.AutoSize = True
        Me.chkD1ASMessageID13_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID13_4.Location = New System.Drawing.Point(171, 280)
        Me.chkD1ASMessageID13_4.Name = "chkD1ASMessageID13_4"
        Me.chkD1ASMessageID13_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID13_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID13_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID13_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID14_4
        '
        Me.chkD1ASMessageID14_4.AutoSize = True
        Me.chkD1ASMessageID14_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID14_4.Location = New System.Drawing.Point(171, 303)
        Me.chkD1ASMessageID14_4.Name = "chkD1ASMessageID14_4"
        Me.chkD1ASMessageID14_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID14_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID14_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID14_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID15_4
        '
        Me.chkD1ASMessageID15_4.AutoSize = True
        Me.chkD1ASMessageID15_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID15_4.Location = New System.Drawing.Point(171, 326)
        Me.chkD1ASMessageID15_4.Name = "chkD1ASMessageID15_4"
        Me.chkD1ASMessageID15_4.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID15_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID15_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID15_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID30_4
        '
        Me.chkD1ASMessageID30_4.AutoSize = True
        Me.chkD1ASMessageID30_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID30_4.Location = New System.Drawing.Point(384, 326)
        Me.chkD1ASMessageID30_4.Name = "chkD1ASMessageID30_4"
        Me.chkD1ASMessageID30_4.Size = New System.Drawing.Size(15, 20)
        Me.chkD1ASMessageID30_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID30_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID30_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID29_4
        '
        Me.chkD1ASMessageID29_4.AutoSize = True
        Me.chkD1ASMessageID29_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID29_4.Location = New System.Drawing.Point(384, 303)
        Me.chkD1ASMessageID29_4.Name = "chkD1ASMessageID29_4"
        Me.chkD1ASMessageID29_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID29_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID29_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID29_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID28_4
        '
        Me.chkD1ASMessageID28_4.AutoSize = True
        Me.chkD1ASMessageID28_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID28_4.Location = New System.Drawing.Point(384, 280)
        Me.chkD1ASMessageID28_4.Name = "chkD1ASMessageID28_4"
        Me.chkD1ASMessageID28_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID28_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID28_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID28_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID27_4
        '
        Me.chkD1ASMessageID27_4.AutoSize = True
        Me.chkD1ASMessageID27_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID27_4.Location = New System.Drawing.Point(384, 257)
        Me.chkD1ASMessageID27_4.Name = "chkD1ASMessageID27_4"
        Me.chkD1ASMessageID27_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID27_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID27_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID27_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID26_4
        '
        Me.chkD1ASMessageID26_4.AutoSize = True
        Me.chkD1ASMessageID26_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID26_4.Location = New System.Drawing.Point(384, 234)
        Me.chkD1ASMessageID26_4.Name = "chkD1ASMessageID26_4"
        Me.chkD1ASMessageID26_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID26_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID26_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID26_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID25_4
        '
        Me.chkD1ASMessageID25_4.AutoSize = True
        Me.chkD1ASMessageID25_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID25_4.Location = New System.Drawing.Point(384, 211)
        Me.chkD1ASMessageID25_4.Name = "chkD1ASMessageID25_4"
        Me.chkD1ASMessageID25_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID25_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID25_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID25_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID24_4
        '
        Me.chkD1ASMessageID24_4.AutoSize = True
        Me.chkD1ASMessageID24_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID24_4.Location = New System.Drawing.Point(384, 188)
        Me.chkD1ASMessageID24_4.Name = "chkD1ASMessageID24_4"
        Me.chkD1ASMessageID24_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID24_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID24_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID24_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID23_4
        '
        Me.chkD1ASMessageID23_4.AutoSize = True
        Me.chkD1ASMessageID23_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID23_4.Location = New System.Drawing.Point(384, 165)
        Me.chkD1ASMessageID23_4.Name = "chkD1ASMessageID23_4"
        Me.chkD1ASMessageID23_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID23_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID23_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID23_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID22_4
        '
        Me.chkD1ASMessageID22_4.AutoSize = True
        Me.chkD1ASMessageID22_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID22_4.Location = New System.Drawing.Point(384, 142)
        Me.chkD1ASMessageID22_4.Name = "chkD1ASMessageID22_4"
        Me.chkD1ASMessageID22_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID22_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID22_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID22_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID21_4
        '
        Me.chkD1ASMessageID21_4.AutoSize = True
        Me.chkD1ASMessageID21_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID21_4.Location = New System.Drawing.Point(384, 119)
        Me.chkD1ASMessageID21_4.Name = "chkD1ASMessageID21_4"
        Me.chkD1ASMessageID21_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID21_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID21_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID21_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID20_4
        '
        Me.chkD1ASMessageID20_4.AutoSize = True
        Me.chkD1ASMessageID20_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID20_4.Location = New System.Drawing.Point(384, 96)
        Me.chkD1ASMessageID20_4.Name = "chkD1ASMessageID20_4"
        Me.chkD1ASMessageID20_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID20_4.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.chkD1ASMessageID20_4, "Both CAN ID and Data1 as Message ID, So the same  CAN ID and Data1 will occupy th" &
        "e same line in Monitor CAN Bua activity window")
        Me.chkD1ASMessageID20_4.UseVisualStyleBackColor = True
        '
        'chkD1ASMessageID19_4
        '
        Me.chkD1ASMessageID19_4.AutoSize = True
        Me.chkD1ASMessageID19_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkD1ASMessageID19_4.Location = New System.Drawing.Point(384, 73)
        Me.chkD1ASMessageID19_4.Name = "chkD1ASMessageID19_4"
        Me.chkD1ASMessageID19_4.Size = New System.Drawing.Size(15, 16)
        Me.chkD1ASMessageID19_4.TabIndex = 24
    End Sub
End Class
