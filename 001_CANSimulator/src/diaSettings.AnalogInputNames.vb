Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds every data-source combo box in the four supported-group tables so their lists show
    ''' the current analog input names. It works in two passes. First, every current selection is
    ''' copied into temp_0 to temp_3. Then each combo box is replaced with a new one. The copy must
    ''' come first because the rebuild overwrites each PGNData slot with a fresh ComboBox, after
    ''' which the old SelectedIndex can no longer be read. Selections carry over by position, not by
    ''' text, so renaming an input keeps any box that pointed at it on the same entry.
    ''' </summary>
    Private Sub AnalogInputNameLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' One array per table, shaped (slot 0 to 7, row). The first bound of 7 gives the eight
        ' combo boxes of each row. The second bound follows that table's row count. When a row
        ' count is 0 the upper bound is -1, which makes an empty array, and the matching loops
        ' below run zero times.
        Dim temp_0(7, numSupportPGNQty1.Value - 1) As Integer
        ' The second to fourth tables each get their own array because each table can hold a
        ' different number of rows. With numSupportPGNQty2 at 5, temp_1 spans slots 0 to 7 and
        ' rows 0 to 4, which is 40 entries.
        Dim temp_1(7, numSupportPGNQty2.Value - 1) As Integer
        ' The capture loop and the rebuild loop for this table both read numSupportPGNQty3.Value
        ' again. All three bounds therefore come from the same control and stay equal while its
        ' value is unchanged.
        Dim temp_2(7, numSupportPGNQty3.Value - 1) As Integer
        ' For a fourth table with one row, temp_3 has eight entries, one for each data slot of
        ' that row.
        Dim temp_3(7, numSupportPGNQty4.Value - 1) As Integer
        ' Rows 0 to numSupportPGNQty1.Value - 1 of the first table, which is third index 0 of
        ' PGNData. Only rows within the current count are read. Any slots past that count are not
        ' touched here or in the rebuild.
        For index_pgnqty1 As Integer = 0 To numSupportPGNQty1.Value - 1
            ' A slot holding Nothing leaves its temp entry at the Integer default of 0, so its
            ' rebuilt box opens on "User Defined". A box with no selection copies -1, which the
            ' rebuild passes straight back, leaving the new box unselected.
            If (PGNData(0, index_pgnqty1, 0) IsNot Nothing) Then
                ' Each slot is checked on its own. A row where only some slots hold boxes still
                ' copies those that do and leaves 0 for the others.
                temp_0(0, index_pgnqty1) = PGNData(0, index_pgnqty1, 0).SelectedIndex
                ' Caps the copied index at the last entry of the list about to be built. The new
                ' list has "User Defined" at 0, the ten fixed entries at 1 to 10, and then one
                ' entry per analog input, where cmbAnalogInputQTY.SelectedIndex is the number of
                ' inputs added. With SelectedIndex 2 there are 13 entries, indices 0 to 12, so the
                ' cap is 2 + 10 = 12 and an earlier pick of 14 becomes 12. Without the cap, a list
                ' shortened by a lower input count would make the SelectedIndex assignment in the
                ' rebuild throw ArgumentOutOfRangeException.
                If (temp_0(0, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(0, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Slot 1 of the same row is stored at temp_0(1, row). The first index of temp_0
            ' matches the first index of PGNData in every copy, so the rebuild finds each slot's
            ' saved value under the same slot number.
            If (PGNData(1, index_pgnqty1, 0) IsNot Nothing) Then
                ' The copy keeps PGNData's first two indices: temp_0(s, r) holds slot s of row r.
                ' That is why the array is shaped (8 slots, rows).
                temp_0(1, index_pgnqty1) = PGNData(1, index_pgnqty1, 0).SelectedIndex
                ' This is the same cap as for slot 0. With cmbAnalogInputQTY.SelectedIndex at 0
                ' the cap is 10, so a box that pointed at the first analog name, index 11, comes
                ' back on CDI10 at index 10.
                If (temp_0(1, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(1, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' The value saved for slot 2 becomes the selection of the new box named row * 8 + 2,
            ' which the rebuild places in column 7.
            If (PGNData(2, index_pgnqty1, 0) IsNot Nothing) Then
                temp_0(2, index_pgnqty1) = PGNData(2, index_pgnqty1, 0).SelectedIndex
                ' With cmbAnalogInputQTY.SelectedIndex at 5 the cap is 15. Entries 11 to 15 are
                ' the five analog names, so picks up to 15 survive unchanged and only larger ones
                ' are lowered.
                If (temp_0(2, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(2, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Slot 3 is saved for the new box named row * 8 + 3 in column 8.
            If (PGNData(3, index_pgnqty1, 0) IsNot Nothing) Then
                temp_0(3, index_pgnqty1) = PGNData(3, index_pgnqty1, 0).SelectedIndex
                If (temp_0(3, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(3, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Slot 4 is saved for the new box named row * 8 + 4 in column 9.
            If (PGNData(4, index_pgnqty1, 0) IsNot Nothing) Then
                temp_0(4, index_pgnqty1) = PGNData(4, index_pgnqty1, 0).SelectedIndex
                If (temp_0(4, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(4, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(5, index_pgnqty1, 0) IsNot Nothing) Then
                temp_0(5, index_pgnqty1) = PGNData(5, index_pgnqty1, 0).SelectedIndex
                If (temp_0(5, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(5, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Every cap line compares against the same expression, cmbAnalogInputQTY.SelectedIndex
            ' + 10, read again each time. It yields one value for the whole method, because no
            ' line here changes that combo box's selection.
            If (PGNData(6, index_pgnqty1, 0) IsNot Nothing) Then
                temp_0(6, index_pgnqty1) = PGNData(6, index_pgnqty1, 0).SelectedIndex
                If (temp_0(6, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(6, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Slot 7 is the last of the eight slots in a row. After it the loop moves to the next
            ' row, so temp_0 is filled row by row, slots 0 to 7 within each row.
            If (PGNData(7, index_pgnqty1, 0) IsNot Nothing) Then
                temp_0(7, index_pgnqty1) = PGNData(7, index_pgnqty1, 0).SelectedIndex
                If (temp_0(7, index_pgnqty1) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_0(7, index_pgnqty1) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
        Next
        ' Same capture for the second table, third index 1 of PGNData, into temp_1, with the same
        ' cap derived from the analog input count.
        For index_pgnqty2 As Integer = 0 To numSupportPGNQty2.Value - 1
            ' Rows of the second table come from PGNData with third index 1. A box found here at
            ' slot s, row r is restored later into the new box named 256 + r * 8 + s.
            If (PGNData(0, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(0, index_pgnqty2) = PGNData(0, index_pgnqty2, 1).SelectedIndex
                ' The cap uses the same analog input count for all four tables, because every
                ' rebuilt box gets the same list whatever its table.
                If (temp_1(0, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(0, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(1, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(1, index_pgnqty2) = PGNData(1, index_pgnqty2, 1).SelectedIndex
                If (temp_1(1, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(1, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(2, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(2, index_pgnqty2) = PGNData(2, index_pgnqty2, 1).SelectedIndex
                If (temp_1(2, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(2, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(3, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(3, index_pgnqty2) = PGNData(3, index_pgnqty2, 1).SelectedIndex
                If (temp_1(3, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(3, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Slot 4 of the second table is saved for the box placed in column 9 of
            ' tblpSupportedPGN2.
            If (PGNData(4, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(4, index_pgnqty2) = PGNData(4, index_pgnqty2, 1).SelectedIndex
                If (temp_1(4, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(4, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(5, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(5, index_pgnqty2) = PGNData(5, index_pgnqty2, 1).SelectedIndex
                If (temp_1(5, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(5, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(6, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(6, index_pgnqty2) = PGNData(6, index_pgnqty2, 1).SelectedIndex
                If (temp_1(6, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(6, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(7, index_pgnqty2, 1) IsNot Nothing) Then
                temp_1(7, index_pgnqty2) = PGNData(7, index_pgnqty2, 1).SelectedIndex
                If (temp_1(7, index_pgnqty2) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_1(7, index_pgnqty2) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
        Next
        ' Same capture for the third table, third index 2 of PGNData, into temp_2.
        For index_pgnqty3 As Integer = 0 To numSupportPGNQty3.Value - 1
            ' Third-table rows come from third index 2 of PGNData and match the box names 512 +
            ' row * 8 + slot that the rebuild gives them.
            If (PGNData(0, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(0, index_pgnqty3) = PGNData(0, index_pgnqty3, 2).SelectedIndex
                ' With cmbAnalogInputQTY.SelectedIndex at 1 the cap is 11, and the rebuilt list
                ' has 12 entries. Only the single analog name at 11 stays selectable, so a pick of
                ' 13 returns as 11.
                If (temp_2(0, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(0, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(1, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(1, index_pgnqty3) = PGNData(1, index_pgnqty3, 2).SelectedIndex
                If (temp_2(1, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(1, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(2, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(2, index_pgnqty3) = PGNData(2, index_pgnqty3, 2).SelectedIndex
                If (temp_2(2, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(2, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(3, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(3, index_pgnqty3) = PGNData(3, index_pgnqty3, 2).SelectedIndex
                If (temp_2(3, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(3, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            ' Slot 4 of the third table is saved for the box placed in column 9 of
            ' tblpSupportedPGN3.
            If (PGNData(4, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(4, index_pgnqty3) = PGNData(4, index_pgnqty3, 2).SelectedIndex
                If (temp_2(4, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(4, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(5, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(5, index_pgnqty3) = PGNData(5, index_pgnqty3, 2).SelectedIndex
                If (temp_2(5, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(5, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(6, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(6, index_pgnqty3) = PGNData(6, index_pgnqty3, 2).SelectedIndex
                If (temp_2(6, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(6, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If

            If (PGNData(7, index_pgnqty3, 2) IsNot Nothing) Then
                temp_2(7, index_pgnqty3) = PGNData(7, index_pgnqty3, 2).SelectedIndex
                If (temp_2(7, index_pgnqty3) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_2(7, index_pgnqty3) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
        Next
        ' Same capture for the fourth table, third index 3 of PGNData, into temp_3. This is the
        ' last read of the old boxes before any are replaced.
        For index_pgnqty4 As Integer = 0 To numSupportPGNQty4.Value - 1
            ' The fourth table is captured last. Once this loop ends, the four temp arrays hold
            ' every selection the rebuild needs. After that, the old boxes are read only to hand
            ' them to Controls.Remove and ReleaseDataBox.
            If (PGNData(0, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(0, index_pgnqty4) = PGNData(0, index_pgnqty4, 3).SelectedIndex
                If (temp_3(0, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(0, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            If (PGNData(1, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(1, index_pgnqty4) = PGNData(1, index_pgnqty4, 3).SelectedIndex
                If (temp_3(1, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(1, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            If (PGNData(2, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(2, index_pgnqty4) = PGNData(2, index_pgnqty4, 3).SelectedIndex
                If (temp_3(2, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(2, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            If (PGNData(3, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(3, index_pgnqty4) = PGNData(3, index_pgnqty4, 3).SelectedIndex
                If (temp_3(3, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(3, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            If (PGNData(4, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(4, index_pgnqty4) = PGNData(4, index_pgnqty4, 3).SelectedIndex
                If (temp_3(4, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(4, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            ' Slot 5 of the fourth table is saved for the box named 768 + row * 8 + 5 in column
            ' 10.
            If (PGNData(5, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(5, index_pgnqty4) = PGNData(5, index_pgnqty4, 3).SelectedIndex
                If (temp_3(5, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(5, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            If (PGNData(6, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(6, index_pgnqty4) = PGNData(6, index_pgnqty4, 3).SelectedIndex
                If (temp_3(6, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(6, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10
            End If
            ' Slot 7 closes the capture of the last row of the last table. No PGNData slot has
            ' been replaced yet at this point.
            If (PGNData(7, index_pgnqty4, 3) IsNot Nothing) Then
                temp_3(7, index_pgnqty4) = PGNData(7, index_pgnqty4, 3).SelectedIndex
                If (temp_3(7, index_pgnqty4) > cmbAnalogInputQTY.SelectedIndex + 10) Then temp_3(7, index_pgnqty4) = cmbAnalogInputQTY.SelectedIndex + 10

            End If
        Next

        ' Suspends layout so the table is laid out once at ResumeLayout, not after each of the
        ' many Remove and Add calls in this loop. This call and its ResumeLayout must stay paired.
        tblpSupportedPGN1.SuspendLayout()
        ' This rebuild loop walks the same rows, 0 to numSupportPGNQty1.Value - 1, as the capture
        ' loop. Every temp_0 entry it reads was therefore either copied above or left at 0.
        For index_pgnqty1 As Integer = 0 To numSupportPGNQty1.Value - 1
            ' Takes the old combo box out of its cell before the slot is overwritten. Once PGNData
            ' points at the new box, the old one can no longer be reached through the array to
            ' remove it, and it would stay in the table.
            tblpSupportedPGN1.Controls.Remove(PGNData(0, index_pgnqty1, 0))
            ' ReleaseDataBox must run after Remove and before the slot is overwritten. It reaches
            ' the box only through this argument, so calling it after the assignment below would
            ' dispose the new box instead.
            ReleaseDataBox(PGNData(0, index_pgnqty1, 0))
            ' A new ComboBox rather than a refilled old one. Name, items, selection and handler
            ' are all set on the new object. Nothing from the old box carries over except the
            ' index saved in temp_0.
            PGNData(0, index_pgnqty1, 0) = New ComboBox
            With PGNData(0, index_pgnqty1, 0)
                ' The new box starts with no items, so this Clear removes nothing. The list built
                ' next is the whole list.
                .Items.Clear()
                ' The entry order fixes the index meanings that the copied selections depend on.
                ' Index 0 is "User Defined", 1 to 10 are the fixed entries, and analog input names
                ' start at 11. Inserting or reordering entries here shifts every restored
                ' selection and no longer matches the cap of SelectedIndex + 10.
                .Items.Add("User Defined")
                ' While cmbAnalogInputQTY has an entry selected, the cap is at least 10. Saved
                ' picks of 0 to 10 therefore come back unchanged, and only picks of 11 or more can
                ' be lowered.
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                ' Appends one name per analog input, taken from column 0 of
                ' AnalogInputs_name_unit_scale_offse in row order, so input k lands at index 11 +
                ' k. A SelectedIndex of 0 or -1 adds no names, and the list then ends at the ten
                ' fixed entries.
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    ' The loop runs from 0 to count - 1, one name per input. With SelectedIndex 3
                    ' it adds the names from rows 0, 1 and 2, which land at 11, 12 and 13. The cap
                    ' for this count is also 13.
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        ' Each entry is the name control's text at the moment this runs. An input
                        ' whose name box is empty still adds an entry, an empty string, so the
                        ' later names keep their positions.
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' Packs the three indices into the control name as table * 256 + row * 8 + slot.
                ' For the first table, row 3, slot 5, this gives 0 + 24 + 5 = 29. Each table owns
                ' a block of 256 names. Names stay distinct across tables only while a table has
                ' at most 32 rows, since 31 * 8 + 7 = 255.
                .Name = (0 * 256 + index_pgnqty1 * 8 + 0).ToString
                ' Set before the handler is attached, so restoring the selection does not raise
                ' PGNData_SelectedIndexChanged for this new box.
                .SelectedIndex = temp_0(0, index_pgnqty1)
                ' Stores the restored index as this box's previous value, at the same (slot, row,
                ' table) position as in PGNData. It is read back from the box so it matches what
                ' the box actually shows.
                DataSelectedIndex_old(0, index_pgnqty1, 0) = PGNData(0, index_pgnqty1, 0).SelectedIndex
                ' Attached only after the selection and the stored old value are in place. Moving
                ' this above the SelectedIndex line would run the handler during the rebuild, once
                ' per box.
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Data slots fill table columns 5 to 12, with column = slot + 5. The table row
                ' equals the data row, so row and slot here must stay in step with the name
                ' computed above.
                tblpSupportedPGN1.Controls.Add(PGNData(0, index_pgnqty1, 0), 5, index_pgnqty1)
            End With

            ' Slot 1 of the row follows the same steps as slot 0. Its name ends in + 1 and it goes
            ' in column 6.
            tblpSupportedPGN1.Controls.Remove(PGNData(1, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(1, index_pgnqty1, 0))
            ' Slot 1 gets its own new box in the same way. Each of the eight slots in a row is a
            ' separate ComboBox with its own list.
            PGNData(1, index_pgnqty1, 0) = New ComboBox
            With PGNData(1, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (0 * 256 + index_pgnqty1 * 8 + 1).ToString
                ' temp_0(1, row) was capped against the same count that sized the list built just
                ' above, since both use cmbAnalogInputQTY.SelectedIndex. This assignment therefore
                ' stays within the list's range.
                .SelectedIndex = temp_0(1, index_pgnqty1)
                ' When the saved value was -1, the box reads back -1, so an unselected box records
                ' -1 as its previous value.
                DataSelectedIndex_old(1, index_pgnqty1, 0) = PGNData(1, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Column 6 is slot 1 + 5. The row argument is the loop's row index, the same one
                ' folded into the name as row * 8.
                tblpSupportedPGN1.Controls.Add(PGNData(1, index_pgnqty1, 0), 6, index_pgnqty1)
            End With

            tblpSupportedPGN1.Controls.Remove(PGNData(2, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(2, index_pgnqty1, 0))
            PGNData(2, index_pgnqty1, 0) = New ComboBox
            With PGNData(2, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' Row 4, slot 2 of the first table is named 4 * 8 + 2 = 34 and sits in column 7,
                ' row 4.
                .Name = (0 * 256 + index_pgnqty1 * 8 + 2).ToString
                .SelectedIndex = temp_0(2, index_pgnqty1)
                DataSelectedIndex_old(2, index_pgnqty1, 0) = PGNData(2, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN1.Controls.Add(PGNData(2, index_pgnqty1, 0), 7, index_pgnqty1)
            End With

            tblpSupportedPGN1.Controls.Remove(PGNData(3, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(3, index_pgnqty1, 0))
            PGNData(3, index_pgnqty1, 0) = New ComboBox
            With PGNData(3, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' The names of one row run consecutively. Row 1 covers 8 to 15, and slot 3 of that
                ' row is 11.
                .Name = (0 * 256 + index_pgnqty1 * 8 + 3).ToString
                .SelectedIndex = temp_0(3, index_pgnqty1)
                DataSelectedIndex_old(3, index_pgnqty1, 0) = PGNData(3, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN1.Controls.Add(PGNData(3, index_pgnqty1, 0), 8, index_pgnqty1)
            End With

            tblpSupportedPGN1.Controls.Remove(PGNData(4, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(4, index_pgnqty1, 0))
            PGNData(4, index_pgnqty1, 0) = New ComboBox
            With PGNData(4, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' Slot 4 of row 31, the last row that fits in a 256-name block, is named 31 * 8 +
                ' 4 = 252.
                .Name = (0 * 256 + index_pgnqty1 * 8 + 4).ToString
                .SelectedIndex = temp_0(4, index_pgnqty1)
                DataSelectedIndex_old(4, index_pgnqty1, 0) = PGNData(4, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN1.Controls.Add(PGNData(4, index_pgnqty1, 0), 9, index_pgnqty1)
            End With

            tblpSupportedPGN1.Controls.Remove(PGNData(5, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(5, index_pgnqty1, 0))
            PGNData(5, index_pgnqty1, 0) = New ComboBox
            With PGNData(5, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (0 * 256 + index_pgnqty1 * 8 + 5).ToString
                .SelectedIndex = temp_0(5, index_pgnqty1)
                DataSelectedIndex_old(5, index_pgnqty1, 0) = PGNData(5, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Slot 5 goes in column 10. This method adds boxes only to columns 5 to 12, so
                ' columns 0 to 4 of the table are left as they are.
                tblpSupportedPGN1.Controls.Add(PGNData(5, index_pgnqty1, 0), 10, index_pgnqty1)
            End With

            tblpSupportedPGN1.Controls.Remove(PGNData(6, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(6, index_pgnqty1, 0))
            PGNData(6, index_pgnqty1, 0) = New ComboBox
            With PGNData(6, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (0 * 256 + index_pgnqty1 * 8 + 6).ToString
                .SelectedIndex = temp_0(6, index_pgnqty1)
                DataSelectedIndex_old(6, index_pgnqty1, 0) = PGNData(6, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN1.Controls.Add(PGNData(6, index_pgnqty1, 0), 11, index_pgnqty1)
            End With

            tblpSupportedPGN1.Controls.Remove(PGNData(7, index_pgnqty1, 0))
            ReleaseDataBox(PGNData(7, index_pgnqty1, 0))
            PGNData(7, index_pgnqty1, 0) = New ComboBox
            With PGNData(7, index_pgnqty1, 0)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (0 * 256 + index_pgnqty1 * 8 + 7).ToString
                .SelectedIndex = temp_0(7, index_pgnqty1)
                ' Slot 7's previous value is stored last in the row. After this line, every slot
                ' of the row has DataSelectedIndex_old equal to its new selection.
                DataSelectedIndex_old(7, index_pgnqty1, 0) = PGNData(7, index_pgnqty1, 0).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Slot 7 is the last data slot and goes in column 12, the right-most data column.
                tblpSupportedPGN1.Controls.Add(PGNData(7, index_pgnqty1, 0), 12, index_pgnqty1)
            End With

        Next
        ' Ends the batch started by SuspendLayout and lays out the first table once with all its
        ' new boxes.
        tblpSupportedPGN1.ResumeLayout()

        ' Each table is suspended only for its own rebuild. The first table has already been laid
        ' out again when this one starts.
        tblpSupportedPGN2.SuspendLayout()
        ' Second table: the same remove, create, fill, name, restore and add steps, using third
        ' index 1 in PGNData and DataSelectedIndex_old and restoring from temp_1.
        For index_pgnqty2 As Integer = 0 To numSupportPGNQty2.Value - 1
            ' The panel and the third index go together here: tblpSupportedPGN2 with 1, as the Add
            ' at the end of this block also uses.
            tblpSupportedPGN2.Controls.Remove(PGNData(0, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(0, index_pgnqty2, 1))
            PGNData(0, index_pgnqty2, 1) = New ComboBox
            With PGNData(0, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' The second table's name block starts at 256. Row 2, slot 1 gives 256 + 16 + 1 =
                ' 273.
                .Name = (1 * 256 + index_pgnqty2 * 8 + 0).ToString
                ' This restores from temp_1, the array filled from third index 1, so each box gets
                ' back the pick of the box it replaces.
                .SelectedIndex = temp_1(0, index_pgnqty2)
                DataSelectedIndex_old(0, index_pgnqty2, 1) = PGNData(0, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' The second table uses the same columns 5 to 12 as the first. Only the panel and
                ' the name block differ.
                tblpSupportedPGN2.Controls.Add(PGNData(0, index_pgnqty2, 1), 5, index_pgnqty2)
            End With

            tblpSupportedPGN2.Controls.Remove(PGNData(1, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(1, index_pgnqty2, 1))
            PGNData(1, index_pgnqty2, 1) = New ComboBox
            With PGNData(1, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (1 * 256 + index_pgnqty2 * 8 + 1).ToString
                .SelectedIndex = temp_1(1, index_pgnqty2)
                DataSelectedIndex_old(1, index_pgnqty2, 1) = PGNData(1, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN2.Controls.Add(PGNData(1, index_pgnqty2, 1), 6, index_pgnqty2)
            End With

            tblpSupportedPGN2.Controls.Remove(PGNData(2, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(2, index_pgnqty2, 1))
            PGNData(2, index_pgnqty2, 1) = New ComboBox
            With PGNData(2, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' Row 0, slot 2 of the second table is named 256 + 0 + 2 = 258.
                .Name = (1 * 256 + index_pgnqty2 * 8 + 2).ToString
                .SelectedIndex = temp_1(2, index_pgnqty2)
                DataSelectedIndex_old(2, index_pgnqty2, 1) = PGNData(2, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN2.Controls.Add(PGNData(2, index_pgnqty2, 1), 7, index_pgnqty2)
            End With

            tblpSupportedPGN2.Controls.Remove(PGNData(3, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(3, index_pgnqty2, 1))
            PGNData(3, index_pgnqty2, 1) = New ComboBox
            With PGNData(3, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (1 * 256 + index_pgnqty2 * 8 + 3).ToString
                .SelectedIndex = temp_1(3, index_pgnqty2)
                DataSelectedIndex_old(3, index_pgnqty2, 1) = PGNData(3, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN2.Controls.Add(PGNData(3, index_pgnqty2, 1), 8, index_pgnqty2)
            End With

            tblpSupportedPGN2.Controls.Remove(PGNData(4, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(4, index_pgnqty2, 1))
            PGNData(4, index_pgnqty2, 1) = New ComboBox
            With PGNData(4, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (1 * 256 + index_pgnqty2 * 8 + 4).ToString
                .SelectedIndex = temp_1(4, index_pgnqty2)
                DataSelectedIndex_old(4, index_pgnqty2, 1) = PGNData(4, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN2.Controls.Add(PGNData(4, index_pgnqty2, 1), 9, index_pgnqty2)
            End With

            tblpSupportedPGN2.Controls.Remove(PGNData(5, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(5, index_pgnqty2, 1))
            PGNData(5, index_pgnqty2, 1) = New ComboBox
            With PGNData(5, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (1 * 256 + index_pgnqty2 * 8 + 5).ToString
                .SelectedIndex = temp_1(5, index_pgnqty2)
                DataSelectedIndex_old(5, index_pgnqty2, 1) = PGNData(5, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Slot 5 of the second table goes in column 10, as in every table.
                tblpSupportedPGN2.Controls.Add(PGNData(5, index_pgnqty2, 1), 10, index_pgnqty2)
            End With
            tblpSupportedPGN2.Controls.Remove(PGNData(6, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(6, index_pgnqty2, 1))
            PGNData(6, index_pgnqty2, 1) = New ComboBox
            With PGNData(6, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (1 * 256 + index_pgnqty2 * 8 + 6).ToString
                .SelectedIndex = temp_1(6, index_pgnqty2)
                DataSelectedIndex_old(6, index_pgnqty2, 1) = PGNData(6, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN2.Controls.Add(PGNData(6, index_pgnqty2, 1), 11, index_pgnqty2)
            End With
            tblpSupportedPGN2.Controls.Remove(PGNData(7, index_pgnqty2, 1))
            ReleaseDataBox(PGNData(7, index_pgnqty2, 1))
            PGNData(7, index_pgnqty2, 1) = New ComboBox
            With PGNData(7, index_pgnqty2, 1)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (1 * 256 + index_pgnqty2 * 8 + 7).ToString
                .SelectedIndex = temp_1(7, index_pgnqty2)
                DataSelectedIndex_old(7, index_pgnqty2, 1) = PGNData(7, index_pgnqty2, 1).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Column 12 and the name 256 + row * 8 + 7 close the row. For row 31 that name is
                ' 511, the last one in the second table's block.
                tblpSupportedPGN2.Controls.Add(PGNData(7, index_pgnqty2, 1), 12, index_pgnqty2)
            End With

        Next
        ' Ends the layout batch for the second table.
        tblpSupportedPGN2.ResumeLayout()

        ' The third table's layout is held while its boxes are swapped. It is paired with the
        ' ResumeLayout after its loop.
        tblpSupportedPGN3.SuspendLayout()
        ' Third table: the same rebuild, using third index 2 and restoring from temp_2.
        For index_pgnqty3 As Integer = 0 To numSupportPGNQty3.Value - 1
            ' PGNData(0, row, 2) is passed to Remove and then to ReleaseDataBox while it still
            ' holds the old box.
            tblpSupportedPGN3.Controls.Remove(PGNData(0, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(0, index_pgnqty3, 2))
            PGNData(0, index_pgnqty3, 2) = New ComboBox
            With PGNData(0, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' The third table's name block starts at 512. Row 0, slot 0 is 512 and row 1, slot
                ' 0 is 520.
                .Name = (2 * 256 + index_pgnqty3 * 8 + 0).ToString
                .SelectedIndex = temp_2(0, index_pgnqty3)
                DataSelectedIndex_old(0, index_pgnqty3, 2) = PGNData(0, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' Column 5 of the row is the cell this method gives slot 0 in every table, so the
                ' new box takes the place the old slot-0 box was given.
                tblpSupportedPGN3.Controls.Add(PGNData(0, index_pgnqty3, 2), 5, index_pgnqty3)
            End With

            tblpSupportedPGN3.Controls.Remove(PGNData(1, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(1, index_pgnqty3, 2))
            PGNData(1, index_pgnqty3, 2) = New ComboBox
            With PGNData(1, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (2 * 256 + index_pgnqty3 * 8 + 1).ToString
                .SelectedIndex = temp_2(1, index_pgnqty3)
                DataSelectedIndex_old(1, index_pgnqty3, 2) = PGNData(1, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(1, index_pgnqty3, 2), 6, index_pgnqty3)
            End With

            tblpSupportedPGN3.Controls.Remove(PGNData(2, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(2, index_pgnqty3, 2))
            PGNData(2, index_pgnqty3, 2) = New ComboBox
            With PGNData(2, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (2 * 256 + index_pgnqty3 * 8 + 2).ToString
                .SelectedIndex = temp_2(2, index_pgnqty3)
                DataSelectedIndex_old(2, index_pgnqty3, 2) = PGNData(2, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(2, index_pgnqty3, 2), 7, index_pgnqty3)
            End With

            tblpSupportedPGN3.Controls.Remove(PGNData(3, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(3, index_pgnqty3, 2))
            PGNData(3, index_pgnqty3, 2) = New ComboBox
            With PGNData(3, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (2 * 256 + index_pgnqty3 * 8 + 3).ToString
                .SelectedIndex = temp_2(3, index_pgnqty3)
                DataSelectedIndex_old(3, index_pgnqty3, 2) = PGNData(3, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(3, index_pgnqty3, 2), 8, index_pgnqty3)
            End With

            tblpSupportedPGN3.Controls.Remove(PGNData(4, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(4, index_pgnqty3, 2))
            PGNData(4, index_pgnqty3, 2) = New ComboBox
            With PGNData(4, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (2 * 256 + index_pgnqty3 * 8 + 4).ToString
                .SelectedIndex = temp_2(4, index_pgnqty3)
                DataSelectedIndex_old(4, index_pgnqty3, 2) = PGNData(4, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(4, index_pgnqty3, 2), 9, index_pgnqty3)
            End With

            tblpSupportedPGN3.Controls.Remove(PGNData(5, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(5, index_pgnqty3, 2))
            PGNData(5, index_pgnqty3, 2) = New ComboBox
            With PGNData(5, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' In the third table, row 2, slot 5 is named 512 + 16 + 5 = 533.
                .Name = (2 * 256 + index_pgnqty3 * 8 + 5).ToString
                .SelectedIndex = temp_2(5, index_pgnqty3)
                DataSelectedIndex_old(5, index_pgnqty3, 2) = PGNData(5, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(5, index_pgnqty3, 2), 10, index_pgnqty3)
            End With
            tblpSupportedPGN3.Controls.Remove(PGNData(6, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(6, index_pgnqty3, 2))
            PGNData(6, index_pgnqty3, 2) = New ComboBox
            With PGNData(6, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (2 * 256 + index_pgnqty3 * 8 + 6).ToString
                .SelectedIndex = temp_2(6, index_pgnqty3)
                DataSelectedIndex_old(6, index_pgnqty3, 2) = PGNData(6, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(6, index_pgnqty3, 2), 11, index_pgnqty3)
            End With
            tblpSupportedPGN3.Controls.Remove(PGNData(7, index_pgnqty3, 2))
            ReleaseDataBox(PGNData(7, index_pgnqty3, 2))
            PGNData(7, index_pgnqty3, 2) = New ComboBox
            With PGNData(7, index_pgnqty3, 2)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (2 * 256 + index_pgnqty3 * 8 + 7).ToString
                .SelectedIndex = temp_2(7, index_pgnqty3)
                DataSelectedIndex_old(7, index_pgnqty3, 2) = PGNData(7, index_pgnqty3, 2).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN3.Controls.Add(PGNData(7, index_pgnqty3, 2), 12, index_pgnqty3)
            End With
        Next
        ' Ends the layout batch for the third table.
        tblpSupportedPGN3.ResumeLayout()

        ' The fourth table is suspended only after the third has resumed, so at most one table has
        ' its layout held at any time.
        tblpSupportedPGN4.SuspendLayout()
        ' Fourth table: the same rebuild, using third index 3 and restoring from temp_3.
        For index_pgnqty4 As Integer = 0 To numSupportPGNQty4.Value - 1
            ' The old slot-0 box of the fourth table leaves tblpSupportedPGN4 before
            ' ReleaseDataBox disposes it.
            tblpSupportedPGN4.Controls.Remove(PGNData(0, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(0, index_pgnqty4, 3))
            PGNData(0, index_pgnqty4, 3) = New ComboBox
            With PGNData(0, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' The fourth table's name block starts at 768 and, with 32 rows, ends at 1023.
                .Name = (3 * 256 + index_pgnqty4 * 8 + 0).ToString
                ' The temp_3 entries were capped in the fourth capture loop against the same count
                ' that sized the list built above.
                .SelectedIndex = temp_3(0, index_pgnqty4)
                DataSelectedIndex_old(0, index_pgnqty4, 3) = PGNData(0, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(0, index_pgnqty4, 3), 5, index_pgnqty4)
            End With

            tblpSupportedPGN4.Controls.Remove(PGNData(1, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(1, index_pgnqty4, 3))
            PGNData(1, index_pgnqty4, 3) = New ComboBox
            With PGNData(1, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (3 * 256 + index_pgnqty4 * 8 + 1).ToString
                .SelectedIndex = temp_3(1, index_pgnqty4)
                DataSelectedIndex_old(1, index_pgnqty4, 3) = PGNData(1, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(1, index_pgnqty4, 3), 6, index_pgnqty4)
            End With

            tblpSupportedPGN4.Controls.Remove(PGNData(2, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(2, index_pgnqty4, 3))
            PGNData(2, index_pgnqty4, 3) = New ComboBox
            With PGNData(2, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (3 * 256 + index_pgnqty4 * 8 + 2).ToString
                .SelectedIndex = temp_3(2, index_pgnqty4)
                DataSelectedIndex_old(2, index_pgnqty4, 3) = PGNData(2, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(2, index_pgnqty4, 3), 7, index_pgnqty4)
            End With

            tblpSupportedPGN4.Controls.Remove(PGNData(3, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(3, index_pgnqty4, 3))
            PGNData(3, index_pgnqty4, 3) = New ComboBox
            With PGNData(3, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' In the fourth table, row 5, slot 3 is named 768 + 40 + 3 = 811.
                .Name = (3 * 256 + index_pgnqty4 * 8 + 3).ToString
                .SelectedIndex = temp_3(3, index_pgnqty4)
                DataSelectedIndex_old(3, index_pgnqty4, 3) = PGNData(3, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(3, index_pgnqty4, 3), 8, index_pgnqty4)
            End With

            tblpSupportedPGN4.Controls.Remove(PGNData(4, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(4, index_pgnqty4, 3))
            PGNData(4, index_pgnqty4, 3) = New ComboBox
            With PGNData(4, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (3 * 256 + index_pgnqty4 * 8 + 4).ToString
                .SelectedIndex = temp_3(4, index_pgnqty4)
                DataSelectedIndex_old(4, index_pgnqty4, 3) = PGNData(4, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(4, index_pgnqty4, 3), 9, index_pgnqty4)
            End With

            tblpSupportedPGN4.Controls.Remove(PGNData(5, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(5, index_pgnqty4, 3))
            PGNData(5, index_pgnqty4, 3) = New ComboBox
            With PGNData(5, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (3 * 256 + index_pgnqty4 * 8 + 5).ToString
                .SelectedIndex = temp_3(5, index_pgnqty4)
                DataSelectedIndex_old(5, index_pgnqty4, 3) = PGNData(5, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(5, index_pgnqty4, 3), 10, index_pgnqty4)
            End With
            tblpSupportedPGN4.Controls.Remove(PGNData(6, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(6, index_pgnqty4, 3))
            PGNData(6, index_pgnqty4, 3) = New ComboBox
            With PGNData(6, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                .Name = (3 * 256 + index_pgnqty4 * 8 + 6).ToString
                .SelectedIndex = temp_3(6, index_pgnqty4)
                DataSelectedIndex_old(6, index_pgnqty4, 3) = PGNData(6, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                tblpSupportedPGN4.Controls.Add(PGNData(6, index_pgnqty4, 3), 11, index_pgnqty4)
            End With
            tblpSupportedPGN4.Controls.Remove(PGNData(7, index_pgnqty4, 3))
            ReleaseDataBox(PGNData(7, index_pgnqty4, 3))
            PGNData(7, index_pgnqty4, 3) = New ComboBox
            With PGNData(7, index_pgnqty4, 3)
                .Items.Clear()
                .Items.Add("User Defined")
                .Items.AddRange({"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For index As Integer = 0 To cmbAnalogInputQTY.SelectedIndex - 1
                        .Items.Add(AnalogInputs_name_unit_scale_offse(0, index).Text)
                    Next
                End If
                ' A name n can be read back as table = n \ 256, row = (n Mod 256) \ 8 and slot = n
                ' Mod 8. For 1023 that gives table 3, row 31, slot 7.
                .Name = (3 * 256 + index_pgnqty4 * 8 + 7).ToString
                .SelectedIndex = temp_3(7, index_pgnqty4)
                ' The fourth table's previous values are filled last. After this loop, every box
                ' rebuilt by this method has a stored previous value equal to its current
                ' selection.
                DataSelectedIndex_old(7, index_pgnqty4, 3) = PGNData(7, index_pgnqty4, 3).SelectedIndex
                AddHandler .SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                ' This is the last cell filled: column 12 in the current row of the fourth table.
                tblpSupportedPGN4.Controls.Add(PGNData(7, index_pgnqty4, 3), 12, index_pgnqty4)
            End With
        Next
        ' Ends the layout batch for the fourth table. All four tables now hold new boxes whose
        ' lists match the current analog input names.
        tblpSupportedPGN4.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Detaches the data-source handler from a combo box that has been taken out of its table and
    ''' disposes it, so its window handle is freed. A slot holding Nothing is skipped.
    ''' </summary>
    Private Sub ReleaseDataBox(ByVal box As ComboBox)
        ' The caller passes a slot straight from PGNData, which may hold Nothing. This check lets
        ' such a slot go on to receive a new box without error.
        If (box IsNot Nothing) Then
            ' Detaching first means nothing the box raises while it is being disposed reaches
            ' PGNData_SelectedIndexChanged.
            RemoveHandler box.SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            ' Dispose frees the box's window handle. The caller has already removed the box from
            ' its table and overwrites the array slot right after this returns.
            box.Dispose()
        End If
    End Sub

End Class
