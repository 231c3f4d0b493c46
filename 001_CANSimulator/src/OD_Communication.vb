' Shows one section of a CANopen-style object dictionary as an editable grid, one tab per device,
' with columns for index, sub-index, name, type, value and access. The constructor takes the
' parent's table for the chosen section, builds each row's controls and fills them from device 0.
' Load then places the controls in the table layout, and a tab change calls updateDisplay to
' refill the grid from the selected device. Validating and change handlers parse edits, apply the
' section's range rules, write into the table the parent holds and copy the result to the other
' open windows of the same section. Two shared helpers turn live digital and analog inputs into
' the raw numbers shown in the manufacturer section.
Imports System.ComponentModel
''' <summary>
''' All instances share myParent and read and write the same parent tables. An edit made in one
''' window reaches the others only through the mirroring loops in the handlers, which find them
''' among the parent's MDI children.
''' </summary>
Public Class OD_Communication
    ''' <summary>
    ''' Labels by row and column: column 2 holds the name, column 4 a value that cannot be typed
    ''' over, and columns 0, 1, 3 and 5 hold index, sub-index, type and access. A label exists for
    ''' every cell even where a text box or combo box is placed instead, and it is still written to.
    ''' </summary>
    Dim lblCell(,) As Label
    ''' <summary>
    ''' Editable value box per row, placed in column 4 for rows the user may edit. It is Friend so
    ''' that other windows of this class can set its text when they mirror an edit.
    ''' </summary>
    Friend txtCellValue() As TextBox
    ''' <summary>
    ''' Created only for the manufacturer section, where the index column is editable.
    ''' </summary>
    Dim txtIndexValue() As TextBox
    ''' <summary>
    ''' Created only for the manufacturer section. cmbCellValue lists the parent's digital or analog
    ''' input names for a row that maps a live input. cmbType offers Bool, uint8 and uint16, and its
    ''' selected index equals the row's Type code.
    ''' </summary>
    Dim cmbCellValue(), cmbType() As ComboBox
    ''' <summary>
    ''' Shared field: every window and both shared helpers use the parent passed to the most recent
    ''' constructor call.
    ''' </summary>
    Shared myParent As frmPCUtility

    ''' <summary>
    ''' The constructor takes the row count from its argument; updateDisplay resets it from the
    ''' table's second dimension.
    ''' </summary>
    Dim RowCount As Integer
    ''' <summary>
    ''' The parent's table for this section, indexed by device (the selected tab) and row. Writes
    ''' through it change the parent's array, so other windows and the parent see them.
    ''' </summary>
    Dim myOD(,) As OD_Item_Struct
    ''' <summary>
    ''' Section selector, following the table each case assigns: 0 communication profile, 1 RPDO
    ''' communication, 2 RPDO mapping, 3 TPDO communication, 4 TPDO mapping, 5 manufacturer objects.
    ''' Other windows read it to decide whether to mirror an edit.
    ''' </summary>
    Friend OD_type As Integer

    ''' <summary>
    ''' Refreshes only the value column from live data, without rebuilding the grid, for the device
    ''' on the selected tab. In the manufacturer section it recomputes digital-input, high-speed
    ''' TPDO and debug rows. In the communication profile it rewrites a fixed set of rows from the
    ''' stored values. Other sections are left as they are.
    ''' </summary>
    Sub updataMfgRealTimeOD()
        If OD_type = 5 Then
            ' The Nothing checks below skip any row whose value label has not been created yet.
            For i As Integer = 0 To RowCount - 1
                ' For digital-input rows, Type 0 shows the state of the one input numbered by
                ' Value4Integer. Types 1 and 2 pack the inputs named by the digit string in
                ' Value4String.
                If myOD(TabControl1.SelectedIndex, i).IsDigitalInput Then
                    If myOD(TabControl1.SelectedIndex, i).Type = 0 Then
                        If lblCell(i, 4) IsNot Nothing Then
                            lblCell(i, 4).Text = IIf(myParent.DigitalInput_g(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer) = True, "True", "False")
                        End If
                    ElseIf myOD(TabControl1.SelectedIndex, i).Type = 1 Then
                        If lblCell(i, 4) IsNot Nothing Then
                            ' getDigitalInput puts the first character in the highest bit, so
                            ' masking with &HFF keeps the bits of the last eight characters. For a
                            ' ten-digit string, the first two characters' inputs drop out.
                            lblCell(i, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4String) And &HFF).ToString("X2")
                        End If
                    ElseIf myOD(TabControl1.SelectedIndex, i).Type = 2 Then
                        If lblCell(i, 4) IsNot Nothing Then
                            lblCell(i, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4String) And &HFFFF).ToString("X4")
                        End If
                    End If
                ElseIf myOD(TabControl1.SelectedIndex, i).HighSpeedTPDO Then
                    If lblCell(i, 4) IsNot Nothing Then
                        If myOD(TabControl1.SelectedIndex, i).Type = 1 Then '8-bit input
                            ' X2, X4 and X8 pad to at least 2, 4 or 8 hex digits. For example, 10
                            ' becomes "0x0A", and 4660 formatted with X8 becomes "0x00001234".
                            lblCell(i, 4).Text = "0x" + getAnalogRawInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("X2")
                        ElseIf myOD(TabControl1.SelectedIndex, i).Type = 2 Then '16-bit input
                            lblCell(i, 4).Text = "0x" + getAnalogRawInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("X4")
                        ElseIf myOD(TabControl1.SelectedIndex, i).Type = 3 Then '32-bit input
                            lblCell(i, 4).Text = "0x" + getAnalogRawInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("X8")
                        ElseIf myOD(TabControl1.SelectedIndex, i).Type = 4 Then '8-bit Integer input
                            lblCell(i, 4).Text = "0x" + getAnalogRawInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("X2")
                        ElseIf myOD(TabControl1.SelectedIndex, i).Type = 5 Then '16-bit Integer input
                            lblCell(i, 4).Text = "0x" + getAnalogRawInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("X4")
                        ElseIf myOD(TabControl1.SelectedIndex, i).Type = 6 Then '32-bit Integer input
                            lblCell(i, 4).Text = "0x" + getAnalogRawInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("X8")
                        ElseIf myOD(TabControl1.SelectedIndex, i).Type = 7 Then 'REAL32
                            lblCell(i, 4).Text = myParent.AnalogInput_g(TabControl1.SelectedIndex,
                                                                             myOD(TabControl1.SelectedIndex, i).Value4Integer).ToString("F3")
                        End If
                    End If
                ElseIf InStr(myOD(TabControl1.SelectedIndex, i).Name, "DebugSng", CompareMethod.Text) = 1 Then
                    ' The eight characters of the DebugSng prefix are dropped, so DebugSng3 leaves
                    ' "3" and reads DebugSng(3). An empty or non-numeric remainder makes the
                    ' conversion throw.
                    Dim strTemp As String = myOD(TabControl1.SelectedIndex, i).Name.Substring(8)
                    Dim iNum As Integer
                    Try
                        iNum = Convert.ToInt16(strTemp)
                    Catch ex As Exception
                        ' The row is skipped and its label keeps the text it had before.
                        Continue For
                    End Try

                    If lblCell(i, 4) IsNot Nothing Then lblCell(i, 4).Text = myParent.DebugSng(iNum).ToString("F3")
                ElseIf InStr(myOD(TabControl1.SelectedIndex, i).Name, "Debug", CompareMethod.Text) = 1 Then
                    ' The five characters of the Debug prefix are dropped, so Debug12 reads
                    ' Debug(12), shown as four hex digits.
                    Dim strTemp As String = myOD(TabControl1.SelectedIndex, i).Name.Substring(5)
                    Dim iNum As Integer
                    Try
                        iNum = Convert.ToInt16(strTemp)
                    Catch ex As Exception
                        Continue For
                    End Try

                    If lblCell(i, 4) IsNot Nothing Then lblCell(i, 4).Text = "0x" + myParent.Debug(iNum).ToString("X4")

                End If
            Next
        ElseIf OD_type = 0 Then
            ' Communication-profile refresh: rows 1 and 2 are written to their labels with two hex
            ' digits and rows 3 to 6 with four. Rows 7, 8 and 14 are written to their edit boxes.
            For i As Integer = 1 To 6
                'technically we only update Node-Id, NMT-State, Consumer Heartboeat time, COB-ID SYNC, SYNC Window Length, Com cycle Period in uS
                If i = 1 OrElse i = 2 Then
                    lblCell(i, 4).Text = "0x" + myOD(TabControl1.SelectedIndex, i).Value4Integer.ToString("X2")
                Else
                    lblCell(i, 4).Text = "0x" + myOD(TabControl1.SelectedIndex, i).Value4Integer.ToString("X4")
                End If
            Next

            ' Rows 7 and 8 use eight hex digits, for example 128 becomes "0x00000080".
            For i As Integer = 7 To 8
                'technically we only update Node-Id, NMT-State, Consumer Heartboeat time, COB-ID SYNC, SYNC Window Length, Com cycle Period in uS
                txtCellValue(i).Text = "0x" + myOD(TabControl1.SelectedIndex, i).Value4Integer.ToString("X8")
            Next

            txtCellValue(14).Text = "0x" + myOD(TabControl1.SelectedIndex, 14).Value4Integer.ToString("X4")


        End If
    End Sub

    ''' <summary>
    ''' Refills each row for the device on the selected tab. It fetches the section's table from the
    ''' parent again, sets each row's enabled state from Deleted, then writes columns 0 to 5 in
    ''' order. For manufacturer digital rows it swaps the column-2 control when the type differs
    ''' from the one shown for the previous tab. The tab-change handler calls it before updating
    ''' TabIndex_old, and that comparison depends on this order.
    ''' </summary>
    Private Sub updateDisplay()

        Dim DeviceNo As Integer = TabControl1.SelectedIndex

        ' Because the table is fetched here rather than kept from the constructor, the grid
        ' follows whatever array the parent holds now.
        Select Case OD_type
            Case 0
                myOD = myParent.OD4CommunicationProfile
            Case 1
                myOD = myParent.OD4RPDOCom
            Case 2
                myOD = myParent.OD4RPDOMapping
            Case 3
                myOD = myParent.OD4TPDOCom
            Case 4
                myOD = myParent.OD4TPDOMapping
            Case 5
                myOD = myParent.OD4Mfg
        End Select

        ' Precondition: the control arrays built by the constructor have at least this many rows,
        ' otherwise the indexing below throws.
        RowCount = myOD.GetLength(1)

        For i As Integer = 0 To RowCount - 1 'Each row
            ' Deleted rows keep their controls but have them disabled.
            If myOD(DeviceNo, i).Deleted Then
                txtCellValue(i).Enabled = False
            Else
                txtCellValue(i).Enabled = True
            End If

            ' Index boxes and combo boxes exist only in the manufacturer section, so their state
            ' is set only for section 5.
            If OD_type = 5 Then
                If myOD(DeviceNo, i).Deleted Then
                    txtIndexValue(i).Enabled = False
                    cmbCellValue(i).Enabled = False
                    cmbType(i).Enabled = False
                Else
                    txtIndexValue(i).Enabled = True
                    cmbCellValue(i).Enabled = True
                    cmbType(i).Enabled = True
                End If
            End If
            ' Columns: 0 index, 1 sub-index, 2 name or input choice, 3 type, 4 value, 5 access.
            For j As Integer = 0 To 5
                If myOD(DeviceNo, i).Deleted Then
                    lblCell(i, j).Enabled = False
                Else
                    lblCell(i, j).Enabled = True
                End If
                Select Case j
                    Case 0
                        ' The manufacturer index goes into the editable box and other sections use
                        ' the label. Both show four hex digits, so 8193 appears as 2001.
                        If OD_type = 5 Then
                            txtIndexValue(i).Text = myOD(DeviceNo, i).Index.ToString("X4")
                        Else
                            lblCell(i, j).Text = myOD(DeviceNo, i).Index.ToString("X4")
                        End If
                    Case 1
                        ' A sub-index of 255 is shown as an empty cell. Otherwise it has two hex
                        ' digits, so 3 appears as 03.
                        If myOD(DeviceNo, i).SubIndex = 255 Then
                            lblCell(i, j).Text = ""
                        Else
                            lblCell(i, j).Text = myOD(DeviceNo, i).SubIndex.ToString("X2")
                        End If
                    Case 2
                        If OD_type = 5 Then
                            If myOD(DeviceNo, i).IsDigitalInput Then
                                If myOD(DeviceNo, i).Type = 0 Then
                                    ' TabIndex_old is the tab shown before this refresh, so its
                                    ' row Type tells which control sits in column 2 now: the combo
                                    ' box for Bool, or the label for uint8 or uint16. The control
                                    ' is swapped only when that differs from the new device's
                                    ' Type.
                                    If myOD(TabIndex_old, i).Type <> 0 Then
                                        tlpParameter1.Controls.Remove(lblCell(i, 2))
                                        ' The stored number selects an input in the list. A number
                                        ' past the last item clears the selection, so 5 with four
                                        ' names gives -1.
                                        If myParent.OD4Mfg(TabControl1.SelectedIndex, i).Value4Integer <= cmbCellValue(i).Items.Count - 1 Then
                                            cmbCellValue(i).SelectedIndex = myParent.OD4Mfg(TabControl1.SelectedIndex, i).Value4Integer
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If

                                        ' TableLayoutPanel.Controls.Add takes the column and then
                                        ' the row, placing the combo in column 2 of this row.
                                        tlpParameter1.Controls.Add(cmbCellValue(i), 2, i)
                                    Else
                                        If cmbCellValue(i).Items.Count > 0 Then
                                            If myOD(DeviceNo, i).Value4Integer > cmbCellValue(i).Items.Count - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(DeviceNo, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If

                                    End If


                                ElseIf myOD(DeviceNo, i).Type = 1 Then
                                    If myOD(TabIndex_old, i).Type = 0 Then
                                        tlpParameter1.Controls.Remove(cmbCellValue(i))
                                        ' When switching to a packed type, a missing or empty bit
                                        ' string is replaced by "U" in both the label and the
                                        ' stored item. getDigitalInput reads that non-digit as a
                                        ' single zero bit.
                                        If myOD(TabControl1.SelectedIndex, i).Value4String Is Nothing Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(TabControl1.SelectedIndex, i).Value4String = "U"
                                        ElseIf myOD(TabControl1.SelectedIndex, i).Value4String = "" Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(TabControl1.SelectedIndex, i).Value4String = "U"
                                        Else
                                            lblCell(i, 2).Text = Trim(myOD(TabControl1.SelectedIndex, i).Value4String)
                                        End If

                                        tlpParameter1.Controls.Add(lblCell(i, 2), 2, i)
                                    Else

                                        ' The label is already in place, so only its text is
                                        ' refreshed.
                                        lblCell(i, j).Text = myOD(DeviceNo, i).Value4String
                                    End If

                                ElseIf myOD(DeviceNo, i).Type = 2 Then
                                    'uint16
                                    If myOD(TabIndex_old, i).Type = 0 Then
                                        ' Same handling as the uint8 case, for a 16-bit packed
                                        ' value.
                                        tlpParameter1.Controls.Remove(cmbCellValue(i))
                                        If myOD(TabControl1.SelectedIndex, i).Value4String Is Nothing Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(TabControl1.SelectedIndex, i).Value4String = "U"
                                        ElseIf myOD(TabControl1.SelectedIndex, i).Value4String = "" Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(TabControl1.SelectedIndex, i).Value4String = "U"
                                        Else
                                            lblCell(i, 2).Text = Trim(myOD(TabControl1.SelectedIndex, i).Value4String)
                                        End If

                                        tlpParameter1.Controls.Add(lblCell(i, 2), 2, i)
                                    Else

                                        lblCell(i, j).Text = myOD(DeviceNo, i).Value4String
                                    End If

                                End If
                            ElseIf myOD(DeviceNo, i).HighSpeedTPDO Then
                                ' High-speed TPDO rows keep their combo box in column 2. Only the
                                ' selected analog input changes, and it is -1 when the stored
                                ' number is past the list or the list is empty.
                                If cmbCellValue(i).Items.Count > 0 Then
                                    If myOD(DeviceNo, i).Value4Integer > cmbCellValue(i).Items.Count - 1 Then
                                        cmbCellValue(i).SelectedIndex = -1
                                    Else
                                        cmbCellValue(i).SelectedIndex = myOD(DeviceNo, i).Value4Integer
                                    End If
                                Else
                                    cmbCellValue(i).SelectedIndex = -1
                                End If

                            Else
                                ' Rows that are neither digital inputs nor high-speed TPDOs, and
                                ' rows of other sections, show the object name.
                                lblCell(i, j).Text = myOD(DeviceNo, i).Name
                            End If
                        Else
                            lblCell(i, j).Text = myOD(DeviceNo, i).Name
                        End If

                    Case 3
                        ' Type codes 0 to 8 map to BOOL, UINT8, UINT16, UINT32, INT8, INT16,
                        ' INT32, REAL32 and STRING. For digital-input rows with codes 0 to 2, the
                        ' cmbType selection is set instead. That can raise cmbType_IndexChanged,
                        ' but because the index equals the stored Type, the handler swaps no
                        ' controls.
                        If myOD(DeviceNo, i).Type = 0 Then
                            If myOD(DeviceNo, i).IsDigitalInput Then
                                cmbType(i).SelectedIndex = myOD(DeviceNo, i).Type
                            Else
                                lblCell(i, j).Text = "BOOL"
                            End If

                        ElseIf myOD(DeviceNo, i).Type = 1 Then
                            If myOD(DeviceNo, i).IsDigitalInput Then
                                cmbType(i).SelectedIndex = myOD(DeviceNo, i).Type
                            Else
                                lblCell(i, j).Text = "UINT8"
                            End If
                        ElseIf myOD(DeviceNo, i).Type = 2 Then
                            If myOD(DeviceNo, i).IsDigitalInput Then
                                cmbType(i).SelectedIndex = myOD(DeviceNo, i).Type
                            Else
                                lblCell(i, j).Text = "UINT16"
                            End If
                        ElseIf myOD(DeviceNo, i).Type = 3 Then
                            lblCell(i, j).Text = "UINT32"
                        ElseIf myOD(DeviceNo, i).Type = 4 Then
                            lblCell(i, j).Text = "INT8"
                        ElseIf myOD(DeviceNo, i).Type = 5 Then
                            lblCell(i, j).Text = "INT16"
                        ElseIf myOD(DeviceNo, i).Type = 6 Then
                            lblCell(i, j).Text = "INT32"
                        ElseIf myOD(DeviceNo, i).Type = 7 Then
                            lblCell(i, j).Text = "REAL32"
                        ElseIf myOD(DeviceNo, i).Type = 8 Then
                            lblCell(i, j).Text = "STRING"
                        End If

                    Case 4
                        ' For editable rows the value goes into the text box, except that
                        ' manufacturer digital-input and high-speed TPDO rows get the live value
                        ' in the label. Rows that cannot be edited show the stored value in the
                        ' label.
                        If myOD(DeviceNo, i).CustomerCanEdit Then
                            If myOD(DeviceNo, i).Type = 1 Then
                                If myOD(DeviceNo, i).IsDigitalInput Then
                                    lblCell(i, 4).Text = "0x" + (getDigitalInput(DeviceNo, myOD(DeviceNo, i).Value4String) And &HFF).ToString("X2")
                                ElseIf OD_type = 5 AndAlso myOD(DeviceNo, i).HighSpeedTPDO Then
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("X2")
                                Else
                                    ' Shown with at least two hex digits, so 10 becomes "0x0A".
                                    ' The validating handler reads this text back in base 16.
                                    txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X2")

                                End If

                            ElseIf myOD(DeviceNo, i).Type = 2 Then
                                ' Only the manufacturer section has live-input rows; other
                                ' sections show the stored 16-bit value for editing.
                                If OD_type = 5 Then
                                    If myOD(DeviceNo, i).IsDigitalInput Then
                                        lblCell(i, 4).Text = "0x" + (getDigitalInput(DeviceNo, myOD(DeviceNo, i).Value4String) And &HFFFF).ToString("X4")
                                    ElseIf myOD(DeviceNo, i).HighSpeedTPDO Then
                                        lblCell(i, 4).Text = "0x" + getAnalogRawInput(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("X4")
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X4")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X4")
                                End If
                            ElseIf myOD(DeviceNo, i).Type = 3 Then 'UINT32
                                ' 32-bit rows: high-speed TPDOs in the manufacturer section show
                                ' the raw analog value, and all other rows show the stored value.
                                If OD_type = 5 Then
                                    If myOD(DeviceNo, i).HighSpeedTPDO Then
                                        lblCell(i, 4).Text = "0x" + getAnalogRawInput(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("X8")
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X8")
                                    End If

                                Else
                                    txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X8")
                                End If
                            ElseIf myOD(DeviceNo, i).Type = 4 Then 'integer8
                                If OD_type = 5 Then
                                    If myOD(DeviceNo, i).HighSpeedTPDO Then
                                        lblCell(i, 4).Text = "0x" + getAnalogRawInput(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("X2")
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X2")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X2")
                                End If
                            ElseIf myOD(DeviceNo, i).Type = 5 Then 'integer16
                                If OD_type = 5 Then
                                    If myOD(DeviceNo, i).HighSpeedTPDO Then
                                        lblCell(i, 4).Text = "0x" + getAnalogRawInput(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("X4")
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X4")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X4")
                                End If
                            ElseIf myOD(DeviceNo, i).Type = 6 Then 'integer32
                                If OD_type = 5 Then
                                    If myOD(DeviceNo, i).HighSpeedTPDO Then
                                        lblCell(i, 4).Text = "0x" + getAnalogRawInput(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("X8")
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X8")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X8")
                                End If
                            ElseIf myOD(DeviceNo, i).Type = 0 Then 'Boolean
                                ' A Bool digital-input row in the manufacturer section shows the
                                ' live state of the input it names. Elsewhere, any nonzero stored
                                ' value reads True.
                                If OD_type = 5 AndAlso myOD(DeviceNo, i).IsDigitalInput Then
                                    lblCell(i, 4).Text = IIf(myParent.DigitalInput_g(DeviceNo, myOD(DeviceNo, i).Value4Integer) = True, "True", "False")
                                Else
                                    txtCellValue(i).Text = IIf(myOD(DeviceNo, i).Value4Integer <> 0, "True", "False")
                                End If

                            ElseIf myOD(DeviceNo, i).Type = 7 Then 'Single
                                ' Every REAL32 row in the manufacturer section shows the analog
                                ' input's engineering value rather than Value4Single.
                                If OD_type = 5 Then
                                    lblCell(i, 4).Text = myParent.AnalogInput_g(DeviceNo, myOD(DeviceNo, i).Value4Integer).ToString("F3")
                                Else
                                    txtCellValue(i).Text = myOD(DeviceNo, i).Value4Single.ToString("F3")
                                End If
                            ElseIf myOD(DeviceNo, i).Type = 8 Then 'String
                                ' String values are shown unchanged, and Nothing leaves the box
                                ' empty.
                                txtCellValue(i).Text = myOD(DeviceNo, i).Value4String
                            End If
                        Else
                            ' Read-only integers use plain "X" with no padding, so 5 becomes "0x5"
                            ' and 4660 becomes "0x1234".
                            If myOD(DeviceNo, i).Type >= 1 AndAlso myOD(DeviceNo, i).Type <= 6 Then
                                'int8,16,32 and UINT8,16,32
                                lblCell(i, j).Text = "0x" + myOD(DeviceNo, i).Value4Integer.ToString("X")
                            ElseIf myOD(DeviceNo, i).Type = 0 Then 'Boolean
                                lblCell(i, j).Text = IIf(myOD(DeviceNo, i).Value4Integer <> 0, "True", "False")
                            ElseIf myOD(DeviceNo, i).Type = 7 Then 'Single
                                lblCell(i, j).Text = myOD(DeviceNo, i).Value4Single.ToString("F3")
                            ElseIf myOD(DeviceNo, i).Type = 8 Then 'String
                                lblCell(i, j).Text = myOD(DeviceNo, i).Value4String
                            End If

                        End If

                    Case 5
                        ' The access column is taken from the RO flag.
                        lblCell(i, j).Text = IIf(myOD(DeviceNo, i).RO = True, "RO", "RW")
                End Select
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sizes the table layout, turns on double buffering and places each row's controls in the six
    ''' columns. It then lets the parent enable or disable its special items according to the
    ''' connection state. Which control goes into each cell is decided from device 0's rows,
    ''' matching what the constructor filled in. Later tab changes swap controls where the selected
    ''' device needs a different one.
    ''' </summary>
    Private Sub OD_Communication_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Height is about 23.4 pixels per row plus a margin that depends on the section. For 20
        ' rows of section 0 it is 20*20 + 20*3.4 = 468, and section 2 adds 700 to give 1168. The
        ' Double is converted to Integer for the Size.
        If OD_type = 0 Then
            tlpParameter1.Size = New Size(530, (20 * RowCount + (RowCount * 3.4)))
        ElseIf OD_type = 1 Then
            tlpParameter1.Size = New Size(530, (20 * RowCount + (RowCount * 3.4) + 50))
        ElseIf OD_type = 2 Then
            tlpParameter1.Size = New Size(530, (20 * RowCount + (RowCount * 3.4) + 700))
        ElseIf OD_type = 3 Then
            tlpParameter1.Size = New Size(530, (20 * RowCount + (RowCount * 3.4) + 50))
        ElseIf OD_type = 4 Then
            tlpParameter1.Size = New Size(530, (20 * RowCount + (RowCount * 3.4) + 700))
        Else
            tlpParameter1.Size = New Size(530, (20 * RowCount + (RowCount * 3.4) + 510))
        End If


        ' One layout row per object row, so the Add calls below can place controls by row number.
        tlpParameter1.RowCount = RowCount
        ' DoubleBuffered is a non-public property of Control, so it is set through reflection. It
        ' reduces flicker when many cells repaint.
        tlpParameter1.GetType().GetProperty("DoubleBuffered", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).SetValue(tlpParameter1, True, Nothing)

        For i As Integer = 0 To RowCount - 1
            For j As Integer = 0 To 5
                If j <= 3 Then
                    ' In the manufacturer section the index cell holds the editable index box.
                    If j = 0 AndAlso OD_type = 5 Then
                        tlpParameter1.Controls.Add(txtIndexValue(i), j, i)
                    ElseIf j = 2 AndAlso OD_type = 5 Then
                        ' Column 2: Bool digital-input rows get the input combo box. uint8 and
                        ' uint16 digital-input rows get the name label, which shows the bit string
                        ' and opens the bit setup on double-click. High-speed TPDO rows get the
                        ' analog-input combo box.
                        If myOD(0, i).IsDigitalInput Then
                            If myOD(0, i).Type = 0 Then
                                tlpParameter1.Controls.Add(cmbCellValue(i), j, i)
                            ElseIf myOD(0, i).Type = 1 Then
                                tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                            ElseIf myOD(0, i).Type = 2 Then
                                tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                            End If

                        ElseIf myOD(0, i).HighSpeedTPDO Then
                            tlpParameter1.Controls.Add(cmbCellValue(i), j, i)

                        Else
                            tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                        End If

                    ElseIf j = 3 AndAlso OD_type = 5 Then
                        ' Column 3: digital-input rows choose their type through cmbType; all
                        ' other rows show a type label.
                        If myOD(0, i).IsDigitalInput Then
                            tlpParameter1.Controls.Add(cmbType(i), j, i)
                        Else
                            tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                        End If
                    Else
                        tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                    End If

                ElseIf j = 4 Then
                    ' Column 4: editable rows get the text box, except manufacturer high-speed
                    ' TPDO and digital-input rows. Their values come from live inputs and are
                    ' shown in a label.
                    If myOD(0, i).CustomerCanEdit Then
                        If OD_type <> 5 Then
                            tlpParameter1.Controls.Add(txtCellValue(i), j, i)
                        Else
                            If myOD(0, i).HighSpeedTPDO Then 'highspeed TPDO is read only here
                                tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                            ElseIf myOD(0, i).IsDigitalInput Then
                                tlpParameter1.Controls.Add(lblCell(i, j), j, i)  'we use Din list setup to create those
                            Else
                                tlpParameter1.Controls.Add(txtCellValue(i), j, i)
                            End If
                        End If

                    Else
                        ' Rows that cannot be edited always show their value in the label.
                        tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                    End If
                Else
                    tlpParameter1.Controls.Add(lblCell(i, j), j, i)
                End If
            Next
        Next

        ' The caption of the parent's connect menu item serves as the connection state. While it
        ' reads "Connect", the special items are enabled.
        If myParent.menuItemComOnline.Text = "Connect" Then ' We cannot change when online
            myParent.Enable_Disable_OD_SpecialItems(True)
        Else
            myParent.Enable_Disable_OD_SpecialItems(False)
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole grid in memory before the form is shown. RowQty sets the number of rows and
    ''' ODType the section. Control arrays are sized to the rows, and combo boxes and index boxes
    ''' are created only for section 5. Each row's controls get the row number as Name, which the
    ''' handlers read back to find their row. Content is filled from device 0, and updateDisplay
    ''' refills it later for other devices.
    ''' </summary>
    Public Sub New(ByVal frmMain As frmPCUtility, Optional ByVal RowQty As Integer = 20, Optional ByVal ODType As Integer = 0)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        myParent = frmMain
        RowCount = RowQty
        OD_type = ODType
        ' The labels array is sized with columns 0 to 6, and the loops below fill columns 0 to 5.
        ReDim lblCell(RowCount - 1, 6)
        ReDim txtCellValue(RowCount - 1)
        ' Same table choice as updateDisplay. The arrays that exist only for the manufacturer
        ' section are sized to the row count here.
        Select Case ODType
            Case 0
                myOD = myParent.OD4CommunicationProfile
            Case 1
                myOD = myParent.OD4RPDOCom
            Case 2
                myOD = myParent.OD4RPDOMapping
            Case 3
                myOD = myParent.OD4TPDOCom
            Case 4
                myOD = myParent.OD4TPDOMapping
            Case 5
                myOD = myParent.OD4Mfg
                ReDim txtIndexValue(RowCount - 1)
                ReDim cmbCellValue(RowCount - 1)
                ReDim cmbType(RowCount - 1)
        End Select

        For i As Integer = 0 To RowCount - 1

            txtCellValue(i) = New TextBox()
            ' Name is a String, so assigning the Integer row number stores its text, such as "7".
            ' The handlers convert sender.name back into the row number.
            txtCellValue(i).Name = i
            ' Handlers are attached before any value or selection is set below, so the
            ' constructor's own SelectedIndex assignments can already raise the change handlers.
            AddHandler txtCellValue(i).Validating, AddressOf txtCellValue_Validating

            If ODType = 5 Then
                txtIndexValue(i) = New TextBox()
                txtIndexValue(i).Name = i
                AddHandler txtIndexValue(i).Validating, AddressOf txtIndexValue_Validating
                ' Each combo carries its row number in Name, which cmbCellValue_IndexChanged reads
                ' back.
                cmbCellValue(i) = New ComboBox()
                cmbCellValue(i).Name = i
                AddHandler cmbCellValue(i).SelectedIndexChanged, AddressOf cmbCellValue_IndexChanged
                cmbType(i) = New ComboBox
                ' Item order gives Bool index 0, uint8 index 1 and uint16 index 2, matching the
                ' Type codes, so SelectedIndex and Type are used interchangeably.
                cmbType(i).Items.Add("Bool")
                cmbType(i).Items.Add("uint8")
                cmbType(i).Items.Add("uint16")
                cmbType(i).Name = i
                AddHandler cmbType(i).SelectedIndexChanged, AddressOf cmbType_IndexChanged

                ' Deleted rows start with their manufacturer controls disabled.
                If myOD(0, i).Deleted Then
                    txtIndexValue(i).Enabled = False
                    cmbCellValue(i).Enabled = False
                    cmbType(i).Enabled = False
                Else
                    txtIndexValue(i).Enabled = True
                    cmbCellValue(i).Enabled = True
                    cmbType(i).Enabled = True
                End If
            End If
            If myOD(0, i).Deleted Then
                txtCellValue(i).Enabled = False
            Else
                txtCellValue(i).Enabled = True
            End If

            ' The first pass creates the six labels of the row and the second fills them. That way
            ' every label of the row exists before any column, including column 4 written while
            ' handling column 2, is set.
            For j As Integer = 0 To 5
                lblCell(i, j) = New Label()
                lblCell(i, j).TextAlign = ContentAlignment.MiddleCenter
                lblCell(i, j).Dock = DockStyle.Fill

                ' The value label is docked to the left and sized to its column's width instead of
                ' filling the cell, with its text at the top left.
                If j = 4 Then
                    lblCell(i, j).Dock = DockStyle.Left
                    lblCell(i, j).TextAlign = ContentAlignment.TopLeft
                    lblCell(i, j).Size = New Size(tlpParameter1.ColumnStyles(j).Width, lblCell(i, j).Size.Height)
                End If
                ' Only the name label carries the row number, because only Name4DigitalIn_change,
                ' attached to that label, reads sender.name from a label.
                If j = 2 Then
                    lblCell(i, j).Name = i
                End If
            Next

            For j As Integer = 0 To 5

                ' Deleted rows start disabled.
                If myOD(0, i).Deleted Then
                    lblCell(i, j).Enabled = False
                Else
                    lblCell(i, j).Enabled = True
                End If
                Select Case j
                    Case 0
                        If ODType = 5 Then
                            txtIndexValue(i).Text = myOD(0, i).Index.ToString("X4")
                        Else
                            lblCell(i, j).Text = myOD(0, i).Index.ToString("X4")
                        End If
                    Case 1
                        ' A sub-index of 255 gives an empty cell, as in updateDisplay.
                        If myOD(0, i).SubIndex = 255 Then
                            lblCell(i, j).Text = ""
                        Else
                            lblCell(i, j).Text = myOD(0, i).SubIndex.ToString("X2")
                        End If
                    Case 2
                        If ODType = 5 Then
                            ' For manufacturer digital-input and high-speed TPDO rows, the live
                            ' value is written into the value label while handling column 2.
                            ' Column 4 for these rows then only sets up the selection lists and
                            ' the double-click.
                            If myOD(0, i).IsDigitalInput Then
                                If myOD(0, i).Type = 0 Then
                                    lblCell(i, 4).Text = IIf(myParent.DigitalInput_g(0, myOD(0, i).Value4Integer) = True, "True", "False")
                                ElseIf myOD(0, i).Type = 1 Then
                                    lblCell(i, 4).Text = "0x" + (getDigitalInput(0, myOD(0, i).Value4String) And &HFF).ToString("X2")
                                ElseIf myOD(0, i).Type = 2 Then
                                    lblCell(i, 4).Text = "0x" + (getDigitalInput(0, myOD(0, i).Value4String) And &HFFFF).ToString("X4")
                                End If

                            ElseIf myOD(0, i).HighSpeedTPDO Then
                                If myOD(0, i).Type = 1 Then 'UINT8
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(0, myOD(0, i).Value4Integer).ToString("X2")
                                ElseIf myOD(0, i).Type = 2 Then 'UINT16
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(0, myOD(0, i).Value4Integer).ToString("X4")
                                ElseIf myOD(0, i).Type = 3 Then 'UINT32
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(0, myOD(0, i).Value4Integer).ToString("X8")
                                ElseIf myOD(0, i).Type = 4 Then 'integer8
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(0, myOD(0, i).Value4Integer).ToString("X2")
                                ElseIf myOD(0, i).Type = 5 Then 'integer16
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(0, myOD(0, i).Value4Integer).ToString("X4")
                                ElseIf myOD(0, i).Type = 6 Then 'integer32
                                    lblCell(i, 4).Text = "0x" + getAnalogRawInput(0, myOD(0, i).Value4Integer).ToString("X8")
                                ElseIf myOD(0, i).Type = 7 Then 'REAL32
                                    lblCell(i, 4).Text = myParent.AnalogInput_g(0, myOD(0, i).Value4Integer).ToString("F3")
                                End If

                            Else
                                lblCell(i, j).Text = myOD(0, i).Name
                            End If

                        Else
                            lblCell(i, j).Text = myOD(0, i).Name
                        End If

                    Case 3
                        ' Digital-input rows select the matching cmbType entry; all other rows get
                        ' a fixed type label.
                        If myOD(0, i).Type = 0 Then
                            If myOD(0, i).IsDigitalInput Then
                                cmbType(i).SelectedIndex = 0
                            Else
                                lblCell(i, j).Text = "BOOL"
                            End If
                        ElseIf myOD(0, i).Type = 1 Then
                            If myOD(0, i).IsDigitalInput Then
                                cmbType(i).SelectedIndex = 1
                            Else
                                lblCell(i, j).Text = "UINT8"
                            End If


                        ElseIf myOD(0, i).Type = 2 Then
                            If myOD(0, i).IsDigitalInput Then
                                cmbType(i).SelectedIndex = 2
                            Else
                                lblCell(i, j).Text = "UINT16"
                            End If
                        ElseIf myOD(0, i).Type = 3 Then
                            lblCell(i, j).Text = "UINT32"
                        ElseIf myOD(0, i).Type = 4 Then
                            lblCell(i, j).Text = "INT8"
                        ElseIf myOD(0, i).Type = 5 Then
                            lblCell(i, j).Text = "INT16"
                        ElseIf myOD(0, i).Type = 6 Then
                            lblCell(i, j).Text = "INT32"
                        ElseIf myOD(0, i).Type = 7 Then
                            lblCell(i, j).Text = "REAL32"
                        ElseIf myOD(0, i).Type = 8 Then
                            lblCell(i, j).Text = "STRING"
                        End If

                    Case 4
                        ' Column 4 for editable rows. Columns are filled in order, so the name set
                        ' in column 2 is already in its label here, which the transmission-type
                        ' check below relies on.
                        If myOD(0, i).CustomerCanEdit Then
                            If myOD(0, i).Type = 1 Then 'need to check first this is digital input or not
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        ' DropDownList rules out free text, so the combo can only
                                        ' show one of the parent's analog-input names. Its index
                                        ' is the analog input number stored in Value4Integer. A
                                        ' number past the list, or an empty list, leaves nothing
                                        ' selected.
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If

                                    ElseIf myOD(0, i).IsDigitalInput Then
                                        ' A missing or empty bit string becomes "U" and is stored
                                        ' back into the item. getDigitalInput reads that as one
                                        ' zero bit, so the value shows 0x00.
                                        If myOD(0, i).Value4String Is Nothing Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(0, i).Value4String = "U"
                                        ElseIf myOD(0, i).Value4String = "" Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(0, i).Value4String = "U"
                                        Else
                                            lblCell(i, 2).Text = Trim(myOD(0, i).Value4String)
                                        End If

                                        ' Double-clicking the name opens the bit setup dialog for
                                        ' this row.
                                        AddHandler lblCell(i, 2).MouseDoubleClick, AddressOf Name4DigitalIn_change
                                        ToolTip1.SetToolTip(lblCell(i, 2), "Please double click me to set up Digital Inputs")
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        ' The digital-input combo holds the parent's input names
                                        ' in order, so the list index equals the input number. It
                                        ' is filled for uint8 rows too, so a later switch to Bool
                                        ' in cmbType_IndexChanged can show it without more setup.
                                        If myParent.ConFigDevice.DinQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.DinQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.DinName(k))
                                            Next

                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.DinQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If


                                    Else 'Not digital input
                                        ' This row is not a live input, so the stored byte is
                                        ' shown for editing.
                                        txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X2")

                                    End If
                                Else
                                    ' Outside the manufacturer section, a row named exactly
                                    ' "Transmission type" in RPDO or TPDO communication gets a Tag
                                    ' of "R" or "T" and a double-click dialog.
                                    ' TransmittionType_change reads the Tag to tell which kind of
                                    ' PDO the row belongs to.
                                    txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X2")
                                    If ODType = 1 OrElse ODType = 3 Then
                                        If lblCell(i, 2).Text = "Transmission type" Then
                                            If ODType = 1 Then
                                                txtCellValue(i).Tag = "R"
                                            Else
                                                txtCellValue(i).Tag = "T"
                                            End If
                                            ToolTip1.SetToolTip(txtCellValue(i), "Please double click me to set up Transmission Type")
                                            AddHandler txtCellValue(i).MouseDoubleClick, AddressOf TransmittionType_change
                                        End If
                                    End If
                                End If
                            ElseIf myOD(0, i).Type = 2 Then
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        ' Same analog-input list setup as for the 8-bit high-speed
                                        ' row.
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If
                                    ElseIf myOD(0, i).IsDigitalInput Then
                                        ' Same bit-string defaulting and dialog setup as for the
                                        ' 8-bit digital-input row, for a 16-bit packed value.
                                        If myOD(0, i).Value4String Is Nothing Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(0, i).Value4String = "U"
                                        ElseIf myOD(0, i).Value4String = "" Then
                                            lblCell(i, 2).Text = "U"
                                            myOD(0, i).Value4String = "U"
                                        Else
                                            lblCell(i, 2).Text = Trim(myOD(0, i).Value4String)
                                        End If

                                        AddHandler lblCell(i, 2).MouseDoubleClick, AddressOf Name4DigitalIn_change
                                        ToolTip1.SetToolTip(lblCell(i, 2), "Please double click me to set up Digital Inputs")
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.DinQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.DinQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.DinName(k))
                                            Next

                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.DinQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If


                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X4")
                                    End If
                                Else
                                    ' Other sections show the stored 16-bit value padded to four
                                    ' hex digits.
                                    txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X4")
                                End If
                            ElseIf myOD(0, i).Type = 3 Then 'UINT32
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X8")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X8")
                                    ' In TPDO communication, a 32-bit value for a high-speed TPDO
                                    ' gets an "H" suffix. The validating handler strips a trailing
                                    ' H before parsing.
                                    If ODType = 3 Then
                                        If myOD(0, i).HighSpeedTPDO Then
                                            txtCellValue(i).Text = txtCellValue(i).Text + "H"
                                        End If
                                    End If
                                End If
                            ElseIf myOD(0, i).Type = 4 Then 'Int8
                                ' INT8, INT16, INT32 and REAL32 rows below follow the same
                                ' pattern: an analog-input combo for high-speed TPDO rows in the
                                ' manufacturer section, and otherwise the stored value in the text
                                ' box.
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X2")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X2")
                                End If
                            ElseIf myOD(0, i).Type = 5 Then 'INT16
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X4")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X4")
                                End If
                            ElseIf myOD(0, i).Type = 6 Then 'INT32
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If
                                    Else
                                        txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X8")
                                    End If
                                Else
                                    txtCellValue(i).Text = "0x" + myOD(0, i).Value4Integer.ToString("X8")
                                End If
                            ElseIf myOD(0, i).Type = 0 Then 'Boolean
                                ' A Bool digital-input row gets both the input combo and the
                                ' bit-string label with its double-click. Switching the type later
                                ' in cmbType_IndexChanged therefore needs no new setup.
                                If ODType = 5 AndAlso myOD(0, i).IsDigitalInput Then
                                    cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                    If myParent.ConFigDevice.DinQty > 0 Then
                                        For k As Integer = 0 To myParent.ConFigDevice.DinQty - 1
                                            cmbCellValue(i).Items.Add(myParent.ConFigDevice.DinName(k))
                                        Next

                                        If myOD(0, i).Value4Integer > myParent.ConFigDevice.DinQty - 1 Then
                                            cmbCellValue(i).SelectedIndex = -1
                                        Else
                                            cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                        End If
                                    Else
                                        cmbCellValue(i).SelectedIndex = -1
                                    End If
                                    If myOD(0, i).Value4String Is Nothing Then
                                        lblCell(i, 2).Text = "U"
                                        myOD(0, i).Value4String = "U"
                                    ElseIf myOD(0, i).Value4String = "" Then
                                        lblCell(i, 2).Text = "U"
                                        myOD(0, i).Value4String = "U"
                                    Else
                                        lblCell(i, 2).Text = Trim(myOD(0, i).Value4String)
                                    End If

                                    AddHandler lblCell(i, 2).MouseDoubleClick, AddressOf Name4DigitalIn_change
                                    ToolTip1.SetToolTip(lblCell(i, 2), "Please double click me to set up Digital Inputs")
                                Else
                                    ' Any nonzero stored value reads True.
                                    txtCellValue(i).Text = IIf(myOD(0, i).Value4Integer <> 0, "True", "False")
                                End If
                            ElseIf myOD(0, i).Type = 7 Then 'Single
                                If ODType = 5 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        cmbCellValue(i).DropDownStyle = ComboBoxStyle.DropDownList
                                        If myParent.ConFigDevice.AnalogInputQty > 0 Then
                                            For k As Integer = 0 To myParent.ConFigDevice.AnalogInputQty - 1
                                                cmbCellValue(i).Items.Add(myParent.ConFigDevice.AnalogInputName(k))
                                            Next
                                            If myOD(0, i).Value4Integer > myParent.ConFigDevice.AnalogInputQty - 1 Then
                                                cmbCellValue(i).SelectedIndex = -1
                                            Else
                                                cmbCellValue(i).SelectedIndex = myOD(0, i).Value4Integer
                                            End If
                                        Else
                                            cmbCellValue(i).SelectedIndex = -1
                                        End If

                                    Else
                                        txtCellValue(i).Text = myOD(0, i).Value4Single.ToString("F3")
                                    End If
                                Else
                                    txtCellValue(i).Text = myOD(0, i).Value4Single.ToString("F3")
                                End If
                            ElseIf myOD(0, i).Type = 8 Then 'String
                                txtCellValue(i).Text = myOD(0, i).Value4String
                            End If
                        Else
                            ' Non-editable integers use unpadded hex, with the same "H" suffix for
                            ' high-speed rows in TPDO communication.
                            If myOD(0, i).Type >= 1 AndAlso myOD(0, i).Type <= 6 Then
                                'int8,16,32 and UINT8,16,32
                                lblCell(i, j).Text = "0x" + myOD(0, i).Value4Integer.ToString("X")
                                If ODType = 3 Then
                                    If myOD(0, i).HighSpeedTPDO Then
                                        lblCell(i, j).Text = lblCell(i, j).Text + "H"
                                    End If
                                End If
                            ElseIf myOD(0, i).Type = 0 Then 'Boolean
                                lblCell(i, j).Text = IIf(myOD(0, i).Value4Integer <> 0, "True", "False")
                            ElseIf myOD(0, i).Type = 7 Then 'Single
                                lblCell(i, j).Text = myOD(0, i).Value4Single.ToString("F3")
                            ElseIf myOD(0, i).Type = 8 Then 'String
                                lblCell(i, j).Text = myOD(0, i).Value4String
                            End If

                        End If

                    Case 5
                        lblCell(i, j).Text = IIf(myOD(0, i).RO = True, "RO", "RW")

                End Select
            Next
        Next
    End Sub

    ''' <summary>
    ''' Packs the live states of the digital inputs named by the characters of ModeStr into one
    ''' number, with the first character in the most significant position. Each character shifts the
    ''' result left by one. A digit d then adds the state of input d of the device, and any other
    ''' character leaves a zero bit. Only the last 16 characters survive in the UInt16, and callers
    ''' mask the result further.
    ''' </summary>
    Friend Shared Function getDigitalInput(ByVal DeviceNo As Integer, ByVal ModeStr As String) As UInt16
        Dim iTemp1, iTemp2 As Integer
        iTemp1 = 0
        getDigitalInput = 0
        ' VB's Trim turns Nothing into an empty string, so a missing or blank ModeStr returns 0.
        If Trim(ModeStr) = "" Then
            Exit Function
        End If
        getDigitalInput = 0

        ' Example: "310" with inputs 3 and 0 on and input 1 off gives binary 101, which is 5. A
        ' string of one "U" gives 0.
        For i As Integer = 0 To Len(ModeStr) - 1
            iTemp1 = -1
            ' Only the characters 0 to 9 select an input, so at most inputs 0 to 9 can be
            ' referenced. The value -1 marks any other character.
            Select Case ModeStr(i)
                Case "0"c
                    iTemp1 = 0
                Case "1"c
                    iTemp1 = 1
                Case "2"c
                    iTemp1 = 2
                Case "3"c
                    iTemp1 = 3
                Case "4"c
                    iTemp1 = 4
                Case "5"c
                    iTemp1 = 5
                Case "6"c
                    iTemp1 = 6
                Case "7"c
                    iTemp1 = 7
                Case "8"c
                    iTemp1 = 8
                Case "9"c
                    iTemp1 = 9

            End Select
            ' The shift comes before the add, so each character, digit or not, takes exactly one
            ' bit position. Shifting drops the top bit instead of overflowing.
            getDigitalInput <<= 1
            If iTemp1 <> -1 Then
                getDigitalInput += IIf(myParent.DigitalInput_g(DeviceNo, iTemp1) = True, 1, 0)
            End If
        Next
    End Function

    ''' <summary>
    ''' Converts the current engineering value of one analog input into its raw integer form,
    ''' according to the input's configured encoding and byte order. Type 0 gives the Single's bit
    ''' pattern. Types 1 to 3 divide by the scale and keep 32, 16 or 8 bits. Types 4 to 6 do the
    ''' same after adding an offset in raw counts. Negative counts become their 32-bit
    ''' two's-complement form before masking. The value is right-aligned in the result, and callers
    ''' choose the hex width.
    ''' </summary>
    Friend Shared Function getAnalogRawInput(DeviceNo As Integer, AnalogNo As Integer) As UInteger
        Dim tempSingle As Single
        Dim tempUint32 As UInteger
        Dim rawCount As Int64
        Dim iTemp As UInteger
        Dim tempByte(3) As Byte
        tempSingle = myParent.AnalogInput_g(DeviceNo, AnalogNo)

        ' AnalogInputType selects the encoding. A type outside 0 to 6 returns 0, the initial value
        ' of the result.
        Select Case myParent.ConFigDevice.AnalogInputType(AnalogNo)
            Case 0
                ' BitConverter.GetBytes returns the Single's bytes in the machine's byte order,
                ' least significant byte first on little-endian hardware.
                tempByte = BitConverter.GetBytes(tempSingle)

                ' With endian 0 the bytes are put back in the same order, so on a little-endian
                ' machine the result equals the Single's bit pattern: 1.0 gives &H3F800000. The
                ' other branch reverses the bytes and gives &H0000803F.
                If myParent.ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then 'little endian
                    tempUint32 = tempByte(0)

                    tempUint32 = tempUint32 Or (CUInt(tempByte(1)) << 8)
                    tempUint32 = tempUint32 Or (CUInt(tempByte(2)) << 16)
                    tempUint32 = tempUint32 Or (CUInt(tempByte(3)) << 24)
                Else
                    'We debug this function by BigEndian and little endian 16-bit integer in PC and CAN bus analyzer
                    tempUint32 = tempByte(0)
                    tempUint32 <<= 8
                    tempUint32 = tempUint32 Or tempByte(1)
                    tempUint32 <<= 8
                    tempUint32 = tempUint32 Or tempByte(2)
                    tempUint32 <<= 8
                    tempUint32 = tempUint32 Or tempByte(3)
                End If


            Case 1
                ' The value is divided by the scale and rounded. With scale 0.1, an input of 12.34
                ' gives 123.4, stored as 123.
                rawCount = tempSingle / myParent.ConFigDevice.AnalogInputScale(AnalogNo)

                ' Assigning the Single quotient to an Int64 rounds it, with exact halves going to
                ' the even neighbour: 2.5 gives 2 and 3.5 gives 4. A negative count becomes 2^32
                ' plus the count, so -5 gives &HFFFFFFFB. A count above &HFFFFFFFF makes CUInt
                ' throw an overflow exception.
                If rawCount < 0 Then
                    iTemp = CUInt(CLng(&H100000000) + rawCount)
                Else
                    iTemp = CUInt(rawCount)
                End If

                ' Endian 0 keeps the value as it is. Otherwise the four bytes are reversed, so
                ' &H00000123 becomes &H23010000.
                If myParent.ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then
                    tempUint32 = iTemp
                Else
                    tempUint32 = (iTemp >> 24) And &HFF
                    tempUint32 = tempUint32 Or ((iTemp >> 16) And &HFF) << 8
                    tempUint32 = tempUint32 Or ((iTemp >> 8) And &HFF) << 16
                    tempUint32 = tempUint32 Or (iTemp And &HFF) << 24
                End If

            Case 2
                rawCount = tempSingle / myParent.ConFigDevice.AnalogInputScale(AnalogNo)

                If rawCount < 0 Then
                    iTemp = CUInt(CLng(&H100000000) + rawCount)
                Else
                    iTemp = CUInt(rawCount)
                End If

                ' Only the low 16 bits are kept, so -5 becomes &HFFFB. Byte order other than 0
                ' swaps the two bytes, so &H0123 becomes &H2301.
                iTemp = iTemp And &HFFFF
                If myParent.ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then
                    tempUint32 = (iTemp And &HFFFF)
                Else
                    tempUint32 = iTemp >> 8 And &HFF
                    tempUint32 = tempUint32 Or (iTemp And &HFF) << 8
                End If

            Case 3
                rawCount = tempSingle / myParent.ConFigDevice.AnalogInputScale(AnalogNo)

                If rawCount < 0 Then
                    iTemp = CUInt(CLng(&H100000000) + rawCount)
                Else
                    iTemp = CUInt(rawCount)
                End If

                ' Eight bits are kept, so byte order does not apply: -1 gives &HFF and 300 gives
                ' &H2C.
                iTemp = iTemp And &HFF
                tempUint32 = iTemp And &HFF

            Case 4
                rawCount = tempSingle / myParent.ConFigDevice.AnalogInputScale(AnalogNo)
                ' The offset is added after scaling and rounding, so it is in raw counts. 12.34 at
                ' scale 0.1 with offset 1000 gives 123 + 1000 = 1123.
                rawCount = rawCount + myParent.ConFigDevice.AnalogInputOffset(AnalogNo)

                ' The negative-count conversion comes after the offset, so the offset can move a
                ' negative reading into the positive range.
                If rawCount < 0 Then
                    iTemp = CUInt(CLng(&H100000000) + rawCount)
                Else
                    iTemp = CUInt(rawCount)
                End If

                ' Same byte reversal as type 1 for a big-endian 32-bit value.
                If myParent.ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then
                    tempUint32 = iTemp
                Else
                    tempUint32 = (iTemp >> 24) And &HFF
                    tempUint32 = tempUint32 Or ((iTemp >> 16) And &HFF) << 8
                    tempUint32 = tempUint32 Or ((iTemp >> 8) And &HFF) << 16
                    tempUint32 = tempUint32 Or (iTemp And &HFF) << 24
                End If

            Case 5
                rawCount = tempSingle / myParent.ConFigDevice.AnalogInputScale(AnalogNo)
                ' Same as type 2, with the offset added in raw counts before the 16-bit mask and
                ' byte swap.
                rawCount = rawCount + myParent.ConFigDevice.AnalogInputOffset(AnalogNo)

                If rawCount < 0 Then
                    iTemp = CUInt(CLng(&H100000000) + rawCount)
                Else
                    iTemp = CUInt(rawCount)
                End If

                iTemp = iTemp And &HFFFF
                If myParent.ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then
                    tempUint32 = (iTemp And &HFFFF)
                Else
                    tempUint32 = iTemp >> 8 And &HFF
                    tempUint32 = tempUint32 Or (iTemp And &HFF) << 8
                End If

            Case 6
                ' Same as type 3 with the offset added; only the low byte is kept and no byte swap
                ' applies.
                rawCount = tempSingle / myParent.ConFigDevice.AnalogInputScale(AnalogNo)
                rawCount = rawCount + myParent.ConFigDevice.AnalogInputOffset(AnalogNo)

                If rawCount < 0 Then
                    iTemp = CUInt(CLng(&H100000000) + rawCount)
                Else
                    iTemp = CUInt(rawCount)
                End If

                tempUint32 = iTemp And &HFF
        End Select

        ' The value is right-aligned in a UInteger; callers format it with the hex width of the
        ' row's type.
        Return tempUint32
    End Function

    ''' <summary>
    ''' Refills the grid for the newly selected device, then records its index in TabIndex_old. The
    ''' order matters: updateDisplay compares against the previous tab's row types to decide which
    ''' column-2 controls to swap, so recording the index first would skip swaps that are needed.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        updateDisplay()
        TabIndex_old = CType(sender, TabControl).SelectedIndex

        ' The connection state is read from the menu caption again, because the controls it
        ' governs were just refilled.
        If myParent.menuItemComOnline.Text = "Connect" Then ' We cannot change when online
            myParent.Enable_Disable_OD_SpecialItems(True)
        Else
            myParent.Enable_Disable_OD_SpecialItems(False)
        End If

    End Sub

    ''' <summary>
    ''' Runs when a value box is about to lose focus. It parses the text according to the row's Type
    ''' and applies the section's rules. On failure it shows a message, colours the box yellow and
    ''' cancels so focus stays. On success it stores the value into the parent's table, enables or
    ''' disables dependent rows and copies text and enabled states to other open windows of the same
    ''' section. Each path that reaches the end enables the parent's save menu items.
    ''' </summary>
    Private Sub txtCellValue_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)

        ' The row number comes from the box's Name, set by the constructor, and late binding
        ' converts that text to an Integer.
        Dim rowNo As Integer = sender.name
        Dim u8int As Byte
        Dim u16int As UInt16
        Dim u32int As UInt32

        Select Case OD_type
            ' Sections 0, 1 and 3 hold communication parameters: one-byte, 16-bit, 32-bit or
            ' string values.
            Case 0, 1, 3
                'RPDO Com, TPDO COM
                If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then
                    Try
                        ' Base-16 conversion also accepts the "0x" prefix the display writes, so
                        ' "0x0A" parses to 10. Text outside 0 to FF throws and is handled in the
                        ' catch.
                        u8int = Convert.ToByte(sender.text, 16)
                    Catch ex As Exception
                        MsgBox("Must be hex 8 bits of Hex byte")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' A one-byte row with sub-index 0 sets how many of the next four rows are in
                    ' use. For example, 2 enables the next two rows and marks the third and fourth
                    ' Deleted, in the table and in this window.
                    If myOD(TabControl1.SelectedIndex, rowNo).SubIndex = 0 Then 'We need to check this mapping can be fit
                        If u8int > 4 Then
                            MsgBox("Must be <=4")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End If

                        For i As Integer = 1 To 4
                            If i <= u8int Then
                                lblCell(rowNo + i, 0).Enabled = True
                                lblCell(rowNo + i, 1).Enabled = True
                                lblCell(rowNo + i, 2).Enabled = True
                                lblCell(rowNo + i, 3).Enabled = True
                                lblCell(rowNo + i, 4).Enabled = True
                                lblCell(rowNo + i, 5).Enabled = True
                                txtCellValue(rowNo + i).Enabled = True
                                myOD(TabControl1.SelectedIndex, rowNo + i).Deleted = False
                                ' The same enabled state is pushed to other windows showing this
                                ' section and device. Their controls are separate objects over the
                                ' same table rows.
                                For Each frm As Form In myParent.MdiChildren
                                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me Then
                                        If CType(frm, OD_Communication).OD_type = OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 0).Enabled = True
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 1).Enabled = True
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 2).Enabled = True
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 3).Enabled = True
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 4).Enabled = True
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 5).Enabled = True
                                            CType(frm, OD_Communication).txtCellValue(rowNo + i).Enabled = True

                                        End If
                                    End If
                                Next

                            Else
                                lblCell(rowNo + i, 0).Enabled = False
                                lblCell(rowNo + i, 1).Enabled = False
                                lblCell(rowNo + i, 2).Enabled = False
                                lblCell(rowNo + i, 3).Enabled = False
                                lblCell(rowNo + i, 4).Enabled = False
                                lblCell(rowNo + i, 5).Enabled = False
                                txtCellValue(rowNo + i).Enabled = False
                                myOD(TabControl1.SelectedIndex, rowNo + i).Deleted = True
                                For Each frm As Form In myParent.MdiChildren
                                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me Then
                                        If CType(frm, OD_Communication).OD_type = OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 0).Enabled = False
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 1).Enabled = False
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 2).Enabled = False
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 3).Enabled = False
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 4).Enabled = False
                                            CType(frm, OD_Communication).lblCell(rowNo + i, 5).Enabled = False
                                            CType(frm, OD_Communication).txtCellValue(rowNo + i).Enabled = False

                                        End If
                                    End If
                                Next

                            End If
                        Next
                    ElseIf OD_type = 1 Then 'RPDO-Com
                        ' Any other one-byte row in RPDO communication refuses the reserved types
                        ' F1 to FB and also FC and FD.
                        If u8int >= &HF1 AndAlso u8int <= &HFB Then
                            MsgBox("We cannot use Reserved Transmission type: 0xF1 to 0xFB")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        ElseIf u8int = &HFC OrElse u8int = &HFD Then
                            MsgBox("We cannot use Transmission type: 0xFC and 0xFD for RPDO due to RTR frame")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End If
                    ElseIf OD_type = 3 Then 'TPDO-COM
                        ' In TPDO communication a one-byte row accepts only 0, 1 and FC to FF. For
                        ' a TPDO with hardware, 0, FC, FD and FE are also refused, which leaves 1
                        ' and FF.
                        If u8int >= &HF1 AndAlso u8int <= &HFB Then
                            MsgBox("We cannot use Reserved Transmission type: 0xF1 to 0xFB")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End If

                        If u8int >= 2 AndAlso u8int <= 240 Then
                            MsgBox("We only can use 1 for sync cyclic TPDO")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End If

                        If u8int = 252 OrElse u8int = 253 Then
                            ' rowNo \ 3 is the TPDO number, because each TPDO takes three rows in
                            ' this section; row 5, for example, belongs to TPDO 1.
                            If myParent.ConFigDevice.TPDOWithHW(TabControl1.SelectedIndex, rowNo \ 3) = True Then ' This TPDO include hardware
                                MsgBox("We cannot use Remote Request for hardware TPDO")
                                CType(sender, TextBox).BackColor = Color.Yellow
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                        If u8int = 0 OrElse u8int = 254 Then
                            If myParent.ConFigDevice.TPDOWithHW(TabControl1.SelectedIndex, rowNo \ 3) = True Then ' This TPDO include hardware
                                MsgBox("We cannot use Acyclic for hardware TPDO")
                                CType(sender, TextBox).BackColor = Color.Yellow
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If

                        Dim bTempOnlyOneSyncTPDO As Boolean
                        ' Types 0, 1 and 252 count as the synchronous group, and 253, 254 and 255
                        ' as the other. All other TPDOs are then moved into the new value's group.
                        ' In the synchronous case 253 becomes 252, 255 becomes 1 and 254 becomes
                        ' 0. Otherwise 252 becomes 253, 0 becomes 254 and anything up to 240
                        ' becomes 255.
                        If u8int = 0 OrElse u8int = 1 OrElse u8int = 252 Then
                            bTempOnlyOneSyncTPDO = True
                        Else
                            bTempOnlyOneSyncTPDO = False
                        End If

                        If bTempOnlyOneSyncTPDO Then
                            For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(TabControl1.SelectedIndex) - 1
                                ' Transmission-type rows sit at 2 + 3*j, so rows 2, 5, 8 and so
                                ' on. The edited row is skipped because its new value is stored at
                                ' the end. The other boxes are read as hex, and the "0x0" text
                                ' written here parses as 0.
                                If rowNo <> 2 + j * 3 Then
                                    If Convert.ToByte(txtCellValue(2 + j * 3).Text, 16) = 253 Then
                                        txtCellValue(2 + j * 3).Text = "0xFC"
                                        myOD(TabControl1.SelectedIndex, 2 + j * 3).Value4Integer = 252
                                    ElseIf Convert.ToByte(txtCellValue(2 + j * 3).Text, 16) = 255 Then
                                        txtCellValue(2 + j * 3).Text = "0x01"
                                        myOD(TabControl1.SelectedIndex, 2 + j * 3).Value4Integer = 1
                                    ElseIf Convert.ToByte(txtCellValue(2 + j * 3).Text, 16) = 254 Then
                                        txtCellValue(2 + j * 3).Text = "0x0"
                                        myOD(TabControl1.SelectedIndex, 2 + j * 3).Value4Integer = 0
                                    End If

                                End If
                            Next
                        Else
                            For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(TabControl1.SelectedIndex) - 1
                                If rowNo <> 2 + j * 3 Then
                                    If Convert.ToByte(txtCellValue(2 + j * 3).Text, 16) = 252 Then
                                        txtCellValue(2 + j * 3).Text = "0xFD"
                                        myOD(TabControl1.SelectedIndex, 2 + j * 3).Value4Integer = 253
                                    ElseIf Convert.ToByte(txtCellValue(2 + j * 3).Text, 16) = 0 Then
                                        txtCellValue(2 + j * 3).Text = "0xFE"
                                        myOD(TabControl1.SelectedIndex, 2 + j * 3).Value4Integer = 254
                                    ElseIf Convert.ToByte(txtCellValue(2 + j * 3).Text, 16) <= 240 Then
                                        txtCellValue(2 + j * 3).Text = "0xFF"
                                        myOD(TabControl1.SelectedIndex, 2 + j * 3).Value4Integer = 255
                                    End If

                                End If
                            Next

                        End If

                        ' The tables of devices 0 to 3 other than the selected one are changed
                        ' directly; their boxes in open windows are updated in the next loop.
                        For i As Integer = 0 To 3
                            If i <> TabControl1.SelectedIndex Then
                                If bTempOnlyOneSyncTPDO Then
                                    For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(i) - 1
                                        If myOD(i, 2 + j * 3).Value4Integer = 253 Then
                                            myOD(i, 2 + j * 3).Value4Integer = 252
                                        ElseIf myOD(i, 2 + j * 3).Value4Integer = 255 Then
                                            myOD(i, 2 + j * 3).Value4Integer = 1
                                        ElseIf myOD(i, 2 + j * 3).Value4Integer = 254 Then
                                            myOD(i, 2 + j * 3).Value4Integer = 0
                                        End If
                                    Next
                                Else
                                    For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(i) - 1
                                        If myOD(i, 2 + j * 3).Value4Integer = 252 Then
                                            myOD(i, 2 + j * 3).Value4Integer = 253
                                        ElseIf myOD(i, 2 + j * 3).Value4Integer = 0 Then
                                            myOD(i, 2 + j * 3).Value4Integer = 254
                                        ElseIf myOD(i, 2 + j * 3).Value4Integer <= 240 Then
                                            myOD(i, 2 + j * 3).Value4Integer = 255
                                        End If
                                    Next
                                End If
                            End If
                        Next

                        ' Each open TPDO communication window, this one included, has its boxes
                        ' rewritten for the device it shows, so the text matches the adjusted
                        ' tables.
                        If bTempOnlyOneSyncTPDO Then
                            For Each frm As Form In myParent.MdiChildren
                                If frm.GetType Is GetType(OD_Communication) AndAlso CType(frm, OD_Communication).OD_type = 3 Then
                                    For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(CType(frm, OD_Communication).TabControl1.SelectedIndex) - 1
                                        If Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 253 Then
                                            CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFC"
                                        ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 255 Then
                                            CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0x01"
                                        ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 254 Then
                                            CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0x0"
                                        End If
                                    Next
                                End If
                            Next
                        Else
                            For Each frm As Form In myParent.MdiChildren
                                If frm.GetType Is GetType(OD_Communication) AndAlso CType(frm, OD_Communication).OD_type = 3 Then
                                    For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(CType(frm, OD_Communication).TabControl1.SelectedIndex) - 1
                                        If Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 252 Then
                                            CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFD"
                                        ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 0 Then
                                            CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFE"
                                        ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) <= 240 Then
                                            CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFF"
                                        End If
                                    Next
                                End If
                            Next

                        End If

                    End If

                    ' The value is stored only after all checks pass, so a cancelled edit leaves
                    ' the table unchanged.
                    CType(sender, TextBox).BackColor = SystemColors.Window
                    myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u8int
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 2 Then
                    Try
                        ' A 16-bit row accepts 0 to FFFF in hex, with or without the "0x" prefix.
                        u16int = Convert.ToUInt16(sender.text, 16)
                    Catch ex As Exception
                        MsgBox("Must be hex unsigned 16 bits of integer")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End Try
                    CType(sender, TextBox).BackColor = SystemColors.Window
                    myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u16int
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 8 Then
                    CType(sender, TextBox).BackColor = SystemColors.Window
                    ' String rows are stored as typed, with no checks.
                    myOD(TabControl1.SelectedIndex, rowNo).Value4String = sender.TEXT
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 3 Then
                    Try
                        ' A trailing H, added for high-speed TPDO rows, is removed before parsing,
                        ' and the stored value carries no marker.
                        u32int = Convert.ToUInt32(CType(sender, TextBox).Text.TrimEnd("H"c), 16)
                    Catch ex As Exception
                        MsgBox("Must be hex unsigned 32 bits of integer")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End Try

                    If OD_type = 0 Then

                        If myOD(TabControl1.SelectedIndex, rowNo).Name = "COB-ID Sync" Then
                            ' A sync COB-ID must fit the 11-bit standard identifier, so at most
                            ' 2047 (&H7FF).
                            If u32int > 2047 Then
                                MsgBox("Sync COB-ID must be standard frame")
                                CType(sender, TextBox).BackColor = Color.Yellow
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If

                    CType(sender, TextBox).BackColor = SystemColors.Window

                    myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u32int
                    ' The sync COB-ID is shared by devices 0 to 3. It is copied to the same row of
                    ' each device, to the parent's CANOpen_SyncID and to slot 2 of each device's
                    ' receive-ID list.
                    If myOD(TabControl1.SelectedIndex, rowNo).Name = "COB-ID Sync" Then
                        myOD(0, rowNo).Value4Integer = u32int
                        myOD(1, rowNo).Value4Integer = u32int
                        myOD(2, rowNo).Value4Integer = u32int
                        myOD(3, rowNo).Value4Integer = u32int
                        myParent.CANOpen_SyncID = u32int

                    End If
                    ' The communication cycle period is copied to the same row of devices 0 to 3
                    ' in the same way.
                    If myOD(TabControl1.SelectedIndex, rowNo).Name = "Com cycle Period in uS" Then
                        myOD(0, rowNo).Value4Integer = u32int
                        myOD(1, rowNo).Value4Integer = u32int
                        myOD(2, rowNo).Value4Integer = u32int
                        myOD(3, rowNo).Value4Integer = u32int
                    End If

                    If myOD(TabControl1.SelectedIndex, rowNo).Name = "COB-ID Sync" Then
                        myParent.ConFigDevice.RxCANID4CANOpen(0, 2) = u32int
                        myParent.ConFigDevice.RxCANID4CANOpen(1, 2) = u32int
                        myParent.ConFigDevice.RxCANID4CANOpen(2, 2) = u32int
                        myParent.ConFigDevice.RxCANID4CANOpen(3, 2) = u32int
                    End If

                    If myOD(TabControl1.SelectedIndex, rowNo).Name = "COB-ID Sync" Then
                        ' After the sync ID changes, each device's RxCANID_order is re-sorted over
                        ' RPDOQty + 4 entries so that the receive IDs it points to run from
                        ' largest to smallest. Each inner pass carries the largest remaining ID
                        ' from the bottom up to position j. For example, IDs 0x180, 0x080 and
                        ' 0x200 end up ordered 0x200, 0x180, 0x080.
                        For i As Integer = 0 To myParent.ConFigDevice.DeviceQty - 1
                            For j As Integer = 0 To myParent.ConFigDevice.RPDOQty(i) + 4 - 2
                                For k As Integer = myParent.ConFigDevice.RPDOQty(i) + 4 - 1 To j Step -1
                                    For m As Integer = 0 To k - j - 1
                                        If myParent.ConFigDevice.RxCANID4CANOpen(i, myParent.RxCANID_order(i)(k - m)) > myParent.ConFigDevice.RxCANID4CANOpen(i, myParent.RxCANID_order(i)(k - m - 1)) Then
                                            Dim bTemp As Byte
                                            bTemp = myParent.RxCANID_order(i)(k - m)
                                            myParent.RxCANID_order(i)(k - m) = myParent.RxCANID_order(i)(k - m - 1)
                                            myParent.RxCANID_order(i)(k - m - 1) = bTemp
                                        End If
                                    Next
                                Next
                            Next
                        Next
                    End If

                    ' These two values apply to all devices. Every other open window on this section
                    ' receives the new text in the same row, whatever its selected device.
                    If myOD(TabControl1.SelectedIndex, rowNo).Name = "COB-ID Sync" OrElse myOD(TabControl1.SelectedIndex, rowNo).Name = "Com cycle Period in uS" Then
                        For Each frm As Form In myParent.MdiChildren
                            If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso CType(frm, OD_Communication).OD_type = OD_type Then
                                CType(frm, OD_Communication).txtCellValue(rowNo).Text = sender.text
                            End If
                        Next

                    End If


                End If

                ' The edited text is copied to other windows showing the same section and device.
                ' It is not validated again there, and the table already holds the value.
                For Each frm As Form In myParent.MdiChildren
                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso CType(frm, OD_Communication).OD_type = OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                        CType(frm, OD_Communication).txtCellValue(rowNo).Text = sender.text
                    End If
                Next
            ' Sections 2 and 4, PDO mapping: a one-byte row holds the number of mapped objects,
            ' and a 32-bit row holds one mapping entry.
            Case 2, 4
                If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then
                    Try
                        u8int = Convert.ToByte(sender.text, 16)
                    Catch ex As Exception
                        MsgBox("Number of mapped objects is 1 to Hex 0A")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' The count must be 1 to 10. For example, 3 enables the next three rows and
                    ' marks rows four to ten after the count row Deleted.
                    If u8int = 0 OrElse u8int > 10 Then
                        MsgBox("Number of mapped objects is 1 to Hex 0A")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End If
                    CType(sender, TextBox).BackColor = SystemColors.Window
                    myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u8int

                    ' Precondition: the ten rows after a count row exist in the arrays.
                    For i As Integer = rowNo + 1 To rowNo + 10
                        If i <= rowNo + u8int Then
                            myOD(TabControl1.SelectedIndex, i).Deleted = False
                            For j As Integer = 0 To 5
                                lblCell(i, j).Enabled = True
                            Next
                            txtCellValue(i).Enabled = True
                        Else
                            myOD(TabControl1.SelectedIndex, i).Deleted = True
                            For j As Integer = 0 To 5
                                lblCell(i, j).Enabled = False
                            Next
                            txtCellValue(i).Enabled = False
                        End If
                    Next
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 3 Then
                    Try
                        u32int = Convert.ToUInt32(sender.text, 16)
                    Catch ex As Exception
                        MsgBox("Must be hex unsigned 32 bits of integer")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' A mapping entry packs index, sub-index and bit length, so &H20010220 is
                    ' index 2001, sub-index 02, length 32 bits. The index must be 2000 to 5FFF and
                    ' the length 1 to 64. The sub-index byte is not checked.
                    If (u32int And &HFFFF0000) < &H20000000 OrElse (u32int And &HFFFF0000) > &H5FFF0000 Then
                        MsgBox("Mapped Index must be in range Hex 2000 to 5FFF")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End If

                    If (u32int And &HFF) = 0 OrElse (u32int And &HFF) > &H40 Then
                        MsgBox("Mapped Object Bits must be in range 1 to 64")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End If

                    CType(sender, TextBox).BackColor = SystemColors.Window

                    myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u32int

                End If
                ' Other windows on the same section and device get the text. For count rows they
                ' also get the enabled state of the ten following rows, using the count parsed
                ' above.
                For Each frm As Form In myParent.MdiChildren
                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso CType(frm, OD_Communication).OD_type = OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                        CType(frm, OD_Communication).txtCellValue(rowNo).Text = sender.text
                        If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then

                            For j As Integer = rowNo + 1 To rowNo + 10
                                If j <= rowNo + u8int Then
                                    For k As Integer = 0 To 5
                                        CType(frm, OD_Communication).lblCell(j, k).Enabled = True
                                    Next
                                    CType(frm, OD_Communication).txtCellValue(j).Enabled = True
                                Else
                                    For k As Integer = 0 To 5
                                        CType(frm, OD_Communication).lblCell(j, k).Enabled = False
                                    Next
                                    CType(frm, OD_Communication).txtCellValue(j).Enabled = False
                                End If
                            Next
                        End If
                    End If
                Next

            ' Manufacturer section: a UINT8 row with sub-index 0 sets how many following rows are
            ' used. The next row decides the kind of group: digital-input groups allow 1 to 10,
            ' and other groups allow 1 to 32 (&H20).
            Case 5
                If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 AndAlso myOD(TabControl1.SelectedIndex, rowNo).SubIndex = 0 Then
                    Dim rowNo_end As Integer
                    ' Precondition: the row after the count row exists, and so do the following 10
                    ' or 32 rows.
                    If myOD(TabControl1.SelectedIndex, rowNo + 1).IsDigitalInput Then
                        Try
                            u8int = Convert.ToByte(sender.text, 16)
                        Catch ex As Exception
                            MsgBox("largest Sub-index for Din is 1 to Hex 0A")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End Try
                        If u8int = 0 OrElse u8int > 10 Then
                            MsgBox("largest Sub-index for Din is 1 to Hex 0A")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End If
                        CType(sender, TextBox).BackColor = SystemColors.Window
                        myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u8int

                        ' Digital groups enable or disable the name, value, access, index, type
                        ' and both value controls for the ten rows after the count.
                        For i As Integer = rowNo + 1 To rowNo + 10
                            If i <= rowNo + u8int Then
                                myOD(TabControl1.SelectedIndex, i).Deleted = False
                                lblCell(i, 1).Enabled = True
                                lblCell(i, 2).Enabled = True
                                lblCell(i, 4).Enabled = True
                                lblCell(i, 5).Enabled = True
                                txtIndexValue(i).Enabled = True
                                cmbType(i).Enabled = True
                                cmbCellValue(i).Enabled = True
                                txtCellValue(i).Enabled = True

                            Else
                                myOD(TabControl1.SelectedIndex, i).Deleted = True
                                lblCell(i, 1).Enabled = False
                                lblCell(i, 2).Enabled = False
                                lblCell(i, 4).Enabled = False
                                lblCell(i, 5).Enabled = False
                                txtIndexValue(i).Enabled = False
                                cmbType(i).Enabled = False
                                cmbCellValue(i).Enabled = False
                                txtCellValue(i).Enabled = False
                            End If
                        Next
                    Else

                        Try
                            u8int = Convert.ToByte(sender.text, 16)

                        Catch ex As Exception
                            MsgBox("largest Sub-index for Analog In is 1 to Hex 20")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End Try

                        If u8int = 0 OrElse u8int > 32 Then
                            MsgBox("largest Sub-index for Analog In is 1 to Hex 20")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            e.Cancel = True
                            Exit Sub
                        End If
                        CType(sender, TextBox).BackColor = SystemColors.Window
                        myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u8int

                        ' Non-digital groups use the type label in column 3 rather than cmbType,
                        ' because Load places cmbType only for digital-input rows.
                        For i As Integer = rowNo + 1 To rowNo + 32
                            If i <= rowNo + u8int Then
                                myOD(TabControl1.SelectedIndex, i).Deleted = False
                                lblCell(i, 1).Enabled = True
                                lblCell(i, 4).Enabled = True
                                lblCell(i, 5).Enabled = True
                                txtIndexValue(i).Enabled = True
                                lblCell(i, 3).Enabled = True 'This is label, that is different lblCell lists
                                cmbCellValue(i).Enabled = True

                            Else
                                myOD(TabControl1.SelectedIndex, i).Deleted = True
                                lblCell(i, 1).Enabled = False
                                lblCell(i, 4).Enabled = False
                                lblCell(i, 5).Enabled = False
                                txtIndexValue(i).Enabled = False
                                lblCell(i, 3).Enabled = False
                                cmbCellValue(i).Enabled = False
                            End If
                        Next
                    End If

                    ' rowNo_end limits the mirrored rows to 10 for digital groups and 32
                    ' otherwise, matching the loops above.
                    rowNo_end = 32
                    If myOD(TabControl1.SelectedIndex, rowNo + 1).IsDigitalInput Then
                        rowNo_end = 10
                    End If

                    'Update first level sub-index data:Start Address, Numbers of Din and HighSpeedTPDOs Qty
                    For Each frm As Form In myParent.MdiChildren
                        If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso CType(frm, OD_Communication).OD_type = OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                            For i As Integer = rowNo + 1 To rowNo + rowNo_end
                                If i <= rowNo + u8int Then

                                    CType(frm, OD_Communication).lblCell(i, 1).Enabled = True

                                    CType(frm, OD_Communication).lblCell(i, 2).Enabled = True

                                    CType(frm, OD_Communication).lblCell(i, 3).Enabled = True

                                    CType(frm, OD_Communication).lblCell(i, 4).Enabled = True
                                    CType(frm, OD_Communication).lblCell(i, 5).Enabled = True
                                    CType(frm, OD_Communication).txtIndexValue(i).Enabled = True
                                    CType(frm, OD_Communication).cmbType(i).Enabled = True
                                    CType(frm, OD_Communication).cmbCellValue(i).Enabled = True
                                    CType(frm, OD_Communication).txtCellValue(i).Enabled = True
                                Else
                                    CType(frm, OD_Communication).lblCell(i, 1).Enabled = False
                                    CType(frm, OD_Communication).lblCell(i, 2).Enabled = False
                                    CType(frm, OD_Communication).lblCell(i, 3).Enabled = False
                                    CType(frm, OD_Communication).lblCell(i, 4).Enabled = False
                                    CType(frm, OD_Communication).lblCell(i, 5).Enabled = False
                                    CType(frm, OD_Communication).txtIndexValue(i).Enabled = False
                                    CType(frm, OD_Communication).cmbType(i).Enabled = False
                                    CType(frm, OD_Communication).cmbCellValue(i).Enabled = False
                                    CType(frm, OD_Communication).txtCellValue(i).Enabled = False

                                End If
                            Next
                        End If
                    Next

                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 2 Then 'UINT16
                    Try
                        u16int = Convert.ToUInt16(sender.text, 16)
                    Catch ex As Exception
                        MsgBox("TPDO Periods must be Hex 5 to Hex FFFF")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' Any other UINT16 row in this section must be at least 5, so FFFF is the
                    ' upper end.
                    If u16int < 5 Then
                        MsgBox("TPDO Periods must be Hex 5 to Hex FFFF")
                        CType(sender, TextBox).BackColor = Color.Yellow
                        e.Cancel = True
                        Exit Sub
                    End If
                    CType(sender, TextBox).BackColor = SystemColors.Window
                    myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = u16int
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 3 Then 'UINT32

                End If
                ' This window's text is copied to the others. For 32-bit rows in this section
                ' nothing is parsed or stored.
                For Each frm As Form In myParent.MdiChildren
                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso CType(frm, OD_Communication).OD_type = OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                        CType(frm, OD_Communication).txtCellValue(rowNo).Text = txtCellValue(rowNo).Text

                    End If
                Next

        End Select

        ' Enabling both save menu items marks the dictionary as changed.
        myParent.SaveODFileToolStripMenuItem.Enabled = True
        myParent.SaveODFileAToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Validates a new manufacturer index and moves the whole object to it. It requires hex 2000 to
    ''' 5FFF and that no other row already has the new index with this row's sub-index. It then
    ''' gives each row that shared this row's old index the new one. If any two undeleted rows then
    ''' collide, it restores all indices and cancels. Rows 0 to 126 of the parent's manufacturer
    ''' table for the selected device are scanned.
    ''' </summary>
    Private Sub txtIndexValue_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) 'Change mfg objects
        Dim rowNo As UInt16 = sender.name
        Dim u16int As UInt16
        Try
            u16int = Convert.ToUInt16(sender.TEXT, 16)
        Catch ex As Exception
            MsgBox("Mfg specific Profile index must be hex: 2000 to 5FFF")
            CType(sender, TextBox).BackColor = Color.Yellow
            e.Cancel = True
            Exit Sub
        End Try

        If u16int >= &H2000 AndAlso u16int <= &H5FFF Then
            For i As Integer = 0 To 126
                ' Pre-check: another row with the new index and this row's sub-index is a direct
                ' clash, and both boxes turn yellow.
                If i <> rowNo AndAlso myParent.OD4Mfg(TabControl1.SelectedIndex, i).Index = u16int AndAlso myParent.OD4Mfg(TabControl1.SelectedIndex, i).SubIndex = myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).SubIndex Then
                    MsgBox("You cannot change index to this value because Another item has index with the same value too")
                    CType(sender, TextBox).BackColor = Color.Yellow
                    txtIndexValue(i).BackColor = Color.Yellow
                    e.Cancel = True
                    Exit Sub
                End If
            Next
            CType(sender, TextBox).BackColor = SystemColors.Window
            ' A copy of each row's index, so the move can be undone if the full check below fails.
            Dim temp(126) As UInt16
            For i As Integer = 0 To 126
                temp(i) = myParent.OD4Mfg(TabControl1.SelectedIndex, i).Index
            Next

            ' Rows that shared this row's old index move with it, which keeps an object's
            ' sub-indices together. For example, rows with index 2001 and sub-indices 0, 1 and 2
            ' all move when any one of them is changed to 2005. This row changes last, so the
            ' comparison still sees its old index.
            For i As Integer = 0 To 126
                If i <> rowNo Then
                    txtIndexValue(i).BackColor = SystemColors.Window
                    If myParent.OD4Mfg(TabControl1.SelectedIndex, i).Index = myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Index Then
                        myParent.OD4Mfg(TabControl1.SelectedIndex, i).Index = u16int
                    End If
                End If
            Next

            myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Index = u16int

            ' Full pairwise check among undeleted rows. The move can create clashes the pre-check
            ' missed, such as a sub-index of the moved group that already exists under the new
            ' index.
            For i As Integer = 0 To 126
                If i = 126 Then Exit For
                If myParent.OD4Mfg(TabControl1.SelectedIndex, i).Deleted Then Continue For
                For j As Integer = i + 1 To 126
                    If myParent.OD4Mfg(TabControl1.SelectedIndex, j).Deleted Then Continue For
                    If myParent.OD4Mfg(TabControl1.SelectedIndex, i).Index = myParent.OD4Mfg(TabControl1.SelectedIndex, j).Index Then
                        If myParent.OD4Mfg(TabControl1.SelectedIndex, i).SubIndex = myParent.OD4Mfg(TabControl1.SelectedIndex, j).SubIndex Then
                            MsgBox("You cannot change index to this value because Another item has index with the same value too")
                            CType(sender, TextBox).BackColor = Color.Yellow
                            If i <> rowNo Then txtIndexValue(i).BackColor = Color.Yellow
                            If j <> rowNo Then txtIndexValue(j).BackColor = Color.Yellow
                            e.Cancel = True

                            For k As Integer = 0 To 126
                                myParent.OD4Mfg(TabControl1.SelectedIndex, k).Index = temp(k)
                            Next
                            Exit Sub
                        End If
                    End If
                Next
            Next

            ' All index boxes are rewritten because the move may have changed many rows.
            For i As Integer = 0 To 126
                txtIndexValue(i).Text = myParent.OD4Mfg(TabControl1.SelectedIndex, i).Index.ToString("X4")
            Next


        Else
            MsgBox("Mfg specific Profile index must be hex: 2000 to 5FFF")
            CType(sender, TextBox).BackColor = Color.Yellow
            e.Cancel = True
            Exit Sub
        End If

        ' Other windows of this section and device get all 127 index boxes refreshed from the
        ' table.
        For Each frm As Form In myParent.MdiChildren
            If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso Me.OD_type = CType(frm, OD_Communication).OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                CType(frm, OD_Communication).txtIndexValue(rowNo).Text = txtIndexValue(rowNo).Text
                For i As Integer = 0 To 126
                    CType(frm, OD_Communication).txtIndexValue(i).Text = myOD(TabControl1.SelectedIndex, i).Index.ToString("X4")
                Next
            End If
        Next

        myParent.SaveODFileToolStripMenuItem.Enabled = True
        myParent.SaveODFileAToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' The tab shown before the current one. The tab-change handler sets it after calling
    ''' updateDisplay, which reads it.
    ''' </summary>
    Private TabIndex_old As Integer = 0
    ''' <summary>
    ''' Stores the chosen input number in the row's Value4Integer. From row 95 on, the row's Type
    ''' follows the chosen analog input's encoding as 7 - AnalogInputType: 0 gives 7 (REAL32), 1
    ''' gives 6 (INT32), 2 gives 5 (INT16), 3 gives 4 (INT8), 4 gives 3 (UINT32), 5 gives 2 (UINT16)
    ''' and 6 gives 1 (UINT8). These match the widths getAnalogRawInput produces. The handler then
    ''' refreshes live values and mirrors the choice to other windows.
    ''' </summary>
    Private Sub cmbCellValue_IndexChanged(sender As Object, e As EventArgs) 'Change mfg objects
        Dim rowNo As UInt16 = sender.name

        ' No selection (-1) is stored as 0, so afterwards it reads as input 0.
        If CType(sender, ComboBox).SelectedIndex = -1 Then
            myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Value4Integer = 0
        Else
            myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Value4Integer = CType(sender, ComboBox).SelectedIndex
        End If

        If rowNo >= 95 AndAlso CType(sender, ComboBox).SelectedIndex <> -1 Then
            myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Type = 7 - myParent.ConFigDevice.AnalogInputType(CType(sender, ComboBox).SelectedIndex)
            Select Case myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Type
                Case 1
                    lblCell(rowNo, 3).Text = "UINT8"
                Case 2
                    lblCell(rowNo, 3).Text = "UINT16"
                Case 3
                    lblCell(rowNo, 3).Text = "UINT32"
                Case 4
                    lblCell(rowNo, 3).Text = "INT8"
                Case 5
                    lblCell(rowNo, 3).Text = "INT16"
                Case 6
                    lblCell(rowNo, 3).Text = "INT32"
                Case 7
                    lblCell(rowNo, 3).Text = "REAL32"
                Case Else

            End Select
        End If
        ' The value column is refreshed so it shows the newly chosen input straight away.
        updataMfgRealTimeOD()
        For Each frm As Form In myParent.MdiChildren
            If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso Me.OD_type = CType(frm, OD_Communication).OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                ' Setting another window's selection can raise that window's own handler, which
                ' stores the same value and refreshes its value column.
                CType(frm, OD_Communication).cmbCellValue(rowNo).SelectedIndex = CType(sender, ComboBox).SelectedIndex
                If rowNo >= 95 Then
                    Select Case myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Type
                        Case 1
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "UINT8"
                        Case 2
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "UINT16"
                        Case 3
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "UINT32"
                        Case 4
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "INT8"
                        Case 5
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "INT16"
                        Case 6
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "INT32"
                        Case 7
                            CType(frm, OD_Communication).lblCell(rowNo, 3).Text = "REAL32"
                        Case Else

                    End Select
                End If

            End If
        Next

        myParent.SaveODFileToolStripMenuItem.Enabled = True
        myParent.SaveODFileAToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Switches a digital-input row between Bool and the packed uint8 and uint16 forms. Moving away
    ''' from Bool puts the bit-string label in column 2 in place of the input combo and shows the
    ''' packed value. Moving to Bool puts the combo back and shows one input's state. The new Type
    ''' is stored last, so the tests below see the old one.
    ''' </summary>
    Private Sub cmbType_IndexChanged(sender As Object, e As EventArgs) 'Change mfg objects
        Dim rowNo As UInt16 = sender.name
        If myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Type = 0 Then 'original is boolean
            If CType(sender, ComboBox).SelectedIndex <> 0 Then 'original one is boolean, this time is not
                ' The combo leaves the layout cell before the label is added, so the two never
                ' share column 2.
                tlpParameter1.Controls.Remove(cmbCellValue(rowNo))
                If myOD(TabControl1.SelectedIndex, rowNo).Value4String Is Nothing Then
                    lblCell(rowNo, 2).Text = "U"
                    myOD(TabControl1.SelectedIndex, rowNo).Value4String = "U"
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Value4String = "" Then
                    lblCell(rowNo, 2).Text = "U"
                    myOD(TabControl1.SelectedIndex, rowNo).Value4String = "U"
                Else
                    lblCell(rowNo, 2).Text = Trim(myOD(TabControl1.SelectedIndex, rowNo).Value4String)
                End If

                tlpParameter1.Controls.Add(lblCell(rowNo, 2), 2, rowNo)

                If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then
                    lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFF).ToString("X2")
                ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 2 Then
                    lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFFFF).ToString("X4")
                End If

                ' Other windows showing the same section and device get the same type selection
                ' and the same column-2 swap.
                For Each frm As Form In myParent.MdiChildren
                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso Me.OD_type = CType(frm, OD_Communication).OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                        CType(frm, OD_Communication).cmbType(rowNo).SelectedIndex = CType(sender, ComboBox).SelectedIndex
                        CType(frm, OD_Communication).tlpParameter1.Controls.Remove(CType(frm, OD_Communication).cmbCellValue(rowNo))
                        CType(frm, OD_Communication).lblCell(rowNo, 2).Text = Trim(myOD(TabControl1.SelectedIndex, rowNo).Value4String)
                        CType(frm, OD_Communication).tlpParameter1.Controls.Add(CType(frm, OD_Communication).lblCell(rowNo, 2), 2, rowNo)

                        If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then
                            CType(frm, OD_Communication).lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFF).ToString("X2")
                        ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 2 Then
                            CType(frm, OD_Communication).lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFFFF).ToString("X4")
                        End If

                    End If
                Next
            End If
        Else 'uint8 or 16
            If CType(sender, ComboBox).SelectedIndex = 0 Then
                tlpParameter1.Controls.Remove(lblCell(rowNo, 2))
                ' The saved input number becomes the selection if it is within the list; otherwise
                ' the selection is cleared.
                If myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Value4Integer <= cmbCellValue(rowNo).Items.Count - 1 Then
                    cmbCellValue(rowNo).SelectedIndex = myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Value4Integer
                Else
                    cmbCellValue(rowNo).SelectedIndex = -1
                End If
                tlpParameter1.Controls.Add(cmbCellValue(rowNo), 2, rowNo)

                ' In Bool form, Value4Integer numbers the one input whose state is shown.
                lblCell(rowNo, 4).Text = IIf(myParent.DigitalInput_g(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4Integer) = True, "True", "False")

                For Each frm As Form In myParent.MdiChildren
                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso Me.OD_type = CType(frm, OD_Communication).OD_type AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                        CType(frm, OD_Communication).cmbType(rowNo).SelectedIndex = CType(sender, ComboBox).SelectedIndex
                        CType(frm, OD_Communication).tlpParameter1.Controls.Remove(CType(frm, OD_Communication).lblCell(rowNo, 2))

                        If myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Value4Integer <= CType(frm, OD_Communication).cmbCellValue(rowNo).Items.Count - 1 Then
                            CType(frm, OD_Communication).cmbCellValue(rowNo).SelectedIndex = myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Value4Integer
                        Else
                            CType(frm, OD_Communication).cmbCellValue(rowNo).SelectedIndex = -1
                        End If

                        CType(frm, OD_Communication).tlpParameter1.Controls.Add(CType(frm, OD_Communication).cmbCellValue(rowNo), 2, rowNo)

                        CType(frm, OD_Communication).lblCell(rowNo, 4).Text = IIf(myParent.DigitalInput_g(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4Integer) = True, "True", "False")

                    End If
                Next
            End If
        End If


        ' The Type is updated only now. Because of cmbType's item order, the selected index is the
        ' Type code, and the value label is then recomputed from the bit string.
        myParent.OD4Mfg(TabControl1.SelectedIndex, rowNo).Type = CType(sender, ComboBox).SelectedIndex
        If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then
            lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFF).ToString("X2")
        ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 2 Then
            lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFFFF).ToString("X4")
        End If

        myParent.SaveODFileToolStripMenuItem.Enabled = True
        myParent.SaveODFileAToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Double-clicking a packed digital-input row's name opens the bit setup dialog for 8 or 16
    ''' bits, seeded with the current bit string. On OK the returned string is stored, shown as the
    ''' name and turned into the live value. The save items are enabled whether or not OK was
    ''' chosen.
    ''' </summary>
    Private Sub Name4DigitalIn_change(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim rowNo As Integer = sender.name

        If myOD(TabControl1.SelectedIndex, rowNo).Type = 1 Then
            Dim Din As DiaDinForUint = New DiaDinForUint(myParent, myOD(TabControl1.SelectedIndex, rowNo).Value4String)
            If Din.ShowDialog = DialogResult.OK Then
                myOD(TabControl1.SelectedIndex, rowNo).Value4String = Din.ResultStr
                lblCell(rowNo, 2).Text = Din.ResultStr
                lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFF).ToString("X2")
            End If
            ' ShowDialog leaves the form undisposed when it closes, so it is disposed here.
            Din.Dispose()
        ElseIf myOD(TabControl1.SelectedIndex, rowNo).Type = 2 Then
            Dim Din16 As DiaDinForUint16 = New DiaDinForUint16(myParent, myOD(TabControl1.SelectedIndex, rowNo).Value4String)
            If Din16.ShowDialog = DialogResult.OK Then
                myOD(TabControl1.SelectedIndex, rowNo).Value4String = Din16.ResultStr
                lblCell(rowNo, 2).Text = Din16.ResultStr
                lblCell(rowNo, 4).Text = "0x" + (getDigitalInput(TabControl1.SelectedIndex, myOD(TabControl1.SelectedIndex, rowNo).Value4String) And &HFFFF).ToString("X4")
            End If
            Din16.Dispose()

        End If

        myParent.SaveODFileToolStripMenuItem.Enabled = True
        myParent.SaveODFileAToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Double-clicking a transmission-type box opens a dialog for the value. Tag "R" passes True as
    ''' the dialog's first flag. The third flag is True only for a TPDO whose PDO has no hardware.
    ''' On OK, a TPDO value sets TPDO_Sync and moves the TPDOs of all devices into one group, as the
    ''' validating handler does. An RPDO value sets that RPDO's sync flag and count.
    ''' </summary>
    Private Sub TransmittionType_change(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim rowNo As Integer = sender.name
        Dim ReadOnlyByte As Boolean = IIf(CType(sender, TextBox).Tag = "R", True, False)
        Dim bTemp As Boolean = False

        ' rowNo \ 3 gives the PDO number, with three rows per PDO.
        If ReadOnlyByte = False AndAlso myParent.ConFigDevice.TPDOWithHW(TabControl1.SelectedIndex, rowNo \ 3) = False Then
            bTemp = True 'We can set up High Speed TPDO
        End If

        ' The current text is parsed as hex, and the "0x" prefix is accepted.
        Dim TS As diaTransmissionType4CANOpen = New diaTransmissionType4CANOpen(ReadOnlyByte, Convert.ToByte(sender.text, 16), bTemp)

        If TS.ShowDialog = DialogResult.OK Then
            CType(sender, TextBox).Text = "0x" + TS.TransmissionValue.ToString("X2")
            myOD(TabControl1.SelectedIndex, rowNo).Value4Integer = TS.TransmissionValue
            If ReadOnlyByte = False Then
                ' TPDO_Sync is True for 0 to 252. The loops below apply the same group mapping as
                ' the validating handler, over devices 0 to DeviceQty - 1.
                myParent.TPDO_Sync = IIf(myOD(TabControl1.SelectedIndex, rowNo).Value4Integer < 253, True, False)
                If myParent.TPDO_Sync Then

                    'TPDO Type 253 =>252
                    For i As Integer = 0 To myParent.ConFigDevice.TPDOQty(TabControl1.SelectedIndex) - 1
                        If rowNo <> 2 + i * 3 Then
                            If Convert.ToByte(txtCellValue(2 + i * 3).Text, 16) = 253 Then
                                txtCellValue(2 + i * 3).Text = "0xFC"
                                myOD(TabControl1.SelectedIndex, 2 + i * 3).Value4Integer = 252
                            ElseIf Convert.ToByte(txtCellValue(2 + i * 3).Text, 16) = 255 Then
                                txtCellValue(2 + i * 3).Text = "0x01"
                                myOD(TabControl1.SelectedIndex, 2 + i * 3).Value4Integer = 1
                            ElseIf Convert.ToByte(txtCellValue(2 + i * 3).Text, 16) = 254 Then
                                txtCellValue(2 + i * 3).Text = "0x0"
                                myOD(TabControl1.SelectedIndex, 2 + i * 3).Value4Integer = 0
                            End If

                        End If
                    Next

                    For i As Integer = 0 To myParent.ConFigDevice.DeviceQty - 1
                        If i <> TabControl1.SelectedIndex Then
                            For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(i) - 1
                                If myOD(i, 2 + j * 3).Value4Integer = 253 Then
                                    myOD(i, 2 + j * 3).Value4Integer = 252
                                ElseIf myOD(i, 2 + j * 3).Value4Integer = 255 Then
                                    myOD(i, 2 + j * 3).Value4Integer = 1
                                ElseIf myOD(i, 2 + j * 3).Value4Integer = 254 Then
                                    myOD(i, 2 + j * 3).Value4Integer = 0
                                End If
                            Next
                        End If
                    Next

                    ' Each open TPDO communication window, this one included, has its
                    ' transmission-type boxes rewritten for the device it shows.
                    For Each frm As Form In myParent.MdiChildren
                        If frm.GetType Is GetType(OD_Communication) AndAlso CType(frm, OD_Communication).OD_type = 3 Then
                            For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(CType(frm, OD_Communication).TabControl1.SelectedIndex) - 1
                                If Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 253 Then
                                    CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFC"
                                ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 255 Then
                                    CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0x01"
                                ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 254 Then
                                    CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0x0"
                                End If
                            Next
                        End If
                    Next

                Else
                    For i As Integer = 0 To myParent.ConFigDevice.TPDOQty(TabControl1.SelectedIndex) - 1
                        If rowNo <> 2 + i * 3 Then
                            If Convert.ToByte(txtCellValue(2 + i * 3).Text, 16) = 252 Then
                                txtCellValue(2 + i * 3).Text = "0xFD"
                                myOD(TabControl1.SelectedIndex, 2 + i * 3).Value4Integer = 253
                            ElseIf Convert.ToByte(txtCellValue(2 + i * 3).Text, 16) = 0 Then
                                txtCellValue(2 + i * 3).Text = "0xFE"
                                myOD(TabControl1.SelectedIndex, 2 + i * 3).Value4Integer = 254
                            ElseIf Convert.ToByte(txtCellValue(2 + i * 3).Text, 16) <= 240 Then
                                txtCellValue(2 + i * 3).Text = "0xFF"
                                myOD(TabControl1.SelectedIndex, 2 + i * 3).Value4Integer = 255
                            End If

                        End If
                    Next

                    For i As Integer = 0 To myParent.ConFigDevice.DeviceQty - 1
                        If i <> TabControl1.SelectedIndex Then
                            For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(i) - 1
                                If myOD(i, 2 + j * 3).Value4Integer = 252 Then
                                    myOD(i, 2 + j * 3).Value4Integer = 253
                                ElseIf myOD(i, 2 + j * 3).Value4Integer = 0 Then
                                    myOD(i, 2 + j * 3).Value4Integer = 254
                                ElseIf myOD(i, 2 + j * 3).Value4Integer <= 240 Then
                                    myOD(i, 2 + j * 3).Value4Integer = 255
                                End If
                            Next
                        End If
                    Next

                    For Each frm As Form In myParent.MdiChildren
                        If frm.GetType Is GetType(OD_Communication) AndAlso CType(frm, OD_Communication).OD_type = 3 Then
                            For j As Integer = 0 To myParent.ConFigDevice.TPDOQty(CType(frm, OD_Communication).TabControl1.SelectedIndex) - 1
                                If Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 252 Then
                                    CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFD"
                                ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) = 0 Then
                                    CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFE"
                                ElseIf Convert.ToByte(CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text, 16) <= 240 Then
                                    CType(frm, OD_Communication).txtCellValue(2 + j * 3).Text = "0xFF"
                                End If
                            Next
                        End If
                    Next

                End If

            Else
                ' RPDO_Sync is True below 254, and RPDO_SyncQty then holds the transmission type;
                ' for 254 and 255 the count is cleared to 0. For example, type 3 gives True and 3,
                ' and type 255 gives False and 0.
                myParent.RPDO_Sync(TabControl1.SelectedIndex, rowNo \ 3) = IIf(myOD(TabControl1.SelectedIndex, rowNo).Value4Integer < 254, True, False)
                myParent.RPDO_SyncQty(TabControl1.SelectedIndex, rowNo \ 3) = myOD(TabControl1.SelectedIndex, rowNo).Value4Integer

                If myParent.RPDO_Sync(TabControl1.SelectedIndex, rowNo \ 3) = False Then
                    myParent.RPDO_SyncQty(TabControl1.SelectedIndex, rowNo \ 3) = 0
                End If

                ' Only RPDO communication windows other than this one on the same device get the
                ' new text. The TPDO path updates other windows through its group loops instead.
                For Each frm As Form In myParent.MdiChildren
                    If frm.GetType Is GetType(OD_Communication) AndAlso frm IsNot Me AndAlso Me.OD_type = CType(frm, OD_Communication).OD_type AndAlso CType(frm, OD_Communication).OD_type = 1 AndAlso CType(frm, OD_Communication).TabControl1.SelectedIndex = TabControl1.SelectedIndex Then
                        CType(frm, OD_Communication).txtCellValue(rowNo).Text = txtCellValue(rowNo).Text
                    End If
                Next
            End If


        End If
        TS.Dispose()
    End Sub

    ''' <summary>
    ''' Writes one value into the value column of row RowNo: to the label when IsLabel is True,
    ''' otherwise to the text box. Strings are written unchanged. Integer codes 1 to 6 are written
    ''' as hex padded to 2, 4 or 8 digits by size, so V4int 31 with DataType 2 gives "0x001F". Other
    ''' codes, including 0 and 7, leave the cell unchanged.
    ''' </summary>
    Friend Sub dispay1Item(ByVal RowNo As Integer, ByVal DataType As Byte, ByVal V4int As UInt32, ByVal V4Str As String, ByVal IsLabel As Boolean)
        If IsLabel Then
            If DataType = 8 Then
                lblCell(RowNo, 4).Text = V4Str
            ElseIf DataType = 1 OrElse DataType = 4 Then
                lblCell(RowNo, 4).Text = "0x" + V4int.ToString("X2")
            ElseIf DataType = 2 OrElse DataType = 5 Then
                lblCell(RowNo, 4).Text = "0x" + V4int.ToString("X4")
            ElseIf DataType = 3 OrElse DataType = 6 Then
                lblCell(RowNo, 4).Text = "0x" + V4int.ToString("X8")
            End If
        Else
            If DataType = 8 Then
                txtCellValue(RowNo).Text = V4Str
            ElseIf DataType = 1 OrElse DataType = 4 Then
                txtCellValue(RowNo).Text = "0x" + V4int.ToString("X2")
            ElseIf DataType = 2 OrElse DataType = 5 Then
                txtCellValue(RowNo).Text = "0x" + V4int.ToString("X4")
            ElseIf DataType = 3 OrElse DataType = 6 Then
                txtCellValue(RowNo).Text = "0x" + V4int.ToString("X8")
            End If
        End If


    End Sub

End Class
