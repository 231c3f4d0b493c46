Partial Class diaSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart19()
        Me.Label435.TabIndex = 4
        Me.Label435.Text = "RPDO11:"
        Me.txtRPDO7_COBID4.Location = New System.Drawing.Point(77, 182)
        Me.txtRPDO7_COBID4.Name = "txtRPDO7_COBID4"
        Me.txtRPDO7_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO7_COBID4.TabIndex = 11
        Me.txtRPDO14_COBID4.Location = New System.Drawing.Point(269, 153)
        Me.txtRPDO14_COBID4.Name = "txtRPDO14_COBID4"
        Me.txtRPDO14_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO14_COBID4.TabIndex = 12
        Me.Label436.AutoSize = True
        Me.Label436.Location = New System.Drawing.Point(17, 78)
        Me.Label436.Name = "Label436"
        Me.Label436.Size = New System.Drawing.Size(47, 13)
        Me.Label436.TabIndex = 4
        Me.Label436.Text = "RPDO3:"
        Me.Label437.AutoSize = True
        Me.Label437.Location = New System.Drawing.Point(209, 101)
        Me.Label437.Name = "Label437"
        Me.Label437.Size = New System.Drawing.Size(53, 13)
        Me.Label437.TabIndex = 4
        Me.Label437.Text = "RPDO12:"
        Me.txtRPDO6_COBID4.Location = New System.Drawing.Point(77, 156)
        Me.txtRPDO6_COBID4.Name = "txtRPDO6_COBID4"
        Me.txtRPDO6_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO6_COBID4.TabIndex = 12
        Me.txtRPDO13_COBID4.Location = New System.Drawing.Point(269, 127)
        Me.txtRPDO13_COBID4.Name = "txtRPDO13_COBID4"
        Me.txtRPDO13_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO13_COBID4.TabIndex = 13
        Me.Label438.AutoSize = True
        Me.Label438.Location = New System.Drawing.Point(17, 104)
        Me.Label438.Name = "Label438"
        Me.Label438.Size = New System.Drawing.Size(47, 13)
        Me.Label438.TabIndex = 4
        Me.Label438.Text = "RPDO4:"
        Me.txtRPDO9_COBID4.Location = New System.Drawing.Point(269, 20)
        Me.txtRPDO9_COBID4.Name = "txtRPDO9_COBID4"
        Me.txtRPDO9_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO9_COBID4.TabIndex = 5
        Me.txtRPDO5_COBID4.Location = New System.Drawing.Point(77, 130)
        Me.txtRPDO5_COBID4.Name = "txtRPDO5_COBID4"
        Me.txtRPDO5_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO5_COBID4.TabIndex = 13
        Me.Label439.AutoSize = True
        Me.Label439.Location = New System.Drawing.Point(209, 208)
        Me.Label439.Name = "Label439"
        Me.Label439.Size = New System.Drawing.Size(53, 13)
        Me.Label439.TabIndex = 6
        Me.Label439.Text = "RPDO16:"
        Me.txtRPDO1_COBID4.Enabled = False
        Me.txtRPDO1_COBID4.Location = New System.Drawing.Point(77, 23)
        Me.txtRPDO1_COBID4.Name = "txtRPDO1_COBID4"
        Me.txtRPDO1_COBID4.ReadOnly = True
        Me.txtRPDO1_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO1_COBID4.TabIndex = 5
        Me.txtRPDO10_COBID4.Location = New System.Drawing.Point(269, 46)
        Me.txtRPDO10_COBID4.Name = "txtRPDO10_COBID4"
        Me.txtRPDO10_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO10_COBID4.TabIndex = 5
        Me.Label440.AutoSize = True
        Me.Label440.Location = New System.Drawing.Point(17, 211)
        Me.Label440.Name = "Label440"
        Me.Label440.Size = New System.Drawing.Size(47, 13)
        Me.Label440.TabIndex = 6
        Me.Label440.Text = "RPDO8:"
        Me.Label441.AutoSize = True
        Me.Label441.Location = New System.Drawing.Point(209, 182)
        Me.Label441.Name = "Label441"
        Me.Label441.Size = New System.Drawing.Size(53, 13)
        Me.Label441.TabIndex = 7
        Me.Label441.Text = "RPDO15:"
        Me.txtRPDO2_COBID4.Enabled = False
        Me.txtRPDO2_COBID4.Location = New System.Drawing.Point(77, 49)
        Me.txtRPDO2_COBID4.Name = "txtRPDO2_COBID4"
        Me.txtRPDO2_COBID4.ReadOnly = True
        Me.txtRPDO2_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO2_COBID4.TabIndex = 5
        Me.txtRPDO11_COBID4.Location = New System.Drawing.Point(269, 72)
        Me.txtRPDO11_COBID4.Name = "txtRPDO11_COBID4"
        Me.txtRPDO11_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO11_COBID4.TabIndex = 5
        Me.Label442.AutoSize = True
        Me.Label442.Location = New System.Drawing.Point(17, 185)
        Me.Label442.Name = "Label442"
        Me.Label442.Size = New System.Drawing.Size(47, 13)
        Me.Label442.TabIndex = 7
        Me.Label442.Text = "RPDO7:"
        Me.Label443.AutoSize = True
        Me.Label443.Location = New System.Drawing.Point(209, 156)
        Me.Label443.Name = "Label443"
        Me.Label443.Size = New System.Drawing.Size(53, 13)
        Me.Label443.TabIndex = 8
        Me.Label443.Text = "RPDO14:"
        Me.txtRPDO3_COBID4.Enabled = False
        Me.txtRPDO3_COBID4.Location = New System.Drawing.Point(77, 75)
        Me.txtRPDO3_COBID4.Name = "txtRPDO3_COBID4"
        Me.txtRPDO3_COBID4.ReadOnly = True
        Me.txtRPDO3_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO3_COBID4.TabIndex = 5
        Me.txtRPDO12_COBID4.Location = New System.Drawing.Point(269, 98)
        Me.txtRPDO12_COBID4.Name = "txtRPDO12_COBID4"
        Me.txtRPDO12_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO12_COBID4.TabIndex = 5
        Me.Label444.AutoSize = True
        Me.Label444.Location = New System.Drawing.Point(17, 159)
        Me.Label444.Name = "Label444"
        Me.Label444.Size = New System.Drawing.Size(47, 13)
        Me.Label444.TabIndex = 8
        Me.Label444.Text = "RPDO6:"
        Me.Label445.AutoSize = True
        Me.Label445.Location = New System.Drawing.Point(209, 130)
        Me.Label445.Name = "Label445"
        Me.Label445.Size = New System.Drawing.Size(53, 13)
        Me.Label445.TabIndex = 9
        Me.Label445.Text = "RPDO13:"
        Me.txtRPDO4_COBID4.Enabled = False
        Me.txtRPDO4_COBID4.Location = New System.Drawing.Point(77, 101)
        Me.txtRPDO4_COBID4.Name = "txtRPDO4_COBID4"
        Me.txtRPDO4_COBID4.ReadOnly = True
        Me.txtRPDO4_COBID4.Size = New System.Drawing.Size(74, 20)
        Me.txtRPDO4_COBID4.TabIndex = 5
        Me.Label446.AutoSize = True
        Me.Label446.Location = New System.Drawing.Point(17, 133)
        Me.Label446.Name = "Label446"
        Me.Label446.Size = New System.Drawing.Size(47, 13)
        Me.Label446.TabIndex = 9
        Me.Label446.Text = "RPDO5:"
        Me.cmbTPDO_QTY4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTPDO_QTY4.FormattingEnabled = True
        Me.cmbTPDO_QTY4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbTPDO_QTY4.Location = New System.Drawing.Point(687, 52)
        Me.cmbTPDO_QTY4.Name = "cmbTPDO_QTY4"
        Me.cmbTPDO_QTY4.Size = New System.Drawing.Size(69, 21)
        Me.cmbTPDO_QTY4.TabIndex = 21
        Me.Label447.AutoSize = True
        Me.Label447.Location = New System.Drawing.Point(556, 60)
        Me.Label447.Name = "Label447"
        Me.Label447.Size = New System.Drawing.Size(117, 13)
        Me.Label447.TabIndex = 19
        Me.Label447.Text = "Supported TPDO QTY:"
        Me.cmbRPDO_QTY4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRPDO_QTY4.FormattingEnabled = True
        Me.cmbRPDO_QTY4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbRPDO_QTY4.Location = New System.Drawing.Point(432, 52)
        Me.cmbRPDO_QTY4.Name = "cmbRPDO_QTY4"
        Me.cmbRPDO_QTY4.Size = New System.Drawing.Size(69, 21)
        Me.cmbRPDO_QTY4.TabIndex = 22
        Me.Label472.AutoSize = True
        Me.Label472.Location = New System.Drawing.Point(301, 60)
        Me.Label472.Name = "Label472"
        Me.Label472.Size = New System.Drawing.Size(118, 13)
        Me.Label472.TabIndex = 20
        Me.Label472.Text = "Supported RPDO QTY:"
        Me.txtNodeID4.Location = New System.Drawing.Point(164, 53)
        Me.txtNodeID4.Name = "txtNodeID4"
        Me.txtNodeID4.Size = New System.Drawing.Size(64, 20)
        Me.txtNodeID4.TabIndex = 18
        Me.Label473.AutoSize = True
        Me.Label473.Location = New System.Drawing.Point(94, 60)
        Me.Label473.Name = "Label473"
        Me.Label473.Size = New System.Drawing.Size(47, 13)
        Me.Label473.TabIndex = 17
        Me.Label473.Text = "Node ID"
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(835, 472)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabInputs.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.tblLayoutDiscrete2.ResumeLayout(False)
        Me.tblLayoutDiscrete2.PerformLayout()
        Me.tblLayoutDiscrete1.ResumeLayout(False)
        Me.tblLayoutDiscrete1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tabFaultWarning.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabCANBUSFilter.ResumeLayout(False)
        Me.tabCANBUSFilter.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutCANFilter.ResumeLayout(False)
        Me.TableLayoutCANFilter.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabDevice1forCANBUS.ResumeLayout(False)
        Me.tabDevice1forCANBUS.PerformLayout()
        CType(Me.numReceivedCANID_Qty1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.numTxWatchdogDLC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.numRxWatchdogDLC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.tabDevice2forCANBUS.ResumeLayout(False)
        Me.tabDevice2forCANBUS.PerformLayout()
        CType(Me.numReceivedCANID_Qty2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.numTxWatchdogDLC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.numRxWatchdogDLC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.tabDevice3forCANBUS.ResumeLayout(False)
        Me.tabDevice3forCANBUS.PerformLayout()
        CType(Me.numReceivedCANID_Qty3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.numTxWatchdogDLC3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.numRxWatchdogDLC3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.tabDevice4forCANBUS.ResumeLayout(False)
        Me.tabDevice4forCANBUS.PerformLayout()
        CType(Me.numReceivedCANID_Qty4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        CType(Me.numTxWatchdogDLC4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        CType(Me.numRxWatchdogDLC4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.tabDevice1forJ1939.ResumeLayout(False)
        Me.tabDevice1forJ1939.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.numSupportPGNQty1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox34.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.tabDevice2forJ1939.ResumeLayout(False)
        Me.tabDevice2forJ1939.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.numSupportPGNQty2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.tabDevice3forJ1939.ResumeLayout(False)
        Me.tabDevice3forJ1939.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer8.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.numSupportPGNQty3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.tabDevice4forJ1939.ResumeLayout(False)
        Me.tabDevice4forJ1939.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.SplitContainer9.Panel1.ResumeLayout(False)
        Me.SplitContainer9.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer9.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.numSupportPGNQty4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.tabDevice1forCANOpen.ResumeLayout(False)
        Me.tabDevice1forCANOpen.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.tabDevice2forCANOpen.ResumeLayout(False)
        Me.tabDevice2forCANOpen.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.tabDevice3forCANOpen.ResumeLayout(False)
        Me.tabDevice3forCANOpen.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.tabDevice4forCANOpen.ResumeLayout(False)
        Me.tabDevice4forCANOpen.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
