Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.lblFault32ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault32ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault31ErrorRegister
        '
        Me.lblFault31ErrorRegister.AutoSize = True
        Me.lblFault31ErrorRegister.Location = New System.Drawing.Point(371, 363)
        Me.lblFault31ErrorRegister.Name = "lblFault31ErrorRegister"
        Me.lblFault31ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault31ErrorRegister.TabIndex = 6
        Me.lblFault31ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault31ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault30ErrorRegister
        '
        Me.lblFault30ErrorRegister.AutoSize = True
        Me.lblFault30ErrorRegister.Location = New System.Drawing.Point(371, 340)
        Me.lblFault30ErrorRegister.Name = "lblFault30ErrorRegister"
        Me.lblFault30ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault30ErrorRegister.TabIndex = 6
        Me.lblFault30ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault30ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault29ErrorRegister
        '
        Me.lblFault29ErrorRegister.AutoSize = True
        Me.lblFault29ErrorRegister.Location = New System.Drawing.Point(371, 317)
        Me.lblFault29ErrorRegister.Name = "lblFault29ErrorRegister"
        Me.lblFault29ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault29ErrorRegister.TabIndex = 6
        Me.lblFault29ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault29ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault28ErrorRegister
        '
        Me.lblFault28ErrorRegister.AutoSize = True
        Me.lblFault28ErrorRegister.Location = New System.Drawing.Point(371, 296)
        Me.lblFault28ErrorRegister.Name = "lblFault28ErrorRegister"
        Me.lblFault28ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault28ErrorRegister.TabIndex = 6
        Me.lblFault28ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault28ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault27ErrorRegister
        '
        Me.lblFault27ErrorRegister.AutoSize = True
        Me.lblFault27ErrorRegister.Location = New System.Drawing.Point(371, 271)
        Me.lblFault27ErrorRegister.Name = "lblFault27ErrorRegister"
        Me.lblFault27ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault27ErrorRegister.TabIndex = 6
        Me.lblFault27ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault27ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault26ErrorRegister
        '
        Me.lblFault26ErrorRegister.AutoSize = True
        Me.lblFault26ErrorRegister.Location = New System.Drawing.Point(371, 248)
        Me.lblFault26ErrorRegister.Name = "lblFault26ErrorRegister"
        Me.lblFault26ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault26ErrorRegister.TabIndex = 6
        Me.lblFault26ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault26ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault25ErrorRegister
        '
        Me.lblFault25ErrorRegister.AutoSize = True
        Me.lblFault25ErrorRegister.Location = New System.Drawing.Point(371, 227)
        Me.lblFault25ErrorRegister.Name = "lblFault25ErrorRegister"
        Me.lblFault25ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault25ErrorRegister.TabIndex = 6
        Me.lblFault25ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault25ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault24ErrorRegister
        '
        Me.lblFault24ErrorRegister.AutoSize = True
        Me.lblFault24ErrorRegister.Location = New System.Drawing.Point(371, 202)
        Me.lblFault24ErrorRegister.Name = "lblFault24ErrorRegister"
        Me.lblFault24ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault24ErrorRegister.TabIndex = 6
        Me.lblFault24ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault24ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault23ErrorRegister
        '
        Me.lblFault23ErrorRegister.AutoSize = True
        Me.lblFault23ErrorRegister.Location = New System.Drawing.Point(371, 179)
        Me.lblFault23ErrorRegister.Name = "lblFault23ErrorRegister"
        Me.lblFault23ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault23ErrorRegister.TabIndex = 6
        Me.lblFault23ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault23ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault22ErrorRegister
        '
        Me.lblFault22ErrorRegister.AutoSize = True
        Me.lblFault22ErrorRegister.Location = New System.Drawing.Point(371, 156)
        Me.lblFault22ErrorRegister.Name = "lblFault22ErrorRegister"
        Me.lblFault22ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault22ErrorRegister.TabIndex = 6
        Me.lblFault22ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault22ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault21ErrorRegister
        '
        Me.lblFault21ErrorRegister.AutoSize = True
        Me.lblFault21ErrorRegister.Location = New System.Drawing.Point(371, 133)
        Me.lblFault21ErrorRegister.Name = "lblFault21ErrorRegister"
        Me.lblFault21ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault21ErrorRegister.TabIndex = 6
        Me.lblFault21ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault21ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault20ErrorRegister
        '
        Me.lblFault20ErrorRegister.AutoSize = True
        Me.lblFault20ErrorRegister.Location = New System.Drawing.Point(371, 110)
        Me.lblFault20ErrorRegister.Name = "lblFault20ErrorRegister"
        Me.lblFault20ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault20ErrorRegister.TabIndex = 6
        Me.lblFault20ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault20ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault19ErrorRegister
        '
        Me.lblFault19ErrorRegister.AutoSize = True
        Me.lblFault19ErrorRegister.Location = New System.Drawing.Point(371, 87)
        Me.lblFault19ErrorRegister.Name = "lblFault19ErrorRegister"
        Me.lblFault19ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault19ErrorRegister.TabIndex = 6
        Me.lblFault19ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault19ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault18ErrorRegister
        '
        Me.lblFault18ErrorRegister.AutoSize = True
        Me.lblFault18ErrorRegister.Location = New System.Drawing.Point(371, 66)
        Me.lblFault18ErrorRegister.Name = "lblFault18ErrorRegister"
        Me.lblFault18ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault18ErrorRegister.TabIndex = 6
        Me.lblFault18ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault18ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault17ErrorRegister
        '
        Me.lblFault17ErrorRegister.AutoSize = True
        Me.lblFault17ErrorRegister.Location = New System.Drawing.Point(371, 41)
        Me.lblFault17ErrorRegister.Name = "lblFault17ErrorRegister"
        Me.lblFault17ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault17ErrorRegister.TabIndex = 6
        Me.lblFault17ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault17ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault1ErrorRegister
        '
        Me.lblFault1ErrorRegister.AutoSize = True
        Me.lblFault1ErrorRegister.Location = New System.Drawing.Point(169, 42)
        Me.lblFault1ErrorRegister.Name = "lblFault1ErrorRegister"
        Me.lblFault1ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault1ErrorRegister.TabIndex = 6
        Me.lblFault1ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault1ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'txtF_DTC32
        '
        Me.txtF_DTC32.Location = New System.Drawing.Point(298, 383)
        Me.txtF_DTC32.Name = "txtF_DTC32"
        Me.txtF_DTC32.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC32.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC32, "DTC (Hex)for J1939")
        '
        'txtF_DTC31
        '
        Me.txtF_DTC31.Location = New System.Drawing.Point(298, 360)
        Me.txtF_DTC31.Name = "txtF_DTC31"
        Me.txtF_DTC31.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC31.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC31, "DTC (Hex)for J1939")
        '
        'txtF_DTC30
        '
        Me.txtF_DTC30.Location = New System.Drawing.Point(298, 337)
        Me.txtF_DTC30.Name = "txtF_DTC30"
        Me.txtF_DTC30.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC30.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC30, "DTC (Hex)for J1939")
        '
        'txtF_DTC29
        '
        Me.txtF_DTC29.Location = New System.Drawing.Point(298, 314)
        Me.txtF_DTC29.Name = "txtF_DTC29"
        Me.txtF_DTC29.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC29.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC29, "DTC (Hex)for J1939")
        '
        'txtF_DTC28
        '
        Me.txtF_DTC28.Location = New System.Drawing.Point(298, 291)
        Me.txtF_DTC28.Name = "txtF_DTC28"
        Me.txtF_DTC28.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC28.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC28, "DTC (Hex)for J1939")
        '
        'txtF_DTC27
        '
        Me.txtF_DTC27.Location = New System.Drawing.Point(298, 268)
        Me.txtF_DTC27.Name = "txtF_DTC27"
        Me.txtF_DTC27.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC27.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC27, "DTC (Hex)for J1939")
        '
        'txtF_DTC26
        '
        Me.txtF_DTC26.Location = New System.Drawing.Point(298, 245)
        Me.txtF_DTC26.Name = "txtF_DTC26"
        Me.txtF_DTC26.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC26.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC26, "DTC (Hex)for J1939")
        '
        'txtF_DTC25
        '
        Me.txtF_DTC25.Location = New System.Drawing.Point(298, 222)
        Me.txtF_DTC25.Name = "txtF_DTC25"
        Me.txtF_DTC25.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC25.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC25, "DTC (Hex)for J1939")
        '
        'txtF_DTC24
        '
        Me.txtF_DTC24.Location = New System.Drawing.Point(298, 199)
        Me.txtF_DTC24.Name = "txtF_DTC24"
        Me.txtF_DTC24.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC24.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC24, "DTC (Hex)for J1939")
        '
        'txtF_DTC23
        '
        Me.txtF_DTC23.Location = New System.Drawing.Point(298, 176)
        Me.txtF_DTC23.Name = "txtF_DTC23"
        Me.txtF_DTC23.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC23.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC23, "DTC (Hex)for J1939")
        '
        'txtF_DTC22
        '
        Me.txtF_DTC22.Location = New System.Drawing.Point(298, 153)
        Me.txtF_DTC22.Name = "txtF_DTC22"
        Me.txtF_DTC22.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC22.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC22, "DTC (Hex)for J1939")
        '
        'txtF_DTC21
        '
        Me.txtF_DTC21.Location = New System.Drawing.Point(298, 130)
        Me.txtF_DTC21.Name = "txtF_DTC21"
        Me.txtF_DTC21.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC21.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC21, "DTC (Hex)for J1939")
        '
        'txtF_DTC20
        '
        Me.txtF_DTC20.Location = New System.Drawing.Point(298, 107)
        Me.txtF_DTC20.Name = "txtF_DTC20"
        Me.txtF_DTC20.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC20.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC20, "DTC (Hex)for J1939")
        '
        'txtF_DTC19
        '
        Me.txtF_DTC19.Location = New System.Drawing.Point(298, 84)
        Me.txtF_DTC19.Name = "txtF_DTC19"
        Me.txtF_DTC19.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC19.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC19, "DTC (Hex)for J1939")
        '
        'txtF_DTC18
        '
        Me.txtF_DTC18.Location = New System.Drawing.Point(298, 61)
        Me.txtF_DTC18.Name = "txtF_DTC18"
        Me.txtF_DTC18.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC18.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC18, "DTC (Hex)for J1939")
        '
        'txtF_DTC17
        '
        Me.txtF_DTC17.Location = New System.Drawing.Point(298, 38)
        Me.txtF_DTC17.Name = "txtF_DTC17"
        Me.txtF_DTC17.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC17.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC17, "DTC (Hex)for J1939")
        '
        'txtF_DTC16
        '
        Me.txtF_DTC16.Location = New System.Drawing.Point(98, 386)
        Me.txtF_DTC16.Name = "txtF_DTC16"
        Me.txtF_DTC16.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC16.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC16, "DTC (Hex)for J1939")
        '
        'txtF_DTC15
        '
        Me.txtF_DTC15.Location = New System.Drawing.Point(98, 363)
        Me.txtF_DTC15.Name = "txtF_DTC15"
        Me.txtF_DTC15.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC15.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC15, "DTC (Hex)for J1939")
        '
        'txtF_DTC14
        '
        Me.txtF_DTC14.Location = New System.Drawing.Point(98, 340)
        Me.txtF_DTC14.Name = "txtF_DTC14"
        Me.txtF_DTC14.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC14.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC14, "DTC (Hex)for J1939")
        '
        'txtF_DTC13
        '
        Me.txtF_DTC13.Location = New System.Drawing.Point(98, 317)
        Me.txtF_DTC13.Name = "txtF_DTC13"
        Me.txtF_DTC13.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC13.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC13, "DTC (Hex)for J1939")
        '
        'txtF_DTC12
        '
        Me.txtF_DTC12.Location = New System.Drawing.Point(98, 294)
        Me.txtF_DTC12.Name = "txtF_DTC12"
        Me.txtF_DTC12.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC12.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC12, "DTC (Hex)for J1939")
        '
        'txtF_DTC11
        '
        Me.txtF_DTC11.Location = New System.Drawing.Point(98, 271)
        Me.txtF_DTC11.Name = "txtF_DTC11"
        Me.txtF_DTC11.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC11.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC11, "DTC (Hex)for J1939")
        '
        'txtF_DTC10
        '
        Me.txtF_DTC10.Location = New System.Drawing.Point(98, 248)
        Me.txtF_DTC10.Name = "txtF_DTC10"
        Me.txtF_DTC10.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC10.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC10, "DTC (Hex)for J1939")
        '
        'txtF_DTC9
        '
        Me.txtF_DTC9.Location = New System.Drawing.Point(98, 225)
        Me.txtF_DTC9.Name = "txtF_DTC9"
        Me.txtF_DTC9.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC9.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC9, "DTC (Hex)for J1939")
        '
        'txtF_DTC8
        '
        Me.txtF_DTC8.Location = New System.Drawing.Point(98, 202)
        Me.txtF_DTC8.Name = "txtF_DTC8"
        Me.txtF_DTC8.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC8.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC8, "DTC (Hex)for J1939")
        '
        'txtF_DTC7
        '
        Me.txtF_DTC7.Location = New System.Drawing.Point(98, 179)
        Me.txtF_DTC7.Name = "txtF_DTC7"
        Me.txtF_DTC7.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC7.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC7, "DTC (Hex)for J1939")
        '
        'txtF_DTC6
        '
        Me.txtF_DTC6.Location = New System.Drawing.Point(98, 156)
        Me.txtF_DTC6.Name = "txtF_DTC6"
        Me.txtF_DTC6.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC6.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC6, "DTC (Hex)for J1939")
        '
        'txtF_DTC5
        '
        Me.txtF_DTC5.Location = New System.Drawing.Point(98, 133)
        Me.txtF_DTC5.Name = "txtF_DTC5"
        Me.txtF_DTC5.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC5.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC5, "DTC (Hex)for J1939")
        '
        'txtF_DTC4
        '
        Me.txtF_DTC4.Location = New System.Drawing.Point(98, 110)
        Me.txtF_DTC4.Name = "txtF_DTC4"
        Me.txtF_DTC4.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC4, "DTC (Hex)for J1939")
        '
        'txtF_DTC3
        '
        Me.txtF_DTC3.Location = New System.Drawing.Point(98, 87)
        Me.txtF_DTC3.Name = "txtF_DTC3"
        Me.txtF_DTC3.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC3, "DTC (Hex)for J1939")
        '
        'txtF_DTC2
        '
        Me.txtF_DTC2.Location = New System.Drawing.Point(98, 61)
        Me.txtF_DTC2.Name = "txtF_DTC2"
        Me.txtF_DTC2.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtF_DTC2, "DTC (Hex)for J1939")
        '
        'txtF_DTC1
        '
        Me.txtF_DTC1.Location = New System.Drawing.Point(98, 39)
        Me.txtF_DTC1.Name = "txtF_DTC1"
        Me.txtF_DTC1.Size = New System.Drawing.Size(69, 20)
        Me.txtF_DTC1.TabIndex = 4
        Me.txtF_DTC1.Text = "DDDDDDDA"
        Me.ToolTip1.SetToolTip(Me.txtF_DTC1, "DTC (Hex)for J1939")
        '
        'txtFault32
        '
        Me.txtFault32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault32.Location = New System.Drawing.Point(246, 383)
        Me.txtFault32.Name = "txtFault32"
        Me.txtFault32.Size = New System.Drawing.Size(50, 20)
        Me.txtFault32.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault32, "Fault Name")
        '
        'txtFault16
        '
        Me.txtFault16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault16.Location = New System.Drawing.Point(47, 386)
        Me.txtFault16.Name = "txtFault16"
        Me.txtFault16.Size = New System.Drawing.Size(50, 20)
        Me.txtFault16.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault16, "Fault Name")
        '
        'txtFault31
        '
        Me.txtFault31.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault31.Location = New System.Drawing.Point(246, 360)
        Me.txtFault31.Name = "txtFault31"
        Me.txtFault31.Size = New System.Drawing.Size(50, 20)
        Me.txtFault31.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault31, "Fault Name")
        '
        'txtFault15
        '
        Me.txtFault15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault15.Location = New System.Drawing.Point(47, 363)
        Me.txtFault15.Name = "txtFault15"
        Me.txtFault15.Size = New System.Drawing.Size(50, 20)
        Me.txtFault15.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault15, "Fault Name")
        '
        'txtFault30
        '
        Me.txtFault30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault30.Location = New System.Drawing.Point(246, 337)
        Me.txtFault30.Name = "txtFault30"
        Me.txtFault30.Size = New System.Drawing.Size(50, 20)
        Me.txtFault30.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault30, "Fault Name")
        '
        'txtFault14
        '
        Me.txtFault14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault14.Location = New System.Drawing.Point(47, 340)
        Me.txtFault14.Name = "txtFault14"
        Me.txtFault14.Size = New System.Drawing.Size(50, 20)
        Me.txtFault14.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault14, "Fault Name")
        '
        'txtFault29
        '
        Me.txtFault29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault29.Location = New System.Drawing.Point(246, 314)
        Me.txtFault29.Name = "txtFault29"
        Me.txtFault29.Size = New System.Drawing.Size(50, 20)
        Me.txtFault29.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault29, "Fault Name")
        '
        'txtFault13
        '
        Me.txtFault13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault13.Location = New System.Drawing.Point(47, 317)
        Me.txtFault13.Name = "txtFault13"
        Me.txtFault13.Size = New System.Drawing.Size(50, 20)
        Me.txtFault13.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault13, "Fault Name")
        '
        'txtFault28
        '
        Me.txtFault28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault28.Location = New System.Drawing.Point(246, 291)
        Me.txtFault28.Name = "txtFault28"
        Me.txtFault28.Size = New System.Drawing.Size(50, 20)
        Me.txtFault28.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault28, "Fault Name")
        '
        'txtFault12
        '
        Me.txtFault12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault12.Location = New System.Drawing.Point(47, 294)
        Me.txtFault12.Name = "txtFault12"
        Me.txtFault12.Size = New System.Drawing.Size(50, 20)
        Me.txtFault12.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault12, "Fault Name")
        '
        'txtFault27
        '
        Me.txtFault27.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault27.Location = New System.Drawing.Point(246, 268)
        Me.txtFault27.Name = "txtFault27"
        Me.txtFault27.Size = New System.Drawing.Size(50, 20)
        Me.txtFault27.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault27, "Fault Name")
        '
        'txtFault11
        '
        Me.txtFault11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault11.Location = New System.Drawing.Point(47, 271)
        Me.txtFault11.Name = "txtFault11"
        Me.txtFault11.Size = New System.Drawing.Size(50, 20)
        Me.txtFault11.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault11, "Fault Name")
        '
        'txtFault26
        '
        Me.txtFault26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault26.Location = New System.Drawing.Point(246, 245)
        Me.txtFault26.Name = "txtFault26"
        Me.txtFault26.Size = New System.Drawing.Size(50, 20)
        Me.txtFault26.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault26, "Fault Name")
        '
        'txtFault10
        '
        Me.txtFault10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault10.Location = New System.Drawing.Point(47, 248)
        Me.txtFault10.Name = "txtFault10"
        Me.txtFault10.Size = New System.Drawing.Size(50, 20)
        Me.txtFault10.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault10, "Fault Name")
        '
        'txtFault25
        '
        Me.txtFault25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault25.Location = New System.Drawing.Point(246, 222)
        Me.txtFault25.Name = "txtFault25"
        Me.txtFault25.Size = New System.Drawing.Size(50, 20)
        Me.txtFault25.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault25, "Fault Name")
        '
        'txtFault9
        '
        Me.txtFault9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault9.Location = New System.Drawing.Point(47, 225)
        Me.txtFault9.Name = "txtFault9"
        Me.txtFault9.Size = New System.Drawing.Size(50, 20)
        Me.txtFault9.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault9, "Fault Name")
        '
        'txtFault24
        '
        Me.txtFault24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault24.Location = New System.Drawing.Point(246, 199)
        Me.txtFault24.Name = "txtFault24"
        Me.txtFault24.Size = New System.Drawing.Size(50, 20)
        Me.txtFault24.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault24, "Fault Name")
        '
        'txtFault8
        '
        Me.txtFault8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault8.Location = New System.Drawing.Point(47, 202)
        Me.txtFault8.Name = "txtFault8"
        Me.txtFault8.Size = New System.Drawing.Size(50, 20)
        Me.txtFault8.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault8, "Fault Name")
        '
        'txtFault23
        '
        Me.txtFault23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault23.Location = New System.Drawing.Point(246, 176)
        Me.txtFault23.Name = "txtFault23"
        Me.txtFault23.Size = New System.Drawing.Size(50, 20)
        Me.txtFault23.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault23, "Fault Name")
        '
        'txtFault7
        '
        Me.txtFault7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault7.Location = New System.Drawing.Point(47, 179)
        Me.txtFault7.Name = "txtFault7"
        Me.txtFault7.Size = New System.Drawing.Size(50, 20)
        Me.txtFault7.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault7, "Fault Name")
        '
        'txtFault22
        '
        Me.txtFault22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault22.Location = New System.Drawing.Point(246, 153)
        Me.txtFault22.Name = "txtFault22"
        Me.txtFault22.Size = New System.Drawing.Size(50, 20)
        Me.txtFault22.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault22, "Fault Name")
        '
        'txtFault6
        '
        Me.txtFault6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault6.Location = New System.Drawing.Point(47, 156)
        Me.txtFault6.Name = "txtFault6"
        Me.txtFault6.Size = New System.Drawing.Size(50, 20)
        Me.txtFault6.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault6, "Fault Name")
        '
        'txtFault21
        '
        Me.txtFault21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault21.Location = New System.Drawing.Point(246, 130)
        Me.txtFault21.Name = "txtFault21"
        Me.txtFault21.Size = New System.Drawing.Size(50, 20)
        Me.txtFault21.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault21, "Fault Name")
        '
        'txtFault5
        '
        Me.txtFault5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault5.Location = New System.Drawing.Point(47, 133)
        Me.txtFault5.Name = "txtFault5"
        Me.txtFault5.Size = New System.Drawing.Size(50, 20)
        Me.txtFault5.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault5, "Fault Name")
        '
        'txtFault20
        '
        Me.txtFault20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault20.Location = New System.Drawing.Point(246, 107)
        Me.txtFault20.Name = "txtFault20"
        Me.txtFault20.Size = New System.Drawing.Size(50, 20)
        Me.txtFault20.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault20, "Fault Name")
        '
        'txtFault4
        '
        Me.txtFault4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault4.Location = New System.Drawing.Point(47, 110)
        Me.txtFault4.Name = "txtFault4"
        Me.txtFault4.Size = New System.Drawing.Size(50, 20)
        Me.txtFault4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault4, "Fault Name")
        '
        'txtFault19
        '
        Me.txtFault19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault19.Location = New System.Drawing.Point(246, 84)
        Me.txtFault19.Name = "txtFault19"
        Me.txtFault19.Size = New System.Drawing.Size(50, 20)
        Me.txtFault19.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault19, "Fault Name")
        '
        'txtFault3
        '
        Me.txtFault3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault3.Location = New System.Drawing.Point(47, 87)
        Me.txtFault3.Name = "txtFault3"
        Me.txtFault3.Size = New System.Drawing.Size(50, 20)
        Me.txtFault3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault3, "Fault Name")
        '
        'txtFault18
        '
        Me.txtFault18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault18.Location = New System.Drawing.Point(246, 61)
        Me.txtFault18.Name = "txtFault18"
        Me.txtFault18.Size = New System.Drawing.Size(50, 20)
        Me.txtFault18.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault18, "Fault Name")
        '
        'txtFault2
        '
        Me.txtFault2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault2.Location = New System.Drawing.Point(47, 61)
        Me.txtFault2.Name = "txtFault2"
        Me.txtFault2.Size = New System.Drawing.Size(50, 20)
        Me.txtFault2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault2, "Fault Name")
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(202, 388)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(45, 13)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Fault32:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(-2, 388)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 13)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Fault16:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(202, 365)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(45, 13)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "Fault31:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(-2, 365)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Fault15:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(202, 342)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(45, 13)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "Fault30:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(-2, 342)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(45, 13)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Fault14:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(202, 319)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Fault29:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(-2, 319)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Fault13:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(202, 296)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(45, 13)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "Fault28:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(-2, 296)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Fault12:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(202, 273)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(45, 13)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = "Fault27:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(-3, 273)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "Fault11:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(202, 250)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 13)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "Fault26:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(-2, 250)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Fault10:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(202, 227)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(45, 13)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "Fault25:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(-2, 227)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Fault9:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(202, 204)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(45, 13)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "Fault24:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(-1, 204)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Fault8:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(202, 181)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(45, 13)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Fault23:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-1, 181)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Fault7:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(202, 158)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(45, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Fault22:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(-1, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(39, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Fault6:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(202, 135)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Fault21:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(-1, 135)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Fault5:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(202, 112)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Fault20:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(-1, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Fault4:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(202, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Fault19:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(-1, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Fault3:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(202, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Fault18:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(-1, 66)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Fault2:"
        '
        'txtFault17
        '
        Me.txtFault17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault17.Location = New System.Drawing.Point(246, 38)
        Me.txtFault17.Name = "txtFault17"
        Me.txtFault17.Size = New System.Drawing.Size(50, 20)
        Me.txtFault17.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault17, "Fault Name")
        '
        'txtFault1
        '
        Me.txtFault1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFault1.Location = New System.Drawing.Point(47, 39)
        Me.txtFault1.Name = "txtFault1"
        Me.txtFault1.Size = New System.Drawing.Size(50, 20)
        Me.txtFault1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFault1, "Fault Name")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(202, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Fault17:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(0, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Fault1:"
        '
        'cmbFaultQty
        '
        Me.cmbFaultQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFaultQty.FormattingEnabled = True
        Me.cmbFaultQty.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbFaultQty.Location = New System.Drawing.Point(235, 13)
        Me.cmbFaultQty.Name = "cmbFaultQty"
        Me.cmbFaultQty.Size = New System.Drawing.Size(67, 21)
        Me.cmbFaultQty.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(212, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Supported Fault Quantities for each device:"
        '
        'tabCANBUSFilter
        '
        Me.tabCANBUSFilter.BackColor = System.Drawing.SystemColors.Control
        Me.tabCANBUSFilter.Controls.Add(Me.GroupBox26)
        Me.tabCANBUSFilter.Controls.Add(Me.cmbFilterQTY)
        Me.tabCANBUSFilter.Controls.Add(Me.Label8)
        Me.tabCANBUSFilter.Controls.Add(Me.Label527)
        Me.tabCANBUSFilter.Controls.Add(Me.btnAllbitsSetToX)
        Me.tabCANBUSFilter.Controls.Add(Me.btnAllbitsSetTo0)
        Me.tabCANBUSFilter.Controls.Add(Me.btnAllbitsSetTo1)
        Me.tabCANBUSFilter.Controls.Add(Me.GroupBox4)
        Me.tabCANBUSFilter.Controls.Add(Me.GroupBox2)
        Me.tabCANBUSFilter.Location = New System.Drawing.Point(4, 22)
        Me.tabCANBUSFilter.Name = "tabCANBUSFilter"
        Me.tabCANBUSFilter.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCANBUSFilter.Size = New System.Drawing.Size(827, 416)
        Me.tabCANBUSFilter.TabIndex = 2
        Me.tabCANBUSFilter.Text = "CANBUSFilter"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.rdoTxWatchdogSyncEnable)
        Me.GroupBox26.Controls.Add(Me.rdoRxWatchdogSyncEnable)
        Me.GroupBox26.Location = New System.Drawing.Point(344, 0)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(101, 50)
        Me.GroupBox26.TabIndex = 6
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Sync"
        '
        'rdoTxWatchdogSyncEnable
        '
        Me.rdoTxWatchdogSyncEnable.AutoCheck = False
        Me.rdoTxWatchdogSyncEnable.AutoSize = True
        Me.rdoTxWatchdogSyncEnable.Location = New System.Drawing.Point(11, 31)
        Me.rdoTxWatchdogSyncEnable.Name = "rdoTxWatchdogSyncEnable"
        Me.rdoTxWatchdogSyncEnable.Size = New System.Drawing.Size(90, 17)
        Me.rdoTxWatchdogSyncEnable.TabIndex = 0
    End Sub
End Class
