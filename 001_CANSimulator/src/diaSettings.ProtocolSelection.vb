' Adapts the settings dialog to the protocol picked in cmbProtocol, showing or hiding 32 fault and
' 32 warning code boxes and their matching error-register labels. Each time the selection changes,
' the new index is compared with the protocol already stored on myParent.ConFigDevice, and the
' outcome is kept in ProtocolChanged. When the two differ, a modal notice about the state machine
' script is shown before the layout is updated. Index 1 shows the code boxes with J1939 tooltips
' and hides every error-register label. Index 2 shows the boxes with CANOpen tooltips and also
' shows all the labels. Any other index, including 0 and the -1 of an empty selection, hides all
' four groups.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every change of SelectedIndex, whether the user picked the entry or code set it.
    ''' When settings are loaded by setting the index equal to the stored protocol, the comparison
    ''' below finds no difference, so no notice appears and ProtocolChanged ends up False.
    ''' </summary>
    Private Sub cmbProtocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProtocol.SelectedIndexChanged
        ' The stored protocol is compared numerically with the combo index, so the stored value
        ' has to use the same numbering as the combo entries. Example: stored 1, user picks index
        ' 2, 1 <> 2, so ProtocolChanged becomes True and the notice appears. If the user then goes
        ' back to index 1, 1 = 1, so the flag returns to False and no notice is shown.
        If myParent.ConFigDevice.Protocol <> cmbProtocol.SelectedIndex Then
            ' ProtocolChanged compares only the latest selection with the stored value. It is not
            ' a record of whether any change happened while the dialog was open, because choosing
            ' the original entry again resets it to False. It is set before the message box so its
            ' value is already current while the modal notice is open.
            ProtocolChanged = True
            ' The notice is modal, so the visibility updates below wait until the user closes it.
            ' The handler clears no script itself; it only records the flag and warns. The notice
            ' appears again each time the user moves to yet another entry that differs from the
            ' stored protocol. A selection cleared to -1 also triggers it unless the stored value
            ' is -1.
            MessageBox.Show("Script will be cleared in State Machine when Protocol changed ")
        Else
            ' Reached when the user returns to the protocol already stored on the device, so any
            ' earlier True from this dialog session is withdrawn.
            ProtocolChanged = False
        End If

        ' Each branch below sets the visibility of all four control groups: fault code boxes,
        ' warning code boxes, fault labels and warning labels. This matters because the previous
        ' state depends on whichever index was chosen before. For example, going from index 2 to
        ' index 1 must hide the labels that index 2 showed. A new protocol branch needs to set all
        ' four groups in the same way.
        If cmbProtocol.SelectedIndex = 1 Then
            ' Shows all 32 fault code boxes, txtF_DTC1 to txtF_DTC32. They may have been hidden by
            ' an earlier pass through the final branch, so they must be made visible again here
            ' rather than assumed visible.
            txtF_DTC1.Visible = True
            txtF_DTC2.Visible = True
            txtF_DTC3.Visible = True
            txtF_DTC4.Visible = True
            txtF_DTC5.Visible = True
            txtF_DTC6.Visible = True
            txtF_DTC7.Visible = True
            txtF_DTC8.Visible = True
            txtF_DTC9.Visible = True
            txtF_DTC10.Visible = True
            txtF_DTC11.Visible = True
            txtF_DTC12.Visible = True
            txtF_DTC13.Visible = True
            txtF_DTC14.Visible = True
            txtF_DTC15.Visible = True
            txtF_DTC16.Visible = True
            txtF_DTC17.Visible = True
            txtF_DTC18.Visible = True
            txtF_DTC19.Visible = True
            txtF_DTC20.Visible = True
            txtF_DTC21.Visible = True
            txtF_DTC22.Visible = True
            txtF_DTC23.Visible = True
            txtF_DTC24.Visible = True
            txtF_DTC25.Visible = True
            txtF_DTC26.Visible = True
            txtF_DTC27.Visible = True
            txtF_DTC28.Visible = True
            txtF_DTC29.Visible = True
            txtF_DTC30.Visible = True
            txtF_DTC31.Visible = True
            txtF_DTC32.Visible = True

            ' Replaces the tooltip on each fault box with the J1939 wording. This overwrites any
            ' CANOpen text left by an earlier choice of index 2, since a control holds only one
            ' tooltip string on ToolTip1 at a time.
            ToolTip1.SetToolTip(txtF_DTC1, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC2, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC3, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC4, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC5, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC6, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC7, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC8, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC9, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC10, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC11, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC12, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC13, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC14, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC15, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC16, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC17, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC18, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC19, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC20, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC21, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC22, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC23, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC24, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC25, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC26, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC27, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC28, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC29, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC30, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC31, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtF_DTC32, "DTC (Hex)for J1939")

            ' Hides all 32 fault error-register labels. In this branch the boxes stand alone, and
            ' the labels would still be visible if index 2 had been chosen before.
            lblFault1ErrorRegister.Visible = False
            lblFault2ErrorRegister.Visible = False
            lblFault3ErrorRegister.Visible = False
            lblFault4ErrorRegister.Visible = False
            lblFault5ErrorRegister.Visible = False
            lblFault6ErrorRegister.Visible = False
            lblFault7ErrorRegister.Visible = False
            lblFault8ErrorRegister.Visible = False
            lblFault9ErrorRegister.Visible = False
            lblFault10ErrorRegister.Visible = False
            lblFault11ErrorRegister.Visible = False
            lblFault12ErrorRegister.Visible = False
            lblFault13ErrorRegister.Visible = False
            lblFault14ErrorRegister.Visible = False
            lblFault15ErrorRegister.Visible = False
            lblFault16ErrorRegister.Visible = False
            lblFault17ErrorRegister.Visible = False
            lblFault18ErrorRegister.Visible = False
            lblFault19ErrorRegister.Visible = False
            lblFault20ErrorRegister.Visible = False
            lblFault21ErrorRegister.Visible = False
            lblFault22ErrorRegister.Visible = False
            lblFault23ErrorRegister.Visible = False
            lblFault24ErrorRegister.Visible = False
            lblFault25ErrorRegister.Visible = False
            lblFault26ErrorRegister.Visible = False
            lblFault27ErrorRegister.Visible = False
            lblFault28ErrorRegister.Visible = False
            lblFault29ErrorRegister.Visible = False
            lblFault30ErrorRegister.Visible = False
            lblFault31ErrorRegister.Visible = False
            lblFault32ErrorRegister.Visible = False

            ' Shows the 32 warning code boxes, txtW_DTC1 to txtW_DTC32, mirroring the fault boxes
            ' above. Fault and warning slots are handled as parallel sets, so the same slot number
            ' is affected in both.
            txtW_DTC1.Visible = True
            txtW_DTC2.Visible = True
            txtW_DTC3.Visible = True
            txtW_DTC4.Visible = True
            txtW_DTC5.Visible = True
            txtW_DTC6.Visible = True
            txtW_DTC7.Visible = True
            txtW_DTC8.Visible = True
            txtW_DTC9.Visible = True
            txtW_DTC10.Visible = True
            txtW_DTC11.Visible = True
            txtW_DTC12.Visible = True
            txtW_DTC13.Visible = True
            txtW_DTC14.Visible = True
            txtW_DTC15.Visible = True
            txtW_DTC16.Visible = True
            txtW_DTC17.Visible = True
            txtW_DTC18.Visible = True
            txtW_DTC19.Visible = True
            txtW_DTC20.Visible = True
            txtW_DTC21.Visible = True
            txtW_DTC22.Visible = True
            txtW_DTC23.Visible = True
            txtW_DTC24.Visible = True
            txtW_DTC25.Visible = True
            txtW_DTC26.Visible = True
            txtW_DTC27.Visible = True
            txtW_DTC28.Visible = True
            txtW_DTC29.Visible = True
            txtW_DTC30.Visible = True
            txtW_DTC31.Visible = True
            txtW_DTC32.Visible = True
            ' Gives every warning box the same J1939 tooltip as the fault boxes. The two sets
            ' therefore describe their contents identically for this protocol.
            ToolTip1.SetToolTip(txtW_DTC1, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC2, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC3, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC4, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC5, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC6, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC7, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC8, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC9, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC10, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC11, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC12, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC13, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC14, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC15, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC16, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC17, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC18, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC19, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC20, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC21, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC22, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC23, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC24, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC25, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC26, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC27, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC28, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC29, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC30, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC31, "DTC (Hex)for J1939")
            ToolTip1.SetToolTip(txtW_DTC32, "DTC (Hex)for J1939")

            ' Hides all 32 warning error-register labels, completing the rule for index 1: boxes
            ' shown and every error-register label hidden.
            lblWarning1ErrorRegister.Visible = False
            lblWarning2ErrorRegister.Visible = False
            lblWarning3ErrorRegister.Visible = False
            lblWarning4ErrorRegister.Visible = False
            lblWarning5ErrorRegister.Visible = False
            lblWarning6ErrorRegister.Visible = False
            lblWarning7ErrorRegister.Visible = False
            lblWarning8ErrorRegister.Visible = False
            lblWarning9ErrorRegister.Visible = False
            lblWarning10ErrorRegister.Visible = False
            lblWarning11ErrorRegister.Visible = False
            lblWarning12ErrorRegister.Visible = False
            lblWarning13ErrorRegister.Visible = False
            lblWarning14ErrorRegister.Visible = False
            lblWarning15ErrorRegister.Visible = False
            lblWarning16ErrorRegister.Visible = False
            lblWarning17ErrorRegister.Visible = False
            lblWarning18ErrorRegister.Visible = False
            lblWarning19ErrorRegister.Visible = False
            lblWarning20ErrorRegister.Visible = False
            lblWarning21ErrorRegister.Visible = False
            lblWarning22ErrorRegister.Visible = False
            lblWarning23ErrorRegister.Visible = False
            lblWarning24ErrorRegister.Visible = False
            lblWarning25ErrorRegister.Visible = False
            lblWarning26ErrorRegister.Visible = False
            lblWarning27ErrorRegister.Visible = False
            lblWarning28ErrorRegister.Visible = False
            lblWarning29ErrorRegister.Visible = False
            lblWarning30ErrorRegister.Visible = False
            lblWarning31ErrorRegister.Visible = False
            lblWarning32ErrorRegister.Visible = False

        ElseIf cmbProtocol.SelectedIndex = 2 Then

            ' Index 2 shows the same 32 fault boxes as index 1. What sets this branch apart is the
            ' tooltip wording and the visible error-register labels further down.
            txtF_DTC1.Visible = True
            txtF_DTC2.Visible = True
            txtF_DTC3.Visible = True
            txtF_DTC4.Visible = True
            txtF_DTC5.Visible = True
            txtF_DTC6.Visible = True
            txtF_DTC7.Visible = True
            txtF_DTC8.Visible = True
            txtF_DTC9.Visible = True
            txtF_DTC10.Visible = True
            txtF_DTC11.Visible = True
            txtF_DTC12.Visible = True
            txtF_DTC13.Visible = True
            txtF_DTC14.Visible = True
            txtF_DTC15.Visible = True
            txtF_DTC16.Visible = True
            txtF_DTC17.Visible = True
            txtF_DTC18.Visible = True
            txtF_DTC19.Visible = True
            txtF_DTC20.Visible = True
            txtF_DTC21.Visible = True
            txtF_DTC22.Visible = True
            txtF_DTC23.Visible = True
            txtF_DTC24.Visible = True
            txtF_DTC25.Visible = True
            txtF_DTC26.Visible = True
            txtF_DTC27.Visible = True
            txtF_DTC28.Visible = True
            txtF_DTC29.Visible = True
            txtF_DTC30.Visible = True
            txtF_DTC31.Visible = True
            txtF_DTC32.Visible = True
            ' Switches every fault box's tooltip to the CANOpen wording, replacing any J1939 text
            ' set when index 1 was chosen before.
            ToolTip1.SetToolTip(txtF_DTC1, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC2, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC3, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC4, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC5, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC6, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC7, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC8, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC9, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC10, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC11, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC12, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC13, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC14, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC15, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC16, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC17, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC18, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC19, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC20, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC21, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC22, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC23, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC24, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC25, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC26, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC27, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC28, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC29, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC30, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC31, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtF_DTC32, "Error Code (Hex) for CANOpen")


            ' Shows the 32 warning boxes, exactly as index 1 does, so that both sets are available
            ' under this protocol too.
            txtW_DTC1.Visible = True
            txtW_DTC2.Visible = True
            txtW_DTC3.Visible = True
            txtW_DTC4.Visible = True
            txtW_DTC5.Visible = True
            txtW_DTC6.Visible = True
            txtW_DTC7.Visible = True
            txtW_DTC8.Visible = True
            txtW_DTC9.Visible = True
            txtW_DTC10.Visible = True
            txtW_DTC11.Visible = True
            txtW_DTC12.Visible = True
            txtW_DTC13.Visible = True
            txtW_DTC14.Visible = True
            txtW_DTC15.Visible = True
            txtW_DTC16.Visible = True
            txtW_DTC17.Visible = True
            txtW_DTC18.Visible = True
            txtW_DTC19.Visible = True
            txtW_DTC20.Visible = True
            txtW_DTC21.Visible = True
            txtW_DTC22.Visible = True
            txtW_DTC23.Visible = True
            txtW_DTC24.Visible = True
            txtW_DTC25.Visible = True
            txtW_DTC26.Visible = True
            txtW_DTC27.Visible = True
            txtW_DTC28.Visible = True
            txtW_DTC29.Visible = True
            txtW_DTC30.Visible = True
            txtW_DTC31.Visible = True
            txtW_DTC32.Visible = True
            ' Switches every warning box's tooltip to the CANOpen wording. This keeps the warning
            ' set's hints matching the fault set's for this protocol.
            ToolTip1.SetToolTip(txtW_DTC1, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC2, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC3, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC4, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC5, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC6, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC7, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC8, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC9, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC10, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC11, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC12, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC13, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC14, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC15, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC16, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC17, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC18, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC19, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC20, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC21, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC22, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC23, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC24, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC25, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC26, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC27, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC28, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC29, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC30, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC31, "Error Code (Hex) for CANOpen")
            ToolTip1.SetToolTip(txtW_DTC32, "Error Code (Hex) for CANOpen")

            ' Unlike index 1, this branch shows all 32 fault error-register labels beside the
            ' fault boxes. That is the one visible layout difference between the two protocols
            ' that use the code boxes.
            lblFault1ErrorRegister.Visible = True
            lblFault2ErrorRegister.Visible = True
            lblFault3ErrorRegister.Visible = True
            lblFault4ErrorRegister.Visible = True
            lblFault5ErrorRegister.Visible = True
            lblFault6ErrorRegister.Visible = True
            lblFault7ErrorRegister.Visible = True
            lblFault8ErrorRegister.Visible = True
            lblFault9ErrorRegister.Visible = True
            lblFault10ErrorRegister.Visible = True
            lblFault11ErrorRegister.Visible = True
            lblFault12ErrorRegister.Visible = True
            lblFault13ErrorRegister.Visible = True
            lblFault14ErrorRegister.Visible = True
            lblFault15ErrorRegister.Visible = True
            lblFault16ErrorRegister.Visible = True
            lblFault17ErrorRegister.Visible = True
            lblFault18ErrorRegister.Visible = True
            lblFault19ErrorRegister.Visible = True
            lblFault20ErrorRegister.Visible = True
            lblFault21ErrorRegister.Visible = True
            lblFault22ErrorRegister.Visible = True
            lblFault23ErrorRegister.Visible = True
            lblFault24ErrorRegister.Visible = True
            lblFault25ErrorRegister.Visible = True
            lblFault26ErrorRegister.Visible = True
            lblFault27ErrorRegister.Visible = True
            lblFault28ErrorRegister.Visible = True
            lblFault29ErrorRegister.Visible = True
            lblFault30ErrorRegister.Visible = True
            lblFault31ErrorRegister.Visible = True
            lblFault32ErrorRegister.Visible = True


            ' Shows all 32 warning error-register labels, so under index 2 every fault and warning
            ' slot has both its box and its label visible.
            lblWarning1ErrorRegister.Visible = True
            lblWarning2ErrorRegister.Visible = True
            lblWarning3ErrorRegister.Visible = True
            lblWarning4ErrorRegister.Visible = True
            lblWarning5ErrorRegister.Visible = True
            lblWarning6ErrorRegister.Visible = True
            lblWarning7ErrorRegister.Visible = True
            lblWarning8ErrorRegister.Visible = True
            lblWarning9ErrorRegister.Visible = True
            lblWarning10ErrorRegister.Visible = True
            lblWarning11ErrorRegister.Visible = True
            lblWarning12ErrorRegister.Visible = True
            lblWarning13ErrorRegister.Visible = True
            lblWarning14ErrorRegister.Visible = True
            lblWarning15ErrorRegister.Visible = True
            lblWarning16ErrorRegister.Visible = True
            lblWarning17ErrorRegister.Visible = True
            lblWarning18ErrorRegister.Visible = True
            lblWarning19ErrorRegister.Visible = True
            lblWarning20ErrorRegister.Visible = True
            lblWarning21ErrorRegister.Visible = True
            lblWarning22ErrorRegister.Visible = True
            lblWarning23ErrorRegister.Visible = True
            lblWarning24ErrorRegister.Visible = True
            lblWarning25ErrorRegister.Visible = True
            lblWarning26ErrorRegister.Visible = True
            lblWarning27ErrorRegister.Visible = True
            lblWarning28ErrorRegister.Visible = True
            lblWarning29ErrorRegister.Visible = True
            lblWarning30ErrorRegister.Visible = True
            lblWarning31ErrorRegister.Visible = True
            lblWarning32ErrorRegister.Visible = True
        Else
            ' Handles index 0, the -1 of an empty selection, and any index above 2 by hiding all
            ' 128 controls. Tooltips are left as last set. Hidden controls show no tooltip, and
            ' choosing index 1 or 2 again writes fresh text anyway.
            txtF_DTC1.Visible = False
            txtF_DTC2.Visible = False
            txtF_DTC3.Visible = False
            txtF_DTC4.Visible = False
            txtF_DTC5.Visible = False
            txtF_DTC6.Visible = False
            txtF_DTC7.Visible = False
            txtF_DTC8.Visible = False
            txtF_DTC9.Visible = False
            txtF_DTC10.Visible = False
            txtF_DTC11.Visible = False
            txtF_DTC12.Visible = False
            txtF_DTC13.Visible = False
            txtF_DTC14.Visible = False
            txtF_DTC15.Visible = False
            txtF_DTC16.Visible = False
            txtF_DTC17.Visible = False
            txtF_DTC18.Visible = False
            txtF_DTC19.Visible = False
            txtF_DTC20.Visible = False
            txtF_DTC21.Visible = False
            txtF_DTC22.Visible = False
            txtF_DTC23.Visible = False
            txtF_DTC24.Visible = False
            txtF_DTC25.Visible = False
            txtF_DTC26.Visible = False
            txtF_DTC27.Visible = False
            txtF_DTC28.Visible = False
            txtF_DTC29.Visible = False
            txtF_DTC30.Visible = False
            txtF_DTC31.Visible = False
            txtF_DTC32.Visible = False

            ' Hides the 32 warning boxes together with the fault boxes above, so neither set can
            ' be seen or typed into in this mode.
            txtW_DTC1.Visible = False
            txtW_DTC2.Visible = False
            txtW_DTC3.Visible = False
            txtW_DTC4.Visible = False
            txtW_DTC5.Visible = False
            txtW_DTC6.Visible = False
            txtW_DTC7.Visible = False
            txtW_DTC8.Visible = False
            txtW_DTC9.Visible = False
            txtW_DTC10.Visible = False
            txtW_DTC11.Visible = False
            txtW_DTC12.Visible = False
            txtW_DTC13.Visible = False
            txtW_DTC14.Visible = False
            txtW_DTC15.Visible = False
            txtW_DTC16.Visible = False
            txtW_DTC17.Visible = False
            txtW_DTC18.Visible = False
            txtW_DTC19.Visible = False
            txtW_DTC20.Visible = False
            txtW_DTC21.Visible = False
            txtW_DTC22.Visible = False
            txtW_DTC23.Visible = False
            txtW_DTC24.Visible = False
            txtW_DTC25.Visible = False
            txtW_DTC26.Visible = False
            txtW_DTC27.Visible = False
            txtW_DTC28.Visible = False
            txtW_DTC29.Visible = False
            txtW_DTC30.Visible = False
            txtW_DTC31.Visible = False
            txtW_DTC32.Visible = False

            ' Hides the fault error-register labels, which may still be showing if the previous
            ' choice was index 2.
            lblFault1ErrorRegister.Visible = False
            lblFault2ErrorRegister.Visible = False
            lblFault3ErrorRegister.Visible = False
            lblFault4ErrorRegister.Visible = False
            lblFault5ErrorRegister.Visible = False
            lblFault6ErrorRegister.Visible = False
            lblFault7ErrorRegister.Visible = False
            lblFault8ErrorRegister.Visible = False
            lblFault9ErrorRegister.Visible = False
            lblFault10ErrorRegister.Visible = False
            lblFault11ErrorRegister.Visible = False
            lblFault12ErrorRegister.Visible = False
            lblFault13ErrorRegister.Visible = False
            lblFault14ErrorRegister.Visible = False
            lblFault15ErrorRegister.Visible = False
            lblFault16ErrorRegister.Visible = False
            lblFault17ErrorRegister.Visible = False
            lblFault18ErrorRegister.Visible = False
            lblFault19ErrorRegister.Visible = False
            lblFault20ErrorRegister.Visible = False
            lblFault21ErrorRegister.Visible = False
            lblFault22ErrorRegister.Visible = False
            lblFault23ErrorRegister.Visible = False
            lblFault24ErrorRegister.Visible = False
            lblFault25ErrorRegister.Visible = False
            lblFault26ErrorRegister.Visible = False
            lblFault27ErrorRegister.Visible = False
            lblFault28ErrorRegister.Visible = False
            lblFault29ErrorRegister.Visible = False
            lblFault30ErrorRegister.Visible = False
            lblFault31ErrorRegister.Visible = False
            lblFault32ErrorRegister.Visible = False

            ' Hides the warning error-register labels as the last of the four groups. After this,
            ' no control touched by this handler is visible, whichever protocol was shown before.
            lblWarning1ErrorRegister.Visible = False
            lblWarning2ErrorRegister.Visible = False
            lblWarning3ErrorRegister.Visible = False
            lblWarning4ErrorRegister.Visible = False
            lblWarning5ErrorRegister.Visible = False
            lblWarning6ErrorRegister.Visible = False
            lblWarning7ErrorRegister.Visible = False
            lblWarning8ErrorRegister.Visible = False
            lblWarning9ErrorRegister.Visible = False
            lblWarning10ErrorRegister.Visible = False
            lblWarning11ErrorRegister.Visible = False
            lblWarning12ErrorRegister.Visible = False
            lblWarning13ErrorRegister.Visible = False
            lblWarning14ErrorRegister.Visible = False
            lblWarning15ErrorRegister.Visible = False
            lblWarning16ErrorRegister.Visible = False
            lblWarning17ErrorRegister.Visible = False
            lblWarning18ErrorRegister.Visible = False
            lblWarning19ErrorRegister.Visible = False
            lblWarning20ErrorRegister.Visible = False
            lblWarning21ErrorRegister.Visible = False
            lblWarning22ErrorRegister.Visible = False
            lblWarning23ErrorRegister.Visible = False
            lblWarning24ErrorRegister.Visible = False
            lblWarning25ErrorRegister.Visible = False
            lblWarning26ErrorRegister.Visible = False
            lblWarning27ErrorRegister.Visible = False
            lblWarning28ErrorRegister.Visible = False
            lblWarning29ErrorRegister.Visible = False
            lblWarning30ErrorRegister.Visible = False
            lblWarning31ErrorRegister.Visible = False
            lblWarning32ErrorRegister.Visible = False
        End If

    End Sub

End Class
