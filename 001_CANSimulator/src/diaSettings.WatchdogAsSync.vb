' Keeps the watchdog sync choice for up to four devices consistent and checks the identity and
' device-name boxes before focus leaves them. A sync box handler that sees its box checked clears
' the other seven boxes and selects the matching Rx or Tx radio. When its box is cleared and
' AnySyncBoxChecked finds no other box set, it clears both radios. Changing the device count under
' the first protocol entry ensures a sync box is set within the active devices, enabling a
' watchdog if none is on. An accepted identity number is split into the first three device-name
' bytes, which have their own hex check.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps Rx box 2 exclusive. Each False assignment that changes a box raises that box's own
    ''' CheckedChanged. In the handlers here, that box is now unchecked while box 2 stays checked,
    ''' so AnySyncBoxChecked returns True and the chain stops after one level. Boxes that are
    ''' already clear raise no event.
    ''' </summary>
    Private Sub chkUseRxWatchdogAsSync2_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseRxWatchdogAsSync2.CheckedChanged
        If chkUseRxWatchdogAsSync2.Checked Then 'Only allow one check box up only 1 selected
            ' The sync type radio follows the box just checked: an Rx box selects the Rx radio and
            ' clears the Tx one.
            rdoRxWatchdogSyncEnable.Checked = True
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            ' Unchecking this box while no other sync box is checked clears every sync box and
            ' both radios, leaving no sync source chosen until another box is checked.
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same exclusive rule for Rx box 3. The other seven boxes are cleared in a different order
    ''' than in the Rx box 2 handler, but each still ends up False.
    ''' </summary>
    Private Sub chkUseRxWatchdogAsSync3_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseRxWatchdogAsSync3.CheckedChanged
        If chkUseRxWatchdogAsSync3.Checked Then 'Only allow one check box up only 1 selected
            rdoRxWatchdogSyncEnable.Checked = True
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            ' Worked case: only Rx box 3 is checked and the user clears it. All eight boxes then
            ' read False, so both radios drop, and the box assignments below change nothing and
            ' raise no events.
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Rx box 4 version of the same rule: a check here makes Rx box 4 the single sync source and
    ''' selects the Rx radio.
    ''' </summary>
    Private Sub chkUseRxWatchdogAsSync4_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseRxWatchdogAsSync4.CheckedChanged
        If chkUseRxWatchdogAsSync4.Checked Then 'Only allow one check box up only 1 selected
            rdoRxWatchdogSyncEnable.Checked = True
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Tx counterpart of the Rx handlers. Checking Tx box 1 selects the Tx radio, clears the Rx
    ''' radio and clears the other seven boxes, including Rx box 1 of the same device, so one device
    ''' is not both an Rx and a Tx sync source.
    ''' </summary>
    Private Sub chkUseTxWatchdogAsSync1_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseTxWatchdogAsSync1.CheckedChanged
        If chkUseTxWatchdogAsSync1.Checked Then 'Only allow one check box up only 1 selected
            rdoTxWatchdogSyncEnable.Checked = True
            rdoRxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Tx box 2 version of the exclusive rule. The unchecked branch resets all boxes and both
    ''' radios only when no other box remains set.
    ''' </summary>
    Private Sub chkUseTxWatchdogAsSync2_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseTxWatchdogAsSync2.CheckedChanged
        If chkUseTxWatchdogAsSync2.Checked Then 'Only allow one check box up only 1 selected
            rdoTxWatchdogSyncEnable.Checked = True
            rdoRxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Tx box 3 version. Clearing Rx box 3 here triggers the Rx box 3 handler, which finds Tx box 3
    ''' still checked and does nothing.
    ''' </summary>
    Private Sub chkUseTxWatchdogAsSync3_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseTxWatchdogAsSync3.CheckedChanged
        If chkUseTxWatchdogAsSync3.Checked Then 'Only allow one check box up only 1 selected
            rdoTxWatchdogSyncEnable.Checked = True
            rdoRxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Tx box 4 version, with the same rule: the box checked last becomes the only sync source.
    ''' </summary>
    Private Sub chkUseTxWatchdogAsSync4_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkUseTxWatchdogAsSync4.CheckedChanged
        If chkUseTxWatchdogAsSync4.Checked Then 'Only allow one check box up only 1 selected
            rdoTxWatchdogSyncEnable.Checked = True
            rdoRxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
        ElseIf Not AnySyncBoxChecked() Then
            rdoRxWatchdogSyncEnable.Checked = False
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False
            chkUseRxWatchdogAsSync2.Checked = False
            chkUseTxWatchdogAsSync2.Checked = False
            chkUseRxWatchdogAsSync3.Checked = False
            chkUseTxWatchdogAsSync3.Checked = False
            chkUseRxWatchdogAsSync4.Checked = False
            chkUseTxWatchdogAsSync4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' True while any of the eight watchdog-as-sync boxes is checked. A handler reaching its
    ''' unchecked branch has already cleared its own box, so only the others count.
    ''' </summary>
    Private Function AnySyncBoxChecked() As Boolean
        ' OrElse stops at the first checked box it meets; the order of the eight terms does not
        ' affect the result.
        Return chkUseRxWatchdogAsSync1.Checked OrElse chkUseTxWatchdogAsSync1.Checked OrElse chkUseRxWatchdogAsSync2.Checked OrElse chkUseTxWatchdogAsSync2.Checked OrElse
            chkUseRxWatchdogAsSync3.Checked OrElse chkUseTxWatchdogAsSync3.Checked OrElse chkUseRxWatchdogAsSync4.Checked OrElse chkUseTxWatchdogAsSync4.Checked
    End Function

    ''' <summary>
    ''' Runs when the device count changes, but only when the first protocol entry is selected and
    ''' one of the sync radios is on. It checks whether a sync box of that radio's type is set for a
    ''' device within the new count. If not, it picks the lowest-numbered device whose watchdog of
    ''' that type is enabled; failing that, it enables device 1's watchdog and makes it the sync
    ''' source. With neither radio on, nothing changes.
    ''' </summary>
    Private Sub cmbDeviceQty_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDeviceQty.SelectedIndexChanged
        If cmbProtocol.SelectedIndex = 0 Then 'Only SimpleCAN
            If rdoRxWatchdogSyncEnable.Checked Then 'Only One can be enabled
                ' SelectedIndex 0 to 3 stands for one to four devices. Any other index, including
                ' -1 when nothing is selected, leaves the boxes untouched.
                If cmbDeviceQty.SelectedIndex = 0 Then 'Only One device
                    'Need to make sure one and only one device has Rx Sync enabled
                    If Not chkUseRxWatchdogAsSync1.Checked Then
                        ' An already enabled watchdog on device 1 is used as is rather than
                        ' turning one on.
                        If chkRxWatchdogEnable1.Checked Then
                            chkUseRxWatchdogAsSync1.Checked = True
                        Else
                            ' Device 1's Rx watchdog is off, so it is switched on before the
                            ' device becomes the sync source. Boxes 2 to 4 belong to devices
                            ' outside the count and are cleared.
                            chkRxWatchdogEnable1.Checked = True
                            chkUseRxWatchdogAsSync1.Checked = True
                            chkUseRxWatchdogAsSync2.Checked = False
                            chkUseRxWatchdogAsSync3.Checked = False
                            chkUseRxWatchdogAsSync4.Checked = False
                        End If
                    End If
                ElseIf cmbDeviceQty.SelectedIndex = 1 Then 'Only two devices
                    'Need to make sure one and only one device has Rx Sync enabled
                    If Not chkUseRxWatchdogAsSync1.Checked AndAlso Not chkUseRxWatchdogAsSync2.Checked Then
                        If chkRxWatchdogEnable1.Checked Then
                            chkUseRxWatchdogAsSync1.Checked = True
                        ElseIf chkRxWatchdogEnable2.Checked Then
                            ' Setting Rx box 2 runs its CheckedChanged handler, which clears every
                            ' other sync box, including any left on devices 3 and 4.
                            chkUseRxWatchdogAsSync2.Checked = True
                        Else
                            ' Neither device has its Rx watchdog enabled, so device 1's is turned
                            ' on and made the sync source, and the boxes for devices 3 and 4 are
                            ' cleared.
                            chkRxWatchdogEnable1.Checked = True
                            chkUseRxWatchdogAsSync1.Checked = True
                            chkUseRxWatchdogAsSync3.Checked = False
                            chkUseRxWatchdogAsSync4.Checked = False
                        End If
                    End If
                ElseIf cmbDeviceQty.SelectedIndex = 2 Then 'Only three devices
                    'Need to make sure one and only one device has Rx Sync enabled
                    If Not chkUseRxWatchdogAsSync1.Checked AndAlso Not chkUseRxWatchdogAsSync2.Checked AndAlso Not chkUseRxWatchdogAsSync3.Checked Then
                        If chkRxWatchdogEnable1.Checked Then
                            chkUseRxWatchdogAsSync1.Checked = True
                        ElseIf chkRxWatchdogEnable2.Checked Then
                            chkUseRxWatchdogAsSync2.Checked = True
                        ElseIf chkRxWatchdogEnable3.Checked Then
                            chkUseRxWatchdogAsSync3.Checked = True
                        Else
                            chkRxWatchdogEnable1.Checked = True
                            chkUseRxWatchdogAsSync1.Checked = True
                            chkUseRxWatchdogAsSync4.Checked = False
                        End If
                    End If
                ElseIf cmbDeviceQty.SelectedIndex = 3 Then 'All four devices
                    'Need to make sure one and only one device has Rx Sync enabled
                    If Not chkUseRxWatchdogAsSync1.Checked AndAlso Not chkUseRxWatchdogAsSync2.Checked AndAlso Not chkUseRxWatchdogAsSync3.Checked AndAlso Not chkUseRxWatchdogAsSync4.Checked Then
                        If chkRxWatchdogEnable1.Checked Then
                            chkUseRxWatchdogAsSync1.Checked = True
                        ElseIf chkRxWatchdogEnable2.Checked Then
                            chkUseRxWatchdogAsSync2.Checked = True
                        ElseIf chkRxWatchdogEnable3.Checked Then
                            chkUseRxWatchdogAsSync3.Checked = True
                        ElseIf chkRxWatchdogEnable4.Checked Then
                            chkUseRxWatchdogAsSync4.Checked = True
                        Else
                            chkRxWatchdogEnable1.Checked = True
                            chkUseRxWatchdogAsSync1.Checked = True
                        End If
                    End If
                End If
            ElseIf rdoTxWatchdogSyncEnable.Checked Then 'Only One can be enabled
                ' Mirror of the Rx branch for Tx sync. It uses the same device-count cases and the
                ' same preference for the lowest-numbered enabled watchdog, but reads the Tx
                ' watchdog and Tx sync boxes.
                If cmbDeviceQty.SelectedIndex = 0 Then 'Only One device
                    'Need to make sure one and only one device has Tx Sync enabled
                    If Not chkUseTxWatchdogAsSync1.Checked Then
                        If chkTxWatchdogEnable1.Checked Then
                            chkUseTxWatchdogAsSync1.Checked = True
                        Else
                            chkTxWatchdogEnable1.Checked = True
                            chkUseTxWatchdogAsSync1.Checked = True
                            chkUseTxWatchdogAsSync2.Checked = False
                            chkUseTxWatchdogAsSync3.Checked = False
                            chkUseTxWatchdogAsSync4.Checked = False
                        End If
                    End If
                ElseIf cmbDeviceQty.SelectedIndex = 1 Then 'Only two devices
                    'Need to make sure one and only one device has Tx Sync enabled
                    If Not chkUseTxWatchdogAsSync1.Checked AndAlso Not chkUseTxWatchdogAsSync2.Checked Then
                        If chkTxWatchdogEnable1.Checked Then
                            chkUseTxWatchdogAsSync1.Checked = True
                        ElseIf chkTxWatchdogEnable2.Checked Then
                            ' Setting Tx box 2 runs its handler, which clears all other sync
                            ' boxes.
                            chkUseTxWatchdogAsSync2.Checked = True
                        Else
                            chkTxWatchdogEnable1.Checked = True
                            chkUseTxWatchdogAsSync1.Checked = True
                            chkUseTxWatchdogAsSync3.Checked = False
                            chkUseTxWatchdogAsSync4.Checked = False
                        End If
                    End If
                ElseIf cmbDeviceQty.SelectedIndex = 2 Then 'Only three devices
                    'Need to make sure one and only one device has Tx Sync enabled
                    If Not chkUseTxWatchdogAsSync1.Checked AndAlso Not chkUseTxWatchdogAsSync2.Checked AndAlso Not chkUseTxWatchdogAsSync3.Checked Then
                        If chkTxWatchdogEnable1.Checked Then
                            chkUseTxWatchdogAsSync1.Checked = True
                        ElseIf chkTxWatchdogEnable2.Checked Then
                            chkUseTxWatchdogAsSync2.Checked = True
                        ElseIf chkTxWatchdogEnable3.Checked Then
                            chkUseTxWatchdogAsSync3.Checked = True
                        Else
                            chkTxWatchdogEnable1.Checked = True
                            chkUseTxWatchdogAsSync1.Checked = True
                            chkUseTxWatchdogAsSync4.Checked = False
                        End If
                    End If
                ElseIf cmbDeviceQty.SelectedIndex = 3 Then 'All four devices
                    'Need to make sure one and only one device has Tx Sync enabled
                    If Not chkUseTxWatchdogAsSync1.Checked AndAlso Not chkUseTxWatchdogAsSync2.Checked AndAlso Not chkUseTxWatchdogAsSync3.Checked AndAlso Not chkUseTxWatchdogAsSync4.Checked Then
                        If chkTxWatchdogEnable1.Checked Then
                            chkUseTxWatchdogAsSync1.Checked = True
                        ElseIf chkTxWatchdogEnable2.Checked Then
                            chkUseTxWatchdogAsSync2.Checked = True
                        ElseIf chkTxWatchdogEnable3.Checked Then
                            chkUseTxWatchdogAsSync3.Checked = True
                        ElseIf chkTxWatchdogEnable4.Checked Then
                            chkUseTxWatchdogAsSync4.Checked = True
                        Else
                            chkTxWatchdogEnable1.Checked = True
                            chkUseTxWatchdogAsSync1.Checked = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the four identity boxes. Because sender is typed Object, text, backcolor,
    ''' selectall and focus are resolved at run time against whichever box raised the event. Text
    ''' that is not a whole number in range is rejected: a message is shown and the box turns yellow
    ''' with its text selected. e.Cancel then keeps focus in the box and stops the Validated event
    ''' from running.
    ''' </summary>
    Private Sub txtIdentityNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtIdentityNumber1.Validating, txtIdentityNumber2.Validating, txtIdentityNumber3.Validating, txtIdentityNumber4.Validating
        Dim txtNumber As UInt32

        Try
            ' Convert.ToUInt32 throws for empty text, non-digits, negative values or a value above
            ' the UInt32 maximum. The catch treats every one of these the same way.
            txtNumber = Convert.ToUInt32(sender.text)
        Catch ex As Exception
            MessageBox.Show("Identity must be 0 to 2097151")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        ' 2097151 is &H1FFFFF, the largest 21-bit value, matching the 8 + 8 + 5 bits that the
        ' Validated handler spreads over three device-name bytes.
        If txtNumber > 2097151 Then
            MessageBox.Show("Identity must be 0 to 2097151")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        Else
            ' An accepted value clears the yellow left by an earlier rejection.
            sender.backcolor = SystemColors.Window
        End If

    End Sub

    ''' <summary>
    ''' Runs only after Validating accepted the text, so the text holds a number from 0 to 2097151.
    ''' The number is written as two-digit hex into device-name bytes 1 and 2 of the same device.
    ''' Its top five bits replace the low five bits of byte 3, while byte 3 keeps its upper three
    ''' bits.
    ''' </summary>
    Private Sub txtIdentityNumber_Validated(sender As Object, e As System.EventArgs) Handles txtIdentityNumber1.Validated, txtIdentityNumber2.Validated, txtIdentityNumber3.Validated, txtIdentityNumber4.Validated
        Dim txtNumber As UInt32 = sender.text
        ' The case strings must match the controls' Name values. A box whose Name differs falls
        ' through and updates nothing.
        Select Case sender.name
            Case "txtIdentityNumber1"
                txtDeviceName1_1.Text = (txtNumber And &HFF).ToString("X2")
                ' Shift binds tighter than And in VB, so this is (txtNumber >> 8) And &HFF, the
                ' second byte.
                txtDeviceName2_1.Text = (txtNumber >> 8 And &HFF).ToString("X2")
                ' Example: identity 74565 is &H12345, so bytes 1 and 2 become 45 and 23. If byte 3
                ' shows E7, then E7 And E0 gives E0, and adding (&H12345 >> 16) And &H1F = 1 gives
                ' E1. The two masks never overlap, so the sum cannot pass FF. Byte 3 must already
                ' hold hex text, or Convert.ToByte throws.
                txtDeviceName3_1.Text = ((Convert.ToByte(txtDeviceName3_1.Text, 16) And &HE0) + ((txtNumber >> 16) And &H1F)).ToString("X2")
            Case "txtIdentityNumber2"
                txtDeviceName1_2.Text = (txtNumber And &HFF).ToString("X2")
                txtDeviceName2_2.Text = (txtNumber >> 8 And &HFF).ToString("X2")
                txtDeviceName3_2.Text = ((Convert.ToByte(txtDeviceName3_2.Text, 16) And &HE0) + ((txtNumber >> 16) And &H1F)).ToString("X2")
            Case "txtIdentityNumber3"
                txtDeviceName1_3.Text = (txtNumber And &HFF).ToString("X2")
                txtDeviceName2_3.Text = (txtNumber >> 8 And &HFF).ToString("X2")
                txtDeviceName3_3.Text = ((Convert.ToByte(txtDeviceName3_3.Text, 16) And &HE0) + ((txtNumber >> 16) And &H1F)).ToString("X2")
            Case "txtIdentityNumber4"
                txtDeviceName1_4.Text = (txtNumber And &HFF).ToString("X2")
                txtDeviceName2_4.Text = (txtNumber >> 8 And &HFF).ToString("X2")
                txtDeviceName3_4.Text = ((Convert.ToByte(txtDeviceName3_4.Text, 16) And &HE0) + ((txtNumber >> 16) And &H1F)).ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Shared by all 32 device-name boxes, eight bytes for each of four devices. Text that does not
    ''' parse as a hex byte is rejected the same way as an identity number: a message, a yellow
    ''' background, the text selected and focus kept through e.Cancel.
    ''' </summary>
    Private Sub txtDeviceName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDeviceName2_1.Validating, txtDeviceName3_1.Validating, txtDeviceName1_1.Validating, txtDeviceName5_1.Validating, txtDeviceName4_1.Validating, txtDeviceName7_1.Validating, txtDeviceName6_1.Validating, txtDeviceName8_1.Validating, txtDeviceName8_2.Validating, txtDeviceName7_2.Validating, txtDeviceName6_2.Validating, txtDeviceName5_2.Validating, txtDeviceName4_2.Validating, txtDeviceName3_2.Validating, txtDeviceName1_2.Validating, txtDeviceName2_2.Validating, txtDeviceName8_3.Validating, txtDeviceName7_3.Validating, txtDeviceName5_3.Validating, txtDeviceName6_3.Validating, txtDeviceName4_3.Validating, txtDeviceName3_3.Validating, txtDeviceName1_3.Validating, txtDeviceName2_3.Validating, txtDeviceName8_4.Validating, txtDeviceName7_4.Validating, txtDeviceName6_4.Validating, txtDeviceName5_4.Validating, txtDeviceName4_4.Validating, txtDeviceName3_4.Validating, txtDeviceName2_4.Validating, txtDeviceName1_4.Validating
        Dim txtNumber As Byte

        Try
            ' Base-16 Convert.ToByte fails on empty text, non-hex characters and values above FF,
            ' such as 100.
            txtNumber = Convert.ToByte(sender.text, 16)
        Catch ex As Exception
            MessageBox.Show("Device Name byte must be hex byte")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        ' The parsed value is discarded and the text stays as typed, so a single digit such as A
        ' is not padded to 0A.
        sender.backcolor = SystemColors.Window

    End Sub
End Class
