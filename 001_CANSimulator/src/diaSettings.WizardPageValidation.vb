Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the settings on the current tab, then does one of two things. If the button reads OK,
    ''' it applies the settings to the main window and closes the dialog. Otherwise it moves to the
    ''' next tab for the chosen protocol. A failed check shows a message, colours the offending
    ''' boxes yellow and returns, so the tab and the button text stay as they were.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' cmbProtocol's SelectedIndex picks which block of device checks runs. Index 0 runs the
        ' CAN checks below, index 1 the J1939 checks, and every other value, -1 included, the
        ' CANopen checks. Only the tab showing when the button is pressed is checked, so each
        ' device page is checked on a click made while it is on show. Checks for pages the user
        ' has already passed are not repeated.
        If cmbProtocol.SelectedIndex = 0 Then   'CAN BUS protocol
            ' CAN device pages are tabs 4 to 7, one per device. Each page is checked only against
            ' itself and lower-numbered devices; a higher-numbered device's page makes the
            ' comparison back.
            If TabControl1.SelectedIndex = 4 Then
                ' Bound 29 gives 30 slots, 0 to 29, one per receive ID box on device 1's page.
                ' Every loop below indexes up to Qty-1, so the quantity control must not exceed
                ' 30.
                Dim txtReceiveCANID_arr_1(29) As TextBox

                ' bRxCANID_Same is a local flag with two jobs in this branch. It first records
                ' whether the Rx watchdog ID was found among the receive IDs, and then whether any
                ' two receive IDs clash. It lives only for this click, so no result carries over
                ' to the next one.
                Dim bRxCANID_Same As Boolean = False
                'Assign sequence of control array members
                txtReceiveCANID_arr_1(0) = txtReceiveCANID1_1
                ' Slot i holds the box numbered i+1, so a loop index maps straight to the box
                ' order on the page. For example, with a quantity of 3 the loops read boxes 1, 2
                ' and 3 and never look at boxes 4 to 30, whatever text they hold.
                txtReceiveCANID_arr_1(1) = txtReceiveCANID2_1
                txtReceiveCANID_arr_1(2) = txtReceiveCANID3_1
                txtReceiveCANID_arr_1(3) = txtReceiveCANID4_1
                txtReceiveCANID_arr_1(4) = txtReceiveCANID5_1
                txtReceiveCANID_arr_1(5) = txtReceiveCANID6_1
                txtReceiveCANID_arr_1(6) = txtReceiveCANID7_1
                txtReceiveCANID_arr_1(7) = txtReceiveCANID8_1
                txtReceiveCANID_arr_1(8) = txtReceiveCANID9_1
                txtReceiveCANID_arr_1(9) = txtReceiveCANID10_1
                txtReceiveCANID_arr_1(10) = txtReceiveCANID11_1
                txtReceiveCANID_arr_1(11) = txtReceiveCANID12_1
                txtReceiveCANID_arr_1(12) = txtReceiveCANID13_1
                txtReceiveCANID_arr_1(13) = txtReceiveCANID14_1
                txtReceiveCANID_arr_1(14) = txtReceiveCANID15_1
                txtReceiveCANID_arr_1(15) = txtReceiveCANID16_1
                txtReceiveCANID_arr_1(16) = txtReceiveCANID17_1
                txtReceiveCANID_arr_1(17) = txtReceiveCANID18_1
                txtReceiveCANID_arr_1(18) = txtReceiveCANID19_1
                txtReceiveCANID_arr_1(19) = txtReceiveCANID20_1
                txtReceiveCANID_arr_1(20) = txtReceiveCANID21_1
                txtReceiveCANID_arr_1(21) = txtReceiveCANID22_1
                txtReceiveCANID_arr_1(22) = txtReceiveCANID23_1
                txtReceiveCANID_arr_1(23) = txtReceiveCANID24_1
                txtReceiveCANID_arr_1(24) = txtReceiveCANID25_1
                txtReceiveCANID_arr_1(25) = txtReceiveCANID26_1
                txtReceiveCANID_arr_1(26) = txtReceiveCANID27_1
                txtReceiveCANID_arr_1(27) = txtReceiveCANID28_1
                txtReceiveCANID_arr_1(28) = txtReceiveCANID29_1
                ' Once this line runs, all 30 slots are filled, so any index from 0 to 29 reads a
                ' real box. Slots beyond the current quantity stay in the array, but none of the
                ' loops that follow reads them.
                txtReceiveCANID_arr_1(29) = txtReceiveCANID30_1
                ' The flag is set to False again right before the Rx watchdog search, so the
                ' search starts from a known state whatever ran between the declaration and here.
                bRxCANID_Same = False

                ' With the Rx watchdog enabled, its ID must equal one of the first Qty receive
                ' IDs. IDs are parsed as hex, so "7E0" and "07e0" match. With Qty 0 the loop never
                ' runs and the flag stays False, so an enabled Rx watchdog is always rejected.
                If chkRxWatchdogEnable1.Checked = True Then

                    ' The Decimal quantity minus one, converted with CInt, gives the last index.
                    ' For Qty 3 the bound is 2, so boxes 0, 1 and 2 are compared with the Rx
                    ' watchdog box. The watchdog text is parsed again on every pass.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty1.Value - 1)
                        ' Convert.ToUInt32 with base 16 throws on empty or non-hex text. This
                        ' handler has no Try block, so such text ends the click with an exception
                        ' rather than a message box.
                        If Convert.ToUInt32(txtReceiveCANID_arr_1(i).Text, 16) =
                    Convert.ToUInt32(txtRxWatchdogCANID1.Text, 16) Then
                            ' The scan stops at the first match, so boxes after the matching one
                            ' are not parsed on this pass. Non-hex text in those later boxes does
                            ' not end the click here, although the duplicate scan below still
                            ' reads them.
                            bRxCANID_Same = True
                            Exit For
                        End If
                    Next

                    ' A failed search marks only the Rx watchdog box, and the receive ID boxes
                    ' keep their colours. The handler returns at once, so the duplicate check and
                    ' every Tx watchdog check are skipped on this click.
                    If bRxCANID_Same = False Then
                        txtRxWatchdogCANID1.BackColor = Color.Yellow
                        MsgBox("Rx Watchdog CAN ID must be one of Rx CAN IDs", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        ' A found match clears any yellow that an earlier failed click left on the
                        ' Rx watchdog box.
                        txtRxWatchdogCANID1.BackColor = SystemColors.Window
                    End If
                End If


                ' This reset is required because the Rx watchdog check above leaves the flag True
                ' when it finds its match. Without the reset, the duplicate scan would report
                ' "must be different" for a device that has no duplicates.
                bRxCANID_Same = False
                ' The quantity is compared as a Decimal. With fewer than two IDs there is no pair
                ' to compare, so the flag stays False and the message below is not shown.
                If numReceivedCANID_Qty1.Value >= 2 Then
                    ' Every pair i<j among the first Qty IDs is compared once; for example, Qty 4
                    ' gives 6 pairs. The scan stops at the first duplicate, so only that pair is
                    ' marked yellow.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty1.Value - 2)
                        ' j always starts one past i, so no box is compared with itself and no
                        ' pair is tested twice. For Qty 3 the pairs are (0,1), (0,2) and (1,2), in
                        ' that order.
                        For j As Integer = i + 1 To CInt(numReceivedCANID_Qty1.Value - 1)

                            ' Both boxes are parsed afresh for each pair, so box i is parsed once
                            ' for every later box. Values equal after hex parsing count as
                            ' duplicates even when the text differs, such as "1F" and "01f".
                            If Convert.ToUInt32(txtReceiveCANID_arr_1(i).Text, 16) =
                                    Convert.ToUInt32(txtReceiveCANID_arr_1(j).Text, 16) Then
                                ' Exit For on its own leaves only the inner loop. Setting the flag
                                ' is what lets the outer loop, and then the test after both loops,
                                ' see the duplicate.
                                bRxCANID_Same = True
                                txtReceiveCANID_arr_1(i).BackColor = Color.Yellow
                                txtReceiveCANID_arr_1(j).BackColor = Color.Yellow
                                Exit For
                            Else
                                ' A non-matching pair is set back to the window colour, which
                                ' clears yellow left from an earlier click. Boxes the scan never
                                ' reaches, past the first duplicate, keep whatever colour they
                                ' had.
                                txtReceiveCANID_arr_1(i).BackColor = SystemColors.Window
                                txtReceiveCANID_arr_1(j).BackColor = SystemColors.Window
                            End If

                        Next
                        ' The outer loop is left as soon as the flag is set. Otherwise it would
                        ' carry on with the next i, and a later non-matching pair that includes
                        ' one of the two marked boxes would set that box back to the window colour
                        ' before the message appears.
                        If bRxCANID_Same = True Then Exit For
                    Next
                End If
                ' The message appears after both loops have ended, with the clashing pair already
                ' marked. The handler then returns, so no Tx watchdog check runs on this click.
                If bRxCANID_Same = True Then
                    MsgBox("Received CAN ID must be different ", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The Tx watchdog ID must differ from every one of this device's first Qty receive
                ' IDs. Both are compared as hex values.
                If chkTxWatchdogEnable1.Checked = True Then
                    ' The same quantity bounds this scan as the checks above, so receive boxes
                    ' past the quantity never block a Tx watchdog ID. For Qty 2, a Tx watchdog ID
                    ' equal to the text in the third receive box still passes.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty1.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_1(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID1.Text, 16) Then
                            ' The Tx watchdog box and the first receive box that matches it both
                            ' turn yellow, which shows the user which pair clashes. The handler
                            ' leaves straight after, so later matching boxes are not marked.
                            txtTxWatchdogCANID1.BackColor = Color.Yellow
                            txtReceiveCANID_arr_1(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID ", MsgBoxStyle.Critical)
                            ' Setting the local array to Nothing only drops this method's
                            ' references. The TextBox controls stay on the form with the colours
                            ' just set.
                            txtReceiveCANID_arr_1 = Nothing
                            Exit Sub
                        End If
                    Next

                    ' This point is reached only when no receive ID matched, so the Tx watchdog
                    ' box can go back to the normal colour. The Rx watchdog test below may colour
                    ' it again.
                    txtTxWatchdogCANID1.BackColor = SystemColors.Window
                    ' The array is not read again in this branch. The Rx watchdog comparison below
                    ' reads its two boxes by name.
                    txtReceiveCANID_arr_1 = Nothing
                    If chkRxWatchdogEnable1.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID1.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID1.BackColor = Color.Yellow
                            txtRxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from Rx Watchdog CAN ID ", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID1.BackColor = SystemColors.Window
                        End If
                    End If
                End If

                ' Reached when every check passed or both watchdogs are off. Both watchdog boxes
                ' lose any yellow left from an earlier failed click.
                txtTxWatchdogCANID1.BackColor = SystemColors.Window
                txtRxWatchdogCANID1.BackColor = SystemColors.Window
            ElseIf TabControl1.SelectedIndex = 5 Then

                ' Device 2's page runs the same self-checks as device 1. Its Tx watchdog ID is
                ' also checked against device 1's receive IDs, Tx watchdog ID and Rx watchdog ID.
                Dim txtReceiveCANID_arr_2(29) As TextBox

                ' bRxCANID_Same2 does for device 2 what bRxCANID_Same does for device 1, and it is
                ' likewise local to this click.
                Dim bRxCANID_Same2 As Boolean = False
                'Assign sequence of control array members
                txtReceiveCANID_arr_2(0) = txtReceiveCANID1_2
                ' The slots map to device 2's boxes in page order, slot i to box i+1, just as
                ' device 1's array does on tab 4.
                txtReceiveCANID_arr_2(1) = txtReceiveCANID2_2
                txtReceiveCANID_arr_2(2) = txtReceiveCANID3_2
                txtReceiveCANID_arr_2(3) = txtReceiveCANID4_2
                txtReceiveCANID_arr_2(4) = txtReceiveCANID5_2
                txtReceiveCANID_arr_2(5) = txtReceiveCANID6_2
                txtReceiveCANID_arr_2(6) = txtReceiveCANID7_2
                txtReceiveCANID_arr_2(7) = txtReceiveCANID8_2
                txtReceiveCANID_arr_2(8) = txtReceiveCANID9_2
                txtReceiveCANID_arr_2(9) = txtReceiveCANID10_2
                txtReceiveCANID_arr_2(10) = txtReceiveCANID11_2
                txtReceiveCANID_arr_2(11) = txtReceiveCANID12_2
                txtReceiveCANID_arr_2(12) = txtReceiveCANID13_2
                txtReceiveCANID_arr_2(13) = txtReceiveCANID14_2
                txtReceiveCANID_arr_2(14) = txtReceiveCANID15_2
                txtReceiveCANID_arr_2(15) = txtReceiveCANID16_2
                txtReceiveCANID_arr_2(16) = txtReceiveCANID17_2
                txtReceiveCANID_arr_2(17) = txtReceiveCANID18_2
                txtReceiveCANID_arr_2(18) = txtReceiveCANID19_2
                txtReceiveCANID_arr_2(19) = txtReceiveCANID20_2
                txtReceiveCANID_arr_2(20) = txtReceiveCANID21_2
                txtReceiveCANID_arr_2(21) = txtReceiveCANID22_2
                txtReceiveCANID_arr_2(22) = txtReceiveCANID23_2
                txtReceiveCANID_arr_2(23) = txtReceiveCANID24_2
                txtReceiveCANID_arr_2(24) = txtReceiveCANID25_2
                txtReceiveCANID_arr_2(25) = txtReceiveCANID26_2
                txtReceiveCANID_arr_2(26) = txtReceiveCANID27_2
                txtReceiveCANID_arr_2(27) = txtReceiveCANID28_2
                txtReceiveCANID_arr_2(28) = txtReceiveCANID29_2
                ' With slot 29 set, all 30 of device 2's receive boxes can be reached through the
                ' array, until the Tx watchdog block refills it with device 1's boxes.
                txtReceiveCANID_arr_2(29) = txtReceiveCANID30_2

                ' The flag starts False before the Rx watchdog search, so a match is the only
                ' thing that can set it.
                bRxCANID_Same2 = False

                If chkRxWatchdogEnable2.Checked = True Then

                    ' Device 2's own quantity bounds this search, so the Rx watchdog ID must be
                    ' among device 2's first Qty receive IDs. Device 1's receive IDs do not count
                    ' here.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty2.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_2(i).Text, 16) =
                    Convert.ToUInt32(txtRxWatchdogCANID2.Text, 16) Then
                            ' The first match ends the search. The flag then tells the test below
                            ' to clear the watchdog box instead of marking it.
                            bRxCANID_Same2 = True
                            Exit For
                        End If
                    Next

                    ' On failure only the Rx watchdog box is marked, and the handler returns
                    ' before the duplicate and Tx watchdog checks on this page.
                    If bRxCANID_Same2 = False Then
                        txtRxWatchdogCANID2.BackColor = Color.Yellow
                        MsgBox("Rx Watchdog CAN ID must be one of Rx CAN IDs", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        txtRxWatchdogCANID2.BackColor = SystemColors.Window
                    End If
                End If

                ' The flag is reset for the same reason as on device 1's page: the Rx watchdog
                ' match above leaves it True.
                bRxCANID_Same2 = False
                ' Device 2's receive IDs are compared only among themselves here, not with device
                ' 1's. With Qty 5 the nested loops test 10 pairs and stop at the first equal one.
                If numReceivedCANID_Qty2.Value >= 2 Then
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty2.Value - 2)
                        For j As Integer = i + 1 To CInt(numReceivedCANID_Qty2.Value - 1)

                            If Convert.ToUInt32(txtReceiveCANID_arr_2(i).Text, 16) =
                        Convert.ToUInt32(txtReceiveCANID_arr_2(j).Text, 16) Then
                                ' The flag carries the result out of the inner loop. The test
                                ' after the inner loop reads it to leave the outer loop too.
                                bRxCANID_Same2 = True
                                txtReceiveCANID_arr_2(i).BackColor = Color.Yellow
                                txtReceiveCANID_arr_2(j).BackColor = Color.Yellow
                                Exit For
                            Else
                                txtReceiveCANID_arr_2(i).BackColor = SystemColors.Window
                                txtReceiveCANID_arr_2(j).BackColor = SystemColors.Window


                            End If
                        Next
                        ' Leaving the outer loop at once keeps the marked pair yellow, because a
                        ' later pass could otherwise reset one of its boxes.
                        If bRxCANID_Same2 = True Then Exit For
                    Next
                End If
                ' The message does not name a device. The yellow boxes on device 2's page show
                ' where the clash is.
                If bRxCANID_Same2 = True Then
                    MsgBox("Received CAN ID must be different ", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The same array variable is refilled below with device 1's boxes. Changing the
                ' array slots changes only which boxes the loop reads, not the boxes themselves.
                If chkTxWatchdogEnable2.Checked = True Then
                    ' The first pass compares the Tx watchdog ID with device 2's own first Qty
                    ' receive IDs, while the array still holds device 2's boxes.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty2.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_2(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            txtReceiveCANID_arr_2(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_2 = Nothing
                            Exit Sub
                        End If
                    Next
                    'Here's the importance to use textbox array for received CAN ID
                    'Check Device 1
                    txtReceiveCANID_arr_2(0) = txtReceiveCANID1_1
                    txtReceiveCANID_arr_2(1) = txtReceiveCANID2_1
                    txtReceiveCANID_arr_2(2) = txtReceiveCANID3_1
                    txtReceiveCANID_arr_2(3) = txtReceiveCANID4_1
                    txtReceiveCANID_arr_2(4) = txtReceiveCANID5_1
                    txtReceiveCANID_arr_2(5) = txtReceiveCANID6_1
                    txtReceiveCANID_arr_2(6) = txtReceiveCANID7_1
                    txtReceiveCANID_arr_2(7) = txtReceiveCANID8_1
                    txtReceiveCANID_arr_2(8) = txtReceiveCANID9_1
                    txtReceiveCANID_arr_2(9) = txtReceiveCANID10_1
                    txtReceiveCANID_arr_2(10) = txtReceiveCANID11_1
                    txtReceiveCANID_arr_2(11) = txtReceiveCANID12_1
                    txtReceiveCANID_arr_2(12) = txtReceiveCANID13_1
                    txtReceiveCANID_arr_2(13) = txtReceiveCANID14_1
                    txtReceiveCANID_arr_2(14) = txtReceiveCANID15_1
                    txtReceiveCANID_arr_2(15) = txtReceiveCANID16_1
                    txtReceiveCANID_arr_2(16) = txtReceiveCANID17_1
                    txtReceiveCANID_arr_2(17) = txtReceiveCANID18_1
                    txtReceiveCANID_arr_2(18) = txtReceiveCANID19_1
                    txtReceiveCANID_arr_2(19) = txtReceiveCANID20_1
                    txtReceiveCANID_arr_2(20) = txtReceiveCANID21_1
                    txtReceiveCANID_arr_2(21) = txtReceiveCANID22_1
                    txtReceiveCANID_arr_2(22) = txtReceiveCANID23_1
                    txtReceiveCANID_arr_2(23) = txtReceiveCANID24_1
                    txtReceiveCANID_arr_2(24) = txtReceiveCANID25_1
                    txtReceiveCANID_arr_2(25) = txtReceiveCANID26_1
                    txtReceiveCANID_arr_2(26) = txtReceiveCANID27_1
                    txtReceiveCANID_arr_2(27) = txtReceiveCANID28_1
                    txtReceiveCANID_arr_2(28) = txtReceiveCANID29_1
                    ' Once slot 29 is set, all 30 slots point at device 1's boxes, which matches
                    ' the device 1 quantity used as the loop bound below.
                    txtReceiveCANID_arr_2(29) = txtReceiveCANID30_1

                    ' The array now holds device 1's boxes, so the loop bound must be device 1's
                    ' quantity, not device 2's. The other bound would read the wrong number of
                    ' boxes. Any bound above 30 runs off the array.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty1.Value - 1)
                        ' A match here marks a box on device 1's page, tab 4, which is not the
                        ' page on show. The message names Device1 so the user knows where to look.
                        If Convert.ToUInt32(txtReceiveCANID_arr_2(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            txtReceiveCANID_arr_2(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID in Device1 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_2 = Nothing
                            Exit Sub
                        End If
                    Next
                    'Finished Check Device 1
                    txtReceiveCANID_arr_2 = Nothing
                    ' Device 1's Tx watchdog is compared only when its checkbox is ticked. Text
                    ' left in a disabled watchdog box is ignored.
                    If chkTxWatchdogEnable1.Checked = True Then
                        ' Devices 1 and 2 may not share a Tx watchdog ID when both have the Tx
                        ' watchdog enabled. For example, the same hex value on both pages fails
                        ' here, while the same value on page 2 with device 1's Tx watchdog off
                        ' passes.
                        If Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) =
                       Convert.ToUInt32(txtTxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            txtTxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("TxWatchdog CAN ID must be different from TxWatchdog ID in Device1 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_2 = Nothing
                            Exit Sub
                        End If
                    End If
                    ' The colour is reset before the Rx watchdog comparisons, and each of them
                    ' re-marks the box on a clash.
                    txtTxWatchdogCANID2.BackColor = SystemColors.Window
                    ' Device 2's own Rx and Tx watchdog IDs must differ when both are enabled on
                    ' this page.
                    If chkRxWatchdogEnable2.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            txtRxWatchdogCANID2.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from Rx Watchdog CAN ID ", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID2.BackColor = SystemColors.Window
                        End If
                    End If
                    ' Device 1's Rx watchdog is compared only when enabled. A clash marks both
                    ' devices' boxes and returns.
                    If chkRxWatchdogEnable1.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            txtRxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from RxWatchdog ID in Device1", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID2.BackColor = SystemColors.Window
                        End If
                    End If
                End If

                ' Both of device 2's watchdog boxes end in the normal colour once every check has
                ' passed or the Tx watchdog is off.
                txtTxWatchdogCANID2.BackColor = SystemColors.Window
                txtRxWatchdogCANID2.BackColor = SystemColors.Window

            ElseIf TabControl1.SelectedIndex = 6 Then

                ' Device 3's page runs the same self-checks. Its Tx watchdog ID is also kept apart
                ' from the receive IDs and the enabled watchdog IDs of devices 1 and 2.
                Dim txtReceiveCANID_arr_3(29) As TextBox

                ' bRxCANID_Same3 serves device 3 the same way: first for the Rx watchdog search,
                ' then for the duplicate scan.
                Dim bRxCANID_Same3 As Boolean = False
                'Assign sequence of control array members
                txtReceiveCANID_arr_3(0) = txtReceiveCANID1_3
                ' Slot i again maps to box i+1, now on device 3's page.
                txtReceiveCANID_arr_3(1) = txtReceiveCANID2_3
                txtReceiveCANID_arr_3(2) = txtReceiveCANID3_3
                txtReceiveCANID_arr_3(3) = txtReceiveCANID4_3
                txtReceiveCANID_arr_3(4) = txtReceiveCANID5_3
                txtReceiveCANID_arr_3(5) = txtReceiveCANID6_3
                txtReceiveCANID_arr_3(6) = txtReceiveCANID7_3
                txtReceiveCANID_arr_3(7) = txtReceiveCANID8_3
                txtReceiveCANID_arr_3(8) = txtReceiveCANID9_3
                txtReceiveCANID_arr_3(9) = txtReceiveCANID10_3
                txtReceiveCANID_arr_3(10) = txtReceiveCANID11_3
                txtReceiveCANID_arr_3(11) = txtReceiveCANID12_3
                txtReceiveCANID_arr_3(12) = txtReceiveCANID13_3
                txtReceiveCANID_arr_3(13) = txtReceiveCANID14_3
                txtReceiveCANID_arr_3(14) = txtReceiveCANID15_3
                txtReceiveCANID_arr_3(15) = txtReceiveCANID16_3
                txtReceiveCANID_arr_3(16) = txtReceiveCANID17_3
                txtReceiveCANID_arr_3(17) = txtReceiveCANID18_3
                txtReceiveCANID_arr_3(18) = txtReceiveCANID19_3
                txtReceiveCANID_arr_3(19) = txtReceiveCANID20_3
                txtReceiveCANID_arr_3(20) = txtReceiveCANID21_3
                txtReceiveCANID_arr_3(21) = txtReceiveCANID22_3
                txtReceiveCANID_arr_3(22) = txtReceiveCANID23_3
                txtReceiveCANID_arr_3(23) = txtReceiveCANID24_3
                txtReceiveCANID_arr_3(24) = txtReceiveCANID25_3
                txtReceiveCANID_arr_3(25) = txtReceiveCANID26_3
                txtReceiveCANID_arr_3(26) = txtReceiveCANID27_3
                txtReceiveCANID_arr_3(27) = txtReceiveCANID28_3
                txtReceiveCANID_arr_3(28) = txtReceiveCANID29_3
                ' After this line the array covers all 30 of device 3's receive boxes, ready for
                ' the searches that follow.
                txtReceiveCANID_arr_3(29) = txtReceiveCANID30_3

                bRxCANID_Same3 = False

                If chkRxWatchdogEnable3.Checked = True Then

                    ' Device 3's quantity bounds the search. For Qty 1, only the first receive box
                    ' can hold the Rx watchdog ID.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty3.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_3(i).Text, 16) =
                    Convert.ToUInt32(txtRxWatchdogCANID3.Text, 16) Then
                            bRxCANID_Same3 = True
                            Exit For
                        End If
                    Next

                    ' A failed search marks only device 3's Rx watchdog box and returns before any
                    ' Tx watchdog check runs.
                    If bRxCANID_Same3 = False Then
                        txtRxWatchdogCANID3.BackColor = Color.Yellow
                        MsgBox("Rx Watchdog CAN ID must be one of Rx CAN IDs", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        txtRxWatchdogCANID3.BackColor = SystemColors.Window
                    End If
                End If


                ' The flag is reset here because a successful Rx watchdog match above leaves it
                ' True, and the duplicate test below would misread that.
                bRxCANID_Same3 = False
                ' For Qty 30, the most the array holds, the nested loops test 435 pairs, and each
                ' test parses two boxes.
                If numReceivedCANID_Qty3.Value >= 2 Then
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty3.Value - 2)
                        For j As Integer = i + 1 To CInt(numReceivedCANID_Qty3.Value - 1)

                            If Convert.ToUInt32(txtReceiveCANID_arr_3(i).Text, 16) =
                        Convert.ToUInt32(txtReceiveCANID_arr_3(j).Text, 16) Then
                                bRxCANID_Same3 = True
                                txtReceiveCANID_arr_3(i).BackColor = Color.Yellow
                                txtReceiveCANID_arr_3(j).BackColor = Color.Yellow
                                Exit For
                            Else
                                txtReceiveCANID_arr_3(i).BackColor = SystemColors.Window
                                txtReceiveCANID_arr_3(j).BackColor = SystemColors.Window
                            End If
                        Next
                        ' A duplicate settles the result once it is found. Leaving the outer loop
                        ' here also stops later pairs from parsing boxes whose text might not be
                        ' hex.
                        If bRxCANID_Same3 = True Then Exit For
                    Next
                End If
                ' The check runs after both loops, so the yellow pair on device 3's page is
                ' already in place when the message appears.
                If bRxCANID_Same3 = True Then
                    MsgBox("Received CAN ID must be different ", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' When the Tx watchdog is enabled, the array is refilled in turn with device 1's
                ' and then device 2's boxes, so one loop shape scans each device.
                If chkTxWatchdogEnable3.Checked = True Then
                    ' Device 3's own receive IDs come first. Devices 1 and 2 are looked at only
                    ' after every one of them differs from the Tx watchdog ID.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty3.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_3(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtReceiveCANID_arr_3(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_3 = Nothing
                            Exit Sub
                        End If
                    Next
                    'Here's the importance to use textbox array for received CAN ID
                    'Check Device 1
                    txtReceiveCANID_arr_3(0) = txtReceiveCANID1_1
                    ' The array is pointed at device 1's boxes in the same slot order, so device
                    ' 3's boxes can no longer be reached through it from here.
                    txtReceiveCANID_arr_3(1) = txtReceiveCANID2_1
                    txtReceiveCANID_arr_3(2) = txtReceiveCANID3_1
                    txtReceiveCANID_arr_3(3) = txtReceiveCANID4_1
                    txtReceiveCANID_arr_3(4) = txtReceiveCANID5_1
                    txtReceiveCANID_arr_3(5) = txtReceiveCANID6_1
                    txtReceiveCANID_arr_3(6) = txtReceiveCANID7_1
                    txtReceiveCANID_arr_3(7) = txtReceiveCANID8_1
                    txtReceiveCANID_arr_3(8) = txtReceiveCANID9_1
                    txtReceiveCANID_arr_3(9) = txtReceiveCANID10_1
                    txtReceiveCANID_arr_3(10) = txtReceiveCANID11_1
                    txtReceiveCANID_arr_3(11) = txtReceiveCANID12_1
                    txtReceiveCANID_arr_3(12) = txtReceiveCANID13_1
                    txtReceiveCANID_arr_3(13) = txtReceiveCANID14_1
                    txtReceiveCANID_arr_3(14) = txtReceiveCANID15_1
                    txtReceiveCANID_arr_3(15) = txtReceiveCANID16_1
                    txtReceiveCANID_arr_3(16) = txtReceiveCANID17_1
                    txtReceiveCANID_arr_3(17) = txtReceiveCANID18_1
                    txtReceiveCANID_arr_3(18) = txtReceiveCANID19_1
                    txtReceiveCANID_arr_3(19) = txtReceiveCANID20_1
                    txtReceiveCANID_arr_3(20) = txtReceiveCANID21_1
                    txtReceiveCANID_arr_3(21) = txtReceiveCANID22_1
                    txtReceiveCANID_arr_3(22) = txtReceiveCANID23_1
                    txtReceiveCANID_arr_3(23) = txtReceiveCANID24_1
                    txtReceiveCANID_arr_3(24) = txtReceiveCANID25_1
                    txtReceiveCANID_arr_3(25) = txtReceiveCANID26_1
                    txtReceiveCANID_arr_3(26) = txtReceiveCANID27_1
                    txtReceiveCANID_arr_3(27) = txtReceiveCANID28_1
                    txtReceiveCANID_arr_3(28) = txtReceiveCANID29_1
                    txtReceiveCANID_arr_3(29) = txtReceiveCANID30_1

                    ' The bound is device 1's quantity because the array holds device 1's boxes
                    ' here.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty1.Value - 1)
                        ' A clash with device 1 marks a box on tab 4, away from the page on show,
                        ' and names Device1 in the message.
                        If Convert.ToUInt32(txtReceiveCANID_arr_3(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtReceiveCANID_arr_3(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID in Device1 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_3 = Nothing
                            Exit Sub
                        End If
                    Next
                    'Check Device 2
                    txtReceiveCANID_arr_3(0) = txtReceiveCANID1_2
                    ' The array moves on to device 2's boxes. Nothing from device 1's pass is kept
                    ' except the colours it already set.
                    txtReceiveCANID_arr_3(1) = txtReceiveCANID2_2
                    txtReceiveCANID_arr_3(2) = txtReceiveCANID3_2
                    txtReceiveCANID_arr_3(3) = txtReceiveCANID4_2
                    txtReceiveCANID_arr_3(4) = txtReceiveCANID5_2
                    txtReceiveCANID_arr_3(5) = txtReceiveCANID6_2
                    txtReceiveCANID_arr_3(6) = txtReceiveCANID7_2
                    txtReceiveCANID_arr_3(7) = txtReceiveCANID8_2
                    txtReceiveCANID_arr_3(8) = txtReceiveCANID9_2
                    txtReceiveCANID_arr_3(9) = txtReceiveCANID10_2
                    txtReceiveCANID_arr_3(10) = txtReceiveCANID11_2
                    txtReceiveCANID_arr_3(11) = txtReceiveCANID12_2
                    txtReceiveCANID_arr_3(12) = txtReceiveCANID13_2
                    txtReceiveCANID_arr_3(13) = txtReceiveCANID14_2
                    txtReceiveCANID_arr_3(14) = txtReceiveCANID15_2
                    txtReceiveCANID_arr_3(15) = txtReceiveCANID16_2
                    txtReceiveCANID_arr_3(16) = txtReceiveCANID17_2
                    txtReceiveCANID_arr_3(17) = txtReceiveCANID18_2
                    txtReceiveCANID_arr_3(18) = txtReceiveCANID19_2
                    txtReceiveCANID_arr_3(19) = txtReceiveCANID20_2
                    txtReceiveCANID_arr_3(20) = txtReceiveCANID21_2
                    txtReceiveCANID_arr_3(21) = txtReceiveCANID22_2
                    txtReceiveCANID_arr_3(22) = txtReceiveCANID23_2
                    txtReceiveCANID_arr_3(23) = txtReceiveCANID24_2
                    txtReceiveCANID_arr_3(24) = txtReceiveCANID25_2
                    txtReceiveCANID_arr_3(25) = txtReceiveCANID26_2
                    txtReceiveCANID_arr_3(26) = txtReceiveCANID27_2
                    txtReceiveCANID_arr_3(27) = txtReceiveCANID28_2
                    txtReceiveCANID_arr_3(28) = txtReceiveCANID29_2
                    txtReceiveCANID_arr_3(29) = txtReceiveCANID30_2

                    ' The array now holds device 2's boxes, so device 2's quantity bounds the
                    ' scan.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty2.Value - 1)
                        ' A clash here marks one of device 2's receive boxes on tab 5 together
                        ' with device 3's Tx watchdog box.
                        If Convert.ToUInt32(txtReceiveCANID_arr_3(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtReceiveCANID_arr_3(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID in Device2 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_3 = Nothing
                            Exit Sub
                        End If
                    Next
                    'Finished Check Device 2
                    txtReceiveCANID_arr_3 = Nothing
                    ' The Tx watchdog IDs of devices 1 and 2 take part only when their own
                    ' checkboxes are ticked.
                    If chkTxWatchdogEnable1.Checked = True Then
                        ' Device 3's Tx watchdog ID is compared with device 1's and then with
                        ' device 2's, each only when that device's Tx watchdog is enabled.
                        If Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) =
                       Convert.ToUInt32(txtTxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtTxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("TxWatchdog CAN ID must be different from TxWatchdog ID in Device1 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_3 = Nothing
                            Exit Sub
                        End If
                    End If
                    ' The order decides which message appears. When the ID clashes with both
                    ' earlier devices, the clash with device 1 is the one reported.
                    If chkTxWatchdogEnable2.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) =
                       Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            MsgBox("TxWatchdog CAN ID must be different from TxWatchdog ID in Device2 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_3 = Nothing
                            Exit Sub
                        End If
                    End If
                    ' The reset comes before the Rx watchdog comparisons, which re-mark the box on
                    ' any clash.
                    txtTxWatchdogCANID3.BackColor = SystemColors.Window
                    ' Device 3's own Rx and Tx watchdog IDs must differ when both are enabled.
                    If chkRxWatchdogEnable3.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID3.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtRxWatchdogCANID3.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from Rx Watchdog CAN ID ", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID3.BackColor = SystemColors.Window
                        End If
                    End If
                    ' Rx watchdog IDs of lower devices are compared only when enabled on that
                    ' device.
                    If chkRxWatchdogEnable1.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtRxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from RxWatchdog ID in Device1", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID3.BackColor = SystemColors.Window
                        End If
                    End If
                    ' Device 2's Rx watchdog ID is checked last, after device 1's, so a clash with
                    ' both is reported against device 1.
                    If chkRxWatchdogEnable2.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            txtRxWatchdogCANID2.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from RxWatchdog ID in Device2", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID3.BackColor = SystemColors.Window
                        End If
                    End If
                End If

                ' Both of device 3's watchdog boxes end in the normal colour after all checks pass
                ' or when the Tx watchdog is off.
                txtTxWatchdogCANID3.BackColor = SystemColors.Window
                txtRxWatchdogCANID3.BackColor = SystemColors.Window

            ElseIf TabControl1.SelectedIndex = 7 Then

                ' Device 4's page runs the same self-checks. Its Tx watchdog ID is also checked
                ' against the receive IDs and the enabled watchdog IDs of devices 1, 2 and 3.
                Dim txtReceiveCANID_arr_4(29) As TextBox

                ' bRxCANID_Same4 has the same two jobs for device 4 and is local to this click.
                Dim bRxCANID_Same4 As Boolean = False
                'Assign sequence of control array members
                txtReceiveCANID_arr_4(0) = txtReceiveCANID1_4
                ' Slot i maps to box i+1 on device 4's page, so the loops below read boxes in the
                ' order shown.
                txtReceiveCANID_arr_4(1) = txtReceiveCANID2_4
                txtReceiveCANID_arr_4(2) = txtReceiveCANID3_4
                txtReceiveCANID_arr_4(3) = txtReceiveCANID4_4
                txtReceiveCANID_arr_4(4) = txtReceiveCANID5_4
                txtReceiveCANID_arr_4(5) = txtReceiveCANID6_4
                txtReceiveCANID_arr_4(6) = txtReceiveCANID7_4
                txtReceiveCANID_arr_4(7) = txtReceiveCANID8_4
                txtReceiveCANID_arr_4(8) = txtReceiveCANID9_4
                txtReceiveCANID_arr_4(9) = txtReceiveCANID10_4
                txtReceiveCANID_arr_4(10) = txtReceiveCANID11_4
                txtReceiveCANID_arr_4(11) = txtReceiveCANID12_4
                txtReceiveCANID_arr_4(12) = txtReceiveCANID13_4
                txtReceiveCANID_arr_4(13) = txtReceiveCANID14_4
                txtReceiveCANID_arr_4(14) = txtReceiveCANID15_4
                txtReceiveCANID_arr_4(15) = txtReceiveCANID16_4
                txtReceiveCANID_arr_4(16) = txtReceiveCANID17_4
                txtReceiveCANID_arr_4(17) = txtReceiveCANID18_4
                txtReceiveCANID_arr_4(18) = txtReceiveCANID19_4
                txtReceiveCANID_arr_4(19) = txtReceiveCANID20_4
                txtReceiveCANID_arr_4(20) = txtReceiveCANID21_4
                txtReceiveCANID_arr_4(21) = txtReceiveCANID22_4
                txtReceiveCANID_arr_4(22) = txtReceiveCANID23_4
                txtReceiveCANID_arr_4(23) = txtReceiveCANID24_4
                txtReceiveCANID_arr_4(24) = txtReceiveCANID25_4
                txtReceiveCANID_arr_4(25) = txtReceiveCANID26_4
                txtReceiveCANID_arr_4(26) = txtReceiveCANID27_4
                txtReceiveCANID_arr_4(27) = txtReceiveCANID28_4
                txtReceiveCANID_arr_4(28) = txtReceiveCANID29_4
                ' All 30 slots now point at device 4's receive boxes, which the Rx watchdog
                ' search, the duplicate scan and the first Tx watchdog scan read.
                txtReceiveCANID_arr_4(29) = txtReceiveCANID30_4

                bRxCANID_Same4 = False

                If chkRxWatchdogEnable4.Checked = True Then

                    ' The search covers device 4's first Qty receive IDs only. With Qty 0 the loop
                    ' bound is -1 and nothing is compared.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty4.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_4(i).Text, 16) =
                    Convert.ToUInt32(txtRxWatchdogCANID4.Text, 16) Then
                            bRxCANID_Same4 = True
                            Exit For
                        End If
                    Next

                    ' Only device 4's Rx watchdog box is marked on failure, and the handler
                    ' returns before the other checks.
                    If bRxCANID_Same4 = False Then
                        txtRxWatchdogCANID4.BackColor = Color.Yellow
                        MsgBox("Rx Watchdog CAN ID must be one of Rx CAN IDs", MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        txtRxWatchdogCANID4.BackColor = SystemColors.Window
                    End If
                End If


                ' The flag is reset here because a successful Rx watchdog match above leaves it
                ' True.
                bRxCANID_Same4 = False
                ' Device 4's receive IDs are compared only with each other here. Qty 4, for
                ' example, gives the pairs (0,1), (0,2), (0,3), (1,2), (1,3) and (2,3).
                If numReceivedCANID_Qty4.Value >= 2 Then
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty4.Value - 2)
                        For j As Integer = i + 1 To CInt(numReceivedCANID_Qty4.Value - 1)

                            If Convert.ToUInt32(txtReceiveCANID_arr_4(i).Text, 16) =
                        Convert.ToUInt32(txtReceiveCANID_arr_4(j).Text, 16) Then
                                bRxCANID_Same4 = True
                                txtReceiveCANID_arr_4(i).BackColor = Color.Yellow
                                txtReceiveCANID_arr_4(j).BackColor = Color.Yellow
                                Exit For
                            Else
                                txtReceiveCANID_arr_4(i).BackColor = SystemColors.Window
                                txtReceiveCANID_arr_4(j).BackColor = SystemColors.Window


                            End If
                        Next
                        ' The first duplicate ends both loops, so the marked pair stays yellow
                        ' when the message below appears.
                        If bRxCANID_Same4 = True Then Exit For
                    Next
                End If
                ' The message is shown only after the loops, and the handler returns before any Tx
                ' watchdog check on device 4.
                If bRxCANID_Same4 = True Then
                    MsgBox("Received CAN ID must be different ", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The array is refilled with devices 1, 2 and 3's boxes in turn, and each scan
                ' uses that device's own quantity as its bound.
                If chkTxWatchdogEnable4.Checked = True Then
                    ' Device 4's own receive IDs are checked first, while the array still points
                    ' at device 4's boxes.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty4.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_4(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtReceiveCANID_arr_4(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_4 = Nothing
                            Exit Sub
                        End If
                    Next

                    'Here's the importance to use textbox array for received CAN ID
                    'Check Device 1
                    txtReceiveCANID_arr_4(0) = txtReceiveCANID1_1
                    ' The array is pointed at device 1's boxes slot by slot. Device 4's boxes stay
                    ' on their page untouched.
                    txtReceiveCANID_arr_4(1) = txtReceiveCANID2_1
                    txtReceiveCANID_arr_4(2) = txtReceiveCANID3_1
                    txtReceiveCANID_arr_4(3) = txtReceiveCANID4_1
                    txtReceiveCANID_arr_4(4) = txtReceiveCANID5_1
                    txtReceiveCANID_arr_4(5) = txtReceiveCANID6_1
                    txtReceiveCANID_arr_4(6) = txtReceiveCANID7_1
                    txtReceiveCANID_arr_4(7) = txtReceiveCANID8_1
                    txtReceiveCANID_arr_4(8) = txtReceiveCANID9_1
                    txtReceiveCANID_arr_4(9) = txtReceiveCANID10_1
                    txtReceiveCANID_arr_4(10) = txtReceiveCANID11_1
                    txtReceiveCANID_arr_4(11) = txtReceiveCANID12_1
                    txtReceiveCANID_arr_4(12) = txtReceiveCANID13_1
                    txtReceiveCANID_arr_4(13) = txtReceiveCANID14_1
                    txtReceiveCANID_arr_4(14) = txtReceiveCANID15_1
                    txtReceiveCANID_arr_4(15) = txtReceiveCANID16_1
                    txtReceiveCANID_arr_4(16) = txtReceiveCANID17_1
                    txtReceiveCANID_arr_4(17) = txtReceiveCANID18_1
                    txtReceiveCANID_arr_4(18) = txtReceiveCANID19_1
                    txtReceiveCANID_arr_4(19) = txtReceiveCANID20_1
                    txtReceiveCANID_arr_4(20) = txtReceiveCANID21_1
                    txtReceiveCANID_arr_4(21) = txtReceiveCANID22_1
                    txtReceiveCANID_arr_4(22) = txtReceiveCANID23_1
                    txtReceiveCANID_arr_4(23) = txtReceiveCANID24_1
                    txtReceiveCANID_arr_4(24) = txtReceiveCANID25_1
                    txtReceiveCANID_arr_4(25) = txtReceiveCANID26_1
                    txtReceiveCANID_arr_4(26) = txtReceiveCANID27_1
                    txtReceiveCANID_arr_4(27) = txtReceiveCANID28_1
                    txtReceiveCANID_arr_4(28) = txtReceiveCANID29_1
                    txtReceiveCANID_arr_4(29) = txtReceiveCANID30_1

                    ' Device 1's quantity bounds this scan, because the array now holds device 1's
                    ' boxes. A clash marks a box on tab 4.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty1.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_4(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtReceiveCANID_arr_4(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID in Device1 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_4 = Nothing
                            Exit Sub
                        End If
                    Next
                    'Check Device 2
                    txtReceiveCANID_arr_4(0) = txtReceiveCANID1_2
                    ' The array now moves to device 2's boxes, replacing device 1's slot by slot.
                    txtReceiveCANID_arr_4(1) = txtReceiveCANID2_2
                    txtReceiveCANID_arr_4(2) = txtReceiveCANID3_2
                    txtReceiveCANID_arr_4(3) = txtReceiveCANID4_2
                    txtReceiveCANID_arr_4(4) = txtReceiveCANID5_2
                    txtReceiveCANID_arr_4(5) = txtReceiveCANID6_2
                    txtReceiveCANID_arr_4(6) = txtReceiveCANID7_2
                    txtReceiveCANID_arr_4(7) = txtReceiveCANID8_2
                    txtReceiveCANID_arr_4(8) = txtReceiveCANID9_2
                    txtReceiveCANID_arr_4(9) = txtReceiveCANID10_2
                    txtReceiveCANID_arr_4(10) = txtReceiveCANID11_2
                    txtReceiveCANID_arr_4(11) = txtReceiveCANID12_2
                    txtReceiveCANID_arr_4(12) = txtReceiveCANID13_2
                    txtReceiveCANID_arr_4(13) = txtReceiveCANID14_2
                    txtReceiveCANID_arr_4(14) = txtReceiveCANID15_2
                    txtReceiveCANID_arr_4(15) = txtReceiveCANID16_2
                    txtReceiveCANID_arr_4(16) = txtReceiveCANID17_2
                    txtReceiveCANID_arr_4(17) = txtReceiveCANID18_2
                    txtReceiveCANID_arr_4(18) = txtReceiveCANID19_2
                    txtReceiveCANID_arr_4(19) = txtReceiveCANID20_2
                    txtReceiveCANID_arr_4(20) = txtReceiveCANID21_2
                    txtReceiveCANID_arr_4(21) = txtReceiveCANID22_2
                    txtReceiveCANID_arr_4(22) = txtReceiveCANID23_2
                    txtReceiveCANID_arr_4(23) = txtReceiveCANID24_2
                    txtReceiveCANID_arr_4(24) = txtReceiveCANID25_2
                    txtReceiveCANID_arr_4(25) = txtReceiveCANID26_2
                    txtReceiveCANID_arr_4(26) = txtReceiveCANID27_2
                    txtReceiveCANID_arr_4(27) = txtReceiveCANID28_2
                    txtReceiveCANID_arr_4(28) = txtReceiveCANID29_2
                    txtReceiveCANID_arr_4(29) = txtReceiveCANID30_2

                    ' The bound is device 2's quantity, matching the boxes now in the array.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty2.Value - 1)
                        If Convert.ToUInt32(txtReceiveCANID_arr_4(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtReceiveCANID_arr_4(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID in Device2 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_4 = Nothing
                            Exit Sub
                        End If
                    Next

                    'Check Device 3
                    txtReceiveCANID_arr_4(0) = txtReceiveCANID1_3
                    ' The third refill points the array at device 3's boxes, the last earlier
                    ' device that device 4 is compared with.
                    txtReceiveCANID_arr_4(1) = txtReceiveCANID2_3
                    txtReceiveCANID_arr_4(2) = txtReceiveCANID3_3
                    txtReceiveCANID_arr_4(3) = txtReceiveCANID4_3
                    txtReceiveCANID_arr_4(4) = txtReceiveCANID5_3
                    txtReceiveCANID_arr_4(5) = txtReceiveCANID6_3
                    txtReceiveCANID_arr_4(6) = txtReceiveCANID7_3
                    txtReceiveCANID_arr_4(7) = txtReceiveCANID8_3
                    txtReceiveCANID_arr_4(8) = txtReceiveCANID9_3
                    txtReceiveCANID_arr_4(9) = txtReceiveCANID10_3
                    txtReceiveCANID_arr_4(10) = txtReceiveCANID11_3
                    txtReceiveCANID_arr_4(11) = txtReceiveCANID12_3
                    txtReceiveCANID_arr_4(12) = txtReceiveCANID13_3
                    txtReceiveCANID_arr_4(13) = txtReceiveCANID14_3
                    txtReceiveCANID_arr_4(14) = txtReceiveCANID15_3
                    txtReceiveCANID_arr_4(15) = txtReceiveCANID16_3
                    txtReceiveCANID_arr_4(16) = txtReceiveCANID17_3
                    txtReceiveCANID_arr_4(17) = txtReceiveCANID18_3
                    txtReceiveCANID_arr_4(18) = txtReceiveCANID19_3
                    txtReceiveCANID_arr_4(19) = txtReceiveCANID20_3
                    txtReceiveCANID_arr_4(20) = txtReceiveCANID21_3
                    txtReceiveCANID_arr_4(21) = txtReceiveCANID22_3
                    txtReceiveCANID_arr_4(22) = txtReceiveCANID23_3
                    txtReceiveCANID_arr_4(23) = txtReceiveCANID24_3
                    txtReceiveCANID_arr_4(24) = txtReceiveCANID25_3
                    txtReceiveCANID_arr_4(25) = txtReceiveCANID26_3
                    txtReceiveCANID_arr_4(26) = txtReceiveCANID27_3
                    txtReceiveCANID_arr_4(27) = txtReceiveCANID28_3
                    txtReceiveCANID_arr_4(28) = txtReceiveCANID29_3
                    txtReceiveCANID_arr_4(29) = txtReceiveCANID30_3

                    ' The bound is device 3's quantity, matching the boxes now in the array.
                    For i As Integer = 0 To CInt(numReceivedCANID_Qty3.Value - 1)
                        ' A clash here marks one of device 3's receive boxes on tab 6.
                        If Convert.ToUInt32(txtReceiveCANID_arr_4(i).Text, 16) =
                        Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtReceiveCANID_arr_4(i).BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from received CAN ID in Device3 ", MsgBoxStyle.Critical)
                            txtReceiveCANID_arr_4 = Nothing
                            Exit Sub
                        End If
                    Next


                    'Finished Check Device 3
                    txtReceiveCANID_arr_4 = Nothing
                    ' Tx watchdog IDs of devices 1 to 3 are compared only for devices whose Tx
                    ' watchdog checkbox is ticked.
                    If chkTxWatchdogEnable1.Checked = True Then
                        ' Device 4's Tx watchdog ID is compared with the Tx watchdog IDs of
                        ' devices 1, 2 and 3 in that order. Each comparison runs only when that
                        ' device's Tx watchdog is ticked, and the first clash is reported.
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtTxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtTxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("TxWatchdog CAN ID must be different from TxWatchdog ID in Device1 ", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If
                    ' A clash with device 2 is reported only when device 1's comparison, if it
                    ' ran, passed.
                    If chkTxWatchdogEnable2.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtTxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtTxWatchdogCANID2.BackColor = Color.Yellow
                            MsgBox("TxWatchdog CAN ID must be different from TxWatchdog ID in Device2 ", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If
                    ' Device 3's Tx watchdog is the last of the Tx watchdog comparisons, and the
                    ' colour reset follows it.
                    If chkTxWatchdogEnable3.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtTxWatchdogCANID3.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtTxWatchdogCANID3.BackColor = Color.Yellow
                            MsgBox("TxWatchdog CAN ID must be different from TxWatchdog ID in Device3 ", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End If
                    ' The reset precedes the Rx watchdog comparisons, which re-mark the box on any
                    ' clash.
                    txtTxWatchdogCANID4.BackColor = SystemColors.Window
                    ' Device 4's own Rx and Tx watchdog IDs must differ when both are enabled on
                    ' this page.
                    If chkRxWatchdogEnable4.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID4.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtRxWatchdogCANID4.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from Rx Watchdog CAN ID ", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID4.BackColor = SystemColors.Window
                        End If
                    End If
                    ' Rx watchdog IDs of devices 1 to 3 are compared only where enabled on that
                    ' device.
                    If chkRxWatchdogEnable1.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID1.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtRxWatchdogCANID1.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from RxWatchdog ID in Device1", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID4.BackColor = SystemColors.Window
                        End If
                    End If
                    ' Device 2's Rx watchdog ID is compared after device 1's, so with clashes
                    ' against both, device 1 is named.
                    If chkRxWatchdogEnable2.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID2.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtRxWatchdogCANID2.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from RxWatchdog ID in Device2", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID4.BackColor = SystemColors.Window
                        End If
                    End If
                    ' Device 3's Rx watchdog ID is the last comparison before both of device 4's
                    ' watchdog boxes are reset below.
                    If chkRxWatchdogEnable3.Checked = True Then
                        If Convert.ToUInt32(txtTxWatchdogCANID4.Text, 16) =
                       Convert.ToUInt32(txtRxWatchdogCANID3.Text, 16) Then
                            txtTxWatchdogCANID4.BackColor = Color.Yellow
                            txtRxWatchdogCANID3.BackColor = Color.Yellow
                            MsgBox("Tx Watchdog CAN ID must be different from RxWatchdog ID in Device3", MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            txtRxWatchdogCANID4.BackColor = SystemColors.Window
                        End If
                    End If
                End If

                ' Both of device 4's watchdog boxes end in the normal colour after all checks pass
                ' or when the Tx watchdog is off.
                txtTxWatchdogCANID4.BackColor = SystemColors.Window
                txtRxWatchdogCANID4.BackColor = SystemColors.Window


            End If

        ElseIf cmbProtocol.SelectedIndex = 1 Then 'J1939 Protocol
            ' J1939 device pages are tabs 8 to 11. Tab 8, device 1, has nothing earlier to compare
            ' with, so only tabs 9 to 11 are checked here.
            If TabControl1.SelectedIndex = 9 Then

                'Verify Device Name All conditions

                If Trim(txtDeviceName1_2.Text).ToUpper = Trim(txtDeviceName1_1.Text).ToUpper And _
                    Trim(txtDeviceName2_2.Text).ToUpper = Trim(txtDeviceName2_1.Text).ToUpper And _
                    Trim(txtDeviceName3_2.Text).ToUpper = Trim(txtDeviceName3_1.Text).ToUpper And _
                    Trim(txtDeviceName4_2.Text).ToUpper = Trim(txtDeviceName4_1.Text).ToUpper And _
                    Trim(txtDeviceName5_2.Text).ToUpper = Trim(txtDeviceName5_1.Text).ToUpper And _
                    Trim(txtDeviceName6_2.Text).ToUpper = Trim(txtDeviceName6_1.Text).ToUpper And _
                    Trim(txtDeviceName7_2.Text).ToUpper = Trim(txtDeviceName7_1.Text).ToUpper And _
                    Trim(txtDeviceName8_2.Text).ToUpper = Trim(txtDeviceName8_1.Text).ToUpper Then
                    ' The name counts as a repeat only when all eight fields equal device 1's
                    ' after trimming and ignoring case. One differing field is enough to pass.
                    MessageBox.Show("Device Name must be unique")
                    ' The J1939 pages show a message box and colour no box. All sixteen name
                    ' fields are read whatever the result, because VB's And evaluates both sides.
                    Exit Sub
                End If

                ' Addresses are compared as trimmed, upper-cased text, not as numbers, so "A" and
                ' "0A" count as different addresses.
                If Trim(txtJ1939Address1.Text.ToUpper) = Trim(txtJ1939Address2.Text.ToUpper) Then
                    ' Blank addresses count as equal too. Two empty address boxes trim to the same
                    ' empty text and fail this test.
                    MessageBox.Show("J1939 Address must be unique")
                    Exit Sub
                End If

                ' VINs are trimmed but compared with case, so "abc" and "ABC" count as different.
                If Trim(txtVIN2.Text) = Trim(txtVIN1.Text) Then
                    ' Two blank VIN boxes also match, so leaving both empty is rejected.
                    MessageBox.Show("VIN# must be unique")
                    Exit Sub
                End If

            ElseIf TabControl1.SelectedIndex = 10 Then
                'J1939 Protocol

                'Device Name must differ from Device1 and Device2
                If (Trim(txtDeviceName1_3.Text).ToUpper = Trim(txtDeviceName1_1.Text).ToUpper And _
                Trim(txtDeviceName2_3.Text).ToUpper = Trim(txtDeviceName2_1.Text).ToUpper And _
                Trim(txtDeviceName3_3.Text).ToUpper = Trim(txtDeviceName3_1.Text).ToUpper And _
                Trim(txtDeviceName4_3.Text).ToUpper = Trim(txtDeviceName4_1.Text).ToUpper And _
                Trim(txtDeviceName5_3.Text).ToUpper = Trim(txtDeviceName5_1.Text).ToUpper And _
                Trim(txtDeviceName6_3.Text).ToUpper = Trim(txtDeviceName6_1.Text).ToUpper And _
                Trim(txtDeviceName7_3.Text).ToUpper = Trim(txtDeviceName7_1.Text).ToUpper And _
                Trim(txtDeviceName8_3.Text).ToUpper = Trim(txtDeviceName8_1.Text).ToUpper) Or _
                (Trim(txtDeviceName1_3.Text).ToUpper = Trim(txtDeviceName1_2.Text).ToUpper And _
                Trim(txtDeviceName2_3.Text).ToUpper = Trim(txtDeviceName2_2.Text).ToUpper And _
                Trim(txtDeviceName3_3.Text).ToUpper = Trim(txtDeviceName3_2.Text).ToUpper And _
                Trim(txtDeviceName4_3.Text).ToUpper = Trim(txtDeviceName4_2.Text).ToUpper And _
                Trim(txtDeviceName5_3.Text).ToUpper = Trim(txtDeviceName5_2.Text).ToUpper And _
                Trim(txtDeviceName6_3.Text).ToUpper = Trim(txtDeviceName6_2.Text).ToUpper And _
                Trim(txtDeviceName7_3.Text).ToUpper = Trim(txtDeviceName7_2.Text).ToUpper And _
                Trim(txtDeviceName8_3.Text).ToUpper = Trim(txtDeviceName8_2.Text).ToUpper) Then

                    ' Device 3's name is rejected when all eight fields match either device 1 or
                    ' device 2, with the same trim and case rules.
                    MessageBox.Show("Device Name must be unique")
                    ' VB's Or and And evaluate both sides, so every name field of devices 1 to 3
                    ' is trimmed and upper-cased before the result is known. A name equal to
                    ' device 1's gets the same message as one equal to device 2's.
                    Exit Sub

                End If

                ' Device 3's address must differ, as text, from both device 1's and device 2's.
                If Trim(txtJ1939Address3.Text.ToUpper) = Trim(txtJ1939Address1.Text.ToUpper) Or _
                Trim(txtJ1939Address3.Text.ToUpper) = Trim(txtJ1939Address2.Text.ToUpper) Then
                    ' A clash with either earlier device gives the same message, which does not
                    ' say which device clashed.
                    MessageBox.Show("J1939 Address must be unique")
                    Exit Sub
                End If

                ' Device 3's VIN must differ from both earlier VINs, with case counted.
                If Trim(txtVIN3.Text) = Trim(txtVIN1.Text) Or _
                Trim(txtVIN3.Text) = Trim(txtVIN2.Text) Then
                    ' Blank VIN boxes count as equal here as well, so device 3 cannot leave its
                    ' VIN empty while device 1 or 2 has an empty one.
                    MessageBox.Show("VIN# must be unique")
                    Exit Sub
                End If


            ElseIf TabControl1.SelectedIndex = 11 Then
                'J1939 Protocol

                'Device Name must differ from Device1, Device2 and Device3
                If (Trim(txtDeviceName1_4.Text).ToUpper = Trim(txtDeviceName1_1.Text).ToUpper And _
                Trim(txtDeviceName2_4.Text).ToUpper = Trim(txtDeviceName2_1.Text).ToUpper And _
                Trim(txtDeviceName3_4.Text).ToUpper = Trim(txtDeviceName3_1.Text).ToUpper And _
                Trim(txtDeviceName4_4.Text).ToUpper = Trim(txtDeviceName4_1.Text).ToUpper And _
                Trim(txtDeviceName5_4.Text).ToUpper = Trim(txtDeviceName5_1.Text).ToUpper And _
                Trim(txtDeviceName6_4.Text).ToUpper = Trim(txtDeviceName6_1.Text).ToUpper And _
                Trim(txtDeviceName7_4.Text).ToUpper = Trim(txtDeviceName7_1.Text).ToUpper And _
                Trim(txtDeviceName8_4.Text).ToUpper = Trim(txtDeviceName8_1.Text).ToUpper) Or _
                (Trim(txtDeviceName1_4.Text).ToUpper = Trim(txtDeviceName1_2.Text).ToUpper And _
                Trim(txtDeviceName2_4.Text).ToUpper = Trim(txtDeviceName2_2.Text).ToUpper And _
                Trim(txtDeviceName3_4.Text).ToUpper = Trim(txtDeviceName3_2.Text).ToUpper And _
                Trim(txtDeviceName4_4.Text).ToUpper = Trim(txtDeviceName4_2.Text).ToUpper And _
                Trim(txtDeviceName5_4.Text).ToUpper = Trim(txtDeviceName5_2.Text).ToUpper And _
                Trim(txtDeviceName6_4.Text).ToUpper = Trim(txtDeviceName6_2.Text).ToUpper And _
                Trim(txtDeviceName7_4.Text).ToUpper = Trim(txtDeviceName7_2.Text).ToUpper And _
                Trim(txtDeviceName8_4.Text).ToUpper = Trim(txtDeviceName8_2.Text).ToUpper) Or _
                (Trim(txtDeviceName1_4.Text).ToUpper = Trim(txtDeviceName1_3.Text).ToUpper And _
                Trim(txtDeviceName2_4.Text).ToUpper = Trim(txtDeviceName2_3.Text).ToUpper And _
                Trim(txtDeviceName3_4.Text).ToUpper = Trim(txtDeviceName3_3.Text).ToUpper And _
                Trim(txtDeviceName4_4.Text).ToUpper = Trim(txtDeviceName4_3.Text).ToUpper And _
                Trim(txtDeviceName5_4.Text).ToUpper = Trim(txtDeviceName5_3.Text).ToUpper And _
                Trim(txtDeviceName6_4.Text).ToUpper = Trim(txtDeviceName6_3.Text).ToUpper And _
                Trim(txtDeviceName7_4.Text).ToUpper = Trim(txtDeviceName7_3.Text).ToUpper And _
                Trim(txtDeviceName8_4.Text).ToUpper = Trim(txtDeviceName8_3.Text).ToUpper) Then

                    ' Device 4's name is rejected when all eight fields match any one of devices
                    ' 1, 2 or 3.
                    MessageBox.Show("Device Name must be unique")
                    ' The name test runs before the address test, so when both clash only the name
                    ' message appears.
                    Exit Sub

                End If

                ' Device 4's address must differ, as text, from each of devices 1 to 3.
                If Trim(txtJ1939Address4.Text.ToUpper) = Trim(txtJ1939Address1.Text.ToUpper) Or _
                Trim(txtJ1939Address4.Text.ToUpper) = Trim(txtJ1939Address2.Text.ToUpper) Or _
                Trim(txtJ1939Address4.Text.ToUpper) = Trim(txtJ1939Address3.Text.ToUpper) Then
                    ' The comparison is by text, so a blank address on device 4 and a blank one on
                    ' any earlier device clash.
                    MessageBox.Show("J1939 Address must be unique")
                    TabControl1.SelectedIndex = 11
                    Exit Sub
                End If

                ' Device 4's VIN must differ from each of devices 1 to 3, with case counted.
                If Trim(txtVIN4.Text) = Trim(txtVIN1.Text) Or _
                Trim(txtVIN4.Text) = Trim(txtVIN2.Text) Or _
                Trim(txtVIN4.Text) = Trim(txtVIN3.Text) Then
                    ' The VIN test is the last check on tab 11, so a failure here comes only after
                    ' the name and address tests have passed.
                    MessageBox.Show("VIN# must be unique")
                    Exit Sub
                End If

                '-----------------------------------------------------------------------------------
            End If

        Else 'CANOpen


            'CANOpen device has more nodes than CANBus and J1939, so it needs more verifications
            Dim numTotalTPDO_HW As Integer = 0
            ' This branch runs for any protocol index other than 0 or 1, including -1 when nothing
            ' is selected. Tab 12 is CANopen device 1, which has no Node ID check because no
            ' earlier device exists.
            If TabControl1.SelectedIndex = 12 Then
                'Count total TPDO
                For Count As Integer = 0 To Me.cmbTPDO_QTY1.SelectedIndex
                    ' TPDO n is counted only when the quantity index is at least n-1. The pass
                    ' stops at the first level above the selection. For example, with index 2,
                    ' only the TPDO1 to TPDO3 boxes are read; if 1 and 3 are ticked, the count is
                    ' 2. Boxes past the selection are ignored even when ticked.
                    If chkTPDO1_HW1.Checked = True Then
                        ' TPDO1 is read on every pass that runs, because the loop body runs only
                        ' when the quantity index is 0 or more.
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    ' Each guard compares the quantity index with the TPDO's position minus one:
                    ' index 1 reaches TPDO2, and index 15 reaches TPDO16.
                    If cmbTPDO_QTY1.SelectedIndex >= 1 Then
                        If chkTPDO2_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        ' Index 0 leaves the pass here, so only TPDO1 can count. With TPDO1 and
                        ' TPDO2 both ticked and index 0, the total rises by 1.
                        Exit For
                    End If
                    ' The guards are tested in rising order, so the first one that fails ends the
                    ' pass. Index 2 reads TPDO1 to TPDO3 and leaves at the TPDO4 guard.
                    If cmbTPDO_QTY1.SelectedIndex >= 2 Then
                        If chkTPDO3_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 3 Then
                        If chkTPDO4_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 4 Then
                        If chkTPDO5_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 5 Then
                        If chkTPDO6_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 6 Then
                        If chkTPDO7_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 7 Then
                        If chkTPDO8_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 8 Then
                        If chkTPDO9_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 9 Then
                        If chkTPDO10_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 10 Then
                        If chkTPDO11_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 11 Then
                        If chkTPDO12_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 12 Then
                        If chkTPDO13_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 13 Then
                        If chkTPDO14_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 14 Then
                        If chkTPDO15_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 15 Then
                        If chkTPDO16_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        ' With index 15 every guard passes and all 16 boxes are read, so one
                        ' device can add at most 16 to the total.
                        Exit For
                    End If
                    ' SelectedIndex can only be below 16 at this point, so the body always runs
                    ' exactly once. The For loop is just a single pass that the Exit For lines can
                    ' leave early. With SelectedIndex -1 the loop is 0 To -1 and adds nothing.
                    If cmbTPDO_QTY1.SelectedIndex < 16 Then Exit For
                Next
                ' The rule is device count plus hardware TPDO count must not exceed 8. This tab is
                ' device 1, so the limit is 7. Later tabs lower it by one per device: 6, 5 and 4
                ' for devices 2, 3 and 4. For example, 7 ticked TPDOs plus 1 device gives 8 and
                ' passes, while 8 ticked gives 9 and fails.
                If numTotalTPDO_HW > 7 Then
                    ' The message states the rule as a sum, so the same text serves every CANopen
                    ' tab whatever its own limit.
                    MessageBox.Show("Too many Hardware TPDO, " & " Device Qty+ Max HW TPDO QTY must be 8 or less")
                    ' Returning keeps the user on tab 12 and skips both the OK path and the tab
                    ' navigation.
                    Exit Sub
                End If
                'Finished Count Hardware TPDO
            End If
            ' This block and the tab 12 block cannot both run for one SelectedIndex, so the
            ' running total always starts from zero. Node IDs are compared as hex numbers, so "5" and
            ' "05" are the same ID.
            If TabControl1.SelectedIndex = 13 Then

                'Verify Node ID

                If SameHex(txtNodeID2.Text, txtNodeID1.Text) Then
                    ' Device 2's Node ID is compared with device 1's before any TPDO counting, so
                    ' a clash is reported even when the TPDO total is also too large.
                    MessageBox.Show("Node ID must be unique")
                    Exit Sub
                End If


                'Count total TPDO
                '--------------------------------------------------------------------------------------
                For Count As Integer = 0 To Me.cmbTPDO_QTY1.SelectedIndex
                    ' The count on device 2's page starts by reading device 1's hardware TPDO
                    ' boxes again, since the limit covers every device up to the one on show.
                    If chkTPDO1_HW1.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 1 Then
                        If chkTPDO2_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 2 Then
                        If chkTPDO3_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 3 Then
                        If chkTPDO4_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 4 Then
                        If chkTPDO5_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 5 Then
                        If chkTPDO6_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 6 Then
                        If chkTPDO7_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 7 Then
                        If chkTPDO8_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 8 Then
                        If chkTPDO9_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 9 Then
                        If chkTPDO10_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 10 Then
                        If chkTPDO11_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 11 Then
                        If chkTPDO12_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 12 Then
                        If chkTPDO13_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 13 Then
                        If chkTPDO14_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 14 Then
                        If chkTPDO15_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 15 Then
                        If chkTPDO16_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex < 16 Then Exit For
                Next
                ' Device 2's ticked hardware TPDOs add to the same running total as device 1's.
                ' The pass rules are the same, read from device 2's quantity and boxes.
                For Count As Integer = 0 To Me.cmbTPDO_QTY2.SelectedIndex
                    ' Device 2's pass adds to the total left by device 1's pass. For example, 3
                    ' from device 1 plus 4 from device 2 gives 7, which fails the limit of 6.
                    If chkTPDO1_HW2.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 1 Then
                        If chkTPDO2_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 2 Then
                        If chkTPDO3_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 3 Then
                        If chkTPDO4_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 4 Then
                        If chkTPDO5_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 5 Then
                        If chkTPDO6_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 6 Then
                        If chkTPDO7_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 7 Then
                        If chkTPDO8_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 8 Then
                        If chkTPDO9_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 9 Then
                        If chkTPDO10_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 10 Then
                        If chkTPDO11_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 11 Then
                        If chkTPDO12_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 12 Then
                        If chkTPDO13_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 13 Then
                        If chkTPDO14_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 14 Then
                        If chkTPDO15_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 15 Then
                        If chkTPDO16_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex < 16 Then Exit For
                Next
                ' With two devices the total across both may be at most 6. For example, 4 on
                ' device 1 plus 2 on device 2 gives 6, and 6 + 2 = 8 passes.
                If numTotalTPDO_HW > 6 Then
                    ' The message is the same as on tab 12, and the return keeps the user on tab
                    ' 13.
                    MessageBox.Show("Too many Hardware TPDO, " & " Device Qty+ Max HW TPDO QTY must be 8 or less")
                    Exit Sub
                End If

            ElseIf TabControl1.SelectedIndex = 14 Then
                'Verify Node ID
                If SameHex(txtNodeID3.Text, txtNodeID1.Text) _
                Or SameHex(txtNodeID3.Text, txtNodeID2.Text) Then
                    ' On tab 14, device 3's Node ID must differ, as a hex number, from devices 1
                    ' and 2. The count below then totals hardware TPDOs across
                    ' devices 1 to 3.
                    MessageBox.Show("Node ID must be unique")
                    ' A Node ID clash returns before any counting, so the TPDO total is not
                    ' checked on this click.
                    Exit Sub
                End If

                'Count total TPDO
                '--------------------------------------------------------------------------------------
                For Count As Integer = 0 To Me.cmbTPDO_QTY1.SelectedIndex
                    ' Devices 1, 2 and 3 are added in that order into the one running total. For
                    ' example, 2 ticked on each device gives 6, which is over the limit of 5.
                    If chkTPDO1_HW1.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 1 Then
                        If chkTPDO2_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 2 Then
                        If chkTPDO3_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 3 Then
                        If chkTPDO4_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 4 Then
                        If chkTPDO5_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 5 Then
                        If chkTPDO6_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 6 Then
                        If chkTPDO7_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 7 Then
                        If chkTPDO8_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 8 Then
                        If chkTPDO9_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 9 Then
                        If chkTPDO10_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 10 Then
                        If chkTPDO11_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 11 Then
                        If chkTPDO12_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 12 Then
                        If chkTPDO13_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 13 Then
                        If chkTPDO14_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 14 Then
                        If chkTPDO15_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 15 Then
                        If chkTPDO16_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex < 16 Then Exit For
                Next
                ' Device 2's boxes add to what device 1's pass left, read through device 2's
                ' quantity combo.
                For Count As Integer = 0 To Me.cmbTPDO_QTY2.SelectedIndex
                    If chkTPDO1_HW2.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 1 Then
                        If chkTPDO2_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 2 Then
                        If chkTPDO3_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 3 Then
                        If chkTPDO4_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 4 Then
                        If chkTPDO5_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 5 Then
                        If chkTPDO6_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 6 Then
                        If chkTPDO7_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 7 Then
                        If chkTPDO8_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 8 Then
                        If chkTPDO9_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 9 Then
                        If chkTPDO10_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 10 Then
                        If chkTPDO11_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 11 Then
                        If chkTPDO12_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 12 Then
                        If chkTPDO13_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 13 Then
                        If chkTPDO14_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 14 Then
                        If chkTPDO15_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 15 Then
                        If chkTPDO16_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex < 16 Then Exit For
                Next
                ' Device 3's pass ends the sum for this tab. With its quantity index at -1, it
                ' adds nothing.
                For Count As Integer = 0 To Me.cmbTPDO_QTY3.SelectedIndex
                    If chkTPDO1_HW3.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 1 Then
                        If chkTPDO2_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 2 Then
                        If chkTPDO3_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 3 Then
                        If chkTPDO4_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 4 Then
                        If chkTPDO5_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 5 Then
                        If chkTPDO6_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 6 Then
                        If chkTPDO7_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 7 Then
                        If chkTPDO8_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 8 Then
                        If chkTPDO9_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 9 Then
                        If chkTPDO10_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 10 Then
                        If chkTPDO11_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 11 Then
                        If chkTPDO12_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 12 Then
                        If chkTPDO13_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 13 Then
                        If chkTPDO14_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 14 Then
                        If chkTPDO15_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 15 Then
                        If chkTPDO16_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex < 16 Then Exit For
                Next
                ' With three devices, at most 5 hardware TPDOs in total; for example, 2 + 2 + 1 =
                ' 5, and 5 + 3 = 8 passes.
                If numTotalTPDO_HW > 5 Then
                    ' Failing here keeps the user on tab 14, so the TPDO ticks can be changed on
                    ' device 3's page or, through Previous, on an earlier one.
                    MessageBox.Show("Too many Hardware TPDO, " & " Device Qty+ Max HW TPDO QTY must be 8 or less")
                    Exit Sub
                End If

            ElseIf TabControl1.SelectedIndex = 15 Then

                'Verify Node ID
                If SameHex(txtNodeID4.Text, txtNodeID1.Text) _
                    Or SameHex(txtNodeID4.Text, txtNodeID2.Text) _
                    Or SameHex(txtNodeID4.Text, txtNodeID3.Text) Then
                    ' On tab 15, device 4's Node ID must differ, as a number, from devices 1 to 3. The
                    ' count below totals all four devices.
                    MessageBox.Show("Node ID must be unique")
                    ' A clash with any of devices 1 to 3 gives the same message, and no count is
                    ' made on this click.
                    Exit Sub
                End If

                'Count total TPDO
                '--------------------------------------------------------------------------------------
                For Count As Integer = 0 To Me.cmbTPDO_QTY1.SelectedIndex
                    ' All four devices are summed on this tab, starting again from device 1's
                    ' boxes.
                    If chkTPDO1_HW1.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 1 Then
                        If chkTPDO2_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 2 Then
                        If chkTPDO3_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 3 Then
                        If chkTPDO4_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 4 Then
                        If chkTPDO5_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 5 Then
                        If chkTPDO6_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 6 Then
                        If chkTPDO7_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 7 Then
                        If chkTPDO8_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 8 Then
                        If chkTPDO9_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 9 Then
                        If chkTPDO10_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 10 Then
                        If chkTPDO11_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 11 Then
                        If chkTPDO12_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 12 Then
                        If chkTPDO13_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 13 Then
                        If chkTPDO14_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 14 Then
                        If chkTPDO15_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex >= 15 Then
                        If chkTPDO16_HW1.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY1.SelectedIndex < 16 Then Exit For
                Next
                ' Device 2's ticked boxes add to device 1's within the single running total.
                For Count As Integer = 0 To Me.cmbTPDO_QTY2.SelectedIndex
                    If chkTPDO1_HW2.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 1 Then
                        If chkTPDO2_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 2 Then
                        If chkTPDO3_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 3 Then
                        If chkTPDO4_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 4 Then
                        If chkTPDO5_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 5 Then
                        If chkTPDO6_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 6 Then
                        If chkTPDO7_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 7 Then
                        If chkTPDO8_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 8 Then
                        If chkTPDO9_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 9 Then
                        If chkTPDO10_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 10 Then
                        If chkTPDO11_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 11 Then
                        If chkTPDO12_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 12 Then
                        If chkTPDO13_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 13 Then
                        If chkTPDO14_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 14 Then
                        If chkTPDO15_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex >= 15 Then
                        If chkTPDO16_HW2.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY2.SelectedIndex < 16 Then Exit For
                Next
                ' Device 3's boxes are added third, using device 3's own quantity index for the
                ' guards.
                For Count As Integer = 0 To Me.cmbTPDO_QTY3.SelectedIndex
                    If chkTPDO1_HW3.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 1 Then
                        If chkTPDO2_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 2 Then
                        If chkTPDO3_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 3 Then
                        If chkTPDO4_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 4 Then
                        If chkTPDO5_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 5 Then
                        If chkTPDO6_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 6 Then
                        If chkTPDO7_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 7 Then
                        If chkTPDO8_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 8 Then
                        If chkTPDO9_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 9 Then
                        If chkTPDO10_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 10 Then
                        If chkTPDO11_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 11 Then
                        If chkTPDO12_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 12 Then
                        If chkTPDO13_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 13 Then
                        If chkTPDO14_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 14 Then
                        If chkTPDO15_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex >= 15 Then
                        If chkTPDO16_HW3.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY3.SelectedIndex < 16 Then Exit For
                Next
                ' Device 4's boxes are counted last. With 1 ticked on each device the total is 4,
                ' which passes, while a fifth tick anywhere fails.
                For Count As Integer = 0 To Me.cmbTPDO_QTY4.SelectedIndex
                    If chkTPDO1_HW4.Checked = True Then
                        numTotalTPDO_HW = numTotalTPDO_HW + 1
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 1 Then
                        If chkTPDO2_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 2 Then
                        If chkTPDO3_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 3 Then
                        If chkTPDO4_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 4 Then
                        If chkTPDO5_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 5 Then
                        If chkTPDO6_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 6 Then
                        If chkTPDO7_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 7 Then
                        If chkTPDO8_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 8 Then
                        If chkTPDO9_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 9 Then
                        If chkTPDO10_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 10 Then
                        If chkTPDO11_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 11 Then
                        If chkTPDO12_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 12 Then
                        If chkTPDO13_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 13 Then
                        If chkTPDO14_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 14 Then
                        If chkTPDO15_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex >= 15 Then
                        If chkTPDO16_HW4.Checked = True Then
                            numTotalTPDO_HW = numTotalTPDO_HW + 1
                        End If
                    Else
                        Exit For
                    End If
                    If cmbTPDO_QTY4.SelectedIndex < 16 Then Exit For
                Next
                ' With four devices, at most 4 hardware TPDOs in total, since 4 + 4 = 8.
                If numTotalTPDO_HW > 4 Then
                    ' The return keeps the user on tab 15, so the OK path below does not run until
                    ' the total fits.
                    MessageBox.Show("Too many Hardware TPDO, " & " Device Qty+ Max HW TPDO QTY must be 8 or less")
                    Exit Sub
                End If

            End If
        End If

        ' The device-page checks above have already passed when this point is reached. On this
        ' path the tab 1 to 3 checks in the Select Case further down do not run.
        If OK_Button.Text = "OK" Then

            ' Every failed check returns earlier, so DialogResult becomes OK only once all checks
            ' on this page have passed.
            DialogResult = Windows.Forms.DialogResult.OK

            ' The tab, Previous button and button text go back to their first-page state, so a
            ' later showing of this instance starts at tab 0 with Next.
            btnPrevious.Visible = False
            ' SelectedIndex is reset even though the dialog is about to close, so the control
            ' holds its first page when this instance is next shown.
            TabControl1.SelectedIndex = 0
            ' The button text is what decides this branch, so putting it back to Next keeps the
            ' next opening from starting in the OK state.
            OK_Button.Text = "Next"
            ' Form2Param runs after that reset and before the status bar and menus are refreshed
            ' from myParent.ConFigDevice.
            Form2Param()

            ' The trailing spaces pad each status item apart from the next one.
            myParent.ToolStripStatusCOM_name.Text = myParent.ConFigDevice.DeviceComPort & "    "
            ' Protocol 0 is CAN Bus and 1 is J1939. Any other value, not only 2, is shown as
            ' CANOpen.
            If myParent.ConFigDevice.Protocol = 0 Then
                ' Each status item is rebuilt from myParent.ConFigDevice, not from this dialog's
                ' controls.
                myParent.ToolStripStatusProtocol.Text = "Protocol: CAN Bus    "
            ElseIf myParent.ConFigDevice.Protocol = 1 Then
                myParent.ToolStripStatusProtocol.Text = "Protocol: J1939    "
            Else
                myParent.ToolStripStatusProtocol.Text = "Protocol: CANOpen    "
            End If
            ' The baud rate value is joined into the text as it stands, followed by " bps" and the
            ' padding spaces.
            myParent.ToolStripStatusCANBaudRate.Text = "CAN Baud Rate: " & myParent.ConFigDevice.CANBUS_BaudRate & " bps    "
            If myParent.ConFigDevice.CANterminatorEnable = True Then
                ' The terminator item shows ON or OFF from the Boolean flag alone.
                myParent.ToolStripStatusCANTerminator.Text = "Terminator Resistor ON"
            Else
                myParent.ToolStripStatusCANTerminator.Text = "Terminator Resistor OFF"
            End If

            ' The object-dictionary menus appear only for protocol 2. The OD is then overwritten
            ' from the device settings.
            If myParent.ConFigDevice.Protocol = 2 Then
                ' All four OD menu items become visible, and both save items are enabled, so they
                ' work as soon as the dialog closes.
                myParent.ObjectDictionaryToolStripMenuItem.Visible = True
                myParent.UseODFileToolStripMenuItem.Visible = True
                myParent.SaveODFileToolStripMenuItem.Visible = True
                myParent.SaveODFileToolStripMenuItem.Enabled = True
                myParent.SaveODFileAToolStripMenuItem.Visible = True
                myParent.SaveODFileAToolStripMenuItem.Enabled = True
                ' Started under another protocol, the program has no dictionary yet: it gets the
                ' defaults of a start without OD file, and the settings are taken again for its sync id.
                If ProtocolChanged = True Then
                    myParent.SetDefaultOD()
                    Form2Param()
                End If
                ' The OD is overwritten from the device settings on every OK under protocol 2,
                ' whether or not the protocol changed.
                myParent.OverWrieOD_By_DeviceConfig()
                ' Setting PDOs enabled by transmit type runs only after a protocol change, and
                ' only once the OD has been overwritten.
                If ProtocolChanged = True Then myParent.SetPDOEnabledByTransmitType()

            Else
                ' For other protocols the OD menus are hidden, but their Enabled flags are left as
                ' they were.
                myParent.ObjectDictionaryToolStripMenuItem.Visible = False
                ' The OD items are hidden together, so none of them appears while another protocol
                ' is in use.
                myParent.UseODFileToolStripMenuItem.Visible = False
                myParent.SaveODFileToolStripMenuItem.Visible = False
                myParent.SaveODFileAToolStripMenuItem.Visible = False

            End If
            ' Close does not end this handler. The device windows below are still set up after the
            ' dialog closes.
            Me.Close()
            ' Counting down from 3 means Device 1's form is the last of those shown.
            For deviceNum As Integer = 3 To 0 Step -1

                ' DeviceQty counts from 1, so index deviceNum is in use when it is at most
                ' DeviceQty-1. For example, DeviceQty 2 shows indexes 0 and 1 and hides 2 and 3.
                If deviceNum <= (myParent.ConFigDevice.DeviceQty - 1) Then
                    ' A closed MDI child is disposed and cannot be shown again, so a new frmState
                    ' with the same title and parent takes its place.
                    If myParent.frmDevice(deviceNum).IsDisposed = True Then
                        ' From Close onward, the code reads or changes only myParent and its
                        ' forms, never this dialog's own controls. A disposed device form is
                        ' replaced by a new one built with myParent.
                        myParent.frmDevice(deviceNum) = New frmState(myParent)
                        ' The title counts devices from 1, so index 0 becomes "Device 1".
                        myParent.frmDevice(deviceNum).Text = "Device " & (deviceNum + 1)
                        ' Making the new form an MDI child of myParent puts it inside the main
                        ' window like the form it replaces.
                        myParent.frmDevice(deviceNum).MdiParent = myParent

                    End If
                    ' Show is called whether the form was just rebuilt or already existed. For a
                    ' form hidden on an earlier OK, this brings it back.
                    myParent.frmDevice(deviceNum).Show()
                    ' Only the devices being shown get their diagram cleared and marked modified.
                    ' Hidden devices keep theirs.
                    If ProtocolChanged = True Then
                        ' On a protocol change each shown device's diagram is emptied, so states
                        ' built under the old protocol do not carry over.
                        myParent.frmDevice(deviceNum).DisplayNshape.Diagram.Clear()
                        myParent.EntireStateMachine_Modified = True
                        ' The per-device modified flag is set for each shown index, next to the
                        ' whole-machine flag.
                        myParent.StateMachineModified(deviceNum) = True
                    End If
                Else
                    ' Forms past the device count are hidden, not closed, so a disposed one is not
                    ' rebuilt here.
                    myParent.frmDevice(deviceNum).Hide()
                End If
            Next

            ' Both menu items are enabled once a configuration has been completed with OK.
            myParent.menuItemComOnline.Enabled = True
            myParent.SimulaorSettingsToolStripMenuItem.Enabled = True
            ' Leaving here skips both the page checks and the tab navigation below; the dialog is
            ' finished.
            Exit Sub
        End If

        ' General pages: tab 0 has no checks, tab 1 checks input names, tab 2 checks fault and
        ' warning names and codes, and tab 3 checks the CAN masks.
        Select Case TabControl1.SelectedIndex
            ' Tab 0 goes straight to the navigation below, with no checks.
            Case 0
            ' Tab 1 checks analog inputs first, then digital inputs. A failure in the analog part
            ' ends the click before any digital name is read.
            Case 1
                ' The quantity combo's SelectedIndex is the number of analog inputs, so index 0
                ' means none and rows 0 to index-1 are checked.
                If cmbAnalogInputQTY.SelectedIndex > 0 Then
                    ' For an index of 3, rows 0, 1 and 2 are checked in order. Each goes through
                    ' verifyMin, verifyMax, the blank test and the duplicate scan before the next
                    ' row starts.
                    For row As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        ' Each row must pass verifyMin and verifyMax before its name is checked. A
                        ' row's duplicate-name scan can therefore run before a later row's limits
                        ' are verified.
                        If Not verifyMin(row) Then Exit Sub
                        ' verifyMin and verifyMax take the row index and return a Boolean. A False
                        ' from either ends the click with no message from this method.
                        If Not verifyMax(row) Then Exit Sub

                        ' Column 0 of the grid holds the input name, and a name of only spaces
                        ' counts as empty.
                        If Trim(AnalogInputs_name_unit_scale_offse(0, row).Text) = "" Then
                            ' The message appears before the box is coloured, so the yellow shows
                            ' once the message is dismissed.
                            MsgBox("Analog Name cannot be empty", MsgBoxStyle.OkOnly)
                            AnalogInputs_name_unit_scale_offse(0, row).BackColor = Color.Yellow
                            Exit Sub
                        Else
                            ' A non-blank name clears its own yellow before the duplicate scan,
                            ' which may mark it again.
                            AnalogInputs_name_unit_scale_offse(0, row).BackColor = SystemColors.Window
                            ' With a single input there is no later row to compare with.
                            If cmbAnalogInputQTY.SelectedIndex >= 2 Then
                                ' row_after runs from the next row to the last, so each pair is
                                ' compared once. With 4 inputs, row 0 is compared with rows 1, 2
                                ' and 3.
                                For row_after As Integer = row + 1 To cmbAnalogInputQTY.SelectedIndex - 1
                                    ' Names are trimmed but compared with case, so "Temp" and
                                    ' "temp" both pass. Each row is compared with every later row,
                                    ' and the first clash is reported.
                                    If Trim(AnalogInputs_name_unit_scale_offse(0, row).Text) = Trim(AnalogInputs_name_unit_scale_offse(0, row_after).Text) Then
                                        MsgBox("Analog Name cannot be the same", MsgBoxStyle.OkOnly)
                                        AnalogInputs_name_unit_scale_offse(0, row).BackColor = Color.Yellow
                                        AnalogInputs_name_unit_scale_offse(0, row_after).BackColor = Color.Yellow
                                        Exit Sub
                                    Else
                                        ' A passing pair is reset to the window colour. Later rows
                                        ' are compared again on their own turn, so a row marked on
                                        ' an earlier click is cleared once it passes.
                                        AnalogInputs_name_unit_scale_offse(0, row).BackColor = SystemColors.Window
                                        AnalogInputs_name_unit_scale_offse(0, row_after).BackColor = SystemColors.Window

                                    End If
                                Next
                            End If
                        End If
                    Next
                End If

                ' Digital input names follow the same rules: the index is the count, blank names
                ' are rejected, and duplicates are found by trimmed, case-sensitive text.
                If cmbDigitalInputQty.SelectedIndex > 0 Then
                    ' The digital count is the combo's SelectedIndex, so index 2 checks rows 0 and
                    ' 1.
                    For row As Integer = 0 To cmbDigitalInputQty.SelectedIndex - 1
                        ' Blank means empty after trimming, so a name of spaces is rejected as
                        ' empty.
                        If Trim(DiscreteInputs_name(row).Text) = "" Then
                            MsgBox("Digital Input Name cannot be empty", MsgBoxStyle.OkOnly)
                            DiscreteInputs_name(row).BackColor = Color.Yellow
                            Exit Sub
                        Else
                            DiscreteInputs_name(row).BackColor = SystemColors.Window
                            ' The guard reads > 1 here and >= 2 for analog. For whole-number
                            ' indexes both skip the scan when there is a single input.
                            If cmbDigitalInputQty.SelectedIndex > 1 Then
                                For row_after As Integer = row + 1 To cmbDigitalInputQty.SelectedIndex - 1
                                    ' The first clashing pair is reported, and both of its boxes
                                    ' are coloured before the handler returns.
                                    If Trim(DiscreteInputs_name(row).Text) = Trim(DiscreteInputs_name(row_after).Text) Then
                                        MsgBox("Digital Input Name cannot be the same", MsgBoxStyle.OkOnly)
                                        DiscreteInputs_name(row).BackColor = Color.Yellow
                                        DiscreteInputs_name(row_after).BackColor = Color.Yellow
                                        Exit Sub
                                    Else
                                        ' Passing pairs are reset, which clears yellow left from
                                        ' an earlier click.
                                        DiscreteInputs_name(row).BackColor = SystemColors.Window
                                        DiscreteInputs_name(row_after).BackColor = SystemColors.Window

                                    End If
                                Next
                            End If
                        End If
                    Next
                End If



            ' Tab 2 checks fault and warning names for every protocol, and their codes only for
            ' J1939 and CANopen.
            Case 2
                ' Both arrays hold 32 slots, 0 to 31. arrTxtFault is refilled three times below,
                ' with fault names, then warning names, then fault codes, so each check reads
                ' whatever it holds at that moment.
                Dim arrTxtFault(31), arr2DTC(31) As TextBox
                ' Slot i points at fault box i+1, so a count of n covers boxes 1 to n.
                arrTxtFault(0) = txtFault1
                arrTxtFault(1) = txtFault2
                arrTxtFault(2) = txtFault3
                arrTxtFault(3) = txtFault4
                arrTxtFault(4) = txtFault5
                arrTxtFault(5) = txtFault6
                arrTxtFault(6) = txtFault7
                arrTxtFault(7) = txtFault8
                arrTxtFault(8) = txtFault9
                arrTxtFault(9) = txtFault10
                arrTxtFault(10) = txtFault11
                arrTxtFault(11) = txtFault12
                arrTxtFault(12) = txtFault13
                arrTxtFault(13) = txtFault14
                arrTxtFault(14) = txtFault15
                arrTxtFault(15) = txtFault16
                arrTxtFault(16) = txtFault17
                arrTxtFault(17) = txtFault18
                arrTxtFault(18) = txtFault19
                arrTxtFault(19) = txtFault20
                arrTxtFault(20) = txtFault21
                arrTxtFault(21) = txtFault22
                arrTxtFault(22) = txtFault23
                arrTxtFault(23) = txtFault24
                arrTxtFault(24) = txtFault25
                arrTxtFault(25) = txtFault26
                arrTxtFault(26) = txtFault27
                arrTxtFault(27) = txtFault28
                arrTxtFault(28) = txtFault29
                arrTxtFault(29) = txtFault30
                arrTxtFault(30) = txtFault31
                ' With slot 31 filled, all 32 fault name boxes can be reached for the checks and
                ' the colour resets.
                arrTxtFault(31) = txtFault32

                ' The fault count is the SelectedIndex, so index 0 or -1 skips the checks and
                ' takes the branch that clears all 32 boxes.
                If cmbFaultQty.SelectedIndex > 0 Then

                    ' For 3 faults, boxes 1, 2 and 3 are checked in order. Each gets the blank
                    ' test and then the comparison with every later box.
                    For index As Integer = 0 To cmbFaultQty.SelectedIndex - 1
                        ' A blank fault name is reported before any duplicate test on that row.
                        If Trim(arrTxtFault(index).Text) = "" Then
                            MsgBox("Fault name cannot be empty", MsgBoxStyle.OkOnly)
                            arrTxtFault(index).BackColor = Color.Yellow
                            Exit Sub
                        Else
                            arrTxtFault(index).BackColor = SystemColors.Window
                            If cmbFaultQty.SelectedIndex > 1 Then
                                For index_after As Integer = index + 1 To cmbFaultQty.SelectedIndex - 1
                                    ' Fault names are compared as trimmed text with case counted.
                                    ' " Pump " and "Pump" clash, but "pump" and "Pump" do not.
                                    If Trim(arrTxtFault(index).Text) = Trim(arrTxtFault(index_after).Text) Then
                                        MsgBox("Fault name cannot be the same", MsgBoxStyle.OkOnly)
                                        arrTxtFault(index).BackColor = Color.Yellow
                                        arrTxtFault(index_after).BackColor = Color.Yellow
                                        Exit Sub
                                    Else
                                        ' A passing pair is reset, so yellow from an earlier
                                        ' failed click clears once the clash is gone.
                                        arrTxtFault(index).BackColor = SystemColors.Window
                                        arrTxtFault(index_after).BackColor = SystemColors.Window
                                    End If
                                Next
                            End If
                        End If
                    Next
                    'Clear remaining BackColor
                    For index As Integer = cmbFaultQty.SelectedIndex To 31
                        ' Boxes beyond the count are reset too, which removes yellow left from an
                        ' earlier, larger count.
                        arrTxtFault(index).BackColor = SystemColors.Window
                    Next
                Else
                    ' With no faults selected every fault name box is reset, since none of them is
                    ' in use.
                    For index As Integer = 0 To 31
                        arrTxtFault(index).BackColor = SystemColors.Window
                    Next

                End If

                'Warning verification
                'Warning name is verified

                arrTxtFault(0) = txtWarning1
                ' From here the array points at the warning name boxes. Fault name boxes keep the
                ' colours set above.
                arrTxtFault(1) = txtWarning2
                ' The warning boxes fill the same slots in the same order: slot i is warning box
                ' i+1.
                arrTxtFault(2) = txtWarning3
                arrTxtFault(3) = txtWarning4
                arrTxtFault(4) = txtWarning5
                arrTxtFault(5) = txtWarning6
                arrTxtFault(6) = txtWarning7
                arrTxtFault(7) = txtWarning8
                arrTxtFault(8) = txtWarning9
                arrTxtFault(9) = txtWarning10
                arrTxtFault(10) = txtWarning11
                arrTxtFault(11) = txtWarning12
                arrTxtFault(12) = txtWarning13
                arrTxtFault(13) = txtWarning14
                arrTxtFault(14) = txtWarning15
                arrTxtFault(15) = txtWarning16
                arrTxtFault(16) = txtWarning17
                arrTxtFault(17) = txtWarning18
                arrTxtFault(18) = txtWarning19
                arrTxtFault(19) = txtWarning20
                arrTxtFault(20) = txtWarning21
                arrTxtFault(21) = txtWarning22
                arrTxtFault(22) = txtWarning23
                arrTxtFault(23) = txtWarning24
                arrTxtFault(24) = txtWarning25
                arrTxtFault(25) = txtWarning26
                arrTxtFault(26) = txtWarning27
                arrTxtFault(27) = txtWarning28
                arrTxtFault(28) = txtWarning29
                arrTxtFault(29) = txtWarning30
                arrTxtFault(30) = txtWarning31
                ' After slot 31 the array holds only warning name boxes. No fault name box can be
                ' reached through it.
                arrTxtFault(31) = txtWarning32

                ' Warning names follow the fault name rules: the index is the count, blank names
                ' are rejected, and duplicates are found by trimmed text with case.
                If cmbWarningQty.SelectedIndex > 0 Then

                    ' For 2 warnings, boxes 1 and 2 are checked, and the pair is compared once.
                    For index As Integer = 0 To cmbWarningQty.SelectedIndex - 1
                        ' A blank warning name ends the click before any fault code is checked.
                        If Trim(arrTxtFault(index).Text) = "" Then
                            MsgBox("Warning name cannot be empty", MsgBoxStyle.OkOnly)
                            arrTxtFault(index).BackColor = Color.Yellow
                            Exit Sub
                        Else
                            arrTxtFault(index).BackColor = SystemColors.Window
                            If cmbWarningQty.SelectedIndex > 1 Then
                                For index_after As Integer = index + 1 To cmbWarningQty.SelectedIndex - 1
                                    ' The same trimmed, case-sensitive comparison as for fault
                                    ' names. A warning may share a name with a fault, because the
                                    ' two lists are never compared by name.
                                    If Trim(arrTxtFault(index).Text) = Trim(arrTxtFault(index_after).Text) Then
                                        MsgBox("Warning name cannot be the same", MsgBoxStyle.OkOnly)
                                        arrTxtFault(index).BackColor = Color.Yellow
                                        arrTxtFault(index_after).BackColor = Color.Yellow
                                        Exit Sub
                                    Else
                                        arrTxtFault(index).BackColor = SystemColors.Window
                                        arrTxtFault(index_after).BackColor = SystemColors.Window
                                    End If
                                Next
                            End If
                        End If
                    Next
                    'Clear remaining BackColor
                    For index As Integer = cmbWarningQty.SelectedIndex To 31
                        ' Warning name boxes beyond the count lose any yellow left from earlier
                        ' clicks.
                        arrTxtFault(index).BackColor = SystemColors.Window
                    Next
                Else
                    ' With no warnings selected, all 32 warning name boxes are reset.
                    For index As Integer = 0 To 31
                        arrTxtFault(index).BackColor = SystemColors.Window
                    Next

                End If

                'Finished Verifying Warning Name

                If cmbProtocol.SelectedIndex = 1 Or cmbProtocol.SelectedIndex = 2 Then 'J1939 or CANOpen


                    'Verification of Fault Code
                    arrTxtFault(0) = txtF_DTC1
                    ' Codes are checked only for J1939 and CANopen. The array now holds the fault
                    ' code boxes, and the fault-versus-warning check further down reads them from
                    ' here.
                    arrTxtFault(1) = txtF_DTC2
                    ' Slot i now points at fault code box i+1, so the code checks line up with the
                    ' fault names checked above.
                    arrTxtFault(2) = txtF_DTC3
                    arrTxtFault(3) = txtF_DTC4
                    arrTxtFault(4) = txtF_DTC5
                    arrTxtFault(5) = txtF_DTC6
                    arrTxtFault(6) = txtF_DTC7
                    arrTxtFault(7) = txtF_DTC8
                    arrTxtFault(8) = txtF_DTC9
                    arrTxtFault(9) = txtF_DTC10
                    arrTxtFault(10) = txtF_DTC11
                    arrTxtFault(11) = txtF_DTC12
                    arrTxtFault(12) = txtF_DTC13
                    arrTxtFault(13) = txtF_DTC14
                    arrTxtFault(14) = txtF_DTC15
                    arrTxtFault(15) = txtF_DTC16
                    arrTxtFault(16) = txtF_DTC17
                    arrTxtFault(17) = txtF_DTC18
                    arrTxtFault(18) = txtF_DTC19
                    arrTxtFault(19) = txtF_DTC20
                    arrTxtFault(20) = txtF_DTC21
                    arrTxtFault(21) = txtF_DTC22
                    arrTxtFault(22) = txtF_DTC23
                    arrTxtFault(23) = txtF_DTC24
                    arrTxtFault(24) = txtF_DTC25
                    arrTxtFault(25) = txtF_DTC26
                    arrTxtFault(26) = txtF_DTC27
                    arrTxtFault(27) = txtF_DTC28
                    arrTxtFault(28) = txtF_DTC29
                    arrTxtFault(29) = txtF_DTC30
                    arrTxtFault(30) = txtF_DTC31
                    ' From this line the array holds only fault code boxes, and the
                    ' fault-versus-warning comparison below reads them from here.
                    arrTxtFault(31) = txtF_DTC32




                    ' Codes are compared as hex values, so "1A" and "001a" count as the same.
                    ' Empty or non-hex text throws. With a count of 1 this pairwise scan is
                    ' skipped.
                    If cmbFaultQty.SelectedIndex > 1 Then
                        ' index_before runs to the second-to-last code and index_after from the
                        ' next code to the last. For 4 codes that gives 6 pairs.
                        For index_before As Integer = 0 To cmbFaultQty.SelectedIndex - 2
                            For index_after As Integer = index_before + 1 To cmbFaultQty.SelectedIndex - 1
                                ' Both codes are parsed as hex for each pair, so a code is parsed
                                ' once for every other code it is compared with.
                                If Convert.ToUInt32(arrTxtFault(index_before).Text, 16) = Convert.ToUInt32(arrTxtFault(index_after).Text, 16) Then
                                    MsgBox("Fault Code cannot be the same", MsgBoxStyle.OkOnly)
                                    arrTxtFault(index_before).BackColor = Color.Yellow
                                    arrTxtFault(index_after).BackColor = Color.Yellow
                                    ' The handler returns after marking the first clashing pair,
                                    ' so the warning codes are not checked on this click.
                                    Exit Sub
                                Else
                                    ' Passing pairs are reset, which clears yellow from an earlier
                                    ' click.
                                    arrTxtFault(index_before).BackColor = SystemColors.Window
                                    arrTxtFault(index_after).BackColor = SystemColors.Window
                                End If
                            Next
                        Next
                        'clear rest of the Back Color
                        For index As Integer = cmbFaultQty.SelectedIndex To 31
                            ' Code boxes past the count are reset. A count of 32 makes this loop
                            ' run zero times.
                            arrTxtFault(index).BackColor = SystemColors.Window
                        Next
                    Else
                        ' With zero or one fault, or nothing selected, all 32 fault code boxes are
                        ' reset, the single in-use code included.
                        For index As Integer = 0 To 31
                            arrTxtFault(index).BackColor = SystemColors.Window
                        Next
                    End If
                    'Finished Checking Fault Code
                    'Verification of Warning Code
                    arr2DTC(0) = txtW_DTC1
                    ' arr2DTC is filled only here, with warning code boxes in slot order, and
                    ' keeps them for the rest of this case.
                    arr2DTC(1) = txtW_DTC2
                    arr2DTC(2) = txtW_DTC3
                    arr2DTC(3) = txtW_DTC4
                    arr2DTC(4) = txtW_DTC5
                    arr2DTC(5) = txtW_DTC6
                    arr2DTC(6) = txtW_DTC7
                    arr2DTC(7) = txtW_DTC8
                    arr2DTC(8) = txtW_DTC9
                    arr2DTC(9) = txtW_DTC10
                    arr2DTC(10) = txtW_DTC11
                    arr2DTC(11) = txtW_DTC12
                    arr2DTC(12) = txtW_DTC13
                    arr2DTC(13) = txtW_DTC14
                    arr2DTC(14) = txtW_DTC15
                    arr2DTC(15) = txtW_DTC16
                    arr2DTC(16) = txtW_DTC17
                    arr2DTC(17) = txtW_DTC18
                    arr2DTC(18) = txtW_DTC19
                    arr2DTC(19) = txtW_DTC20
                    arr2DTC(20) = txtW_DTC21
                    arr2DTC(21) = txtW_DTC22
                    arr2DTC(22) = txtW_DTC23
                    arr2DTC(23) = txtW_DTC24
                    arr2DTC(24) = txtW_DTC25
                    arr2DTC(25) = txtW_DTC26
                    arr2DTC(26) = txtW_DTC27
                    arr2DTC(27) = txtW_DTC28
                    arr2DTC(28) = txtW_DTC29
                    arr2DTC(29) = txtW_DTC30
                    arr2DTC(30) = txtW_DTC31
                    ' From here both arrays hold code boxes, so the cross-check below can index
                    ' fault and warning codes side by side.
                    arr2DTC(31) = txtW_DTC32

                    ' Warning codes get the same pairwise hex comparison, and only when there are
                    ' at least two of them.
                    If cmbWarningQty.SelectedIndex > 1 Then
                        ' The warning codes get the same pairwise scan; 3 warnings give the pairs
                        ' (0,1), (0,2) and (1,2).
                        For index_before As Integer = 0 To cmbWarningQty.SelectedIndex - 2
                            For index_after As Integer = index_before + 1 To cmbWarningQty.SelectedIndex - 1
                                ' Each pair is parsed as hex, so "0x10" and "10" count as the same
                                ' code, because base 16 also accepts a 0x prefix.
                                If Convert.ToUInt32(arr2DTC(index_before).Text, 16) = Convert.ToUInt32(arr2DTC(index_after).Text, 16) Then
                                    MsgBox("Warning Code cannot be the same", MsgBoxStyle.OkOnly)
                                    arr2DTC(index_before).BackColor = Color.Yellow
                                    arr2DTC(index_after).BackColor = Color.Yellow
                                    Exit Sub
                                Else
                                    ' Passing pairs are reset, so an earlier clash clears once it
                                    ' is fixed.
                                    arr2DTC(index_before).BackColor = SystemColors.Window
                                    arr2DTC(index_after).BackColor = SystemColors.Window
                                End If
                            Next
                        Next
                        'clear rest of the Back Color
                        For index As Integer = cmbWarningQty.SelectedIndex To 31
                            ' Warning code boxes past the count lose any leftover yellow.
                            arr2DTC(index).BackColor = SystemColors.Window
                        Next
                    Else
                        ' With zero or one warning, or nothing selected, all 32 warning code boxes
                        ' are reset.
                        For index As Integer = 0 To 31
                            arr2DTC(index).BackColor = SystemColors.Window
                        Next
                    End If
                    'Finished Checking Warning
                    'Verification Warning Code against Fault Code
                    If cmbFaultQty.SelectedIndex > 0 And cmbWarningQty.SelectedIndex > 0 Then
                        ' Every fault code is compared with every warning code; for example, 3
                        ' faults and 2 warnings give 6 comparisons. This fails even when each list
                        ' is distinct on its own, and it parses a fault code even when there is
                        ' only one.
                        For index_ofFault As Integer = 0 To cmbFaultQty.SelectedIndex - 1
                            ' The inner loop walks every warning code for one fault code. The
                            ' first equal pair is marked and reported.
                            For index_ofWarning As Integer = 0 To cmbWarningQty.SelectedIndex - 1
                                ' Warning codes are parsed once per fault, so with 3 faults each
                                ' warning box is parsed 3 times.
                                If Convert.ToUInt32(arrTxtFault(index_ofFault).Text, 16) = Convert.ToUInt32(arr2DTC(index_ofWarning).Text, 16) Then
                                    MsgBox("Warning Code cannot be the same as Fault Code", MsgBoxStyle.OkOnly)
                                    arrTxtFault(index_ofFault).BackColor = Color.Yellow
                                    arr2DTC(index_ofWarning).BackColor = Color.Yellow
                                    Exit Sub
                                Else
                                    ' Each pair that does not clash is reset, which clears yellow
                                    ' left by an earlier failed cross-check.
                                    arrTxtFault(index_ofFault).BackColor = SystemColors.Window
                                    arr2DTC(index_ofWarning).BackColor = SystemColors.Window
                                End If
                            Next
                        Next
                    End If
                    'Finished Checking Warning Code versus Fault Code

                    'Clear all back color
                    If cmbFaultQty.SelectedIndex <> -1 Then
                        ' The -1 guard matters. A SelectedIndex of -1, meaning nothing selected,
                        ' would start this loop at arrTxtFault(-1) and throw
                        ' IndexOutOfRangeException.
                        For index As Integer = cmbFaultQty.SelectedIndex To 31
                            ' Only boxes from the count onward are reset here. Boxes in use keep
                            ' the colour the checks above gave them.
                            arrTxtFault(index).BackColor = SystemColors.Window
                        Next
                    End If

                    If cmbWarningQty.SelectedIndex <> -1 Then
                        ' Same guard as for faults: starting at index -1 would throw, so nothing
                        ' is cleared when no warning count is selected.
                        For index As Integer = cmbWarningQty.SelectedIndex To 31
                            ' Warning code boxes past the count are reset the same way, leaving
                            ' in-use boxes as the checks left them.
                            arr2DTC(index).BackColor = SystemColors.Window
                        Next
                    End If

                End If


            Case 3

                ' Three zeroed slots, matching the three masks the message allows. numMaskDiff
                ' starts at 0 because New UInt32 gives the type's default.
                Dim tempArr(2) As UInt32
                ' The array is created anew on each click, and its slots are set to 0 before it is
                ' passed to verifyAndFindCANMask. Because arrays are reference types, anything the
                ' callee writes into the slots lands in this array.
                tempArr(0) = 0
                tempArr(1) = 0
                tempArr(2) = 0
                Dim numMaskDiff As New UInt32
                ' When verifyAndFindCANMask returns False the user stays on tab 3.
                If verifyAndFindCANMask(tempArr, numMaskDiff) = False Then
                    ' The message explains the limit in terms of filter values with their 1 bits
                    ' cleared. It does not say which filter went over it.
                    MsgBox("You can only have 3 different masks at most for filters. " & vbCrLf & _
                           "It means that you can only get at most 3 different values of filter if you replace all 1 value of Filter bit with 0 ", MsgBoxStyle.Critical)
                    ' Returning keeps the user on tab 3, and no box is coloured by this method.
                    Exit Sub
                End If


        End Select

        ' Reached only after every check for the current tab has passed and the button did not
        ' read OK.
        Select Case TabControl1.SelectedIndex
            ' Cases 0 to 15 cover every tab index the checks above deal with. Any other index
            ' leaves the tab and the buttons as they are.
            Case 0 To 15

                ' The next tab is worked out from the current one. The combo's SelectedIndex is
                ' read only after OK_Button is reset to Next.
                Dim tabIndexTemp As Integer = TabControl1.SelectedIndex + 1
                ' For a protocol index outside 0 to 2, none of the blocks below runs, so only the
                ' button text and the Previous button change.
                OK_Button.Text = "Next"
                ' Previous becomes visible on every forward move, since the user is no longer on
                ' the first page.
                btnPrevious.Visible = True
                'CAN only
                If cmbProtocol.SelectedIndex = 0 Then

                    ' CAN visits every tab in order, including tab 3 for the masks and then the
                    ' device tabs starting at 4.
                    TabControl1.SelectedIndex = tabIndexTemp
                    ' cmbDeviceQty index 0 means one device, so tab 4 is the last one. For
                    ' example, index 1 makes tab 5 the last, and the button turns to OK on arrival
                    ' there.
                    If TabControl1.SelectedIndex = (4 + cmbDeviceQty.SelectedIndex) Then
                        ' The OK text is set only on arrival at the last page. A click there then
                        ' runs that page's checks and the OK path above.
                        OK_Button.Text = "OK"
                    End If
                End If
                'End CAN only
                'J1939
                If cmbProtocol.SelectedIndex = 1 Then

                    ' J1939 jumps from after tab 2 straight to tab 8, its first device page. Tab 3
                    ' and CAN pages 4 to 7 are never shown.
                    If tabIndexTemp = 3 Then
                        ' tabIndexTemp is 3 only when leaving tab 2, so this jump happens once on
                        ' each pass forward through the pages.
                        TabControl1.SelectedIndex = 8
                    Else
                        ' From tab 8 onward, J1939 moves one page at a time through its device
                        ' pages.
                        TabControl1.SelectedIndex = tabIndexTemp
                    End If
                    ' The last J1939 page is 8 plus the device index; for example, index 2, three
                    ' devices, makes tab 10 the OK page.
                    If TabControl1.SelectedIndex = (8 + cmbDeviceQty.SelectedIndex) Then
                        ' With one J1939 device, index 0, the jump from tab 2 lands on tab 8,
                        ' which is then the OK page.
                        OK_Button.Text = "OK"
                    End If

                End If
                'End J1939

                'CANOpen Protocol
                If cmbProtocol.SelectedIndex = 2 Then

                    ' CANopen jumps from after tab 2 to tab 12, skipping tab 3 and the CAN and
                    ' J1939 device pages.
                    If tabIndexTemp = 3 Then
                        ' Like J1939, CANopen makes this jump only when leaving tab 2.
                        TabControl1.SelectedIndex = 12
                    Else
                        ' From tab 12 onward, CANopen moves one page at a time through its device
                        ' pages.
                        TabControl1.SelectedIndex = tabIndexTemp
                    End If

                    ' The last CANopen page is 12 plus the device index; for example, index 3,
                    ' four devices, makes tab 15 the OK page.
                    If TabControl1.SelectedIndex = (12 + cmbDeviceQty.SelectedIndex) Then
                        ' With one CANopen device, index 0, the jump from tab 2 lands on tab 12
                        ' and the button turns to OK there.
                        OK_Button.Text = "OK"
                    End If

                End If

        End Select

    End Sub

    'End OK_Button_Click


End Class
