' Builds the settings dialog's runtime-created editing grids when the form loads, filling every
' new control from the parent window's ConFigDevice configuration. After Param2Form has copied the
' shared parameters into the designer-made controls, the load routine builds its sections in a
' fixed order: the CAN acceptance-filter bit grid, the combined discrete input selectors, the
' analog input rows, and four supported-PGN tables. Each created control gets a Name that encodes
' its array indices and is wired to a shared Validating, Leave or SelectedIndexChanged handler.
' The order matters because the PGN data selectors list the analog input names, so the analog rows
' must exist first. Throughout, the shared progress4ConfigLoading value rises from 3 to 100, with
' a DoEvents after each step. At the end several tab pages are shown in turn and the first page is
' selected again.
Imports System.Runtime.InteropServices.Marshal
Imports CANSimulator.CANCtrl

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' How far diaSettings_Load has come, 0 to 100; diaDisplayConfigLoading shows it.
    ''' </summary>
    Public Shared progress4ConfigLoading As Integer

    ''' <summary>
    ''' Runs once when the dialog first loads. The row-creation blocks read their sizes from
    ''' controls that Param2Form has just filled: cmbDigitalInputQty, cmbAnalogInputQTY,
    ''' rdo11BitsCANID and the four numSupportPGNQty boxes. Moving Param2Form below any of these
    ''' blocks would size the grids from designer defaults instead of the loaded configuration.
    ''' </summary>
    Private Sub diaSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' i and ii are reused by every loop below: first as filter row and bit index, then as
        ' input or PGN row index and analog name index.
        Dim i As Integer          'Counter
        Dim ii As Integer          'Counter
        ' The 2-bit mask selector of the filter row being built; it is recomputed for each bit,
        ' though it depends only on the row.
        Dim defaultSelection As Integer

        ' FlatButtons with an item height of 1 and a fixed size collapse the tab strip to a
        ' one-pixel line, so the page headers are effectively hidden and the page shown is chosen
        ' only by setting SelectedIndex in code, as the end of this routine does.
        Me.TabControl1.Appearance = TabAppearance.FlatButtons
        Me.TabControl1.ItemSize = New Size(0, 1)
        Me.TabControl1.SizeMode = TabSizeMode.Fixed

        ' Each progress step is followed by DoEvents. This lets pending window messages run in the
        ' middle of this long synchronous load, so whatever displays the shared value can repaint.
        ' It also means other queued input or events can be processed before the load finishes.
        progress4ConfigLoading = 3
        Application.DoEvents()

        'Load shared parameters from Configstring into form
        Param2Form()

        ' Param2Form has completed at this point, so every control it fills holds the
        ' configuration values that the rest of this routine reads back.
        progress4ConfigLoading = 10
        Application.DoEvents()

        ' The Enabled state of the parent's three save items is recorded in Save_old, SaveAs_old
        ' and SaveAll_old before it is overwritten on the next lines, so the state from before the
        ' dialog opened is still available afterwards.
        Save_old = myParent.SaveSettingsToolStripMenuItem.Enabled
        SaveAs_old = myParent.SaveSettingsAsToolStripMenuItem.Enabled
        SaveAll_old = myParent.SaveAllToolStripMenuItem.Enabled

        ' The three save items are forced on and then, together with the open item, hidden, so the
        ' parent's menu does not show save or open commands while this dialog is loading and open.
        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveSettingsToolStripMenuItem.Enabled = True
        myParent.SaveSettingsAsToolStripMenuItem.Enabled = True
        myParent.SaveAllToolStripMenuItem.Visible = False
        myParent.SaveSettingsToolStripMenuItem.Visible = False
        myParent.SaveSettingsAsToolStripMenuItem.Visible = False
        myParent.OpenSettingsToolStripMenuItem.Visible = False

        ' Hides the horizontal bars of the scrollable analog, combined-input and PGN areas before
        ' their content is added. The same panels of SplitContainer2, 4, 8 and 9 get a stronger
        ' treatment once their tables are filled.
        tblLayoutAnalogInput.HorizontalScroll.Visible = False
        tblpCombinedDIN1.HorizontalScroll.Visible = False
        SplitContainer2.Panel2.HorizontalScroll.Visible = False
        SplitContainer4.Panel2.HorizontalScroll.Visible = False
        SplitContainer8.Panel2.HorizontalScroll.Visible = False
        SplitContainer9.Panel2.HorizontalScroll.Visible = False
        tblpSupportedPGN1.HorizontalScroll.Visible = False

        ' The filter grid below creates 16 × 29 = 464 text boxes, which is the largest block of
        ' control creation in the routine.
        progress4ConfigLoading = 20
        Application.DoEvents()

        ' TAB CAN physical Layer
        ' create array at runtime
        For i = 0 To 15
            ' ii walks bit positions 0 to 28, the 29 bits of an extended CAN identifier; i walks
            ' the 16 filter rows.
            For ii = 0 To 28
                ' FilterBits keeps these controls after load, so other code in the dialog can read
                ' the grid back.
                FilterBits(i, ii) = New TextBox
                FilterBits(i, ii).Text = "0"
                ' The Name holds both indices separated by "C"; filter 3, bit 10 becomes "3C10".
                ' The shared Validating handler can therefore identify its cell from the sender
                ' alone.
                FilterBits(i, ii).Name = i & "C" & ii
                FilterBits(i, ii).TextAlign = HorizontalAlignment.Center
                FilterBits(i, ii).Dock = DockStyle.Fill
                ' Every cell starts as "0". Only the enabled cells of active filters are
                ' overwritten below, so disabled cells keep showing "0".
                ToolTip1.SetToolTip(FilterBits(i, ii), "must be 0 or 1 or X")
                ' FilterUseMask packs one 2-bit mask number per filter, with filter i in bits 2i
                ' and 2i+1. The result picks one of four Mask entries. Example: FilterUseMask =
                ' &H24 (binary 100100) gives mask 0 for filter 0, mask 1 for filter 1 and mask 2
                ' for filter 2. Filter 15 uses bits 30 and 31.
                defaultSelection = CInt(myParent.ConFigDevice.FilterUseMask >> (2 * i) And 3UL)

                ' Only the first FilterQTY rows are editable. Rows from FilterQTY to 15 are still
                ' created and placed, but disabled.
                If i <= FilterQTY - 1 Then
                    ' In 11-bit identifier mode only bits 0 to 10 carry meaning, so the upper 18
                    ' cells of an active row are disabled and left at "0". In 29-bit mode all
                    ' cells of an active row are enabled.
                    If rdo11BitsCANID.Checked Then
                        If ii > 10 Then
                            FilterBits(i, ii).Enabled = False
                        Else
                            FilterBits(i, ii).Enabled = True
                            ' A clear mask bit means the filter ignores that identifier bit, which
                            ' the grid shows as "x". Only bits the chosen mask has set show the
                            ' filter's own 0 or 1. Example: Mask = &H7F0 and Filter = &H120 give
                            ' "x" for bits 0 to 3, "0" for bit 4, "1" for bits 5 and 8, and "0"
                            ' for bits 6, 7, 9 and 10.
                            If CType(myParent.ConFigDevice.Mask(defaultSelection) And (1 << ii), Boolean) = False Then
                                FilterBits(i, ii).Text = "x"
                            Else
                                ' IIf evaluates both of its branches, which is harmless here
                                ' because both are plain string constants.
                                FilterBits(i, ii).Text = CStr(IIf(CType(myParent.ConFigDevice.Filter(i) And (1 << ii), Boolean) = False, "0", "1"))
                            End If
                        End If
                    Else
                        ' Extended-identifier path: same mask/filter decoding as the 11-bit
                        ' branch, applied to all 29 bit positions.
                        FilterBits(i, ii).Enabled = True
                        If CType(myParent.ConFigDevice.Mask(defaultSelection) And (1 << ii), Boolean) = False Then
                            FilterBits(i, ii).Text = "x"
                        Else
                            FilterBits(i, ii).Text = CStr(IIf(CType(myParent.ConFigDevice.Filter(i) And (1 << ii), Boolean) = False, "0", "1"))
                        End If
                    End If
                Else
                    ' Filters beyond FilterQTY keep the initial "0" text and cannot be edited,
                    ' while still taking up their row in the table.
                    FilterBits(i, ii).Enabled = False
                End If
                ' Columns run right to left by bit number: bit 0 lands in column 29 and bit 28 in
                ' column 1, so each row reads as a binary number with the high bit on the left.
                ' Rows start at 1, because this loop places nothing in row 0 or column 0.
                Me.TableLayoutCANFilter.Controls.Add(FilterBits(i, ii), 29 - ii, i + 1)

                ' Each cell shares one Validating handler. The tooltip states the accepted
                ' characters as 0, 1 or X.
                AddHandler FilterBits(i, ii).Validating, AddressOf txtFilterValidating
            Next ii
        Next i

        ' The discrete-input section that follows reads DiscreteInputs_name texts, which must
        ' already hold the names loaded by Param2Form.
        progress4ConfigLoading = 30
        Application.DoEvents()

        ' TAB discrete Input
        Dim ItemList() As String
        ' Item 0 is "Undefined" and items 1 to 10 are the current texts of the ten discrete input
        ' name boxes, so a stored selector value n stands for discrete input n and 0 for no input.
        ItemList = New String(10) {"Undefined", DiscreteInputs_name(0).Text, DiscreteInputs_name(1).Text, DiscreteInputs_name(2).Text, DiscreteInputs_name(3).Text, DiscreteInputs_name(4).Text, DiscreteInputs_name(5).Text, DiscreteInputs_name(6).Text, DiscreteInputs_name(7).Text, DiscreteInputs_name(8).Text, DiscreteInputs_name(9).Text}
        ' Truncates the list to SelectedIndex + 1 entries. Example: with
        ' cmbDigitalInputQty.SelectedIndex = 4 the list keeps "Undefined" plus the first four
        ' input names. Every selector below gets this shortened list, so only configured inputs
        ' can be chosen.
        ReDim Preserve ItemList(Me.cmbDigitalInputQty.SelectedIndex)
        ' For each combined discrete input, 16 selectors are made: four tables (the third index)
        ' by four nibble positions (the first index). The middle index is the input's row.
        For i = 0 To NumOfUsedCDIMax - 1
            ' The four tables are filled the same way. Table k reads its four selections from the
            ' 16-bit word CombinedDIN2Byte(k, i).
            CombinedDiecreteInput_Byte(0, i, 0) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 0) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 0) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 0) = New ComboBox
            ' DropDownList keeps the user from typing free text, so the selection always stays one
            ' of the listed inputs.
            CombinedDiecreteInput_Byte(0, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 0).Items.AddRange(ItemList)
            ' Nibble n of the word, taken by shifting right 4·n bits and masking with &HF, is the
            ' item index of selector n. Example: &H3021 selects item 1, 2, 0 and 3 for selectors 0
            ' to 3. Each nibble must be below the list's item count, because ComboBox throws
            ' ArgumentOutOfRangeException for an index it does not contain.
            CombinedDiecreteInput_Byte(0, i, 0).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(0, i) >> 4 * 0) And &HFUS
            CombinedDiecreteInput_Byte(1, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 0).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(1, i, 0).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(0, i) >> 4 * 1) And &HFUS
            CombinedDiecreteInput_Byte(2, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 0).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(2, i, 0).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(0, i) >> 4 * 2) And &HFUS
            CombinedDiecreteInput_Byte(3, i, 0).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 0).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 0).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(3, i, 0).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(0, i) >> 4 * 3) And &HFUS

            ' Second table: same decoding from CombinedDIN2Byte(1, i). These selectors are later
            ' placed into tblpCombinedDIN2.
            CombinedDiecreteInput_Byte(0, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 1) = New ComboBox
            CombinedDiecreteInput_Byte(0, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 1).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(0, i, 1).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(1, i) >> 4 * 0) And &HFUS
            CombinedDiecreteInput_Byte(1, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 1).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(1, i, 1).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(1, i) >> 4 * 1) And &HFUS
            CombinedDiecreteInput_Byte(2, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 1).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(2, i, 1).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(1, i) >> 4 * 2) And &HFUS
            CombinedDiecreteInput_Byte(3, i, 1).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 1).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 1).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(3, i, 1).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(1, i) >> 4 * 3) And &HFUS

            ' Third table, decoded from CombinedDIN2Byte(2, i) and later placed into
            ' tblpCombinedDIN3.
            CombinedDiecreteInput_Byte(0, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 2) = New ComboBox
            CombinedDiecreteInput_Byte(0, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 2).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(0, i, 2).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(2, i) >> 4 * 0) And &HFUS
            CombinedDiecreteInput_Byte(1, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 2).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(1, i, 2).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(2, i) >> 4 * 1) And &HFUS
            CombinedDiecreteInput_Byte(2, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 2).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(2, i, 2).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(2, i) >> 4 * 2) And &HFUS
            CombinedDiecreteInput_Byte(3, i, 2).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 2).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 2).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(3, i, 2).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(2, i) >> 4 * 3) And &HFUS

            ' Fourth table, decoded from CombinedDIN2Byte(3, i) and later placed into
            ' tblpCombinedDIN4.
            CombinedDiecreteInput_Byte(0, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(1, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(2, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(3, i, 3) = New ComboBox
            CombinedDiecreteInput_Byte(0, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(0, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(0, i, 3).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(0, i, 3).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(3, i) >> 4 * 0) And &HFUS
            CombinedDiecreteInput_Byte(1, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(1, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(1, i, 3).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(1, i, 3).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(3, i) >> 4 * 1) And &HFUS
            CombinedDiecreteInput_Byte(2, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(2, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(2, i, 3).Items.AddRange(ItemList)
            CombinedDiecreteInput_Byte(2, i, 3).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(3, i) >> 4 * 2) And &HFUS
            CombinedDiecreteInput_Byte(3, i, 3).DropDownStyle = ComboBoxStyle.DropDownList
            CombinedDiecreteInput_Byte(3, i, 3).Items.Clear()
            CombinedDiecreteInput_Byte(3, i, 3).Items.AddRange(ItemList)
            ' After this loop every selector exists but none is on the form yet. The tables are
            ' cleared and filled further down.
            CombinedDiecreteInput_Byte(3, i, 3).SelectedIndex = (myParent.ConFigDevice.CombinedDIN2Byte(3, i) >> 4 * 3) And &HFUS
        Next i

        ' TAB analog Input
        Me.tblLayoutAnalogInput.SuspendLayout()

        ' The first row's style serves as the template for every row added below, so new rows
        ' match the designer row's size type and height.
        Dim myRowStyle As System.Windows.Forms.RowStyle
        myRowStyle = Me.tblLayoutAnalogInput.RowStyles.Item(0)

        ' Height is 20 pixels per row. Example: a SelectedIndex of 3 gives (3 + 1) · 20 = 80
        ' pixels.
        Me.tblLayoutAnalogInput.Size = New System.Drawing.Size(796, (Me.cmbAnalogInputQTY.SelectedIndex + 1) * 20)

        ' Rows are only ever added, from AnaloginputQty_old up to the new count. If the count has
        ' not grown since the last build, nothing in the table is rebuilt and the existing text
        ' boxes keep their contents.
        If Me.cmbAnalogInputQTY.SelectedIndex > AnaloginputQty_old Then
            ' Example: AnaloginputQty_old = 2 and SelectedIndex = 5 create rows 2, 3 and 4. Three
            ' more entries of each analog array are filled, and the table grows by three rows.
            For i = AnaloginputQty_old To Me.cmbAnalogInputQTY.SelectedIndex - 1
                ' RowCount and RowStyles are grown together, so each added row has a style copied
                ' from the template.
                Me.tblLayoutAnalogInput.RowCount = Me.tblLayoutAnalogInput.RowCount + 1
                Me.tblLayoutAnalogInput.RowStyles.Add(New RowStyle(myRowStyle.SizeType, myRowStyle.Height))


                ' Row layout: column 0 label, 1 name, 2 unit, 3 data type, 4 byte order, 5 scale,
                ' 6 offset, 7 minimum, 8 maximum.
                AnalogInputs_name_unit_scale_offse(0, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(0, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(0, i).TextAlign = HorizontalAlignment.Right
                ' Later code reads these name boxes' texts back, since the PGN data selectors list
                ' them, so they must be filled before the PGN section runs.
                AnalogInputs_name_unit_scale_offse(0, i).Text = myParent.ConFigDevice.AnalogInputName(i)
                ' The integer row index is stored as the Name text, so the Leave handler can find
                ' which analog input was edited.
                AnalogInputs_name_unit_scale_offse(0, i).Name = i
                ' Leave fires when focus leaves the box, so a renamed input is handled once the
                ' user moves on rather than on every keystroke.
                AddHandler AnalogInputs_name_unit_scale_offse(0, i).Leave, AddressOf AnalogInputNameLeave
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(0, i), 1, i)

                ' Unit has no handler and is only taken from and shown as AnalogInputUnit.
                AnalogInputs_name_unit_scale_offse(1, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(1, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(1, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_name_unit_scale_offse(1, i).Text = myParent.ConFigDevice.AnalogInputUnit(i)
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(1, i), 2, i)

                ' Scale, offset, minimum and maximum all carry the row index in Name and get their
                ' own Validating handler. Validating runs on focus change, so setting Text here
                ' does not trigger it.
                AnalogInputs_name_unit_scale_offse(2, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(2, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(2, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_name_unit_scale_offse(2, i).Name = i
                AddHandler AnalogInputs_name_unit_scale_offse(2, i).Validating, AddressOf Scale_Validating
                ' The scale value is shown as stored. Its text form is whatever the stored
                ' AnalogInputScale value converts to.
                AnalogInputs_name_unit_scale_offse(2, i).Text = myParent.ConFigDevice.AnalogInputScale(i)
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(2, i), 5, i)

                ' Offset, as its tooltip says, is entered as the raw value in hex at which the
                ' physical value is zero.
                AnalogInputs_name_unit_scale_offse(3, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(3, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(3, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_name_unit_scale_offse(3, i).Name = i
                ToolTip1.SetToolTip(AnalogInputs_name_unit_scale_offse(3, i), "Offset is raw Value in hex when physical value is zero")
                AddHandler AnalogInputs_name_unit_scale_offse(3, i).Validating, AddressOf Offset_Validating
                ' The offset text is written as stored, with no hex formatting applied here, so
                ' AnalogInputOffset must already hold text in the form the Offset_Validating
                ' handler accepts.
                AnalogInputs_name_unit_scale_offse(3, i).Text = myParent.ConFigDevice.AnalogInputOffset(i)
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(3, i), 6, i)

                ' AnalogInputs_MinMax index 0 is the minimum and index 1 the maximum, placed in
                ' columns 7 and 8.
                AnalogInputs_MinMax(0, i) = New TextBox
                AnalogInputs_MinMax(0, i).Dock = DockStyle.Fill
                AnalogInputs_MinMax(0, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_MinMax(0, i).Name = i
                AddHandler AnalogInputs_MinMax(0, i).Validating, AddressOf min_Validating
                AnalogInputs_MinMax(0, i).Text = myParent.ConFigDevice.AnalogInputMin(i)
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_MinMax(0, i), 7, i)

                AnalogInputs_MinMax(1, i) = New TextBox
                AnalogInputs_MinMax(1, i).Dock = DockStyle.Fill
                AnalogInputs_MinMax(1, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_MinMax(1, i).Name = i
                AddHandler AnalogInputs_MinMax(1, i).Validating, AddressOf Max_Validating
                AnalogInputs_MinMax(1, i).Text = myParent.ConFigDevice.AnalogInputMax(i)
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_MinMax(1, i), 8, i)

                ' List (String) for analog inputs
                ItemList = New String(6) {"float (4 bytes)", "Int32", "Int16", "Int8", "UInt32", "UInt16", "UInt8"}

                ' Item order fixes the stored code: 0 float (4 bytes), 1 Int32, 2 Int16, 3 Int8, 4
                ' UInt32, 5 UInt16, 6 UInt8. AnalogInputType must be one of 0 to 6.
                AnalogInputs_Type_Endian(0, i) = New ComboBox
                AnalogInputs_Type_Endian(0, i).DropDownStyle = ComboBoxStyle.DropDownList
                AnalogInputs_Type_Endian(0, i).Items.Clear()
                AnalogInputs_Type_Endian(0, i).Items.AddRange(ItemList)
                AnalogInputs_Type_Endian(0, i).Name = i
                ' The handler is attached before SelectedIndex is set, so it does run once for
                ' every new row during load with the loaded type.
                AddHandler AnalogInputs_Type_Endian(0, i).SelectedIndexChanged, AddressOf Analog_Type_SelectedIndexChanged
                AnalogInputs_Type_Endian(0, i).SelectedIndex = myParent.ConFigDevice.AnalogInputType(i)
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_Type_Endian(0, i), 3, i)

                ' Item 0 is little endian and item 1 big endian, so AnalogInputEndian is expected
                ' to be 0 or 1.
                ItemList = New String(1) {"Little Endian", "Big Endian"}
                AnalogInputs_Type_Endian(1, i) = New ComboBox
                AnalogInputs_Type_Endian(1, i).DropDownStyle = ComboBoxStyle.DropDownList
                AnalogInputs_Type_Endian(1, i).Items.Clear()
                AnalogInputs_Type_Endian(1, i).Items.AddRange(ItemList)
                ' No change handler is attached to the byte-order box, so its selection is only
                ' read back by other code.
                Me.tblLayoutAnalogInput.Controls.Add(AnalogInputs_Type_Endian(1, i), 4, i)
                AnalogInputs_Type_Endian(1, i).SelectedIndex = myParent.ConFigDevice.AnalogInputEndian(i)

                ' AnalogInputs_label holds labels that already exist on the form. This routine
                ' only places them into column 0 of their row.
                Me.tblLayoutAnalogInput.Controls.Add(Me.AnalogInputs_label(i), 0, i)
            Next
            ' Records how many rows now exist, so a later pass adds only rows beyond this count.
            AnaloginputQty_old = Me.cmbAnalogInputQTY.SelectedIndex
        End If
        ' Layout was suspended for the whole batch, so the table lays out once here instead of
        ' after every Controls.Add.
        Me.tblLayoutAnalogInput.ResumeLayout()

        ' The four combined-input tables are each suspended, resized to 790 × 220 pixels and given
        ' NumOfUsedCDIMax rows before any control is placed in them.
        Me.tblpCombinedDIN1.SuspendLayout()

        ' Row 0 of tblpCombinedDIN1 supplies the row style template for all four combined tables.
        myRowStyle = Me.tblpCombinedDIN1.RowStyles.Item(0)

        Me.tblpCombinedDIN1.Size = New System.Drawing.Size(790, 220)
        Me.tblpCombinedDIN1.RowCount = NumOfUsedCDIMax


        Me.tblpCombinedDIN2.SuspendLayout()

        Me.tblpCombinedDIN2.Size = New System.Drawing.Size(790, 220)
        Me.tblpCombinedDIN2.RowCount = NumOfUsedCDIMax


        Me.tblpCombinedDIN3.SuspendLayout()

        Me.tblpCombinedDIN3.Size = New System.Drawing.Size(790, 220)
        Me.tblpCombinedDIN3.RowCount = NumOfUsedCDIMax


        Me.tblpCombinedDIN4.SuspendLayout()

        Me.tblpCombinedDIN4.Size = New System.Drawing.Size(790, 220)
        Me.tblpCombinedDIN4.RowCount = NumOfUsedCDIMax

        'create a table of label
        Dim LablCDI(NumOfUsedCDIMax - 1, 3) As Label

        ' This step marks the point where the combined-input tables are rebuilt from scratch.
        progress4ConfigLoading = 40
        Application.DoEvents()

        ' Clearing first makes the fill below replace whatever the tables held, including
        ' designer-placed controls, so each combined table ends up holding only what this loop
        ' adds.
        Me.tblpCombinedDIN1.Controls.Clear()
        Me.tblpCombinedDIN2.Controls.Clear()
        Me.tblpCombinedDIN3.Controls.Clear()
        Me.tblpCombinedDIN4.Controls.Clear()
        ' Each pass fills one row in all four tables: a "CDI" label numbered from 1 in column 0
        ' and that table's four selectors in columns 1 to 4.
        For i = 0 To NumOfUsedCDIMax - 1

            ' Labels are new local objects for each table, since one control can have only one
            ' parent.
            LablCDI(i, 0) = New Label
            LablCDI(i, 0).Text = "CDI" & (i + 1)
            Me.tblpCombinedDIN1.Controls.Add(LablCDI(i, 0), 0, i)

            ' Table index 0 of CombinedDiecreteInput_Byte goes to tblpCombinedDIN1, index 1 to
            ' tblpCombinedDIN2, and so on, with nibble position n in column n + 1.
            Me.tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(0, i, 0), 1, i)
            Me.tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(1, i, 0), 2, i)
            Me.tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(2, i, 0), 3, i)
            Me.tblpCombinedDIN1.Controls.Add(CombinedDiecreteInput_Byte(3, i, 0), 4, i)

            LablCDI(i, 1) = New Label
            LablCDI(i, 1).Text = "CDI" & (i + 1)
            Me.tblpCombinedDIN2.Controls.Add(LablCDI(i, 1), 0, i)

            Me.tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(0, i, 1), 1, i)
            Me.tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(1, i, 1), 2, i)
            Me.tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(2, i, 1), 3, i)
            Me.tblpCombinedDIN2.Controls.Add(CombinedDiecreteInput_Byte(3, i, 1), 4, i)

            LablCDI(i, 2) = New Label
            LablCDI(i, 2).Text = "CDI" & (i + 1)
            Me.tblpCombinedDIN3.Controls.Add(LablCDI(i, 2), 0, i)

            Me.tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(0, i, 2), 1, i)
            Me.tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(1, i, 2), 2, i)
            Me.tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(2, i, 2), 3, i)
            Me.tblpCombinedDIN3.Controls.Add(CombinedDiecreteInput_Byte(3, i, 2), 4, i)

            LablCDI(i, 3) = New Label
            LablCDI(i, 3).Text = "CDI" & (i + 1)
            Me.tblpCombinedDIN4.Controls.Add(LablCDI(i, 3), 0, i)

            Me.tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(0, i, 3), 1, i)
            Me.tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(1, i, 3), 2, i)
            Me.tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(2, i, 3), 3, i)
            Me.tblpCombinedDIN4.Controls.Add(CombinedDiecreteInput_Byte(3, i, 3), 4, i)

            ' The loop stops after the row with index 9, so at most ten rows (CDI1 to CDI10) are
            ' placed. That matches the ten CDI choices offered in the PGN data lists. The exit
            ' comes before the row-style step, so style templates are appended after the first
            ' nine rows only.
            If i = 9 Then
                Exit For
            End If

            ' A template style is appended to each of the four tables for every placed row before
            ' the last one.
            Me.tblpCombinedDIN1.RowStyles.Add(New RowStyle(myRowStyle.SizeType, myRowStyle.Height))
            Me.tblpCombinedDIN2.RowStyles.Add(New RowStyle(myRowStyle.SizeType, myRowStyle.Height))
            Me.tblpCombinedDIN3.RowStyles.Add(New RowStyle(myRowStyle.SizeType, myRowStyle.Height))
            Me.tblpCombinedDIN4.RowStyles.Add(New RowStyle(myRowStyle.SizeType, myRowStyle.Height))

        Next i

        ' With AutoScroll on, the panel manages its own scroll bars, so the horizontal settings
        ' are applied while AutoScroll is briefly off. Switching it back on restores vertical
        ' scrolling without re-showing the horizontal bar.
        Me.SplitContainer2.Panel2.HorizontalScroll.Maximum = 0
        Me.SplitContainer2.Panel2.AutoScroll = False
        Me.SplitContainer2.Panel2.HorizontalScroll.Visible = False
        Me.SplitContainer2.Panel2.AutoScroll = True

        Me.SplitContainer4.Panel2.HorizontalScroll.Maximum = 0
        Me.SplitContainer4.Panel2.AutoScroll = False
        Me.SplitContainer4.Panel2.HorizontalScroll.Visible = False
        Me.SplitContainer4.Panel2.AutoScroll = True

        Me.SplitContainer8.Panel2.HorizontalScroll.Maximum = 0
        Me.SplitContainer8.Panel2.AutoScroll = False
        Me.SplitContainer8.Panel2.HorizontalScroll.Visible = False
        Me.SplitContainer8.Panel2.AutoScroll = True

        Me.SplitContainer9.Panel2.HorizontalScroll.Maximum = 0
        Me.SplitContainer9.Panel2.AutoScroll = False
        Me.SplitContainer9.Panel2.HorizontalScroll.Visible = False
        Me.SplitContainer9.Panel2.AutoScroll = True


        ' Resumes layout of the four combined tables now that all their rows and controls are in
        ' place.
        Me.tblpCombinedDIN1.ResumeLayout()
        Me.tblpCombinedDIN2.ResumeLayout()
        Me.tblpCombinedDIN3.ResumeLayout()
        Me.tblpCombinedDIN4.ResumeLayout()

        ' The four PGN tables get the same suspend, resize and row-count treatment, using the
        ' counts held in numSupportPGNQty1 to 4.
        Me.tblpSupportedPGN1.SuspendLayout()

        ' Row 0 of tblpSupportedPGN1 is read as a template here, though no row styles are added in
        ' the PGN section.
        myRowStyle = Me.tblpSupportedPGN1.RowStyles.Item(0)

        ' Height is 22 pixels per PGN row. Example: a count of 5 gives 110 pixels. The Decimal
        ' Value of the numeric box is converted implicitly.
        Me.tblpSupportedPGN1.Size = New Size(782, numSupportPGNQty1.Value * 22)
        Me.tblpSupportedPGN1.RowCount = numSupportPGNQty1.Value

        Me.tblpSupportedPGN2.SuspendLayout()

        Me.tblpSupportedPGN2.Size = New Size(782, numSupportPGNQty2.Value * 22)
        Me.tblpSupportedPGN2.RowCount = numSupportPGNQty2.Value

        Me.tblpSupportedPGN3.SuspendLayout()

        Me.tblpSupportedPGN3.Size = New Size(782, numSupportPGNQty3.Value * 22)
        Me.tblpSupportedPGN3.RowCount = numSupportPGNQty3.Value

        Me.tblpSupportedPGN4.SuspendLayout()

        Me.tblpSupportedPGN4.Size = New Size(782, numSupportPGNQty4.Value * 22)
        Me.tblpSupportedPGN4.RowCount = numSupportPGNQty4.Value


        progress4ConfigLoading = 50
        Application.DoEvents()

        ' All four PGN tables are emptied before refilling, so the rows built below fully replace
        ' earlier content.
        Me.tblpSupportedPGN1.Controls.Clear()
        Me.tblpSupportedPGN2.Controls.Clear()
        Me.tblpSupportedPGN3.Controls.Clear()
        Me.tblpSupportedPGN4.Controls.Clear()

        ' Builds row i of the first PGN table. Each row holds, in columns 0 to 13: PGN, priority,
        ' reserved bit, page bit, DLC, eight data-byte selectors and the transmit period. A count
        ' of 0 skips the loop and leaves the table empty.
        For i = 0 To numSupportPGNQty1.Value - 1

            ' Controls of table k are stored at second index k (third index for PGNData), so all
            ' four tables share the same arrays.
            SupportedPGN(i, 0) = New TextBox
            SupportedPGN(i, 0).Dock = DockStyle.Fill
            SupportedPGN(i, 0).TextAlign = HorizontalAlignment.Right
            ' The Name gives one flat index across tables: row i of table k becomes i + k ·
            ' NumOf_PGN_BYNetwork. This stays unique while a table holds no more than
            ' NumOf_PGN_BYNetwork rows.
            SupportedPGN(i, 0).Name = i + 0 * NumOf_PGN_BYNetwork
            ' The stored PGN value is shown through an implicit conversion to text. The Validating
            ' handler runs when the user leaves the box.
            SupportedPGN(i, 0).Text = myParent.ConFigDevice.PGN(0, i)
            AddHandler SupportedPGN(i, 0).Validating, AddressOf SupportedPGN_Validating
            Me.tblpSupportedPGN1.Controls.Add(SupportedPGN(i, 0), 0, i)

            ' Items "0" to "7" give the priority index directly, so PGNPrio must be 0 to 7. No
            ' handler is attached, so the selection is only read back later.
            PGNPriority(i, 0) = New ComboBox()
            PGNPriority(i, 0).Items.Clear()
            PGNPriority(i, 0).Items.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7"})
            PGNPriority(i, 0).SelectedIndex = myParent.ConFigDevice.PGNPrio(0, i)
            Me.tblpSupportedPGN1.Controls.Add(PGNPriority(i, 0), 1, i)

            ' Selecting 0 first and then the decoded bit ensures the box has a defined selection.
            ' Both assignments come before the handler is attached, so loading does not fire
            ' PGNRes_SelectedIndexChanged.
            PGNRes(i, 0) = New ComboBox()
            PGNRes(i, 0).Items.Clear()
            PGNRes(i, 0).Items.AddRange(New String() {"0", "1"})
            PGNRes(i, 0).SelectedIndex = 0
            PGNRes(i, 0).Name = i + 0 * NumOf_PGN_BYNetwork
            ' The reserved-bit selector shows bit 17 of the stored PGN. Example: PGN &H1FEF1 has
            ' bit 17 clear, so item "0" is chosen.
            PGNRes(i, 0).SelectedIndex = CInt((myParent.ConFigDevice.PGN(0, i) >> 17) And 1UL)
            AddHandler PGNRes(i, 0).SelectedIndexChanged, AddressOf PGNRes_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNRes(i, 0), 2, i)

            ' The page selector follows the same pattern, with its handler also attached only
            ' after loading.
            PGNPage(i, 0) = New ComboBox()
            PGNPage(i, 0).Items.Clear()
            PGNPage(i, 0).Items.AddRange(New String() {"0", "1"})
            PGNPage(i, 0).SelectedIndex = 0
            PGNPage(i, 0).Name = i + 0 * NumOf_PGN_BYNetwork
            ' Bit 16 of the stored PGN picks the page item. Example: &H1FEF1 has bit 16 set, so
            ' item "1" is chosen.
            PGNPage(i, 0).SelectedIndex = CInt((myParent.ConFigDevice.PGN(0, i) >> 16) And 1UL)
            AddHandler PGNPage(i, 0).SelectedIndexChanged, AddressOf PGNPage_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNPage(i, 0), 3, i)

            ' Items "1" to "8" map DLC n to index n - 1. The selection is set only after the
            ' data-byte selectors of this row exist, further down.
            PGNDLC(i, 0) = New ComboBox()
            PGNDLC(i, 0).Items.Clear()
            PGNDLC(i, 0).Items.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
            PGNDLC(i, 0).Name = i + 0 * NumOf_PGN_BYNetwork
            Me.tblpSupportedPGN1.Controls.Add(PGNDLC(i, 0), 4, i)

            ' Data-byte selector 0 of this row. Each of the eight selectors gets the same list and
            ' is built the same way, differing only in which PGNData1 to PGNData8 array it reads.
            PGNData(0, i, 0) = New ComboBox()
            PGNData(0, i, 0).Items.Clear()
            PGNData(0, i, 0).Items.Add("User Defined")
            ' The list order fixes the stored code: 0 "User Defined", 1 to 10 CDI1 to CDI10, then
            ' one entry per analog input from index 11 on.
            PGNData(0, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            ' The analog names come from the text boxes built above. Example: with three analog
            ' inputs, items 11, 12 and 13 are their names, and a stored value of 12 selects the
            ' second input. The count is cmbAnalogInputQTY.SelectedIndex, which is 0 when no
            ' analog input is configured.
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(0, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            ' The Name gives a flat byte index of table · NumOf_PGN_BYNetwork · 8 + row · 8 +
            ' byte. Example: table 0, row 2, byte 5 gives 21, which a shared handler can split
            ' back into byte, row and table.
            PGNData(0, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 0
            ' A stored value beyond the list length throws ArgumentOutOfRangeException. For
            ' example, this happens after analog inputs were reduced so that an index from 11 up
            ' no longer exists.
            PGNData(0, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData1(0, i)
            ' The starting selection is saved as an SByte, which holds item indices up to 127, so
            ' a later change can be compared with the previous choice. It is saved before the
            ' handler is attached, so loading raises no change event.
            DataSelectedIndex_old(0, i, 0) = CType(PGNData(0, i, 0).SelectedIndex, SByte)
            ' Attached after the initial selection, so PGNData_SelectedIndexChanged responds only
            ' to later changes.
            AddHandler PGNData(0, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            ' Data bytes 0 to 7 fill columns 5 to 12 of the row.
            Me.tblpSupportedPGN1.Controls.Add(PGNData(0, i, 0), 5, i)

            PGNData(1, i, 0) = New ComboBox()
            PGNData(1, i, 0).Items.Clear()
            PGNData(1, i, 0).Items.Add("User Defined")
            PGNData(1, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(1, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(1, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 1
            PGNData(1, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData2(0, i)
            DataSelectedIndex_old(1, i, 0) = CType(PGNData(1, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(1, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(1, i, 0), 6, i)

            PGNData(2, i, 0) = New ComboBox()
            PGNData(2, i, 0).Items.Clear()
            PGNData(2, i, 0).Items.Add("User Defined")
            PGNData(2, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(2, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(2, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 2
            PGNData(2, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData3(0, i)
            DataSelectedIndex_old(2, i, 0) = CType(PGNData(2, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(2, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(2, i, 0), 7, i)

            PGNData(3, i, 0) = New ComboBox()
            PGNData(3, i, 0).Items.Clear()
            PGNData(3, i, 0).Items.Add("User Defined")
            PGNData(3, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(3, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(3, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 3
            PGNData(3, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData4(0, i)
            DataSelectedIndex_old(3, i, 0) = CType(PGNData(3, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(3, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(3, i, 0), 8, i)

            PGNData(4, i, 0) = New ComboBox()
            PGNData(4, i, 0).Items.Clear()
            PGNData(4, i, 0).Items.Add("User Defined")
            PGNData(4, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(4, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(4, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 4
            PGNData(4, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData5(0, i)
            DataSelectedIndex_old(4, i, 0) = CType(PGNData(4, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(4, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(4, i, 0), 9, i)

            PGNData(5, i, 0) = New ComboBox()
            PGNData(5, i, 0).Items.Clear()
            PGNData(5, i, 0).Items.Add("User Defined")
            PGNData(5, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(5, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(5, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 5
            PGNData(5, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData6(0, i)
            DataSelectedIndex_old(5, i, 0) = CType(PGNData(5, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(5, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(5, i, 0), 10, i)

            PGNData(6, i, 0) = New ComboBox()
            PGNData(6, i, 0).Items.Clear()
            PGNData(6, i, 0).Items.Add("User Defined")
            PGNData(6, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(6, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(6, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 6
            PGNData(6, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData7(0, i)
            DataSelectedIndex_old(6, i, 0) = CType(PGNData(6, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(6, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(6, i, 0), 11, i)

            PGNData(7, i, 0) = New ComboBox()
            PGNData(7, i, 0).Items.Clear()
            PGNData(7, i, 0).Items.Add("User Defined")
            PGNData(7, i, 0).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(7, i, 0).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(7, i, 0).Name = 0 * NumOf_PGN_BYNetwork * 8 + i * 8 + 7
            PGNData(7, i, 0).SelectedIndex = myParent.ConFigDevice.PGNData8(0, i)
            DataSelectedIndex_old(7, i, 0) = CType(PGNData(7, i, 0).SelectedIndex, SByte)
            AddHandler PGNData(7, i, 0).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN1.Controls.Add(PGNData(7, i, 0), 12, i)

            ' The DLC handler is attached only after all eight data-byte selectors of the row
            ' exist, then triggered by the selection on the next line, so it runs once per row
            ' during load on a fully built row.
            AddHandler PGNDLC(i, 0).SelectedIndexChanged, AddressOf PGNDLC_SelectedIndexChanged
            ' Stored DLC n selects index n - 1. Example: DLC 8 selects item "8" at index 7. A
            ' stored 0 gives -1, which leaves the box with no selection.
            PGNDLC(i, 0).SelectedIndex = myParent.ConFigDevice.PGNDLC(0, i) - 1

            ' The transmit period text box carries the same flat row index as the PGN box and is
            ' validated when focus leaves it.
            PGNTransmitPeriods(i, 0) = New TextBox()
            PGNTransmitPeriods(i, 0).Dock = DockStyle.Fill
            PGNTransmitPeriods(i, 0).TextAlign = HorizontalAlignment.Right
            PGNTransmitPeriods(i, 0).Name = i + 0 * NumOf_PGN_BYNetwork
            ' The period is shown with CStr of PGNRate, so its text uses the current culture's
            ' number format.
            PGNTransmitPeriods(i, 0).Text = CStr(myParent.ConFigDevice.PGNRate(0, i))
            AddHandler PGNTransmitPeriods(i, 0).Validating, AddressOf PGNTransmitPeriods_Validating
            ' Column 13 is the last of the row's fourteen columns.
            Me.tblpSupportedPGN1.Controls.Add(PGNTransmitPeriods(i, 0), 13, i)

        Next i

        ' Second PGN table: identical row construction, with table index 1 in every array and in
        ' every flat Name index.
        For i = 0 To numSupportPGNQty2.Value - 1

            SupportedPGN(i, 1) = New TextBox
            SupportedPGN(i, 1).Dock = DockStyle.Fill
            SupportedPGN(i, 1).TextAlign = HorizontalAlignment.Right
            ' With k = 1, row i gets the Name i + NumOf_PGN_BYNetwork, following right after the
            ' first table's index range.
            SupportedPGN(i, 1).Name = i + 1 * NumOf_PGN_BYNetwork
            SupportedPGN(i, 1).Text = myParent.ConFigDevice.PGN(1, i)
            AddHandler SupportedPGN(i, 1).Validating, AddressOf SupportedPGN_Validating
            Me.tblpSupportedPGN2.Controls.Add(SupportedPGN(i, 1), 0, i)

            PGNPriority(i, 1) = New ComboBox()
            PGNPriority(i, 1).Items.Clear()
            PGNPriority(i, 1).Items.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7"})
            PGNPriority(i, 1).SelectedIndex = myParent.ConFigDevice.PGNPrio(1, i)
            Me.tblpSupportedPGN2.Controls.Add(PGNPriority(i, 1), 1, i)

            PGNRes(i, 1) = New ComboBox()
            PGNRes(i, 1).Items.Clear()
            PGNRes(i, 1).Items.AddRange(New String() {"0", "1"})
            PGNRes(i, 1).SelectedIndex = 0
            PGNRes(i, 1).Name = i + 1 * NumOf_PGN_BYNetwork
            PGNRes(i, 1).SelectedIndex = CInt((myParent.ConFigDevice.PGN(1, i) >> 17) And 1UL)
            AddHandler PGNRes(i, 1).SelectedIndexChanged, AddressOf PGNRes_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNRes(i, 1), 2, i)

            PGNPage(i, 1) = New ComboBox()
            PGNPage(i, 1).Items.Clear()
            PGNPage(i, 1).Items.AddRange(New String() {"0", "1"})
            PGNPage(i, 1).SelectedIndex = 0
            PGNPage(i, 1).Name = i + 1 * NumOf_PGN_BYNetwork
            PGNPage(i, 1).SelectedIndex = CInt((myParent.ConFigDevice.PGN(1, i) >> 16) And 1UL)
            AddHandler PGNPage(i, 1).SelectedIndexChanged, AddressOf PGNPage_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNPage(i, 1), 3, i)

            PGNDLC(i, 1) = New ComboBox()
            PGNDLC(i, 1).Items.Clear()
            PGNDLC(i, 1).Items.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
            PGNDLC(i, 1).Name = i + 1 * NumOf_PGN_BYNetwork
            Me.tblpSupportedPGN2.Controls.Add(PGNDLC(i, 1), 4, i)

            PGNData(0, i, 1) = New ComboBox()
            PGNData(0, i, 1).Items.Clear()
            PGNData(0, i, 1).Items.Add("User Defined")
            PGNData(0, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(0, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            ' For table 1 the byte index is offset by NumOf_PGN_BYNetwork · 8. Example: row 0,
            ' byte 0 gives NumOf_PGN_BYNetwork · 8.
            PGNData(0, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 0
            PGNData(0, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData1(1, i)
            DataSelectedIndex_old(0, i, 1) = CType(PGNData(0, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(0, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(0, i, 1), 5, i)

            PGNData(1, i, 1) = New ComboBox()
            PGNData(1, i, 1).Items.Clear()
            PGNData(1, i, 1).Items.Add("User Defined")
            PGNData(1, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(1, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(1, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 1
            PGNData(1, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData2(1, i)
            DataSelectedIndex_old(1, i, 1) = CType(PGNData(1, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(1, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(1, i, 1), 6, i)

            PGNData(2, i, 1) = New ComboBox()
            PGNData(2, i, 1).Items.Clear()
            PGNData(2, i, 1).Items.Add("User Defined")
            PGNData(2, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(2, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(2, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 2
            PGNData(2, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData3(1, i)
            DataSelectedIndex_old(2, i, 1) = CType(PGNData(2, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(2, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(2, i, 1), 7, i)

            PGNData(3, i, 1) = New ComboBox()
            PGNData(3, i, 1).Items.Clear()
            PGNData(3, i, 1).Items.Add("User Defined")
            PGNData(3, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(3, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(3, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 3
            PGNData(3, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData4(1, i)
            DataSelectedIndex_old(3, i, 1) = CType(PGNData(3, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(3, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(3, i, 1), 8, i)

            PGNData(4, i, 1) = New ComboBox()
            PGNData(4, i, 1).Items.Clear()
            PGNData(4, i, 1).Items.Add("User Defined")
            PGNData(4, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(4, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(4, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 4
            PGNData(4, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData5(1, i)
            DataSelectedIndex_old(4, i, 1) = CType(PGNData(4, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(4, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(4, i, 1), 9, i)

            PGNData(5, i, 1) = New ComboBox()
            PGNData(5, i, 1).Items.Clear()
            PGNData(5, i, 1).Items.Add("User Defined")
            PGNData(5, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(5, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(5, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 5
            PGNData(5, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData6(1, i)
            DataSelectedIndex_old(5, i, 1) = CType(PGNData(5, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(5, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(5, i, 1), 10, i)

            PGNData(6, i, 1) = New ComboBox()
            PGNData(6, i, 1).Items.Clear()
            PGNData(6, i, 1).Items.Add("User Defined")
            PGNData(6, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(6, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(6, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 6
            PGNData(6, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData7(1, i)
            DataSelectedIndex_old(6, i, 1) = CType(PGNData(6, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(6, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(6, i, 1), 11, i)

            PGNData(7, i, 1) = New ComboBox()
            PGNData(7, i, 1).Items.Clear()
            PGNData(7, i, 1).Items.Add("User Defined")
            PGNData(7, i, 1).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(7, i, 1).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(7, i, 1).Name = 1 * NumOf_PGN_BYNetwork * 8 + i * 8 + 7
            PGNData(7, i, 1).SelectedIndex = myParent.ConFigDevice.PGNData8(1, i)
            DataSelectedIndex_old(7, i, 1) = CType(PGNData(7, i, 1).SelectedIndex, SByte)
            AddHandler PGNData(7, i, 1).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN2.Controls.Add(PGNData(7, i, 1), 12, i)

            AddHandler PGNDLC(i, 1).SelectedIndexChanged, AddressOf PGNDLC_SelectedIndexChanged
            ' As in the first table, setting the DLC here fires its handler once the row's data
            ' selectors are in place.
            PGNDLC(i, 1).SelectedIndex = myParent.ConFigDevice.PGNDLC(1, i) - 1

            PGNTransmitPeriods(i, 1) = New TextBox()
            PGNTransmitPeriods(i, 1).Dock = DockStyle.Fill
            PGNTransmitPeriods(i, 1).TextAlign = HorizontalAlignment.Right
            PGNTransmitPeriods(i, 1).Name = i + 1 * NumOf_PGN_BYNetwork
            PGNTransmitPeriods(i, 1).Text = CStr(myParent.ConFigDevice.PGNRate(1, i))
            AddHandler PGNTransmitPeriods(i, 1).Validating, AddressOf PGNTransmitPeriods_Validating
            Me.tblpSupportedPGN2.Controls.Add(PGNTransmitPeriods(i, 1), 13, i)
        Next i

        ' Third PGN table, table index 2, placed into tblpSupportedPGN3.
        For i = 0 To numSupportPGNQty3.Value - 1

            SupportedPGN(i, 2) = New TextBox
            SupportedPGN(i, 2).Dock = DockStyle.Fill
            SupportedPGN(i, 2).TextAlign = HorizontalAlignment.Right
            ' With k = 2 the flat row index starts at 2 · NumOf_PGN_BYNetwork.
            SupportedPGN(i, 2).Name = i + 2 * NumOf_PGN_BYNetwork
            SupportedPGN(i, 2).Text = myParent.ConFigDevice.PGN(2, i)
            AddHandler SupportedPGN(i, 2).Validating, AddressOf SupportedPGN_Validating
            Me.tblpSupportedPGN3.Controls.Add(SupportedPGN(i, 2), 0, i)

            PGNPriority(i, 2) = New ComboBox()
            PGNPriority(i, 2).Items.Clear()
            PGNPriority(i, 2).Items.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7"})
            PGNPriority(i, 2).SelectedIndex = myParent.ConFigDevice.PGNPrio(2, i)
            Me.tblpSupportedPGN3.Controls.Add(PGNPriority(i, 2), 1, i)

            PGNRes(i, 2) = New ComboBox()
            PGNRes(i, 2).Items.Clear()
            PGNRes(i, 2).Items.AddRange(New String() {"0", "1"})
            PGNRes(i, 2).SelectedIndex = 0
            PGNRes(i, 2).Name = i + 2 * NumOf_PGN_BYNetwork
            PGNRes(i, 2).SelectedIndex = CInt((myParent.ConFigDevice.PGN(2, i) >> 17) And 1UL)
            AddHandler PGNRes(i, 2).SelectedIndexChanged, AddressOf PGNRes_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNRes(i, 2), 2, i)

            PGNPage(i, 2) = New ComboBox()
            PGNPage(i, 2).Items.Clear()
            PGNPage(i, 2).Items.AddRange(New String() {"0", "1"})
            PGNPage(i, 2).SelectedIndex = 0
            PGNPage(i, 2).Name = i + 2 * NumOf_PGN_BYNetwork
            PGNPage(i, 2).SelectedIndex = CInt((myParent.ConFigDevice.PGN(2, i) >> 16) And 1UL)
            AddHandler PGNPage(i, 2).SelectedIndexChanged, AddressOf PGNPage_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNPage(i, 2), 3, i)

            PGNDLC(i, 2) = New ComboBox()
            PGNDLC(i, 2).Items.Clear()
            PGNDLC(i, 2).Items.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
            PGNDLC(i, 2).Name = i + 2 * NumOf_PGN_BYNetwork
            Me.tblpSupportedPGN3.Controls.Add(PGNDLC(i, 2), 4, i)

            PGNData(0, i, 2) = New ComboBox()
            PGNData(0, i, 2).Items.Clear()
            PGNData(0, i, 2).Items.Add("User Defined")
            PGNData(0, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(0, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            ' Byte indices for table 2 start at 2 · NumOf_PGN_BYNetwork · 8.
            PGNData(0, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 0
            PGNData(0, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData1(2, i)
            DataSelectedIndex_old(0, i, 2) = CType(PGNData(0, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(0, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(0, i, 2), 5, i)

            PGNData(1, i, 2) = New ComboBox()
            PGNData(1, i, 2).Items.Clear()
            PGNData(1, i, 2).Items.Add("User Defined")
            PGNData(1, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(1, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(1, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 1
            PGNData(1, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData2(2, i)
            DataSelectedIndex_old(1, i, 2) = CType(PGNData(1, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(1, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(1, i, 2), 6, i)

            PGNData(2, i, 2) = New ComboBox()
            PGNData(2, i, 2).Items.Clear()
            PGNData(2, i, 2).Items.Add("User Defined")
            PGNData(2, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(2, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(2, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 2
            PGNData(2, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData3(2, i)
            DataSelectedIndex_old(2, i, 2) = CType(PGNData(2, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(2, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(2, i, 2), 7, i)

            PGNData(3, i, 2) = New ComboBox()
            PGNData(3, i, 2).Items.Clear()
            PGNData(3, i, 2).Items.Add("User Defined")
            PGNData(3, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(3, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(3, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 3
            PGNData(3, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData4(2, i)
            DataSelectedIndex_old(3, i, 2) = CType(PGNData(3, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(3, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(3, i, 2), 8, i)

            PGNData(4, i, 2) = New ComboBox()
            PGNData(4, i, 2).Items.Clear()
            PGNData(4, i, 2).Items.Add("User Defined")
            PGNData(4, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(4, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(4, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 4
            PGNData(4, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData5(2, i)
            DataSelectedIndex_old(4, i, 2) = CType(PGNData(4, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(4, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(4, i, 2), 9, i)

            PGNData(5, i, 2) = New ComboBox()
            PGNData(5, i, 2).Items.Clear()
            PGNData(5, i, 2).Items.Add("User Defined")
            PGNData(5, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(5, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(5, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 5
            PGNData(5, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData6(2, i)
            DataSelectedIndex_old(5, i, 2) = CType(PGNData(5, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(5, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(5, i, 2), 10, i)

            PGNData(6, i, 2) = New ComboBox()
            PGNData(6, i, 2).Items.Clear()
            PGNData(6, i, 2).Items.Add("User Defined")
            PGNData(6, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(6, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(6, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 6
            PGNData(6, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData7(2, i)
            DataSelectedIndex_old(6, i, 2) = CType(PGNData(6, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(6, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(6, i, 2), 11, i)

            PGNData(7, i, 2) = New ComboBox()
            PGNData(7, i, 2).Items.Clear()
            PGNData(7, i, 2).Items.Add("User Defined")
            PGNData(7, i, 2).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(7, i, 2).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(7, i, 2).Name = 2 * NumOf_PGN_BYNetwork * 8 + i * 8 + 7
            PGNData(7, i, 2).SelectedIndex = myParent.ConFigDevice.PGNData8(2, i)
            DataSelectedIndex_old(7, i, 2) = CType(PGNData(7, i, 2).SelectedIndex, SByte)
            AddHandler PGNData(7, i, 2).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN3.Controls.Add(PGNData(7, i, 2), 12, i)

            AddHandler PGNDLC(i, 2).SelectedIndexChanged, AddressOf PGNDLC_SelectedIndexChanged
            PGNDLC(i, 2).SelectedIndex = myParent.ConFigDevice.PGNDLC(2, i) - 1

            PGNTransmitPeriods(i, 2) = New TextBox()
            PGNTransmitPeriods(i, 2).Dock = DockStyle.Fill
            PGNTransmitPeriods(i, 2).TextAlign = HorizontalAlignment.Right
            PGNTransmitPeriods(i, 2).Name = i + 2 * NumOf_PGN_BYNetwork
            PGNTransmitPeriods(i, 2).Text = CStr(myParent.ConFigDevice.PGNRate(2, i))
            AddHandler PGNTransmitPeriods(i, 2).Validating, AddressOf PGNTransmitPeriods_Validating
            Me.tblpSupportedPGN3.Controls.Add(PGNTransmitPeriods(i, 2), 13, i)
        Next i

        ' Fourth PGN table, table index 3, placed into tblpSupportedPGN4.
        For i = 0 To numSupportPGNQty4.Value - 1

            SupportedPGN(i, 3) = New TextBox
            SupportedPGN(i, 3).Dock = DockStyle.Fill
            SupportedPGN(i, 3).TextAlign = HorizontalAlignment.Right
            ' With k = 3 the flat row index starts at 3 · NumOf_PGN_BYNetwork.
            SupportedPGN(i, 3).Name = i + 3 * NumOf_PGN_BYNetwork
            SupportedPGN(i, 3).Text = myParent.ConFigDevice.PGN(3, i)
            AddHandler SupportedPGN(i, 3).Validating, AddressOf SupportedPGN_Validating
            Me.tblpSupportedPGN4.Controls.Add(SupportedPGN(i, 3), 0, i)

            PGNPriority(i, 3) = New ComboBox()
            PGNPriority(i, 3).Items.Clear()
            PGNPriority(i, 3).Items.AddRange(New String() {"0", "1", "2", "3", "4", "5", "6", "7"})
            PGNPriority(i, 3).SelectedIndex = myParent.ConFigDevice.PGNPrio(3, i)
            Me.tblpSupportedPGN4.Controls.Add(PGNPriority(i, 3), 1, i)

            PGNRes(i, 3) = New ComboBox()
            PGNRes(i, 3).Items.Clear()
            PGNRes(i, 3).Items.AddRange(New String() {"0", "1"})
            PGNRes(i, 3).SelectedIndex = 0
            PGNRes(i, 3).Name = i + 3 * NumOf_PGN_BYNetwork
            PGNRes(i, 3).SelectedIndex = CInt((myParent.ConFigDevice.PGN(3, i) >> 17) And 1UL)
            AddHandler PGNRes(i, 3).SelectedIndexChanged, AddressOf PGNRes_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNRes(i, 3), 2, i)

            PGNPage(i, 3) = New ComboBox()
            PGNPage(i, 3).Items.Clear()
            PGNPage(i, 3).Items.AddRange(New String() {"0", "1"})
            PGNPage(i, 3).SelectedIndex = 0
            PGNPage(i, 3).Name = i + 3 * NumOf_PGN_BYNetwork
            PGNPage(i, 3).SelectedIndex = CInt((myParent.ConFigDevice.PGN(3, i) >> 16) And 1UL)
            AddHandler PGNPage(i, 3).SelectedIndexChanged, AddressOf PGNPage_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNPage(i, 3), 3, i)

            PGNDLC(i, 3) = New ComboBox()
            PGNDLC(i, 3).Items.Clear()
            PGNDLC(i, 3).Items.AddRange(New String() {"1", "2", "3", "4", "5", "6", "7", "8"})
            PGNDLC(i, 3).Name = i + 3 * NumOf_PGN_BYNetwork
            Me.tblpSupportedPGN4.Controls.Add(PGNDLC(i, 3), 4, i)

            PGNData(0, i, 3) = New ComboBox()
            PGNData(0, i, 3).Items.Clear()
            PGNData(0, i, 3).Items.Add("User Defined")
            PGNData(0, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(0, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            ' Byte indices for table 3 start at 3 · NumOf_PGN_BYNetwork · 8.
            PGNData(0, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 0
            PGNData(0, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData1(3, i)
            DataSelectedIndex_old(0, i, 3) = CType(PGNData(0, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(0, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(0, i, 3), 5, i)

            PGNData(1, i, 3) = New ComboBox()
            PGNData(1, i, 3).Items.Clear()
            PGNData(1, i, 3).Items.Add("User Defined")
            PGNData(1, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(1, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(1, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 1
            PGNData(1, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData2(3, i)
            DataSelectedIndex_old(1, i, 3) = CType(PGNData(1, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(1, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(1, i, 3), 6, i)

            PGNData(2, i, 3) = New ComboBox()
            PGNData(2, i, 3).Items.Clear()
            PGNData(2, i, 3).Items.Add("User Defined")
            PGNData(2, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(2, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(2, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 2
            PGNData(2, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData3(3, i)
            DataSelectedIndex_old(2, i, 3) = CType(PGNData(2, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(2, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(2, i, 3), 7, i)

            PGNData(3, i, 3) = New ComboBox()
            PGNData(3, i, 3).Items.Clear()
            PGNData(3, i, 3).Items.Add("User Defined")
            PGNData(3, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(3, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(3, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 3
            PGNData(3, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData4(3, i)
            DataSelectedIndex_old(3, i, 3) = CType(PGNData(3, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(3, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(3, i, 3), 8, i)

            PGNData(4, i, 3) = New ComboBox()
            PGNData(4, i, 3).Items.Clear()
            PGNData(4, i, 3).Items.Add("User Defined")
            PGNData(4, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(4, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(4, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 4
            PGNData(4, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData5(3, i)
            DataSelectedIndex_old(4, i, 3) = CType(PGNData(4, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(4, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(4, i, 3), 9, i)

            PGNData(5, i, 3) = New ComboBox()
            PGNData(5, i, 3).Items.Clear()
            PGNData(5, i, 3).Items.Add("User Defined")
            PGNData(5, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(5, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(5, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 5
            PGNData(5, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData6(3, i)
            DataSelectedIndex_old(5, i, 3) = CType(PGNData(5, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(5, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(5, i, 3), 10, i)

            PGNData(6, i, 3) = New ComboBox()
            PGNData(6, i, 3).Items.Clear()
            PGNData(6, i, 3).Items.Add("User Defined")
            PGNData(6, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(6, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(6, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 6
            PGNData(6, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData7(3, i)
            DataSelectedIndex_old(6, i, 3) = CType(PGNData(6, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(6, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(6, i, 3), 11, i)

            PGNData(7, i, 3) = New ComboBox()
            PGNData(7, i, 3).Items.Clear()
            PGNData(7, i, 3).Items.Add("User Defined")
            PGNData(7, i, 3).Items.AddRange(New String() {"CDI1", "CDI2", "CDI3", "CDI4", "CDI5", "CDI6", "CDI7", "CDI8", "CDI9", "CDI10"})
            If Me.cmbAnalogInputQTY.SelectedIndex > 0 Then
                For ii = 0 To Me.cmbAnalogInputQTY.SelectedIndex - 1
                    PGNData(7, i, 3).Items.Add(AnalogInputs_name_unit_scale_offse(0, ii).Text)
                Next ii

            End If
            PGNData(7, i, 3).Name = 3 * NumOf_PGN_BYNetwork * 8 + i * 8 + 7
            PGNData(7, i, 3).SelectedIndex = myParent.ConFigDevice.PGNData8(3, i)
            DataSelectedIndex_old(7, i, 3) = CType(PGNData(7, i, 3).SelectedIndex, SByte)
            AddHandler PGNData(7, i, 3).SelectedIndexChanged, AddressOf PGNData_SelectedIndexChanged
            Me.tblpSupportedPGN4.Controls.Add(PGNData(7, i, 3), 12, i)

            AddHandler PGNDLC(i, 3).SelectedIndexChanged, AddressOf PGNDLC_SelectedIndexChanged
            ' The last DLC assignment of the routine, which triggers its handler for the final row
            ' of table 4.
            PGNDLC(i, 3).SelectedIndex = myParent.ConFigDevice.PGNDLC(3, i) - 1

            PGNTransmitPeriods(i, 3) = New TextBox()
            PGNTransmitPeriods(i, 3).Dock = DockStyle.Fill
            PGNTransmitPeriods(i, 3).TextAlign = HorizontalAlignment.Right
            PGNTransmitPeriods(i, 3).Name = i + 3 * NumOf_PGN_BYNetwork
            PGNTransmitPeriods(i, 3).Text = CStr(myParent.ConFigDevice.PGNRate(3, i))
            AddHandler PGNTransmitPeriods(i, 3).Validating, AddressOf PGNTransmitPeriods_Validating
            Me.tblpSupportedPGN4.Controls.Add(PGNTransmitPeriods(i, 3), 13, i)
        Next i

        'end TAB supported PGN
        Me.SplitContainer3.Panel2.HorizontalScroll.Maximum = 0
        ' Same AutoScroll off/on sequence as for the combined tables, here for the panels of
        ' SplitContainer3 and SplitContainer5.
        Me.SplitContainer3.Panel2.AutoScroll = False
        Me.SplitContainer3.Panel2.HorizontalScroll.Visible = False
        Me.SplitContainer3.Panel2.AutoScroll = True

        Me.SplitContainer5.Panel2.HorizontalScroll.Maximum = 0
        Me.SplitContainer5.Panel2.AutoScroll = False
        Me.SplitContainer5.Panel2.HorizontalScroll.Visible = False
        Me.SplitContainer5.Panel2.AutoScroll = True

        ' Layout of the four PGN tables resumes only after all rows are filled, so each table is
        ' laid out once.
        Me.tblpSupportedPGN1.ResumeLayout()
        Me.tblpSupportedPGN2.ResumeLayout()
        Me.tblpSupportedPGN3.ResumeLayout()
        Me.tblpSupportedPGN4.ResumeLayout()

        ' The four watchdog handlers are called directly with their checkboxes as sender. Their
        ' effect is thus applied once now, using the checked state that Param2Form loaded, rather
        ' than waiting for the user to toggle a box.
        chkTxWatchdogEnable1_CheckedChanged(chkTxWatchdogEnable1, e)
        chkTxWatchdogEnable2_CheckedChanged(chkTxWatchdogEnable2, e)
        chkTxWatchdogEnable3_CheckedChanged(chkTxWatchdogEnable3, e)
        chkTxWatchdogEnable4_CheckedChanged(chkTxWatchdogEnable4, e)


        ' The remaining steps only switch tab pages, so most of the dialog's content has been
        ' created by this point.
        progress4ConfigLoading = 60
        Application.DoEvents()

        'Fix bug for AutoScroll do not build Scrollbar automatically
        Me.TabControl1.SelectedIndex = 1
        ' Invalidate followed by Update forces an immediate synchronous repaint of the newly
        ' selected page, so that page is shown and laid out before the next one is selected.
        Me.TabControl1.Invalidate()
        Me.TabControl1.Update()

        progress4ConfigLoading = 70
        Application.DoEvents()

        ' Page 3 is shown and repainted in the same way.
        Me.TabControl1.SelectedIndex = 3
        Me.TabControl1.Invalidate()
        Me.TabControl1.Update()

        progress4ConfigLoading = 75
        Application.DoEvents()

        ' Pages 8 and then 9 follow.
        Me.TabControl1.SelectedIndex = 8
        Me.TabControl1.Invalidate()
        Me.TabControl1.Update()

        progress4ConfigLoading = 80
        Application.DoEvents()

        ' Page 9 is shown and repainted before progress moves to 90.
        Me.TabControl1.SelectedIndex = 9
        Me.TabControl1.Invalidate()
        Me.TabControl1.Update()

        progress4ConfigLoading = 90
        Application.DoEvents()

        ' Page 10 is shown next.
        Me.TabControl1.SelectedIndex = 10
        Me.TabControl1.Invalidate()
        Me.TabControl1.Update()

        progress4ConfigLoading = 95
        Application.DoEvents()

        ' Page 11 is the last page forced through. The first page is selected again just after it.
        Me.TabControl1.SelectedIndex = 11
        Me.TabControl1.Invalidate()
        Me.TabControl1.Update()

        'Back to default
        Me.TabControl1.SelectedIndex = 0

        ' Reaching 100 marks the load as finished for whatever is watching the shared progress
        ' value.
        progress4ConfigLoading = 100
        Application.DoEvents()

    End Sub

End Class
