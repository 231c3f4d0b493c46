' Keeps the watchdog controls of the settings dialog consistent while the user edits them. For Tx
' channels 3 and 4, a change of value length rebuilds the start-position list from that channel's
' DLC. The earlier start position is kept when it still fits and is otherwise clamped to the last
' entry. For mode index 2, each Tx mode combo sets its DLC to 0 and disables the DLC, length and
' start-position controls; any other index turns them back on. The eight period boxes share one
' validator, and the first Rx sync checkbox keeps the sync radios and the other sync boxes in step
' with its own state.
Imports CANCtrl
Imports myRichtext

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds channel 3's start-position list so it offers only positions that fit the DLC for
    ''' the chosen length. Length index 0 gives DLC entries, index 1 gives DLC minus 1, index 2
    ''' gives DLC minus 3, and any other index gives a single entry. Example: DLC 6 with length
    ''' index 1 gives five entries, "1st" to "5th", and an earlier selection of index 6 is clamped
    ''' to 4.
    ''' </summary>
    Private Sub cmbTxWatchdogValueLength3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogValueLength3.SelectedIndexChanged
        Dim olditem As Integer
        ' Read before Items.Clear, which drops the selection. It is -1 when nothing was selected,
        ' and that -1 is written back unchanged, so the new list stays unselected.
        olditem = cmbTxWatchdogValueStartPos3.SelectedIndex
        ' Length index 0 has one start position per data byte, so the entry count equals the DLC.
        If cmbTxWatchdogValueLength3.SelectedIndex = 0 Then  'every loop
            cmbTxWatchdogValueStartPos3.Items.Clear()
            ' Value is a Decimal from the NumericUpDown compared against whole numbers. A DLC
            ' outside 1 to 8 matches no case, so the list stays empty after the Clear.
            Select Case numTxWatchdogDLC3.Value
                Case Is = 1
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st"})
                    ' The clamp used in every case below: an old index past the new last index
                    ' selects the last entry; otherwise the old index, or -1, is kept.
                    If olditem > 0 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 0
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 2
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st"})
                    ' Example: the old list had "3rd" selected (index 2) and DLC is now 2, so the
                    ' selection drops to index 1.
                    If olditem > 1 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 1
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 3
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If olditem > 2 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 2
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 4
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If olditem > 3 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 3
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 5
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If olditem > 4 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 4
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 6
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If olditem > 5 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 5
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 7
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If olditem > 6 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 6
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 8
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    ' With all eight entries present, the old index is restored without a clamp.
                    cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
            End Select
        ElseIf cmbTxWatchdogValueLength3.SelectedIndex = 1 Then  '2 enven loops
            ' Length index 1 offers one position fewer than the DLC; for example, DLC 3 gives two
            ' entries.
            cmbTxWatchdogValueStartPos3.Items.Clear()
            ' A DLC of 0 or 1 matches no case here, so the list stays empty with no selection.
            Select Case numTxWatchdogDLC3.Value
                ' Only one position fits, so it is selected whatever the old index was.
                Case Is = 2
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st"})
                    cmbTxWatchdogValueStartPos3.SelectedIndex = 0
                Case Is = 3
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st"})
                    If olditem > 1 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 1
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 4
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If olditem > 2 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 2
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 5
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If olditem > 3 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 3
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 6
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If olditem > 4 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 4
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 7
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If olditem > 5 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 5
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 8
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If olditem > 6 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 6
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
            End Select
        ElseIf cmbTxWatchdogValueLength3.SelectedIndex = 2 Then  '4 even loops
            ' Length index 2 offers DLC minus 3 positions; for example, DLC 7 gives four entries,
            ' and an old index of 5 becomes 3.
            cmbTxWatchdogValueStartPos3.Items.Clear()
            ' A DLC below 4 matches no case, leaving the list empty and unselected.
            Select Case numTxWatchdogDLC3.Value
                Case Is = 4
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st"})
                    cmbTxWatchdogValueStartPos3.SelectedIndex = 0
                Case Is = 5
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st"})
                    If olditem > 1 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 1
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 6
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If olditem > 2 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 2
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 7
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If olditem > 3 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 3
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
                Case Is = 8
                    cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If olditem > 4 Then
                        cmbTxWatchdogValueStartPos3.SelectedIndex = 4
                    Else
                        cmbTxWatchdogValueStartPos3.SelectedIndex = olditem
                    End If
            End Select
        Else  'general
            ' Any length index other than 0, 1 or 2, including -1 when nothing is chosen, offers
            ' only "1st" whatever the DLC is.
            cmbTxWatchdogValueStartPos3.Items.Clear()
            cmbTxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st"})
            cmbTxWatchdogValueStartPos3.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Channel 4 counterpart of the channel 3 handler above, with the same counts and clamping,
    ''' reading numTxWatchdogDLC4 and filling cmbTxWatchdogValueStartPos4. Example: DLC 8 with
    ''' length index 2 gives five entries, and an old index of 2 is kept.
    ''' </summary>
    Private Sub cmbTxWatchdogValueLength4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogValueLength4.SelectedIndexChanged
        Dim olditem As Integer
        ' Captured before the list is cleared, because clearing resets SelectedIndex.
        olditem = cmbTxWatchdogValueStartPos4.SelectedIndex
        If cmbTxWatchdogValueLength4.SelectedIndex = 0 Then  'every loop
            cmbTxWatchdogValueStartPos4.Items.Clear()
            ' A DLC outside 1 to 8 matches no case and leaves the list empty.
            Select Case numTxWatchdogDLC4.Value
                Case Is = 1
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st"})
                    If olditem > 0 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 0
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 2
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st"})
                    If olditem > 1 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 1
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 3
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If olditem > 2 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 2
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 4
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If olditem > 3 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 3
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 5
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If olditem > 4 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 4
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 6
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If olditem > 5 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 5
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 7
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If olditem > 6 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 6
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 8
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
            End Select
        ElseIf cmbTxWatchdogValueLength4.SelectedIndex = 1 Then  '2 enven loops
            cmbTxWatchdogValueStartPos4.Items.Clear()
            ' A DLC of 0 or 1 leaves the list empty.
            Select Case numTxWatchdogDLC4.Value
                Case Is = 2
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st"})
                    cmbTxWatchdogValueStartPos4.SelectedIndex = 0
                Case Is = 3
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st"})
                    If olditem > 1 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 1
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 4
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If olditem > 2 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 2
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 5
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If olditem > 3 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 3
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 6
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If olditem > 4 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 4
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 7
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If olditem > 5 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 5
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 8
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If olditem > 6 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 6
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
            End Select
        ElseIf cmbTxWatchdogValueLength4.SelectedIndex = 2 Then  '4 even loops
            cmbTxWatchdogValueStartPos4.Items.Clear()
            ' A DLC of 3 or less leaves the list empty.
            Select Case numTxWatchdogDLC4.Value
                Case Is = 4
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st"})
                    cmbTxWatchdogValueStartPos4.SelectedIndex = 0
                Case Is = 5
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st"})
                    If olditem > 1 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 1
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 6
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If olditem > 2 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 2
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 7
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If olditem > 3 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 3
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
                Case Is = 8
                    cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If olditem > 4 Then
                        cmbTxWatchdogValueStartPos4.SelectedIndex = 4
                    Else
                        cmbTxWatchdogValueStartPos4.SelectedIndex = olditem
                    End If
            End Select
        Else  'general, every 8 loops
            ' Fallback for every other length index, including -1, giving one fixed position.
            cmbTxWatchdogValueStartPos4.Items.Clear()
            cmbTxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st"})
            cmbTxWatchdogValueStartPos4.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Mode index 2 zeroes channel 1's DLC and locks its DLC, length and start-position controls.
    ''' Any other index, including -1, re-enables them and restores a DLC of 8 only when the current
    ''' DLC is 0. A nonzero DLC set by the user therefore survives switching between the other
    ''' modes.
    ''' </summary>
    Private Sub cmbTxWatchdogMode1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogMode1.SelectedIndexChanged
        If cmbTxWatchdogMode1.SelectedIndex = 2 Then  'inconsistently
            ' NumericUpDown throws ArgumentOutOfRangeException for a value below its Minimum, so
            ' numTxWatchdogDLC1 must allow 0.
            numTxWatchdogDLC1.Value = 0
            numTxWatchdogDLC1.Enabled = False
            cmbTxWatchdogValueLength1.Enabled = False
            cmbTxWatchdogValueStartPos1.Enabled = False
        Else
            ' Without this, leaving mode index 2 would re-enable the controls with a DLC of 0.
            If numTxWatchdogDLC1.Value = 0 Then
                numTxWatchdogDLC1.Value = 8
            End If
            numTxWatchdogDLC1.Enabled = True
            cmbTxWatchdogValueLength1.Enabled = True
            cmbTxWatchdogValueStartPos1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rules as channel 1's mode handler, applied to channel 2's DLC, length and
    ''' start-position controls.
    ''' </summary>
    Private Sub cmbTxWatchdogMode2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogMode2.SelectedIndexChanged
        If cmbTxWatchdogMode2.SelectedIndex = 2 Then  'inconsistently
            ' numTxWatchdogDLC2 needs a Minimum of 0, or this assignment throws.
            numTxWatchdogDLC2.Value = 0
            numTxWatchdogDLC2.Enabled = False
            cmbTxWatchdogValueLength2.Enabled = False
            cmbTxWatchdogValueStartPos2.Enabled = False
        Else
            If numTxWatchdogDLC2.Value = 0 Then
                numTxWatchdogDLC2.Value = 8
            End If
            numTxWatchdogDLC2.Enabled = True
            cmbTxWatchdogValueLength2.Enabled = True
            cmbTxWatchdogValueStartPos2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 3 version of the mode handler. Changing numTxWatchdogDLC3 here does not rebuild its
    ''' start-position list; that happens in the length handler above.
    ''' </summary>
    Private Sub cmbTxWatchdogMode3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogMode3.SelectedIndexChanged
        If cmbTxWatchdogMode3.SelectedIndex = 2 Then  'inconsistently
            numTxWatchdogDLC3.Value = 0
            numTxWatchdogDLC3.Enabled = False
            cmbTxWatchdogValueLength3.Enabled = False
            cmbTxWatchdogValueStartPos3.Enabled = False
        Else
            If numTxWatchdogDLC3.Value = 0 Then
                numTxWatchdogDLC3.Value = 8
            End If
            numTxWatchdogDLC3.Enabled = True
            cmbTxWatchdogValueLength3.Enabled = True
            cmbTxWatchdogValueStartPos3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 4 version of the mode handler, with the same 0 and 8 DLC rules.
    ''' </summary>
    Private Sub cmbTxWatchdogMode4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogMode4.SelectedIndexChanged
        If cmbTxWatchdogMode4.SelectedIndex = 2 Then  'inconsistently
            numTxWatchdogDLC4.Value = 0
            numTxWatchdogDLC4.Enabled = False
            cmbTxWatchdogValueLength4.Enabled = False
            cmbTxWatchdogValueStartPos4.Enabled = False
        Else
            If numTxWatchdogDLC4.Value = 0 Then
                numTxWatchdogDLC4.Value = 8
            End If
            numTxWatchdogDLC4.Enabled = True
            cmbTxWatchdogValueLength4.Enabled = True
            cmbTxWatchdogValueStartPos4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One Validating handler serves the four Tx and four Rx period boxes. sender is typed Object,
    ''' so text, backcolor, selectall and focus are resolved late-bound at run time. e is plain
    ''' EventArgs, so Cancel is not available; bad input instead turns the box yellow, selects its
    ''' text and pulls focus back by hand.
    ''' </summary>
    Private Sub txtWatchdogPeriods1_Validating(sender As Object, e As System.EventArgs) Handles txtTxWatchdogPeriods1.Validating, txtTxWatchdogPeriods2.Validating, txtTxWatchdogPeriods3.Validating, txtTxWatchdogPeriods4.Validating, txtRxWatchdogPeriods1.Validating, txtRxWatchdogPeriods2.Validating, txtRxWatchdogPeriods3.Validating, txtRxWatchdogPeriods4.Validating
        Dim Periods As UShort
        Try
            ' Text that is not a whole number, is negative or exceeds 65535 throws here. It gets
            ' the same warning as a too-small value, and Exit Sub skips the range check that
            ' follows.
            Periods = Convert.ToUInt16(sender.text)
        Catch ex As Exception
            MessageBox.Show("Periods must be 5 to 65525 decimal value")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            Exit Sub
        End Try
        ' Only values under 5 are rejected here; the upper limit comes from the UShort conversion
        ' alone. Example: "4" fails, while "5" and "60000" pass.
        If Periods < 5 Then
            MessageBox.Show("Periods must be 5 to 65525 decimal value")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
        Else
            ' Restores the normal window color, so a box marked yellow earlier looks normal again
            ' once it holds a valid value.
            sender.backcolor = System.Drawing.SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' When checked, makes channel 1's Rx watchdog the single sync source: it selects the Rx sync
    ''' radio, clears the Tx radio and unchecks the other seven sync boxes.
    ''' </summary>
    Private Sub chkUseRxWatchdogAsSync1_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseRxWatchdogAsSync1.CheckedChanged
        If chkUseRxWatchdogAsSync1.Checked Then  'only one can be used to sync
            ' Both radios are set explicitly, so the result holds even if they do not share a
            ' container that groups them.
            rdoRxWatchdogSyncEnable.Checked = True
            rdoTxWatchdogSyncEnable.Checked = False
            ' Each assignment that flips a box from checked to unchecked raises that box's own
            ' CheckedChanged event while this handler is still running.
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            ' Unchecking this box while no other sync box is checked clears every sync box and
            ' both radios, leaving no sync source chosen until another box is checked.
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            ' This box is already unchecked in this branch, so the assignment changes nothing and
            ' raises no event.
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

End Class
