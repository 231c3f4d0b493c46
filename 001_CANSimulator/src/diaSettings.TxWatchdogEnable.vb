' Keeps the watchdog controls of the settings dialog consistent with each other as the user edits
' them. For receive watchdogs 3 and 4, a change of value length rebuilds the start-position list
' from the frame's DLC, offering only positions where a value of that width fits inside the data
' bytes, and keeps the earlier choice where it still exists. For transmit watchdogs 1 to 4, the
' enable checkbox switches that watchdog's inputs on or off. Turning one off also withdraws it as
' the sync source, which clears the single sync radio button all four share. For transmit
' watchdogs 1 and 2, a DLC change narrows or widens the value-length list to the widths that fit
' in the frame.
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports CANSimulator.CANCtrl

Partial Public Class diaSettings
    Inherits Form

    ''' <summary>
    ''' Rebuilds the start-position list of receive watchdog 3 when its value length changes,
    ''' offering only byte positions where a value of that length ends inside a frame of
    ''' numRxWatchdogDLC3.Value bytes. A previous selection past the new end is pulled back to the
    ''' last offered position, and a smaller one is kept, including -1 for no selection. Only length
    ''' indices 0 and 1 are handled; any other index leaves the list exactly as it was.
    ''' </summary>
    Private Sub cmbRxWatchdogValueLength3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRxWatchdogValueLength3.SelectedIndexChanged
        ' Read before Items.Clear, because clearing the list resets SelectedIndex to -1 and the
        ' old position would otherwise be lost.
        Dim iStartPos As Integer = cmbRxWatchdogValueStartPos3.SelectedIndex

        ' With a one-byte value every data byte can hold it, so a DLC of n gives n positions,
        ' indices 0 to n-1. Example: DLC 3 with the 6th byte (index 5) selected offers 1st to 3rd
        ' and moves the selection to index 2.
        If cmbRxWatchdogValueLength3.SelectedIndex = 0 Then  ' 1 Byte -> all the start positions are possible
            cmbRxWatchdogValueStartPos3.Items.Clear()

            ' A DLC of 0, or any value outside 1 to 8, matches no case, so the list stays empty
            ' and nothing is selected.
            Select Case numRxWatchdogDLC3.Value
                Case 1
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st"})
                    If iStartPos > 0 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 0
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 2
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st"})
                    If iStartPos > 1 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 1
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 3
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If iStartPos > 2 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 2
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If iStartPos > 3 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 3
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If iStartPos > 4 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 4
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If iStartPos > 5 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 5
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If iStartPos > 6 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 6
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                ' All eight positions are offered here, so the old index is restored without a
                ' clamp.
                Case 8
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
            End Select

        Else If cmbRxWatchdogValueLength3.SelectedIndex = 1 Then  '2 Bytes -> only selected start positions are possible
            ' A two-byte value also needs the following byte, so a DLC of n offers n-1 start
            ' positions, and the last one pairs bytes n-1 and n. Example: DLC 5 with the 5th byte
            ' (index 4) selected offers 1st to 4th and clamps to index 3, which covers bytes 4 and
            ' 5.
            cmbRxWatchdogValueStartPos3.Items.Clear()

            ' DLC 0 and 1 match no case here because a two-byte value cannot fit, so the list is
            ' left empty.
            Select Case numRxWatchdogDLC3.Value
                ' Only one pair fits a two-byte frame, so the first position is selected whatever
                ' was chosen before, even when nothing was.
                Case 2
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st"})
                    cmbRxWatchdogValueStartPos3.SelectedIndex = 0
                Case 3
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st"})
                    If iStartPos > 1 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 1
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If iStartPos > 2 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 2
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If iStartPos > 3 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 3
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If iStartPos > 4 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 4
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If iStartPos > 5 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 5
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
                ' Seven start positions for eight bytes; the 7th pairs the last two bytes.
                Case 8
                    cmbRxWatchdogValueStartPos3.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If iStartPos > 6 Then
                        cmbRxWatchdogValueStartPos3.SelectedIndex = 6
                    Else
                        cmbRxWatchdogValueStartPos3.SelectedIndex = iStartPos
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rules as the handler for receive watchdog 3 to the controls of receive
    ''' watchdog 4, so a change to one handler should be repeated in the other to keep both alike.
    ''' </summary>
    Private Sub cmbRxWatchdogValueLength4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRxWatchdogValueLength4.SelectedIndexChanged
        Dim iStartPos As Integer = cmbRxWatchdogValueStartPos4.SelectedIndex

        ' One-byte branch: n positions for a DLC of n, with the old index clamped to n-1.
        If cmbRxWatchdogValueLength4.SelectedIndex = 0 Then  ' 1 Byte -> all the start positions are possible
            cmbRxWatchdogValueStartPos4.Items.Clear()

            Select Case numRxWatchdogDLC4.Value
                Case 1
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st"})
                    If iStartPos > 0 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 0
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 2
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st"})
                    If iStartPos > 1 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 1
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 3
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If iStartPos > 2 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 2
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If iStartPos > 3 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 3
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If iStartPos > 4 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 4
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If iStartPos > 5 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 5
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If iStartPos > 6 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 6
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 8
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
            End Select

        Else If cmbRxWatchdogValueLength4.SelectedIndex = 1 Then  '2 Bytes -> only selected start positions are possible
            ' Two-byte branch: n-1 positions for a DLC of n, with DLC 0 and 1 leaving the list
            ' empty, as for watchdog 3.
            cmbRxWatchdogValueStartPos4.Items.Clear()

            Select Case numRxWatchdogDLC4.Value
                Case 2
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st"})
                    cmbRxWatchdogValueStartPos4.SelectedIndex = 0
                Case 3
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st"})
                    If iStartPos > 1 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 1
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If iStartPos > 2 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 2
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If iStartPos > 3 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 3
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If iStartPos > 4 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 4
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If iStartPos > 5 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 5
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
                Case 8
                    cmbRxWatchdogValueStartPos4.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If iStartPos > 6 Then
                        cmbRxWatchdogValueStartPos4.SelectedIndex = 6
                    Else
                        cmbRxWatchdogValueStartPos4.SelectedIndex = iStartPos
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Turns the inputs of transmit watchdog 1 on or off with its enable checkbox. Turning it off
    ''' also drops it as the sync source. Turning it back on re-enables the sync checkbox but leaves
    ''' it unchecked, so the user has to choose it again.
    ''' </summary>
    Private Sub chkTxWatchdogEnable1_CheckedChanged(sender As Object, e As EventArgs) Handles chkTxWatchdogEnable1.CheckedChanged
        ' Runs on every toggle and resets the CAN ID box to the default window background, so any
        ' other colour set on it earlier does not survive.
        txtTxWatchdogCANID1.BackColor = SystemColors.Window

        If chkTxWatchdogEnable1.Checked = False Then
            ' This test must come before the sync checkbox is cleared on the next line, because it
            ' reads that checkbox. rdoTxWatchdogSyncEnable is shared by all four transmit
            ' watchdogs and is turned off only when the watchdog being disabled was the one used
            ' for sync.
            If chkUseTxWatchdogAsSync1.Checked Then rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Enabled = False
            txtTxWatchdogCANID1.Enabled = False
            numTxWatchdogDLC1.Enabled = False
            cmbTxWatchdogMode1.Enabled = False
            cmbTxWatchdogValueLength1.Enabled = False
            cmbTxWatchdogValueStartPos1.Enabled = False
            txtTxWatchdogPeriods1.Enabled = False

        Else
            ' The enable path sets no values, so every field keeps whatever it held while
            ' disabled.
            chkUseTxWatchdogAsSync1.Enabled = True
            txtTxWatchdogCANID1.Enabled = True
            numTxWatchdogDLC1.Enabled = True
            cmbTxWatchdogMode1.Enabled = True
            cmbTxWatchdogValueLength1.Enabled = True
            cmbTxWatchdogValueStartPos1.Enabled = True
            txtTxWatchdogPeriods1.Enabled = True
        End If
        
    End Sub

    ''' <summary>
    ''' Same behaviour as the handler for transmit watchdog 1, applied to the controls of watchdog
    ''' 2.
    ''' </summary>
    Private Sub chkTxWatchdogEnable2_CheckedChanged(sender As Object, e As EventArgs) Handles chkTxWatchdogEnable2.CheckedChanged
        txtTxWatchdogCANID2.BackColor = SystemColors.Window

        If chkTxWatchdogEnable2.Checked = False Then
            ' As for watchdog 1, the sync checkbox is tested before it is cleared; otherwise the
            ' shared radio button would never be reset.
            If chkUseTxWatchdogAsSync2.Checked Then rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Enabled = False
            txtTxWatchdogCANID2.Enabled = False
            numTxWatchdogDLC2.Enabled = False
            cmbTxWatchdogMode2.Enabled = False
            cmbTxWatchdogValueLength2.Enabled = False
            cmbTxWatchdogValueStartPos2.Enabled = False
            txtTxWatchdogPeriods2.Enabled = False

        Else
            chkUseTxWatchdogAsSync2.Enabled = True
            txtTxWatchdogCANID2.Enabled = True
            numTxWatchdogDLC2.Enabled = True
            cmbTxWatchdogMode2.Enabled = True
            cmbTxWatchdogValueLength2.Enabled = True
            cmbTxWatchdogValueStartPos2.Enabled = True
            txtTxWatchdogPeriods2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the handler for transmit watchdog 1, applied to the controls of watchdog
    ''' 3.
    ''' </summary>
    Private Sub chkTxWatchdogEnable3_CheckedChanged(sender As Object, e As EventArgs) Handles chkTxWatchdogEnable3.CheckedChanged
        txtTxWatchdogCANID3.BackColor = SystemColors.Window

        If chkTxWatchdogEnable3.Checked = False Then
            ' The shared sync radio button is cleared only if watchdog 3 was the sync source.
            If chkUseTxWatchdogAsSync3.Checked Then rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Enabled = False
            txtTxWatchdogCANID3.Enabled = False
            numTxWatchdogDLC3.Enabled = False
            cmbTxWatchdogMode3.Enabled = False
            cmbTxWatchdogValueLength3.Enabled = False
            cmbTxWatchdogValueStartPos3.Enabled = False
            txtTxWatchdogPeriods3.Enabled = False

        Else
            chkUseTxWatchdogAsSync3.Enabled = True
            txtTxWatchdogCANID3.Enabled = True
            numTxWatchdogDLC3.Enabled = True
            cmbTxWatchdogMode3.Enabled = True
            cmbTxWatchdogValueLength3.Enabled = True
            cmbTxWatchdogValueStartPos3.Enabled = True
            txtTxWatchdogPeriods3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the handler for transmit watchdog 1, applied to the controls of watchdog
    ''' 4.
    ''' </summary>
    Private Sub chkTxWatchdogEnable4_CheckedChanged(sender As Object, e As EventArgs) Handles chkTxWatchdogEnable4.CheckedChanged
        txtTxWatchdogCANID4.BackColor = SystemColors.Window

        If chkTxWatchdogEnable4.Checked = False Then
            ' The shared sync radio button is cleared only if watchdog 4 was the sync source.
            If chkUseTxWatchdogAsSync4.Checked Then rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Enabled = False
            txtTxWatchdogCANID4.Enabled = False
            numTxWatchdogDLC4.Enabled = False
            cmbTxWatchdogMode4.Enabled = False
            cmbTxWatchdogValueLength4.Enabled = False
            cmbTxWatchdogValueStartPos4.Enabled = False
            txtTxWatchdogPeriods4.Enabled = False

        Else
            chkUseTxWatchdogAsSync4.Enabled = True
            txtTxWatchdogCANID4.Enabled = True
            numTxWatchdogDLC4.Enabled = True
            cmbTxWatchdogMode4.Enabled = True
            cmbTxWatchdogValueLength4.Enabled = True
            cmbTxWatchdogValueStartPos4.Enabled = True
            txtTxWatchdogPeriods4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fits the value-length choices of transmit watchdog 1 to its DLC: only 1 byte for DLC 1, up
    ''' to 2 bytes for DLC 2 and 3, up to 4 bytes for DLC 4 to 7, and up to 8 bytes otherwise. A
    ''' previous length that no longer fits is lowered to the widest one that remains.
    ''' </summary>
    Private Sub numTxWatchdogDLC1_ValueChanged(sender As Object, e As EventArgs) Handles numTxWatchdogDLC1.ValueChanged
        ' A DLC of 0 leaves no data bytes, so the length and start-position controls are disabled
        ' and the mode list is set to index 2. The DLC control disables itself as well;
        ' chkTxWatchdogEnable1_CheckedChanged enables it again when the watchdog is switched back
        ' on.
        If numTxWatchdogDLC1.Value = 0 Then
            numTxWatchdogDLC1.Value = 0
            numTxWatchdogDLC1.Enabled = False
            cmbTxWatchdogValueLength1.Enabled = False
            cmbTxWatchdogValueStartPos1.Enabled = False
            cmbTxWatchdogMode1.SelectedIndex = 2

        Else If numTxWatchdogDLC1.Value = 1 Then
            ' The list is rebuilt only when it already has entries, so an empty list stays empty
            ' here. This handler never adds the first items.
            If cmbTxWatchdogValueLength1.Items.Count > 0 Then
                cmbTxWatchdogValueLength1.Items.Clear()
                cmbTxWatchdogValueLength1.Items.Add("1 Byte")
                ' With a single entry, index 0 is the only valid choice, whatever was selected
                ' before.
                cmbTxWatchdogValueLength1.SelectedIndex = 0

            End If

        Else If numTxWatchdogDLC1.Value = 2 OrElse numTxWatchdogDLC1.Value = 3 Then
            If cmbTxWatchdogValueLength1.Items.Count > 0 Then
                ' Saved before Clear, which resets SelectedIndex to -1. A saved -1 is later
                ' restored as no selection.
                Dim i As Integer = cmbTxWatchdogValueLength1.SelectedIndex
                cmbTxWatchdogValueLength1.Items.Clear()
                cmbTxWatchdogValueLength1.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                ' Setting SelectedIndex after Clear changes it from -1, so any handler on the
                ' length list's SelectedIndexChanged runs against the new, shorter list. Example:
                ' going from DLC 8 to 3 with 4 Bytes (index 2) selected leaves two entries and
                ' selects 2 Bytes.
                If i > 1 Then
                    cmbTxWatchdogValueLength1.SelectedIndex = 1
                Else
                    cmbTxWatchdogValueLength1.SelectedIndex = i
                End If
            End If

        Else If numTxWatchdogDLC1.Value = 4 OrElse numTxWatchdogDLC1.Value = 5 OrElse numTxWatchdogDLC1.Value = 6 OrElse numTxWatchdogDLC1.Value = 7 Then
            If cmbTxWatchdogValueLength1.Items.Count > 0 Then
                Dim i As Integer = cmbTxWatchdogValueLength1.SelectedIndex
                cmbTxWatchdogValueLength1.Items.Clear()
                cmbTxWatchdogValueLength1.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes"})
                ' Example: going from DLC 8 to 5 with 8 Bytes (index 3) selected leaves three
                ' entries and drops the selection to 4 Bytes (index 2).
                If i > 2 Then
                    cmbTxWatchdogValueLength1.SelectedIndex = 2
                Else
                    cmbTxWatchdogValueLength1.SelectedIndex = i
                End If
            End If

        Else
            ' Reached for DLC 8 and for any value not matched above. All four widths are offered,
            ' so the saved index needs no clamp.
            If cmbTxWatchdogValueLength1.Items.Count > 0 Then
                Dim i As Integer = cmbTxWatchdogValueLength1.SelectedIndex
                cmbTxWatchdogValueLength1.Items.Clear()
                cmbTxWatchdogValueLength1.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
                cmbTxWatchdogValueLength1.SelectedIndex = i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same DLC-to-length mapping as numTxWatchdogDLC1_ValueChanged, applied to the controls of
    ''' transmit watchdog 2.
    ''' </summary>
    Private Sub numTxWatchdogDLC2_ValueChanged(sender As Object, e As EventArgs) Handles numTxWatchdogDLC2.ValueChanged
        ' DLC 0 disables this watchdog's DLC, length and start-position controls and sets the mode
        ' list to index 2, as for watchdog 1.
        If numTxWatchdogDLC2.Value = 0 Then
            numTxWatchdogDLC2.Value = 0
            numTxWatchdogDLC2.Enabled = False
            cmbTxWatchdogValueLength2.Enabled = False
            cmbTxWatchdogValueStartPos2.Enabled = False
            cmbTxWatchdogMode2.SelectedIndex = 2

        Else If numTxWatchdogDLC2.Value = 1 Then
            ' As for watchdog 1, an empty length list is not filled here.
            If cmbTxWatchdogValueLength2.Items.Count > 0 Then
                cmbTxWatchdogValueLength2.Items.Clear()
                cmbTxWatchdogValueLength2.Items.Add("1 Byte")
                cmbTxWatchdogValueLength2.SelectedIndex = 0

            End If

        Else If numTxWatchdogDLC2.Value = 2 OrElse numTxWatchdogDLC2.Value = 3 Then
            If cmbTxWatchdogValueLength2.Items.Count > 0 Then
                Dim i As Integer = cmbTxWatchdogValueLength2.SelectedIndex
                cmbTxWatchdogValueLength2.Items.Clear()
                cmbTxWatchdogValueLength2.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                If i > 1 Then
                    cmbTxWatchdogValueLength2.SelectedIndex = 1
                Else
                    cmbTxWatchdogValueLength2.SelectedIndex = i
                End If
            End If

        Else If numTxWatchdogDLC2.Value = 4 OrElse numTxWatchdogDLC2.Value = 5 OrElse numTxWatchdogDLC2.Value = 6 OrElse numTxWatchdogDLC2.Value = 7 Then
            If cmbTxWatchdogValueLength2.Items.Count > 0 Then
                Dim i As Integer = cmbTxWatchdogValueLength2.SelectedIndex
                cmbTxWatchdogValueLength2.Items.Clear()
                cmbTxWatchdogValueLength2.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes"})
                If i > 2 Then
                    cmbTxWatchdogValueLength2.SelectedIndex = 2
                Else
                    cmbTxWatchdogValueLength2.SelectedIndex = i
                End If
            End If

        Else
            ' The full list of four widths restores the saved index unchanged, including -1 when
            ' nothing was selected.
            If cmbTxWatchdogValueLength2.Items.Count > 0 Then
                Dim i As Integer = cmbTxWatchdogValueLength2.SelectedIndex
                cmbTxWatchdogValueLength2.Items.Clear()
                cmbTxWatchdogValueLength2.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
                cmbTxWatchdogValueLength2.SelectedIndex = i
            End If
        End If

    End Sub

End Class
