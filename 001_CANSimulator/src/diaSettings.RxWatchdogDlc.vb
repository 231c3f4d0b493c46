' Keeps the receive-watchdog choices on the settings form in step with each frame's data length
' (DLC), so the offered value lengths and start bytes follow the bytes the frame holds. A change
' to the DLC spinner of slot 3 or 4 rebuilds that slot's value-length list. A change to the
' value-length selection of slot 1 or 2 rebuilds that slot's start-position list from the slot's
' DLC and the chosen length. Each handler reads the old selected index before clearing a list,
' refills the list, then either restores that index or pulls it down to the last offered item.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever slot 3's DLC spinner changes and trims the length choices: a one-byte frame
    ''' offers only "1 Byte", and longer frames offer "1 Byte" and "2 Bytes". Every branch first
    ''' checks that the length list already holds items, so the handler does nothing while that list
    ''' is empty.
    ''' </summary>
    Private Sub numRxWatchdogDLC3_ValueChanged(sender As Object, e As EventArgs) Handles numRxWatchdogDLC3.ValueChanged
        Select Case numRxWatchdogDLC3.Value
            Case 1
                ' With one data byte a two-byte value cannot fit, so the selection is forced to
                ' index 0 instead of restored.
                If cmbRxWatchdogValueLength3.Items.Count > 0 Then
                    cmbRxWatchdogValueLength3.Items.Clear()
                    cmbRxWatchdogValueLength3.Items.Add("1 Byte")
                    cmbRxWatchdogValueLength3.SelectedIndex = 0
                End If
            Case 2, 3
                If cmbRxWatchdogValueLength3.Items.Count > 0 Then
                    ' The old index is read before Clear because clearing the list drops its
                    ' selection.
                    Dim currentIndex As Integer = cmbRxWatchdogValueLength3.SelectedIndex
                    cmbRxWatchdogValueLength3.Items.Clear()
                    cmbRxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                    ' Clamp to the last of the two items. For example, an old index of 1 stays 1,
                    ' and -1 (no selection) passes through, which leaves the list unselected.
                    If currentIndex > 1 Then
                        cmbRxWatchdogValueLength3.SelectedIndex = 1
                    Else : cmbRxWatchdogValueLength3.SelectedIndex = currentIndex
                    End If
                End If
            ' DLC values 4 to 7 rebuild the same two choices as DLC 2 and 3.
            Case 4, 5, 6, 7
                If cmbRxWatchdogValueLength3.Items.Count > 0 Then
                    Dim currentIndex As Integer = cmbRxWatchdogValueLength3.SelectedIndex
                    cmbRxWatchdogValueLength3.Items.Clear()
                    cmbRxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                    If currentIndex > 2 Then
                        cmbRxWatchdogValueLength3.SelectedIndex = 2
                    Else : cmbRxWatchdogValueLength3.SelectedIndex = currentIndex
                    End If
                End If
            ' Any other DLC, including 8 and values outside 1 to 7, gets both choices back, and
            ' the previous index is reapplied unchanged.
            Case Else
                If cmbRxWatchdogValueLength3.Items.Count > 0 Then
                    Dim currentIndex As Integer = cmbRxWatchdogValueLength3.SelectedIndex
                    cmbRxWatchdogValueLength3.Items.Clear()
                    cmbRxWatchdogValueLength3.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                    cmbRxWatchdogValueLength3.SelectedIndex = currentIndex
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same rules as slot 3's DLC handler, applied to slot 4's spinner and length list. The two
    ''' handlers are parallel copies, so a change to one has to be repeated in the other to keep the
    ''' slots alike.
    ''' </summary>
    Private Sub numRxWatchdogDLC4_ValueChanged(sender As Object, e As EventArgs) Handles numRxWatchdogDLC4.ValueChanged
        Select Case numRxWatchdogDLC4.Value
            Case 1
                If cmbRxWatchdogValueLength4.Items.Count > 0 Then
                    cmbRxWatchdogValueLength4.Items.Clear()
                    cmbRxWatchdogValueLength4.Items.Add("1 Byte")
                    cmbRxWatchdogValueLength4.SelectedIndex = 0
                End If
            Case 2, 3
                If cmbRxWatchdogValueLength4.Items.Count > 0 Then
                    Dim currentIndex As Integer = cmbRxWatchdogValueLength4.SelectedIndex
                    cmbRxWatchdogValueLength4.Items.Clear()
                    cmbRxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                    If currentIndex > 1 Then
                        cmbRxWatchdogValueLength4.SelectedIndex = 1
                    Else : cmbRxWatchdogValueLength4.SelectedIndex = currentIndex
                    End If
                End If
            Case 4, 5, 6, 7
                If cmbRxWatchdogValueLength4.Items.Count > 0 Then
                    Dim currentIndex As Integer = cmbRxWatchdogValueLength4.SelectedIndex
                    cmbRxWatchdogValueLength4.Items.Clear()
                    cmbRxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                    If currentIndex > 2 Then
                        cmbRxWatchdogValueLength4.SelectedIndex = 2
                    Else : cmbRxWatchdogValueLength4.SelectedIndex = currentIndex
                    End If
                End If
            Case Else
                If cmbRxWatchdogValueLength4.Items.Count > 0 Then
                    Dim currentIndex As Integer = cmbRxWatchdogValueLength4.SelectedIndex
                    cmbRxWatchdogValueLength4.Items.Clear()
                    cmbRxWatchdogValueLength4.Items.AddRange(New Object() {"1 Byte", "2 Bytes"})
                    cmbRxWatchdogValueLength4.SelectedIndex = currentIndex

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds slot 1's start-position list whenever its value length changes, so that only start
    ''' bytes whose value still ends inside the frame are offered. Length index 0 (one byte) gives
    ''' DLC positions, and index 1 (two bytes) gives DLC minus 1. The DLC is read from
    ''' numRxWatchdogDLC1 at the moment of the call, so the list matches the spinner value as it
    ''' stood when the length was picked.
    ''' </summary>
    Private Sub cmbRxWatchdogValueLength1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRxWatchdogValueLength1.SelectedIndexChanged
        ' Captured before any Clear so the user's start position can be kept whenever it still
        ' fits.
        Dim currentIndex As Integer = cmbRxWatchdogValueStartPos1.SelectedIndex
        If cmbRxWatchdogValueLength1.SelectedIndex = 0 Then
            ' Clearing happens only inside a recognised length branch, so a length index of -1
            ' leaves the existing start list untouched.
            cmbRxWatchdogValueStartPos1.Items.Clear()
            ' One-byte value: position n (counted from 1) is valid for n from 1 to DLC. Example:
            ' DLC 3 with an old index of 5 gives items 1st to 3rd and index 2. A DLC that matches
            ' no case leaves the list empty.
            Select Case numRxWatchdogDLC1.Value
                Case 1
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st"})
                    ' Any old index past the single item falls back to 0, while -1 is kept and
                    ' leaves no start selected.
                    If currentIndex > 0 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 0
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 2
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st"})
                    If currentIndex > 1 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 1
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 3
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If currentIndex > 2 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 2
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If currentIndex > 3 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 3
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If currentIndex > 4 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 4
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If currentIndex > 5 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 5
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If currentIndex > 6 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 6
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 8
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    ' Eight items is the largest list this handler builds, so the old index is
                    ' restored here without a clamp.
                    cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
            End Select
        ElseIf cmbRxWatchdogValueLength1.SelectedIndex = 1 Then
            ' Two-byte value: the value occupies the start byte and the one after it, so the last
            ' valid start is DLC minus 1. Example: DLC 5 with an old index of 4 gives four items
            ' and index 3, meaning the value sits in bytes 4 and 5.
            cmbRxWatchdogValueStartPos1.Items.Clear()
            Select Case numRxWatchdogDLC1.Value
                ' A DLC of 2 leaves a single start, so the selection is fixed at 0. A DLC of 1, or
                ' any value outside 2 to 8, matches no case and leaves the list empty.
                Case 2
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st"})
                    cmbRxWatchdogValueStartPos1.SelectedIndex = 0
                ' The clamp reuses the old index from the one-byte list, which can be one item
                ' longer than this list. For DLC 3, a previous "3rd" (index 2) becomes index 1.
                Case 3
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st"})
                    If currentIndex > 1 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 1
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If currentIndex > 2 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 2
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If currentIndex > 3 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 3
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If currentIndex > 4 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 4
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If currentIndex > 5 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 5
                    Else : cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
                ' DLC 8 offers seven starts. The clamp to 6 brings a previous 8th-position
                ' selection from the one-byte list (index 7) back into range.
                Case 8
                    cmbRxWatchdogValueStartPos1.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If currentIndex > 6 Then
                        cmbRxWatchdogValueStartPos1.SelectedIndex = 6
                    Else
                        cmbRxWatchdogValueStartPos1.SelectedIndex = currentIndex
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Applies the same start-position rules as slot 1's handler, using slot 2's length, DLC and
    ''' start-position controls. The two handlers are parallel copies and must change together.
    ''' </summary>
    Private Sub cmbRxWatchdogValueLength2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRxWatchdogValueLength2.SelectedIndexChanged
        ' Saved before clearing for the same reason as in slot 1, so a still-valid start position
        ' survives the rebuild.
        Dim currentIndex As Integer = cmbRxWatchdogValueStartPos2.SelectedIndex
        If cmbRxWatchdogValueLength2.SelectedIndex = 0 Then
            cmbRxWatchdogValueStartPos2.Items.Clear()
            ' One-byte value: DLC positions are offered, and the old index is pulled down to DLC
            ' minus 1 when it falls past the end.
            Select Case numRxWatchdogDLC2.Value
                Case 1
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st"})
                    If currentIndex > 0 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 0
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 2
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st"})
                    If currentIndex > 1 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 1
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 3
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If currentIndex > 2 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 2
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If currentIndex > 3 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 3
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If currentIndex > 4 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 4
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If currentIndex > 5 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 5
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    If currentIndex > 6 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 6
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 8
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th", "8th"})
                    cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
            End Select
        ElseIf cmbRxWatchdogValueLength2.SelectedIndex = 1 Then
            cmbRxWatchdogValueStartPos2.Items.Clear()
            ' Two-byte value: DLC minus 1 positions are offered. DLC 1, or any DLC outside 2 to 8,
            ' leaves the cleared list empty.
            Select Case numRxWatchdogDLC2.Value
                Case 2
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st"})
                    cmbRxWatchdogValueStartPos2.SelectedIndex = 0
                Case 3
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st"})
                    If currentIndex > 1 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 1
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 4
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd"})
                    If currentIndex > 2 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 2
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 5
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th"})
                    If currentIndex > 3 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 3
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 6
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th"})
                    If currentIndex > 4 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 4
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 7
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th"})
                    If currentIndex > 5 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 5
                    Else : cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
                Case 8
                    cmbRxWatchdogValueStartPos2.Items.AddRange(New Object() {"1st", "2st", "3rd", "4th", "5th", "6th", "7th"})
                    ' An old index of 7 from the eight-item one-byte list falls back to 6, the
                    ' last start at which two bytes still fit.
                    If currentIndex > 6 Then
                        cmbRxWatchdogValueStartPos2.SelectedIndex = 6
                    Else
                        cmbRxWatchdogValueStartPos2.SelectedIndex = currentIndex
                    End If
            End Select
        End If
    End Sub

End Class
