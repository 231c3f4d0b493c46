' Checks that each of the 64 DTC text boxes holds a 32-bit unsigned hex value, and makes the Rx
' and Tx watchdog sync radio buttons work as toggles that exclude each other. Clicking a sync
' radio that is already on turns it off and clears its four per-device sync boxes. Clicking one
' that is off clears the other radio and its boxes, then uses the device count in cmbDeviceQty to
' pick one watchdog as the sync source. The two click handlers follow the same steps with Rx and
' Tx swapped.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all 32 txtW_DTC and all 32 txtF_DTC boxes, so sender tells which box is
    ''' being checked. Because e is a plain EventArgs, the validation is not cancelled. Instead a
    ''' bad entry is flagged with a message and a yellow background, and focus is moved back to the
    ''' box with its text selected.
    ''' </summary>
    Private Sub txt_DTC_validating(sender As Object, e As EventArgs) Handles _
         txtW_DTC1.Validating, txtW_DTC2.Validating, txtW_DTC3.Validating, txtW_DTC4.Validating, txtW_DTC5.Validating, txtW_DTC6.Validating, txtW_DTC7.Validating, txtW_DTC8.Validating, _
         txtW_DTC9.Validating, txtW_DTC10.Validating, txtW_DTC11.Validating, txtW_DTC12.Validating, txtW_DTC13.Validating, txtW_DTC14.Validating, txtW_DTC15.Validating, txtW_DTC16.Validating, _
         txtW_DTC17.Validating, txtW_DTC18.Validating, txtW_DTC19.Validating, txtW_DTC20.Validating, txtW_DTC21.Validating, txtW_DTC22.Validating, txtW_DTC23.Validating, txtW_DTC24.Validating, _
         txtW_DTC25.Validating, txtW_DTC26.Validating, txtW_DTC27.Validating, txtW_DTC28.Validating, txtW_DTC29.Validating, txtW_DTC30.Validating, txtW_DTC31.Validating, txtW_DTC32.Validating, _
         txtF_DTC1.Validating, txtF_DTC2.Validating, txtF_DTC3.Validating, txtF_DTC4.Validating, txtF_DTC5.Validating, txtF_DTC6.Validating, txtF_DTC7.Validating, txtF_DTC8.Validating, _
         txtF_DTC9.Validating, txtF_DTC10.Validating, txtF_DTC11.Validating, txtF_DTC12.Validating, txtF_DTC13.Validating, txtF_DTC14.Validating, txtF_DTC15.Validating, txtF_DTC16.Validating, _
         txtF_DTC17.Validating, txtF_DTC18.Validating, txtF_DTC19.Validating, txtF_DTC20.Validating, txtF_DTC21.Validating, txtF_DTC22.Validating, txtF_DTC23.Validating, txtF_DTC24.Validating, _
         txtF_DTC25.Validating, txtF_DTC26.Validating, txtF_DTC27.Validating, txtF_DTC28.Validating, txtF_DTC29.Validating, txtF_DTC30.Validating, txtF_DTC31.Validating, txtF_DTC32.Validating
        Try
            ' Parsing with base 16 is the whole test, and the result is thrown away. "FFFFFFFF"
            ' (4294967295) passes, while "100000000" overflows UInt32 and text with a non-hex
            ' character such as "G" fails to parse; both cases land in the Catch.
            Dim testUInt32 As UInt32 = Convert.ToUInt32(sender.text, 16)
        Catch ex As Exception
            MessageBox.Show("Please use 32 bits unsigned Hex integer")
            ' Yellow marks the box as invalid until a later successful validation resets it below.
            CType(sender, TextBox).BackColor = Color.Yellow
            sender.Focus()
            sender.SelectAll()
            ' Leaving here skips the reset below, so the yellow mark stays on the invalid box.
            Exit Sub
        End Try
        ' This is reached only after a successful parse, and it clears any yellow left from an
        ' earlier failed attempt.
        CType(sender, TextBox).BackColor = System.Drawing.SystemColors.Window
    End Sub

    ''' <summary>
    ''' The Checked state read at the start of the click decides the branch: if it is checked, the
    ''' user is switching Rx sync off.
    ''' </summary>
    Private Sub rdoRxWatchdogEnable_Click(sender As Object, e As EventArgs) Handles rdoRxWatchdogSyncEnable.Click
        ' When the radio is already on, it is switched off and every Rx sync selection is dropped,
        ' so no device is left marked as the sync source.
        If rdoRxWatchdogSyncEnable.Checked Then
            rdoRxWatchdogSyncEnable.Checked = False
            chkUseRxWatchdogAsSync1.Checked = False  'when user don't want to enable sync function then disable all
            chkUseRxWatchdogAsSync2.Checked = False  'when user don't want to enable sync function then disable all
            chkUseRxWatchdogAsSync3.Checked = False  'when user don't want to enable sync function then disable all
            chkUseRxWatchdogAsSync4.Checked = False  'when user don't want to enable sync function then disable all
            Exit Sub
        End If
        ' Switching Rx sync on clears the Tx radio and all four Tx sync boxes, so only one
        ' watchdog direction serves as sync.
        rdoRxWatchdogSyncEnable.Checked = True
        rdoTxWatchdogSyncEnable.Checked = False
        chkUseTxWatchdogAsSync1.Checked = False
        chkUseTxWatchdogAsSync2.Checked = False
        chkUseTxWatchdogAsSync3.Checked = False
        chkUseTxWatchdogAsSync4.Checked = False
        ' SelectedIndex 0 to 3 stands for 1 to 4 devices, and only the sync boxes for devices
        ' within that count are checked for an existing choice. Any other index leaves the Rx sync
        ' boxes as they are.
        If cmbDeviceQty.SelectedIndex = 0 Then      'for 1 device setup
            ' If a sync box is already checked, it is kept and nothing else changes; otherwise a
            ' source is chosen below.
            If chkUseRxWatchdogAsSync1.Checked = False Then  'no Rx watchdog enabled yet
                If chkRxWatchdogEnable1.Checked = True Then
                    chkUseRxWatchdogAsSync1.Checked = True
                Else
                    ' No device has its Rx watchdog enabled, so device 1's watchdog is turned on
                    ' and made the sync source, and the boxes for devices beyond the count are
                    ' cleared.
                    chkRxWatchdogEnable1.Checked = True
                    chkUseRxWatchdogAsSync1.Checked = True
                    chkUseRxWatchdogAsSync2.Checked = False
                    chkUseRxWatchdogAsSync3.Checked = False
                    chkUseRxWatchdogAsSync4.Checked = False
                End If
            End If
        ElseIf cmbDeviceQty.SelectedIndex = 1 Then  'for 2 devices setup
            ' The first device, in order 1, 2 and so on, that has its Rx watchdog enabled wins.
            ' Example: with 2 devices, no sync box checked, chkRxWatchdogEnable1 off and
            ' chkRxWatchdogEnable2 on, chkUseRxWatchdogAsSync2 is selected.
            If chkUseRxWatchdogAsSync1.Checked = False AndAlso chkUseRxWatchdogAsSync2.Checked = False Then  'no Rx watchdog enabled yet
                If chkRxWatchdogEnable1.Checked = True Then
                    chkUseRxWatchdogAsSync1.Checked = True
                ElseIf chkRxWatchdogEnable2.Checked = True Then
                    chkUseRxWatchdogAsSync2.Checked = True
                Else
                    ' This is the same fallback as for one device: device 1 is enabled, and sync
                    ' boxes 3 and 4, which lie outside a 2-device setup, are cleared.
                    chkRxWatchdogEnable1.Checked = True
                    chkUseRxWatchdogAsSync1.Checked = True
                    chkUseRxWatchdogAsSync3.Checked = False
                    chkUseRxWatchdogAsSync4.Checked = False
                End If
            End If
        ElseIf cmbDeviceQty.SelectedIndex = 2 Then  'for 3 devices setup
            If chkUseRxWatchdogAsSync1.Checked = False AndAlso chkUseRxWatchdogAsSync2.Checked = False AndAlso chkUseRxWatchdogAsSync3.Checked = False Then  'no Rx watchdog enabled yet
                If chkRxWatchdogEnable1.Checked = True Then
                    chkUseRxWatchdogAsSync1.Checked = True
                ElseIf chkRxWatchdogEnable2.Checked = True Then
                    chkUseRxWatchdogAsSync2.Checked = True
                ElseIf chkRxWatchdogEnable3.Checked = True Then
                    chkUseRxWatchdogAsSync3.Checked = True
                Else
                    ' The fallback for 3 devices clears only box 4, the one device outside this
                    ' setup.
                    chkRxWatchdogEnable1.Checked = True
                    chkUseRxWatchdogAsSync1.Checked = True
                    chkUseRxWatchdogAsSync4.Checked = False
                End If
            End If
        ElseIf cmbDeviceQty.SelectedIndex = 3 Then  'for 4 devices setup
            If chkUseRxWatchdogAsSync1.Checked = False AndAlso chkUseRxWatchdogAsSync2.Checked = False AndAlso chkUseRxWatchdogAsSync3.Checked = False AndAlso chkUseRxWatchdogAsSync4.Checked = False Then  'no Rx watchdog enabled yet
                If chkRxWatchdogEnable1.Checked = True Then
                    chkUseRxWatchdogAsSync1.Checked = True
                ElseIf chkRxWatchdogEnable2.Checked = True Then
                    chkUseRxWatchdogAsSync2.Checked = True
                ElseIf chkRxWatchdogEnable3.Checked = True Then
                    chkUseRxWatchdogAsSync3.Checked = True
                ElseIf chkRxWatchdogEnable4.Checked = True Then
                    chkUseRxWatchdogAsSync4.Checked = True
                Else
                    ' With 4 devices every box is in range, so the fallback only enables device 1
                    ' and selects it.
                    chkRxWatchdogEnable1.Checked = True
                    chkUseRxWatchdogAsSync1.Checked = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same toggle and selection rules as the Rx handler apply here to the Tx watchdog
    ''' controls. The Rx radio and the Rx sync boxes are cleared when Tx sync is switched on.
    ''' </summary>
    Private Sub rdoTxWatchdogEnable_click(sender As Object, e As EventArgs) Handles rdoTxWatchdogSyncEnable.Click
        If rdoTxWatchdogSyncEnable.Checked Then
            rdoTxWatchdogSyncEnable.Checked = False
            chkUseTxWatchdogAsSync1.Checked = False  'when user don't want to enable sync function then disable all
            chkUseTxWatchdogAsSync2.Checked = False  'when user don't want to enable sync function then disable all
            chkUseTxWatchdogAsSync3.Checked = False  'when user don't want to enable sync function then disable all
            chkUseTxWatchdogAsSync4.Checked = False  'when user don't want to enable sync function then disable all
            Exit Sub
        End If
        rdoTxWatchdogSyncEnable.Checked = True
        rdoRxWatchdogSyncEnable.Checked = False
        chkUseRxWatchdogAsSync1.Checked = False
        chkUseRxWatchdogAsSync2.Checked = False
        chkUseRxWatchdogAsSync3.Checked = False
        chkUseRxWatchdogAsSync4.Checked = False
        ' The device count decides how many Tx sync boxes are checked for an existing choice
        ' before a new one is made.
        If cmbDeviceQty.SelectedIndex = 0 Then      'for 1 device setup
            If chkUseTxWatchdogAsSync1.Checked = False Then  'no Tx watchdog enabled yet
                If chkTxWatchdogEnable1.Checked = True Then
                    chkUseTxWatchdogAsSync1.Checked = True
                Else
                    chkTxWatchdogEnable1.Checked = True
                    chkUseTxWatchdogAsSync1.Checked = True
                    chkUseTxWatchdogAsSync2.Checked = False
                    chkUseTxWatchdogAsSync3.Checked = False
                    chkUseTxWatchdogAsSync4.Checked = False
                End If
            End If
        ElseIf cmbDeviceQty.SelectedIndex = 1 Then  'for 2 devices setup
            If chkUseTxWatchdogAsSync1.Checked = False AndAlso chkUseTxWatchdogAsSync2.Checked = False Then  'no Tx watchdog enabled yet
                If chkTxWatchdogEnable1.Checked = True Then
                    chkUseTxWatchdogAsSync1.Checked = True
                ElseIf chkTxWatchdogEnable2.Checked = True Then
                    chkUseTxWatchdogAsSync2.Checked = True
                Else
                    chkTxWatchdogEnable1.Checked = True
                    chkUseTxWatchdogAsSync1.Checked = True
                    chkUseTxWatchdogAsSync3.Checked = False
                    chkUseTxWatchdogAsSync4.Checked = False
                End If
            End If
        ElseIf cmbDeviceQty.SelectedIndex = 2 Then  'for 3 devices setup
            If chkUseTxWatchdogAsSync1.Checked = False AndAlso chkUseTxWatchdogAsSync2.Checked = False AndAlso chkUseTxWatchdogAsSync3.Checked = False Then  'no Tx watchdog enabled yet
                If chkTxWatchdogEnable1.Checked = True Then
                    chkUseTxWatchdogAsSync1.Checked = True
                ElseIf chkTxWatchdogEnable2.Checked = True Then
                    chkUseTxWatchdogAsSync2.Checked = True
                ElseIf chkTxWatchdogEnable3.Checked = True Then
                    chkUseTxWatchdogAsSync3.Checked = True
                Else
                    chkTxWatchdogEnable1.Checked = True
                    chkUseTxWatchdogAsSync1.Checked = True
                    chkUseTxWatchdogAsSync4.Checked = False
                End If
            End If
        ElseIf cmbDeviceQty.SelectedIndex = 3 Then  'for 4 devices setup
            ' Example: with 4 devices, no Tx sync box checked, and only chkTxWatchdogEnable3 and
            ' chkTxWatchdogEnable4 on, device 3 comes first in the order and becomes the sync
            ' source.
            If chkUseTxWatchdogAsSync1.Checked = False AndAlso chkUseTxWatchdogAsSync2.Checked = False AndAlso chkUseTxWatchdogAsSync3.Checked = False AndAlso chkUseTxWatchdogAsSync4.Checked = False Then  'no Tx watchdog enabled yet
                If chkTxWatchdogEnable1.Checked = True Then
                    chkUseTxWatchdogAsSync1.Checked = True
                ElseIf chkTxWatchdogEnable2.Checked = True Then
                    chkUseTxWatchdogAsSync2.Checked = True
                ElseIf chkTxWatchdogEnable3.Checked = True Then
                    chkUseTxWatchdogAsSync3.Checked = True
                ElseIf chkTxWatchdogEnable4.Checked = True Then
                    chkUseTxWatchdogAsSync4.Checked = True
                Else
                    ' No Tx watchdog is enabled on any of the four devices, so device 1's watchdog
                    ' is enabled and used.
                    chkTxWatchdogEnable1.Checked = True
                    chkUseTxWatchdogAsSync1.Checked = True
                End If
            End If
        End If
    End Sub

End Class
