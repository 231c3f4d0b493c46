Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.ToolTip1.SetToolTip(Me.lblWarning13ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning12ErrorRegister
        '
        Me.lblWarning12ErrorRegister.AutoSize = True
        Me.lblWarning12ErrorRegister.Location = New System.Drawing.Point(192, 294)
        Me.lblWarning12ErrorRegister.Name = "lblWarning12ErrorRegister"
        Me.lblWarning12ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning12ErrorRegister.TabIndex = 6
        Me.lblWarning12ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning12ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning11ErrorRegister
        '
        Me.lblWarning11ErrorRegister.AutoSize = True
        Me.lblWarning11ErrorRegister.Location = New System.Drawing.Point(192, 273)
        Me.lblWarning11ErrorRegister.Name = "lblWarning11ErrorRegister"
        Me.lblWarning11ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning11ErrorRegister.TabIndex = 6
        Me.lblWarning11ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning11ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning10ErrorRegister
        '
        Me.lblWarning10ErrorRegister.AutoSize = True
        Me.lblWarning10ErrorRegister.Location = New System.Drawing.Point(192, 251)
        Me.lblWarning10ErrorRegister.Name = "lblWarning10ErrorRegister"
        Me.lblWarning10ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning10ErrorRegister.TabIndex = 6
        Me.lblWarning10ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning10ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning9ErrorRegister
        '
        Me.lblWarning9ErrorRegister.AutoSize = True
        Me.lblWarning9ErrorRegister.Location = New System.Drawing.Point(192, 225)
        Me.lblWarning9ErrorRegister.Name = "lblWarning9ErrorRegister"
        Me.lblWarning9ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning9ErrorRegister.TabIndex = 6
        Me.lblWarning9ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning9ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning8ErrorRegister
        '
        Me.lblWarning8ErrorRegister.AutoSize = True
        Me.lblWarning8ErrorRegister.Location = New System.Drawing.Point(192, 204)
        Me.lblWarning8ErrorRegister.Name = "lblWarning8ErrorRegister"
        Me.lblWarning8ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning8ErrorRegister.TabIndex = 6
        Me.lblWarning8ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning8ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning7ErrorRegister
        '
        Me.lblWarning7ErrorRegister.AutoSize = True
        Me.lblWarning7ErrorRegister.Location = New System.Drawing.Point(192, 182)
        Me.lblWarning7ErrorRegister.Name = "lblWarning7ErrorRegister"
        Me.lblWarning7ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning7ErrorRegister.TabIndex = 6
        Me.lblWarning7ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning7ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning6ErrorRegister
        '
        Me.lblWarning6ErrorRegister.AutoSize = True
        Me.lblWarning6ErrorRegister.Location = New System.Drawing.Point(192, 156)
        Me.lblWarning6ErrorRegister.Name = "lblWarning6ErrorRegister"
        Me.lblWarning6ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning6ErrorRegister.TabIndex = 6
        Me.lblWarning6ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning6ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning5ErrorRegister
        '
        Me.lblWarning5ErrorRegister.AutoSize = True
        Me.lblWarning5ErrorRegister.Location = New System.Drawing.Point(192, 136)
        Me.lblWarning5ErrorRegister.Name = "lblWarning5ErrorRegister"
        Me.lblWarning5ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning5ErrorRegister.TabIndex = 6
        Me.lblWarning5ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning5ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning4ErrorRegister
        '
        Me.lblWarning4ErrorRegister.AutoSize = True
        Me.lblWarning4ErrorRegister.Location = New System.Drawing.Point(192, 113)
        Me.lblWarning4ErrorRegister.Name = "lblWarning4ErrorRegister"
        Me.lblWarning4ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning4ErrorRegister.TabIndex = 6
        Me.lblWarning4ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning4ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning3ErrorRegister
        '
        Me.lblWarning3ErrorRegister.AutoSize = True
        Me.lblWarning3ErrorRegister.Location = New System.Drawing.Point(192, 89)
        Me.lblWarning3ErrorRegister.Name = "lblWarning3ErrorRegister"
        Me.lblWarning3ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning3ErrorRegister.TabIndex = 6
        Me.lblWarning3ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning3ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning2ErrorRegister
        '
        Me.lblWarning2ErrorRegister.AutoSize = True
        Me.lblWarning2ErrorRegister.Location = New System.Drawing.Point(192, 64)
        Me.lblWarning2ErrorRegister.Name = "lblWarning2ErrorRegister"
        Me.lblWarning2ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning2ErrorRegister.TabIndex = 6
        Me.lblWarning2ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning2ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblWarning1ErrorRegister
        '
        Me.lblWarning1ErrorRegister.AutoSize = True
        Me.lblWarning1ErrorRegister.Location = New System.Drawing.Point(192, 41)
        Me.lblWarning1ErrorRegister.Name = "lblWarning1ErrorRegister"
        Me.lblWarning1ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblWarning1ErrorRegister.TabIndex = 6
        Me.lblWarning1ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblWarning1ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'txtW_DTC17
        '
        Me.txtW_DTC17.Location = New System.Drawing.Point(332, 39)
        Me.txtW_DTC17.Name = "txtW_DTC17"
        Me.txtW_DTC17.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC17.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC17, "DTC (Hex)for J1939")
        '
        'txtW_DTC16
        '
        Me.txtW_DTC16.Location = New System.Drawing.Point(122, 383)
        Me.txtW_DTC16.Name = "txtW_DTC16"
        Me.txtW_DTC16.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC16.TabIndex = 4
        Me.txtW_DTC16.Text = "aHDD"
        Me.ToolTip1.SetToolTip(Me.txtW_DTC16, "DTC (Hex)for J1939")
        '
        'txtW_DTC15
        '
        Me.txtW_DTC15.Location = New System.Drawing.Point(122, 360)
        Me.txtW_DTC15.Name = "txtW_DTC15"
        Me.txtW_DTC15.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC15.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC15, "DTC (Hex)for J1939")
        '
        'txtW_DTC14
        '
        Me.txtW_DTC14.Location = New System.Drawing.Point(122, 337)
        Me.txtW_DTC14.Name = "txtW_DTC14"
        Me.txtW_DTC14.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC14.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC14, "DTC (Hex)for J1939")
        '
        'txtW_DTC13
        '
        Me.txtW_DTC13.Location = New System.Drawing.Point(122, 314)
        Me.txtW_DTC13.Name = "txtW_DTC13"
        Me.txtW_DTC13.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC13.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC13, "DTC (Hex)for J1939")
        '
        'txtW_DTC12
        '
        Me.txtW_DTC12.Location = New System.Drawing.Point(122, 291)
        Me.txtW_DTC12.Name = "txtW_DTC12"
        Me.txtW_DTC12.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC12.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC12, "DTC (Hex)for J1939")
        '
        'txtW_DTC11
        '
        Me.txtW_DTC11.Location = New System.Drawing.Point(122, 268)
        Me.txtW_DTC11.Name = "txtW_DTC11"
        Me.txtW_DTC11.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC11.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC11, "DTC (Hex)for J1939")
        '
        'txtW_DTC10
        '
        Me.txtW_DTC10.Location = New System.Drawing.Point(122, 245)
        Me.txtW_DTC10.Name = "txtW_DTC10"
        Me.txtW_DTC10.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC10.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC10, "DTC (Hex)for J1939")
        '
        'txtW_DTC9
        '
        Me.txtW_DTC9.Location = New System.Drawing.Point(122, 222)
        Me.txtW_DTC9.Name = "txtW_DTC9"
        Me.txtW_DTC9.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC9.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC9, "DTC (Hex)for J1939")
        '
        'txtW_DTC8
        '
        Me.txtW_DTC8.Location = New System.Drawing.Point(122, 199)
        Me.txtW_DTC8.Name = "txtW_DTC8"
        Me.txtW_DTC8.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC8.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC8, "DTC (Hex)for J1939")
        '
        'txtW_DTC7
        '
        Me.txtW_DTC7.Location = New System.Drawing.Point(122, 176)
        Me.txtW_DTC7.Name = "txtW_DTC7"
        Me.txtW_DTC7.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC7.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC7, "DTC (Hex)for J1939")
        '
        'txtW_DTC6
        '
        Me.txtW_DTC6.Location = New System.Drawing.Point(122, 153)
        Me.txtW_DTC6.Name = "txtW_DTC6"
        Me.txtW_DTC6.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC6.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC6, "DTC (Hex)for J1939")
        '
        'txtW_DTC5
        '
        Me.txtW_DTC5.Location = New System.Drawing.Point(122, 130)
        Me.txtW_DTC5.Name = "txtW_DTC5"
        Me.txtW_DTC5.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC5.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC5, "DTC (Hex)for J1939")
        '
        'txtW_DTC4
        '
        Me.txtW_DTC4.Location = New System.Drawing.Point(122, 107)
        Me.txtW_DTC4.Name = "txtW_DTC4"
        Me.txtW_DTC4.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC4, "DTC (Hex)for J1939")
        '
        'txtW_DTC3
        '
        Me.txtW_DTC3.Location = New System.Drawing.Point(122, 84)
        Me.txtW_DTC3.Name = "txtW_DTC3"
        Me.txtW_DTC3.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC3, "DTC (Hex)for J1939")
        '
        'txtW_DTC2
        '
        Me.txtW_DTC2.Location = New System.Drawing.Point(122, 61)
        Me.txtW_DTC2.Name = "txtW_DTC2"
        Me.txtW_DTC2.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC2, "DTC (Hex)for J1939")
        '
        'txtW_DTC1
        '
        Me.txtW_DTC1.Location = New System.Drawing.Point(122, 39)
        Me.txtW_DTC1.Name = "txtW_DTC1"
        Me.txtW_DTC1.Size = New System.Drawing.Size(69, 20)
        Me.txtW_DTC1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtW_DTC1, "DTC (Hex)for J1939")
        '
        'txtWarning9
        '
        Me.txtWarning9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning9.Location = New System.Drawing.Point(70, 222)
        Me.txtWarning9.Name = "txtWarning9"
        Me.txtWarning9.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning9.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning9, "Warning Name")
        '
        'txtWarning24
        '
        Me.txtWarning24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning24.Location = New System.Drawing.Point(281, 201)
        Me.txtWarning24.Name = "txtWarning24"
        Me.txtWarning24.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning24.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning24, "Warning Name")
        '
        'txtWarning8
        '
        Me.txtWarning8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning8.Location = New System.Drawing.Point(70, 199)
        Me.txtWarning8.Name = "txtWarning8"
        Me.txtWarning8.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning8.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning8, "Warning Name")
        '
        'txtWarning23
        '
        Me.txtWarning23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning23.Location = New System.Drawing.Point(281, 178)
        Me.txtWarning23.Name = "txtWarning23"
        Me.txtWarning23.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning23.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning23, "Warning Name")
        '
        'txtWarning7
        '
        Me.txtWarning7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning7.Location = New System.Drawing.Point(70, 176)
        Me.txtWarning7.Name = "txtWarning7"
        Me.txtWarning7.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning7.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning7, "Warning Name")
        '
        'txtWarning22
        '
        Me.txtWarning22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning22.Location = New System.Drawing.Point(281, 155)
        Me.txtWarning22.Name = "txtWarning22"
        Me.txtWarning22.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning22.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning22, "Warning Name")
        '
        'txtWarning6
        '
        Me.txtWarning6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning6.Location = New System.Drawing.Point(70, 153)
        Me.txtWarning6.Name = "txtWarning6"
        Me.txtWarning6.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning6.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning6, "Warning Name")
        '
        'txtWarning21
        '
        Me.txtWarning21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning21.Location = New System.Drawing.Point(281, 132)
        Me.txtWarning21.Name = "txtWarning21"
        Me.txtWarning21.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning21.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning21, "Warning Name")
        '
        'txtWarning5
        '
        Me.txtWarning5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning5.Location = New System.Drawing.Point(70, 130)
        Me.txtWarning5.Name = "txtWarning5"
        Me.txtWarning5.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning5.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning5, "Warning Name")
        '
        'txtWarning20
        '
        Me.txtWarning20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning20.Location = New System.Drawing.Point(281, 109)
        Me.txtWarning20.Name = "txtWarning20"
        Me.txtWarning20.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning20.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning20, "Warning Name")
        '
        'txtWarning4
        '
        Me.txtWarning4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning4.Location = New System.Drawing.Point(70, 107)
        Me.txtWarning4.Name = "txtWarning4"
        Me.txtWarning4.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning4, "Warning Name")
        '
        'txtWarning19
        '
        Me.txtWarning19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning19.Location = New System.Drawing.Point(281, 86)
        Me.txtWarning19.Name = "txtWarning19"
        Me.txtWarning19.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning19.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning19, "Warning Name")
        '
        'txtWarning3
        '
        Me.txtWarning3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning3.Location = New System.Drawing.Point(70, 84)
        Me.txtWarning3.Name = "txtWarning3"
        Me.txtWarning3.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning3, "Warning Name")
        '
        'txtWarning18
        '
        Me.txtWarning18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning18.Location = New System.Drawing.Point(281, 63)
        Me.txtWarning18.Name = "txtWarning18"
        Me.txtWarning18.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning18.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning18, "Warning Name")
        '
        'txtWarning2
        '
        Me.txtWarning2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning2.Location = New System.Drawing.Point(70, 61)
        Me.txtWarning2.Name = "txtWarning2"
        Me.txtWarning2.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning2, "Warning Name")
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(221, 388)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 13)
        Me.Label52.TabIndex = 2
        Me.Label52.Text = "Warning32:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 388)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 13)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "Warning16:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(221, 365)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(62, 13)
        Me.Label54.TabIndex = 2
        Me.Label54.Text = "Warning31:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 365)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(62, 13)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "Warning15:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(221, 342)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(62, 13)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "Warning30:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(8, 342)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(62, 13)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = "Warning14:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(221, 319)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(62, 13)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Warning29:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(8, 319)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(62, 13)
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "Warning13:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(221, 296)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(62, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Warning28:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(8, 296)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(62, 13)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Warning12:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(221, 273)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(62, 13)
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "Warning27:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(8, 273)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(62, 13)
        Me.Label63.TabIndex = 2
        Me.Label63.Text = "Warning11:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(221, 250)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(62, 13)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "Warning26:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(8, 250)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(62, 13)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "Warning10:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(221, 227)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(62, 13)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "Warning25:"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(8, 227)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 13)
        Me.Label67.TabIndex = 2
        Me.Label67.Text = "Warning9:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(221, 204)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(62, 13)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "Warning24:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(8, 204)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(56, 13)
        Me.Label69.TabIndex = 2
        Me.Label69.Text = "Warning8:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(221, 181)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(62, 13)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Warning23:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(8, 181)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 13)
        Me.Label71.TabIndex = 2
        Me.Label71.Text = "Warning7:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(221, 158)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(62, 13)
        Me.Label72.TabIndex = 2
        Me.Label72.Text = "Warning22:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(8, 158)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(56, 13)
        Me.Label73.TabIndex = 2
        Me.Label73.Text = "Warning6:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(221, 135)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(62, 13)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "Warning21:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(8, 135)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(56, 13)
        Me.Label75.TabIndex = 2
        Me.Label75.Text = "Warning5:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(221, 112)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(62, 13)
        Me.Label76.TabIndex = 2
        Me.Label76.Text = "Warning20:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(8, 112)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(56, 13)
        Me.Label77.TabIndex = 2
        Me.Label77.Text = "Warning4:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(221, 89)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(62, 13)
        Me.Label78.TabIndex = 2
        Me.Label78.Text = "Warning19:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(8, 89)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(56, 13)
        Me.Label79.TabIndex = 2
        Me.Label79.Text = "Warning3:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(221, 66)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(62, 13)
        Me.Label80.TabIndex = 2
        Me.Label80.Text = "Warning18:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(8, 66)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(56, 13)
        Me.Label81.TabIndex = 2
        Me.Label81.Text = "Warning2:"
        '
        'txtWarning17
        '
        Me.txtWarning17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning17.Location = New System.Drawing.Point(281, 39)
        Me.txtWarning17.Name = "txtWarning17"
        Me.txtWarning17.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning17.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning17, "Warning Name")
        '
        'txtWarning1
        '
        Me.txtWarning1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning1.Location = New System.Drawing.Point(70, 38)
        Me.txtWarning1.Name = "txtWarning1"
        Me.txtWarning1.Size = New System.Drawing.Size(50, 20)
        Me.txtWarning1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtWarning1, "Warning Name")
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(221, 43)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(62, 13)
        Me.Label82.TabIndex = 2
        Me.Label82.Text = "Warning17:"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(8, 43)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(56, 13)
        Me.Label83.TabIndex = 2
        Me.Label83.Text = "Warning1:"
        '
        'cmbWarningQty
        '
        Me.cmbWarningQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWarningQty.FormattingEnabled = True
        Me.cmbWarningQty.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32"})
        Me.cmbWarningQty.Location = New System.Drawing.Point(248, 13)
        Me.cmbWarningQty.Name = "cmbWarningQty"
        Me.cmbWarningQty.Size = New System.Drawing.Size(75, 21)
        Me.cmbWarningQty.TabIndex = 1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(17, 16)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(229, 13)
        Me.Label84.TabIndex = 0
        Me.Label84.Text = "Supported Warning Quantities for each device:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblFault16ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault15ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault14ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault13ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault12ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault11ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault10ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault9ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault8ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault7ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault6ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault5ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault4ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault3ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault2ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault32ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault31ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault30ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault29ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault28ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault27ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault26ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault25ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault24ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault23ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault22ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault21ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault20ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault19ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault18ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault17ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.lblFault1ErrorRegister)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC32)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC31)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC30)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC29)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC28)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC27)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC26)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC25)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC24)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC23)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC22)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC21)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC20)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC19)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC18)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC17)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC16)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC15)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC14)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC13)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC12)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC11)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC10)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC9)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC8)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC7)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC6)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC5)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC4)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC3)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC2)
        Me.GroupBox5.Controls.Add(Me.txtF_DTC1)
        Me.GroupBox5.Controls.Add(Me.txtFault32)
        Me.GroupBox5.Controls.Add(Me.txtFault16)
        Me.GroupBox5.Controls.Add(Me.txtFault31)
        Me.GroupBox5.Controls.Add(Me.txtFault15)
        Me.GroupBox5.Controls.Add(Me.txtFault30)
        Me.GroupBox5.Controls.Add(Me.txtFault14)
        Me.GroupBox5.Controls.Add(Me.txtFault29)
        Me.GroupBox5.Controls.Add(Me.txtFault13)
        Me.GroupBox5.Controls.Add(Me.txtFault28)
        Me.GroupBox5.Controls.Add(Me.txtFault12)
        Me.GroupBox5.Controls.Add(Me.txtFault27)
        Me.GroupBox5.Controls.Add(Me.txtFault11)
        Me.GroupBox5.Controls.Add(Me.txtFault26)
        Me.GroupBox5.Controls.Add(Me.txtFault10)
        Me.GroupBox5.Controls.Add(Me.txtFault25)
        Me.GroupBox5.Controls.Add(Me.txtFault9)
        Me.GroupBox5.Controls.Add(Me.txtFault24)
        Me.GroupBox5.Controls.Add(Me.txtFault8)
        Me.GroupBox5.Controls.Add(Me.txtFault23)
        Me.GroupBox5.Controls.Add(Me.txtFault7)
        Me.GroupBox5.Controls.Add(Me.txtFault22)
        Me.GroupBox5.Controls.Add(Me.txtFault6)
        Me.GroupBox5.Controls.Add(Me.txtFault21)
        Me.GroupBox5.Controls.Add(Me.txtFault5)
        Me.GroupBox5.Controls.Add(Me.txtFault20)
        Me.GroupBox5.Controls.Add(Me.txtFault4)
        Me.GroupBox5.Controls.Add(Me.txtFault19)
        Me.GroupBox5.Controls.Add(Me.txtFault3)
        Me.GroupBox5.Controls.Add(Me.txtFault18)
        Me.GroupBox5.Controls.Add(Me.txtFault2)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.txtFault17)
        Me.GroupBox5.Controls.Add(Me.txtFault1)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.cmbFaultQty)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(400, 407)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fault Settings"
        '
        'lblFault16ErrorRegister
        '
        Me.lblFault16ErrorRegister.AutoSize = True
        Me.lblFault16ErrorRegister.Location = New System.Drawing.Point(169, 389)
        Me.lblFault16ErrorRegister.Name = "lblFault16ErrorRegister"
        Me.lblFault16ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault16ErrorRegister.TabIndex = 6
        Me.lblFault16ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault16ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault15ErrorRegister
        '
        Me.lblFault15ErrorRegister.AutoSize = True
        Me.lblFault15ErrorRegister.Location = New System.Drawing.Point(169, 365)
        Me.lblFault15ErrorRegister.Name = "lblFault15ErrorRegister"
        Me.lblFault15ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault15ErrorRegister.TabIndex = 6
        Me.lblFault15ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault15ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault14ErrorRegister
        '
        Me.lblFault14ErrorRegister.AutoSize = True
        Me.lblFault14ErrorRegister.Location = New System.Drawing.Point(169, 342)
        Me.lblFault14ErrorRegister.Name = "lblFault14ErrorRegister"
        Me.lblFault14ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault14ErrorRegister.TabIndex = 6
        Me.lblFault14ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault14ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault13ErrorRegister
        '
        Me.lblFault13ErrorRegister.AutoSize = True
        Me.lblFault13ErrorRegister.Location = New System.Drawing.Point(169, 319)
        Me.lblFault13ErrorRegister.Name = "lblFault13ErrorRegister"
        Me.lblFault13ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault13ErrorRegister.TabIndex = 6
        Me.lblFault13ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault13ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault12ErrorRegister
        '
        Me.lblFault12ErrorRegister.AutoSize = True
        Me.lblFault12ErrorRegister.Location = New System.Drawing.Point(169, 296)
        Me.lblFault12ErrorRegister.Name = "lblFault12ErrorRegister"
        Me.lblFault12ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault12ErrorRegister.TabIndex = 6
        Me.lblFault12ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault12ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault11ErrorRegister
        '
        Me.lblFault11ErrorRegister.AutoSize = True
        Me.lblFault11ErrorRegister.Location = New System.Drawing.Point(169, 273)
        Me.lblFault11ErrorRegister.Name = "lblFault11ErrorRegister"
        Me.lblFault11ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault11ErrorRegister.TabIndex = 6
        Me.lblFault11ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault11ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault10ErrorRegister
        '
        Me.lblFault10ErrorRegister.AutoSize = True
        Me.lblFault10ErrorRegister.Location = New System.Drawing.Point(169, 250)
        Me.lblFault10ErrorRegister.Name = "lblFault10ErrorRegister"
        Me.lblFault10ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault10ErrorRegister.TabIndex = 6
        Me.lblFault10ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault10ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault9ErrorRegister
        '
        Me.lblFault9ErrorRegister.AutoSize = True
        Me.lblFault9ErrorRegister.Location = New System.Drawing.Point(169, 228)
        Me.lblFault9ErrorRegister.Name = "lblFault9ErrorRegister"
        Me.lblFault9ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault9ErrorRegister.TabIndex = 6
        Me.lblFault9ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault9ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault8ErrorRegister
        '
        Me.lblFault8ErrorRegister.AutoSize = True
        Me.lblFault8ErrorRegister.Location = New System.Drawing.Point(169, 204)
        Me.lblFault8ErrorRegister.Name = "lblFault8ErrorRegister"
        Me.lblFault8ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault8ErrorRegister.TabIndex = 6
        Me.lblFault8ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault8ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault7ErrorRegister
        '
        Me.lblFault7ErrorRegister.AutoSize = True
        Me.lblFault7ErrorRegister.Location = New System.Drawing.Point(169, 182)
        Me.lblFault7ErrorRegister.Name = "lblFault7ErrorRegister"
        Me.lblFault7ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault7ErrorRegister.TabIndex = 6
        Me.lblFault7ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault7ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault6ErrorRegister
        '
        Me.lblFault6ErrorRegister.AutoSize = True
        Me.lblFault6ErrorRegister.Location = New System.Drawing.Point(169, 160)
        Me.lblFault6ErrorRegister.Name = "lblFault6ErrorRegister"
        Me.lblFault6ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault6ErrorRegister.TabIndex = 6
        Me.lblFault6ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault6ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault5ErrorRegister
        '
        Me.lblFault5ErrorRegister.AutoSize = True
        Me.lblFault5ErrorRegister.Location = New System.Drawing.Point(169, 136)
        Me.lblFault5ErrorRegister.Name = "lblFault5ErrorRegister"
        Me.lblFault5ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault5ErrorRegister.TabIndex = 6
        Me.lblFault5ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault5ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault4ErrorRegister
        '
        Me.lblFault4ErrorRegister.AutoSize = True
        Me.lblFault4ErrorRegister.Location = New System.Drawing.Point(169, 114)
        Me.lblFault4ErrorRegister.Name = "lblFault4ErrorRegister"
        Me.lblFault4ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault4ErrorRegister.TabIndex = 6
        Me.lblFault4ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault4ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault3ErrorRegister
        '
        Me.lblFault3ErrorRegister.AutoSize = True
        Me.lblFault3ErrorRegister.Location = New System.Drawing.Point(169, 90)
        Me.lblFault3ErrorRegister.Name = "lblFault3ErrorRegister"
        Me.lblFault3ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault3ErrorRegister.TabIndex = 6
        Me.lblFault3ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault3ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault2ErrorRegister
        '
        Me.lblFault2ErrorRegister.AutoSize = True
        Me.lblFault2ErrorRegister.Location = New System.Drawing.Point(169, 64)
        Me.lblFault2ErrorRegister.Name = "lblFault2ErrorRegister"
        Me.lblFault2ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault2ErrorRegister.TabIndex = 6
        Me.lblFault2ErrorRegister.Text = "DD"
        Me.ToolTip1.SetToolTip(Me.lblFault2ErrorRegister, "CANOpen Error Register, double click to modify")
        '
        'lblFault32ErrorRegister
        '
        Me.lblFault32ErrorRegister.AutoSize = True
        Me.lblFault32ErrorRegister.Location = New System.Drawing.Point(371, 386)
        Me.lblFault32ErrorRegister.Name = "lblFault32ErrorRegister"
        Me.lblFault32ErrorRegister.Size = New System.Drawing.Size(23, 13)
        Me.lblFault32ErrorRegister.TabIndex = 6

    End Sub

End Class
