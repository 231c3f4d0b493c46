' Keeps each Tx watchdog slot's value-length and start-position lists consistent with that slot's
' DLC. When a DLC changes, the value-length list is rebuilt to offer only sizes that fit. When a
' value length changes, the start-position list is rebuilt to offer only byte offsets where a
' value of that size still ends inside the DLC. Every rebuild saves the selected index, clears and
' refills the list, then restores the index clamped to the new last entry. Assigning SelectedIndex
' raises that combo box's SelectedIndexChanged event when the index changes, so rebuilding a
' length list can trigger a start-position rebuild like those for slots 1 and 2.
Imports CANCtrl
Imports System.Globalization.CultureInfo

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds slot 3's value-length choices from its DLC: 0 disables the slot, 1 allows 1 byte,
    ''' 2–3 allow up to 2, 4–7 allow up to 4, and any other value allows up to 8.
    ''' </summary>
    Private Sub numTxWatchdogDLC3_ValueChanged(sender As Object, e As EventArgs) Handles numTxWatchdogDLC3.ValueChanged
        ' A DLC of 0 leaves no room for a value, so the DLC box and both value lists are disabled
        ' and the mode is forced to index 2.
        If numTxWatchdogDLC3.Value = 0 Then
            numTxWatchdogDLC3.Value = 0
            ' Disabling the DLC box itself means the user cannot raise it again from here;
            ' re-enabling must happen elsewhere.
            numTxWatchdogDLC3.Enabled = False
            cmbTxWatchdogValueLength3.Enabled = False
            cmbTxWatchdogValueStartPos3.Enabled = False
            cmbTxWatchdogMode3.SelectedIndex = 2
        ElseIf numTxWatchdogDLC3.Value = 1 Then
            ' The list is only rebuilt once it has been filled elsewhere; an empty list is left
            ' untouched so this handler never populates it first.
            If cmbTxWatchdogValueLength3.Items.Count <= 0 Then
                Exit Sub
            End If
            cmbTxWatchdogValueLength3.Items.Clear()
            cmbTxWatchdogValueLength3.Items.Add("1 Byte")
            ' With a single entry the only valid index is 0, so the earlier selection is not kept.
            cmbTxWatchdogValueLength3.SelectedIndex = 0
        ElseIf numTxWatchdogDLC3.Value = 2 Then
            ' DLC 2 jumps into the DLC 3 branch below so both share one 2-option rebuild.
            GoTo ApplyToSelect2nd3rd
        ElseIf numTxWatchdogDLC3.Value = 3 Then
ApplyToSelect2nd3rd:
            If cmbTxWatchdogValueLength3.Items.Count <= 0 Then
                Exit Sub
            End If
            ' Items.Clear drops the selection to -1, so the index must be read before clearing to
            ' be restored afterwards.
            Dim idx As Integer = cmbTxWatchdogValueLength3.SelectedIndex
            cmbTxWatchdogValueLength3.Items.Clear()
            cmbTxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
            ' Clamp to the last of the two entries: with "4 Bytes" (index 2) selected and DLC set
            ' to 3, the selection falls back to "2 Bytes" (1). An index of -1 passes through
            ' unchanged, leaving no selection.
            If idx > 1 Then cmbTxWatchdogValueLength3.SelectedIndex = 1 Else cmbTxWatchdogValueLength3.SelectedIndex = idx
        ElseIf numTxWatchdogDLC3.Value = 4 Then
            ' DLC 4, 5 and 6 all jump into the DLC 7 branch so they share one 3-option rebuild.
            GoTo ApplyTo4th567th
        ElseIf numTxWatchdogDLC3.Value = 5 Then
            GoTo ApplyTo4th567th
        ElseIf numTxWatchdogDLC3.Value = 6 Then
            GoTo ApplyTo4th567th
        ElseIf numTxWatchdogDLC3.Value = 7 Then
ApplyTo4th567th:
            If cmbTxWatchdogValueLength3.Items.Count <= 0 Then
                Exit Sub
            End If
            Dim idx As Integer = cmbTxWatchdogValueLength3.SelectedIndex
            cmbTxWatchdogValueLength3.Items.Clear()
            cmbTxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes"})
            ' Clamp to index 2: with "8 Bytes" (3) selected and DLC lowered to 5, "4 Bytes"
            ' becomes the selection.
            If idx > 2 Then cmbTxWatchdogValueLength3.SelectedIndex = 2 Else cmbTxWatchdogValueLength3.SelectedIndex = idx
        Else
            ' Select 8 Element
            If cmbTxWatchdogValueLength3.Items.Count <= 0 Then
                Exit Sub
            End If
            ' Reached for a DLC of 8, or for any value outside 0–7 the box allows.
            Dim idx As Integer = cmbTxWatchdogValueLength3.SelectedIndex
            cmbTxWatchdogValueLength3.Items.Clear()
            cmbTxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
            ' With all four sizes listed, every earlier index from -1 to 3 is still valid, so no
            ' clamping is needed.
            cmbTxWatchdogValueLength3.SelectedIndex = idx
        End If
    End Sub

    ''' <summary>
    ''' Applies the same DLC-to-length rules as slot 3 to slot 4's controls, with the same
    ''' empty-list guard and index clamping.
    ''' </summary>
    Private Sub numTxWatchdogDLC4_ValueChanged(sender As Object, e As EventArgs) Handles numTxWatchdogDLC4.ValueChanged
        If numTxWatchdogDLC4.Value = 0 Then
            ' As for slot 3, a DLC of 0 disables slot 4's DLC box and value lists and forces mode
            ' index 2.
            numTxWatchdogDLC4.Value = 0
            numTxWatchdogDLC4.Enabled = False
            cmbTxWatchdogValueLength4.Enabled = False
            cmbTxWatchdogValueStartPos4.Enabled = False
            cmbTxWatchdogMode4.SelectedIndex = 2
        ElseIf numTxWatchdogDLC4.Value = 1 Then
            If cmbTxWatchdogValueLength4.Items.Count <= 0 Then
                Exit Sub
            End If
            cmbTxWatchdogValueLength4.Items.Clear()
            cmbTxWatchdogValueLength4.Items.Add("1 Byte")
            cmbTxWatchdogValueLength4.SelectedIndex = 0
        ElseIf numTxWatchdogDLC4.Value = 2 Then
            ' The labels are local to this method, so these jumps land in slot 4's own branches,
            ' not slot 3's.
            GoTo ApplyToSelect2nd3rd
        ElseIf numTxWatchdogDLC4.Value = 3 Then
ApplyToSelect2nd3rd:
            If cmbTxWatchdogValueLength4.Items.Count <= 0 Then
                Exit Sub
            End If
            Dim idx As Integer = cmbTxWatchdogValueLength4.SelectedIndex
            cmbTxWatchdogValueLength4.Items.Clear()
            cmbTxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
            ' Clamped to the last of two entries; -1 passes through unchanged.
            If idx > 1 Then cmbTxWatchdogValueLength4.SelectedIndex = 1 Else cmbTxWatchdogValueLength4.SelectedIndex = idx
        ElseIf numTxWatchdogDLC4.Value = 4 Then
            GoTo ApplyTo4th567th
        ElseIf numTxWatchdogDLC4.Value = 5 Then
            GoTo ApplyTo4th567th
        ElseIf numTxWatchdogDLC4.Value = 6 Then
            GoTo ApplyTo4th567th
        ElseIf numTxWatchdogDLC4.Value = 7 Then
ApplyTo4th567th:
            If cmbTxWatchdogValueLength4.Items.Count <= 0 Then
                Exit Sub
            End If
            Dim idx As Integer = cmbTxWatchdogValueLength4.SelectedIndex
            cmbTxWatchdogValueLength4.Items.Clear()
            cmbTxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes"})
            ' Clamped to the last of three entries; "8 Bytes" falls back to "4 Bytes".
            If idx > 2 Then cmbTxWatchdogValueLength4.SelectedIndex = 2 Else cmbTxWatchdogValueLength4.SelectedIndex = idx
        Else
            ' Select 8 Element
            If cmbTxWatchdogValueLength4.Items.Count <= 0 Then
                Exit Sub
            End If
            Dim idx As Integer = cmbTxWatchdogValueLength4.SelectedIndex
            cmbTxWatchdogValueLength4.Items.Clear()
            cmbTxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes", "4 Bytes", "8 Bytes"})
            ' All four sizes are present, so the saved index is restored as it was.
            cmbTxWatchdogValueLength4.SelectedIndex = idx
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds slot 1's start-position list so that only offsets where the chosen value length
    ''' fits inside the DLC are offered; the number of positions is DLC minus the length in bytes
    ''' plus one.
    ''' </summary>
    Private Sub cmbTxWatchdogValueLength1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogValueLength1.SelectedIndexChanged
        ' Read before any Clear, because clearing resets the selection to -1 and the old position
        ' would be lost.
        Dim idx = cmbTxWatchdogValueStartPos1.SelectedIndex
        If cmbTxWatchdogValueLength1.SelectedIndex = 0 Then
            ' 1 Byte selected
            cmbTxWatchdogValueStartPos1.Items.Clear()
            ' If the DLC is smaller than one byte (0), no Case matches and the list stays empty
            ' with no selection.
            Select Case numTxWatchdogDLC1.Value
                Case 1
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st"})
                    ' With a single position only index 0 is valid; -1 is kept, leaving nothing
                    ' selected.
                    If idx > 0 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 0 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 2
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st"})
                    If idx > 1 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 1 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 3
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If idx > 2 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 2 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 4
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If idx > 3 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 3 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 5
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If idx > 4 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 4 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 6
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If idx > 5 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 5 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 7
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If idx > 6 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 6 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 8
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    ' Eight one-byte positions cover every index from 0 to 7, so the saved index
                    ' needs no clamping.
                    cmbTxWatchdogValueStartPos1.SelectedIndex = idx
            End Select
        ElseIf cmbTxWatchdogValueLength1.SelectedIndex = 1 Then
            ' 2 Bytes selected
            cmbTxWatchdogValueStartPos1.Items.Clear()
            ' A 2-byte value needs DLC 2 or more; for DLC 1 no Case matches and the start-position
            ' list is left empty.
            Select Case numTxWatchdogDLC1.Value
                Case 2
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st"})
                    ' DLC 2 leaves exactly one place for a 2-byte value, so the first position is
                    ' forced.
                    cmbTxWatchdogValueStartPos1.SelectedIndex = 0
                Case 3
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st"})
                    If idx > 1 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 1 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 4
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If idx > 2 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 2 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 5
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If idx > 3 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 3 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 6
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If idx > 4 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 4 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 7
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    ' Example: DLC 7 with 2 bytes gives 7 − 2 + 1 = 6 positions; a saved index of
                    ' 6 is clamped to 5 ("6th"), the last offset where both bytes still fit.
                    If idx > 5 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 5 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 8
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If idx > 6 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 6 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
            End Select
        ElseIf cmbTxWatchdogValueLength1.SelectedIndex = 2 Then
            ' 4 Bytes selected
            cmbTxWatchdogValueStartPos1.Items.Clear()
            ' A 4-byte value needs DLC 4 or more; smaller DLCs match no Case and leave the list
            ' empty.
            Select Case numTxWatchdogDLC1.Value
                Case 4
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st"})
                    cmbTxWatchdogValueStartPos1.SelectedIndex = 0
                Case 5
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st"})
                    If idx > 1 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 1 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 6
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If idx > 2 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 2 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 7
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If idx > 3 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 3 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
                Case 8
                    cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    ' DLC 8 with 4 bytes gives 5 positions; a saved index of 7 ("8th") is pulled
                    ' back to 4 ("5th"), so the value occupies bytes 5 to 8.
                    If idx > 4 Then cmbTxWatchdogValueStartPos1.SelectedIndex = 4 Else cmbTxWatchdogValueStartPos1.SelectedIndex = idx
            End Select
        Else
            ' Any other length index, including the 8-byte entry and -1 for no selection, ends
            ' with a single "1st" position selected.
            cmbTxWatchdogValueStartPos1.Items.Clear()
            cmbTxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st"})
            cmbTxWatchdogValueStartPos1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Applies the same start-position rules as slot 1 to slot 2's controls, using slot 2's DLC and
    ''' length lists.
    ''' </summary>
    Private Sub cmbTxWatchdogValueLength2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxWatchdogValueLength2.SelectedIndexChanged
        ' Saved before clearing, as in slot 1, so a still-valid position survives the rebuild.
        Dim idx = cmbTxWatchdogValueStartPos2.SelectedIndex
        If cmbTxWatchdogValueLength2.SelectedIndex = 0 Then
            ' 1 Byte selected
            cmbTxWatchdogValueStartPos2.Items.Clear()
            ' A DLC of 0 matches no Case and leaves slot 2's start-position list empty.
            Select Case numTxWatchdogDLC2.Value
                Case 1
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st"})
                    If idx > 0 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 0 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 2
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st"})
                    If idx > 1 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 1 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 3
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If idx > 2 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 2 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 4
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If idx > 3 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 3 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 5
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If idx > 4 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 4 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 6
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If idx > 5 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 5 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 7
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If idx > 6 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 6 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 8
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    ' All eight positions exist, so the saved index is restored unchanged.
                    cmbTxWatchdogValueStartPos2.SelectedIndex = idx
            End Select
        ElseIf cmbTxWatchdogValueLength2.SelectedIndex = 1 Then
            ' 2 Bytes selected
            cmbTxWatchdogValueStartPos2.Items.Clear()
            Select Case numTxWatchdogDLC2.Value
                Case 2
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st"})
                    ' A 2-byte value with DLC 2 has only the first position.
                    cmbTxWatchdogValueStartPos2.SelectedIndex = 0
                Case 3
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st"})
                    If idx > 1 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 1 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 4
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If idx > 2 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 2 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 5
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If idx > 3 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 3 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 6
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If idx > 4 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 4 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 7
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If idx > 5 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 5 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 8
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    ' DLC 8 with 2 bytes gives 7 positions, so any index above 6 is clamped to 6.
                    If idx > 6 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 6 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
            End Select
        ElseIf cmbTxWatchdogValueLength2.SelectedIndex = 2 Then
            ' 4 Bytes selected
            cmbTxWatchdogValueStartPos2.Items.Clear()
            Select Case numTxWatchdogDLC2.Value
                Case 4
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st"})
                    ' A 4-byte value with DLC 4 fills the whole frame, so only the first position
                    ' exists.
                    cmbTxWatchdogValueStartPos2.SelectedIndex = 0
                Case 5
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st"})
                    If idx > 1 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 1 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 6
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If idx > 2 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 2 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 7
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If idx > 3 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 3 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
                Case 8
                    cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    ' DLC 8 with 4 bytes gives 5 positions, so any index above 4 is clamped to 4.
                    If idx > 4 Then cmbTxWatchdogValueStartPos2.SelectedIndex = 4 Else cmbTxWatchdogValueStartPos2.SelectedIndex = idx
            End Select
        Else
            ' For the 8-byte entry or no selection, slot 2's list is reduced to a single "1st"
            ' position at index 0.
            cmbTxWatchdogValueStartPos2.Items.Clear()
            cmbTxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st"})
            cmbTxWatchdogValueStartPos2.SelectedIndex = 0
        End If
    End Sub
End Class
