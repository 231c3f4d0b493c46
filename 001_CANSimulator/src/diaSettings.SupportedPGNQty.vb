' Keeps four groups of editable table rows in step with four quantity spinners. It also turns
' per-filter bit patterns into a small set of shared acceptance masks. Raising a spinner adds
' rows: each new row gets a text box, combo boxes and a period box, filled from
' myParent.ConFigDevice for that group and row. Lowering a spinner takes the surplus rows'
' controls out of the table and disposes them. SupportedPGN_QTY_old holds each table's current row
' count, so only the difference is built or destroyed. verifyAndFindCANMask reads FilterBits,
' fills the caller's Mask array and a packed per-filter mask index, and returns False when the
' filters need more distinct masks than it allows.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Handles all four spinners. The sender picks the group index (0 to 3), the table and the
    ''' target count that the rest of the method works on.
    ''' </summary>
    Private Sub numSupportPGNQty_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numSupportPGNQty1.ValueChanged, numSupportPGNQty2.ValueChanged, numSupportPGNQty3.ValueChanged, numSupportPGNQty4.ValueChanged
        ' The Static array lives per form instance and holds one flag per spinner. The first
        ' ValueChanged from each spinner clears its flag and returns without touching the table,
        ' so only later changes add or remove rows.
        Static WasCalledOnce() As Boolean = {True, True, True, True}
        If sender Is numSupportPGNQty1 Then
            If WasCalledOnce(0) Then
                WasCalledOnce(0) = False
                Exit Sub
            End If
        ElseIf sender Is numSupportPGNQty2 Then
            If WasCalledOnce(1) Then
                WasCalledOnce(1) = False
                Exit Sub
            End If
        ElseIf sender Is numSupportPGNQty3 Then
            If WasCalledOnce(2) Then
                WasCalledOnce(2) = False
                Exit Sub
            End If
        ElseIf sender Is numSupportPGNQty4 Then
            If WasCalledOnce(3) Then
                WasCalledOnce(3) = False
                Exit Sub
            End If
        End If


        ' PreIterator is the group index. It is the second index of the row control arrays and the
        ' first index of the ConFigDevice arrays.
        Dim PreIterator As Integer
        Dim mytblp As TableLayoutPanel
        Dim myNum As Integer

        If sender Is numSupportPGNQty1 Then
            mytblp = tblpSupportedPGN1
            myNum = numSupportPGNQty1.Value
            PreIterator = 0
        ElseIf sender Is numSupportPGNQty2 Then
            mytblp = tblpSupportedPGN2
            myNum = numSupportPGNQty2.Value
            PreIterator = 1
        ElseIf sender Is numSupportPGNQty3 Then
            mytblp = tblpSupportedPGN3
            myNum = numSupportPGNQty3.Value
            PreIterator = 2
        ElseIf sender Is numSupportPGNQty4 Then
            mytblp = tblpSupportedPGN4
            myNum = numSupportPGNQty4.Value
            PreIterator = 3
        End If
        ' Layout is suspended while many controls are added or removed, then resumed at the end,
        ' so the table is laid out once instead of after every change.
        mytblp.SuspendLayout()

        ' Row 0's style is the template copied for every added row, so new rows share its size
        ' type and height.
        Dim myRowStyle As RowStyle = mytblp.RowStyles(0)
        ' The table height follows the spinner at 25 pixels per row. A value of 4 gives a 782 by
        ' 100 table.
        mytblp.Size = New Size(782, CType(sender, NumericUpDown).Value * 25)
        ' Only the gap between the new count and SupportedPGN_QTY_old is handled. An unchanged
        ' count alters nothing but the size.
        If (myNum > SupportedPGN_QTY_old(PreIterator)) Then
            Dim iter As Integer
            ' Rows are appended from the old count up to myNum - 1. Going from 2 to 5 builds rows
            ' 2, 3 and 4.
            For iter = SupportedPGN_QTY_old(PreIterator) To myNum - 1
                ' RowCount grows by one for each built row, so the row argument given to
                ' Controls.Add below always falls inside the grid.
                mytblp.RowCount += 1
                mytblp.RowStyles.Add(New RowStyle(myRowStyle.SizeType, myRowStyle.Height))  ' Update the defined styles

                ' Column 0 holds the editable value text, shown from the stored ConFigDevice.PGN
                ' entry and checked by SupportedPGN_Validating.
                SupportedPGN(iter, PreIterator) = New TextBox
                SupportedPGN(iter, PreIterator).Dock = DockStyle.Fill
                SupportedPGN(iter, PreIterator).TextAlign = HorizontalAlignment.Right
                ' The Name encodes row and group as iter + 32 * group, so row 5 of group 2 is
                ' named "69". The Res, Page, DLC and period controls use the same scheme and share
                ' one handler per column.
                SupportedPGN(iter, PreIterator).Name = iter + PreIterator * 32
                SupportedPGN(iter, PreIterator).Text = myParent.ConFigDevice.PGN(PreIterator, iter)
                AddHandler SupportedPGN(iter, PreIterator).Validating, AddressOf SupportedPGN_Validating
                mytblp.Controls.Add(SupportedPGN(iter, PreIterator), 0, iter)

                ' Column 1 holds priority 0 to 7. The stored PGNPrio value is used directly as the
                ' list index.
                PGNPriority(iter, PreIterator) = New ComboBox
                PGNPriority(iter, PreIterator).Items.Clear()
                PGNPriority(iter, PreIterator).Items.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7"})
                PGNPriority(iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNPrio(PreIterator, iter)
                mytblp.Controls.Add(PGNPriority(iter, PreIterator), 1, iter)

                ' Column 2 holds a 0 or 1 choice with its own change handler.
                PGNRes(iter, PreIterator) = New ComboBox
                PGNRes(iter, PreIterator).Items.Clear()
                PGNRes(iter, PreIterator).Items.AddRange(New String() {"0", "1"})
                PGNRes(iter, PreIterator).SelectedIndex = 0
                PGNRes(iter, PreIterator).Name = iter + PreIterator * 32
                ' Res and Page are not stored separately; they are read from bits 17 and 16 of the
                ' stored PGN value. A stored 65536 has only bit 16 set, giving Page 1 and Res 0.
                PGNRes(iter, PreIterator).SelectedIndex = (myParent.ConFigDevice.PGN(PreIterator, iter) >> 17) And 1
                AddHandler PGNRes(iter, PreIterator).SelectedIndexChanged, AddressOf PGNRes_SelectedIndexChanged
                mytblp.Controls.Add(PGNRes(iter, PreIterator), 2, iter)

                PGNPage(iter, PreIterator) = New ComboBox
                PGNPage(iter, PreIterator).Items.Clear()
                PGNPage(iter, PreIterator).Items.AddRange(New String() {"0", "1"})
                PGNPage(iter, PreIterator).SelectedIndex = 0
                PGNPage(iter, PreIterator).Name = iter + PreIterator * 32
                PGNPage(iter, PreIterator).SelectedIndex = (myParent.ConFigDevice.PGN(PreIterator, iter) >> 16) And 1
                AddHandler PGNPage(iter, PreIterator).SelectedIndexChanged, AddressOf PGNPage_SelectedIndexChanged
                mytblp.Controls.Add(PGNPage(iter, PreIterator), 3, iter)

                ' Column 4 lists lengths 1 to 8, so the list index is the stored length minus one.
                ' A stored 8 selects index 7.
                PGNDLC(iter, PreIterator) = New ComboBox
                PGNDLC(iter, PreIterator).Items.Clear()
                PGNDLC(iter, PreIterator).Items.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
                PGNDLC(iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNDLC(PreIterator, iter) - 1
                PGNDLC(iter, PreIterator).Name = iter + PreIterator * 32
                AddHandler PGNDLC(iter, PreIterator).SelectedIndexChanged, AddressOf PGNDLC_SelectedIndexChanged
                mytblp.Controls.Add(PGNDLC(iter, PreIterator), 4, iter)

                ' Columns 5 to 12 hold one combo per data byte, all with the same item list. Index
                ' 0 is "User Defined", indexes 1 to 10 are CDI1 to CDI10, and any later indexes
                ' are analog input names.
                PGNData(0, iter, PreIterator) = New ComboBox
                PGNData(0, iter, PreIterator).Items.Clear()
                PGNData(0, iter, PreIterator).Items.Add("User Defined")
                PGNData(0, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                ' As many analog input names are appended as cmbAnalogInputQTY's selected index,
                ' taken from row 0 of AnalogInputs_name_unit_scale_offse. With index 3, three
                ' names land at list indexes 11 to 13.
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(0, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                ' The stored choice for byte 1 is a list index. A value at or beyond the item
                ' count built above makes the ComboBox throw ArgumentOutOfRangeException.
                PGNData(0, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData1(PreIterator, iter)
                ' Data combo names use a wider scheme, 256 * group + 8 * row + byte. Group 1, row
                ' 3, byte 2 gives 282.
                PGNData(0, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 0
                ' The starting selection is recorded in DataSelectedIndex_old. The handler is
                ' attached only afterwards, so setting SelectedIndex above never reaches
                ' PGNData_SelectedIndexChanged.
                DataSelectedIndex_old(0, iter, PreIterator) = PGNData(0, iter, PreIterator).SelectedIndex
                AddHandler PGNData(0, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(0, iter, PreIterator), 5, iter)

                ' Bytes 2 to 8 repeat the byte 1 block. Each uses the next PGNDataN array, its own
                ' byte slot in the Name and the next column.
                PGNData(1, iter, PreIterator) = New ComboBox
                PGNData(1, iter, PreIterator).Items.Clear()
                PGNData(1, iter, PreIterator).Items.Add("User Defined")
                PGNData(1, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(1, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(1, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData2(PreIterator, iter)
                PGNData(1, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 1
                DataSelectedIndex_old(1, iter, PreIterator) = PGNData(1, iter, PreIterator).SelectedIndex
                AddHandler PGNData(1, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(1, iter, PreIterator), 6, iter)

                PGNData(2, iter, PreIterator) = New ComboBox
                PGNData(2, iter, PreIterator).Items.Clear()
                PGNData(2, iter, PreIterator).Items.Add("User Defined")
                PGNData(2, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(2, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(2, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData3(PreIterator, iter)
                PGNData(2, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 2
                DataSelectedIndex_old(2, iter, PreIterator) = PGNData(2, iter, PreIterator).SelectedIndex
                AddHandler PGNData(2, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(2, iter, PreIterator), 7, iter)

                PGNData(3, iter, PreIterator) = New ComboBox
                PGNData(3, iter, PreIterator).Items.Clear()
                PGNData(3, iter, PreIterator).Items.Add("User Defined")
                PGNData(3, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(3, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(3, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData4(PreIterator, iter)
                PGNData(3, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 3
                DataSelectedIndex_old(3, iter, PreIterator) = PGNData(3, iter, PreIterator).SelectedIndex
                AddHandler PGNData(3, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(3, iter, PreIterator), 8, iter)

                PGNData(4, iter, PreIterator) = New ComboBox
                PGNData(4, iter, PreIterator).Items.Clear()
                PGNData(4, iter, PreIterator).Items.Add("User Defined")
                PGNData(4, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(4, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(4, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData5(PreIterator, iter)
                PGNData(4, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 4
                DataSelectedIndex_old(4, iter, PreIterator) = PGNData(4, iter, PreIterator).SelectedIndex
                AddHandler PGNData(4, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(4, iter, PreIterator), 9, iter)

                PGNData(5, iter, PreIterator) = New ComboBox
                PGNData(5, iter, PreIterator).Items.Clear()
                PGNData(5, iter, PreIterator).Items.Add("User Defined")
                PGNData(5, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(5, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(5, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData6(PreIterator, iter)
                PGNData(5, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 5
                DataSelectedIndex_old(5, iter, PreIterator) = PGNData(5, iter, PreIterator).SelectedIndex
                AddHandler PGNData(5, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(5, iter, PreIterator), 10, iter)

                PGNData(6, iter, PreIterator) = New ComboBox
                PGNData(6, iter, PreIterator).Items.Clear()
                PGNData(6, iter, PreIterator).Items.Add("User Defined")
                PGNData(6, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(6, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(6, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData7(PreIterator, iter)
                PGNData(6, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 6
                DataSelectedIndex_old(6, iter, PreIterator) = PGNData(6, iter, PreIterator).SelectedIndex
                AddHandler PGNData(6, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(6, iter, PreIterator), 11, iter)

                PGNData(7, iter, PreIterator) = New ComboBox
                PGNData(7, iter, PreIterator).Items.Clear()
                PGNData(7, iter, PreIterator).Items.Add("User Defined")
                PGNData(7, iter, PreIterator).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
                If (cmbAnalogInputQTY.SelectedIndex > 0) Then
                    For i1 = 0 To (cmbAnalogInputQTY.SelectedIndex - 1)
                        PGNData(7, iter, PreIterator).Items.Add(AnalogInputs_name_unit_scale_offse(0, i1).Text)
                    Next
                End If
                PGNData(7, iter, PreIterator).SelectedIndex = myParent.ConFigDevice.PGNData8(PreIterator, iter)
                PGNData(7, iter, PreIterator).Name = 256 * PreIterator + iter * 8 + 7
                DataSelectedIndex_old(7, iter, PreIterator) = PGNData(7, iter, PreIterator).SelectedIndex
                AddHandler PGNData(7, iter, PreIterator).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
                mytblp.Controls.Add(PGNData(7, iter, PreIterator), 12, iter)

                ' Column 13 holds the period text, taken from ConFigDevice.PGNRate and checked by
                ' PGNTransmitPeriods_Validating.
                PGNTransmitPeriods(iter, PreIterator) = New TextBox
                PGNTransmitPeriods(iter, PreIterator).Dock = DockStyle.Fill
                PGNTransmitPeriods(iter, PreIterator).TextAlign = HorizontalAlignment.Right
                PGNTransmitPeriods(iter, PreIterator).Name = iter + PreIterator * 32
                PGNTransmitPeriods(iter, PreIterator).Text = myParent.ConFigDevice.PGNRate(PreIterator, iter)
                AddHandler PGNTransmitPeriods(iter, PreIterator).Validating, AddressOf PGNTransmitPeriods_Validating
                mytblp.Controls.Add(PGNTransmitPeriods(iter, PreIterator), 13, iter)
            Next
            ' Recording the new count makes the next change build only rows beyond it.
            SupportedPGN_QTY_old(PreIterator) = myNum
        ElseIf myNum < SupportedPGN_QTY_old(PreIterator) Then
            Dim iter As Integer
            ' When shrinking, RowCount is cut first. The controls of rows myNum through the old
            ' count minus one are then removed from the last row to the first.
            mytblp.RowCount = myNum
            For iter = SupportedPGN_QTY_old(PreIterator) - 1 To myNum Step -1
                mytblp.Controls.Remove(SupportedPGN(iter, PreIterator))
                mytblp.Controls.Remove(PGNPriority(iter, PreIterator))
                mytblp.Controls.Remove(PGNRes(iter, PreIterator))
                mytblp.Controls.Remove(PGNPage(iter, PreIterator))
                mytblp.Controls.Remove(PGNDLC(iter, PreIterator))
                mytblp.Controls.Remove(PGNData(0, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(1, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(2, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(3, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(4, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(5, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(6, iter, PreIterator))
                mytblp.Controls.Remove(PGNData(7, iter, PreIterator))
                mytblp.Controls.Remove(PGNTransmitPeriods(iter, PreIterator))
                ' Each control is disposed after leaving the table. Its array slot keeps the
                ' disposed reference until a later grow stores a new control there.
                SupportedPGN(iter, PreIterator).Dispose()
                PGNPriority(iter, PreIterator).Dispose()
                PGNRes(iter, PreIterator).Dispose()
                PGNPage(iter, PreIterator).Dispose()
                PGNDLC(iter, PreIterator).Dispose()
                PGNData(0, iter, PreIterator).Dispose()
                PGNData(1, iter, PreIterator).Dispose()
                PGNData(2, iter, PreIterator).Dispose()
                PGNData(3, iter, PreIterator).Dispose()
                PGNData(4, iter, PreIterator).Dispose()
                PGNData(5, iter, PreIterator).Dispose()
                PGNData(6, iter, PreIterator).Dispose()
                PGNData(7, iter, PreIterator).Dispose()
                PGNTransmitPeriods(iter, PreIterator).Dispose()
            Next
            ' Storing the reduced count means a later grow rebuilds the removed rows with fresh
            ' controls and values from ConFigDevice.
            SupportedPGN_QTY_old(PreIterator) = myNum
        End If
        mytblp.ResumeLayout()
        ' The horizontal scrollbar is hidden after layout resumes; the table width stays fixed at
        ' 782.
        mytblp.HorizontalScroll.Visible = False
    End Sub


    ''' <summary>
    ''' Collects the masks the enabled filters need. Each filter is a row of FilterBits cells, where
    ''' "x" or "X" means don't care. A mask bit is 1 where the cell is not x and 0 where it is, and
    ''' filters with equal patterns share one mask. Returns True with Mask filled and FilterUseMask
    ''' holding each filter's mask index in two bits, or False when a fourth distinct mask would be
    ''' needed.
    ''' </summary>
    Private Function verifyAndFindCANMask(ByRef Mask() As UInt32, ByRef FilterUseMask As UInt32) As Boolean
        Dim jter, mask_index, max_mask_index As Integer

        jter = 0
        ' 29 bits are used by default and 11 when rdo11BitsCANID is checked. Only bits 0 to
        ' max_mask_index - 1 are written or compared.
        max_mask_index = 29
        If (rdo11BitsCANID.Checked = True) Then max_mask_index = 11


        ' FilterUseMask is rebuilt from zero by addition. Mask entries are not cleared first, but
        ' every used bit of a saved mask is explicitly set or cleared below.
        FilterUseMask = 0


        ' Filters 0 through cmbFilterQTY.SelectedIndex are processed, so a selected index of 0
        ' means a single filter.
        For iter = 0 To cmbFilterQTY.SelectedIndex
            If (jter > 0) Then    'Find mask
                Dim MaskFound As Boolean
                MaskFound = False
                ' Each mask saved so far is tried in turn; jter is the count of saved masks.
                For mask_index = 0 To jter - 1
                    Dim bit_index As Integer
                    ' A mask matches only if every bit agrees: an x cell needs a 0 mask bit, and
                    ' any other cell needs a 1. The first disagreement leaves this loop. Agreeing
                    ' through the last bit records the match.
                    For bit_index = 0 To max_mask_index - 1
                        If ((Trim(FilterBits(iter, bit_index).Text) = "x") OrElse (Trim(FilterBits(iter, bit_index).Text) = "X")) Then
                            If ((Mask(mask_index) And (1 << bit_index)) <> 0) Then
                                Exit For
                            ElseIf (bit_index = (max_mask_index - 1)) Then
                                MaskFound = True
                                ' The matching mask's index goes into this filter's two-bit slot
                                ' at bit 2 * iter. Filter 2 using mask 1 adds 1 << 4, which is 16.
                                FilterUseMask = FilterUseMask + (CUInt(mask_index) << (2 * iter))
                                Exit For
                            End If
                        Else
                            If ((Mask(mask_index) And (1 << bit_index)) <> (1 << bit_index)) Then
                                Exit For
                            ElseIf (bit_index = (max_mask_index - 1)) Then
                                MaskFound = True
                                FilterUseMask = FilterUseMask + (CUInt(mask_index) << (2 * iter))
                                Exit For
                            End If
                        End If
                    Next
                    ' The first matching mask wins, so repeated patterns always reuse the lowest
                    ' matching index.
                    If MaskFound Then Exit For
                Next

                If (MaskFound = False) Then
                    ' Three masks are the limit. With masks 0 to 2 saved, a filter matching none
                    ' makes the function return False, leaving Mask and FilterUseMask partly
                    ' filled.
                    If jter > 2 Then
                        verifyAndFindCANMask = False
                        Exit Function
                    End If
                    'Save new mask
                    For i = 0 To (max_mask_index - 1)
                        If ((Trim(FilterBits(iter, i).Text) = "x") OrElse (Trim(FilterBits(iter, i).Text) = "X")) Then
                            Mask(jter) = Mask(jter) And Not (1 << i)
                        Else
                            Mask(jter) = Mask(jter) Or (1 << i)
                        End If

                    Next
                    ' The new mask's index is its position jter. With filter 1 matching filter 0
                    ' and filter 2 differing, FilterUseMask ends as 0 + 0 + (1 << 4) = 16, with
                    ' two masks saved.
                    FilterUseMask = FilterUseMask + (CUInt(jter) << (2 * iter))
                    jter = jter + 1

                End If
            Else             'First mask is always saved
                'Save new mask
                For i = 0 To (max_mask_index - 1)
                    If ((Trim(FilterBits(iter, i).Text) = "x") OrElse (Trim(FilterBits(iter, i).Text) = "X")) Then
                        Mask(jter) = Mask(jter) And Not (1 << i)
                    Else
                        Mask(jter) = Mask(jter) Or (1 << i)
                    End If
                Next

                ' Filter 0 always gets mask 0, so its two-bit slot adds nothing, and jter becomes
                ' 1.
                FilterUseMask = FilterUseMask + (CUInt(jter) << (2 * iter))
                jter = jter + 1
            End If
        Next


        ' Reaching here means every filter fit within the three-mask limit.
        Return True

    End Function

End Class
