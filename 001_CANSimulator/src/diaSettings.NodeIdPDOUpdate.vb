' When one of the four node ID boxes passes validation, the handler writes default RPDO and TPDO
' COB-IDs for that device, then checks the PDO COB-ID boxes of every configured device. For each
' device p it runs up to three checks: its PDO boxes against the edited device's SDO, heartbeat
' and emergency IDs; uniqueness within the edited device; and clashes with each later device q.
' The first conflict shows a message, turns the box yellow, may switch TabControl1, focuses the
' box and ends the handler. HexValue turns box text into a number, or -1 when it cannot be read.
' Boxes that pass get their window background back.
Partial Public Class diaSettings
    Inherits Form

    ''' <summary>
    ''' The defaults are written before any check runs, so the checks below see the new COB-IDs.
    ''' Only one conflict is reported per validation, and a later validation clears the highlights
    ''' it no longer finds.
    ''' </summary>
    Private Sub txtNodeID_Validated(sender As Object, e As System.EventArgs) Handles txtNodeID1.Validated, txtNodeID2.Validated, txtNodeID3.Validated, txtNodeID4.Validated
        ' Zero-based index of the edited device (0 to 3). It numbers the device in messages as di
        ' + 1 and is the base for every tab offset below.
        Dim di As Integer ' Get the device number
        Dim i As UInt16
        ' Filled after the Select from the edited device's node ID only. Every enabled PDO box of
        ' every device is then compared against these four values.
        Dim j As UInt16 'EMCY
        Dim k As UInt16 'TSDO
        Dim l As UInt16 'RSDO
        Dim o As UInt16 'HeartBeat
        ' arrNodeIDCtrl holds the 32 boxes of outer device p, and arrNodeIDParam those of a later
        ' device q. In both, slots 0 to 15 are RPDO1 to RPDO16 and slots 16 to 31 are TPDO1 to
        ' TPDO16.
        Dim arrNodeIDCtrl() As TextBox
        Dim arrNodeIDParam() As TextBox
        ' p walks devices in the outer loop and q walks later devices; q, r and s are also reused
        ' as box indexes.
        Dim p, q, r, s, t, u, v As Integer 'index loop

        ' sender is typed Object, so .text and .name are late-bound. The node ID is read as base
        ' 16, so "1A" gives 26, not decimal 1A.
        i = Convert.ToUInt16(sender.text, 16)

        ' The dispatch matches the control's Name string. If a box is renamed without updating
        ' this list, di stays 0 and no defaults are written.
        Select Case sender.name
            Case "txtNodeID1"
                di = 0
                ' Each default is a fixed base plus the node ID, formatted as uppercase hex
                ' without padding. Node "5" gives 512 + 5 = 517, shown as "205", and node "1A"
                ' gives "21A". The RPDO bases 512, 768, 1024 and 1280 are 0x200, 0x300, 0x400 and
                ' 0x500.
                txtRPDO1_COBID1.text = (512 + i).ToString("X")
                txtRPDO2_COBID1.text = (768 + i).ToString("X")
                txtRPDO3_COBID1.text = (1024 + i).ToString("X")
                txtRPDO4_COBID1.text = (1280 + i).ToString("X")
                ' The TPDO bases 384, 640, 896 and 1152 are 0x180, 0x280, 0x380 and 0x480, so node
                ' "5" gives TPDO1 "185". Only PDOs 1 to 4 get defaults; boxes 5 to 16 keep their
                ' text.
                txtTPDO1_COBID1.text = (384 + i).ToString("X")
                txtTPDO2_COBID1.text = (640 + i).ToString("X")
                txtTPDO3_COBID1.text = (896 + i).ToString("X")
                txtTPDO4_COBID1.text = (1152 + i).ToString("X")
            ' Device 2 uses the same eight offsets as device 1, written to its own boxes.
            Case "txtNodeID2"
                di = 1
                txtRPDO1_COBID2.text = (512 + i).ToString("X")
                txtRPDO2_COBID2.text = (768 + i).ToString("X")
                txtRPDO3_COBID2.text = (1024 + i).ToString("X")
                txtRPDO4_COBID2.text = (1280 + i).ToString("X")
                txtTPDO1_COBID2.text = (384 + i).ToString("X")
                txtTPDO2_COBID2.text = (640 + i).ToString("X")
                txtTPDO3_COBID2.text = (896 + i).ToString("X")
                txtTPDO4_COBID2.text = (1152 + i).ToString("X")
            Case "txtNodeID3"
                di = 2
                txtRPDO1_COBID3.text = (512 + i).ToString("X")
                txtRPDO2_COBID3.text = (768 + i).ToString("X")
                txtRPDO3_COBID3.text = (1024 + i).ToString("X")
                txtRPDO4_COBID3.text = (1280 + i).ToString("X")
                txtTPDO1_COBID3.text = (384 + i).ToString("X")
                txtTPDO2_COBID3.text = (640 + i).ToString("X")
                txtTPDO3_COBID3.text = (896 + i).ToString("X")
                txtTPDO4_COBID3.text = (1152 + i).ToString("X")
            Case "txtNodeID4"
                di = 3
                txtRPDO1_COBID4.text = (512 + i).ToString("X")
                txtRPDO2_COBID4.text = (768 + i).ToString("X")
                txtRPDO3_COBID4.text = (1024 + i).ToString("X")
                txtRPDO4_COBID4.text = (1280 + i).ToString("X")
                txtTPDO1_COBID4.text = (384 + i).ToString("X")
                txtTPDO2_COBID4.text = (640 + i).ToString("X")
                txtTPDO3_COBID4.text = (896 + i).ToString("X")
                txtTPDO4_COBID4.text = (1152 + i).ToString("X")
        End Select
        ' 31 is the upper bound, so each array has 32 slots, matching the 16 RPDO plus 16 TPDO
        ' boxes filled below.
        ReDim arrNodeIDCtrl(31)
        ReDim arrNodeIDParam(31)

        ' For node "5" these are 1413 (0x585), 1541 (0x605), 1797 (0x705) and 133 (0x85). The four
        ' bases differ, so the four values are always distinct.
        k = 1408 + i
        l = 1536 + i
        o = 1792 + i
        j = 128 + i

        ' The upper bound is the combo box's selected index, so index n means devices 0 to n.
        ' Devices before di are included, so the edited device's reserved IDs are checked against
        ' every device's PDOs, not only its own.
        For p = 0 To cmbDeviceQty.SelectedIndex
            ' Loads device p's boxes. The same slot layout is used for every device.
            Select Case p
                Case 0
                    arrNodeIDCtrl(0) = txtRPDO1_COBID1
                    arrNodeIDCtrl(1) = txtRPDO2_COBID1
                    arrNodeIDCtrl(2) = txtRPDO3_COBID1
                    arrNodeIDCtrl(3) = txtRPDO4_COBID1
                    arrNodeIDCtrl(4) = txtRPDO5_COBID1
                    arrNodeIDCtrl(5) = txtRPDO6_COBID1
                    arrNodeIDCtrl(6) = txtRPDO7_COBID1
                    arrNodeIDCtrl(7) = txtRPDO8_COBID1
                    arrNodeIDCtrl(8) = txtRPDO9_COBID1
                    arrNodeIDCtrl(9) = txtRPDO10_COBID1
                    arrNodeIDCtrl(10) = txtRPDO11_COBID1
                    arrNodeIDCtrl(11) = txtRPDO12_COBID1
                    arrNodeIDCtrl(12) = txtRPDO13_COBID1
                    arrNodeIDCtrl(13) = txtRPDO14_COBID1
                    arrNodeIDCtrl(14) = txtRPDO15_COBID1
                    arrNodeIDCtrl(15) = txtRPDO16_COBID1
                    arrNodeIDCtrl(16) = txtTPDO1_COBID1
                    arrNodeIDCtrl(17) = txtTPDO2_COBID1
                    arrNodeIDCtrl(18) = txtTPDO3_COBID1
                    arrNodeIDCtrl(19) = txtTPDO4_COBID1
                    arrNodeIDCtrl(20) = txtTPDO5_COBID1
                    arrNodeIDCtrl(21) = txtTPDO6_COBID1
                    arrNodeIDCtrl(22) = txtTPDO7_COBID1
                    arrNodeIDCtrl(23) = txtTPDO8_COBID1
                    arrNodeIDCtrl(24) = txtTPDO9_COBID1
                    arrNodeIDCtrl(25) = txtTPDO10_COBID1
                    arrNodeIDCtrl(26) = txtTPDO11_COBID1
                    arrNodeIDCtrl(27) = txtTPDO12_COBID1
                    arrNodeIDCtrl(28) = txtTPDO13_COBID1
                    arrNodeIDCtrl(29) = txtTPDO14_COBID1
                    arrNodeIDCtrl(30) = txtTPDO15_COBID1
                    arrNodeIDCtrl(31) = txtTPDO16_COBID1
                Case 1
                    arrNodeIDCtrl(0) = txtRPDO1_COBID2
                    arrNodeIDCtrl(1) = txtRPDO2_COBID2
                    arrNodeIDCtrl(2) = txtRPDO3_COBID2
                    arrNodeIDCtrl(3) = txtRPDO4_COBID2
                    arrNodeIDCtrl(4) = txtRPDO5_COBID2
                    arrNodeIDCtrl(5) = txtRPDO6_COBID2
                    arrNodeIDCtrl(6) = txtRPDO7_COBID2
                    arrNodeIDCtrl(7) = txtRPDO8_COBID2
                    arrNodeIDCtrl(8) = txtRPDO9_COBID2
                    arrNodeIDCtrl(9) = txtRPDO10_COBID2
                    arrNodeIDCtrl(10) = txtRPDO11_COBID2
                    arrNodeIDCtrl(11) = txtRPDO12_COBID2
                    arrNodeIDCtrl(12) = txtRPDO13_COBID2
                    arrNodeIDCtrl(13) = txtRPDO14_COBID2
                    arrNodeIDCtrl(14) = txtRPDO15_COBID2
                    arrNodeIDCtrl(15) = txtRPDO16_COBID2
                    arrNodeIDCtrl(16) = txtTPDO1_COBID2
                    arrNodeIDCtrl(17) = txtTPDO2_COBID2
                    arrNodeIDCtrl(18) = txtTPDO3_COBID2
                    arrNodeIDCtrl(19) = txtTPDO4_COBID2
                    arrNodeIDCtrl(20) = txtTPDO5_COBID2
                    arrNodeIDCtrl(21) = txtTPDO6_COBID2
                    arrNodeIDCtrl(22) = txtTPDO7_COBID2
                    arrNodeIDCtrl(23) = txtTPDO8_COBID2
                    arrNodeIDCtrl(24) = txtTPDO9_COBID2
                    arrNodeIDCtrl(25) = txtTPDO10_COBID2
                    arrNodeIDCtrl(26) = txtTPDO11_COBID2
                    arrNodeIDCtrl(27) = txtTPDO12_COBID2
                    arrNodeIDCtrl(28) = txtTPDO13_COBID2
                    arrNodeIDCtrl(29) = txtTPDO14_COBID2
                    arrNodeIDCtrl(30) = txtTPDO15_COBID2
                    arrNodeIDCtrl(31) = txtTPDO16_COBID2
                Case 2
                    arrNodeIDCtrl(0) = txtRPDO1_COBID3
                    arrNodeIDCtrl(1) = txtRPDO2_COBID3
                    arrNodeIDCtrl(2) = txtRPDO3_COBID3
                    arrNodeIDCtrl(3) = txtRPDO4_COBID3
                    arrNodeIDCtrl(4) = txtRPDO5_COBID3
                    arrNodeIDCtrl(5) = txtRPDO6_COBID3
                    arrNodeIDCtrl(6) = txtRPDO7_COBID3
                    arrNodeIDCtrl(7) = txtRPDO8_COBID3
                    arrNodeIDCtrl(8) = txtRPDO9_COBID3
                    arrNodeIDCtrl(9) = txtRPDO10_COBID3
                    arrNodeIDCtrl(10) = txtRPDO11_COBID3
                    arrNodeIDCtrl(11) = txtRPDO12_COBID3
                    arrNodeIDCtrl(12) = txtRPDO13_COBID3
                    arrNodeIDCtrl(13) = txtRPDO14_COBID3
                    arrNodeIDCtrl(14) = txtRPDO15_COBID3
                    arrNodeIDCtrl(15) = txtRPDO16_COBID3
                    arrNodeIDCtrl(16) = txtTPDO1_COBID3
                    arrNodeIDCtrl(17) = txtTPDO2_COBID3
                    arrNodeIDCtrl(18) = txtTPDO3_COBID3
                    arrNodeIDCtrl(19) = txtTPDO4_COBID3
                    arrNodeIDCtrl(20) = txtTPDO5_COBID3
                    arrNodeIDCtrl(21) = txtTPDO6_COBID3
                    arrNodeIDCtrl(22) = txtTPDO7_COBID3
                    arrNodeIDCtrl(23) = txtTPDO8_COBID3
                    arrNodeIDCtrl(24) = txtTPDO9_COBID3
                    arrNodeIDCtrl(25) = txtTPDO10_COBID3
                    arrNodeIDCtrl(26) = txtTPDO11_COBID3
                    arrNodeIDCtrl(27) = txtTPDO12_COBID3
                    arrNodeIDCtrl(28) = txtTPDO13_COBID3
                    arrNodeIDCtrl(29) = txtTPDO14_COBID3
                    arrNodeIDCtrl(30) = txtTPDO15_COBID3
                    arrNodeIDCtrl(31) = txtTPDO16_COBID3
                Case 3
                    arrNodeIDCtrl(0) = txtRPDO1_COBID4
                    arrNodeIDCtrl(1) = txtRPDO2_COBID4
                    arrNodeIDCtrl(2) = txtRPDO3_COBID4
                    arrNodeIDCtrl(3) = txtRPDO4_COBID4
                    arrNodeIDCtrl(4) = txtRPDO5_COBID4
                    arrNodeIDCtrl(5) = txtRPDO6_COBID4
                    arrNodeIDCtrl(6) = txtRPDO7_COBID4
                    arrNodeIDCtrl(7) = txtRPDO8_COBID4
                    arrNodeIDCtrl(8) = txtRPDO9_COBID4
                    arrNodeIDCtrl(9) = txtRPDO10_COBID4
                    arrNodeIDCtrl(10) = txtRPDO11_COBID4
                    arrNodeIDCtrl(11) = txtRPDO12_COBID4
                    arrNodeIDCtrl(12) = txtRPDO13_COBID4
                    arrNodeIDCtrl(13) = txtRPDO14_COBID4
                    arrNodeIDCtrl(14) = txtRPDO15_COBID4
                    arrNodeIDCtrl(15) = txtRPDO16_COBID4
                    arrNodeIDCtrl(16) = txtTPDO1_COBID4
                    arrNodeIDCtrl(17) = txtTPDO2_COBID4
                    arrNodeIDCtrl(18) = txtTPDO3_COBID4
                    arrNodeIDCtrl(19) = txtTPDO4_COBID4
                    arrNodeIDCtrl(20) = txtTPDO5_COBID4
                    arrNodeIDCtrl(21) = txtTPDO6_COBID4
                    arrNodeIDCtrl(22) = txtTPDO7_COBID4
                    arrNodeIDCtrl(23) = txtTPDO8_COBID4
                    arrNodeIDCtrl(24) = txtTPDO9_COBID4
                    arrNodeIDCtrl(25) = txtTPDO10_COBID4
                    arrNodeIDCtrl(26) = txtTPDO11_COBID4
                    arrNodeIDCtrl(27) = txtTPDO12_COBID4
                    arrNodeIDCtrl(28) = txtTPDO13_COBID4
                    arrNodeIDCtrl(29) = txtTPDO14_COBID4
                    arrNodeIDCtrl(30) = txtTPDO15_COBID4
                    arrNodeIDCtrl(31) = txtTPDO16_COBID4
            End Select ' End of device
            ' Check for each device PDO cannot be RSDO, TSDO, HEARTBEAT, or EMERGENCY
            For q = 0 To 31
                ' Disabled boxes are skipped entirely and keep whatever background they had.
                If arrNodeIDCtrl(q).Enabled Then
                    ' This check parses the text as hex, so "0585" and "585" both match. Text that
                    ' is not hex matches none of these IDs.
                    If HexValue(arrNodeIDCtrl(q).Text) = k Then
                        ' The first match ends the handler, so later boxes and devices stay
                        ' unchecked until the next validation.
                        MessageBox.Show("PDO COB-ID cannot be TSDO of Device " & (di + 1))
                        arrNodeIDCtrl(q).BackColor = Color.Yellow
                        ' The move is relative to the current tab. It reaches device p's tab when
                        ' the selected tab shows device di and device tabs sit in order. Example:
                        ' editing device 2 (di = 1) on its tab with a clash in device 4 (p = 3)
                        ' moves two tabs right.
                        TabControl1.SelectedIndex = TabControl1.SelectedIndex + (p - di)
                        ' Every tab jump in this handler is followed by this same caption check.
                        If TabControl1.SelectedIndex = (12 + cmbDeviceQty.SelectedIndex) Then
                            OK_Button.Text = "OK"
                        End If
                        arrNodeIDCtrl(q).SelectAll()
                        arrNodeIDCtrl(q).Focus()
                        Exit Sub
                    ElseIf HexValue(arrNodeIDCtrl(q).Text) = l Then
                        MessageBox.Show("PDO COB-ID cannot be RSDO of Device " & (di + 1))
                        arrNodeIDCtrl(q).BackColor = Color.Yellow
                        TabControl1.SelectedIndex = TabControl1.SelectedIndex + (p - di)
                        If TabControl1.SelectedIndex = (12 + cmbDeviceQty.SelectedIndex) Then
                            OK_Button.Text = "OK"
                        End If
                        arrNodeIDCtrl(q).SelectAll()
                        arrNodeIDCtrl(q).Focus()
                        Exit Sub
                    ElseIf HexValue(arrNodeIDCtrl(q).Text) = o Then
                        MessageBox.Show("PDO COB-ID cannot be Heart Beat of Device " & (di + 1))
                        arrNodeIDCtrl(q).BackColor = Color.Yellow
                        TabControl1.SelectedIndex = TabControl1.SelectedIndex + (p - di)
                        If TabControl1.SelectedIndex = (12 + cmbDeviceQty.SelectedIndex) Then
                            OK_Button.Text = "OK"
                        End If
                        arrNodeIDCtrl(q).SelectAll()
                        arrNodeIDCtrl(q).Focus()
                        Exit Sub
                    ElseIf HexValue(arrNodeIDCtrl(q).Text) = j Then
                        MessageBox.Show("PDO COB-ID cannot be Emegency of Device " & (di + 1))
                        arrNodeIDCtrl(q).BackColor = Color.Yellow
                        TabControl1.SelectedIndex = TabControl1.SelectedIndex + (p - di)
                        If TabControl1.SelectedIndex = (12 + cmbDeviceQty.SelectedIndex) Then
                            OK_Button.Text = "OK"
                        End If
                        arrNodeIDCtrl(q).SelectAll()
                        arrNodeIDCtrl(q).Focus()
                        Exit Sub
                    Else
                        ' A box that clears all four checks loses any yellow left by an earlier
                        ' validation.
                        arrNodeIDCtrl(q).BackColor = SystemColors.Window
                    End If
                End If
            Next

            ' Check If PDO is unique
            If p = di Then
                ' Runs only in the pass for the edited device, comparing each pair of its boxes
                ' once: 32 × 31 / 2 = 496 pairs. Other devices are not checked for duplicates
                ' among their own boxes here.
                For q = 0 To 30
                    For r = q + 1 To 31
                        ' A pair is compared only when both boxes are enabled.
                        If arrNodeIDCtrl(q).Enabled AndAlso arrNodeIDCtrl(r).Enabled Then
                            ' A trimmed, case-insensitive string compare, or a numeric one when
                            ' both parse as hex. "205" and "0205" count as equal, as in the
                            ' service-ID check above.
                            If arrNodeIDCtrl(q).Text.ToUpper.Trim = arrNodeIDCtrl(r).Text.ToUpper.Trim OrElse SameHex(arrNodeIDCtrl(q).Text, arrNodeIDCtrl(r).Text) Then
                                ' Both boxes of the pair are marked and the later one gets focus.
                                ' The tab is not changed, since p equals di.
                                arrNodeIDCtrl(q).BackColor = Color.Yellow
                                arrNodeIDCtrl(r).BackColor = Color.Yellow
                                MessageBox.Show("PDO COB-ID must be unique")
                                arrNodeIDCtrl(r).SelectAll()
                                arrNodeIDCtrl(r).Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    ' Box q is reset only after it has been compared with every later box without
                    ' a match.
                    arrNodeIDCtrl(q).BackColor = SystemColors.Window
                Next
            End If

            ' With one device there is no other device to compare with. The loop would end after
            ' this pass anyway.
            If cmbDeviceQty.SelectedIndex = 0 Then
                Exit Sub
            End If
            ' Define the rest of the devices to be compared
            For q = p + 1 To cmbDeviceQty.SelectedIndex
                ' arrNodeIDParam is reloaded for each q, while arrNodeIDCtrl still holds device p.
                Select Case q
                    Case 0
                        arrNodeIDParam(0) = txtRPDO1_COBID1
                        arrNodeIDParam(1) = txtRPDO2_COBID1
                        arrNodeIDParam(2) = txtRPDO3_COBID1
                        arrNodeIDParam(3) = txtRPDO4_COBID1
                        arrNodeIDParam(4) = txtRPDO5_COBID1
                        arrNodeIDParam(5) = txtRPDO6_COBID1
                        arrNodeIDParam(6) = txtRPDO7_COBID1
                        arrNodeIDParam(7) = txtRPDO8_COBID1
                        arrNodeIDParam(8) = txtRPDO9_COBID1
                        arrNodeIDParam(9) = txtRPDO10_COBID1
                        arrNodeIDParam(10) = txtRPDO11_COBID1
                        arrNodeIDParam(11) = txtRPDO12_COBID1
                        arrNodeIDParam(12) = txtRPDO13_COBID1
                        arrNodeIDParam(13) = txtRPDO14_COBID1
                        arrNodeIDParam(14) = txtRPDO15_COBID1
                        arrNodeIDParam(15) = txtRPDO16_COBID1
                        arrNodeIDParam(16) = txtTPDO1_COBID1
                        arrNodeIDParam(17) = txtTPDO2_COBID1
                        arrNodeIDParam(18) = txtTPDO3_COBID1
                        arrNodeIDParam(19) = txtTPDO4_COBID1
                        arrNodeIDParam(20) = txtTPDO5_COBID1
                        arrNodeIDParam(21) = txtTPDO6_COBID1
                        arrNodeIDParam(22) = txtTPDO7_COBID1
                        arrNodeIDParam(23) = txtTPDO8_COBID1
                        arrNodeIDParam(24) = txtTPDO9_COBID1
                        arrNodeIDParam(25) = txtTPDO10_COBID1
                        arrNodeIDParam(26) = txtTPDO11_COBID1
                        arrNodeIDParam(27) = txtTPDO12_COBID1
                        arrNodeIDParam(28) = txtTPDO13_COBID1
                        arrNodeIDParam(29) = txtTPDO14_COBID1
                        arrNodeIDParam(30) = txtTPDO15_COBID1
                        arrNodeIDParam(31) = txtTPDO16_COBID1
                    Case 1
                        arrNodeIDParam(0) = txtRPDO1_COBID2
                        arrNodeIDParam(1) = txtRPDO2_COBID2
                        arrNodeIDParam(2) = txtRPDO3_COBID2
                        arrNodeIDParam(3) = txtRPDO4_COBID2
                        arrNodeIDParam(4) = txtRPDO5_COBID2
                        arrNodeIDParam(5) = txtRPDO6_COBID2
                        arrNodeIDParam(6) = txtRPDO7_COBID2
                        arrNodeIDParam(7) = txtRPDO8_COBID2
                        arrNodeIDParam(8) = txtRPDO9_COBID2
                        arrNodeIDParam(9) = txtRPDO10_COBID2
                        arrNodeIDParam(10) = txtRPDO11_COBID2
                        arrNodeIDParam(11) = txtRPDO12_COBID2
                        arrNodeIDParam(12) = txtRPDO13_COBID2
                        arrNodeIDParam(13) = txtRPDO14_COBID2
                        arrNodeIDParam(14) = txtRPDO15_COBID2
                        arrNodeIDParam(15) = txtRPDO16_COBID2
                        arrNodeIDParam(16) = txtTPDO1_COBID2
                        arrNodeIDParam(17) = txtTPDO2_COBID2
                        arrNodeIDParam(18) = txtTPDO3_COBID2
                        arrNodeIDParam(19) = txtTPDO4_COBID2
                        arrNodeIDParam(20) = txtTPDO5_COBID2
                        arrNodeIDParam(21) = txtTPDO6_COBID2
                        arrNodeIDParam(22) = txtTPDO7_COBID2
                        arrNodeIDParam(23) = txtTPDO8_COBID2
                        arrNodeIDParam(24) = txtTPDO9_COBID2
                        arrNodeIDParam(25) = txtTPDO10_COBID2
                        arrNodeIDParam(26) = txtTPDO11_COBID2
                        arrNodeIDParam(27) = txtTPDO12_COBID2
                        arrNodeIDParam(28) = txtTPDO13_COBID2
                        arrNodeIDParam(29) = txtTPDO14_COBID2
                        arrNodeIDParam(30) = txtTPDO15_COBID2
                        arrNodeIDParam(31) = txtTPDO16_COBID2
                    Case 2
                        arrNodeIDParam(0) = txtRPDO1_COBID3
                        arrNodeIDParam(1) = txtRPDO2_COBID3
                        arrNodeIDParam(2) = txtRPDO3_COBID3
                        arrNodeIDParam(3) = txtRPDO4_COBID3
                        arrNodeIDParam(4) = txtRPDO5_COBID3
                        arrNodeIDParam(5) = txtRPDO6_COBID3
                        arrNodeIDParam(6) = txtRPDO7_COBID3
                        arrNodeIDParam(7) = txtRPDO8_COBID3
                        arrNodeIDParam(8) = txtRPDO9_COBID3
                        arrNodeIDParam(9) = txtRPDO10_COBID3
                        arrNodeIDParam(10) = txtRPDO11_COBID3
                        arrNodeIDParam(11) = txtRPDO12_COBID3
                        arrNodeIDParam(12) = txtRPDO13_COBID3
                        arrNodeIDParam(13) = txtRPDO14_COBID3
                        arrNodeIDParam(14) = txtRPDO15_COBID3
                        arrNodeIDParam(15) = txtRPDO16_COBID3
                        arrNodeIDParam(16) = txtTPDO1_COBID3
                        arrNodeIDParam(17) = txtTPDO2_COBID3
                        arrNodeIDParam(18) = txtTPDO3_COBID3
                        arrNodeIDParam(19) = txtTPDO4_COBID3
                        arrNodeIDParam(20) = txtTPDO5_COBID3
                        arrNodeIDParam(21) = txtTPDO6_COBID3
                        arrNodeIDParam(22) = txtTPDO7_COBID3
                        arrNodeIDParam(23) = txtTPDO8_COBID3
                        arrNodeIDParam(24) = txtTPDO9_COBID3
                        arrNodeIDParam(25) = txtTPDO10_COBID3
                        arrNodeIDParam(26) = txtTPDO11_COBID3
                        arrNodeIDParam(27) = txtTPDO12_COBID3
                        arrNodeIDParam(28) = txtTPDO13_COBID3
                        arrNodeIDParam(29) = txtTPDO14_COBID3
                        arrNodeIDParam(30) = txtTPDO15_COBID3
                        arrNodeIDParam(31) = txtTPDO16_COBID3
                    Case 3
                        arrNodeIDParam(0) = txtRPDO1_COBID4
                        arrNodeIDParam(1) = txtRPDO2_COBID4
                        arrNodeIDParam(2) = txtRPDO3_COBID4
                        arrNodeIDParam(3) = txtRPDO4_COBID4
                        arrNodeIDParam(4) = txtRPDO5_COBID4
                        arrNodeIDParam(5) = txtRPDO6_COBID4
                        arrNodeIDParam(6) = txtRPDO7_COBID4
                        arrNodeIDParam(7) = txtRPDO8_COBID4
                        arrNodeIDParam(8) = txtRPDO9_COBID4
                        arrNodeIDParam(9) = txtRPDO10_COBID4
                        arrNodeIDParam(10) = txtRPDO11_COBID4
                        arrNodeIDParam(11) = txtRPDO12_COBID4
                        arrNodeIDParam(12) = txtRPDO13_COBID4
                        arrNodeIDParam(13) = txtRPDO14_COBID4
                        arrNodeIDParam(14) = txtRPDO15_COBID4
                        arrNodeIDParam(15) = txtRPDO16_COBID4
                        arrNodeIDParam(16) = txtTPDO1_COBID4
                        arrNodeIDParam(17) = txtTPDO2_COBID4
                        arrNodeIDParam(18) = txtTPDO3_COBID4
                        arrNodeIDParam(19) = txtTPDO4_COBID4
                        arrNodeIDParam(20) = txtTPDO5_COBID4
                        arrNodeIDParam(21) = txtTPDO6_COBID4
                        arrNodeIDParam(22) = txtTPDO7_COBID4
                        arrNodeIDParam(23) = txtTPDO8_COBID4
                        arrNodeIDParam(24) = txtTPDO9_COBID4
                        arrNodeIDParam(25) = txtTPDO10_COBID4
                        arrNodeIDParam(26) = txtTPDO11_COBID4
                        arrNodeIDParam(27) = txtTPDO12_COBID4
                        arrNodeIDParam(28) = txtTPDO13_COBID4
                        arrNodeIDParam(29) = txtTPDO14_COBID4
                        arrNodeIDParam(30) = txtTPDO15_COBID4
                        arrNodeIDParam(31) = txtTPDO16_COBID4
                End Select
                ' Compare Param with Ctrl
                For r = 0 To 31
                    ' Box r of device p is cleared at the start of each row. This pass never marks
                    ' it yellow.
                    arrNodeIDCtrl(r).BackColor = SystemColors.Window
                    ' Every slot is compared with every slot, so an RPDO of one device can clash
                    ' with a TPDO of the other. That makes 32 × 32 = 1024 comparisons per device
                    ' pair.
                    For s = 0 To 31
                        ' Disabled boxes on either side are never compared, but the reset below
                        ' still runs for them.
                        If arrNodeIDCtrl(r).Enabled AndAlso arrNodeIDParam(s).Enabled Then
                            ' Same text or numeric compare as within a device.
                            ' Numerically equal IDs written differently are caught here too.
                            If arrNodeIDCtrl(r).Text.ToUpper.Trim = arrNodeIDParam(s).Text.ToUpper.Trim OrElse SameHex(arrNodeIDCtrl(r).Text, arrNodeIDParam(s).Text) Then
                                ' Only the later device's box is marked and focused; the matching
                                ' box of device p keeps its colour.
                                arrNodeIDParam(s).BackColor = Color.Yellow
                                MessageBox.Show("PDO COB-ID must be unique")
                                ' The offset uses q, the device holding the marked box. Example:
                                ' di = 0, p = 1, q = 3 moves three tabs right from device 1's tab.
                                TabControl1.SelectedIndex = TabControl1.SelectedIndex + (q - di)
                                If TabControl1.SelectedIndex = (12 + cmbDeviceQty.SelectedIndex) Then
                                    OK_Button.Text = "OK"
                                End If
                                arrNodeIDParam(s).SelectAll()
                                arrNodeIDParam(s).Focus()
                                Exit Sub
                            End If
                        End If
                        ' Box s is cleared after each comparison that did not match. A yellow set
                        ' on an earlier pass or validation only survives until the next comparison
                        ' with that box.
                        arrNodeIDParam(s).BackColor = SystemColors.Window
                    Next
                Next
            Next

        Next
    End Sub

    ' Returns the hex value of text, or -1 when it cannot be read as a 16-bit hex number.
    Private Function HexValue(text As String) As Integer
        Try
            ' Base 16 as in the node ID parse, so "585" gives 1413. Convert also accepts a "0x" or
            ' "0X" prefix here, so "0x585" is equal too.
            Return Convert.ToUInt16(text, 16)
        Catch ex As FormatException
            Return -1
        Catch ex As OverflowException
            ' Text above "FFFF", such as "10000", does not fit 16 bits and lands here.
            Return -1
        Catch ex As ArgumentException
            ' Only these three exception types become -1; any other exception still propagates to
            ' the caller.
            Return -1
        End Try
    End Function
End Class
