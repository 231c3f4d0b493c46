' Checks the minimum and maximum fields of analog input column i against the range its data type
' can hold after scale and offset, and against each other, and handles two more settings-form
' events. verifyMin and verifyMax share one pattern: parse the field, derive limits from the type,
' scale and offset controls, compare, and on failure mark the field yellow, focus and select it,
' show a message and return False. Each compares with its partner field only when that field is
' numeric. Another handler shows and names the discrete input fields, and a single handler lets
' every fault and warning label edit its hex byte through a dialog.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    Private Function verifyMin(ByVal i As Integer) As Boolean
        Dim minValue, maxValue, minMin As Single

        ' The Try turns text that Convert.ToSingle cannot read into the yellow-field message
        ' instead of an exception; the later CSng calls on this same text rely on it having passed
        ' here.
        Try
            minMin = Convert.ToSingle(AnalogInputs_MinMax(0, i).Text)
        Catch ex As Exception
            AnalogInputs_MinMax(0, i).BackColor = Color.Yellow
            AnalogInputs_MinMax(0, i).Focus()
            AnalogInputs_MinMax(0, i).SelectAll()
            MessageBox.Show("Minimum Value must be decimal in float")
            Return False
        End Try


        ' Limits are the raw range of the chosen type multiplied by the scale (column 2 of
        ' AnalogInputs_name_unit_scale_offse); the unsigned cases first subtract the offset
        ' (column 3), while the signed cases use no offset. Index 0 sets no limits, and the range
        ' checks below are skipped for it. Example, UINT8 with scale 0.5 and offset 10: minValue =
        ' -10 * 0.5 = -5, maxValue = (255 - 10) * 0.5 = 122.5.
        Select Case AnalogInputs_Type_Endian(0, i).SelectedIndex
            ' Index 1 builds a symmetric range from Int32.MaxValue, so its lower limit is
            ' -2147483647 times the scale.
            Case 1
                minValue = -CSng(Int32.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = CSng(Int32.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 2 'INT16
                minValue = (Int16.MinValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (Int16.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 3 'INT8
                minValue = (SByte.MinValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (SByte.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 4 'UINT32
                minValue = -(CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (UInt32.MaxValue - CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 5 'UINT16
                minValue = -(CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (UInt16.MaxValue - CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 6 'UINT8
                minValue = -CSng(AnalogInputs_name_unit_scale_offse(3, i).Text) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (Byte.MaxValue - CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
        End Select

        ' The minimum may equal minValue but must stay strictly below maxValue, which leaves room
        ' for a larger maximum. With the UINT8 example, -5 passes, -5.5 is too small and 122.5 is
        ' too big.
        If AnalogInputs_Type_Endian(0, i).SelectedIndex <> 0 Then
            If (CSng(AnalogInputs_MinMax(0, i).Text) < minValue) Then
                AnalogInputs_MinMax(0, i).BackColor = Color.Yellow
                AnalogInputs_MinMax(0, i).Focus()
                AnalogInputs_MinMax(0, i).SelectAll()
                MessageBox.Show("Minimum Value is not in reaonable range: Too small")
                Return False
            End If

            If (CSng(AnalogInputs_MinMax(0, i).Text) >= maxValue) Then
                AnalogInputs_MinMax(0, i).BackColor = Color.Yellow
                AnalogInputs_MinMax(0, i).Focus()
                AnalogInputs_MinMax(0, i).SelectAll()
                MessageBox.Show("Minimum Value is not in reaonable range: Too big")
                Return False
            End If
        End If

        ' An empty or non-numeric maximum skips this check, so the minimum can be entered first.
        If IsNumeric(AnalogInputs_MinMax(1, i).Text) Then
            ' Equal values are rejected here and in verifyMax, so an accepted pair has the minimum
            ' strictly below the maximum.
            If CSng(AnalogInputs_MinMax(0, i).Text) >= CSng(AnalogInputs_MinMax(1, i).Text) Then
                AnalogInputs_MinMax(0, i).BackColor = Color.Yellow
                AnalogInputs_MinMax(0, i).Focus()
                AnalogInputs_MinMax(0, i).SelectAll()
                MessageBox.Show("Minimum Value is not in reaonable range: more than maximum value")
                Return False
            End If
        End If

        ' Reaching this point clears the yellow left on this field by an earlier failed check.
        AnalogInputs_MinMax(0, i).BackColor = SystemColors.Window
        Return True
    End Function

    Private Function verifyMax(ByVal i As Integer) As Boolean
        Dim minValue, maxValue, minMax As Single

        ' Same parse guard as in verifyMin, applied to the maximum field, which is row 1 of
        ' AnalogInputs_MinMax.
        Try
            minMax = Convert.ToSingle(AnalogInputs_MinMax(1, i).Text)

        Catch ex As Exception
            AnalogInputs_MinMax(1, i).BackColor = Color.Yellow
            AnalogInputs_MinMax(1, i).Focus()
            AnalogInputs_MinMax(1, i).SelectAll()
            MessageBox.Show("Maximum Value must be decimal in float")
            Return False
        End Try


        ' Limits are computed exactly as in verifyMin; a change to one Select Case needs the same
        ' change in the other so both fields are judged against the same range.
        Select Case AnalogInputs_Type_Endian(0, i).SelectedIndex
            Case 1
                minValue = -CSng(Int32.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = CSng(Int32.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 2 'INT16
                minValue = (Int16.MinValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (Int16.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 3 'INT8
                minValue = (SByte.MinValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (SByte.MaxValue) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 4 'UINT32
                minValue = -(CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (UInt32.MaxValue - CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 5 'UINT16
                minValue = -(CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (UInt16.MaxValue - CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
            Case 6 'UINT8
                minValue = -CSng(AnalogInputs_name_unit_scale_offse(3, i).Text) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
                maxValue = (Byte.MaxValue - CSng(AnalogInputs_name_unit_scale_offse(3, i).Text)) * CSng(AnalogInputs_name_unit_scale_offse(2, i).Text)
        End Select

        ' Mirror of the minimum checks: the maximum may equal maxValue but must be strictly above
        ' minValue. With the UINT8 example, 122.5 passes and -5 is too small.
        If AnalogInputs_Type_Endian(0, i).SelectedIndex <> 0 Then
            If (CSng(AnalogInputs_MinMax(1, i).Text) > maxValue) Then
                AnalogInputs_MinMax(1, i).BackColor = Color.Yellow
                AnalogInputs_MinMax(1, i).Focus()
                AnalogInputs_MinMax(1, i).SelectAll()
                MessageBox.Show("Maximum Value is not in reaonable range: Too big")
                Return False
            End If

            If (CSng(AnalogInputs_MinMax(1, i).Text) <= minValue) Then
                AnalogInputs_MinMax(1, i).BackColor = Color.Yellow
                AnalogInputs_MinMax(1, i).Focus()
                AnalogInputs_MinMax(1, i).SelectAll()
                MessageBox.Show("Maximum Value is not in reaonable range: Too small")
                Return False
            End If
        End If

        ' An empty or non-numeric minimum skips this check, so either field can be entered first.
        If IsNumeric(AnalogInputs_MinMax(0, i).Text) Then
            ' Only runs when the minimum is numeric; a maximum equal to the minimum fails,
            ' matching the >= test in verifyMin.
            If CSng(AnalogInputs_MinMax(1, i).Text) <= CSng(AnalogInputs_MinMax(0, i).Text) Then
                AnalogInputs_MinMax(1, i).BackColor = Color.Yellow
                AnalogInputs_MinMax(1, i).Focus()
                AnalogInputs_MinMax(1, i).SelectAll()
                MessageBox.Show("Maximum Value is not in reaonable range: less than minimum value")
                Return False
            End If
        End If

        ' Reaching this point clears the yellow left on the maximum field by an earlier failed
        ' check.
        AnalogInputs_MinMax(1, i).BackColor = SystemColors.Window
        Return True
    End Function

    Private Sub cmbDigitalInputQty_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDigitalInputQty.SelectedIndexChanged
        ' There are ten name fields, indices 0 to 9; SelectedIndex n shows the first n and hides
        ' the rest. For n = 3, fields 0 to 2 show and blank ones get DIN1, DIN2 and DIN3, while
        ' fields 3 to 9 are hidden with their text kept.
        For i As Integer = 0 To 9
            If cmbDigitalInputQty.SelectedIndex > i Then
                DiscreteInputs_name(i).Visible = True
                ' Only blank or whitespace-only names are replaced, so a name the user typed
                ' survives changes of the quantity.
                If Trim(DiscreteInputs_name(i).Text) = "" Then
                    DiscreteInputs_name(i).Text = "DIN" & CStr(i + 1)
                End If
            Else
                DiscreteInputs_name(i).Visible = False
            End If
        Next

        ' Runs after visibility and default names are set, passing on this handler's own sender
        ' and arguments.
        DiscreteInputNameLeave(sender, e)
    End Sub

    Private Sub Fault1ErrorRegister_DClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            lblFault16ErrorRegister.DoubleClick, lblFault15ErrorRegister.DoubleClick, lblFault14ErrorRegister.DoubleClick, _
            lblFault13ErrorRegister.DoubleClick, lblFault12ErrorRegister.DoubleClick, lblFault11ErrorRegister.DoubleClick, _
            lblFault10ErrorRegister.DoubleClick, lblFault9ErrorRegister.DoubleClick, lblFault8ErrorRegister.DoubleClick, _
            lblFault7ErrorRegister.DoubleClick, lblFault6ErrorRegister.DoubleClick, lblFault5ErrorRegister.DoubleClick, _
            lblFault4ErrorRegister.DoubleClick, lblFault3ErrorRegister.DoubleClick, lblFault2ErrorRegister.DoubleClick, _
            lblFault32ErrorRegister.DoubleClick, lblFault31ErrorRegister.DoubleClick, lblFault30ErrorRegister.DoubleClick, _
            lblFault29ErrorRegister.DoubleClick, lblFault28ErrorRegister.DoubleClick, lblFault27ErrorRegister.DoubleClick, _
            lblFault26ErrorRegister.DoubleClick, lblFault25ErrorRegister.DoubleClick, lblFault24ErrorRegister.DoubleClick, _
            lblFault23ErrorRegister.DoubleClick, lblFault22ErrorRegister.DoubleClick, lblFault21ErrorRegister.DoubleClick, _
            lblFault20ErrorRegister.DoubleClick, lblFault19ErrorRegister.DoubleClick, lblFault18ErrorRegister.DoubleClick, _
            lblFault17ErrorRegister.DoubleClick, lblFault1ErrorRegister.DoubleClick, _
            lblWarning32ErrorRegister.DoubleClick, lblWarning31ErrorRegister.DoubleClick, lblWarning30ErrorRegister.DoubleClick, _
            lblWarning29ErrorRegister.DoubleClick, lblWarning28ErrorRegister.DoubleClick, lblWarning27ErrorRegister.DoubleClick, _
            lblWarning26ErrorRegister.DoubleClick, lblWarning25ErrorRegister.DoubleClick, lblWarning24ErrorRegister.DoubleClick, _
            lblWarning23ErrorRegister.DoubleClick, lblWarning22ErrorRegister.DoubleClick, lblWarning21ErrorRegister.DoubleClick, _
            lblWarning20ErrorRegister.DoubleClick, lblWarning19ErrorRegister.DoubleClick, lblWarning18ErrorRegister.DoubleClick, _
            lblWarning17ErrorRegister.DoubleClick, lblWarning16ErrorRegister.DoubleClick, lblWarning15ErrorRegister.DoubleClick, _
            lblWarning14ErrorRegister.DoubleClick, lblWarning13ErrorRegister.DoubleClick, lblWarning12ErrorRegister.DoubleClick, _
            lblWarning11ErrorRegister.DoubleClick, lblWarning10ErrorRegister.DoubleClick, lblWarning9ErrorRegister.DoubleClick, _
            lblWarning8ErrorRegister.DoubleClick, lblWarning7ErrorRegister.DoubleClick, lblWarning6ErrorRegister.DoubleClick, _
            lblWarning5ErrorRegister.DoubleClick, lblWarning4ErrorRegister.DoubleClick, lblWarning3ErrorRegister.DoubleClick, _
            lblWarning2ErrorRegister.DoubleClick, lblWarning1ErrorRegister.DoubleClick
        ' sender is used late-bound, so each handled label's Text must be a hex byte: "1F" gives
        ' 31, while text above FF or not hex makes Convert.ToByte throw. The Using block disposes
        ' the dialog once it closes.
        Using dialog As New diaErrorRegister(Convert.ToByte(CStr(sender.text), 16))
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only OK writes back; the value is formatted as two uppercase hex digits, so 31
                ' becomes "1F", the same form the parse above reads. Any other dialog result
                ' leaves the label unchanged.
                sender.text = diaErrorRegister.ErrorRegister.ToString("X2")
            End If
        End Using
    End Sub
End Class
