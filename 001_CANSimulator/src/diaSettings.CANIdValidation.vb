' Keeps the Rx watchdog controls of the settings dialog consistent with each other and checks
' every hex CAN ID text box when focus leaves it. Each of the four Rx watchdog enable boxes turns
' its own group of inputs on or off. Turning one off also takes that watchdog out of sync use, and
' one radio button holds the sync state for all four. A single Validating handler serves all
' receive-row and watchdog ID boxes: it parses the text as hex, checks it against the 11-bit or
' 29-bit limit chosen by rdo11BitsCANID, and for an Rx watchdog box also requires the ID to appear
' among the active rows of that watchdog's receive table. The DLC handlers rebuild the
' value-length choices of watchdogs 1 and 2 when the frame length changes.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on both checking and unchecking of watchdog 1's enable box, and the other three
    ''' watchdogs have handlers of the same shape that must be kept in step when this one changes.
    ''' </summary>
    Private Sub chkRxWatchdogEnable1_CheckedChanged(sender As Object, e As EventArgs) Handles chkRxWatchdogEnable1.CheckedChanged
        ' Resets the ID box to the normal background in either direction, so a yellow mark left by
        ' a failed validation does not remain on a box that is being disabled or re-enabled.
        Me.txtRxWatchdogCANID1.BackColor = SystemColors.Window
        If Me.chkRxWatchdogEnable1.Checked = False Then
            ' The sync box has to be read before it is cleared on the line below, otherwise this
            ' test would always be false and the shared sync radio would never be released.
            If Me.chkUseRxWatchdogAsSync1.Checked = True Then
                ' rdoRxWatchdogSyncEnable is one control for all four watchdogs, so disabling any
                ' watchdog that was serving as sync clears it for the whole dialog.
                rdoRxWatchdogSyncEnable.Checked = False
            End If
            ' Unchecking as well as disabling the sync box means a disabled watchdog can never
            ' still count as the sync source.
            Me.chkUseRxWatchdogAsSync1.Checked = False
            Me.chkUseRxWatchdogAsSync1.Enabled = False
            Me.txtRxWatchdogCANID1.Enabled = False
            Me.numRxWatchdogDLC1.Enabled = False
            Me.cmbRxWatchdogMode1.Enabled = False
            Me.cmbRxWatchdogValueLength1.Enabled = False
            Me.cmbRxWatchdogValueStartPos1.Enabled = False
            Me.txtRxWatchdogPeriods1.Enabled = False
        Else
            ' Re-enabling makes the sync box available again but leaves it unchecked, so sync use
            ' has to be chosen again by hand.
            Me.chkUseRxWatchdogAsSync1.Enabled = True
            ' The ID box becomes editable again, but its text is not validated here; that only
            ' happens when it next loses focus.
            Me.txtRxWatchdogCANID1.Enabled = True
            Me.numRxWatchdogDLC1.Enabled = True
            Me.cmbRxWatchdogMode1.Enabled = True
            Me.cmbRxWatchdogValueLength1.Enabled = True
            Me.cmbRxWatchdogValueStartPos1.Enabled = True
            Me.txtRxWatchdogPeriods1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same enable and disable logic as watchdog 1, applied to watchdog 2's controls.
    ''' </summary>
    Private Sub chkRxWatchdogEnable2_CheckedChanged(sender As Object, e As EventArgs) Handles chkRxWatchdogEnable2.CheckedChanged
        Me.txtRxWatchdogCANID2.BackColor = SystemColors.Window
        If Me.chkRxWatchdogEnable2.Checked = False Then
            ' As for watchdog 1, the sync box is tested before it is cleared, so the shared radio
            ' is released only if this watchdog was the sync source.
            If Me.chkUseRxWatchdogAsSync2.Checked = True Then
                rdoRxWatchdogSyncEnable.Checked = False
            End If
            Me.chkUseRxWatchdogAsSync2.Checked = False
            Me.chkUseRxWatchdogAsSync2.Enabled = False
            Me.txtRxWatchdogCANID2.Enabled = False
            Me.numRxWatchdogDLC2.Enabled = False
            Me.cmbRxWatchdogMode2.Enabled = False
            Me.cmbRxWatchdogValueLength2.Enabled = False
            Me.cmbRxWatchdogValueStartPos2.Enabled = False
            Me.txtRxWatchdogPeriods2.Enabled = False
        Else
            Me.chkUseRxWatchdogAsSync2.Enabled = True
            Me.txtRxWatchdogCANID2.Enabled = True
            Me.numRxWatchdogDLC2.Enabled = True
            Me.cmbRxWatchdogMode2.Enabled = True
            Me.cmbRxWatchdogValueLength2.Enabled = True
            Me.cmbRxWatchdogValueStartPos2.Enabled = True
            Me.txtRxWatchdogPeriods2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same enable and disable logic as watchdog 1, applied to watchdog 3's controls.
    ''' </summary>
    Private Sub chkRxWatchdogEnable3_CheckedChanged(sender As Object, e As EventArgs) Handles chkRxWatchdogEnable3.CheckedChanged
        Me.txtRxWatchdogCANID3.BackColor = SystemColors.Window
        If Me.chkRxWatchdogEnable3.Checked = False Then
            ' Reads the sync state before clearing it, for the same ordering reason as for
            ' watchdog 1.
            If Me.chkUseRxWatchdogAsSync3.Checked = True Then
                rdoRxWatchdogSyncEnable.Checked = False
            End If
            Me.chkUseRxWatchdogAsSync3.Checked = False
            Me.chkUseRxWatchdogAsSync3.Enabled = False
            Me.txtRxWatchdogCANID3.Enabled = False
            Me.numRxWatchdogDLC3.Enabled = False
            Me.cmbRxWatchdogMode3.Enabled = False
            Me.cmbRxWatchdogValueLength3.Enabled = False
            Me.cmbRxWatchdogValueStartPos3.Enabled = False
            Me.txtRxWatchdogPeriods3.Enabled = False
        Else
            Me.chkUseRxWatchdogAsSync3.Enabled = True
            Me.txtRxWatchdogCANID3.Enabled = True
            Me.numRxWatchdogDLC3.Enabled = True
            Me.cmbRxWatchdogMode3.Enabled = True
            Me.cmbRxWatchdogValueLength3.Enabled = True
            Me.cmbRxWatchdogValueStartPos3.Enabled = True
            Me.txtRxWatchdogPeriods3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same enable and disable logic as watchdog 1, applied to watchdog 4's controls.
    ''' </summary>
    Private Sub chkRxWatchdogEnable4_CheckedChanged(sender As Object, e As EventArgs) Handles chkRxWatchdogEnable4.CheckedChanged
        Me.txtRxWatchdogCANID4.BackColor = SystemColors.Window
        If Me.chkRxWatchdogEnable4.Checked = False Then
            ' Reads the sync state before clearing it, for the same ordering reason as for
            ' watchdog 1.
            If Me.chkUseRxWatchdogAsSync4.Checked = True Then
                rdoRxWatchdogSyncEnable.Checked = False
            End If
            Me.chkUseRxWatchdogAsSync4.Checked = False
            Me.chkUseRxWatchdogAsSync4.Enabled = False
            Me.txtRxWatchdogCANID4.Enabled = False
            Me.numRxWatchdogDLC4.Enabled = False
            Me.cmbRxWatchdogMode4.Enabled = False
            Me.cmbRxWatchdogValueLength4.Enabled = False
            Me.cmbRxWatchdogValueStartPos4.Enabled = False
            Me.txtRxWatchdogPeriods4.Enabled = False
        Else
            Me.chkUseRxWatchdogAsSync4.Enabled = True
            Me.txtRxWatchdogCANID4.Enabled = True
            Me.numRxWatchdogDLC4.Enabled = True
            Me.cmbRxWatchdogMode4.Enabled = True
            Me.cmbRxWatchdogValueLength4.Enabled = True
            Me.cmbRxWatchdogValueStartPos4.Enabled = True
            Me.txtRxWatchdogPeriods4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared Validating handler for all 120 receive-row ID boxes and the eight Tx and Rx watchdog
    ''' ID boxes. sender is typed as Object, so the text, backcolor, selectall and focus calls below
    ''' are resolved by late binding at run time against the TextBox that raised the event. Every
    ''' box gets the parse and range checks. Only the four Rx watchdog boxes go on to the check that
    ''' the ID appears in their receive table.
    ''' </summary>
    Private Sub txtCANID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
txtReceiveCANID1_1.Validating, txtReceiveCANID2_1.Validating, txtReceiveCANID3_1.Validating, txtReceiveCANID4_1.Validating, txtReceiveCANID5_1.Validating, txtReceiveCANID6_1.Validating, _
txtReceiveCANID7_1.Validating, txtReceiveCANID8_1.Validating, txtReceiveCANID9_1.Validating, txtReceiveCANID10_1.Validating, txtReceiveCANID11_1.Validating, txtReceiveCANID12_1.Validating, _
txtReceiveCANID13_1.Validating, txtReceiveCANID14_1.Validating, txtReceiveCANID15_1.Validating, txtReceiveCANID16_1.Validating, txtReceiveCANID17_1.Validating, txtReceiveCANID18_1.Validating, _
txtReceiveCANID19_1.Validating, txtReceiveCANID20_1.Validating, txtReceiveCANID21_1.Validating, txtReceiveCANID22_1.Validating, txtReceiveCANID23_1.Validating, txtReceiveCANID24_1.Validating, _
txtReceiveCANID25_1.Validating, txtReceiveCANID26_1.Validating, txtReceiveCANID27_1.Validating, txtReceiveCANID28_1.Validating, txtReceiveCANID29_1.Validating, txtReceiveCANID30_1.Validating, _
txtTxWatchdogCANID1.Validating, txtRxWatchdogCANID1.Validating, txtTxWatchdogCANID2.Validating, txtRxWatchdogCANID2.Validating, _
txtReceiveCANID1_2.Validating, txtReceiveCANID2_2.Validating, txtReceiveCANID3_2.Validating, txtReceiveCANID4_2.Validating, txtReceiveCANID5_2.Validating, txtReceiveCANID6_2.Validating, _
txtReceiveCANID7_2.Validating, txtReceiveCANID8_2.Validating, txtReceiveCANID9_2.Validating, txtReceiveCANID10_2.Validating, txtReceiveCANID11_2.Validating, txtReceiveCANID12_2.Validating, _
txtReceiveCANID13_2.Validating, txtReceiveCANID14_2.Validating, txtReceiveCANID15_2.Validating, txtReceiveCANID16_2.Validating, txtReceiveCANID17_2.Validating, txtReceiveCANID18_2.Validating, _
txtReceiveCANID19_2.Validating, txtReceiveCANID20_2.Validating, txtReceiveCANID21_2.Validating, txtReceiveCANID22_2.Validating, txtReceiveCANID23_2.Validating, txtReceiveCANID24_2.Validating, _
txtReceiveCANID25_2.Validating, txtReceiveCANID26_2.Validating, txtReceiveCANID27_2.Validating, txtReceiveCANID28_2.Validating, txtReceiveCANID29_2.Validating, txtReceiveCANID30_2.Validating, _
txtTxWatchdogCANID3.Validating, txtRxWatchdogCANID3.Validating, _
txtReceiveCANID1_3.Validating, txtReceiveCANID2_3.Validating, txtReceiveCANID3_3.Validating, txtReceiveCANID4_3.Validating, txtReceiveCANID5_3.Validating, txtReceiveCANID6_3.Validating, _
txtReceiveCANID7_3.Validating, txtReceiveCANID8_3.Validating, txtReceiveCANID9_3.Validating, txtReceiveCANID10_3.Validating, txtReceiveCANID11_3.Validating, txtReceiveCANID12_3.Validating, _
txtReceiveCANID13_3.Validating, txtReceiveCANID14_3.Validating, txtReceiveCANID15_3.Validating, txtReceiveCANID16_3.Validating, txtReceiveCANID17_3.Validating, txtReceiveCANID18_3.Validating, _
txtReceiveCANID19_3.Validating, txtReceiveCANID20_3.Validating, txtReceiveCANID21_3.Validating, txtReceiveCANID22_3.Validating, txtReceiveCANID23_3.Validating, txtReceiveCANID24_3.Validating, _
txtReceiveCANID25_3.Validating, txtReceiveCANID26_3.Validating, txtReceiveCANID27_3.Validating, txtReceiveCANID28_3.Validating, txtReceiveCANID29_3.Validating, txtReceiveCANID30_3.Validating, _
txtTxWatchdogCANID4.Validating, txtRxWatchdogCANID4.Validating, _
txtReceiveCANID1_4.Validating, txtReceiveCANID2_4.Validating, txtReceiveCANID3_4.Validating, txtReceiveCANID4_4.Validating, txtReceiveCANID5_4.Validating, txtReceiveCANID6_4.Validating, _
txtReceiveCANID7_4.Validating, txtReceiveCANID8_4.Validating, txtReceiveCANID9_4.Validating, txtReceiveCANID10_4.Validating, txtReceiveCANID11_4.Validating, txtReceiveCANID12_4.Validating, _
txtReceiveCANID13_4.Validating, txtReceiveCANID14_4.Validating, txtReceiveCANID15_4.Validating, txtReceiveCANID16_4.Validating, txtReceiveCANID17_4.Validating, txtReceiveCANID18_4.Validating, _
txtReceiveCANID19_4.Validating, txtReceiveCANID20_4.Validating, txtReceiveCANID21_4.Validating, txtReceiveCANID22_4.Validating, txtReceiveCANID23_4.Validating, txtReceiveCANID24_4.Validating, _
txtReceiveCANID25_4.Validating, txtReceiveCANID26_4.Validating, txtReceiveCANID27_4.Validating, txtReceiveCANID28_4.Validating, txtReceiveCANID29_4.Validating, txtReceiveCANID30_4.Validating

        ' Thirty slots, indexes 0 to 29, which are filled with receive rows 1 to 30 of whichever
        ' watchdog is being checked, so that one loop can scan any of the four tables.
        Dim txtReceiveCANIDX(29) As TextBox
        ' Starts as False and is set only when a matching receive row is found.
        Dim RxWatchdogCANIDExist As Boolean
        Dim i, j As Integer
        ' Holds the parsed ID that is compared numerically, not as text, in both the range check
        ' and the membership check.
        Dim CANID As UInt32

        ' Convert.ToUInt32 with base 16 throws on empty text, on non-hex characters, and on values
        ' wider than 32 bits. For example "FFFFFFFFF" (nine digits) overflows and ends up in the
        ' Catch below.
        Try
            ' Check if string can convert to UInt32
            CANID = Convert.ToUInt32(sender.text, 16)

        Catch ex As Exception
            ' The parse-failure message names the limit of the current mode, even though the text
            ' was rejected for its form and not for its size.
            If rdo11BitsCANID.Checked = True Then
                MessageBox.Show("CAN ID must be 11 bits hex data")
            Else
                MessageBox.Show("CAN ID must be 29 bits hex data")
            End If
            ' Yellow marks the bad box, and selecting all text and taking focus puts the user
            ' straight back into it to retype.
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            ' Leaving here skips the range check and the membership check, because CANID holds no
            ' valid value at this point.
            Exit Sub
        End Try

        ' Check if in 11Bits mode and CANID is not over 7FF
        If rdo11BitsCANID.Checked = True Then
            ' Example: "7FF" is 2047 and passes, while "800" is 2048 and is rejected in 11-bit
            ' mode.
            If CANID > &H7FF Then
                MessageBox.Show("CAN ID must be 11 bits hex data")
                sender.backcolor = Color.Yellow
                sender.selectall()
                sender.focus()
                Exit Sub
            Else
                ' Restores the normal background, which clears a yellow mark left by an earlier
                ' failed attempt on this box.
                sender.backcolor = SystemColors.Window
            End If
        Else
            ' Example: "1FFFFFFF" is 536870911 and passes, while "20000000" is 536870912 and is
            ' rejected in 29-bit mode.
            If CANID > &H1FFFFFFF Then
                MessageBox.Show("CAN ID must be 29 bits hex data")
                sender.backcolor = Color.Yellow
                sender.selectall()
                sender.focus()
                Exit Sub
            Else
                ' For Rx watchdog boxes this normal colour can still be replaced with yellow by
                ' the membership check below.
                sender.backcolor = SystemColors.Window
            End If
        End If


        'Check Rx Watchdog CANID to verify if it is defined in Rx CANID
        ' For Rx Watchdog 1
        If sender.Equals(txtRxWatchdogCANID1) = True Then
            ' Loads watchdog 1's thirty receive-row boxes in row order, so index i refers to row
            ' i+1.
            txtReceiveCANIDX(0) = txtReceiveCANID1_1
            txtReceiveCANIDX(1) = txtReceiveCANID2_1
            txtReceiveCANIDX(2) = txtReceiveCANID3_1
            txtReceiveCANIDX(3) = txtReceiveCANID4_1
            txtReceiveCANIDX(4) = txtReceiveCANID5_1
            txtReceiveCANIDX(5) = txtReceiveCANID6_1
            txtReceiveCANIDX(6) = txtReceiveCANID7_1
            txtReceiveCANIDX(7) = txtReceiveCANID8_1
            txtReceiveCANIDX(8) = txtReceiveCANID9_1
            txtReceiveCANIDX(9) = txtReceiveCANID10_1
            txtReceiveCANIDX(10) = txtReceiveCANID11_1
            txtReceiveCANIDX(11) = txtReceiveCANID12_1
            txtReceiveCANIDX(12) = txtReceiveCANID13_1
            txtReceiveCANIDX(13) = txtReceiveCANID14_1
            txtReceiveCANIDX(14) = txtReceiveCANID15_1
            txtReceiveCANIDX(15) = txtReceiveCANID16_1
            txtReceiveCANIDX(16) = txtReceiveCANID17_1
            txtReceiveCANIDX(17) = txtReceiveCANID18_1
            txtReceiveCANIDX(18) = txtReceiveCANID19_1
            txtReceiveCANIDX(19) = txtReceiveCANID20_1
            txtReceiveCANIDX(20) = txtReceiveCANID21_1
            txtReceiveCANIDX(21) = txtReceiveCANID22_1
            txtReceiveCANIDX(22) = txtReceiveCANID23_1
            txtReceiveCANIDX(23) = txtReceiveCANID24_1
            txtReceiveCANIDX(24) = txtReceiveCANID25_1
            txtReceiveCANIDX(25) = txtReceiveCANID26_1
            txtReceiveCANIDX(26) = txtReceiveCANID27_1
            txtReceiveCANIDX(27) = txtReceiveCANID28_1
            txtReceiveCANIDX(28) = txtReceiveCANID29_1
            txtReceiveCANIDX(29) = txtReceiveCANID30_1

            ' Check if the Rx Watchdog CANID belongs to Rx Message CANIDs
            RxWatchdogCANIDExist = False
            ' Only the first Qty rows are searched. Example: with numReceivedCANID_Qty1 at 3, rows
            ' 1 to 3 are compared, and an ID typed into row 4 does not satisfy the check.
            For i = 0 To numReceivedCANID_Qty1.Value - 1
                ' The comparison is numeric after parsing, so "7FF", "7ff" and "07FF" all match
                ' each other.
                ' A row that is empty or not hex cannot be parsed and simply does not match.
                Try
                    ' Receive rows are parsed here without a range check, so a row holding a value
                    ' above the current mode's limit can still match.
                    If CANID = Convert.ToUInt32(txtReceiveCANIDX(i).Text, 16) Then
                        RxWatchdogCANIDExist = True
                        ' Stops at the first match, and duplicate IDs in the table do not change
                        ' the result.
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

            ' A watchdog ID that passed the range check but matches no active row ends here with
            ' the same yellow, select and focus treatment as a bad hex value.
            If RxWatchdogCANIDExist = False Then
                ' The message names only row 1 when one row is active, and otherwise a range.
                ' Example: with the quantity at 5 it reads "Rx CAN ID 1 to Rx CAN ID 5".
                If numReceivedCANID_Qty1.Value = 1 Then
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1""")
                Else
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1 to Rx CAN ID " & numReceivedCANID_Qty1.Value & """")
                End If
                ' Unlike the range failures above, no Exit Sub is needed here because nothing
                ' follows the If block.
                sender.backcolor = Color.Yellow
                sender.selectall()
                sender.focus()
            Else
                ' A match leaves the box with its normal background.
                sender.backcolor = SystemColors.Window
            End If
        ElseIf sender.Equals(txtRxWatchdogCANID2) = True Then
            ' For Rx Watchdog 2
            txtReceiveCANIDX(0) = txtReceiveCANID1_2
            ' Loads watchdog 2's receive rows. The row number again equals the slot index plus
            ' one.
            txtReceiveCANIDX(1) = txtReceiveCANID2_2
            txtReceiveCANIDX(2) = txtReceiveCANID3_2
            txtReceiveCANIDX(3) = txtReceiveCANID4_2
            txtReceiveCANIDX(4) = txtReceiveCANID5_2
            txtReceiveCANIDX(5) = txtReceiveCANID6_2
            txtReceiveCANIDX(6) = txtReceiveCANID7_2
            txtReceiveCANIDX(7) = txtReceiveCANID8_2
            txtReceiveCANIDX(8) = txtReceiveCANID9_2
            txtReceiveCANIDX(9) = txtReceiveCANID10_2
            txtReceiveCANIDX(10) = txtReceiveCANID11_2
            txtReceiveCANIDX(11) = txtReceiveCANID12_2
            txtReceiveCANIDX(12) = txtReceiveCANID13_2
            txtReceiveCANIDX(13) = txtReceiveCANID14_2
            txtReceiveCANIDX(14) = txtReceiveCANID15_2
            txtReceiveCANIDX(15) = txtReceiveCANID16_2
            txtReceiveCANIDX(16) = txtReceiveCANID17_2
            txtReceiveCANIDX(17) = txtReceiveCANID18_2
            txtReceiveCANIDX(18) = txtReceiveCANID19_2
            txtReceiveCANIDX(19) = txtReceiveCANID20_2
            txtReceiveCANIDX(20) = txtReceiveCANID21_2
            txtReceiveCANIDX(21) = txtReceiveCANID22_2
            txtReceiveCANIDX(22) = txtReceiveCANID23_2
            txtReceiveCANIDX(23) = txtReceiveCANID24_2
            txtReceiveCANIDX(24) = txtReceiveCANID25_2
            txtReceiveCANIDX(25) = txtReceiveCANID26_2
            txtReceiveCANIDX(26) = txtReceiveCANID27_2
            txtReceiveCANIDX(27) = txtReceiveCANID28_2
            txtReceiveCANIDX(28) = txtReceiveCANID29_2
            txtReceiveCANIDX(29) = txtReceiveCANID30_2

            ' Cleared before the scan for watchdog 2 so the result reflects only this table.
            RxWatchdogCANIDExist = False
            ' Uses j instead of i, but the scan is the same as for watchdog 1 and is bounded by
            ' numReceivedCANID_Qty2.
            For j = 0 To numReceivedCANID_Qty2.Value - 1
                Try
                    ' Unparsable rows throw here and are skipped by the empty Catch, so they never
                    ' match.
                    If CANID = Convert.ToUInt32(txtReceiveCANIDX(j).Text, 16) Then
                        RxWatchdogCANIDExist = True
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

            ' Rejects the ID if no active row of watchdog 2's table matched it.
            If RxWatchdogCANIDExist = False Then
                ' Chooses the singular or the range wording from watchdog 2's own quantity.
                If numReceivedCANID_Qty2.Value = 1 Then
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1""")
                Else
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1 to Rx CAN ID " & numReceivedCANID_Qty2.Value & """")
                End If
                ' Marks the watchdog 2 box and returns focus to it, as in the watchdog 1 branch.
                sender.backcolor = Color.Yellow
                sender.selectall()
                sender.focus()
            Else
                ' A match clears any earlier yellow mark on watchdog 2's box.
                sender.backcolor = SystemColors.Window
            End If
        ElseIf sender.Equals(txtRxWatchdogCANID3) = True Then
            ' For Rx Watchdog 3
            txtReceiveCANIDX(0) = txtReceiveCANID1_3
            ' Loads watchdog 3's receive rows in row order.
            txtReceiveCANIDX(1) = txtReceiveCANID2_3
            txtReceiveCANIDX(2) = txtReceiveCANID3_3
            txtReceiveCANIDX(3) = txtReceiveCANID4_3
            txtReceiveCANIDX(4) = txtReceiveCANID5_3
            txtReceiveCANIDX(5) = txtReceiveCANID6_3
            txtReceiveCANIDX(6) = txtReceiveCANID7_3
            txtReceiveCANIDX(7) = txtReceiveCANID8_3
            txtReceiveCANIDX(8) = txtReceiveCANID9_3
            txtReceiveCANIDX(9) = txtReceiveCANID10_3
            txtReceiveCANIDX(10) = txtReceiveCANID11_3
            txtReceiveCANIDX(11) = txtReceiveCANID12_3
            txtReceiveCANIDX(12) = txtReceiveCANID13_3
            txtReceiveCANIDX(13) = txtReceiveCANID14_3
            txtReceiveCANIDX(14) = txtReceiveCANID15_3
            txtReceiveCANIDX(15) = txtReceiveCANID16_3
            txtReceiveCANIDX(16) = txtReceiveCANID17_3
            txtReceiveCANIDX(17) = txtReceiveCANID18_3
            txtReceiveCANIDX(18) = txtReceiveCANID19_3
            txtReceiveCANIDX(19) = txtReceiveCANID20_3
            txtReceiveCANIDX(20) = txtReceiveCANID21_3
            txtReceiveCANIDX(21) = txtReceiveCANID22_3
            txtReceiveCANIDX(22) = txtReceiveCANID23_3
            txtReceiveCANIDX(23) = txtReceiveCANID24_3
            txtReceiveCANIDX(24) = txtReceiveCANID25_3
            txtReceiveCANIDX(25) = txtReceiveCANID26_3
            txtReceiveCANIDX(26) = txtReceiveCANID27_3
            txtReceiveCANIDX(27) = txtReceiveCANID28_3
            txtReceiveCANIDX(28) = txtReceiveCANID29_3
            txtReceiveCANIDX(29) = txtReceiveCANID30_3

            ' Cleared before scanning watchdog 3's table.
            RxWatchdogCANIDExist = False
            ' Bounded by numReceivedCANID_Qty3, so rows past that count are ignored.
            For j = 0 To numReceivedCANID_Qty3.Value - 1
                Try
                    ' Numeric comparison, so leading zeros or letter case in either box do not
                    ' affect the match.
                    If CANID = Convert.ToUInt32(txtReceiveCANIDX(j).Text, 16) Then
                        RxWatchdogCANIDExist = True
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

            ' Rejects the ID when watchdog 3's table has no matching active row.
            If RxWatchdogCANIDExist = False Then
                ' The message wording depends on watchdog 3's row count.
                If numReceivedCANID_Qty3.Value = 1 Then
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1""")
                Else
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1 to Rx CAN ID " & numReceivedCANID_Qty3.Value & """")
                End If
                ' Same failure treatment as for the other watchdogs.
                sender.backcolor = Color.Yellow
                sender.selectall()
                sender.focus()
            Else
                ' Match found, so the box keeps its normal background.
                sender.backcolor = SystemColors.Window
            End If
        ElseIf sender.Equals(txtRxWatchdogCANID4) = True Then
            ' For Rx Watchdog 4
            txtReceiveCANIDX(0) = txtReceiveCANID1_4
            ' Loads watchdog 4's receive rows in row order.
            txtReceiveCANIDX(1) = txtReceiveCANID2_4
            txtReceiveCANIDX(2) = txtReceiveCANID3_4
            txtReceiveCANIDX(3) = txtReceiveCANID4_4
            txtReceiveCANIDX(4) = txtReceiveCANID5_4
            txtReceiveCANIDX(5) = txtReceiveCANID6_4
            txtReceiveCANIDX(6) = txtReceiveCANID7_4
            txtReceiveCANIDX(7) = txtReceiveCANID8_4
            txtReceiveCANIDX(8) = txtReceiveCANID9_4
            txtReceiveCANIDX(9) = txtReceiveCANID10_4
            txtReceiveCANIDX(10) = txtReceiveCANID11_4
            txtReceiveCANIDX(11) = txtReceiveCANID12_4
            txtReceiveCANIDX(12) = txtReceiveCANID13_4
            txtReceiveCANIDX(13) = txtReceiveCANID14_4
            txtReceiveCANIDX(14) = txtReceiveCANID15_4
            txtReceiveCANIDX(15) = txtReceiveCANID16_4
            txtReceiveCANIDX(16) = txtReceiveCANID17_4
            txtReceiveCANIDX(17) = txtReceiveCANID18_4
            txtReceiveCANIDX(18) = txtReceiveCANID19_4
            txtReceiveCANIDX(19) = txtReceiveCANID20_4
            txtReceiveCANIDX(20) = txtReceiveCANID21_4
            txtReceiveCANIDX(21) = txtReceiveCANID22_4
            txtReceiveCANIDX(22) = txtReceiveCANID23_4
            txtReceiveCANIDX(23) = txtReceiveCANID24_4
            txtReceiveCANIDX(24) = txtReceiveCANID25_4
            txtReceiveCANIDX(25) = txtReceiveCANID26_4
            txtReceiveCANIDX(26) = txtReceiveCANID27_4
            txtReceiveCANIDX(27) = txtReceiveCANID28_4
            txtReceiveCANIDX(28) = txtReceiveCANID29_4
            txtReceiveCANIDX(29) = txtReceiveCANID30_4

            ' Cleared before scanning watchdog 4's table.
            RxWatchdogCANIDExist = False
            ' Bounded by numReceivedCANID_Qty4, so only that many rows take part.
            For j = 0 To numReceivedCANID_Qty4.Value - 1
                Try
                    ' Parse errors on a row are swallowed by the Catch, so such a row is simply
                    ' skipped.
                    If CANID = Convert.ToUInt32(txtReceiveCANIDX(j).Text, 16) Then
                        RxWatchdogCANIDExist = True
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next

            ' Rejects the ID when watchdog 4's table has no matching active row.
            If RxWatchdogCANIDExist = False Then
                ' The message wording depends on watchdog 4's row count.
                If numReceivedCANID_Qty4.Value = 1 Then
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1""")
                Else
                    MessageBox.Show("Rx Watchdog CAN ID must belong to ""Rx CAN ID 1 to Rx CAN ID " & numReceivedCANID_Qty4.Value & """")
                End If
                ' Same failure treatment as for the other watchdogs.
                sender.backcolor = Color.Yellow
                sender.selectall()
                sender.focus()
            Else
                ' Match found, so the box keeps its normal background.
                sender.backcolor = SystemColors.Window
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds watchdog 1's value-length list when its DLC changes, so that the offered byte
    ''' lengths follow the frame length. Every branch first checks that the list already holds
    ''' items, so the handler does nothing until the list has been filled elsewhere, and it only
    ''' ever rebuilds an existing list.
    ''' </summary>
    Private Sub numRxWatchdogDLC1_ValueChanged(sender As Object, e As EventArgs) Handles numRxWatchdogDLC1.ValueChanged

        ' Keeps the index chosen before the list is cleared, because Items.Clear resets the
        ' selection and the previous choice would otherwise be lost.
        Dim oldSelected As Integer
        ' Declared with upper bound 1, so it holds exactly two entries, and each branch that
        ' rebuilds the list reuses it.
        Dim WatchdogValueLengthOptions(1) As Object

        ' A one-byte frame can only carry a one-byte value, so this case offers only "1 Byte" and
        ' selects it, with no previous choice to carry over.
        If numRxWatchdogDLC1.Value = 1 Then
            If Me.cmbRxWatchdogValueLength1.Items.Count > 0 Then
                Me.cmbRxWatchdogValueLength1.Items.Clear()
                Me.cmbRxWatchdogValueLength1.Items.Add("1 Byte")
                Me.cmbRxWatchdogValueLength1.SelectedIndex = 0
            End If
        ElseIf numRxWatchdogDLC1.Value = 2 OrElse numRxWatchdogDLC1.Value = 3 Then
            If Me.cmbRxWatchdogValueLength1.Items.Count > 0 Then
                ' Read before Clear, because clearing the items also resets SelectedIndex.
                oldSelected = Me.cmbRxWatchdogValueLength1.SelectedIndex
                Me.cmbRxWatchdogValueLength1.Items.Clear()
                WatchdogValueLengthOptions(0) = "1 Byte"
                WatchdogValueLengthOptions(1) = "2 Bytes"
                Me.cmbRxWatchdogValueLength1.Items.AddRange(WatchdogValueLengthOptions)
                ' Clamps the earlier choice to the last of the two entries. Example: index 2
                ' chosen while the DLC was larger becomes index 1, "2 Bytes", after the DLC drops
                ' to 3.
                If oldSelected > 1 Then
                    Me.cmbRxWatchdogValueLength1.SelectedIndex = 1
                Else
                    ' An index of 0 or 1 is carried over unchanged. If nothing was selected the
                    ' index is -1, and the box is left with no selection.
                    Me.cmbRxWatchdogValueLength1.SelectedIndex = oldSelected
                End If

            End If
        ElseIf numRxWatchdogDLC1.Value = 4 OrElse numRxWatchdogDLC1.Value = 5 _
        OrElse numRxWatchdogDLC1.Value = 6 OrElse numRxWatchdogDLC1.Value = 7 Then
            If Me.cmbRxWatchdogValueLength1.Items.Count > 0 Then
                oldSelected = Me.cmbRxWatchdogValueLength1.SelectedIndex
                Me.cmbRxWatchdogValueLength1.Items.Clear()
                WatchdogValueLengthOptions(0) = "1 Byte"
                WatchdogValueLengthOptions(1) = "2 Bytes"
                Me.cmbRxWatchdogValueLength1.Items.AddRange(WatchdogValueLengthOptions)
                If oldSelected > 2 Then
                    Me.cmbRxWatchdogValueLength1.SelectedIndex = 2
                Else
                    Me.cmbRxWatchdogValueLength1.SelectedIndex = oldSelected
                End If
            End If
        Else
            If Me.cmbRxWatchdogValueLength1.Items.Count > 0 Then
                oldSelected = Me.cmbRxWatchdogValueLength1.SelectedIndex
                Me.cmbRxWatchdogValueLength1.Items.Clear()
                WatchdogValueLengthOptions(0) = "1 Byte"
                WatchdogValueLengthOptions(1) = "2 Bytes"
                Me.cmbRxWatchdogValueLength1.Items.AddRange(WatchdogValueLengthOptions)
                Me.cmbRxWatchdogValueLength1.SelectedIndex = oldSelected
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rebuild of the value-length list as for watchdog 1, applied to watchdog 2's DLC and
    ''' list, so changes to one handler should be mirrored in the other.
    ''' </summary>
    Private Sub numRxWatchdogDLC2_ValueChanged(sender As Object, e As EventArgs) Handles numRxWatchdogDLC2.ValueChanged
        Dim oldSelected As Integer
        Dim WatchdogValueLengthOptions(1) As Object

        ' A DLC of 1 reduces watchdog 2's list to the single "1 Byte" entry and selects it.
        If numRxWatchdogDLC2.Value = 1 Then
            ' As for watchdog 1, an empty list is left untouched, so this only runs once the list
            ' has been filled.
            If Me.cmbRxWatchdogValueLength2.Items.Count > 0 Then
                Me.cmbRxWatchdogValueLength2.Items.Clear()
                Me.cmbRxWatchdogValueLength2.Items.Add("1 Byte")
                Me.cmbRxWatchdogValueLength2.SelectedIndex = 0
            End If
        ElseIf numRxWatchdogDLC2.Value = 2 OrElse numRxWatchdogDLC2.Value = 3 Then
            If Me.cmbRxWatchdogValueLength2.Items.Count > 0 Then
                ' Saved before Clear, because clearing the items also resets the selection.
                oldSelected = Me.cmbRxWatchdogValueLength2.SelectedIndex
                Me.cmbRxWatchdogValueLength2.Items.Clear()
                WatchdogValueLengthOptions(0) = "1 Byte"
                WatchdogValueLengthOptions(1) = "2 Bytes"
                Me.cmbRxWatchdogValueLength2.Items.AddRange(WatchdogValueLengthOptions)
                ' With DLC 2 or 3 only two entries exist, so an earlier index above 1 is pulled
                ' back to 1, "2 Bytes".
                If oldSelected > 1 Then
                    Me.cmbRxWatchdogValueLength2.SelectedIndex = 1
                Else
                    ' Index 0 or 1, or -1 for no selection, is carried over as it was.
                    Me.cmbRxWatchdogValueLength2.SelectedIndex = oldSelected
                End If

            End If
        ElseIf numRxWatchdogDLC2.Value = 4 OrElse numRxWatchdogDLC2.Value = 5 _
        OrElse numRxWatchdogDLC2.Value = 6 OrElse numRxWatchdogDLC2.Value = 7 Then
            If Me.cmbRxWatchdogValueLength2.Items.Count > 0 Then
                oldSelected = Me.cmbRxWatchdogValueLength2.SelectedIndex
                Me.cmbRxWatchdogValueLength2.Items.Clear()
                WatchdogValueLengthOptions(0) = "1 Byte"
                WatchdogValueLengthOptions(1) = "2 Bytes"
                Me.cmbRxWatchdogValueLength2.Items.AddRange(WatchdogValueLengthOptions)
                If oldSelected > 2 Then
                    Me.cmbRxWatchdogValueLength2.SelectedIndex = 2
                Else
                    Me.cmbRxWatchdogValueLength2.SelectedIndex = oldSelected
                End If
            End If
        Else
            If Me.cmbRxWatchdogValueLength2.Items.Count > 0 Then
                oldSelected = Me.cmbRxWatchdogValueLength2.SelectedIndex
                Me.cmbRxWatchdogValueLength2.Items.Clear()
                WatchdogValueLengthOptions(0) = "1 Byte"
                WatchdogValueLengthOptions(1) = "2 Bytes"
                Me.cmbRxWatchdogValueLength2.Items.AddRange(WatchdogValueLengthOptions)
                Me.cmbRxWatchdogValueLength2.SelectedIndex = oldSelected
            End If
        End If

    End Sub
End Class
