Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates a PDO COB-ID box when it loses focus. The handler is attached to the RPDO and TPDO
    ''' boxes for PDO 5 to 16 on all four devices. Boxes for PDO 1 to 4 take part only as members of
    ''' the group checked below. sender is used late-bound, which needs Option Strict Off.
    ''' </summary>
    Private Sub txtPDO_COBID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTPDO9_COBID1.Validating, txtTPDO9_COBID2.Validating, txtTPDO9_COBID3.Validating, txtTPDO9_COBID4.Validating, txtTPDO8_COBID1.Validating, txtTPDO8_COBID2.Validating, txtTPDO8_COBID3.Validating, txtTPDO8_COBID4.Validating, txtTPDO7_COBID1.Validating, txtTPDO7_COBID2.Validating, txtTPDO7_COBID3.Validating, txtTPDO7_COBID4.Validating, txtTPDO6_COBID1.Validating, txtTPDO6_COBID2.Validating, txtTPDO6_COBID3.Validating, txtTPDO6_COBID4.Validating, txtTPDO5_COBID1.Validating, txtTPDO5_COBID2.Validating, txtTPDO5_COBID3.Validating, txtTPDO5_COBID4.Validating, txtTPDO16_COBID1.Validating, txtTPDO16_COBID2.Validating, txtTPDO16_COBID3.Validating, txtTPDO16_COBID4.Validating, txtTPDO15_COBID1.Validating, txtTPDO15_COBID2.Validating, txtTPDO15_COBID3.Validating, txtTPDO15_COBID4.Validating, txtTPDO14_COBID1.Validating, txtTPDO14_COBID2.Validating, txtTPDO14_COBID3.Validating, txtTPDO14_COBID4.Validating, txtTPDO13_COBID1.Validating, txtTPDO13_COBID2.Validating, txtTPDO13_COBID3.Validating, txtTPDO13_COBID4.Validating, txtTPDO12_COBID1.Validating, txtTPDO12_COBID2.Validating, txtTPDO12_COBID3.Validating, txtTPDO12_COBID4.Validating, txtTPDO11_COBID1.Validating, txtTPDO11_COBID2.Validating, txtTPDO11_COBID3.Validating, txtTPDO11_COBID4.Validating, txtTPDO10_COBID1.Validating, txtTPDO10_COBID2.Validating, txtTPDO10_COBID3.Validating, txtTPDO10_COBID4.Validating, txtRPDO9_COBID1.Validating, txtRPDO9_COBID2.Validating, txtRPDO9_COBID3.Validating, txtRPDO9_COBID4.Validating, txtRPDO8_COBID1.Validating, txtRPDO8_COBID2.Validating, txtRPDO8_COBID3.Validating, txtRPDO8_COBID4.Validating, txtRPDO7_COBID1.Validating, txtRPDO7_COBID2.Validating, txtRPDO7_COBID3.Validating, txtRPDO7_COBID4.Validating, txtRPDO6_COBID1.Validating, txtRPDO6_COBID2.Validating, txtRPDO6_COBID3.Validating, txtRPDO6_COBID4.Validating, txtRPDO5_COBID1.Validating, txtRPDO5_COBID2.Validating, txtRPDO5_COBID3.Validating, txtRPDO5_COBID4.Validating, txtRPDO16_COBID1.Validating, txtRPDO16_COBID2.Validating, txtRPDO16_COBID3.Validating, txtRPDO16_COBID4.Validating, txtRPDO15_COBID1.Validating, txtRPDO15_COBID2.Validating, txtRPDO15_COBID3.Validating, txtRPDO15_COBID4.Validating, txtRPDO14_COBID1.Validating, txtRPDO14_COBID2.Validating, txtRPDO14_COBID3.Validating, txtRPDO14_COBID4.Validating, txtRPDO13_COBID1.Validating, txtRPDO13_COBID2.Validating, txtRPDO13_COBID3.Validating, txtRPDO13_COBID4.Validating, txtRPDO12_COBID1.Validating, txtRPDO12_COBID2.Validating, txtRPDO12_COBID3.Validating, txtRPDO12_COBID4.Validating, txtRPDO11_COBID1.Validating, txtRPDO11_COBID2.Validating, txtRPDO11_COBID3.Validating, txtRPDO11_COBID4.Validating, txtRPDO10_COBID1.Validating, txtRPDO10_COBID2.Validating, txtRPDO10_COBID3.Validating, txtRPDO10_COBID4.Validating
        'Validation PDO COBID
        Dim deviceIndex As Integer

        ' The parsed value is used only for the range test below. The duplicate and
        ' reserved-identifier checks later re-read the text of every box, this one included,
        ' through SameHex and IsNodeID.
        Dim intPDO_COBID As UInt16

        ' The sender is parsed first, so the group checks further down run only once this box
        ' holds a number from 1 to 7FF.
        Try
            ' Non-hex text, empty text and values above FFFF throw here and land in the catch
            ' below. With base 16, a leading "0x" is accepted.
            intPDO_COBID = Convert.ToUInt16(sender.Text, 16)

        Catch ex As Exception
            ' Unparsable text gets the same message as an out-of-range value.
            MessageBox.Show("Pdo COB-ID must be hex in Range 0x1 to 0x7FF")
            ' Yellow marks the box in error. It stays yellow until a later run of this handler
            ' passes the box and resets it to the window colour.
            sender.backcolor = Color.Yellow
            ' Selecting the whole text lets the next keystroke replace the rejected entry instead
            ' of adding to it.
            sender.selectall()
            sender.focus()
            ' Cancelling keeps focus in the box until the value is accepted.
            e.Cancel = True
            ' Leaving here skips every group check, so no other box on the page changes colour
            ' when the parse fails.
            Exit Sub
        End Try

        ' The parse allows up to FFFF, so this narrows the value to the 11-bit identifier range.
        ' "800" parses to 2048 and is rejected here, and "0" is rejected too.
        If intPDO_COBID > &H7FF OrElse intPDO_COBID = 0 Then
            ' Reached by text such as "800" or "0", which parse but fall outside 1 to 7FF. The
            ' sender is handled the same way as in the parse-failure path above.
            MessageBox.Show("Pdo COB-ID must be hex in Range 0x1 to 0x7FF")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End If

        ' Slots 0 to 15 hold RPDO1 to RPDO16 and slots 16 to 31 hold TPDO1 to TPDO16, all for one
        ' device.
        Dim txtArray(31) As TextBox
        ' Every box listed in Handles ends in 1 to 4, so one of the branches below always fills
        ' all 32 slots and sets deviceIndex.
        Dim txt As String = sender.name

        ' The last character of the control name is the device number, so "txtTPDO9_COBID3"
        ' belongs to device 3, index 2.
        If txt.Last = "1" Then
            ' deviceIndex is zero-based and is used after the scan to choose the previous device's
            ' boxes. Device 1 gets 0, so that later step is skipped for it.
            deviceIndex = 0
            txtArray(0) = txtRPDO1_COBID1
            txtArray(1) = txtRPDO2_COBID1
            txtArray(2) = txtRPDO3_COBID1
            txtArray(3) = txtRPDO4_COBID1
            txtArray(4) = txtRPDO5_COBID1
            txtArray(5) = txtRPDO6_COBID1
            txtArray(6) = txtRPDO7_COBID1
            txtArray(7) = txtRPDO8_COBID1
            txtArray(8) = txtRPDO9_COBID1
            txtArray(9) = txtRPDO10_COBID1
            txtArray(10) = txtRPDO11_COBID1
            txtArray(11) = txtRPDO12_COBID1
            txtArray(12) = txtRPDO13_COBID1
            txtArray(13) = txtRPDO14_COBID1
            txtArray(14) = txtRPDO15_COBID1
            txtArray(15) = txtRPDO16_COBID1
            ' TPDO n goes into slot n + 15, so txtTPDO9_COBID1, one of the boxes that can fire
            ' this handler, sits in slot 24.
            txtArray(16) = txtTPDO1_COBID1
            txtArray(17) = txtTPDO2_COBID1
            txtArray(18) = txtTPDO3_COBID1
            txtArray(19) = txtTPDO4_COBID1
            txtArray(20) = txtTPDO5_COBID1
            txtArray(21) = txtTPDO6_COBID1
            txtArray(22) = txtTPDO7_COBID1
            txtArray(23) = txtTPDO8_COBID1
            txtArray(24) = txtTPDO9_COBID1
            txtArray(25) = txtTPDO10_COBID1
            txtArray(26) = txtTPDO11_COBID1
            txtArray(27) = txtTPDO12_COBID1
            txtArray(28) = txtTPDO13_COBID1
            txtArray(29) = txtTPDO14_COBID1
            txtArray(30) = txtTPDO15_COBID1
            txtArray(31) = txtTPDO16_COBID1
        ElseIf txt.Last = "2" Then
            ' The same 32-slot layout is filled with the boxes ending in 2. deviceIndex 1 later
            ' makes device 1 the previous device.
            deviceIndex = 1
            txtArray(0) = txtRPDO1_COBID2
            txtArray(1) = txtRPDO2_COBID2
            txtArray(2) = txtRPDO3_COBID2
            txtArray(3) = txtRPDO4_COBID2
            txtArray(4) = txtRPDO5_COBID2
            txtArray(5) = txtRPDO6_COBID2
            txtArray(6) = txtRPDO7_COBID2
            txtArray(7) = txtRPDO8_COBID2
            txtArray(8) = txtRPDO9_COBID2
            txtArray(9) = txtRPDO10_COBID2
            txtArray(10) = txtRPDO11_COBID2
            txtArray(11) = txtRPDO12_COBID2
            txtArray(12) = txtRPDO13_COBID2
            txtArray(13) = txtRPDO14_COBID2
            txtArray(14) = txtRPDO15_COBID2
            txtArray(15) = txtRPDO16_COBID2
            txtArray(16) = txtTPDO1_COBID2
            txtArray(17) = txtTPDO2_COBID2
            txtArray(18) = txtTPDO3_COBID2
            txtArray(19) = txtTPDO4_COBID2
            txtArray(20) = txtTPDO5_COBID2
            txtArray(21) = txtTPDO6_COBID2
            txtArray(22) = txtTPDO7_COBID2
            txtArray(23) = txtTPDO8_COBID2
            txtArray(24) = txtTPDO9_COBID2
            txtArray(25) = txtTPDO10_COBID2
            txtArray(26) = txtTPDO11_COBID2
            txtArray(27) = txtTPDO12_COBID2
            txtArray(28) = txtTPDO13_COBID2
            txtArray(29) = txtTPDO14_COBID2
            txtArray(30) = txtTPDO15_COBID2
            txtArray(31) = txtTPDO16_COBID2

        ElseIf txt.Last = "3" Then
            ' deviceIndex 2 makes device 2 the previous device for the cross-device check after
            ' the scan.
            deviceIndex = 2
            txtArray(0) = txtRPDO1_COBID3
            txtArray(1) = txtRPDO2_COBID3
            txtArray(2) = txtRPDO3_COBID3
            txtArray(3) = txtRPDO4_COBID3
            txtArray(4) = txtRPDO5_COBID3
            txtArray(5) = txtRPDO6_COBID3
            txtArray(6) = txtRPDO7_COBID3
            txtArray(7) = txtRPDO8_COBID3
            txtArray(8) = txtRPDO9_COBID3
            txtArray(9) = txtRPDO10_COBID3
            txtArray(10) = txtRPDO11_COBID3
            txtArray(11) = txtRPDO12_COBID3
            txtArray(12) = txtRPDO13_COBID3
            txtArray(13) = txtRPDO14_COBID3
            txtArray(14) = txtRPDO15_COBID3
            txtArray(15) = txtRPDO16_COBID3
            txtArray(16) = txtTPDO1_COBID3
            txtArray(17) = txtTPDO2_COBID3
            txtArray(18) = txtTPDO3_COBID3
            txtArray(19) = txtTPDO4_COBID3
            txtArray(20) = txtTPDO5_COBID3
            txtArray(21) = txtTPDO6_COBID3
            txtArray(22) = txtTPDO7_COBID3
            txtArray(23) = txtTPDO8_COBID3
            txtArray(24) = txtTPDO9_COBID3
            txtArray(25) = txtTPDO10_COBID3
            txtArray(26) = txtTPDO11_COBID3
            txtArray(27) = txtTPDO12_COBID3
            txtArray(28) = txtTPDO13_COBID3
            txtArray(29) = txtTPDO14_COBID3
            txtArray(30) = txtTPDO15_COBID3
            txtArray(31) = txtTPDO16_COBID3

        ElseIf txt.Last = "4" Then
            ' deviceIndex 3 makes device 3 the previous device for the cross-device check after
            ' the scan.
            deviceIndex = 3
            txtArray(0) = txtRPDO1_COBID4
            txtArray(1) = txtRPDO2_COBID4
            txtArray(2) = txtRPDO3_COBID4
            txtArray(3) = txtRPDO4_COBID4
            txtArray(4) = txtRPDO5_COBID4
            txtArray(5) = txtRPDO6_COBID4
            txtArray(6) = txtRPDO7_COBID4
            txtArray(7) = txtRPDO8_COBID4
            txtArray(8) = txtRPDO9_COBID4
            txtArray(9) = txtRPDO10_COBID4
            txtArray(10) = txtRPDO11_COBID4
            txtArray(11) = txtRPDO12_COBID4
            txtArray(12) = txtRPDO13_COBID4
            txtArray(13) = txtRPDO14_COBID4
            txtArray(14) = txtRPDO15_COBID4
            txtArray(15) = txtRPDO16_COBID4
            txtArray(16) = txtTPDO1_COBID4
            txtArray(17) = txtTPDO2_COBID4
            txtArray(18) = txtTPDO3_COBID4
            txtArray(19) = txtTPDO4_COBID4
            txtArray(20) = txtTPDO5_COBID4
            txtArray(21) = txtTPDO6_COBID4
            txtArray(22) = txtTPDO7_COBID4
            txtArray(23) = txtTPDO8_COBID4
            txtArray(24) = txtTPDO9_COBID4
            txtArray(25) = txtTPDO10_COBID4
            txtArray(26) = txtTPDO11_COBID4
            txtArray(27) = txtTPDO12_COBID4
            txtArray(28) = txtTPDO13_COBID4
            txtArray(29) = txtTPDO14_COBID4
            txtArray(30) = txtTPDO15_COBID4
            txtArray(31) = txtTPDO16_COBID4

        End If

        ' Every enabled box of the device is checked, not only the one being left, so a clash
        ' already present in another box blocks leaving this one. Checks stop at the first
        ' failure. The box that failed is highlighted and focused, and it may not be the sender.
        For i = 0 To 31


            ' Starting j at i + 1 compares each pair once, so 32 boxes give 31 + 30 + ... + 1 =
            ' 496 pairs. When i is 31 the range runs from 32 to 31 and is empty, so the last box
            ' only gets its colour reset and the reserved checks.
            For j = i + 1 To 31
                If i <= 30 Then
                    ' A pair is compared only when both boxes are enabled. If either box is
                    ' disabled the pair is skipped, but box j still has its colour reset after
                    ' this block.
                    If txtArray(i).Enabled = True AndAlso txtArray(j).Enabled = True Then
                        ' Duplicates are matched on trimmed, case-insensitive text or on numeric
                        ' value. Empty boxes never count as equal, and disabled boxes take
                        ' no part.
                        If (Trim(txtArray(i).Text).ToLower = Trim(txtArray(j).Text).ToLower AndAlso Trim(txtArray(i).Text).ToLower <> "") OrElse SameHex(txtArray(i).Text, txtArray(j).Text) Then
                            ' One message covers both text and numeric matches, so "7F" against
                            ' "07f" and "7F" against "0x7F" report the same clash.
                            MessageBox.Show("PDO COB-ID must be unique")
                            ' Both boxes of the pair turn yellow, and focus goes to the later one,
                            ' j.
                            txtArray(i).BackColor = Color.Yellow
                            txtArray(j).BackColor = Color.Yellow
                            txtArray(j).SelectAll()
                            txtArray(j).Focus()
                            e.Cancel = True
                            ' Leaving at the first failure means boxes not yet reached are not
                            ' reset. A yellow left by an earlier run can stay until a later run
                            ' gets to those boxes.
                            Exit Sub
                        End If

                    End If

                End If

                ' Box j passed the comparison with box i, so its earlier highlight is cleared.
                txtArray(j).backcolor = System.Drawing.SystemColors.Window

            Next

            ' Box i has passed the duplicate scan. Its colour is reset before the
            ' reserved-identifier checks, which may set it yellow again.
            txtArray(i).backcolor = System.Drawing.SystemColors.Window
            ' Each enabled box of this device is checked against the identifiers derived from
            ' device 1's node ID and from the node IDs of each further device that cmbDeviceQty
            ' covers. A disabled box is skipped here, but its colour was still reset above.
            If txtArray(i).Enabled = True Then

                ' The RSDO identifier is 0x600 plus the hex node ID, compared as numbers.
                ' Node ID "5" gives 0x605 and "1F" gives 0x61F.
                If IsNodeID(txtArray(i).Text, &H600, txtNodeID1.Text) Then
                    ' Each reserved-identifier failure highlights and focuses box i itself. The
                    ' duplicate check, by contrast, focuses the later box of the pair.
                    MessageBox.Show("PDO COB-ID cannot be RSDO of Device 1")
                    txtArray(i).BackColor = Color.Yellow
                    txtArray(i).SelectAll()
                    txtArray(i).Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                ' 1408 is 0x580, the base of the server-to-client SDO identifier, so the reserved
                ' value is 0x580 plus the hex node ID. Node ID "5" gives 0x585 (1413). Both texts
                ' are parsed as numbers here, as in the RSDO and heartbeat checks.
                If IsNodeID(txtArray(i).Text, 1408, txtNodeID1.Text) Then
                    MessageBox.Show("PDO COB-ID cannot be TSDO of Device 1")
                    txtArray(i).BackColor = Color.Yellow
                    txtArray(i).SelectAll()
                    txtArray(i).Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                ' Heartbeat is 0x700 plus the node ID, so node ID "5"
                ' gives 0x705.
                If IsNodeID(txtArray(i).Text, &H700, txtNodeID1.Text) Then
                    MessageBox.Show("PDO COB-ID cannot be HeartBeat of Device 1")
                    txtArray(i).BackColor = Color.Yellow
                    txtArray(i).SelectAll()
                    txtArray(i).Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                ' 128 is 0x80, so the emergency identifier is 0x80 plus the node ID. Node ID "5"
                ' gives 0x85 (133).
                If IsNodeID(txtArray(i).Text, 128, txtNodeID1.Text) Then
                    MessageBox.Show("PDO COB-ID cannot be Emergency of Device 1")
                    txtArray(i).BackColor = Color.Yellow
                    txtArray(i).SelectAll()
                    txtArray(i).Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                ' SYNC is 0x80 and the time stamp below is 0x100. Both are compared as hex
                ' numbers.
                If SameHex(txtArray(i).Text, "80") Then
                    ' SYNC and time stamp are fixed values, so they are checked once per box
                    ' whatever the node IDs or cmbDeviceQty hold.
                    MessageBox.Show("PDO COB-ID cannot be SYNC")
                    txtArray(i).BackColor = Color.Yellow
                    txtArray(i).SelectAll()
                    txtArray(i).Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                If SameHex(txtArray(i).Text, "100") Then
                    MessageBox.Show("PDO COB-ID cannot be Time Stamp")
                    txtArray(i).BackColor = Color.Yellow
                    txtArray(i).SelectAll()
                    txtArray(i).Focus()
                    e.Cancel = True
                    Exit Sub
                End If


                ' Device 2's identifiers are reserved only when SelectedIndex is at least 1,
                ' device 3's at 2 and device 4's at 3. Device 1's identifiers are always reserved.
                If cmbDeviceQty.SelectedIndex > 0 Then
                    ' With node ID "A" for device 2, this reserves 0x600 + 0xA = 0x60A.
                    If IsNodeID(txtArray(i).Text, &H600, txtNodeID2.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be RSDO of Device 2")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 2's node ID "A", this reserves 0x580 + 0xA = 0x58A (1418).
                    If IsNodeID(txtArray(i).Text, 1408, txtNodeID2.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be TSDO of Device 2")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 2's node ID "A", this reserves 0x70A.
                    If IsNodeID(txtArray(i).Text, &H700, txtNodeID2.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be HeartBeat of Device 2")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 2's node ID "A", this reserves 0x80 + 0xA = 0x8A (138).
                    If IsNodeID(txtArray(i).Text, 128, txtNodeID2.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be Emergency of Device 2")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                ' A SelectedIndex of 2 or more has already passed the test above, so device 2's
                ' and then device 3's identifiers are both checked.
                If cmbDeviceQty.SelectedIndex > 1 Then
                    ' With device 3's node ID "7F", this reserves 0x67F.
                    If IsNodeID(txtArray(i).Text, &H600, txtNodeID3.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be RSDO of Device 3")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 3's node ID "7F", this reserves 0x580 + 0x7F = 0x5FF (1535).
                    If IsNodeID(txtArray(i).Text, 1408, txtNodeID3.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be TSDO of Device 3")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 3's node ID "7F", this reserves 0x77F.
                    If IsNodeID(txtArray(i).Text, &H700, txtNodeID3.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be HeartBeat of Device 3")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 3's node ID "7F", this reserves 0x80 + 0x7F = 0xFF (255).
                    If IsNodeID(txtArray(i).Text, 128, txtNodeID3.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be Emergency of Device 3")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If


                ' Device 4's identifiers are checked only at a SelectedIndex of 3 or more, after
                ' the blocks for devices 2 and 3 have run.
                If cmbDeviceQty.SelectedIndex > 2 Then
                    ' With device 4's node ID "1", this reserves 0x601.
                    If IsNodeID(txtArray(i).Text, &H600, txtNodeID4.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be RSDO of Device 4")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 4's node ID "1", this reserves 0x581 (1409).
                    If IsNodeID(txtArray(i).Text, 1408, txtNodeID4.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be TSDO of Device 4")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 4's node ID "1", this reserves 0x701.
                    If IsNodeID(txtArray(i).Text, &H700, txtNodeID4.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be HeartBeat of Device 4")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' With device 4's node ID "1", this reserves 0x81 (129).
                    If IsNodeID(txtArray(i).Text, 128, txtNodeID4.Text) Then
                        MessageBox.Show("PDO COB-ID cannot be Emergency of Device 4")
                        txtArray(i).BackColor = Color.Yellow
                        txtArray(i).SelectAll()
                        txtArray(i).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If

        Next
        ' Device 1 has no previous device. For devices 2 to 4, the boxes of the device numbered
        ' one lower are gathered, and every enabled box of the current device is compared with
        ' them. Devices further back are not compared.
        If deviceIndex > 0 Then
            ' Because deviceIndex is zero-based, the boxes whose names end in deviceIndex itself
            ' belong to the previous device. For example, deviceIndex 2, which is device 3, loads
            ' the boxes ending in 2.
            Dim checkArray(31) As TextBox
            If deviceIndex = 1 Then
                checkArray(0) = txtRPDO1_COBID1
                checkArray(1) = txtRPDO2_COBID1
                checkArray(2) = txtRPDO3_COBID1
                checkArray(3) = txtRPDO4_COBID1
                checkArray(4) = txtRPDO5_COBID1
                checkArray(5) = txtRPDO6_COBID1
                checkArray(6) = txtRPDO7_COBID1
                checkArray(7) = txtRPDO8_COBID1
                checkArray(8) = txtRPDO9_COBID1
                checkArray(9) = txtRPDO10_COBID1
                checkArray(10) = txtRPDO11_COBID1
                checkArray(11) = txtRPDO12_COBID1
                checkArray(12) = txtRPDO13_COBID1
                checkArray(13) = txtRPDO14_COBID1
                checkArray(14) = txtRPDO15_COBID1
                checkArray(15) = txtRPDO16_COBID1
                checkArray(16) = txtTPDO1_COBID1
                checkArray(17) = txtTPDO2_COBID1
                checkArray(18) = txtTPDO3_COBID1
                checkArray(19) = txtTPDO4_COBID1
                checkArray(20) = txtTPDO5_COBID1
                checkArray(21) = txtTPDO6_COBID1
                checkArray(22) = txtTPDO7_COBID1
                checkArray(23) = txtTPDO8_COBID1
                checkArray(24) = txtTPDO9_COBID1
                checkArray(25) = txtTPDO10_COBID1
                checkArray(26) = txtTPDO11_COBID1
                checkArray(27) = txtTPDO12_COBID1
                checkArray(28) = txtTPDO13_COBID1
                checkArray(29) = txtTPDO14_COBID1
                checkArray(30) = txtTPDO15_COBID1
                checkArray(31) = txtTPDO16_COBID1
            ElseIf deviceIndex = 2 Then
                ' For device 3, the previous device is device 2.
                checkArray(0) = txtRPDO1_COBID2
                checkArray(1) = txtRPDO2_COBID2
                checkArray(2) = txtRPDO3_COBID2
                checkArray(3) = txtRPDO4_COBID2
                checkArray(4) = txtRPDO5_COBID2
                checkArray(5) = txtRPDO6_COBID2
                checkArray(6) = txtRPDO7_COBID2
                checkArray(7) = txtRPDO8_COBID2
                checkArray(8) = txtRPDO9_COBID2
                checkArray(9) = txtRPDO10_COBID2
                checkArray(10) = txtRPDO11_COBID2
                checkArray(11) = txtRPDO12_COBID2
                checkArray(12) = txtRPDO13_COBID2
                checkArray(13) = txtRPDO14_COBID2
                checkArray(14) = txtRPDO15_COBID2
                checkArray(15) = txtRPDO16_COBID2
                checkArray(16) = txtTPDO1_COBID2
                checkArray(17) = txtTPDO2_COBID2
                checkArray(18) = txtTPDO3_COBID2
                checkArray(19) = txtTPDO4_COBID2
                checkArray(20) = txtTPDO5_COBID2
                checkArray(21) = txtTPDO6_COBID2
                checkArray(22) = txtTPDO7_COBID2
                checkArray(23) = txtTPDO8_COBID2
                checkArray(24) = txtTPDO9_COBID2
                checkArray(25) = txtTPDO10_COBID2
                checkArray(26) = txtTPDO11_COBID2
                checkArray(27) = txtTPDO12_COBID2
                checkArray(28) = txtTPDO13_COBID2
                checkArray(29) = txtTPDO14_COBID2
                checkArray(30) = txtTPDO15_COBID2
                checkArray(31) = txtTPDO16_COBID2
            ElseIf deviceIndex = 3 Then
                ' For device 4, the previous device is device 3.
                checkArray(0) = txtRPDO1_COBID3
                checkArray(1) = txtRPDO2_COBID3
                checkArray(2) = txtRPDO3_COBID3
                checkArray(3) = txtRPDO4_COBID3
                checkArray(4) = txtRPDO5_COBID3
                checkArray(5) = txtRPDO6_COBID3
                checkArray(6) = txtRPDO7_COBID3
                checkArray(7) = txtRPDO8_COBID3
                checkArray(8) = txtRPDO9_COBID3
                checkArray(9) = txtRPDO10_COBID3
                checkArray(10) = txtRPDO11_COBID3
                checkArray(11) = txtRPDO12_COBID3
                checkArray(12) = txtRPDO13_COBID3
                checkArray(13) = txtRPDO14_COBID3
                checkArray(14) = txtRPDO15_COBID3
                checkArray(15) = txtRPDO16_COBID3
                checkArray(16) = txtTPDO1_COBID3
                checkArray(17) = txtTPDO2_COBID3
                checkArray(18) = txtTPDO3_COBID3
                checkArray(19) = txtTPDO4_COBID3
                checkArray(20) = txtTPDO5_COBID3
                checkArray(21) = txtTPDO6_COBID3
                checkArray(22) = txtTPDO7_COBID3
                checkArray(23) = txtTPDO8_COBID3
                checkArray(24) = txtTPDO9_COBID3
                checkArray(25) = txtTPDO10_COBID3
                checkArray(26) = txtTPDO11_COBID3
                checkArray(27) = txtTPDO12_COBID3
                checkArray(28) = txtTPDO13_COBID3
                checkArray(29) = txtTPDO14_COBID3
                checkArray(30) = txtTPDO15_COBID3
                checkArray(31) = txtTPDO16_COBID3
            End If
            ' This runs only after every box of the current device has passed the duplicate and
            ' reserved checks above.
            For i = 0 To 31
                ' Disabled boxes of the current device are not compared at all.
                If txtArray(i).Enabled = True Then
                    ' The two arrays hold different boxes, so j starts at 0 here, unlike in the
                    ' pair scan. Each enabled box is checked against all 32 boxes of the previous
                    ' device, which makes up to 1024 comparisons.
                    For j = 0 To 31
                        ' A match counts only when the box in the previous device is enabled.
                        If (Trim(txtArray(i).Text).ToUpper = Trim(checkArray(j).Text).ToUpper OrElse SameHex(txtArray(i).Text, checkArray(j).Text)) AndAlso checkArray(j).Enabled Then
                            MessageBox.Show("PDO COB-ID cannot be PDO COB-ID of previous Device")
                            ' Only the current device's box is highlighted and focused. The
                            ' matching box of the previous device keeps its colour.
                            txtArray(i).BackColor = Color.Yellow
                            txtArray(i).SelectAll()
                            txtArray(i).Focus()
                            e.Cancel = True
                            Exit Sub
                        End If

                    Next
                End If
            Next
        End If
        ' The sender loses its highlight only after every check has passed.
        sender.backcolor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' Parses trimmed text as a base-16 Int32 and reports success instead of throwing. On failure,
    ''' value keeps whatever the caller passed in. Both callers join results with AndAlso, so such a
    ''' value is never compared. For example, " 7ff " parses to 2047.
    ''' </summary>
    Private Function TryHex(text As String, ByRef value As Integer) As Boolean
        Try
            ' Trim removes outer spaces only, so "7 FF" still fails. Eight digits with the top bit
            ' set come back negative, so "FFFFFFFF" gives -1.
            value = Convert.ToInt32(Trim(text), 16)
            Return True
        Catch ex As Exception
            ' Any exception counts as failure, including empty text and more than eight hex
            ' digits, so no caller ever sees an exception from parsing.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Two texts are equal here only when both parse and give the same number. So "7F", " 07f " and
    ''' "0x7F" all match each other, while two empty or non-hex texts never match.
    ''' </summary>
    Private Function SameHex(a As String, b As String) As Boolean
        Dim x As Integer, y As Integer
        ' AndAlso stops at the first failed parse, so b is not parsed when a fails.
        Return TryHex(a, x) AndAlso TryHex(b, y) AndAlso x = y
    End Function

    ''' <summary>
    ''' Returns True when text parses to exactly baseID plus the hex node ID. For example, baseID
    ''' &amp;H700 with node text "10" (16) gives 1808, so text "710" matches and "70A" does not.
    ''' </summary>
    Private Function IsNodeID(text As String, baseID As Integer, nodeText As String) As Boolean
        Dim value As Integer, node As Integer
        ' If either text fails to parse, the result is False, so an empty or non-hex node ID box
        ' reserves no identifier for that device.
        Return TryHex(text, value) AndAlso TryHex(nodeText, node) AndAlso value = baseID + node
    End Function

End Class
