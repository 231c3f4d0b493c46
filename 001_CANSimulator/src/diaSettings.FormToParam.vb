Imports Dataweb.NShape

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the operator's entries from this dialog into myParent.ConFigDevice. It then rebuilds
    ''' RxCANID_order and the receive and transmit frame buffers from the copied values. Values are
    ''' written one field at a time with no rollback. A conversion that throws (an empty or
    ''' non-numeric box, or a hex value too wide for its type) stops the method. Everything before
    ''' that point is then already applied and everything after it keeps the previous settings. Many
    ''' later steps read values written earlier here, so moving a block above the assignments it
    ''' uses changes the result.
    ''' </summary>
    Private Sub Form2Param()
        ' i, j and k each serve several unrelated loops below, and m serves only the two sorts.
        ' Each For statement sets its counter again on entry, so no value carries over from one
        ' section to the next. i walks analog inputs, digital names, RPDO passes, DIN values, PGN
        ' devices and finally devices during the order and buffer rebuild. j walks filters, DIN
        ' devices, PGN rows, order entries and buffer rows. k walks filter bits, DIN nibbles and
        ' sort positions.
        Dim i, j, k, m As Integer

        ' SelectedItem is Nothing when no port is chosen.
        myParent.ConFigDevice.DeviceComPort = cmbComPort.SelectedItem
        ' DeviceQty is one above the list index. The per-device blocks below cover devices 1 to 4
        ' only.
        myParent.ConFigDevice.DeviceQty = cmbDeviceQty.SelectedIndex + 1

        ' Accepts a k or K suffix for thousands and an m or M suffix for millions. The text in
        ' front of the suffix goes through CInt before scaling. "125k" gives 125000 and "1M" gives
        ' 1000000. Text with no suffix is converted as it stands. Last on an empty trimmed string
        ' throws, so the box must not be blank.
        If (Trim(txtCANBUSBaudRate.Text).Last = "k"c) Or (Trim(txtCANBUSBaudRate.Text).Last = "K"c) Then
            ' Drops the suffix character before scaling. The product is computed as Integer, so
            ' anything above 2147483 before the k overflows.
            myParent.ConFigDevice.CANBUS_BaudRate = CInt(Trim(txtCANBUSBaudRate.Text).Substring(0, Trim(txtCANBUSBaudRate.Text).Length - 1)) * 1000
        ElseIf (Trim(txtCANBUSBaudRate.Text).Last = "m"c) Or (Trim(txtCANBUSBaudRate.Text).Last = "M"c) Then
            ' The product is computed as Integer, so anything above 2147 before the M overflows.
            myParent.ConFigDevice.CANBUS_BaudRate = CInt(Trim(txtCANBUSBaudRate.Text).Substring(0, Trim(txtCANBUSBaudRate.Text).Length - 1)) * 1000000
        Else
            ' Text with no k or M suffix goes straight to CInt, untrimmed, so "250000" stores
            ' 250000. CInt rounds a fractional value half to even, so "250000.5" stores 250000 and
            ' "250001.5" stores 250002. An empty box never reaches this line, because the Last
            ' calls in the tests above throw first on an empty trimmed string.
            myParent.ConFigDevice.CANBUS_BaudRate = CInt(txtCANBUSBaudRate.Text)
        End If

        ' The terminator flag is a straight copy of the check box. No later step in this method
        ' reads it, so its place in the order of assignments does not matter.
        myParent.ConFigDevice.CANterminatorEnable = chkUseTerminator.Checked
        ' Protocol is the list position. 0 takes the plain CAN receive IDs, 1 takes J1939, and any
        ' other value, including -1, takes the CANopen branch. Reordering the protocol list
        ' changes which branch runs.
        myParent.ConFigDevice.Protocol = cmbProtocol.SelectedIndex

        ' The analog, digital, fault and warning counts equal the list index, so index 0 means
        ' none. Entries above the count are left untouched.
        myParent.ConFigDevice.AnalogInputQty = cmbAnalogInputQTY.SelectedIndex
        ' With no analog count selected, SelectedIndex is -1, so AnalogInputQty becomes -1 and
        ' this test skips the loop just as it does for 0. With a count of 2, the loop copies row 0
        ' and row 1 of each grid and leaves every higher row as it was.
        If myParent.ConFigDevice.AnalogInputQty > 0 Then
            ' Every control the loop reads is dereferenced with no Nothing check. The name, unit,
            ' scale, offset, min, max, type and endian grids must therefore hold a control for
            ' every input from 0 to AnalogInputQty - 1.
            For i = 0 To (myParent.ConFigDevice.AnalogInputQty - 1)
                ' Grid columns 0 to 3 hold the name, unit, scale and offset, and the grid is
                ' indexed (column, input).
                myParent.ConFigDevice.AnalogInputName(i) = AnalogInputs_name_unit_scale_offse(0, i).Text
                ' The unit is stored exactly as typed, leading and trailing spaces included, and
                ' an empty box stores an empty string. No conversion happens, so this line cannot
                ' throw.
                myParent.ConFigDevice.AnalogInputUnit(i) = AnalogInputs_name_unit_scale_offse(1, i).Text
                ' CSng follows the current culture for the decimal separator. An empty or
                ' non-numeric scale throws.
                myParent.ConFigDevice.AnalogInputScale(i) = CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)

                ' Set to 0 first, so a blank offset box gives 0 rather than the previous offset.
                myParent.ConFigDevice.AnalogInputOffset(i) = 0
                ' The empty Then branch means a blank or space-only box keeps the 0 written just
                ' above. Trim only decides whether the box counts as blank. The untrimmed text is
                ' what reaches CUInt in the Else branch.
                If Trim(AnalogInputs_name_unit_scale_offse(3, i).Text) = "" Then
                Else
                    ' CUInt accepts only 0 to 4294967295, so a negative offset such as "-5" throws
                    ' and stops the method here. A fractional offset is rounded half to even, so
                    ' "2.5" stores 2 and "3.5" stores 4.
                    myParent.ConFigDevice.AnalogInputOffset(i) = CUInt(AnalogInputs_name_unit_scale_offse(3, i).Text)
                End If

                ' Min and max go through CSng under the current culture, the same as the scale,
                ' and each is stored without being compared with the other. A blank min or max box
                ' throws, even though a blank offset box is allowed.
                myParent.ConFigDevice.AnalogInputMin(i) = CSng(AnalogInputs_MinMax(0, i).Text)
                ' Column 1 of AnalogInputs_MinMax holds the max, and the grid is indexed (column,
                ' input) like the name grid.
                myParent.ConFigDevice.AnalogInputMax(i) = CSng(AnalogInputs_MinMax(1, i).Text)

                ' Type and endian are stored as list positions, so the order of the combo items
                ' defines the stored values.
                myParent.ConFigDevice.AnalogInputType(i) = AnalogInputs_Type_Endian(0, i).SelectedIndex
                ' Endian comes from row 1 of the same combo grid that supplies the type in row 0.
                ' With no item selected, either value is stored as -1.
                myParent.ConFigDevice.AnalogInputEndian(i) = AnalogInputs_Type_Endian(1, i).SelectedIndex
            Next
        End If

        ' DinQty follows the same rule as the analog count: the list index is the count. So 0, or
        ' -1 with no selection, leaves every digital input name as it was.
        myParent.ConFigDevice.DinQty = cmbDigitalInputQty.SelectedIndex
        ' A count of 4 copies names 0 to 3. Higher entries keep their previous text.
        If myParent.ConFigDevice.DinQty > 0 Then
            For i = 0 To (myParent.ConFigDevice.DinQty - 1)
                ' DiscreteInputs_name is a one-dimensional control array indexed by input number.
                ' Only the name is copied for a digital input, and an empty box stores an empty
                ' string.
                myParent.ConFigDevice.DinName(i) = DiscreteInputs_name(i).Text
            Next
        End If

        ' With no fault count selected, SelectedIndex is -1. Every > test below then fails and no
        ' fault entry changes.
        myParent.ConFigDevice.FaultQty = cmbFaultQty.SelectedIndex
        ' Faults 1 to 32 come from fixed controls. Each block runs only when FaultQty is above its
        ' zero-based index, so FaultQty 3 fills indices 0 to 2. A blank DTC or register box leaves
        ' that field at its previous value rather than clearing it.
        If myParent.ConFigDevice.FaultQty > 0 Then
            ' The name is copied even when the box is empty, so clearing a fault name in the
            ' dialog does clear it in the config. The DTC and register boxes behave differently,
            ' because blank text there leaves the stored value alone.
            myParent.ConFigDevice.FaultName(0) = txtFault1.Text
            ' Trim makes a box that holds only spaces count as blank, so that box also leaves
            ' FaultDTC(0) unchanged.
            If Trim(txtF_DTC1.Text) = "" Then
            Else
                ' The DTC is parsed as hex into 32 bits; "1A2B" gives 6699.
                myParent.ConFigDevice.FaultDTC(0) = Convert.ToUInt32(txtF_DTC1.Text, 16)
            End If
            ' Convert with base 16 also accepts an optional 0x or 0X prefix, so "0x1F" and "1F"
            ' both store 31 in the register.
            If Trim(lblFault1ErrorRegister.Text) = "" Then
            Else
                ' The register is one byte, so hex text above FF throws.
                myParent.ConFigDevice.FaultRegister(0) = Convert.ToByte(lblFault1ErrorRegister.Text, 16)
            End If
        End If

        ' Fault 2 repeats the fault 1 pattern at index 1. Through fault 32, each control name
        ' carries a number one above the array index it fills, so txtFault2 feeds FaultName(1).
        If myParent.ConFigDevice.FaultQty > 1 Then
            myParent.ConFigDevice.FaultName(1) = txtFault2.Text
            If Trim(txtF_DTC2.Text) = "" Then
            Else
                ' Eight hex digits fit in 32 bits: "FFFFFFFF" stores 4294967295, and a value one
                ' higher, "100000000", throws an overflow.
                myParent.ConFigDevice.FaultDTC(1) = Convert.ToUInt32(txtF_DTC2.Text, 16)
            End If
            If Trim(lblFault2ErrorRegister.Text) = "" Then
            Else
                ' One or two hex digits fit the byte: "7F" stores 127 and "FF" stores 255, while
                ' "100" is 256 and throws.
                myParent.ConFigDevice.FaultRegister(1) = Convert.ToByte(lblFault2ErrorRegister.Text, 16)
            End If
        End If

        ' Each test is a separate If, not an ElseIf. So FaultQty 3 runs this block and both blocks
        ' above it, and every later block fails its test.
        If myParent.ConFigDevice.FaultQty > 2 Then
            myParent.ConFigDevice.FaultName(2) = txtFault3.Text
            If Trim(txtF_DTC3.Text) = "" Then
            Else
                ' Worked value: "1A2B" stores 6699 here just as for fault 1, and "0" stores 0. An
                ' empty box never reaches this line because of the blank test above.
                myParent.ConFigDevice.FaultDTC(2) = Convert.ToUInt32(txtF_DTC3.Text, 16)
            End If
            If Trim(lblFault3ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(2) = Convert.ToByte(lblFault3ErrorRegister.Text, 16)
            End If
        End If

        ' Example of a partial copy: if fault 4's DTC box holds "G1", Convert throws here. Faults
        ' 1 to 3 are then already written, fault 4's name is already written, and faults 5 onward
        ' and every later setting keep their old values.
        If myParent.ConFigDevice.FaultQty > 3 Then
            myParent.ConFigDevice.FaultName(3) = txtFault4.Text
            If Trim(txtF_DTC4.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(3) = Convert.ToUInt32(txtF_DTC4.Text, 16)
            End If
            If Trim(lblFault4ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(3) = Convert.ToByte(lblFault4ErrorRegister.Text, 16)
            End If
        End If

        ' From here on, each block differs from fault 1 only in its control numbers and array
        ' index. The name, DTC and register rules stay the same.
        If myParent.ConFigDevice.FaultQty > 4 Then
            myParent.ConFigDevice.FaultName(4) = txtFault5.Text
            If Trim(txtF_DTC5.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(4) = Convert.ToUInt32(txtF_DTC5.Text, 16)
            End If
            If Trim(lblFault5ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(4) = Convert.ToByte(lblFault5ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 5 Then
            myParent.ConFigDevice.FaultName(5) = txtFault6.Text
            If Trim(txtF_DTC6.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(5) = Convert.ToUInt32(txtF_DTC6.Text, 16)
            End If
            If Trim(lblFault6ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(5) = Convert.ToByte(lblFault6ErrorRegister.Text, 16)
            End If
        End If

        ' FaultQty 7 is the smallest count that reaches fault 7. A FaultQty of 6 stops after the
        ' previous block and leaves index 6 as it was.
        If myParent.ConFigDevice.FaultQty > 6 Then
            myParent.ConFigDevice.FaultName(6) = txtFault7.Text
            If Trim(txtF_DTC7.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(6) = Convert.ToUInt32(txtF_DTC7.Text, 16)
            End If
            If Trim(lblFault7ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(6) = Convert.ToByte(lblFault7ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 7 Then
            myParent.ConFigDevice.FaultName(7) = txtFault8.Text
            If Trim(txtF_DTC8.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(7) = Convert.ToUInt32(txtF_DTC8.Text, 16)
            End If
            If Trim(lblFault8ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(7) = Convert.ToByte(lblFault8ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 8 Then
            myParent.ConFigDevice.FaultName(8) = txtFault9.Text
            If Trim(txtF_DTC9.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(8) = Convert.ToUInt32(txtF_DTC9.Text, 16)
            End If
            If Trim(lblFault9ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(8) = Convert.ToByte(lblFault9ErrorRegister.Text, 16)
            End If
        End If

        ' Two-digit control numbers start here: txtFault10, txtF_DTC10 and lblFault10ErrorRegister
        ' feed index 9.
        If myParent.ConFigDevice.FaultQty > 9 Then
            myParent.ConFigDevice.FaultName(9) = txtFault10.Text
            If Trim(txtF_DTC10.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(9) = Convert.ToUInt32(txtF_DTC10.Text, 16)
            End If
            If Trim(lblFault10ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(9) = Convert.ToByte(lblFault10ErrorRegister.Text, 16)
            End If
        End If

        ' Fault 11 runs for any FaultQty of 11 or more. With FaultQty 11 it is the last block that
        ' writes anything.
        If myParent.ConFigDevice.FaultQty > 10 Then
            myParent.ConFigDevice.FaultName(10) = txtFault11.Text
            If Trim(txtF_DTC11.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(10) = Convert.ToUInt32(txtF_DTC11.Text, 16)
            End If
            If Trim(lblFault11ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(10) = Convert.ToByte(lblFault11ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 11 Then
            myParent.ConFigDevice.FaultName(11) = txtFault12.Text
            If Trim(txtF_DTC12.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(11) = Convert.ToUInt32(txtF_DTC12.Text, 16)
            End If
            If Trim(lblFault12ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(11) = Convert.ToByte(lblFault12ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 12 Then
            myParent.ConFigDevice.FaultName(12) = txtFault13.Text
            If Trim(txtF_DTC13.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(12) = Convert.ToUInt32(txtF_DTC13.Text, 16)
            End If
            If Trim(lblFault13ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(12) = Convert.ToByte(lblFault13ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 13 Then
            myParent.ConFigDevice.FaultName(13) = txtFault14.Text
            If Trim(txtF_DTC14.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(13) = Convert.ToUInt32(txtF_DTC14.Text, 16)
            End If
            If Trim(lblFault14ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(13) = Convert.ToByte(lblFault14ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 14 Then
            myParent.ConFigDevice.FaultName(14) = txtFault15.Text
            If Trim(txtF_DTC15.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(14) = Convert.ToUInt32(txtF_DTC15.Text, 16)
            End If
            If Trim(lblFault15ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(14) = Convert.ToByte(lblFault15ErrorRegister.Text, 16)
            End If
        End If

        ' Fault 16 fills index 15, halfway through the 32 control sets. Its register box follows
        ' the same one-byte hex rule as the rest.
        If myParent.ConFigDevice.FaultQty > 15 Then
            myParent.ConFigDevice.FaultName(15) = txtFault16.Text
            If Trim(txtF_DTC16.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(15) = Convert.ToUInt32(txtF_DTC16.Text, 16)
            End If
            If Trim(lblFault16ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(15) = Convert.ToByte(lblFault16ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 16 Then
            myParent.ConFigDevice.FaultName(16) = txtFault17.Text
            If Trim(txtF_DTC17.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(16) = Convert.ToUInt32(txtF_DTC17.Text, 16)
            End If
            If Trim(lblFault17ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(16) = Convert.ToByte(lblFault17ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 17 Then
            myParent.ConFigDevice.FaultName(17) = txtFault18.Text
            If Trim(txtF_DTC18.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(17) = Convert.ToUInt32(txtF_DTC18.Text, 16)
            End If
            If Trim(lblFault18ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(17) = Convert.ToByte(lblFault18ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 18 Then
            myParent.ConFigDevice.FaultName(18) = txtFault19.Text
            If Trim(txtF_DTC19.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(18) = Convert.ToUInt32(txtF_DTC19.Text, 16)
            End If
            If Trim(lblFault19ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(18) = Convert.ToByte(lblFault19ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 19 Then
            myParent.ConFigDevice.FaultName(19) = txtFault20.Text
            If Trim(txtF_DTC20.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(19) = Convert.ToUInt32(txtF_DTC20.Text, 16)
            End If
            If Trim(lblFault20ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(19) = Convert.ToByte(lblFault20ErrorRegister.Text, 16)
            End If
        End If

        ' Fault 21 fills index 20. A blank DTC box here keeps the previous FaultDTC(20) even when
        ' the name box has just been changed.
        If myParent.ConFigDevice.FaultQty > 20 Then
            myParent.ConFigDevice.FaultName(20) = txtFault21.Text
            If Trim(txtF_DTC21.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(20) = Convert.ToUInt32(txtF_DTC21.Text, 16)
            End If
            If Trim(lblFault21ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(20) = Convert.ToByte(lblFault21ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 21 Then
            myParent.ConFigDevice.FaultName(21) = txtFault22.Text
            If Trim(txtF_DTC22.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(21) = Convert.ToUInt32(txtF_DTC22.Text, 16)
            End If
            If Trim(lblFault22ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(21) = Convert.ToByte(lblFault22ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 22 Then
            myParent.ConFigDevice.FaultName(22) = txtFault23.Text
            If Trim(txtF_DTC23.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(22) = Convert.ToUInt32(txtF_DTC23.Text, 16)
            End If
            If Trim(lblFault23ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(22) = Convert.ToByte(lblFault23ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 23 Then
            myParent.ConFigDevice.FaultName(23) = txtFault24.Text
            If Trim(txtF_DTC24.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(23) = Convert.ToUInt32(txtF_DTC24.Text, 16)
            End If
            If Trim(lblFault24ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(23) = Convert.ToByte(lblFault24ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 24 Then
            myParent.ConFigDevice.FaultName(24) = txtFault25.Text
            If Trim(txtF_DTC25.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(24) = Convert.ToUInt32(txtF_DTC25.Text, 16)
            End If
            If Trim(lblFault25ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(24) = Convert.ToByte(lblFault25ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 25 Then
            myParent.ConFigDevice.FaultName(25) = txtFault26.Text
            If Trim(txtF_DTC26.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(25) = Convert.ToUInt32(txtF_DTC26.Text, 16)
            End If
            If Trim(lblFault26ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(25) = Convert.ToByte(lblFault26ErrorRegister.Text, 16)
            End If
        End If

        ' Fault 27 fills index 26. Its DTC still goes through the 32-bit hex parse, so a leading
        ' 0x is accepted here as well.
        If myParent.ConFigDevice.FaultQty > 26 Then
            myParent.ConFigDevice.FaultName(26) = txtFault27.Text
            If Trim(txtF_DTC27.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(26) = Convert.ToUInt32(txtF_DTC27.Text, 16)
            End If
            If Trim(lblFault27ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(26) = Convert.ToByte(lblFault27ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 27 Then
            myParent.ConFigDevice.FaultName(27) = txtFault28.Text
            If Trim(txtF_DTC28.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(27) = Convert.ToUInt32(txtF_DTC28.Text, 16)
            End If
            If Trim(lblFault28ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(27) = Convert.ToByte(lblFault28ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 28 Then
            myParent.ConFigDevice.FaultName(28) = txtFault29.Text
            If Trim(txtF_DTC29.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(28) = Convert.ToUInt32(txtF_DTC29.Text, 16)
            End If
            If Trim(lblFault29ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(28) = Convert.ToByte(lblFault29ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.FaultQty > 29 Then
            myParent.ConFigDevice.FaultName(29) = txtFault30.Text
            If Trim(txtF_DTC30.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(29) = Convert.ToUInt32(txtF_DTC30.Text, 16)
            End If
            If Trim(lblFault30ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(29) = Convert.ToByte(lblFault30ErrorRegister.Text, 16)
            End If
        End If

        ' Fault 31 fills index 30 and needs a FaultQty of 31 or more.
        If myParent.ConFigDevice.FaultQty > 30 Then
            myParent.ConFigDevice.FaultName(30) = txtFault31.Text
            If Trim(txtF_DTC31.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(30) = Convert.ToUInt32(txtF_DTC31.Text, 16)
            End If
            If Trim(lblFault31ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultRegister(30) = Convert.ToByte(lblFault31ErrorRegister.Text, 16)
            End If
        End If

        ' Only a FaultQty of 32 or more reaches this last block, which fills index 31.
        If myParent.ConFigDevice.FaultQty > 31 Then
            myParent.ConFigDevice.FaultName(31) = txtFault32.Text
            If Trim(txtF_DTC32.Text) = "" Then
            Else
                myParent.ConFigDevice.FaultDTC(31) = Convert.ToUInt32(txtF_DTC32.Text, 16)
            End If
            If Trim(lblFault32ErrorRegister.Text) = "" Then
            Else
                ' Fault 32 is the last one with controls, so a FaultQty above 32 reads nothing
                ' more.
                myParent.ConFigDevice.FaultRegister(31) = Convert.ToByte(lblFault32ErrorRegister.Text, 16)
            End If
        End If

        ' Warnings use the same layout as faults. There are 32 fixed control sets and the count is
        ' the list index. A blank DTC or register box leaves the stored value in place.
        myParent.ConFigDevice.WarningQty = cmbWarningQty.SelectedIndex
        ' With no warning count selected, SelectedIndex is -1, which skips all 32 blocks just as 0
        ' does.
        If myParent.ConFigDevice.WarningQty > 0 Then
            ' The warning name, like the fault name, is copied even when empty. The DTC and
            ' register boxes below follow the blank-keeps-old rule.
            myParent.ConFigDevice.WarningName(0) = txtWarning1.Text
            If Trim(txtW_DTC1.Text) = "" Then
            Else
                ' The warning DTC uses the same 32-bit hex parse as the faults. "00FF" and "FF"
                ' both store 255, because leading zeros add nothing to the value.
                myParent.ConFigDevice.WarningDTC(0) = Convert.ToUInt32(txtW_DTC1.Text, 16)
            End If
            If Trim(lblWarning1ErrorRegister.Text) = "" Then
            Else
                ' WarningRegister is a separate array from FaultRegister, with the same one-byte
                ' hex limit: "FF" is the largest value that does not throw.
                myParent.ConFigDevice.WarningRegister(0) = Convert.ToByte(lblWarning1ErrorRegister.Text, 16)
            End If
        End If

        ' Warning 2 repeats the warning 1 pattern at index 1. The control number is again one
        ' above the array index.
        If myParent.ConFigDevice.WarningQty > 1 Then
            myParent.ConFigDevice.WarningName(1) = txtWarning2.Text
            If Trim(txtW_DTC2.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(1) = Convert.ToUInt32(txtW_DTC2.Text, 16)
            End If
            If Trim(lblWarning2ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(1) = Convert.ToByte(lblWarning2ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 2 Then
            myParent.ConFigDevice.WarningName(2) = txtWarning3.Text
            If Trim(txtW_DTC3.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(2) = Convert.ToUInt32(txtW_DTC3.Text, 16)
            End If
            If Trim(lblWarning3ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(2) = Convert.ToByte(lblWarning3ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 3 Then
            myParent.ConFigDevice.WarningName(3) = txtWarning4.Text
            If Trim(txtW_DTC4.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(3) = Convert.ToUInt32(txtW_DTC4.Text, 16)
            End If
            If Trim(lblWarning4ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(3) = Convert.ToByte(lblWarning4ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 4 Then
            myParent.ConFigDevice.WarningName(4) = txtWarning5.Text
            If Trim(txtW_DTC5.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(4) = Convert.ToUInt32(txtW_DTC5.Text, 16)
            End If
            If Trim(lblWarning5ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(4) = Convert.ToByte(lblWarning5ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 5 Then
            myParent.ConFigDevice.WarningName(5) = txtWarning6.Text
            If Trim(txtW_DTC6.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(5) = Convert.ToUInt32(txtW_DTC6.Text, 16)
            End If
            If Trim(lblWarning6ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(5) = Convert.ToByte(lblWarning6ErrorRegister.Text, 16)
            End If
        End If

        ' Warning 7 fills index 6 and runs for any WarningQty of 7 or more, because each block is
        ' its own If.
        If myParent.ConFigDevice.WarningQty > 6 Then
            myParent.ConFigDevice.WarningName(6) = txtWarning7.Text
            If Trim(txtW_DTC7.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(6) = Convert.ToUInt32(txtW_DTC7.Text, 16)
            End If
            If Trim(lblWarning7ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(6) = Convert.ToByte(lblWarning7ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 7 Then
            myParent.ConFigDevice.WarningName(7) = txtWarning8.Text
            If Trim(txtW_DTC8.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(7) = Convert.ToUInt32(txtW_DTC8.Text, 16)
            End If
            If Trim(lblWarning8ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(7) = Convert.ToByte(lblWarning8ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 8 Then
            myParent.ConFigDevice.WarningName(8) = txtWarning9.Text
            If Trim(txtW_DTC9.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(8) = Convert.ToUInt32(txtW_DTC9.Text, 16)
            End If
            If Trim(lblWarning9ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(8) = Convert.ToByte(lblWarning9ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 9 Then
            myParent.ConFigDevice.WarningName(9) = txtWarning10.Text
            If Trim(txtW_DTC10.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(9) = Convert.ToUInt32(txtW_DTC10.Text, 16)
            End If
            If Trim(lblWarning10ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(9) = Convert.ToByte(lblWarning10ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 10 Then
            myParent.ConFigDevice.WarningName(10) = txtWarning11.Text
            If Trim(txtW_DTC11.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(10) = Convert.ToUInt32(txtW_DTC11.Text, 16)
            End If
            If Trim(lblWarning11ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(10) = Convert.ToByte(lblWarning11ErrorRegister.Text, 16)
            End If
        End If

        ' Warning 12 fills index 11. If its register box holds "1FF", the parse throws here after
        ' WarningName(11) and WarningDTC(11) are already written.
        If myParent.ConFigDevice.WarningQty > 11 Then
            myParent.ConFigDevice.WarningName(11) = txtWarning12.Text
            If Trim(txtW_DTC12.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(11) = Convert.ToUInt32(txtW_DTC12.Text, 16)
            End If
            If Trim(lblWarning12ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(11) = Convert.ToByte(lblWarning12ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 12 Then
            myParent.ConFigDevice.WarningName(12) = txtWarning13.Text
            If Trim(txtW_DTC13.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(12) = Convert.ToUInt32(txtW_DTC13.Text, 16)
            End If
            If Trim(lblWarning13ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(12) = Convert.ToByte(lblWarning13ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 13 Then
            myParent.ConFigDevice.WarningName(13) = txtWarning14.Text
            If Trim(txtW_DTC14.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(13) = Convert.ToUInt32(txtW_DTC14.Text, 16)
            End If
            If Trim(lblWarning14ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(13) = Convert.ToByte(lblWarning14ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 14 Then
            myParent.ConFigDevice.WarningName(14) = txtWarning15.Text
            If Trim(txtW_DTC15.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(14) = Convert.ToUInt32(txtW_DTC15.Text, 16)
            End If
            If Trim(lblWarning15ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(14) = Convert.ToByte(lblWarning15ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 15 Then
            myParent.ConFigDevice.WarningName(15) = txtWarning16.Text
            If Trim(txtW_DTC16.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(15) = Convert.ToUInt32(txtW_DTC16.Text, 16)
            End If
            If Trim(lblWarning16ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(15) = Convert.ToByte(lblWarning16ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 16 Then
            myParent.ConFigDevice.WarningName(16) = txtWarning17.Text
            If Trim(txtW_DTC17.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(16) = Convert.ToUInt32(txtW_DTC17.Text, 16)
            End If
            If Trim(lblWarning17ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(16) = Convert.ToByte(lblWarning17ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 17 Then
            myParent.ConFigDevice.WarningName(17) = txtWarning18.Text
            If Trim(txtW_DTC18.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(17) = Convert.ToUInt32(txtW_DTC18.Text, 16)
            End If
            If Trim(lblWarning18ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(17) = Convert.ToByte(lblWarning18ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 18 Then
            myParent.ConFigDevice.WarningName(18) = txtWarning19.Text
            If Trim(txtW_DTC19.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(18) = Convert.ToUInt32(txtW_DTC19.Text, 16)
            End If
            If Trim(lblWarning19ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(18) = Convert.ToByte(lblWarning19ErrorRegister.Text, 16)
            End If
        End If

        ' Warning 20 fills index 19, with the same blank handling as every other warning.
        If myParent.ConFigDevice.WarningQty > 19 Then
            myParent.ConFigDevice.WarningName(19) = txtWarning20.Text
            If Trim(txtW_DTC20.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(19) = Convert.ToUInt32(txtW_DTC20.Text, 16)
            End If
            If Trim(lblWarning20ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(19) = Convert.ToByte(lblWarning20ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 20 Then
            myParent.ConFigDevice.WarningName(20) = txtWarning21.Text
            If Trim(txtW_DTC21.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(20) = Convert.ToUInt32(txtW_DTC21.Text, 16)
            End If
            If Trim(lblWarning21ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(20) = Convert.ToByte(lblWarning21ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 21 Then
            myParent.ConFigDevice.WarningName(21) = txtWarning22.Text
            If Trim(txtW_DTC22.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(21) = Convert.ToUInt32(txtW_DTC22.Text, 16)
            End If
            If Trim(lblWarning22ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(21) = Convert.ToByte(lblWarning22ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 22 Then
            myParent.ConFigDevice.WarningName(22) = txtWarning23.Text
            If Trim(txtW_DTC23.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(22) = Convert.ToUInt32(txtW_DTC23.Text, 16)
            End If
            If Trim(lblWarning23ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(22) = Convert.ToByte(lblWarning23ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 23 Then
            myParent.ConFigDevice.WarningName(23) = txtWarning24.Text
            If Trim(txtW_DTC24.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(23) = Convert.ToUInt32(txtW_DTC24.Text, 16)
            End If
            If Trim(lblWarning24ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(23) = Convert.ToByte(lblWarning24ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 24 Then
            myParent.ConFigDevice.WarningName(24) = txtWarning25.Text
            If Trim(txtW_DTC25.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(24) = Convert.ToUInt32(txtW_DTC25.Text, 16)
            End If
            If Trim(lblWarning25ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(24) = Convert.ToByte(lblWarning25ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 25 Then
            myParent.ConFigDevice.WarningName(25) = txtWarning26.Text
            If Trim(txtW_DTC26.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(25) = Convert.ToUInt32(txtW_DTC26.Text, 16)
            End If
            If Trim(lblWarning26ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(25) = Convert.ToByte(lblWarning26ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 26 Then
            myParent.ConFigDevice.WarningName(26) = txtWarning27.Text
            If Trim(txtW_DTC27.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(26) = Convert.ToUInt32(txtW_DTC27.Text, 16)
            End If
            If Trim(lblWarning27ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(26) = Convert.ToByte(lblWarning27ErrorRegister.Text, 16)
            End If
        End If

        ' Warning 28 fills index 27 and needs a WarningQty of 28 or more.
        If myParent.ConFigDevice.WarningQty > 27 Then
            myParent.ConFigDevice.WarningName(27) = txtWarning28.Text
            If Trim(txtW_DTC28.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(27) = Convert.ToUInt32(txtW_DTC28.Text, 16)
            End If
            If Trim(lblWarning28ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(27) = Convert.ToByte(lblWarning28ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 28 Then
            myParent.ConFigDevice.WarningName(28) = txtWarning29.Text
            If Trim(txtW_DTC29.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(28) = Convert.ToUInt32(txtW_DTC29.Text, 16)
            End If
            If Trim(lblWarning29ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(28) = Convert.ToByte(lblWarning29ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 29 Then
            myParent.ConFigDevice.WarningName(29) = txtWarning30.Text
            If Trim(txtW_DTC30.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(29) = Convert.ToUInt32(txtW_DTC30.Text, 16)
            End If
            If Trim(lblWarning30ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(29) = Convert.ToByte(lblWarning30ErrorRegister.Text, 16)
            End If
        End If

        If myParent.ConFigDevice.WarningQty > 30 Then
            myParent.ConFigDevice.WarningName(30) = txtWarning31.Text
            If Trim(txtW_DTC31.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(30) = Convert.ToUInt32(txtW_DTC31.Text, 16)
            End If
            If Trim(lblWarning31ErrorRegister.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningRegister(30) = Convert.ToByte(lblWarning31ErrorRegister.Text, 16)
            End If
        End If

        ' Only a WarningQty of 32 or more reaches this last warning block, which fills index 31.
        If myParent.ConFigDevice.WarningQty > 31 Then
            myParent.ConFigDevice.WarningName(31) = txtWarning32.Text
            If Trim(txtW_DTC32.Text) = "" Then
            Else
                myParent.ConFigDevice.WarningDTC(31) = Convert.ToUInt32(txtW_DTC32.Text, 16)
            End If
            If Trim(lblWarning32ErrorRegister.Text) = "" Then
            Else
                ' Warning 32 is the last one with controls.
                myParent.ConFigDevice.WarningRegister(31) = Convert.ToByte(lblWarning32ErrorRegister.Text, 16)
            End If
        End If

        ' Must stay above the filter loop, which reads it to choose between 11 and 29 bits.
        myParent.ConFigDevice.Use11BitsCANID = rdo11BitsCANID.Checked

        ' The Rx and Tx sync choices come from radio buttons and are stored as device-wide
        ' Booleans. They are separate from the per-device AsSync check boxes read further down.
        myParent.ConFigDevice.RxWatchdogSyncEnable = rdoRxWatchdogSyncEnable.Checked
        ' Only the Checked state of the Tx radio button is stored. Any other button in its group
        ' is not read here.
        myParent.ConFigDevice.TxWatchdogSyncEnable = rdoTxWatchdogSyncEnable.Checked

        ' The count is one above the list index. The loop below runs j from 0 to the same index,
        ' so it builds exactly FilterQty filters. With nothing selected (index -1) the count is 0
        ' and no filter is built.
        myParent.ConFigDevice.FilterQty = cmbFilterQTY.SelectedIndex + 1
        ' With cmbFilterQTY at index 2, j runs 0, 1 and 2, and row j of the FilterBits grid builds
        ' Filter(j). Each bit control visited for the chosen width is read without a Nothing
        ' check, so for 29-bit IDs the grid must hold controls for bits 0 to 28 in every used row.
        For j = 0 To cmbFilterQTY.SelectedIndex
            ' Reset before the bit loop, because each step doubles the value already in Filter(j).
            ' Without the reset, the previous filter would end up in the high bits.
            myParent.ConFigDevice.Filter(j) = 0
            ' Builds the filter value most significant bit first. Each step doubles the running
            ' value and adds the next bit. It starts at bit 10 for 11-bit IDs and at bit 28 for
            ' 29-bit IDs. A bit marked x or X counts as 0 in the filter value. Example with 11
            ' bits: bit 10 = 1, bit 8 = x, bit 0 = 1 and all others 0 gives 10000000001b = &H401 =
            ' 1025.
            For k = IIf(myParent.ConFigDevice.Use11BitsCANID, 10, 28) To 0 Step -1
                ' Only the single letter x or X, after trimming, counts as a masked bit. Any other
                ' text, including a blank box, goes to CInt in the Else branch.
                If (Trim(FilterBits(j, k).Text) = "x") Or (Trim(FilterBits(j, k).Text) = "X") Then
                    ' Doubling without adding keeps the bit's place, so an x still pushes every
                    ' bit read earlier one position higher.
                    myParent.ConFigDevice.Filter(j) = (myParent.ConFigDevice.Filter(j) * 2) + 0
                Else
                    ' The box value is added whole, so each position holds a single bit only when
                    ' the box holds 0 or 1. A 2 would carry into the bit above, and blank text
                    ' throws in CInt. With 29 bits and every box set to 1, the result is
                    ' &H1FFFFFFF.
                    myParent.ConFigDevice.Filter(j) = (myParent.ConFigDevice.Filter(j) * 2) + CInt(FilterBits(j, k).Text)
                End If
            Next
        Next

        ' Runs after every filter is built, so it sees the full set. A False result only shows a
        ' message box; the method carries on and the remaining settings are still copied.
        If verifyAndFindCANMask(myParent.ConFigDevice.Mask, myParent.ConFigDevice.FilterUseMask) = False Then
            ' MsgBox is modal, so the method waits here until the operator closes the box. It then
            ' goes on to build the protocol-specific receive IDs with the same Mask and
            ' FilterUseMask.
            MsgBox("Filter/mask has problem")
        End If

        ' The plain CAN branch reads up to 30 IDs typed by the operator. The J1939 and CANopen
        ' branches build their IDs from constants plus one address or node ID per device.
        If myParent.ConFigDevice.Protocol = 0 Then
            ' Plain CAN: the first receive ID and its flag are always read. IDs 2 to 30 are read
            ' only while RxCANIDQty(0) is large enough. Entries above the count keep whatever they
            ' held before. RxCANIDQty(0) also sizes the order list and the receive buffers at the
            ' end.
            myParent.ConFigDevice.RxCANIDQty(0) = numReceivedCANID_Qty1.Value
            ' ID 1 is parsed whatever the count, so txtReceiveCANID1_1 must hold valid hex even
            ' when RxCANIDQty(0) is 0. A blank box throws here.
            myParent.ConFigDevice.RxCANID(0, 0) = Convert.ToUInt32(txtReceiveCANID1_1.Text, 16)
            ' The flag is stored at the same (device, entry) position as the ID it belongs to.
            myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 0) = chkD1ASMessageID1_1.Checked
            ' numReceivedCANID_Qty1.Value is a Decimal and is converted implicitly to the type of
            ' RxCANIDQty. A count of 3 passes this test and the next one, so entries 1 and 2 are
            ' filled after entry 0.
            If myParent.ConFigDevice.RxCANIDQty(0) > 1 Then
                myParent.ConFigDevice.RxCANID(0, 1) = Convert.ToUInt32(txtReceiveCANID2_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 1) = chkD1ASMessageID2_1.Checked
            End If
            ' Every entry test is a separate If on the same count. The ladder therefore fills
            ' entries 0 to RxCANIDQty(0) - 1 in order and stops writing at the first failed test.
            If myParent.ConFigDevice.RxCANIDQty(0) > 2 Then
                myParent.ConFigDevice.RxCANID(0, 2) = Convert.ToUInt32(txtReceiveCANID3_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 2) = chkD1ASMessageID3_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 3 Then
                myParent.ConFigDevice.RxCANID(0, 3) = Convert.ToUInt32(txtReceiveCANID4_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 3) = chkD1ASMessageID4_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 4 Then
                myParent.ConFigDevice.RxCANID(0, 4) = Convert.ToUInt32(txtReceiveCANID5_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 4) = chkD1ASMessageID5_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 5 Then
                myParent.ConFigDevice.RxCANID(0, 5) = Convert.ToUInt32(txtReceiveCANID6_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 5) = chkD1ASMessageID6_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 6 Then
                myParent.ConFigDevice.RxCANID(0, 6) = Convert.ToUInt32(txtReceiveCANID7_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 6) = chkD1ASMessageID7_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 7 Then
                myParent.ConFigDevice.RxCANID(0, 7) = Convert.ToUInt32(txtReceiveCANID8_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 7) = chkD1ASMessageID8_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 8 Then
                myParent.ConFigDevice.RxCANID(0, 8) = Convert.ToUInt32(txtReceiveCANID9_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 8) = chkD1ASMessageID9_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 9 Then
                myParent.ConFigDevice.RxCANID(0, 9) = Convert.ToUInt32(txtReceiveCANID10_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 9) = chkD1ASMessageID10_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 10 Then
                myParent.ConFigDevice.RxCANID(0, 10) = Convert.ToUInt32(txtReceiveCANID11_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 10) = chkD1ASMessageID11_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 11 Then
                myParent.ConFigDevice.RxCANID(0, 11) = Convert.ToUInt32(txtReceiveCANID12_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 11) = chkD1ASMessageID12_1.Checked
            End If
            ' Entry 13 needs a count of at least 13. If its box holds text that is not hex,
            ' entries 0 to 11 stay written and entry 12 and everything after keep their old
            ' values.
            If myParent.ConFigDevice.RxCANIDQty(0) > 12 Then
                myParent.ConFigDevice.RxCANID(0, 12) = Convert.ToUInt32(txtReceiveCANID13_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 12) = chkD1ASMessageID13_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 13 Then
                myParent.ConFigDevice.RxCANID(0, 13) = Convert.ToUInt32(txtReceiveCANID14_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 13) = chkD1ASMessageID14_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 14 Then
                myParent.ConFigDevice.RxCANID(0, 14) = Convert.ToUInt32(txtReceiveCANID15_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 14) = chkD1ASMessageID15_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 15 Then
                myParent.ConFigDevice.RxCANID(0, 15) = Convert.ToUInt32(txtReceiveCANID16_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 15) = chkD1ASMessageID16_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 16 Then
                myParent.ConFigDevice.RxCANID(0, 16) = Convert.ToUInt32(txtReceiveCANID17_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 16) = chkD1ASMessageID17_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 17 Then
                myParent.ConFigDevice.RxCANID(0, 17) = Convert.ToUInt32(txtReceiveCANID18_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 17) = chkD1ASMessageID18_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 18 Then
                myParent.ConFigDevice.RxCANID(0, 18) = Convert.ToUInt32(txtReceiveCANID19_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 18) = chkD1ASMessageID19_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 19 Then
                myParent.ConFigDevice.RxCANID(0, 19) = Convert.ToUInt32(txtReceiveCANID20_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 19) = chkD1ASMessageID20_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 20 Then
                myParent.ConFigDevice.RxCANID(0, 20) = Convert.ToUInt32(txtReceiveCANID21_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 20) = chkD1ASMessageID21_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 21 Then
                myParent.ConFigDevice.RxCANID(0, 21) = Convert.ToUInt32(txtReceiveCANID22_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 21) = chkD1ASMessageID22_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 22 Then
                myParent.ConFigDevice.RxCANID(0, 22) = Convert.ToUInt32(txtReceiveCANID23_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 22) = chkD1ASMessageID23_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 23 Then
                myParent.ConFigDevice.RxCANID(0, 23) = Convert.ToUInt32(txtReceiveCANID24_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 23) = chkD1ASMessageID24_1.Checked
            End If
            ' Entry 25 fills index 24. Like every entry, its ID is parsed as 32-bit hex and its
            ' flag comes from the matching check box.
            If myParent.ConFigDevice.RxCANIDQty(0) > 24 Then
                myParent.ConFigDevice.RxCANID(0, 24) = Convert.ToUInt32(txtReceiveCANID25_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 24) = chkD1ASMessageID25_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 25 Then
                myParent.ConFigDevice.RxCANID(0, 25) = Convert.ToUInt32(txtReceiveCANID26_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 25) = chkD1ASMessageID26_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 26 Then
                myParent.ConFigDevice.RxCANID(0, 26) = Convert.ToUInt32(txtReceiveCANID27_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 26) = chkD1ASMessageID27_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 27 Then
                myParent.ConFigDevice.RxCANID(0, 27) = Convert.ToUInt32(txtReceiveCANID28_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 27) = chkD1ASMessageID28_1.Checked
            End If
            If myParent.ConFigDevice.RxCANIDQty(0) > 28 Then
                myParent.ConFigDevice.RxCANID(0, 28) = Convert.ToUInt32(txtReceiveCANID29_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 28) = chkD1ASMessageID29_1.Checked
            End If
            ' Entry 30 is the last control pair, so a count above 30 reads nothing more. Entries
            ' past index 29 are never written by this method.
            If myParent.ConFigDevice.RxCANIDQty(0) > 29 Then
                myParent.ConFigDevice.RxCANID(0, 29) = Convert.ToUInt32(txtReceiveCANID30_1.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 29) = chkD1ASMessageID30_1.Checked
            End If

        ElseIf myParent.ConFigDevice.Protocol = 1 Then
            ' Each device gets ten fixed receive IDs in five pairs that share the top byte. For
            ' the EC, EB, EA and E8 pairs, the second entry replaces the FF in bits 8 to 15 with
            ' the device address. For the EE pair, the second entry puts the address in bits 0 to
            ' 7, where the first entry has FE. Example: address &H25 gives slot 1 = &HEEFF25 and
            ' slot 3 = &HEC2500.
            myParent.ConFigDevice.RxCANID4J1939(0, 0) = &HEEFFFE
            ' The address box is parsed as 32 bits here and ORed into the low byte that &HEEFF00
            ' leaves at zero. The one-byte limit is applied only later, when J1939Addr is parsed
            ' from the same box.
            myParent.ConFigDevice.RxCANID4J1939(0, 1) = &HEEFF00 Or Convert.ToUInt32(txtJ1939Address1.Text, 16)
            ' The first entry of each pair needs no input. Only the second entry of each pair
            ' reads the address box.
            myParent.ConFigDevice.RxCANID4J1939(0, 2) = &HECFF00
            ' << 8 moves the parsed address into bits 8 to 15, the byte that &HEC0000 leaves at
            ' zero. The same shift builds the EB, EA and E8 second entries.
            myParent.ConFigDevice.RxCANID4J1939(0, 3) = &HEC0000 Or (Convert.ToUInt32(txtJ1939Address1.Text, 16) << 8)
            myParent.ConFigDevice.RxCANID4J1939(0, 4) = &HEBFF00
            myParent.ConFigDevice.RxCANID4J1939(0, 5) = &HEB0000 Or (Convert.ToUInt32(txtJ1939Address1.Text, 16) << 8)
            myParent.ConFigDevice.RxCANID4J1939(0, 6) = &HEAFF00
            myParent.ConFigDevice.RxCANID4J1939(0, 7) = &HEA0000 Or (Convert.ToUInt32(txtJ1939Address1.Text, 16) << 8)
            myParent.ConFigDevice.RxCANID4J1939(0, 8) = &HE8FF00
            ' The address box is parsed five times for device 1, once for slot 1 and once for each
            ' shifted slot. Any one of those parses can be the first to throw.
            myParent.ConFigDevice.RxCANID4J1939(0, 9) = &HE80000 Or (Convert.ToUInt32(txtJ1939Address1.Text, 16) << 8)
        Else
            ' Slot 0 combines &H600 with the node ID in the low bits; node ID &H05 gives &H605.
            ' Slots 1 and 3 are fixed, with slot 3 holding 0. Slot 2 takes
            ' myParent.CANOpen_SyncID, so that value must be set before this method runs. RPDO IDs
            ' follow from slot 4.
            myParent.ConFigDevice.RxCANID4CANOpen(0, 0) = &H600 Or Convert.ToByte(txtNodeID1.Text, 16)
            myParent.ConFigDevice.RxCANID4CANOpen(0, 1) = &H100
            ' CANOpen_SyncID is a member of myParent, not of ConFigDevice. This method copies it
            ' into slot 2 but never sets it.
            myParent.ConFigDevice.RxCANID4CANOpen(0, 2) = myParent.CANOpen_SyncID
            ' Slot 3 is rewritten as 0 on every call, so whatever it held before is cleared.
            myParent.ConFigDevice.RxCANID4CANOpen(0, 3) = &H0
            ' i runs from 0 to the RPDO list index and fills one slot per RPDO from slot 4 onward.
            ' This matches RPDOQty = index + 1, set further down. Only passes 0 to 15 have a text
            ' box, so at most slots 4 to 19 are written. Index -1 runs no pass.
            For i = 0 To (cmbRPDO_QTY1.SelectedIndex)
                ' The chain picks the box for RPDO i + 1, so txtRPDO1_COBID1 fills slot 4 and
                ' txtRPDO16_COBID1 fills slot 19. A pass with i above 15 matches no branch and
                ' writes nothing.
                If i = 0 Then
                    ' These RPDO boxes are parsed as 32-bit hex here. Near the end of the method
                    ' the same boxes are parsed as 16-bit hex, so a value above FFFF passes here
                    ' and throws there.
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO1_COBID1.Text, 16)
                ElseIf i = 1 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO2_COBID1.Text, 16)
                ElseIf i = 2 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO3_COBID1.Text, 16)
                ElseIf i = 3 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO4_COBID1.Text, 16)
                ElseIf i = 4 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO5_COBID1.Text, 16)
                ElseIf i = 5 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO6_COBID1.Text, 16)
                ElseIf i = 6 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO7_COBID1.Text, 16)
                ElseIf i = 7 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO8_COBID1.Text, 16)
                ElseIf i = 8 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO9_COBID1.Text, 16)
                ElseIf i = 9 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO10_COBID1.Text, 16)
                ElseIf i = 10 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO11_COBID1.Text, 16)
                ElseIf i = 11 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO12_COBID1.Text, 16)
                ElseIf i = 12 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO13_COBID1.Text, 16)
                ElseIf i = 13 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO14_COBID1.Text, 16)
                ElseIf i = 14 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO15_COBID1.Text, 16)
                ElseIf i = 15 Then
                    myParent.ConFigDevice.RxCANID4CANOpen(0, (i + 4)) = Convert.ToUInt32(txtRPDO16_COBID1.Text, 16)
                End If
            Next
        End If

        ' Device 1's watchdog fields sit outside every DeviceQty test. They are copied for any
        ' device count, including 0 when no count is selected.
        myParent.ConFigDevice.RxWatchdogEnable(0) = chkRxWatchdogEnable1.Checked
        ' The AsSync flags are per device, indexed 0 to 3, unlike the device-wide sync radio
        ' buttons read earlier.
        myParent.ConFigDevice.RxWatchdogAsSync(0) = chkUseRxWatchdogAsSync1.Checked
        ' Watchdog CAN IDs are parsed as hex into 32 bits. Device 1's watchdog is read for every
        ' protocol.
        myParent.ConFigDevice.RxWatchdogCANID(0) = Convert.ToUInt32(txtRxWatchdogCANID1.Text, 16)
        ' NumericUpDown.Value is a Decimal and is converted implicitly on assignment. The
        ' control's own Minimum and Maximum bound the DLC that can arrive here.
        myParent.ConFigDevice.RxWatchdogDLC(0) = numRxWatchdogDLC1.Value
        ' The Rx mode is the raw list index, so no selection stores -1.
        myParent.ConFigDevice.RxWatchdogMode(0) = cmbRxWatchdogMode1.SelectedIndex
        ' Maps list index 0 to 3 onto a length of 1, 2, 4 or 8. Any other index, such as -1 with
        ' nothing selected, matches no line and leaves the previous length in place.
        If (cmbRxWatchdogValueLength1.SelectedIndex = 0) Then myParent.ConFigDevice.RxWatchdogValueLen(0) = 1
        ' The four Ifs are separate tests, not an ElseIf chain. They test different indices, so at
        ' most one of them matches.
        If (cmbRxWatchdogValueLength1.SelectedIndex = 1) Then myParent.ConFigDevice.RxWatchdogValueLen(0) = 2
        If (cmbRxWatchdogValueLength1.SelectedIndex = 2) Then myParent.ConFigDevice.RxWatchdogValueLen(0) = 4
        If (cmbRxWatchdogValueLength1.SelectedIndex = 3) Then myParent.ConFigDevice.RxWatchdogValueLen(0) = 8
        ' The start position is stored one-based, so index 0 gives 1.
        myParent.ConFigDevice.RxWatchdogValueStartPos(0) = cmbRxWatchdogValueStartPos1.SelectedIndex + 1
        ' CUInt throws on an empty, non-numeric or negative period.
        myParent.ConFigDevice.RxWatchdogPeriods(0) = CUInt(txtRxWatchdogPeriods1.Text)

        ' The Tx watchdog fields mirror the Rx fields above. Among the mappings, only the Tx mode
        ' differs from its Rx counterpart.
        myParent.ConFigDevice.TxWatchdogEnable(0) = chkTxWatchdogEnable1.Checked
        myParent.ConFigDevice.TxWatchdogAsSync(0) = chkUseTxWatchdogAsSync1.Checked
        ' The Tx watchdog ID is parsed as 32-bit hex, the same as the Rx ID, so "7FF" stores 2047.
        myParent.ConFigDevice.TxWatchdogCANID(0) = Convert.ToUInt32(txtTxWatchdogCANID1.Text, 16)
        myParent.ConFigDevice.TxWatchdogDLC(0) = numTxWatchdogDLC1.Value
        ' Unlike the Rx mode, which stores the list index itself, the Tx mode is stored one above
        ' its list index, so index 0 gives 1.
        myParent.ConFigDevice.TxWatchdogMode(0) = cmbTxWatchdogMode1.SelectedIndex + 1
        ' Worked mapping: list index 2 stores a length of 4 and index 3 stores 8.
        If (cmbTxWatchdogValueLength1.SelectedIndex = 0) Then myParent.ConFigDevice.TxWatchdogValueLen(0) = 1
        If (cmbTxWatchdogValueLength1.SelectedIndex = 1) Then myParent.ConFigDevice.TxWatchdogValueLen(0) = 2
        If (cmbTxWatchdogValueLength1.SelectedIndex = 2) Then myParent.ConFigDevice.TxWatchdogValueLen(0) = 4
        If (cmbTxWatchdogValueLength1.SelectedIndex = 3) Then myParent.ConFigDevice.TxWatchdogValueLen(0) = 8
        ' Start-position index 0 stores 1 and index 7 stores 8. With nothing selected the stored
        ' value is 0.
        myParent.ConFigDevice.TxWatchdogValueStartPos(0) = cmbTxWatchdogValueStartPos1.SelectedIndex + 1
        ' Same CUInt rule as the Rx period: a blank, negative or non-numeric box throws, and a
        ' fractional value is rounded half to even.
        myParent.ConFigDevice.TxWatchdogPeriods(0) = CUInt(txtTxWatchdogPeriods1.Text)

        ' Device 2 uses the same layout as device 1 and is read only when DeviceQty is above 1.
        ' Without it, device 2's earlier settings stay in place.
        If myParent.ConFigDevice.DeviceQty > 1 Then
            ' Every device branches on the one Protocol value stored at the top of this method, so
            ' all devices share the same protocol.
            If myParent.ConFigDevice.Protocol = 0 Then
                ' Device 2's count comes from its own numeric control and decides how many of its
                ' 30 ID boxes are read.
                myParent.ConFigDevice.RxCANIDQty(1) = numReceivedCANID_Qty2.Value
                ' As for device 1, entry 0 is parsed whatever the count, so device 2's first ID
                ' box must hold valid hex whenever DeviceQty is above 1.
                myParent.ConFigDevice.RxCANID(1, 0) = Convert.ToUInt32(txtReceiveCANID1_2.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 0) = chkD1ASMessageID1_2.Checked
                If myParent.ConFigDevice.RxCANIDQty(1) > 1 Then
                    myParent.ConFigDevice.RxCANID(1, 1) = Convert.ToUInt32(txtReceiveCANID2_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 1) = chkD1ASMessageID2_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 2 Then
                    myParent.ConFigDevice.RxCANID(1, 2) = Convert.ToUInt32(txtReceiveCANID3_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 2) = chkD1ASMessageID3_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 3 Then
                    myParent.ConFigDevice.RxCANID(1, 3) = Convert.ToUInt32(txtReceiveCANID4_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 3) = chkD1ASMessageID4_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 4 Then
                    myParent.ConFigDevice.RxCANID(1, 4) = Convert.ToUInt32(txtReceiveCANID5_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 4) = chkD1ASMessageID5_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 5 Then
                    myParent.ConFigDevice.RxCANID(1, 5) = Convert.ToUInt32(txtReceiveCANID6_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 5) = chkD1ASMessageID6_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 6 Then
                    myParent.ConFigDevice.RxCANID(1, 6) = Convert.ToUInt32(txtReceiveCANID7_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 6) = chkD1ASMessageID7_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 7 Then
                    myParent.ConFigDevice.RxCANID(1, 7) = Convert.ToUInt32(txtReceiveCANID8_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 7) = chkD1ASMessageID8_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 8 Then
                    myParent.ConFigDevice.RxCANID(1, 8) = Convert.ToUInt32(txtReceiveCANID9_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 8) = chkD1ASMessageID9_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 9 Then
                    myParent.ConFigDevice.RxCANID(1, 9) = Convert.ToUInt32(txtReceiveCANID10_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 9) = chkD1ASMessageID10_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 10 Then
                    myParent.ConFigDevice.RxCANID(1, 10) = Convert.ToUInt32(txtReceiveCANID11_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 10) = chkD1ASMessageID11_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 11 Then
                    myParent.ConFigDevice.RxCANID(1, 11) = Convert.ToUInt32(txtReceiveCANID12_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 11) = chkD1ASMessageID12_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 12 Then
                    myParent.ConFigDevice.RxCANID(1, 12) = Convert.ToUInt32(txtReceiveCANID13_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 12) = chkD1ASMessageID13_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 13 Then
                    myParent.ConFigDevice.RxCANID(1, 13) = Convert.ToUInt32(txtReceiveCANID14_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 13) = chkD1ASMessageID14_2.Checked
                End If
                ' Entry 15 for device 2 needs RxCANIDQty(1) of at least 15. The same ladder rule
                ' holds as for device 1.
                If myParent.ConFigDevice.RxCANIDQty(1) > 14 Then
                    myParent.ConFigDevice.RxCANID(1, 14) = Convert.ToUInt32(txtReceiveCANID15_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 14) = chkD1ASMessageID15_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 15 Then
                    myParent.ConFigDevice.RxCANID(1, 15) = Convert.ToUInt32(txtReceiveCANID16_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 15) = chkD1ASMessageID16_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 16 Then
                    myParent.ConFigDevice.RxCANID(1, 16) = Convert.ToUInt32(txtReceiveCANID17_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 16) = chkD1ASMessageID17_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 17 Then
                    myParent.ConFigDevice.RxCANID(1, 17) = Convert.ToUInt32(txtReceiveCANID18_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 17) = chkD1ASMessageID18_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 18 Then
                    myParent.ConFigDevice.RxCANID(1, 18) = Convert.ToUInt32(txtReceiveCANID19_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 18) = chkD1ASMessageID19_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 19 Then
                    myParent.ConFigDevice.RxCANID(1, 19) = Convert.ToUInt32(txtReceiveCANID20_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 19) = chkD1ASMessageID20_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 20 Then
                    myParent.ConFigDevice.RxCANID(1, 20) = Convert.ToUInt32(txtReceiveCANID21_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 20) = chkD1ASMessageID21_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 21 Then
                    myParent.ConFigDevice.RxCANID(1, 21) = Convert.ToUInt32(txtReceiveCANID22_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 21) = chkD1ASMessageID22_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 22 Then
                    myParent.ConFigDevice.RxCANID(1, 22) = Convert.ToUInt32(txtReceiveCANID23_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 22) = chkD1ASMessageID23_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 23 Then
                    myParent.ConFigDevice.RxCANID(1, 23) = Convert.ToUInt32(txtReceiveCANID24_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 23) = chkD1ASMessageID24_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 24 Then
                    myParent.ConFigDevice.RxCANID(1, 24) = Convert.ToUInt32(txtReceiveCANID25_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 24) = chkD1ASMessageID25_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 25 Then
                    myParent.ConFigDevice.RxCANID(1, 25) = Convert.ToUInt32(txtReceiveCANID26_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 25) = chkD1ASMessageID26_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 26 Then
                    myParent.ConFigDevice.RxCANID(1, 26) = Convert.ToUInt32(txtReceiveCANID27_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 26) = chkD1ASMessageID27_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 27 Then
                    myParent.ConFigDevice.RxCANID(1, 27) = Convert.ToUInt32(txtReceiveCANID28_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 27) = chkD1ASMessageID28_2.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(1) > 28 Then
                    myParent.ConFigDevice.RxCANID(1, 28) = Convert.ToUInt32(txtReceiveCANID29_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 28) = chkD1ASMessageID29_2.Checked
                End If
                ' Entry 30 is the last one device 2 has controls for. Entries beyond index 29 are
                ' not written.
                If myParent.ConFigDevice.RxCANIDQty(1) > 29 Then
                    myParent.ConFigDevice.RxCANID(1, 29) = Convert.ToUInt32(txtReceiveCANID30_2.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 29) = chkD1ASMessageID30_2.Checked
                End If

            ElseIf myParent.ConFigDevice.Protocol = 1 Then
                ' The same ten fixed IDs as device 1, built from the second address box.
                myParent.ConFigDevice.RxCANID4J1939(1, 0) = &HEEFFFE
                ' Device 2's address box is parsed as 32 bits in each of its five uses, the same
                ' as device 1's.
                myParent.ConFigDevice.RxCANID4J1939(1, 1) = &HEEFF00 Or Convert.ToUInt32(txtJ1939Address2.Text, 16)
                myParent.ConFigDevice.RxCANID4J1939(1, 2) = &HECFF00
                myParent.ConFigDevice.RxCANID4J1939(1, 3) = &HEC0000 Or (Convert.ToUInt32(txtJ1939Address2.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(1, 4) = &HEBFF00
                myParent.ConFigDevice.RxCANID4J1939(1, 5) = &HEB0000 Or (Convert.ToUInt32(txtJ1939Address2.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(1, 6) = &HEAFF00
                myParent.ConFigDevice.RxCANID4J1939(1, 7) = &HEA0000 Or (Convert.ToUInt32(txtJ1939Address2.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(1, 8) = &HE8FF00
                myParent.ConFigDevice.RxCANID4J1939(1, 9) = &HE80000 Or (Convert.ToUInt32(txtJ1939Address2.Text, 16) << 8)
            Else
                ' The same fixed CANopen slots as device 1, with slot 0 built from the second node
                ' ID.
                myParent.ConFigDevice.RxCANID4CANOpen(1, 0) = &H600 Or Convert.ToByte(txtNodeID2.Text, 16)
                myParent.ConFigDevice.RxCANID4CANOpen(1, 1) = &H100
                ' Slot 2 gets the same myParent.CANOpen_SyncID value for every device, so all
                ' devices share it.
                myParent.ConFigDevice.RxCANID4CANOpen(1, 2) = myParent.CANOpen_SyncID
                myParent.ConFigDevice.RxCANID4CANOpen(1, 3) = &H0
                ' Fills device 2's RPDO slots from 4 onward, up to its own RPDO list index.
                For i = 0 To (cmbRPDO_QTY2.SelectedIndex)
                    ' Device 2's RPDO passes are bounded by cmbRPDO_QTY2 alone, independent of
                    ' device 1's list. txtRPDO1_COBID2 fills slot 4.
                    If i = 0 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO1_COBID2.Text, 16)
                    ElseIf i = 1 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO2_COBID2.Text, 16)
                    ElseIf i = 2 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO3_COBID2.Text, 16)
                    ElseIf i = 3 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO4_COBID2.Text, 16)
                    ElseIf i = 4 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO5_COBID2.Text, 16)
                    ElseIf i = 5 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO6_COBID2.Text, 16)
                    ElseIf i = 6 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO7_COBID2.Text, 16)
                    ElseIf i = 7 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO8_COBID2.Text, 16)
                    ElseIf i = 8 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO9_COBID2.Text, 16)
                    ElseIf i = 9 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO10_COBID2.Text, 16)
                    ElseIf i = 10 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO11_COBID2.Text, 16)
                    ElseIf i = 11 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO12_COBID2.Text, 16)
                    ElseIf i = 12 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO13_COBID2.Text, 16)
                    ElseIf i = 13 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO14_COBID2.Text, 16)
                    ElseIf i = 14 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO15_COBID2.Text, 16)
                    ElseIf i = 15 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(1, (i + 4)) = Convert.ToUInt32(txtRPDO16_COBID2.Text, 16)
                    End If
                Next
            End If

            ' Device 2's watchdogs follow the device 1 rules: lengths mapped from index 0 to 3,
            ' one-based start positions and a one-based Tx mode.
            myParent.ConFigDevice.RxWatchdogEnable(1) = chkRxWatchdogEnable2.Checked
            ' Device 2's sync flag is stored at index 1 and does not affect device 1's flag.
            myParent.ConFigDevice.RxWatchdogAsSync(1) = chkUseRxWatchdogAsSync2.Checked
            myParent.ConFigDevice.RxWatchdogCANID(1) = Convert.ToUInt32(txtRxWatchdogCANID2.Text, 16)
            myParent.ConFigDevice.RxWatchdogDLC(1) = numRxWatchdogDLC2.Value
            myParent.ConFigDevice.RxWatchdogMode(1) = cmbRxWatchdogMode2.SelectedIndex
            ' Device 2's length list uses the same index-to-length mapping, 0 to 1, 1 to 2, 2 to 4
            ' and 3 to 8. No selection keeps the old length.
            If (cmbRxWatchdogValueLength2.SelectedIndex = 0) Then myParent.ConFigDevice.RxWatchdogValueLen(1) = 1
            If (cmbRxWatchdogValueLength2.SelectedIndex = 1) Then myParent.ConFigDevice.RxWatchdogValueLen(1) = 2
            If (cmbRxWatchdogValueLength2.SelectedIndex = 2) Then myParent.ConFigDevice.RxWatchdogValueLen(1) = 4
            If (cmbRxWatchdogValueLength2.SelectedIndex = 3) Then myParent.ConFigDevice.RxWatchdogValueLen(1) = 8
            myParent.ConFigDevice.RxWatchdogValueStartPos(1) = cmbRxWatchdogValueStartPos2.SelectedIndex + 1
            ' A blank period box for device 2 throws here, after every device 2 receive ID has
            ' already been written.
            myParent.ConFigDevice.RxWatchdogPeriods(1) = CUInt(txtRxWatchdogPeriods2.Text)

            myParent.ConFigDevice.TxWatchdogEnable(1) = chkTxWatchdogEnable2.Checked
            myParent.ConFigDevice.TxWatchdogAsSync(1) = chkUseTxWatchdogAsSync2.Checked
            myParent.ConFigDevice.TxWatchdogCANID(1) = Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16)
            myParent.ConFigDevice.TxWatchdogDLC(1) = numTxWatchdogDLC2.Value
            ' As for device 1, Tx mode index 0 stores 1. With no selection the stored mode is 0.
            myParent.ConFigDevice.TxWatchdogMode(1) = cmbTxWatchdogMode2.SelectedIndex + 1
            If (cmbTxWatchdogValueLength2.SelectedIndex = 0) Then myParent.ConFigDevice.TxWatchdogValueLen(1) = 1
            If (cmbTxWatchdogValueLength2.SelectedIndex = 1) Then myParent.ConFigDevice.TxWatchdogValueLen(1) = 2
            If (cmbTxWatchdogValueLength2.SelectedIndex = 2) Then myParent.ConFigDevice.TxWatchdogValueLen(1) = 4
            If (cmbTxWatchdogValueLength2.SelectedIndex = 3) Then myParent.ConFigDevice.TxWatchdogValueLen(1) = 8
            myParent.ConFigDevice.TxWatchdogValueStartPos(1) = cmbTxWatchdogValueStartPos2.SelectedIndex + 1
            myParent.ConFigDevice.TxWatchdogPeriods(1) = CUInt(txtTxWatchdogPeriods2.Text)
        End If

        ' Device 3 is read only when DeviceQty is above 2.
        If myParent.ConFigDevice.DeviceQty > 2 Then
            ' Device 3 reads its own protocol-specific controls with the suffix 3, following the
            ' device 1 layout.
            If myParent.ConFigDevice.Protocol = 0 Then
                ' Device 3's count is read only when DeviceQty is above 2. Otherwise RxCANIDQty(2)
                ' keeps its old value and the order rebuild below does not visit device 3.
                myParent.ConFigDevice.RxCANIDQty(2) = numReceivedCANID_Qty3.Value
                ' Entry 0 for device 3 is parsed whatever its count, so that box must hold valid
                ' hex.
                myParent.ConFigDevice.RxCANID(2, 0) = Convert.ToUInt32(txtReceiveCANID1_3.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 0) = chkD1ASMessageID1_3.Checked
                If myParent.ConFigDevice.RxCANIDQty(2) > 1 Then
                    myParent.ConFigDevice.RxCANID(2, 1) = Convert.ToUInt32(txtReceiveCANID2_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 1) = chkD1ASMessageID2_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 2 Then
                    myParent.ConFigDevice.RxCANID(2, 2) = Convert.ToUInt32(txtReceiveCANID3_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 2) = chkD1ASMessageID3_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 3 Then
                    myParent.ConFigDevice.RxCANID(2, 3) = Convert.ToUInt32(txtReceiveCANID4_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 3) = chkD1ASMessageID4_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 4 Then
                    myParent.ConFigDevice.RxCANID(2, 4) = Convert.ToUInt32(txtReceiveCANID5_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 4) = chkD1ASMessageID5_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 5 Then
                    myParent.ConFigDevice.RxCANID(2, 5) = Convert.ToUInt32(txtReceiveCANID6_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 5) = chkD1ASMessageID6_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 6 Then
                    myParent.ConFigDevice.RxCANID(2, 6) = Convert.ToUInt32(txtReceiveCANID7_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 6) = chkD1ASMessageID7_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 7 Then
                    myParent.ConFigDevice.RxCANID(2, 7) = Convert.ToUInt32(txtReceiveCANID8_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 7) = chkD1ASMessageID8_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 8 Then
                    myParent.ConFigDevice.RxCANID(2, 8) = Convert.ToUInt32(txtReceiveCANID9_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 8) = chkD1ASMessageID9_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 9 Then
                    myParent.ConFigDevice.RxCANID(2, 9) = Convert.ToUInt32(txtReceiveCANID10_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 9) = chkD1ASMessageID10_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 10 Then
                    myParent.ConFigDevice.RxCANID(2, 10) = Convert.ToUInt32(txtReceiveCANID11_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 10) = chkD1ASMessageID11_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 11 Then
                    myParent.ConFigDevice.RxCANID(2, 11) = Convert.ToUInt32(txtReceiveCANID12_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 11) = chkD1ASMessageID12_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 12 Then
                    myParent.ConFigDevice.RxCANID(2, 12) = Convert.ToUInt32(txtReceiveCANID13_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 12) = chkD1ASMessageID13_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 13 Then
                    myParent.ConFigDevice.RxCANID(2, 13) = Convert.ToUInt32(txtReceiveCANID14_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 13) = chkD1ASMessageID14_3.Checked
                End If
                ' Entry 15 for device 3 fills index 14 when RxCANIDQty(2) is at least 15.
                If myParent.ConFigDevice.RxCANIDQty(2) > 14 Then
                    myParent.ConFigDevice.RxCANID(2, 14) = Convert.ToUInt32(txtReceiveCANID15_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 14) = chkD1ASMessageID15_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 15 Then
                    myParent.ConFigDevice.RxCANID(2, 15) = Convert.ToUInt32(txtReceiveCANID16_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 15) = chkD1ASMessageID16_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 16 Then
                    myParent.ConFigDevice.RxCANID(2, 16) = Convert.ToUInt32(txtReceiveCANID17_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 16) = chkD1ASMessageID17_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 17 Then
                    myParent.ConFigDevice.RxCANID(2, 17) = Convert.ToUInt32(txtReceiveCANID18_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 17) = chkD1ASMessageID18_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 18 Then
                    myParent.ConFigDevice.RxCANID(2, 18) = Convert.ToUInt32(txtReceiveCANID19_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 18) = chkD1ASMessageID19_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 19 Then
                    myParent.ConFigDevice.RxCANID(2, 19) = Convert.ToUInt32(txtReceiveCANID20_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 19) = chkD1ASMessageID20_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 20 Then
                    myParent.ConFigDevice.RxCANID(2, 20) = Convert.ToUInt32(txtReceiveCANID21_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 20) = chkD1ASMessageID21_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 21 Then
                    myParent.ConFigDevice.RxCANID(2, 21) = Convert.ToUInt32(txtReceiveCANID22_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 21) = chkD1ASMessageID22_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 22 Then
                    myParent.ConFigDevice.RxCANID(2, 22) = Convert.ToUInt32(txtReceiveCANID23_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 22) = chkD1ASMessageID23_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 23 Then
                    myParent.ConFigDevice.RxCANID(2, 23) = Convert.ToUInt32(txtReceiveCANID24_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 23) = chkD1ASMessageID24_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 24 Then
                    myParent.ConFigDevice.RxCANID(2, 24) = Convert.ToUInt32(txtReceiveCANID25_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 24) = chkD1ASMessageID25_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 25 Then
                    myParent.ConFigDevice.RxCANID(2, 25) = Convert.ToUInt32(txtReceiveCANID26_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 25) = chkD1ASMessageID26_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 26 Then
                    myParent.ConFigDevice.RxCANID(2, 26) = Convert.ToUInt32(txtReceiveCANID27_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 26) = chkD1ASMessageID27_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 27 Then
                    myParent.ConFigDevice.RxCANID(2, 27) = Convert.ToUInt32(txtReceiveCANID28_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 27) = chkD1ASMessageID28_3.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(2) > 28 Then
                    myParent.ConFigDevice.RxCANID(2, 28) = Convert.ToUInt32(txtReceiveCANID29_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 28) = chkD1ASMessageID29_3.Checked
                End If
                ' Entry 30 is device 3's last ID control.
                If myParent.ConFigDevice.RxCANIDQty(2) > 29 Then
                    myParent.ConFigDevice.RxCANID(2, 29) = Convert.ToUInt32(txtReceiveCANID30_3.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 29) = chkD1ASMessageID30_3.Checked
                End If

            ElseIf myParent.ConFigDevice.Protocol = 1 Then
                ' Ten fixed IDs for device 3, from the third address box.
                myParent.ConFigDevice.RxCANID4J1939(2, 0) = &HEEFFFE
                ' Device 3's slot 1 takes the address from the third box in its low byte, the same
                ' as device 1's.
                myParent.ConFigDevice.RxCANID4J1939(2, 1) = &HEEFF00 Or Convert.ToUInt32(txtJ1939Address3.Text, 16)
                myParent.ConFigDevice.RxCANID4J1939(2, 2) = &HECFF00
                myParent.ConFigDevice.RxCANID4J1939(2, 3) = &HEC0000 Or (Convert.ToUInt32(txtJ1939Address3.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(2, 4) = &HEBFF00
                myParent.ConFigDevice.RxCANID4J1939(2, 5) = &HEB0000 Or (Convert.ToUInt32(txtJ1939Address3.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(2, 6) = &HEAFF00
                myParent.ConFigDevice.RxCANID4J1939(2, 7) = &HEA0000 Or (Convert.ToUInt32(txtJ1939Address3.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(2, 8) = &HE8FF00
                myParent.ConFigDevice.RxCANID4J1939(2, 9) = &HE80000 Or (Convert.ToUInt32(txtJ1939Address3.Text, 16) << 8)

            Else
                ' Fixed CANopen slots for device 3, with slot 0 built from the third node ID.
                myParent.ConFigDevice.RxCANID4CANOpen(2, 0) = &H600 Or Convert.ToByte(txtNodeID3.Text, 16)
                myParent.ConFigDevice.RxCANID4CANOpen(2, 1) = &H100
                ' Device 3 reads the same shared CANOpen_SyncID value.
                myParent.ConFigDevice.RxCANID4CANOpen(2, 2) = myParent.CANOpen_SyncID
                myParent.ConFigDevice.RxCANID4CANOpen(2, 3) = &H0
                ' The RPDO passes for device 3 are bounded by cmbRPDO_QTY3, and pass i fills slot
                ' i + 4.
                For i = 0 To (cmbRPDO_QTY3.SelectedIndex)
                    If i = 0 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO1_COBID3.Text, 16)
                    ElseIf i = 1 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO2_COBID3.Text, 16)
                    ElseIf i = 2 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO3_COBID3.Text, 16)
                    ElseIf i = 3 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO4_COBID3.Text, 16)
                    ElseIf i = 4 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO5_COBID3.Text, 16)
                    ElseIf i = 5 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO6_COBID3.Text, 16)
                    ElseIf i = 6 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO7_COBID3.Text, 16)
                    ElseIf i = 7 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO8_COBID3.Text, 16)
                    ElseIf i = 8 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO9_COBID3.Text, 16)
                    ElseIf i = 9 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO10_COBID3.Text, 16)
                    ElseIf i = 10 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO11_COBID3.Text, 16)
                    ElseIf i = 11 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO12_COBID3.Text, 16)
                    ElseIf i = 12 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO13_COBID3.Text, 16)
                    ElseIf i = 13 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO14_COBID3.Text, 16)
                    ElseIf i = 14 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO15_COBID3.Text, 16)
                    ElseIf i = 15 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(2, (i + 4)) = Convert.ToUInt32(txtRPDO16_COBID3.Text, 16)
                    End If
                Next
            End If

            ' Device 3's watchdogs, mapped the same way as device 1's.
            myParent.ConFigDevice.RxWatchdogEnable(2) = chkRxWatchdogEnable3.Checked
            ' Device 3's watchdog fields are written only when DeviceQty is above 2, the same as
            ' its receive IDs.
            myParent.ConFigDevice.RxWatchdogAsSync(2) = chkUseRxWatchdogAsSync3.Checked
            myParent.ConFigDevice.RxWatchdogCANID(2) = Convert.ToUInt32(txtRxWatchdogCANID3.Text, 16)
            myParent.ConFigDevice.RxWatchdogDLC(2) = numRxWatchdogDLC3.Value
            myParent.ConFigDevice.RxWatchdogMode(2) = cmbRxWatchdogMode3.SelectedIndex
            If (cmbRxWatchdogValueLength3.SelectedIndex = 0) Then myParent.ConFigDevice.RxWatchdogValueLen(2) = 1
            If (cmbRxWatchdogValueLength3.SelectedIndex = 1) Then myParent.ConFigDevice.RxWatchdogValueLen(2) = 2
            If (cmbRxWatchdogValueLength3.SelectedIndex = 2) Then myParent.ConFigDevice.RxWatchdogValueLen(2) = 4
            If (cmbRxWatchdogValueLength3.SelectedIndex = 3) Then myParent.ConFigDevice.RxWatchdogValueLen(2) = 8
            myParent.ConFigDevice.RxWatchdogValueStartPos(2) = cmbRxWatchdogValueStartPos3.SelectedIndex + 1
            ' The period uses CUInt, so "100" stores 100 and "-1" throws.
            myParent.ConFigDevice.RxWatchdogPeriods(2) = CUInt(txtRxWatchdogPeriods3.Text)

            myParent.ConFigDevice.TxWatchdogEnable(2) = chkTxWatchdogEnable3.Checked
            myParent.ConFigDevice.TxWatchdogAsSync(2) = chkUseTxWatchdogAsSync3.Checked
            myParent.ConFigDevice.TxWatchdogCANID(2) = Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16)
            myParent.ConFigDevice.TxWatchdogDLC(2) = numTxWatchdogDLC3.Value
            ' Tx mode for device 3 is one above its list index.
            myParent.ConFigDevice.TxWatchdogMode(2) = cmbTxWatchdogMode3.SelectedIndex + 1
            If (cmbTxWatchdogValueLength3.SelectedIndex = 0) Then myParent.ConFigDevice.TxWatchdogValueLen(2) = 1
            If (cmbTxWatchdogValueLength3.SelectedIndex = 1) Then myParent.ConFigDevice.TxWatchdogValueLen(2) = 2
            If (cmbTxWatchdogValueLength3.SelectedIndex = 2) Then myParent.ConFigDevice.TxWatchdogValueLen(2) = 4
            If (cmbTxWatchdogValueLength3.SelectedIndex = 3) Then myParent.ConFigDevice.TxWatchdogValueLen(2) = 8
            myParent.ConFigDevice.TxWatchdogValueStartPos(2) = cmbTxWatchdogValueStartPos3.SelectedIndex + 1
            myParent.ConFigDevice.TxWatchdogPeriods(2) = CUInt(txtTxWatchdogPeriods3.Text)
        End If

        ' Device 4 is read only when DeviceQty is above 3. It is the last device with controls.
        If myParent.ConFigDevice.DeviceQty > 3 Then
            ' Device 4 is the last device with its own controls, using the suffix 4.
            If myParent.ConFigDevice.Protocol = 0 Then
                ' Device 4's count is read only when DeviceQty is above 3.
                myParent.ConFigDevice.RxCANIDQty(3) = numReceivedCANID_Qty4.Value
                ' Entry 0 for device 4 is parsed whatever its count.
                myParent.ConFigDevice.RxCANID(3, 0) = Convert.ToUInt32(txtReceiveCANID1_4.Text, 16)
                myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 0) = chkD1ASMessageID1_4.Checked
                If myParent.ConFigDevice.RxCANIDQty(3) > 1 Then
                    myParent.ConFigDevice.RxCANID(3, 1) = Convert.ToUInt32(txtReceiveCANID2_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 1) = chkD1ASMessageID2_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 2 Then
                    myParent.ConFigDevice.RxCANID(3, 2) = Convert.ToUInt32(txtReceiveCANID3_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 2) = chkD1ASMessageID3_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 3 Then
                    myParent.ConFigDevice.RxCANID(3, 3) = Convert.ToUInt32(txtReceiveCANID4_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 3) = chkD1ASMessageID4_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 4 Then
                    myParent.ConFigDevice.RxCANID(3, 4) = Convert.ToUInt32(txtReceiveCANID5_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 4) = chkD1ASMessageID5_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 5 Then
                    myParent.ConFigDevice.RxCANID(3, 5) = Convert.ToUInt32(txtReceiveCANID6_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 5) = chkD1ASMessageID6_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 6 Then
                    myParent.ConFigDevice.RxCANID(3, 6) = Convert.ToUInt32(txtReceiveCANID7_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 6) = chkD1ASMessageID7_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 7 Then
                    myParent.ConFigDevice.RxCANID(3, 7) = Convert.ToUInt32(txtReceiveCANID8_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 7) = chkD1ASMessageID8_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 8 Then
                    myParent.ConFigDevice.RxCANID(3, 8) = Convert.ToUInt32(txtReceiveCANID9_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 8) = chkD1ASMessageID9_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 9 Then
                    myParent.ConFigDevice.RxCANID(3, 9) = Convert.ToUInt32(txtReceiveCANID10_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 9) = chkD1ASMessageID10_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 10 Then
                    myParent.ConFigDevice.RxCANID(3, 10) = Convert.ToUInt32(txtReceiveCANID11_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 10) = chkD1ASMessageID11_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 11 Then
                    myParent.ConFigDevice.RxCANID(3, 11) = Convert.ToUInt32(txtReceiveCANID12_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 11) = chkD1ASMessageID12_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 12 Then
                    myParent.ConFigDevice.RxCANID(3, 12) = Convert.ToUInt32(txtReceiveCANID13_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 12) = chkD1ASMessageID13_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 13 Then
                    myParent.ConFigDevice.RxCANID(3, 13) = Convert.ToUInt32(txtReceiveCANID14_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 13) = chkD1ASMessageID14_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 14 Then
                    myParent.ConFigDevice.RxCANID(3, 14) = Convert.ToUInt32(txtReceiveCANID15_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 14) = chkD1ASMessageID15_4.Checked
                End If
                ' Entry 16 for device 4 fills index 15 when RxCANIDQty(3) is at least 16.
                If myParent.ConFigDevice.RxCANIDQty(3) > 15 Then
                    myParent.ConFigDevice.RxCANID(3, 15) = Convert.ToUInt32(txtReceiveCANID16_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 15) = chkD1ASMessageID16_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 16 Then
                    myParent.ConFigDevice.RxCANID(3, 16) = Convert.ToUInt32(txtReceiveCANID17_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 16) = chkD1ASMessageID17_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 17 Then
                    myParent.ConFigDevice.RxCANID(3, 17) = Convert.ToUInt32(txtReceiveCANID18_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 17) = chkD1ASMessageID18_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 18 Then
                    myParent.ConFigDevice.RxCANID(3, 18) = Convert.ToUInt32(txtReceiveCANID19_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 18) = chkD1ASMessageID19_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 19 Then
                    myParent.ConFigDevice.RxCANID(3, 19) = Convert.ToUInt32(txtReceiveCANID20_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 19) = chkD1ASMessageID20_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 20 Then
                    myParent.ConFigDevice.RxCANID(3, 20) = Convert.ToUInt32(txtReceiveCANID21_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 20) = chkD1ASMessageID21_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 21 Then
                    myParent.ConFigDevice.RxCANID(3, 21) = Convert.ToUInt32(txtReceiveCANID22_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 21) = chkD1ASMessageID22_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 22 Then
                    myParent.ConFigDevice.RxCANID(3, 22) = Convert.ToUInt32(txtReceiveCANID23_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 22) = chkD1ASMessageID23_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 23 Then
                    myParent.ConFigDevice.RxCANID(3, 23) = Convert.ToUInt32(txtReceiveCANID24_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 23) = chkD1ASMessageID24_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 24 Then
                    myParent.ConFigDevice.RxCANID(3, 24) = Convert.ToUInt32(txtReceiveCANID25_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 24) = chkD1ASMessageID25_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 25 Then
                    myParent.ConFigDevice.RxCANID(3, 25) = Convert.ToUInt32(txtReceiveCANID26_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 25) = chkD1ASMessageID26_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 26 Then
                    myParent.ConFigDevice.RxCANID(3, 26) = Convert.ToUInt32(txtReceiveCANID27_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 26) = chkD1ASMessageID27_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 27 Then
                    myParent.ConFigDevice.RxCANID(3, 27) = Convert.ToUInt32(txtReceiveCANID28_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 27) = chkD1ASMessageID28_4.Checked
                End If
                If myParent.ConFigDevice.RxCANIDQty(3) > 28 Then
                    myParent.ConFigDevice.RxCANID(3, 28) = Convert.ToUInt32(txtReceiveCANID29_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 28) = chkD1ASMessageID29_4.Checked
                End If
                ' Entry 30 is the last ID control for device 4.
                If myParent.ConFigDevice.RxCANIDQty(3) > 29 Then
                    myParent.ConFigDevice.RxCANID(3, 29) = Convert.ToUInt32(txtReceiveCANID30_4.Text, 16)
                    myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 29) = chkD1ASMessageID30_4.Checked
                End If

            ElseIf myParent.ConFigDevice.Protocol = 1 Then
                ' Ten fixed IDs for device 4, from the fourth address box.
                myParent.ConFigDevice.RxCANID4J1939(3, 0) = &HEEFFFE
                ' The fourth address box supplies device 4's low byte in slot 1.
                myParent.ConFigDevice.RxCANID4J1939(3, 1) = &HEEFF00 Or Convert.ToUInt32(txtJ1939Address4.Text, 16)
                myParent.ConFigDevice.RxCANID4J1939(3, 2) = &HECFF00
                myParent.ConFigDevice.RxCANID4J1939(3, 3) = &HEC0000 Or (Convert.ToUInt32(txtJ1939Address4.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(3, 4) = &HEBFF00
                myParent.ConFigDevice.RxCANID4J1939(3, 5) = &HEB0000 Or (Convert.ToUInt32(txtJ1939Address4.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(3, 6) = &HEAFF00
                myParent.ConFigDevice.RxCANID4J1939(3, 7) = &HEA0000 Or (Convert.ToUInt32(txtJ1939Address4.Text, 16) << 8)
                myParent.ConFigDevice.RxCANID4J1939(3, 8) = &HE8FF00
                myParent.ConFigDevice.RxCANID4J1939(3, 9) = &HE80000 Or (Convert.ToUInt32(txtJ1939Address4.Text, 16) << 8)
            Else
                ' Fixed CANopen slots for device 4, with slot 0 built from the fourth node ID.
                myParent.ConFigDevice.RxCANID4CANOpen(3, 0) = &H600 Or Convert.ToByte(txtNodeID4.Text, 16)
                myParent.ConFigDevice.RxCANID4CANOpen(3, 1) = &H100
                ' Device 4 shares the same CANOpen_SyncID value as the other three.
                myParent.ConFigDevice.RxCANID4CANOpen(3, 2) = myParent.CANOpen_SyncID
                myParent.ConFigDevice.RxCANID4CANOpen(3, 3) = &H0
                ' The passes for device 4 are bounded by cmbRPDO_QTY4, and the chain below reads
                ' the boxes with the suffix 4.
                For i = 0 To (cmbRPDO_QTY4.SelectedIndex)
                    If i = 0 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO1_COBID4.Text, 16)
                    ElseIf i = 1 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO2_COBID4.Text, 16)
                    ElseIf i = 2 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO3_COBID4.Text, 16)
                    ElseIf i = 3 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO4_COBID4.Text, 16)
                    ElseIf i = 4 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO5_COBID4.Text, 16)
                    ElseIf i = 5 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO6_COBID4.Text, 16)
                    ElseIf i = 6 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO7_COBID4.Text, 16)
                    ElseIf i = 7 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO8_COBID4.Text, 16)
                    ElseIf i = 8 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO9_COBID4.Text, 16)
                    ElseIf i = 9 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO10_COBID4.Text, 16)
                    ElseIf i = 10 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO11_COBID4.Text, 16)
                    ElseIf i = 11 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO12_COBID4.Text, 16)
                    ElseIf i = 12 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO13_COBID4.Text, 16)
                    ElseIf i = 13 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO14_COBID4.Text, 16)
                    ElseIf i = 14 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO15_COBID4.Text, 16)
                    ElseIf i = 15 Then
                        myParent.ConFigDevice.RxCANID4CANOpen(3, (i + 4)) = Convert.ToUInt32(txtRPDO16_COBID4.Text, 16)
                    End If
                Next
            End If

            ' Device 4's watchdogs, mapped the same way as device 1's.
            myParent.ConFigDevice.RxWatchdogEnable(3) = chkRxWatchdogEnable4.Checked
            ' Device 4's watchdog fields are copied only when DeviceQty is 4 or more.
            myParent.ConFigDevice.RxWatchdogAsSync(3) = chkUseRxWatchdogAsSync4.Checked
            myParent.ConFigDevice.RxWatchdogCANID(3) = Convert.ToUInt32(txtRxWatchdogCANID4.Text, 16)
            myParent.ConFigDevice.RxWatchdogDLC(3) = numRxWatchdogDLC4.Value
            myParent.ConFigDevice.RxWatchdogMode(3) = cmbRxWatchdogMode4.SelectedIndex
            If (cmbRxWatchdogValueLength4.SelectedIndex = 0) Then myParent.ConFigDevice.RxWatchdogValueLen(3) = 1
            If (cmbRxWatchdogValueLength4.SelectedIndex = 1) Then myParent.ConFigDevice.RxWatchdogValueLen(3) = 2
            If (cmbRxWatchdogValueLength4.SelectedIndex = 2) Then myParent.ConFigDevice.RxWatchdogValueLen(3) = 4
            If (cmbRxWatchdogValueLength4.SelectedIndex = 3) Then myParent.ConFigDevice.RxWatchdogValueLen(3) = 8
            myParent.ConFigDevice.RxWatchdogValueStartPos(3) = cmbRxWatchdogValueStartPos4.SelectedIndex + 1
            ' A blank device 4 Rx period throws here, after every device 4 receive ID is already
            ' stored.
            myParent.ConFigDevice.RxWatchdogPeriods(3) = CUInt(txtRxWatchdogPeriods4.Text)

            myParent.ConFigDevice.TxWatchdogEnable(3) = chkTxWatchdogEnable4.Checked
            myParent.ConFigDevice.TxWatchdogAsSync(3) = chkUseTxWatchdogAsSync4.Checked
            myParent.ConFigDevice.TxWatchdogCANID(3) = Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16)
            myParent.ConFigDevice.TxWatchdogDLC(3) = numTxWatchdogDLC4.Value
            myParent.ConFigDevice.TxWatchdogMode(3) = cmbTxWatchdogMode4.SelectedIndex + 1
            If (cmbTxWatchdogValueLength4.SelectedIndex = 0) Then myParent.ConFigDevice.TxWatchdogValueLen(3) = 1
            If (cmbTxWatchdogValueLength4.SelectedIndex = 1) Then myParent.ConFigDevice.TxWatchdogValueLen(3) = 2
            If (cmbTxWatchdogValueLength4.SelectedIndex = 2) Then myParent.ConFigDevice.TxWatchdogValueLen(3) = 4
            If (cmbTxWatchdogValueLength4.SelectedIndex = 3) Then myParent.ConFigDevice.TxWatchdogValueLen(3) = 8
            myParent.ConFigDevice.TxWatchdogValueStartPos(3) = cmbTxWatchdogValueStartPos4.SelectedIndex + 1
            ' This is the last per-device watchdog field. Everything after it is read for all four
            ' devices whatever DeviceQty is.
            myParent.ConFigDevice.TxWatchdogPeriods(3) = CUInt(txtTxWatchdogPeriods4.Text)
        End If

        ' All four J1939 addresses are parsed as hex bytes, whatever DeviceQty and the protocol
        ' are. Each box must hold a value from 0 to FF; an empty, non-hex or wider entry throws
        ' here.
        myParent.ConFigDevice.J1939Addr(0) = Convert.ToByte(txtJ1939Address1.Text, 16)
        ' After a J1939 branch has used the address boxes as 32-bit values, this parse adds the
        ' one-byte limit. An address of "100" therefore passes the branch above and throws here.
        myParent.ConFigDevice.J1939Addr(1) = Convert.ToByte(txtJ1939Address2.Text, 16)
        myParent.ConFigDevice.J1939Addr(2) = Convert.ToByte(txtJ1939Address3.Text, 16)
        myParent.ConFigDevice.J1939Addr(3) = Convert.ToByte(txtJ1939Address4.Text, 16)

        ' The strings are copied as typed for all four devices, whatever DeviceQty is. An empty
        ' box stores an empty string.
        myParent.ConFigDevice.VINStr(0) = txtVIN1.Text
        myParent.ConFigDevice.VINStr(1) = txtVIN2.Text
        myParent.ConFigDevice.VINStr(2) = txtVIN3.Text
        myParent.ConFigDevice.VINStr(3) = txtVIN4.Text

        ' Each device name is eight bytes from eight hex boxes, and all four devices are read
        ' every time. The same one-byte rule applies to every box.
        myParent.ConFigDevice.DeviceName(0, 0) = Convert.ToByte(txtDeviceName1_1.Text, 16)
        ' In each box name, the first digit is the byte position plus one and the second digit is
        ' the device number. txtDeviceName2_1 is therefore byte 1 of device 1.
        myParent.ConFigDevice.DeviceName(0, 1) = Convert.ToByte(txtDeviceName2_1.Text, 16)
        myParent.ConFigDevice.DeviceName(0, 2) = Convert.ToByte(txtDeviceName3_1.Text, 16)
        myParent.ConFigDevice.DeviceName(0, 3) = Convert.ToByte(txtDeviceName4_1.Text, 16)
        myParent.ConFigDevice.DeviceName(0, 4) = Convert.ToByte(txtDeviceName5_1.Text, 16)
        myParent.ConFigDevice.DeviceName(0, 5) = Convert.ToByte(txtDeviceName6_1.Text, 16)
        myParent.ConFigDevice.DeviceName(0, 6) = Convert.ToByte(txtDeviceName7_1.Text, 16)
        myParent.ConFigDevice.DeviceName(0, 7) = Convert.ToByte(txtDeviceName8_1.Text, 16)

        ' Device 2's eight bytes are read even when DeviceQty is 1, so every device 2 box must
        ' hold a one-byte hex value.
        myParent.ConFigDevice.DeviceName(1, 0) = Convert.ToByte(txtDeviceName1_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 1) = Convert.ToByte(txtDeviceName2_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 2) = Convert.ToByte(txtDeviceName3_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 3) = Convert.ToByte(txtDeviceName4_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 4) = Convert.ToByte(txtDeviceName5_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 5) = Convert.ToByte(txtDeviceName6_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 6) = Convert.ToByte(txtDeviceName7_2.Text, 16)
        myParent.ConFigDevice.DeviceName(1, 7) = Convert.ToByte(txtDeviceName8_2.Text, 16)

        ' Device 3's name bytes follow the same one-byte hex rule. A blank box throws.
        myParent.ConFigDevice.DeviceName(2, 0) = Convert.ToByte(txtDeviceName1_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 1) = Convert.ToByte(txtDeviceName2_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 2) = Convert.ToByte(txtDeviceName3_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 3) = Convert.ToByte(txtDeviceName4_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 4) = Convert.ToByte(txtDeviceName5_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 5) = Convert.ToByte(txtDeviceName6_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 6) = Convert.ToByte(txtDeviceName7_3.Text, 16)
        myParent.ConFigDevice.DeviceName(2, 7) = Convert.ToByte(txtDeviceName8_3.Text, 16)

        ' Device 4's eight bytes end the name section. A failure in any of the 32 boxes stops the
        ' method before the DIN values are packed.
        myParent.ConFigDevice.DeviceName(3, 0) = Convert.ToByte(txtDeviceName1_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 1) = Convert.ToByte(txtDeviceName2_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 2) = Convert.ToByte(txtDeviceName3_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 3) = Convert.ToByte(txtDeviceName4_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 4) = Convert.ToByte(txtDeviceName5_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 5) = Convert.ToByte(txtDeviceName6_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 6) = Convert.ToByte(txtDeviceName7_4.Text, 16)
        myParent.ConFigDevice.DeviceName(3, 7) = Convert.ToByte(txtDeviceName8_4.Text, 16)

        ' Fixed bounds: 10 values for each of four devices, read whatever DeviceQty is.
        For i = 0 To 9 Step 1
            ' j walks the four devices inside the value loop, so the values are filled across
            ' devices for value 0, then for value 1, and so on up to value 9.
            For j = 0 To 3 Step 1
                ' Reset before packing, because each step shifts the value already there.
                myParent.ConFigDevice.CombinedDIN2Byte(j, i) = 0
                ' The value is rebuilt from scratch each time, so the four controls fully decide
                ' CombinedDIN2Byte(j, i) and no earlier value survives.
                For k = 3 To 0 Step -1
                    ' Packs four list indices into one value, four bits each. k runs from 3 down
                    ' to 0 and each step shifts left by 4. So control k = 3 lands in bits 12 to 15
                    ' and control k = 0 in bits 0 to 3. Example: indices 1, 0, 5, 3 for k = 3, 2,
                    ' 1, 0 give &H1053 = 4179. Only indices 0 to 15 fit in their four bits. The
                    ' control array is indexed (k, i, j), while the result is stored at (j, i).
                    myParent.ConFigDevice.CombinedDIN2Byte(j, i) = (myParent.ConFigDevice.CombinedDIN2Byte(j, i) << 4) + CombinedDiecreteInput_Byte(k, i, j).SelectedIndex
                Next
            Next
        Next

        ' The four PGN counts come from numeric controls and are stored for all devices, even
        ' those at or above DeviceQty. Each count then bounds that device's row loop below.
        myParent.ConFigDevice.PGNQty(0) = numSupportPGNQty1.Value
        myParent.ConFigDevice.PGNQty(1) = numSupportPGNQty2.Value
        myParent.ConFigDevice.PGNQty(2) = numSupportPGNQty3.Value
        myParent.ConFigDevice.PGNQty(3) = numSupportPGNQty4.Value

        ' i walks devices 0 to 3 and the inner loop walks that device's PGN rows. A device with a
        ' count of 0 copies nothing.
        For i = 0 To 3 Step 1
            ' Runs PGNQty(i) rows for all four devices, whatever DeviceQty is. A quantity of 0
            ' skips that device.
            For j = 0 To (myParent.ConFigDevice.PGNQty(i) - 1) Step 1
                ' PGN text is parsed as decimal with CUInt, unlike the hex IDs elsewhere in this
                ' method. Each IsNot Nothing check skips a control that is Nothing and leaves that
                ' config entry as it was. Controls are indexed (row, device) and the config arrays
                ' are indexed (device, row).
                If SupportedPGN(j, i) IsNot Nothing Then myParent.ConFigDevice.PGN(i, j) = CUInt(SupportedPGN(j, i).Text)
                ' The priority is the raw list index, so no selection stores -1.
                If PGNPriority(j, i) IsNot Nothing Then myParent.ConFigDevice.PGNPrio(i, j) = PGNPriority(j, i).SelectedIndex
                ' DLC is stored one above the list index, so index 0 gives 1.
                If PGNDLC(j, i) IsNot Nothing Then myParent.ConFigDevice.PGNDLC(i, j) = PGNDLC(j, i).SelectedIndex + 1
                ' Each of the eight data bytes comes from its own list and is stored as the list
                ' position.
                If PGNData(0, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData1(i, j) = PGNData(0, j, i).SelectedIndex
                ' Data byte n comes from layer n - 1 of the PGNData control array, so layer 1
                ' feeds PGNData2. Every layer is stored as a list position.
                If PGNData(1, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData2(i, j) = PGNData(1, j, i).SelectedIndex
                If PGNData(2, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData3(i, j) = PGNData(2, j, i).SelectedIndex
                If PGNData(3, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData4(i, j) = PGNData(3, j, i).SelectedIndex
                If PGNData(4, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData5(i, j) = PGNData(4, j, i).SelectedIndex
                If PGNData(5, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData6(i, j) = PGNData(5, j, i).SelectedIndex
                If PGNData(6, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData7(i, j) = PGNData(6, j, i).SelectedIndex
                ' Layer 7 feeds the eighth data byte. A Nothing control at any layer leaves only
                ' that one byte unchanged.
                If PGNData(7, j, i) IsNot Nothing Then myParent.ConFigDevice.PGNData8(i, j) = PGNData(7, j, i).SelectedIndex
                ' CUShort limits the period to 0 through 65535. Text outside that range, or text
                ' that is not numeric, throws.
                If PGNTransmitPeriods(j, i) IsNot Nothing Then myParent.ConFigDevice.PGNRate(i, j) = CUShort(PGNTransmitPeriods(j, i).Text)
            Next
        Next

        ' Same one-byte hex rule as the addresses. These node IDs are later written into Tx rows 0
        ' to 2.
        myParent.ConFigDevice.NodeID(0) = Convert.ToByte(txtNodeID1.Text, 16)
        ' The node ID boxes are parsed for every protocol and every device here. The CANopen
        ' branch already parsed the same boxes for devices below DeviceQty, and those parses
        ' happen first.
        myParent.ConFigDevice.NodeID(1) = Convert.ToByte(txtNodeID2.Text, 16)
        myParent.ConFigDevice.NodeID(2) = Convert.ToByte(txtNodeID3.Text, 16)
        myParent.ConFigDevice.NodeID(3) = Convert.ToByte(txtNodeID4.Text, 16)

        ' RPDO and TPDO counts are one above the list index; with nothing selected the count is 0.
        ' RPDOQty sizes the CANopen receive order below. TPDOQty decides how many Tx rows get TPDO
        ' IDs.
        myParent.ConFigDevice.RPDOQty(0) = cmbRPDO_QTY1.SelectedIndex + 1
        ' With no RPDO selection a device gets RPDOQty 0, so its CANopen order list holds only the
        ' four constant slots.
        myParent.ConFigDevice.RPDOQty(1) = cmbRPDO_QTY2.SelectedIndex + 1
        myParent.ConFigDevice.RPDOQty(2) = cmbRPDO_QTY3.SelectedIndex + 1
        myParent.ConFigDevice.RPDOQty(3) = cmbRPDO_QTY4.SelectedIndex + 1

        ' With TPDOQty 0, only Tx rows 0 to 2 receive content. TPDOQty 16 fills rows 3 to 18.
        myParent.ConFigDevice.TPDOQty(0) = cmbTPDO_QTY1.SelectedIndex + 1
        myParent.ConFigDevice.TPDOQty(1) = cmbTPDO_QTY2.SelectedIndex + 1
        myParent.ConFigDevice.TPDOQty(2) = cmbTPDO_QTY3.SelectedIndex + 1
        myParent.ConFigDevice.TPDOQty(3) = cmbTPDO_QTY4.SelectedIndex + 1

        ' These RPDO boxes were read as 32-bit values into RxCANID4CANOpen above. Here they are
        ' read again as 16-bit values, for all 16 rows of all four devices, whatever RPDOQty and
        ' the protocol are. Every box must therefore hold a hex value no larger than FFFF.
        myParent.ConFigDevice.RPDO(0, 0) = Convert.ToUInt16(txtRPDO1_COBID1.Text, 16)
        ' Each row index is the RPDO number minus one, so txtRPDO2_COBID1 fills row 1. "FFFF" is
        ' the largest value that fits.
        myParent.ConFigDevice.RPDO(0, 1) = Convert.ToUInt16(txtRPDO2_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 2) = Convert.ToUInt16(txtRPDO3_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 3) = Convert.ToUInt16(txtRPDO4_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 4) = Convert.ToUInt16(txtRPDO5_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 5) = Convert.ToUInt16(txtRPDO6_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 6) = Convert.ToUInt16(txtRPDO7_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 7) = Convert.ToUInt16(txtRPDO8_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 8) = Convert.ToUInt16(txtRPDO9_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 9) = Convert.ToUInt16(txtRPDO10_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 10) = Convert.ToUInt16(txtRPDO11_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 11) = Convert.ToUInt16(txtRPDO12_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 12) = Convert.ToUInt16(txtRPDO13_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 13) = Convert.ToUInt16(txtRPDO14_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 14) = Convert.ToUInt16(txtRPDO15_COBID1.Text, 16)
        myParent.ConFigDevice.RPDO(0, 15) = Convert.ToUInt16(txtRPDO16_COBID1.Text, 16)

        ' Device 2's RPDO rows are parsed even when DeviceQty is 1.
        myParent.ConFigDevice.RPDO(1, 0) = Convert.ToUInt16(txtRPDO1_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 1) = Convert.ToUInt16(txtRPDO2_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 2) = Convert.ToUInt16(txtRPDO3_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 3) = Convert.ToUInt16(txtRPDO4_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 4) = Convert.ToUInt16(txtRPDO5_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 5) = Convert.ToUInt16(txtRPDO6_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 6) = Convert.ToUInt16(txtRPDO7_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 7) = Convert.ToUInt16(txtRPDO8_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 8) = Convert.ToUInt16(txtRPDO9_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 9) = Convert.ToUInt16(txtRPDO10_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 10) = Convert.ToUInt16(txtRPDO11_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 11) = Convert.ToUInt16(txtRPDO12_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 12) = Convert.ToUInt16(txtRPDO13_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 13) = Convert.ToUInt16(txtRPDO14_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 14) = Convert.ToUInt16(txtRPDO15_COBID2.Text, 16)
        myParent.ConFigDevice.RPDO(1, 15) = Convert.ToUInt16(txtRPDO16_COBID2.Text, 16)

        ' Device 3's 16 RPDO boxes must each hold hex from 0 to FFFF.
        myParent.ConFigDevice.RPDO(2, 0) = Convert.ToUInt16(txtRPDO1_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 1) = Convert.ToUInt16(txtRPDO2_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 2) = Convert.ToUInt16(txtRPDO3_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 3) = Convert.ToUInt16(txtRPDO4_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 4) = Convert.ToUInt16(txtRPDO5_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 5) = Convert.ToUInt16(txtRPDO6_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 6) = Convert.ToUInt16(txtRPDO7_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 7) = Convert.ToUInt16(txtRPDO8_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 8) = Convert.ToUInt16(txtRPDO9_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 9) = Convert.ToUInt16(txtRPDO10_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 10) = Convert.ToUInt16(txtRPDO11_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 11) = Convert.ToUInt16(txtRPDO12_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 12) = Convert.ToUInt16(txtRPDO13_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 13) = Convert.ToUInt16(txtRPDO14_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 14) = Convert.ToUInt16(txtRPDO15_COBID3.Text, 16)
        myParent.ConFigDevice.RPDO(2, 15) = Convert.ToUInt16(txtRPDO16_COBID3.Text, 16)

        ' Device 4's RPDO rows end the RPDO section. The TPDO section follows the same 16-bit
        ' rule.
        myParent.ConFigDevice.RPDO(3, 0) = Convert.ToUInt16(txtRPDO1_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 1) = Convert.ToUInt16(txtRPDO2_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 2) = Convert.ToUInt16(txtRPDO3_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 3) = Convert.ToUInt16(txtRPDO4_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 4) = Convert.ToUInt16(txtRPDO5_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 5) = Convert.ToUInt16(txtRPDO6_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 6) = Convert.ToUInt16(txtRPDO7_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 7) = Convert.ToUInt16(txtRPDO8_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 8) = Convert.ToUInt16(txtRPDO9_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 9) = Convert.ToUInt16(txtRPDO10_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 10) = Convert.ToUInt16(txtRPDO11_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 11) = Convert.ToUInt16(txtRPDO12_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 12) = Convert.ToUInt16(txtRPDO13_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 13) = Convert.ToUInt16(txtRPDO14_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 14) = Convert.ToUInt16(txtRPDO15_COBID4.Text, 16)
        myParent.ConFigDevice.RPDO(3, 15) = Convert.ToUInt16(txtRPDO16_COBID4.Text, 16)

        ' All 16 TPDO COB-IDs per device are parsed as 16-bit hex. The Tx row split at the end of
        ' the method reads these values.
        myParent.ConFigDevice.TPDO(0, 0) = Convert.ToUInt16(txtTPDO1_COBID1.Text, 16)
        ' TPDO row n - 1 comes from txtTPDOn_COBID1. All 16 rows are parsed whatever TPDOQty is,
        ' but only rows below TPDOQty reach the Tx buffers.
        myParent.ConFigDevice.TPDO(0, 1) = Convert.ToUInt16(txtTPDO2_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 2) = Convert.ToUInt16(txtTPDO3_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 3) = Convert.ToUInt16(txtTPDO4_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 4) = Convert.ToUInt16(txtTPDO5_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 5) = Convert.ToUInt16(txtTPDO6_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 6) = Convert.ToUInt16(txtTPDO7_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 7) = Convert.ToUInt16(txtTPDO8_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 8) = Convert.ToUInt16(txtTPDO9_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 9) = Convert.ToUInt16(txtTPDO10_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 10) = Convert.ToUInt16(txtTPDO11_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 11) = Convert.ToUInt16(txtTPDO12_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 12) = Convert.ToUInt16(txtTPDO13_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 13) = Convert.ToUInt16(txtTPDO14_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 14) = Convert.ToUInt16(txtTPDO15_COBID1.Text, 16)
        myParent.ConFigDevice.TPDO(0, 15) = Convert.ToUInt16(txtTPDO16_COBID1.Text, 16)

        ' The 16 TPDOWithHW flags of each device are copied as Booleans. The Tx row build at the
        ' end reads TPDO values but not these flags.
        myParent.ConFigDevice.TPDOWithHW(0, 0) = chkTPDO1_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 1) = chkTPDO2_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 2) = chkTPDO3_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 3) = chkTPDO4_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 4) = chkTPDO5_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 5) = chkTPDO6_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 6) = chkTPDO7_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 7) = chkTPDO8_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 8) = chkTPDO9_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 9) = chkTPDO10_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 10) = chkTPDO11_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 11) = chkTPDO12_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 12) = chkTPDO13_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 13) = chkTPDO14_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 14) = chkTPDO15_HW1.Checked
        myParent.ConFigDevice.TPDOWithHW(0, 15) = chkTPDO16_HW1.Checked

        ' Device 2's TPDO boxes are parsed even when DeviceQty is 1, so each must hold hex from 0
        ' to FFFF.
        myParent.ConFigDevice.TPDO(1, 0) = Convert.ToUInt16(txtTPDO1_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 1) = Convert.ToUInt16(txtTPDO2_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 2) = Convert.ToUInt16(txtTPDO3_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 3) = Convert.ToUInt16(txtTPDO4_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 4) = Convert.ToUInt16(txtTPDO5_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 5) = Convert.ToUInt16(txtTPDO6_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 6) = Convert.ToUInt16(txtTPDO7_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 7) = Convert.ToUInt16(txtTPDO8_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 8) = Convert.ToUInt16(txtTPDO9_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 9) = Convert.ToUInt16(txtTPDO10_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 10) = Convert.ToUInt16(txtTPDO11_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 11) = Convert.ToUInt16(txtTPDO12_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 12) = Convert.ToUInt16(txtTPDO13_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 13) = Convert.ToUInt16(txtTPDO14_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 14) = Convert.ToUInt16(txtTPDO15_COBID2.Text, 16)
        myParent.ConFigDevice.TPDO(1, 15) = Convert.ToUInt16(txtTPDO16_COBID2.Text, 16)

        ' Device 2's flags follow the same row numbering as its TPDO values.
        myParent.ConFigDevice.TPDOWithHW(1, 0) = chkTPDO1_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 1) = chkTPDO2_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 2) = chkTPDO3_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 3) = chkTPDO4_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 4) = chkTPDO5_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 5) = chkTPDO6_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 6) = chkTPDO7_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 7) = chkTPDO8_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 8) = chkTPDO9_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 9) = chkTPDO10_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 10) = chkTPDO11_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 11) = chkTPDO12_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 12) = chkTPDO13_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 13) = chkTPDO14_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 14) = chkTPDO15_HW2.Checked
        myParent.ConFigDevice.TPDOWithHW(1, 15) = chkTPDO16_HW2.Checked

        ' Device 3's TPDO rows, parsed as 16-bit hex whatever DeviceQty and the protocol are.
        myParent.ConFigDevice.TPDO(2, 0) = Convert.ToUInt16(txtTPDO1_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 1) = Convert.ToUInt16(txtTPDO2_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 2) = Convert.ToUInt16(txtTPDO3_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 3) = Convert.ToUInt16(txtTPDO4_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 4) = Convert.ToUInt16(txtTPDO5_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 5) = Convert.ToUInt16(txtTPDO6_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 6) = Convert.ToUInt16(txtTPDO7_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 7) = Convert.ToUInt16(txtTPDO8_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 8) = Convert.ToUInt16(txtTPDO9_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 9) = Convert.ToUInt16(txtTPDO10_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 10) = Convert.ToUInt16(txtTPDO11_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 11) = Convert.ToUInt16(txtTPDO12_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 12) = Convert.ToUInt16(txtTPDO13_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 13) = Convert.ToUInt16(txtTPDO14_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 14) = Convert.ToUInt16(txtTPDO15_COBID3.Text, 16)
        myParent.ConFigDevice.TPDO(2, 15) = Convert.ToUInt16(txtTPDO16_COBID3.Text, 16)

        ' Device 3's flags, row for row with its TPDO values.
        myParent.ConFigDevice.TPDOWithHW(2, 0) = chkTPDO1_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 1) = chkTPDO2_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 2) = chkTPDO3_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 3) = chkTPDO4_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 4) = chkTPDO5_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 5) = chkTPDO6_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 6) = chkTPDO7_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 7) = chkTPDO8_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 8) = chkTPDO9_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 9) = chkTPDO10_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 10) = chkTPDO11_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 11) = chkTPDO12_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 12) = chkTPDO13_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 13) = chkTPDO14_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 14) = chkTPDO15_HW3.Checked
        myParent.ConFigDevice.TPDOWithHW(2, 15) = chkTPDO16_HW3.Checked

        ' Device 4's TPDO rows end the section. They are the last inputs read before the receive
        ' order and buffers are rebuilt.
        myParent.ConFigDevice.TPDO(3, 0) = Convert.ToUInt16(txtTPDO1_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 1) = Convert.ToUInt16(txtTPDO2_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 2) = Convert.ToUInt16(txtTPDO3_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 3) = Convert.ToUInt16(txtTPDO4_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 4) = Convert.ToUInt16(txtTPDO5_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 5) = Convert.ToUInt16(txtTPDO6_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 6) = Convert.ToUInt16(txtTPDO7_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 7) = Convert.ToUInt16(txtTPDO8_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 8) = Convert.ToUInt16(txtTPDO9_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 9) = Convert.ToUInt16(txtTPDO10_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 10) = Convert.ToUInt16(txtTPDO11_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 11) = Convert.ToUInt16(txtTPDO12_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 12) = Convert.ToUInt16(txtTPDO13_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 13) = Convert.ToUInt16(txtTPDO14_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 14) = Convert.ToUInt16(txtTPDO15_COBID4.Text, 16)
        myParent.ConFigDevice.TPDO(3, 15) = Convert.ToUInt16(txtTPDO16_COBID4.Text, 16)

        ' Device 4's flags, the last value copied from the dialog. Everything below works only on
        ' values already stored.
        myParent.ConFigDevice.TPDOWithHW(3, 0) = chkTPDO1_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 1) = chkTPDO2_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 2) = chkTPDO3_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 3) = chkTPDO4_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 4) = chkTPDO5_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 5) = chkTPDO6_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 6) = chkTPDO7_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 7) = chkTPDO8_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 8) = chkTPDO9_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 9) = chkTPDO10_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 10) = chkTPDO11_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 11) = chkTPDO12_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 12) = chkTPDO13_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 13) = chkTPDO14_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 14) = chkTPDO15_HW4.Checked
        myParent.ConFigDevice.TPDOWithHW(3, 15) = chkTPDO16_HW4.Checked

        ' Holds an order index during a swap, so it must be wide enough for the longest receive
        ' list. With 30 plain CAN IDs, the largest index is 29.
        Dim temp_order As Byte

        ' The rebuild below uses the Protocol and DeviceQty stored at the top of the method, so
        ' its branch always matches the receive IDs built earlier.
        If (myParent.ConFigDevice.Protocol = 0) Then
            ' Order lists are rebuilt only for devices below DeviceQty; later devices keep their
            ' previous lists.
            For i = 0 To (myParent.ConFigDevice.DeviceQty - 1)
                ' ReDim replaces the whole inner order array for device i and drops any earlier
                ' order. A quantity of 0 gives an upper bound of -1, which creates an empty array.
                ' In that case the identity fill and the sort do nothing, and the buffers below
                ' get no receive rows. The outer RxCANID_order array must already have a slot for
                ' every device below DeviceQty.
                ReDim myParent.RxCANID_order(i)(myParent.ConFigDevice.RxCANIDQty(i) - 1)
                ' Before sorting, entry j points at RxCANID(i, j), so an unsorted list reads the
                ' IDs in the operator's order.
                For j = 0 To (myParent.ConFigDevice.RxCANIDQty(i) - 1)
                    ' The sort only rearranges these indices, so this identity fill is its
                    ' starting point each time the settings are applied.
                    myParent.RxCANID_order(i)(j) = j
                Next
            Next
            ' Sorts each device's receive ID indices. The k and m loops bubble the largest ID of
            ' the unsorted tail up to position j. After pass j, positions 0 to j hold the j + 1
            ' largest IDs in descending order. A list with fewer than two entries is already in
            ' order, so it is skipped.
            For i = 0 To (myParent.ConFigDevice.DeviceQty - 1)
                ' A count of 1 leaves the single entry pointing at index 0, and a count of 0
                ' leaves an empty list. Neither needs sorting.
                If myParent.ConFigDevice.RxCANIDQty(i) >= 2 Then
                    ' For a count of 4, j runs 0, 1 and 2. The last position needs no pass,
                    ' because it holds whatever remains.
                    For j = 0 To (myParent.ConFigDevice.RxCANIDQty(i) - 2)
                        ' k runs from the last index down to j. For a count of 4 and j = 0, k
                        ' takes 3, 2, 1 and 0.
                        For k = (myParent.ConFigDevice.RxCANIDQty(i) - 1) To j Step -1
                            ' For each k, m walks the pairs (k, k - 1), (k - 1, k - 2) and so on
                            ' down to (j + 1, j). When k equals j the range is empty. So each k
                            ' pass carries the largest ID seen between positions j and k down to
                            ' position j.
                            For m = 0 To (k - j - 1)
                                ' Swaps when the later entry has the larger ID. Larger IDs
                                ' therefore move toward index 0, and the finished list is in
                                ' descending ID order. Only the index list moves; RxCANID keeps
                                ' the operator's order. The comparison is strict, so equal IDs
                                ' stay in their input order. Example: RxCANID = &H100, &H300,
                                ' &H200 gives RxCANID_order = 1, 2, 0.
                                If (myParent.ConFigDevice.RxCANID(i, myParent.RxCANID_order(i)(k - m)) > myParent.ConFigDevice.RxCANID(i, myParent.RxCANID_order(i)(k - m - 1))) Then
                                    ' Only the two index entries trade places. The IDs they point
                                    ' at stay where they are in RxCANID.
                                    temp_order = myParent.RxCANID_order(i)(k - m)
                                    myParent.RxCANID_order(i)(k - m) = myParent.RxCANID_order(i)(k - m - 1)
                                    myParent.RxCANID_order(i)(k - m - 1) = temp_order
                                End If
                            Next
                        Next
                    Next
                End If
            Next
        ElseIf myParent.ConFigDevice.Protocol = 1 Then
            ' J1939 receive IDs sit in fixed slots 0 to 9, written earlier in this method. The
            ' order is therefore the identity and no sort runs.
            For i = 0 To (myParent.ConFigDevice.DeviceQty - 1)
                ' Upper bound 9 gives ten entries, 0 to 9, one for each J1939 slot written
                ' earlier.
                ReDim myParent.RxCANID_order(i)(9)
                ' Identity order: entry j points at RxCANID4J1939(i, j).
                For j = 0 To 9
                    myParent.RxCANID_order(i)(j) = j
                Next
            Next
        Else
            ' The CANopen receive list has four fixed slots (0 to 3) plus RPDOQty RPDO slots, so
            ' each order array has RPDOQty + 4 entries. Because the list always has at least four
            ' entries, this branch sorts without a length check. With RPDOQty 0, only the fixed
            ' slots are ordered.
            For i = 0 To (myParent.ConFigDevice.DeviceQty - 1)
                ' Upper bound RPDOQty + 3 gives RPDOQty + 4 entries. RPDOQty 2 gives six entries,
                ' slots 0 to 5.
                ReDim myParent.RxCANID_order(i)(myParent.ConFigDevice.RPDOQty(i) + 4 - 1)
                ' Identity fill. Entries 0 to 3 point at the constant slots and entries from 4 on
                ' point at the RPDO slots.
                For j = 0 To (myParent.ConFigDevice.RPDOQty(i) + 4 - 1)
                    myParent.RxCANID_order(i)(j) = j
                Next
            Next
            ' Unlike the plain CAN branch there is no count test here, because the list always has
            ' at least four entries.
            For i = 0 To (myParent.ConFigDevice.DeviceQty - 1)
                ' j stops at the second-to-last position, the same bound as in the plain CAN sort.
                For j = 0 To (myParent.ConFigDevice.RPDOQty(i) + 4 - 2)    'from 4Fix RPDO
                    ' For RPDOQty 0 the list has four entries, so k starts at 3.
                    For k = (myParent.ConFigDevice.RPDOQty(i) + 4 - 1) To j Step -1
                        For m = 0 To (k - j - 1)
                            ' The same descending bubble as the plain CAN branch, applied to
                            ' RxCANID4CANOpen. The four fixed slots take part in the sort, so they
                            ' can end up anywhere among the RPDO IDs.
                            If (myParent.ConFigDevice.RxCANID4CANOpen(i, myParent.RxCANID_order(i)(k - m)) > myParent.ConFigDevice.RxCANID4CANOpen(i, myParent.RxCANID_order(i)(k - m - 1))) Then
                                ' The swap moves only order indices. RxCANID4CANOpen keeps its
                                ' slot layout.
                                temp_order = myParent.RxCANID_order(i)(k - m)
                                myParent.RxCANID_order(i)(k - m) = myParent.RxCANID_order(i)(k - m - 1)
                                myParent.RxCANID_order(i)(k - m - 1) = temp_order
                            End If
                        Next
                    Next
                Next
            Next
        End If

        ' Reset for each device from the length of its order array, so it always matches the list
        ' rebuilt above.
        Dim max_PDO_Num As Integer
        ' Covers devices 0 to DeviceQty - 1, the same range as the order loops, so every
        ' RxCANID_order(i) read here was just rebuilt.
        For i = 0 To (myParent.ConFigDevice.DeviceQty - 1)
            ' max_PDO_Num is the length of the receive list: RxCANIDQty for plain CAN, 10 for
            ' J1939, and RPDOQty + 4 for CANopen.
            max_PDO_Num = myParent.RxCANID_order(i).GetLength(0)    ' order(j).length

            ' All three receive arrays are sized for every device, whatever the protocol, with one
            ' row per entry in RxCANID_order(i). The transmit arrays always get 30 rows, 0 to 29.
            ' ReDim without Preserve drops any rows held from the previous settings. Devices at or
            ' above DeviceQty are not touched and keep their old buffers.
            ReDim myParent.RxCANFrame_g(i)(max_PDO_Num - 1)
            ' The J1939 receive rows are sized from the same order length even when the protocol
            ' is plain CAN or CANopen.
            ReDim myParent.RxJ1939_g(i)(max_PDO_Num - 1)
            ' The CANopen receive rows also take the order length: RPDOQty + 4 under CANopen, but
            ' RxCANIDQty or 10 under the other protocols.
            ReDim myParent.RxCANOpen_g(i)(max_PDO_Num - 1)
            ' The transmit arrays always have 30 rows, whatever the receive count is.
            ReDim myParent.TxCANFrame_g(i)(29)
            ' All three Tx arrays get 30 row slots, whatever TPDOQty and the protocol are.
            ReDim myParent.TxJ1939_g(i)(29)
            ' The CANopen Tx array's 30 slots hold the constant rows 0 to 2 and up to 16 TPDO
            ' rows; the rest stay zero.
            ReDim myParent.TxCANOpen_g(i)(29)

            ' The outer ReDim above only creates empty row slots. This loop gives each slot its
            ' own element array.
            For j = 0 To (max_PDO_Num - 1)
                ' A receive row has 66 elements for plain CAN, 10 for J1939 and 9 for CANopen. The
                ' transmit rows below have 66, 12 and 11.
                ReDim myParent.RxCANFrame_g(i)(j)(65)
                ' A J1939 receive row has ten elements, 0 to 9.
                ReDim myParent.RxJ1939_g(i)(j)(9)
                ' A CANopen receive row has nine elements, 0 to 8.
                ReDim myParent.RxCANOpen_g(i)(j)(8)
            Next

            ' The markers are written in a separate pass after every row exists, so each row's
            ' marker lands in a freshly zeroed array.
            For j = 0 To (max_PDO_Num - 1)
                ' 2147483648UI is &H80000000, with only bit 31 set. Every fresh Rx and Tx plain
                ' CAN row starts with this value in element 0. The J1939 and CANopen rows start
                ' with 128 (&H80, only bit 7 set) in element 1 for Rx J1939, element 0 for Rx
                ' CANopen, element 3 for Tx J1939 and element 2 for Tx CANopen. Every other
                ' element is 0 from the ReDim.
                myParent.RxCANFrame_g(i)(j)(0) = 2147483648UI
                ' Element 1 of each J1939 receive row gets 128. Element 0 stays 0.
                myParent.RxJ1939_g(i)(j)(1) = 128
                ' Element 0 of each CANopen receive row gets 128, and elements 1 to 8 stay 0.
                myParent.RxCANOpen_g(i)(j)(0) = 128
            Next
            ' Each Tx row is reallocated and gets its marker before the CANopen rows are filled,
            ' so rows beyond the TPDOs start from zeros.
            For j = 0 To 29
                ' Each Tx row gets a new array on every call, so a value written by earlier
                ' settings is gone.
                ReDim myParent.TxCANFrame_g(i)(j)(65)
                ' A J1939 Tx row has twelve elements, 0 to 11.
                ReDim myParent.TxJ1939_g(i)(j)(11)
                ' A CANopen Tx row has eleven elements, 0 to 10.
                ReDim myParent.TxCANOpen_g(i)(j)(10)
                ' TxCANOpen_g_old gets the same shape as TxCANOpen_g and the same 128 in element
                ' 2. Elements 0 and 1 are filled only in TxCANOpen_g. TxCANOpen_g_old(i) itself is
                ' not ReDimmed here, so it must already have 30 slots.
                ReDim myParent.TxCANOpen_g_old(i)(j)(10)

                ' Tx plain CAN rows get the same bit 31 value in element 0 as the receive rows.
                myParent.TxCANFrame_g(i)(j)(0) = 2147483648UI
                ' Element 3 of each J1939 Tx row gets 128.
                myParent.TxJ1939_g(i)(j)(3) = 128
                ' Element 2 of each CANopen Tx row gets 128, before elements 0 and 1 are filled
                ' below.
                myParent.TxCANOpen_g(i)(j)(2) = 128
                ' The same 128 goes into element 2 of TxCANOpen_g_old. Elements 0 and 1 of that
                ' row stay 0.
                myParent.TxCANOpen_g_old(i)(j)(2) = 128
                ' Tx rows 0 to 2 are fixed entries that carry the node ID. Rows 3 to TPDOQty + 2
                ' carry TPDO(i, j - 3). Rows from TPDOQty + 3 up to 29 keep 0 in elements 0 and 1.
                ' TPDOQty, NodeID and TPDO must be copied before this point. With 16 TPDOs the
                ' last TPDO row is 18, inside the 30 rows allocated.
                If j < (myParent.ConFigDevice.TPDOQty(i) + 3) Then
                    ' TPDOQty is never below 0, so rows 0, 1 and 2 always pass the test above.
                    ' With no TPDO selection the test becomes j < 3.
                    If j = 0 Then
                        ' Rows 0 to 2 use the same two elements as the TPDO rows: a fixed value in
                        ' element 0 and the node ID in element 1.
                        myParent.TxCANOpen_g(i)(j)(0) = 14
                        ' NodeID(i) is the byte parsed from the node ID box above, so rows 0 to 2
                        ' carry the same node ID.
                        myParent.TxCANOpen_g(i)(j)(1) = myParent.ConFigDevice.NodeID(i)
                    ElseIf j = 1 Then
                        ' Row 1 differs from row 0 only in the value in element 0.
                        myParent.TxCANOpen_g(i)(j)(0) = 11
                        myParent.TxCANOpen_g(i)(j)(1) = myParent.ConFigDevice.NodeID(i)
                    ElseIf j = 2 Then
                        ' Row 2 has 1 in element 0 and the node ID in element 1.
                        myParent.TxCANOpen_g(i)(j)(0) = 1
                        myParent.TxCANOpen_g(i)(j)(1) = myParent.ConFigDevice.NodeID(i)
                    Else
                        ' Splits the TPDO COB-ID in two. Bits 7 to 10 go to element 0 and bits 0
                        ' to 6 go to element 1. In Visual Basic, >> binds tighter than And, so
                        ' this reads (TPDO >> 7) And &HF. Example: TPDO = &H185 gives element 0 =
                        ' 3 and element 1 = 5, and 3 * 128 + 5 = 389 = &H185.
                        myParent.TxCANOpen_g(i)(j)(0) = (myParent.ConFigDevice.TPDO(i, (j - 3)) >> 7 And &HF)
                        ' And &H7F keeps bits 0 to 6. &H281 gives element 0 = 5 and element 1 = 1,
                        ' and 5 * 128 + 1 = &H281. Bits 11 and up are dropped by the &HF mask, so
                        ' &H1185 gives the same elements as &H185.
                        myParent.TxCANOpen_g(i)(j)(1) = myParent.ConFigDevice.TPDO(i, (j - 3)) And &H7F
                    End If
                End If
            Next
        Next

    End Sub

End Class
