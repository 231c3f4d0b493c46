''' <summary>
''' The Simulator Settings wizard from the main menu: the checks its device pages rest on, the
''' CANopen error register dialog, and what OK stores carried on through the settings and OD files.
''' </summary>
Public Class SettingsChecksTests
    Private Shared Sub Run(job As Action(Of frmPCUtility))
        Dim main As frmPCUtility = StartProgram()
        Try
            ' The job runs on the UI thread, and Finally closes the window even when an assertion
            ' inside the job fails.
            OnUI(Sub() job(main))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub RxWatchdogMustBeOneOfTheDevicesRxIdsAndPreviousGoesBack()
        Run(Sub(main)
                ' Opens the wizard for protocol 0 with 1 device and moves to page 4.
                Dim dia = Wizard(main, 0, 1, 4)
                dia.numReceivedCANID_Qty1.Value = 1
                dia.txtReceiveCANID1_1.Text = "123"
                dia.chkRxWatchdogEnable1.Checked = True
                dia.chkUseRxWatchdogAsSync1.Checked = True
                dia.chkUseTxWatchdogAsSync1.Checked = True ' another sync box takes over from the first
                Assert.True(dia.chkUseTxWatchdogAsSync1.Checked AndAlso dia.rdoTxWatchdogSyncEnable.Checked AndAlso Not dia.chkUseRxWatchdogAsSync1.Checked)
                dia.chkUseTxWatchdogAsSync1.Checked = False
                ' 124 is not among device 1's Rx ids (only 123 is), so leaving the box brings up a
                ' message.
                Leave(dia.txtRxWatchdogCANID1, "124")
                Assert.Contains("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1""", Messages)
                ' OK checks the watchdog id again and stays on page 4 instead of moving on.
                dia.OK_Button.PerformClick()
                Assert.Contains("Rx Watchdog CAN ID must be one of Rx CAN IDs", Messages)
                Assert.Equal(4, dia.TabControl1.SelectedIndex)
                dia.btnPrevious.PerformClick()
                ' Previous moves back one page, and OK then reads "Next".
                Assert.Equal("3 Next", dia.TabControl1.SelectedIndex & " " & dia.OK_Button.Text)
                dia.OK_Button.PerformClick()
                ' The ids are read as hex, so "0123" is the same id as "123": it is accepted and
                ' the box returns to the normal window colour.
                Leave(dia.txtRxWatchdogCANID1, "0123")
                Assert.Equal(SystemColors.Window, dia.txtRxWatchdogCANID1.BackColor)
                Messages.Clear()
                dia.OK_Button.PerformClick()
                Assert.True(dia.IsDisposed AndAlso main.ConFigDevice.RxWatchdogEnable(0))
                Assert.Empty(Messages) ' closing checks no box again, such as the hidden devices' watchdog ids
                ' The stored id is the hex value 0x123.
                Assert.Equal(&H123UI, main.ConFigDevice.RxWatchdogCANID(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub CANopenNodeIdsAreInRangeAndUniqueAndSaveAllWritesTheODFile()
        Run(Sub(main)
                Dim dia = Wizard(main, 2, 2, 12)
                ' For CANopen with 2 devices, Previous goes from page 12 to page 2 and Next goes
                ' from page 2 back to 12, so the pages in between are skipped.
                dia.btnPrevious.PerformClick()
                Assert.Equal(2, dia.TabControl1.SelectedIndex)
                dia.OK_Button.PerformClick()
                Assert.Equal(12, dia.TabControl1.SelectedIndex)
                ' Node ids are hex: 80 is 0x80, above 0x7F, and 0 is below 0x1, so both are
                ' refused.
                Assert.False(Leave(dia.txtNodeID1, "80"))
                Assert.False(Leave(dia.txtNodeID1, "0"))
                Assert.Contains("Node ID must be hex in Range 0x1 to 0x7F", Messages)
                Assert.True(Leave(dia.txtNodeID1, "7F"))
                dia.OK_Button.PerformClick()
                ' "7f" and "07F" both equal device 1's 0x7F, so case and leading zeros do not make
                ' an id unique.
                Assert.False(Leave(dia.txtNodeID2, "7f"))
                Assert.Contains("Node ID must be unique", Messages)
                Assert.False(Leave(dia.txtNodeID2, "07F")) ' the same id with a leading zero
                Messages.Clear()
                dia.OK_Button.PerformClick()
                ' This pressing of OK must raise exactly one message.
                Assert.Equal({"Node ID must be unique"}, Messages)
                Assert.True(Leave(dia.txtNodeID2, "5"))
                dia.OK_Button.PerformClick()
                Assert.True(dia.IsDisposed)
                Assert.Equal({CByte(&H7F), CByte(5)}, {main.ConFigDevice.NodeID(0), main.ConFigDevice.NodeID(1)})
                ' Save All shows two file dialogs in turn, the settings file first and then the OD
                ' file, and each gets the next path.
                Answer("bench.dcfg", "bench.od")
                main.SaveAllToolStripMenuItem.PerformClick()
                Assert.True(File.Exists("bench.dcfg") AndAlso New FileInfo("bench.od").Length > 0)
            End Sub)
    End Sub

    <Fact>
    Public Sub ErrorRegisterDialogsBoxesGiveTheRegisterTheFaultStores()
        Run(Sub(main)
                Dim dia = Wizard(main, 2, 1, 2)
                dia.cmbFaultQty.SelectedIndex = 1
                dia.txtFault1.Text = "Overheat"
                ' 0x4C is binary 01001100, so bits 2, 3 and 6 are set: voltage, temperature and
                ' reserved.
                dia.lblFault1ErrorRegister.Text = "4C"
                Dim shown As String = Nothing
                ' The error register dialog is modal, so the answer is set up before the
                ' double-click that opens it.
                WhenShown(Of diaErrorRegister)(Sub(reg)
                                                   Dim boxes = {reg.chkGen, reg.chkCurrent, reg.chkVoltage, reg.chkTemperature, reg.chkComm, reg.chkDevice, reg.chkReserved, reg.chkMfg}
                                                   shown = String.Concat(boxes.Select(Function(c) If(c.Checked, "1", "0")))
                                                   reg.chkVoltage.Checked = False
                                                   reg.chkComm.Checked = True
                                                   reg.chkMfg.Checked = True
                                                   reg.OK_Button.PerformClick()
                                               End Sub)
                Raise(dia.lblFault1ErrorRegister, "OnDoubleClick", EventArgs.Empty)
                ' 4C: generic is always set, the reserved bit 6 never.
                Assert.Equal("10110000", shown)
                ' After the changes, the boxes set are generic, temperature, communication and
                ' manufacturer, which are bits 0, 3, 4 and 7: 1 + 8 + 16 + 128 = 153 = 0x99.
                Assert.Equal("99", dia.lblFault1ErrorRegister.Text)
                ' Two presses take the wizard from page 2 to its end and close it, storing the
                ' register for fault 1.
                dia.OK_Button.PerformClick()
                dia.OK_Button.PerformClick()
                Assert.True(dia.IsDisposed)
                Assert.Equal(CByte(&H99), main.ConFigDevice.FaultRegister(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub J1939FunctionAndVehicleSystemGoIntoTheNameAndComeBackFromTheSettingsFile()
        Run(Sub(main)
                Dim dia = Wizard(main, 1, 1, 8)
                ' Both boxes take decimal values: Function 171 is stored as name byte 5 = 0xAB.
                Assert.True(Leave(dia.txtFunction1, "171"))
                Assert.True(Leave(dia.txtVehicleSystem1, "85"))
                dia.OK_Button.PerformClick()
                Assert.True(dia.IsDisposed)
                ' Vehicle system 85 is shifted up one bit into name byte 6: 85 × 2 = 170 = 0xAA.
                Assert.Equal({CByte(&HAB), CByte(&HAA)}, {main.ConFigDevice.DeviceName(0, 5), main.ConFigDevice.DeviceName(0, 6)})
                Answer("name.dcfg")
                main.SaveSettingsAsToolStripMenuItem.PerformClick()
                ' Clearing the two bytes means only a reload from name.dcfg can bring them back.
                main.ConFigDevice.DeviceName(0, 5) = 0 : main.ConFigDevice.DeviceName(0, 6) = 0
                Answer("name.dcfg")
                main.OpenSettingsToolStripMenuItem.PerformClick()
                Assert.Equal({CByte(&HAB), CByte(&HAA)}, {main.ConFigDevice.DeviceName(0, 5), main.ConFigDevice.DeviceName(0, 6)})
                main.SimulaorSettingsToolStripMenuItem.PerformClick()
                ' The wizard reads the decimal values back out of the name bytes: 0xAA shifted
                ' down one bit is 85.
                Assert.Equal({"171", "85"}, {main.diaDeviceConfig.txtFunction1.Text, main.diaDeviceConfig.txtVehicleSystem1.Text})
                Messages.Clear()
                main.diaDeviceConfig.Cancel_Button.PerformClick()
                Assert.True(main.diaDeviceConfig.IsDisposed)
                ' Cancel must close the dialog without raising any message.
                Assert.Empty(Messages)
            End Sub)
    End Sub
End Class
