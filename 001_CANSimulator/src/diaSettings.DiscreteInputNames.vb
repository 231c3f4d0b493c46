Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all 160 selectors (4 grids × 10 rows × 4 columns) so their lists show the current
    ''' input names, keeping each earlier choice where it still fits. The selectors are replaced
    ''' with new controls rather than edited in place.
    ''' </summary>
    Private Sub DiscreteInputNameLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' i and k both run from 0 to 9 over the ten rows of each grid. j runs only over the named
        ' inputs, so its range follows the current quantity.
        Dim i As Integer, j As Integer, k As Integer
        ' TempArray is built once and given to all 160 new selectors. Every selector therefore
        ' offers the same entries in the same order, and an index means the same input in every
        ' grid.
        Dim TempArray() As String
        ' DINNumber is indexed exactly like CombinedDiecreteInput_Byte: column within the row (0
        ' to 3), then row (0 to 9), then grid (0 to 3). DINNumber(a, b, c) holds the saved choice
        ' of the selector in that same slot.
        Dim DINNumber(,,) As Integer


        ' Gives the analog quantity a selection. This needs at least one item in
        ' cmbAnalogInputQTY, or setting index 0 throws.
        If (cmbAnalogInputQTY.SelectedIndex = -1) Then
            ' This runs before the lists are built, whether or not a digital quantity is set. An
            ' analog quantity that is already chosen is left as it is.
            cmbAnalogInputQTY.SelectedIndex = 0
        End If

        ' The selected index of cmbDigitalInputQty is used as the number of named inputs, n. ReDim
        ' sets the upper bound to n, so the list holds n + 1 entries: "Undefined" and then n
        ' names. With nothing selected, the list is only "Undefined".
        If (cmbDigitalInputQty.SelectedIndex <> -1) Then
            ' ReDim builds a fresh local array here. For example, a selected index of 4 gives
            ' TempArray(0) to TempArray(4), which is five entries.
            ReDim TempArray(cmbDigitalInputQty.SelectedIndex)
        Else
            ' This is a single slot, filled with "Undefined" just below, so selectors rebuilt with
            ' no quantity chosen still have one entry to show.
            ReDim TempArray(0)
        End If

        ' Entry 0 is fixed, so a selector at index 0 always means that no input is assigned. The
        ' zeros that DINNumber starts with restore exactly that choice.
        TempArray(0) = "Undefined"

        ' For example, index 3 copies DiscreteInputs_name(0) to (2) into entries 1 to 3.
        ' DiscreteInputs_name must hold at least n boxes.
        If (cmbDigitalInputQty.SelectedIndex > 0) Then
            For j = 0 To cmbDigitalInputQty.SelectedIndex - 1
                ' The offset of one ties index to input: a selector at index s > 0 names the input
                ' whose box is DiscreteInputs_name(s - 1). The texts are read now, so names typed
                ' after this call reach the selectors only on the next call.
                TempArray(j + 1) = DiscreteInputs_name(j).Text
            Next
        End If

        ' Saved selections, in the same layout as the selector array. They must be read before the
        ' selectors are replaced below, because the new controls start with no selection.
        ReDim DINNumber(3, 9, 3)
        ' Each pass saves row k of every grid. The first array index is the column in the row and
        ' the third is the grid, so one pass reads up to 16 selectors.
        For k = 0 To 9
            ' A selector not yet created keeps the default 0, so it comes back as "Undefined".
            If Not (CombinedDiecreteInput_Byte(0, k, 0) Is Nothing) Then
                DINNumber(0, k, 0) = CombinedDiecreteInput_Byte(0, k, 0).SelectedIndex
                ' Clamp so the index fits the new list of n + 1 entries, since setting
                ' SelectedIndex past the last item throws. An out-of-range choice moves to the
                ' last name, not to "Undefined": a saved index of 5 with n now 3 becomes 3. A
                ' selector with no selection (-1) stays -1. With no quantity selected, n is -1, so
                ' every saved index from an existing selector becomes -1, and those selectors come
                ' back with no selection.
                If (DINNumber(0, k, 0) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(0, k, 0) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            ' This is the same read and clamp for column 1 of grid 0. The blocks below repeat it
            ' for columns 2 and 3, and then for grids 1, 2 and 3 in turn.
            If Not (CombinedDiecreteInput_Byte(1, k, 0) Is Nothing) Then
                DINNumber(1, k, 0) = CombinedDiecreteInput_Byte(1, k, 0).SelectedIndex
                If (DINNumber(1, k, 0) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(1, k, 0) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(2, k, 0) Is Nothing) Then
                DINNumber(2, k, 0) = CombinedDiecreteInput_Byte(2, k, 0).SelectedIndex
                If (DINNumber(2, k, 0) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(2, k, 0) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(3, k, 0) Is Nothing) Then
                DINNumber(3, k, 0) = CombinedDiecreteInput_Byte(3, k, 0).SelectedIndex
                If (DINNumber(3, k, 0) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(3, k, 0) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            ' Grid 1 (third index 1) starts here and is read column by column, as grid 0 was.
            If Not (CombinedDiecreteInput_Byte(0, k, 1) Is Nothing) Then
                DINNumber(0, k, 1) = CombinedDiecreteInput_Byte(0, k, 1).SelectedIndex
                If (DINNumber(0, k, 1) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(0, k, 1) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(1, k, 1) Is Nothing) Then
                DINNumber(1, k, 1) = CombinedDiecreteInput_Byte(1, k, 1).SelectedIndex
                If (DINNumber(1, k, 1) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(1, k, 1) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(2, k, 1) Is Nothing) Then
                DINNumber(2, k, 1) = CombinedDiecreteInput_Byte(2, k, 1).SelectedIndex
                If (DINNumber(2, k, 1) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(2, k, 1) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(3, k, 1) Is Nothing) Then
                DINNumber(3, k, 1) = CombinedDiecreteInput_Byte(3, k, 1).SelectedIndex
                If (DINNumber(3, k, 1) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(3, k, 1) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            ' Grid 2 (third index 2), columns 0 to 3, with the same read and clamp.
            If Not (CombinedDiecreteInput_Byte(0, k, 2) Is Nothing) Then
                DINNumber(0, k, 2) = CombinedDiecreteInput_Byte(0, k, 2).SelectedIndex
                If (DINNumber(0, k, 2) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(0, k, 2) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(1, k, 2) Is Nothing) Then
                DINNumber(1, k, 2) = CombinedDiecreteInput_Byte(1, k, 2).SelectedIndex
                If (DINNumber(1, k, 2) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(1, k, 2) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(2, k, 2) Is Nothing) Then
                DINNumber(2, k, 2) = CombinedDiecreteInput_Byte(2, k, 2).SelectedIndex
                If (DINNumber(2, k, 2) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(2, k, 2) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(3, k, 2) Is Nothing) Then
                DINNumber(3, k, 2) = CombinedDiecreteInput_Byte(3, k, 2).SelectedIndex
                If (DINNumber(3, k, 2) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(3, k, 2) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            ' Grid 3, the last of the four, columns 0 to 3.
            If Not (CombinedDiecreteInput_Byte(0, k, 3) Is Nothing) Then
                DINNumber(0, k, 3) = CombinedDiecreteInput_Byte(0, k, 3).SelectedIndex
                If (DINNumber(0, k, 3) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(0, k, 3) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(1, k, 3) Is Nothing) Then
                DINNumber(1, k, 3) = CombinedDiecreteInput_Byte(1, k, 3).SelectedIndex
                If (DINNumber(1, k, 3) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(1, k, 3) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(2, k, 3) Is Nothing) Then
                DINNumber(2, k, 3) = CombinedDiecreteInput_Byte(2, k, 3).SelectedIndex
                If (DINNumber(2, k, 3) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(2, k, 3) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
            If Not (CombinedDiecreteInput_Byte(3, k, 3) Is Nothing) Then
                DINNumber(3, k, 3) = CombinedDiecreteInput_Byte(3, k, 3).SelectedIndex
                If (DINNumber(3, k, 3) > cmbDigitalInputQty.SelectedIndex) Then
                    DINNumber(3, k, 3) = cmbDigitalInputQty.SelectedIndex
                End If
            End If
        Next

        ' Layout is suspended on all four tables so the removals and additions are laid out once
        ' per table at ResumeLayout, not after each change.
        tblpCombinedDIN1.SuspendLayout()
        tblpCombinedDIN2.SuspendLayout()
        tblpCombinedDIN3.SuspendLayout()
        tblpCombinedDIN4.SuspendLayout()
        ' Each pass rebuilds row i in all four tables before moving on to the next row. The third
        ' array index picks the table: 0 for tblpCombinedDIN1 up to 3 for tblpCombinedDIN4.
        For i = 0 To 9
            ' The old selector must leave the table before its array slot is overwritten. After
            ' that, this code keeps no reference to remove it with.
            tblpCombinedDIN1.Controls.Remove(CombinedDiecreteInput_Byte(0, i, 0))
            ' Columns 1 to 3 of the same row leave the first table in turn. All four selectors are
            ' removed before any of them is disposed or replaced.
            tblpCombinedDIN1.Controls.Remove(CombinedDiecreteInput_Byte(1, i, 0))
            tblpCombinedDIN1.Controls.Remove(CombinedDiecreteInput_Byte(2, i, 0))
            tblpCombinedDIN1.Controls.Remove(CombinedDiecreteInput_Byte(3, i, 0))
            ' The checks matter on the first call, when the slots are still Nothing and calling
            ' Dispose would throw a NullReferenceException. Disposing a removed selector releases
            ' its window handle now, rather than leaving that to the garbage collector.
            If Not (CombinedDiecreteInput_Byte(0, i, 0) Is Nothing) Then CombinedDiecreteInput_Byte(0, i, 0).Dispose()
            If Not (CombinedDiecreteInput_Byte(1, i, 0) Is Nothing) Then CombinedDiecreteInput_Byte(1, i, 0).Dispose()
            If Not (CombinedDiecreteInput_Byte(2, i, 0) Is Nothing) Then CombinedDiecreteInput_Byte(2, i, 0).Dispose()
            If Not (CombinedDiecreteInput_Byte(3, i, 0) Is Nothing) Then CombinedDiecreteInput_Byte(3, i, 0).Dispose()
            ' The new selectors start with no items and no selection. This method attaches no
            ' event handlers to them, so nothing wired to the old controls carries over.
            CombinedDiecreteInput_Byte(0, i, 0) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 0) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 0) = New ComboBox
            ' All four slots of row i in grid 0 now hold fresh controls that are not yet in the
            ' table. The Add calls below place them.
            CombinedDiecreteInput_Byte(3, i, 0) = New ComboBox


            ' DropDownList limits the choice to the listed entries, so the selected index always
            ' means "Undefined" or one named input.
            CombinedDiecreteInput_Byte(0, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 0).Items.Clear()
            ' After AddRange, each selector holds n + 1 entries, the same as TempArray. For n = 3
            ' that is "Undefined" and three names, at indices 0 to 3.
            CombinedDiecreteInput_Byte(0, i, 0).Items.AddRange(TempArray)
            ' Set only after AddRange, because the index must fall within the items already added.
            CombinedDiecreteInput_Byte(0, i, 0).SelectedIndex = DINNumber(0, i, 0)

            ' Column 1 of row i in grid 0 gets the same style, list and saved index as column 0.
            CombinedDiecreteInput_Byte(1, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 0).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(1, i, 0).SelectedIndex = DINNumber(1, i, 0)

            CombinedDiecreteInput_Byte(2, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 0).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(2, i, 0).SelectedIndex = DINNumber(2, i, 0)

            CombinedDiecreteInput_Byte(3, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 0).Items.AddRange(TempArray)
            ' A saved -1 leaves this selector blank, while 0 shows "Undefined". The clamp above
            ' ensures that no index past the last entry reaches this line.
            CombinedDiecreteInput_Byte(3, i, 0).SelectedIndex = DINNumber(3, i, 0)

            ' Each row fills table columns 1 to 4. This code places nothing in column 0.
            tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(0, i, 0), 1, i)
            ' The table column is always the first array index plus one, and the row is taken
            ' straight from i.
            tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(1, i, 0), 2, i)
            tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(2, i, 0), 3, i)
            ' For example, CombinedDiecreteInput_Byte(3, 5, 0) lands in tblpCombinedDIN1 at column
            ' 4, row 5.
            tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(3, i, 0), 4, i)

            ' The same rebuild for the second grid, array index 1.
            tblpCombinedDIN2.Controls.Remove(CombinedDiecreteInput_Byte(0, i, 1))
            tblpCombinedDIN2.Controls.Remove(CombinedDiecreteInput_Byte(1, i, 1))
            tblpCombinedDIN2.Controls.Remove(CombinedDiecreteInput_Byte(2, i, 1))
            tblpCombinedDIN2.Controls.Remove(CombinedDiecreteInput_Byte(3, i, 1))
            If Not (CombinedDiecreteInput_Byte(0, i, 1) Is Nothing) Then CombinedDiecreteInput_Byte(0, i, 1).Dispose()
            If Not (CombinedDiecreteInput_Byte(1, i, 1) Is Nothing) Then CombinedDiecreteInput_Byte(1, i, 1).Dispose()
            If Not (CombinedDiecreteInput_Byte(2, i, 1) Is Nothing) Then CombinedDiecreteInput_Byte(2, i, 1).Dispose()
            If Not (CombinedDiecreteInput_Byte(3, i, 1) Is Nothing) Then CombinedDiecreteInput_Byte(3, i, 1).Dispose()
            ' These are the empty replacement selectors for row i of grid 1, built the same way as
            ' those for grid 0.
            CombinedDiecreteInput_Byte(0, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 1) = New ComboBox


            ' Every step from here to the Add calls matches grid 0. A change to one grid's setup
            ' must be copied to the other three to keep the grids alike.
            CombinedDiecreteInput_Byte(0, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 1).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(0, i, 1).SelectedIndex = DINNumber(0, i, 1)

            CombinedDiecreteInput_Byte(1, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 1).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(1, i, 1).SelectedIndex = DINNumber(1, i, 1)

            CombinedDiecreteInput_Byte(2, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 1).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(2, i, 1).SelectedIndex = DINNumber(2, i, 1)

            CombinedDiecreteInput_Byte(3, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 1).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(3, i, 1).SelectedIndex = DINNumber(3, i, 1)

            ' These go into table columns 1 to 4 of tblpCombinedDIN2, again in row i.
            tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(0, i, 1), 1, i)
            tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(1, i, 1), 2, i)
            tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(2, i, 1), 3, i)
            tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(3, i, 1), 4, i)

            ' The same rebuild for the third grid, array index 2.
            tblpCombinedDIN3.Controls.Remove(CombinedDiecreteInput_Byte(0, i, 2))
            tblpCombinedDIN3.Controls.Remove(CombinedDiecreteInput_Byte(1, i, 2))
            tblpCombinedDIN3.Controls.Remove(CombinedDiecreteInput_Byte(2, i, 2))
            tblpCombinedDIN3.Controls.Remove(CombinedDiecreteInput_Byte(3, i, 2))
            If Not (CombinedDiecreteInput_Byte(0, i, 2) Is Nothing) Then CombinedDiecreteInput_Byte(0, i, 2).Dispose()
            If Not (CombinedDiecreteInput_Byte(1, i, 2) Is Nothing) Then CombinedDiecreteInput_Byte(1, i, 2).Dispose()
            If Not (CombinedDiecreteInput_Byte(2, i, 2) Is Nothing) Then CombinedDiecreteInput_Byte(2, i, 2).Dispose()
            If Not (CombinedDiecreteInput_Byte(3, i, 2) Is Nothing) Then CombinedDiecreteInput_Byte(3, i, 2).Dispose()
            ' These are the replacement selectors for row i of grid 2.
            CombinedDiecreteInput_Byte(0, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 2) = New ComboBox


            CombinedDiecreteInput_Byte(0, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 2).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(0, i, 2).SelectedIndex = DINNumber(0, i, 2)

            CombinedDiecreteInput_Byte(1, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 2).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(1, i, 2).SelectedIndex = DINNumber(1, i, 2)

            CombinedDiecreteInput_Byte(2, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 2).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(2, i, 2).SelectedIndex = DINNumber(2, i, 2)

            CombinedDiecreteInput_Byte(3, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 2).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(3, i, 2).SelectedIndex = DINNumber(3, i, 2)

            ' CombinedDiecreteInput_Byte(a, i, 2) goes into tblpCombinedDIN3 at column a + 1, row
            ' i.
            tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(0, i, 2), 1, i)
            tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(1, i, 2), 2, i)
            tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(2, i, 2), 3, i)
            tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(3, i, 2), 4, i)

            ' The same rebuild for the fourth grid, array index 3.
            tblpCombinedDIN4.Controls.Remove(CombinedDiecreteInput_Byte(0, i, 3))
            tblpCombinedDIN4.Controls.Remove(CombinedDiecreteInput_Byte(1, i, 3))
            tblpCombinedDIN4.Controls.Remove(CombinedDiecreteInput_Byte(2, i, 3))
            tblpCombinedDIN4.Controls.Remove(CombinedDiecreteInput_Byte(3, i, 3))
            If Not (CombinedDiecreteInput_Byte(0, i, 3) Is Nothing) Then CombinedDiecreteInput_Byte(0, i, 3).Dispose()
            If Not (CombinedDiecreteInput_Byte(1, i, 3) Is Nothing) Then CombinedDiecreteInput_Byte(1, i, 3).Dispose()
            If Not (CombinedDiecreteInput_Byte(2, i, 3) Is Nothing) Then CombinedDiecreteInput_Byte(2, i, 3).Dispose()
            If Not (CombinedDiecreteInput_Byte(3, i, 3) Is Nothing) Then CombinedDiecreteInput_Byte(3, i, 3).Dispose()
            ' These are the replacement selectors for row i of grid 3, the last grid.
            CombinedDiecreteInput_Byte(0, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 3) = New ComboBox


            CombinedDiecreteInput_Byte(0, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 3).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(0, i, 3).SelectedIndex = DINNumber(0, i, 3)

            CombinedDiecreteInput_Byte(1, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 3).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(1, i, 3).SelectedIndex = DINNumber(1, i, 3)

            CombinedDiecreteInput_Byte(2, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 3).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(2, i, 3).SelectedIndex = DINNumber(2, i, 3)

            CombinedDiecreteInput_Byte(3, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 3).Items.AddRange(TempArray)
            CombinedDiecreteInput_Byte(3, i, 3).SelectedIndex = DINNumber(3, i, 3)

            ' After these placements, row i is complete in all four tables, and the loop moves on
            ' to row i + 1.
            tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(0, i, 3), 1, i)
            tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(1, i, 3), 2, i)
            tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(2, i, 3), 3, i)
            tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(3, i, 3), 4, i)
        Next
        ' Each ResumeLayout pairs with a SuspendLayout above. Leaving one out keeps that table's
        ' layout suspended.
        tblpCombinedDIN1.ResumeLayout()
        ' The remaining tables resume in the order they were suspended. Each one lays out its
        ' forty new selectors once, here.
        tblpCombinedDIN2.ResumeLayout()
        tblpCombinedDIN3.ResumeLayout()
        tblpCombinedDIN4.ResumeLayout()
    End Sub


End Class
