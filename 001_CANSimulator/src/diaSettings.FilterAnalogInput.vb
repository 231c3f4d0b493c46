' Validates and reacts to input on the settings form: the serial port choice, the CAN acceptance
' filter bits, the CAN bus baud rate and a grid of analog input definitions. Filter bit text boxes
' sit in the FilterBits array, indexed by filter and then by bit. Every handler that touches them
' applies the same rule: in 11-bit ID mode only bits 0 to 10 of active filters are enabled,
' otherwise all 29 are. The analog input grid is built and torn down row by row from its quantity
' combo, and each row is filled from myParent.ConFigDevice. Each control's Name holds its row
' index, so the per-row handlers can find their row from the sender. Changing a row's data type
' shows or hides its scale and offset boxes and, after the initial build, refreshes PGN data byte
' selections that refer to that input.
Imports System.Text.RegularExpressions

Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last baud rate in bits per second that passed every check in txtCANBUSBaudRate_Validating; a
    ''' rejected entry leaves it unchanged.
    ''' </summary>
    Dim CANBUSBaudRate As Integer

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Lists the serial ports present right now and replaces any earlier list, so a port
        ' plugged in since the last search appears only after another click.
        Dim ports() As String = IO.Ports.SerialPort.GetPortNames()
        cmbComPort.Items.Clear()
        cmbComPort.Items.AddRange(ports)
    End Sub

    Private Sub btnAllbitsSetTo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllbitsSetTo1.Click

        ' For each active filter, walks bits 0 to 28. In 11-bit mode bits 11 to 28 are disabled
        ' and keep their old text, and only bits 0 to 10 become "1". In 29-bit mode all 29 bits
        ' are set.
        For i As Integer = 0 To FilterQTY - 1
            For j As Integer = 0 To 28
                If rdo11BitsCANID.Checked Then
                    If (j > 10) Then
                        FilterBits(i, j).Enabled = False
                    Else
                        FilterBits(i, j).Enabled = True
                        FilterBits(i, j).Text = "1"
                    End If
                Else
                    FilterBits(i, j).Enabled = True
                    FilterBits(i, j).Text = "1"
                End If

            Next
        Next
    End Sub

    Private Sub btnAllbitsSetTo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllbitsSetTo0.Click

        ' Same walk as the set-to-1 button but writes "0". Bits above 10 in 11-bit mode are
        ' disabled, not cleared.
        For i As Integer = 0 To FilterQTY - 1
            For j As Integer = 0 To 28
                If rdo11BitsCANID.Checked Then
                    If (j > 10) Then
                        FilterBits(i, j).Enabled = False
                    Else
                        FilterBits(i, j).Enabled = True
                        FilterBits(i, j).Text = "0"
                    End If
                Else
                    FilterBits(i, j).Enabled = True
                    FilterBits(i, j).Text = "0"
                End If

            Next
        Next
    End Sub

    Private Sub btnAllbitsSetToX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllbitsSetToX.Click

        ' Same walk again, writing "X" into each enabled bit to mark it as don't-care.
        For i As Integer = 0 To FilterQTY - 1
            For j As Integer = 0 To 28
                If rdo11BitsCANID.Checked Then
                    If (j > 10) Then
                        FilterBits(i, j).Enabled = False
                    Else
                        FilterBits(i, j).Enabled = True
                        FilterBits(i, j).Text = "X"
                    End If
                Else
                    FilterBits(i, j).Enabled = True
                    FilterBits(i, j).Text = "X"
                End If

            Next
        Next
    End Sub

    Private Sub rdo11BitsCANID_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdo11BitsCANID.CheckedChanged

        ' Only toggles Enabled and never changes text, so switching modes keeps bit values that
        ' are hidden in 11-bit mode. Empty cells are skipped because the event can fire before the
        ' bit boxes exist.
        For i As Integer = 0 To FilterQTY - 1
            For j As Integer = 0 To 28
                If FilterBits(i, j) Is Nothing Then Continue For
                If rdo11BitsCANID.Checked Then
                    If (j > 10) Then
                        FilterBits(i, j).Enabled = False
                    Else
                        FilterBits(i, j).Enabled = True
                    End If
                Else
                    FilterBits(i, j).Enabled = True
                End If

            Next
        Next
    End Sub

    Private Sub cmbFilterQTY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterQTY.SelectedIndexChanged
        ' The combo index is zero-based, so index 2 gives FilterQTY = 3. The loop then covers all
        ' 16 filter rows, not just the active ones, so rows 3 to 15 end up disabled.
        FilterQTY = cmbFilterQTY.SelectedIndex + 1
        For i As Integer = 0 To 15
            For j As Integer = 0 To 28
                If FilterBits(i, j) Is Nothing Then Continue For
                ' Active rows get the 11-bit or 29-bit enable rule; rows beyond the count are
                ' disabled whole but keep their text.
                If i <= FilterQTY - 1 Then

                    If rdo11BitsCANID.Checked Then

                        If (j > 10) Then
                            FilterBits(i, j).Enabled = False
                        Else
                            FilterBits(i, j).Enabled = True
                        End If

                    Else
                        FilterBits(i, j).Enabled = True
                    End If

                Else
                    FilterBits(i, j).Enabled = False
                End If

            Next
        Next
    End Sub
    Private Sub txtFilterValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' The sender's Name is split at its first "C": the part before is the filter index and the
        ' part after is the bit index. For example, "3C10" maps to FilterBits(3, 10). The
        ' late-bound sender.name and the implicit string-to-Integer conversions rely on Option
        ' Strict being off.
        Dim nameString As String = sender.name
        Dim i As Integer
        Dim j As Integer
        Dim r As Regex
        j = nameString.Substring(0, nameString.IndexOf("C"))
        i = nameString.Substring(nameString.IndexOf("C") + 1)
        ' Accepts exactly one 0, 1, x or X, with optional surrounding whitespace. " x " passes and
        ' "10" fails.
        r = New Regex("^\s*[01xX]{1,1}\s*$")
        If Not r.IsMatch(FilterBits(j, i).Text) Then
            FilterBits(j, i).BackColor = Color.Yellow
            FilterBits(j, i).Focus()
            FilterBits(j, i).SelectAll()

            MessageBox.Show("Filter bit must be 0 or 1 or x")
            ' Cancelling the validation keeps focus in the yellow box until a valid bit is typed.
            e.Cancel = True
        Else
            FilterBits(j, i).BackColor = SystemColors.Window
        End If
    End Sub


    Private Sub txtCANBUSBaudRate_Validating(sender As Object, e As System.EventArgs) Handles txtCANBUSBaudRate.Validating
        ' Accepts a decimal integer with an optional k/K or m/M suffix. Passing the regex does not
        ' guarantee the value is in range; that is checked below.
        Dim r As Regex = New Regex("^\s*\d+[KkMm]?\s*$")
        If Not r.IsMatch(txtCANBUSBaudRate.Text) Then
            MsgBox("CAN Bus Baud Rate must be decimal integer with/without k or M suffix", MsgBoxStyle.Critical, "CAN BUS Baud Rate Setting Error")
            txtCANBUSBaudRate.BackColor = Color.Yellow
            txtCANBUSBaudRate.Focus()
            txtCANBUSBaudRate.SelectAll()
        Else
            Dim text As String = Trim(txtCANBUSBaudRate.Text)
            Dim iBaudRate As UInteger
            Try
                ' A suffix is stripped and then multiplied in. For example, "250k" becomes 250 and
                ' then 250000, and "1M" becomes 1000000. The regex makes the last character either
                ' a digit or one of these four letters.
                If ((text(text.Length - 1) = "k") Or (text(text.Length - 1) = "K")) Then
                    text = text.Substring(0, text.Length - 1)
                    iBaudRate = CType(text, UInteger)
                    iBaudRate = CType(iBaudRate * 1000, UInteger)
                ElseIf ((text(text.Length - 1) = "m") Or (text(text.Length - 1) = "M")) Then
                    text = text.Substring(0, text.Length - 1)
                    iBaudRate = CType(text, UInteger)
                    iBaudRate = CType(iBaudRate * 1000000, UInteger)
                Else
                    iBaudRate = text
                End If
            Catch ex As OverflowException
                ' An overflow while parsing or multiplying yields 0, which then fails the range
                ' check below instead of raising an error.
                iBaudRate = 0
            End Try

            ' Only rates from 25000 to 1000000 inclusive are considered. Any other value is
            ' flagged yellow and leaves CANBUSBaudRate unchanged.
            If (iBaudRate < 25000) Or (iBaudRate > 1000000) Then
                MsgBox("CAN bus Baud Rate must be in the range [25k, 1M] ", MsgBoxStyle.Critical, "CAN BUS Baud Rate Setting Error")
                txtCANBUSBaudRate.BackColor = Color.Yellow
                txtCANBUSBaudRate.Focus()
                txtCANBUSBaudRate.SelectAll()
            Else
                ' Below 50k the rate must divide 1500000 exactly, and from 50k up it must divide
                ' 3000000. For example, 30000 gives 1500000/30000 = 50 and passes, while 40000
                ' leaves a remainder of 20000 and fails. 125000 passes because 3000000/125000 =
                ' 24.
                If (iBaudRate < 50000) Then
                    If ((1500000 Mod iBaudRate) <> 0) Then
                        MsgBox("1500000/BaudRate must be integer when Baudrate<50K", MsgBoxStyle.Critical, "CAN BUS Baud Rate Setting Error")
                        txtCANBUSBaudRate.BackColor = Color.Yellow
                        txtCANBUSBaudRate.Focus()
                        txtCANBUSBaudRate.SelectAll()
                        Exit Sub
                    End If
                Else
                    If ((3000000 Mod iBaudRate) <> 0) Then
                        MsgBox("3000000/BaudRate must be integer when Baudrate>=50K", MsgBoxStyle.Critical, "CAN BUS Baud Rate Setting Error")
                        txtCANBUSBaudRate.BackColor = Color.Yellow
                        txtCANBUSBaudRate.Focus()
                        txtCANBUSBaudRate.SelectAll()
                        Exit Sub
                    End If
                End If
                ' Reached only when the range and divisor checks both pass; the box colour is
                ' restored too.
                CANBUSBaudRate = iBaudRate
                txtCANBUSBaudRate.BackColor = SystemColors.Window
            End If

        End If
    End Sub

    Private Sub cmbAnalogInputQTY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAnalogInputQTY.SelectedIndexChanged
        ' Layout is suspended so the many row and control changes below apply in a single relayout
        ' at ResumeLayout.
        tblLayoutAnalogInput.SuspendLayout()
        Dim tblStyle As RowStyle = tblLayoutAnalogInput.RowStyles(0)
        Dim typestring() As String
        Dim endianString() As String
        ' The table height is (SelectedIndex + 1) rows of 25 pixels, while the loops below build
        ' or remove rows up to SelectedIndex - 1.
        tblLayoutAnalogInput.Size = New Size(796, (cmbAnalogInputQTY.SelectedIndex + 1) * 25)

        ' AnaloginputQty_old is the index from the previous call. Growing from 2 to 5 builds rows
        ' 2, 3 and 4; shrinking from 5 to 2 removes rows 4, 3 and 2. An unchanged index skips both
        ' branches.
        If cmbAnalogInputQTY.SelectedIndex > AnaloginputQty_old Then
            For i As Integer = AnaloginputQty_old To cmbAnalogInputQTY.SelectedIndex - 1

                tblLayoutAnalogInput.RowCount += 1
                ' Each new row copies the height and size type of row style 0 so all rows match.
                tblLayoutAnalogInput.RowStyles.Add(New RowStyle(tblStyle.SizeType, tblStyle.Height))

                AnalogInputs_name_unit_scale_offse(0, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(0, i).Text = myParent.ConFigDevice.AnalogInputName(i)
                AnalogInputs_name_unit_scale_offse(0, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(0, i).TextAlign = HorizontalAlignment.Right
                ' The row index is stored as the Name so AnalogInputNameLeave and the validating
                ' handlers can recover the row from sender.name.
                AnalogInputs_name_unit_scale_offse(0, i).Name = i
                AddHandler AnalogInputs_name_unit_scale_offse(0, i).Leave, AddressOf AnalogInputNameLeave

                ' Grid columns are: 0 label, 1 name, 2 unit, 3 type, 4 endian, 5 scale, 6 offset,
                ' 7 min and 8 max.
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(0, i), 1, i)

                AnalogInputs_name_unit_scale_offse(1, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(1, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(1, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_name_unit_scale_offse(1, i).Text = myParent.ConFigDevice.AnalogInputUnit(i)
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(1, i), 2, i)

                AnalogInputs_name_unit_scale_offse(2, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(2, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(2, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_name_unit_scale_offse(2, i).Name = i
                ' Scale and offset are validated on Validating, so a bad value blocks leaving the
                ' box. Setting Text afterwards does not raise Validating.
                AddHandler AnalogInputs_name_unit_scale_offse(2, i).Validating, AddressOf Scale_Validating
                AnalogInputs_name_unit_scale_offse(2, i).Text = myParent.ConFigDevice.AnalogInputScale(i)
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(2, i), 5, i)

                AnalogInputs_name_unit_scale_offse(3, i) = New TextBox
                AnalogInputs_name_unit_scale_offse(3, i).Dock = DockStyle.Fill
                AnalogInputs_name_unit_scale_offse(3, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_name_unit_scale_offse(3, i).Name = i
                ToolTip1.SetToolTip(AnalogInputs_name_unit_scale_offse(3, i), "Offset is raw Value in hex when physical value is zero")
                AddHandler AnalogInputs_name_unit_scale_offse(3, i).Validating, AddressOf Offset_Validating
                AnalogInputs_name_unit_scale_offse(3, i).Text = myParent.ConFigDevice.AnalogInputOffset(i)
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_name_unit_scale_offse(3, i), 6, i)

                AnalogInputs_MinMax(0, i) = New TextBox
                AnalogInputs_MinMax(0, i).Dock = DockStyle.Fill
                AnalogInputs_MinMax(0, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_MinMax(0, i).Name = i
                AddHandler AnalogInputs_MinMax(0, i).Validating, AddressOf min_Validating
                AnalogInputs_MinMax(0, i).Text = myParent.ConFigDevice.AnalogInputMin(i)
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_MinMax(0, i), 7, i)

                AnalogInputs_MinMax(1, i) = New TextBox
                AnalogInputs_MinMax(1, i).Dock = DockStyle.Fill
                AnalogInputs_MinMax(1, i).TextAlign = HorizontalAlignment.Right
                AnalogInputs_MinMax(1, i).Name = i
                AddHandler AnalogInputs_MinMax(1, i).Validating, AddressOf Max_Validating
                AnalogInputs_MinMax(1, i).Text = myParent.ConFigDevice.AnalogInputMax(i)
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_MinMax(1, i), 8, i)

                ' The position in this list is the type code used everywhere else: 0 is float, 1
                ' to 3 are signed integers and 4 to 6 are unsigned.
                ' Analog_Type_SelectedIndexChanged and Offset_Validating branch on these numbers,
                ' so reordering the list would break them.
                typestring = {"float (4 bytes)", "Int32", "Int16", "Int8", "UInt32", "UInt16", "UInt8"}
                AnalogInputs_Type_Endian(0, i) = New ComboBox
                AnalogInputs_Type_Endian(0, i).DropDownStyle = ComboBoxStyle.DropDownList
                AnalogInputs_Type_Endian(0, i).Items.Clear()
                AnalogInputs_Type_Endian(0, i).Items.AddRange(typestring)
                ' Name and the handler must be in place before SelectedIndex is set. Setting the
                ' index raises Analog_Type_SelectedIndexChanged for this row, which reads
                ' sender.name and sets scale/offset visibility.
                AnalogInputs_Type_Endian(0, i).Name = i
                AddHandler AnalogInputs_Type_Endian(0, i).SelectedIndexChanged, AddressOf Analog_Type_SelectedIndexChanged
                AnalogInputs_Type_Endian(0, i).SelectedIndex = CInt(myParent.ConFigDevice.AnalogInputType(i))
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_Type_Endian(0, i), 3, i)

                endianString = {"Little Endian", "Big Endian"}
                AnalogInputs_Type_Endian(1, i) = New ComboBox
                AnalogInputs_Type_Endian(1, i).DropDownStyle = ComboBoxStyle.DropDownList
                AnalogInputs_Type_Endian(1, i).Items.Clear()
                AnalogInputs_Type_Endian(1, i).Items.AddRange(endianString)

                ' The endian combo gets no Name and no handler; its selection is only loaded here
                ' from the device configuration.
                AnalogInputs_Type_Endian(1, i).SelectedIndex = CInt(myParent.ConFigDevice.AnalogInputEndian(i))
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_Type_Endian(1, i), 4, i)

                ' AnalogInputs_label holds labels created elsewhere; this only places one in
                ' column 0 of the row.
                tblLayoutAnalogInput.Controls.Add(AnalogInputs_label(i), 0, i)
            Next
            AnaloginputQty_old = cmbAnalogInputQTY.SelectedIndex
        ElseIf cmbAnalogInputQTY.SelectedIndex < AnaloginputQty_old Then
            ' RowCount is reduced by the number of rows being dropped before their controls are
            ' removed.
            tblLayoutAnalogInput.RowCount -= (AnaloginputQty_old - cmbAnalogInputQTY.SelectedIndex)
            ' Rows are removed from the highest index down. Handlers are detached before each
            ' control is removed and disposed so the disposed controls hold no references back to
            ' this form.
            For i As Integer = AnaloginputQty_old - 1 To cmbAnalogInputQTY.SelectedIndex Step -1
                RemoveHandler AnalogInputs_name_unit_scale_offse(0, i).Leave, AddressOf AnalogInputNameLeave
                RemoveHandler AnalogInputs_name_unit_scale_offse(2, i).Validating, AddressOf Scale_Validating
                RemoveHandler AnalogInputs_name_unit_scale_offse(3, i).Validating, AddressOf Offset_Validating
                RemoveHandler AnalogInputs_MinMax(0, i).Validating, AddressOf min_Validating
                RemoveHandler AnalogInputs_MinMax(1, i).Validating, AddressOf Max_Validating
                RemoveHandler AnalogInputs_Type_Endian(0, i).SelectedIndexChanged, AddressOf Analog_Type_SelectedIndexChanged
                ' Labels are only taken out of the table and not disposed, so the same label can
                ' be added back when the row is rebuilt.
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_label(i))
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_Type_Endian(1, i))
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_Type_Endian(0, i))
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_name_unit_scale_offse(3, i))

                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_name_unit_scale_offse(2, i))
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_name_unit_scale_offse(1, i))
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_name_unit_scale_offse(0, i))

                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_MinMax(0, i))
                tblLayoutAnalogInput.Controls.Remove(AnalogInputs_MinMax(1, i))
                AnalogInputs_Type_Endian(1, i).Dispose()
                AnalogInputs_Type_Endian(0, i).Dispose()
                AnalogInputs_name_unit_scale_offse(3, i).Dispose()
                AnalogInputs_name_unit_scale_offse(2, i).Dispose()
                AnalogInputs_name_unit_scale_offse(1, i).Dispose()
                AnalogInputs_name_unit_scale_offse(0, i).Dispose()
                AnalogInputs_MinMax(0, i).Dispose()
                AnalogInputs_MinMax(1, i).Dispose()
            Next
            AnaloginputQty_old = cmbAnalogInputQTY.SelectedIndex
        End If
        tblLayoutAnalogInput.ResumeLayout()
        tblLayoutAnalogInput.HorizontalScroll.Visible = False
        ' AnalogInputNameLeave is run once after every rebuild, with the quantity combo as sender.
        AnalogInputNameLeave(sender, e)
    End Sub
    Private Sub Analog_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Static, so it starts True once for the form's lifetime. During the first grid build,
        ' each row's initial SelectedIndex set only updates visibility and exits early. When the
        ' last built row (index SelectedIndex - 1) fires, the flag clears, and from then on type
        ' changes also refresh PGN data.
        Static onejustChanged As Boolean = True
        Dim index As Integer
        Dim PGNin11Bit As Integer
        Dim len As Integer
        Dim j, k As Integer
        index = sender.name
        ' Type 0 (float) hides scale and offset. Types 1 to 3 (signed) show scale but hide offset.
        ' Types 4 to 6 (unsigned) show both.
        If AnalogInputs_Type_Endian(0, index).SelectedIndex >= 0 AndAlso AnalogInputs_Type_Endian(0, index).SelectedIndex <= 3 Then
            AnalogInputs_name_unit_scale_offse(3, index).Visible = False
            If AnalogInputs_Type_Endian(0, index).SelectedIndex = 0 Then
                AnalogInputs_name_unit_scale_offse(2, index).Visible = False
            Else
                AnalogInputs_name_unit_scale_offse(2, index).Visible = True
            End If
        Else
            AnalogInputs_name_unit_scale_offse(3, index).Visible = True
            AnalogInputs_name_unit_scale_offse(2, index).Visible = True
        End If

        If onejustChanged Then   'Set then reset only in one combobox
            If index = cmbAnalogInputQTY.SelectedIndex - 1 Then
                onejustChanged = False
            End If
            Exit Sub
        End If

        ' Walks devices 0 to cmbDeviceQty.SelectedIndex. Each of up to four devices takes its PGN
        ' count from its own numeric box.
        For j = 0 To cmbDeviceQty.SelectedIndex
            If j = 0 Then
                len = Convert.ToInt32(numSupportPGNQty1.Value)
            ElseIf j = 1 Then
                len = Convert.ToInt32(numSupportPGNQty2.Value)
            ElseIf j = 2 Then
                len = Convert.ToInt32(numSupportPGNQty3.Value)
            ElseIf j = 3 Then
                len = Convert.ToInt32(numSupportPGNQty4.Value)
            End If

            For k = 0 To len - 1
                ' Covers data bytes 0 to the PGN's DLC combo index. A PGNData selection above 10
                ' refers to an analog input, numbered from selection - 11; for example, selection
                ' 13 means input 2.
                For m As Integer = 0 To PGNDLC(k, j).SelectedIndex
                    PGNin11Bit = PGNData(m, k, j).SelectedIndex
                    If PGNin11Bit > 10 Then
                        PGNin11Bit -= 11
                        If PGNin11Bit = index Then
                            ' Re-runs the PGN data handler on the matching byte so it reflects the
                            ' new type. Exit For leaves only the byte loop, so at most one byte
                            ' per PGN is refreshed.
                            PGNData_SelectedIndexChanged(PGNData(m, k, j), e)
                            Exit For
                        End If
                    End If
                Next
            Next
        Next

    End Sub

    Private Sub Scale_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer
        ' Accepts an optional sign, digits, then an optional point and fraction. "-1.5" and "2."
        ' pass, but ".5" fails because a digit is required before the point.
        Dim r As Regex = New Regex("^\s*[-+]?\d+[\.]?\d*\s*$")
        i = sender.name
        If Not r.IsMatch(AnalogInputs_name_unit_scale_offse(2, i).Text) Then
            AnalogInputs_name_unit_scale_offse(2, i).BackColor = Color.Yellow
            AnalogInputs_name_unit_scale_offse(2, i).Focus()
            AnalogInputs_name_unit_scale_offse(2, i).SelectAll()
            MessageBox.Show("Scale must be decimal digit")
            e.Cancel = True
        Else
            AnalogInputs_name_unit_scale_offse(2, i).BackColor = SystemColors.Window
        End If
    End Sub
    Private Sub Offset_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer
        ' Offsets must be unsigned decimal digits with no sign or point. Types 4 to 6 also get a
        ' range check below.
        Dim r As Regex = New Regex("^\s*\d+\s*$")
        i = sender.name

        If Not r.IsMatch(AnalogInputs_name_unit_scale_offse(3, i).Text) Then
            AnalogInputs_name_unit_scale_offse(3, i).BackColor = Color.Yellow
            AnalogInputs_name_unit_scale_offse(3, i).Focus()
            AnalogInputs_name_unit_scale_offse(3, i).SelectAll()
            MessageBox.Show("Offset must be decimal unsigned integer")
            e.Cancel = True
        Else
            ' The regex does not bound size, so the conversion to the type's width checks range.
            ' For example, "300" passes the regex but Convert.ToByte overflows for UInt8 (type 6),
            ' and the entry is rejected. Types 0 to 3 get no further check here.
            Select Case AnalogInputs_Type_Endian(0, i).SelectedIndex
                Case 4
                    Try
                        Convert.ToUInt32(AnalogInputs_name_unit_scale_offse(3, i).Text)
                        AnalogInputs_name_unit_scale_offse(3, i).BackColor = SystemColors.Window
                    Catch ex As Exception
                        AnalogInputs_name_unit_scale_offse(3, i).BackColor = Color.Yellow
                        AnalogInputs_name_unit_scale_offse(3, i).Focus()
                        AnalogInputs_name_unit_scale_offse(3, i).SelectAll()
                        MessageBox.Show("Offset must be decimal unsigned 32 bits integer(max =4294967295)")
                        e.Cancel = True
                    End Try
                Case 5
                    Try
                        Convert.ToUInt16(AnalogInputs_name_unit_scale_offse(3, i).Text)
                        AnalogInputs_name_unit_scale_offse(3, i).BackColor = SystemColors.Window
                    Catch ex As Exception
                        AnalogInputs_name_unit_scale_offse(3, i).BackColor = Color.Yellow
                        AnalogInputs_name_unit_scale_offse(3, i).Focus()
                        AnalogInputs_name_unit_scale_offse(3, i).SelectAll()
                        MessageBox.Show("Offset must be decimal unsigned 16 bits integer(max =65535)")
                        e.Cancel = True
                    End Try
                Case 6
                    Try
                        Convert.ToByte(AnalogInputs_name_unit_scale_offse(3, i).Text)
                        AnalogInputs_name_unit_scale_offse(3, i).BackColor = SystemColors.Window
                    Catch ex As Exception
                        AnalogInputs_name_unit_scale_offse(3, i).BackColor = Color.Yellow
                        AnalogInputs_name_unit_scale_offse(3, i).Focus()
                        AnalogInputs_name_unit_scale_offse(3, i).SelectAll()
                        MessageBox.Show("Offset must be decimal unsigned 8 bits integer(max =255)")
                        e.Cancel = True
                    End Try
            End Select

        End If
    End Sub

    Private Sub min_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer = sender.name
        ' verifyMin decides validity for row i; a False result cancels validation and keeps focus
        ' in the min box.
        e.Cancel = Not verifyMin(i)
    End Sub
    Private Sub Max_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer = sender.name
        ' verifyMax decides validity for row i; a False result cancels validation and keeps focus
        ' in the max box.
        e.Cancel = Not verifyMax(i)
    End Sub

End Class
