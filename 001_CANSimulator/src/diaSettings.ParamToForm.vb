' Copies every setting held in myParent.ConFigDevice into the controls of the settings dialog for
' four fixed device slots, reading nothing back from the controls. Param2Form walks the
' configuration in sections: hardware, faults, warnings, CAN IDs and watchdogs, J1939 and CANopen.
' Along the way it turns stored counts into combo indexes, numbers into zero-padded hex text, and
' the packed J1939 name entries into separate field boxes. cmbComPort is the only control it adds
' items to, so every other combo must already hold its item list, because setting SelectedIndex
' past the item count throws ArgumentOutOfRangeException. A NumericUpDown throws the same way for
' a value outside its range. In WinForms each assignment raises the control's change event, so
' handlers on these controls run during the load in the order the fields are written here.
Imports VirtualSerialPort
Imports CANCtrl.IsoTP
Imports Microsoft.Win32
Partial Public Class diaSettings
    Inherits Form

    ''' <summary>
    ''' Reads myParent.ConFigDevice and leaves it untouched. Most controls end up showing the stored
    ''' value, but two cases keep their earlier content: a watchdog length with no matching combo
    ''' entry, and digital input name boxes past DinQty. Calling it a second time refreshes the
    ''' form, and a port inserted into cmbComPort on the first call is then found by the equality
    ''' test instead of being added again.
    ''' </summary>
    Private Sub Param2Form()
        '1. Hardware setting
        ' -Com port.
        Dim aIndex As Int32
        ' An empty port list gets exactly one entry, so the combo always ends with a selection:
        ' the stored port if one is set, otherwise COM1 as a fallback. No position search is
        ' needed because a single item has nowhere else to go.
        If cmbComPort.Items.Count = 0 Then
            If myParent.ConFigDevice.DeviceComPort Is Nothing Then
                cmbComPort.Items.Add("COM1")
                cmbComPort.SelectedIndex = 0
            Else
                ' The stored port becomes the only item, which is why index 0 is the one selected
                ' on the next line.
                cmbComPort.Items.Add(myParent.ConFigDevice.DeviceComPort)
                cmbComPort.SelectedIndex = 0
            End If
        Else
            ' addDone turns True only when an existing item equals the stored port; the code after
            ' the loop reads it so that it does not insert a second copy of a port that is already
            ' listed.
            Dim addDone As Boolean = False
            Dim sortStart As Integer = 0
            ' sortEnd starts one past the last index and moves down to the first item that sorts
            ' after the stored port. It is the insert position used after the loop.
            Dim sortEnd As Integer = cmbComPort.Items.Count
            ' The scan assumes the list is already in ascending order and stops at the first item
            ' equal to or greater than the stored port. Example with items COM1, COM3, COM5 and
            ' stored COM4: the stored port compares greater than COM1 and COM3 and less than COM5,
            ' so sortEnd becomes 2 and COM4 is later inserted between COM3 and COM5.
            For aIndex = 0 To cmbComPort.Items.Count - 1
                ' With no stored port the first item is selected and the loop ends on its first
                ' pass. The insert after the loop also requires a stored port, so in this case the
                ' list is left exactly as it was.
                If myParent.ConFigDevice.DeviceComPort Is Nothing Then
                    cmbComPort.SelectedIndex = 0
                    Exit For
                End If
                ' An exact match selects the existing entry and sets addDone, so the list keeps a
                ' single copy of the port. Equals is called on the stored value with the item as
                ' argument, so a match needs the item to be of a type the stored value considers
                ' equal, such as both being strings.
                If myParent.ConFigDevice.DeviceComPort.Equals(cmbComPort.Items(aIndex)) Then
                    cmbComPort.SelectedIndex = aIndex
                    addDone = True
                    Exit For
                ElseIf (myParent.ConFigDevice.DeviceComPort.CompareTo(cmbComPort.Items(aIndex)) < 0) Then
                    sortEnd = aIndex
                    Exit For
                ElseIf (myParent.ConFigDevice.DeviceComPort.CompareTo(cmbComPort.Items(aIndex)) > 0) Then
                    ' An item that sorts before the stored port only moves sortStart forward and
                    ' the scan goes on; sortEnd keeps pointing one past the end until a larger
                    ' item turns up.
                    sortStart = aIndex
                End If
            Next
            ' The insert runs only when no equal item was found and a port is stored. If every
            ' item sorted before it, sortEnd still equals Items.Count and Insert at that index
            ' appends: items COM1, COM2 with stored COM7 give sortEnd 2 and the list COM1, COM2,
            ' COM7.
            If addDone = False AndAlso myParent.ConFigDevice.DeviceComPort IsNot Nothing Then
                cmbComPort.Items.Insert(sortEnd, myParent.ConFigDevice.DeviceComPort)
                ' sortEnd is the index the new item now occupies, so selecting it shows the stored
                ' port; items that were at or after that index have each moved up by one.
                cmbComPort.SelectedIndex = sortEnd
            End If
        End If
        ' -Device count.
        cmbDeviceQty.SelectedIndex = myParent.ConFigDevice.DeviceQty - 1
        ' -Protocol Type.
        cmbProtocol.SelectedIndex = myParent.ConFigDevice.Protocol
        ' -CANBus Baud rate .
        If (myParent.ConFigDevice.CANBUS_BaudRate Mod 1000 = 0) Then
            ' Whole multiples of 1000 are shown in kilo form using integer division, e.g. 250000
            ' becomes 250K and 500000 becomes 500K. A stored 0 also passes the Mod test and shows
            ' as 0K.
            txtCANBUSBaudRate.Text = (myParent.ConFigDevice.CANBUS_BaudRate \ 1000) & "K"
        Else
            ' Any other rate is shown as the plain number, e.g. 83333 stays 83333; the number
            ' becomes text by implicit conversion when assigned to Text.
            txtCANBUSBaudRate.Text = myParent.ConFigDevice.CANBUS_BaudRate
        End If
        ' -Terminator enable.
        chkUseTerminator.Checked = myParent.ConFigDevice.CANterminatorEnable
        ' -Analog Input Qty.
        cmbAnalogInputQTY.SelectedIndex = myParent.ConFigDevice.AnalogInputQty
        ' -Digital Input Qty.
        cmbDigitalInputQty.SelectedIndex = myParent.ConFigDevice.DinQty
        ' -Digital Input Name.
        If myParent.ConFigDevice.DinQty > 0 Then
            ' Only the first DinQty name boxes are filled, and boxes beyond that keep whatever
            ' text they held before. cmbDigitalInputQty takes DinQty directly as its index, so
            ' index 0 stands for a count of zero, and the surrounding If skips the loop in that
            ' case.
            For i As Int32 = 0 To myParent.ConFigDevice.DinQty - 1
                ' Slots of DiscreteInputs_name that hold Nothing are skipped rather than
                ' dereferenced, and DinName(i) is read only for slots that have a box. A DinQty
                ' larger than the collection's size makes the index run past its end, and that
                ' access throws.
                If Not DiscreteInputs_name(i) Is Nothing Then
                    DiscreteInputs_name(i).Text = myParent.ConFigDevice.DinName(i)
                End If
            Next
        End If
        '2. Fault setting.
        ' -Fault Qty.
        cmbFaultQty.SelectedIndex = myParent.ConFigDevice.FaultQty
        ' All 32 fault names are copied whatever FaultQty holds, so rows past the selected
        ' quantity still show their stored names. FaultQty goes into its combo index unchanged,
        ' while DeviceQty above is reduced by one first, so those two combos differ by one in how
        ' their indexes line up with stored counts.
        txtFault1.Text = myParent.ConFigDevice.FaultName(0)
        txtFault2.Text = myParent.ConFigDevice.FaultName(1)
        txtFault3.Text = myParent.ConFigDevice.FaultName(2)
        txtFault4.Text = myParent.ConFigDevice.FaultName(3)
        txtFault5.Text = myParent.ConFigDevice.FaultName(4)
        txtFault6.Text = myParent.ConFigDevice.FaultName(5)
        ' Control numbers run one ahead of array indexes throughout this block: txtFault7 shows
        ' FaultName(6), and box n always shows FaultName(n - 1).
        txtFault7.Text = myParent.ConFigDevice.FaultName(6)
        txtFault8.Text = myParent.ConFigDevice.FaultName(7)
        txtFault9.Text = myParent.ConFigDevice.FaultName(8)
        txtFault10.Text = myParent.ConFigDevice.FaultName(9)
        txtFault11.Text = myParent.ConFigDevice.FaultName(10)
        txtFault12.Text = myParent.ConFigDevice.FaultName(11)
        txtFault13.Text = myParent.ConFigDevice.FaultName(12)
        txtFault14.Text = myParent.ConFigDevice.FaultName(13)
        txtFault15.Text = myParent.ConFigDevice.FaultName(14)
        txtFault16.Text = myParent.ConFigDevice.FaultName(15)
        txtFault17.Text = myParent.ConFigDevice.FaultName(16)
        txtFault18.Text = myParent.ConFigDevice.FaultName(17)
        txtFault19.Text = myParent.ConFigDevice.FaultName(18)
        txtFault20.Text = myParent.ConFigDevice.FaultName(19)
        txtFault21.Text = myParent.ConFigDevice.FaultName(20)
        txtFault22.Text = myParent.ConFigDevice.FaultName(21)
        txtFault23.Text = myParent.ConFigDevice.FaultName(22)
        txtFault24.Text = myParent.ConFigDevice.FaultName(23)
        txtFault25.Text = myParent.ConFigDevice.FaultName(24)
        txtFault26.Text = myParent.ConFigDevice.FaultName(25)
        txtFault27.Text = myParent.ConFigDevice.FaultName(26)
        txtFault28.Text = myParent.ConFigDevice.FaultName(27)
        txtFault29.Text = myParent.ConFigDevice.FaultName(28)
        txtFault30.Text = myParent.ConFigDevice.FaultName(29)
        txtFault31.Text = myParent.ConFigDevice.FaultName(30)
        ' FaultName(31) is the last name read, so FaultName must hold at least 32 entries; with
        ' fewer, the read here runs past the end and throws.
        txtFault32.Text = myParent.ConFigDevice.FaultName(31)

        ' DTCs are written as upper-case hex with at least eight digits and leading zeros, e.g. a
        ' code of 0x1F0A shows as 00001F0A. X8 is a minimum width, not a limit, so a value that
        ' needs more than eight hex digits prints in full.
        txtF_DTC1.Text = (myParent.ConFigDevice.FaultDTC(0)).ToString("X8")
        txtF_DTC2.Text = (myParent.ConFigDevice.FaultDTC(1)).ToString("X8")
        txtF_DTC3.Text = (myParent.ConFigDevice.FaultDTC(2)).ToString("X8")
        txtF_DTC4.Text = (myParent.ConFigDevice.FaultDTC(3)).ToString("X8")
        txtF_DTC5.Text = (myParent.ConFigDevice.FaultDTC(4)).ToString("X8")
        txtF_DTC6.Text = (myParent.ConFigDevice.FaultDTC(5)).ToString("X8")
        txtF_DTC7.Text = (myParent.ConFigDevice.FaultDTC(6)).ToString("X8")
        txtF_DTC8.Text = (myParent.ConFigDevice.FaultDTC(7)).ToString("X8")
        txtF_DTC9.Text = (myParent.ConFigDevice.FaultDTC(8)).ToString("X8")
        txtF_DTC10.Text = (myParent.ConFigDevice.FaultDTC(9)).ToString("X8")
        txtF_DTC11.Text = (myParent.ConFigDevice.FaultDTC(10)).ToString("X8")
        txtF_DTC12.Text = (myParent.ConFigDevice.FaultDTC(11)).ToString("X8")
        txtF_DTC13.Text = (myParent.ConFigDevice.FaultDTC(12)).ToString("X8")
        txtF_DTC14.Text = (myParent.ConFigDevice.FaultDTC(13)).ToString("X8")
        txtF_DTC15.Text = (myParent.ConFigDevice.FaultDTC(14)).ToString("X8")
        txtF_DTC16.Text = (myParent.ConFigDevice.FaultDTC(15)).ToString("X8")
        txtF_DTC17.Text = (myParent.ConFigDevice.FaultDTC(16)).ToString("X8")
        txtF_DTC18.Text = (myParent.ConFigDevice.FaultDTC(17)).ToString("X8")
        txtF_DTC19.Text = (myParent.ConFigDevice.FaultDTC(18)).ToString("X8")
        txtF_DTC20.Text = (myParent.ConFigDevice.FaultDTC(19)).ToString("X8")
        txtF_DTC21.Text = (myParent.ConFigDevice.FaultDTC(20)).ToString("X8")
        txtF_DTC22.Text = (myParent.ConFigDevice.FaultDTC(21)).ToString("X8")
        txtF_DTC23.Text = (myParent.ConFigDevice.FaultDTC(22)).ToString("X8")
        txtF_DTC24.Text = (myParent.ConFigDevice.FaultDTC(23)).ToString("X8")
        txtF_DTC25.Text = (myParent.ConFigDevice.FaultDTC(24)).ToString("X8")
        txtF_DTC26.Text = (myParent.ConFigDevice.FaultDTC(25)).ToString("X8")
        txtF_DTC27.Text = (myParent.ConFigDevice.FaultDTC(26)).ToString("X8")
        txtF_DTC28.Text = (myParent.ConFigDevice.FaultDTC(27)).ToString("X8")
        txtF_DTC29.Text = (myParent.ConFigDevice.FaultDTC(28)).ToString("X8")
        txtF_DTC30.Text = (myParent.ConFigDevice.FaultDTC(29)).ToString("X8")
        txtF_DTC31.Text = (myParent.ConFigDevice.FaultDTC(30)).ToString("X8")
        ' DTC box 32 reads index 31, keeping the same one-apart numbering as the names, so name,
        ' DTC and register for one fault all use the same array index.
        txtF_DTC32.Text = (myParent.ConFigDevice.FaultDTC(31)).ToString("X8")


        ' Error register values go to labels rather than text boxes, so the user can see them but
        ' cannot type over them on this form. X2 gives at least two hex digits, e.g. 5 shows as 05
        ' and 0xA1 as A1.
        lblFault1ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(0).ToString("X2")
        lblFault2ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(1).ToString("X2")
        lblFault3ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(2).ToString("X2")
        lblFault4ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(3).ToString("X2")
        lblFault5ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(4).ToString("X2")
        lblFault6ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(5).ToString("X2")
        lblFault7ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(6).ToString("X2")
        lblFault8ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(7).ToString("X2")
        lblFault9ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(8).ToString("X2")
        lblFault10ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(9).ToString("X2")
        lblFault11ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(10).ToString("X2")
        lblFault12ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(11).ToString("X2")
        lblFault13ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(12).ToString("X2")
        lblFault14ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(13).ToString("X2")
        lblFault15ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(14).ToString("X2")
        lblFault16ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(15).ToString("X2")
        lblFault17ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(16).ToString("X2")
        lblFault18ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(17).ToString("X2")
        lblFault19ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(18).ToString("X2")
        lblFault20ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(19).ToString("X2")
        lblFault21ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(20).ToString("X2")
        lblFault22ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(21).ToString("X2")
        lblFault23ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(22).ToString("X2")
        lblFault24ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(23).ToString("X2")
        lblFault25ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(24).ToString("X2")
        lblFault26ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(25).ToString("X2")
        lblFault27ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(26).ToString("X2")
        lblFault28ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(27).ToString("X2")
        lblFault29ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(28).ToString("X2")
        lblFault30ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(29).ToString("X2")
        lblFault31ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(30).ToString("X2")
        ' Register 32 closes the fault block; the warning block that follows uses the same three
        ' arrays and the same formats on the warning side.
        lblFault32ErrorRegister.Text = myParent.ConFigDevice.FaultRegister(31).ToString("X2")
        '3. Warning setting.
        ' -Warning Qty.
        cmbWarningQty.SelectedIndex = myParent.ConFigDevice.WarningQty
        ' Warnings mirror the fault layout: 32 names, 32 DTCs in X8 and 32 registers in X2. All of
        ' them are written regardless of WarningQty, which, like FaultQty, goes into its combo
        ' index unchanged.
        txtWarning1.Text = myParent.ConFigDevice.WarningName(0)
        txtWarning2.Text = myParent.ConFigDevice.WarningName(1)
        txtWarning3.Text = myParent.ConFigDevice.WarningName(2)
        txtWarning4.Text = myParent.ConFigDevice.WarningName(3)
        txtWarning5.Text = myParent.ConFigDevice.WarningName(4)
        txtWarning6.Text = myParent.ConFigDevice.WarningName(5)
        txtWarning7.Text = myParent.ConFigDevice.WarningName(6)
        txtWarning8.Text = myParent.ConFigDevice.WarningName(7)
        txtWarning9.Text = myParent.ConFigDevice.WarningName(8)
        txtWarning10.Text = myParent.ConFigDevice.WarningName(9)
        txtWarning11.Text = myParent.ConFigDevice.WarningName(10)
        txtWarning12.Text = myParent.ConFigDevice.WarningName(11)
        txtWarning13.Text = myParent.ConFigDevice.WarningName(12)
        txtWarning14.Text = myParent.ConFigDevice.WarningName(13)
        txtWarning15.Text = myParent.ConFigDevice.WarningName(14)
        txtWarning16.Text = myParent.ConFigDevice.WarningName(15)
        txtWarning17.Text = myParent.ConFigDevice.WarningName(16)
        txtWarning18.Text = myParent.ConFigDevice.WarningName(17)
        txtWarning19.Text = myParent.ConFigDevice.WarningName(18)
        txtWarning20.Text = myParent.ConFigDevice.WarningName(19)
        txtWarning21.Text = myParent.ConFigDevice.WarningName(20)
        txtWarning22.Text = myParent.ConFigDevice.WarningName(21)
        txtWarning23.Text = myParent.ConFigDevice.WarningName(22)
        txtWarning24.Text = myParent.ConFigDevice.WarningName(23)
        txtWarning25.Text = myParent.ConFigDevice.WarningName(24)
        txtWarning26.Text = myParent.ConFigDevice.WarningName(25)
        txtWarning27.Text = myParent.ConFigDevice.WarningName(26)
        txtWarning28.Text = myParent.ConFigDevice.WarningName(27)
        txtWarning29.Text = myParent.ConFigDevice.WarningName(28)
        txtWarning30.Text = myParent.ConFigDevice.WarningName(29)
        txtWarning31.Text = myParent.ConFigDevice.WarningName(30)
        txtWarning32.Text = myParent.ConFigDevice.WarningName(31)
        ' Warning DTC text uses the same eight-digit form as the fault DTCs, so 0xABCDEF appears
        ' as 00ABCDEF, and box n reads WarningDTC(n - 1).
        txtW_DTC1.Text = (myParent.ConFigDevice.WarningDTC(0)).ToString("X8")
        txtW_DTC2.Text = (myParent.ConFigDevice.WarningDTC(1)).ToString("X8")
        txtW_DTC3.Text = (myParent.ConFigDevice.WarningDTC(2)).ToString("X8")
        txtW_DTC4.Text = (myParent.ConFigDevice.WarningDTC(3)).ToString("X8")
        txtW_DTC5.Text = (myParent.ConFigDevice.WarningDTC(4)).ToString("X8")
        txtW_DTC6.Text = (myParent.ConFigDevice.WarningDTC(5)).ToString("X8")
        txtW_DTC7.Text = (myParent.ConFigDevice.WarningDTC(6)).ToString("X8")
        txtW_DTC8.Text = (myParent.ConFigDevice.WarningDTC(7)).ToString("X8")
        txtW_DTC9.Text = (myParent.ConFigDevice.WarningDTC(8)).ToString("X8")
        txtW_DTC10.Text = (myParent.ConFigDevice.WarningDTC(9)).ToString("X8")
        txtW_DTC11.Text = (myParent.ConFigDevice.WarningDTC(10)).ToString("X8")
        txtW_DTC12.Text = (myParent.ConFigDevice.WarningDTC(11)).ToString("X8")
        txtW_DTC13.Text = (myParent.ConFigDevice.WarningDTC(12)).ToString("X8")
        txtW_DTC14.Text = (myParent.ConFigDevice.WarningDTC(13)).ToString("X8")
        txtW_DTC15.Text = (myParent.ConFigDevice.WarningDTC(14)).ToString("X8")
        txtW_DTC16.Text = (myParent.ConFigDevice.WarningDTC(15)).ToString("X8")
        txtW_DTC17.Text = (myParent.ConFigDevice.WarningDTC(16)).ToString("X8")
        txtW_DTC18.Text = (myParent.ConFigDevice.WarningDTC(17)).ToString("X8")
        txtW_DTC19.Text = (myParent.ConFigDevice.WarningDTC(18)).ToString("X8")
        txtW_DTC20.Text = (myParent.ConFigDevice.WarningDTC(19)).ToString("X8")
        txtW_DTC21.Text = (myParent.ConFigDevice.WarningDTC(20)).ToString("X8")
        txtW_DTC22.Text = (myParent.ConFigDevice.WarningDTC(21)).ToString("X8")
        txtW_DTC23.Text = (myParent.ConFigDevice.WarningDTC(22)).ToString("X8")
        txtW_DTC24.Text = (myParent.ConFigDevice.WarningDTC(23)).ToString("X8")
        txtW_DTC25.Text = (myParent.ConFigDevice.WarningDTC(24)).ToString("X8")
        txtW_DTC26.Text = (myParent.ConFigDevice.WarningDTC(25)).ToString("X8")
        txtW_DTC27.Text = (myParent.ConFigDevice.WarningDTC(26)).ToString("X8")
        txtW_DTC28.Text = (myParent.ConFigDevice.WarningDTC(27)).ToString("X8")
        txtW_DTC29.Text = (myParent.ConFigDevice.WarningDTC(28)).ToString("X8")
        txtW_DTC30.Text = (myParent.ConFigDevice.WarningDTC(29)).ToString("X8")
        txtW_DTC31.Text = (myParent.ConFigDevice.WarningDTC(30)).ToString("X8")
        txtW_DTC32.Text = (myParent.ConFigDevice.WarningDTC(31)).ToString("X8")
        ' Warning registers land in labels formatted X2, like the fault registers, so they are
        ' shown on this form but cannot be edited there.
        lblWarning1ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(0).ToString("X2")
        lblWarning2ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(1).ToString("X2")
        lblWarning3ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(2).ToString("X2")
        lblWarning4ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(3).ToString("X2")
        lblWarning5ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(4).ToString("X2")
        lblWarning6ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(5).ToString("X2")
        lblWarning7ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(6).ToString("X2")
        lblWarning8ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(7).ToString("X2")
        lblWarning9ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(8).ToString("X2")
        lblWarning10ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(9).ToString("X2")
        lblWarning11ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(10).ToString("X2")
        lblWarning12ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(11).ToString("X2")
        lblWarning13ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(12).ToString("X2")
        lblWarning14ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(13).ToString("X2")
        lblWarning15ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(14).ToString("X2")
        lblWarning16ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(15).ToString("X2")
        lblWarning17ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(16).ToString("X2")
        lblWarning18ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(17).ToString("X2")
        lblWarning19ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(18).ToString("X2")
        lblWarning20ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(19).ToString("X2")
        lblWarning21ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(20).ToString("X2")
        lblWarning22ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(21).ToString("X2")
        lblWarning23ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(22).ToString("X2")
        lblWarning24ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(23).ToString("X2")
        lblWarning25ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(24).ToString("X2")
        lblWarning26ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(25).ToString("X2")
        lblWarning27ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(26).ToString("X2")
        lblWarning28ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(27).ToString("X2")
        lblWarning29ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(28).ToString("X2")
        lblWarning30ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(29).ToString("X2")
        lblWarning31ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(30).ToString("X2")
        lblWarning32ErrorRegister.Text = myParent.ConFigDevice.WarningRegister(31).ToString("X2")
        '4. CANBus setting.
        ' -CANID type.
        rdo11BitsCANID.Checked = myParent.ConFigDevice.Use11BitsCANID
        ' The two ID-width buttons take opposite values from the same flag. Exactly one of them
        ' ends up checked even when the buttons do not share a container that would clear the
        ' other automatically.
        rdo29BitsCANID.Checked = Not (myParent.ConFigDevice.Use11BitsCANID)
        rdoRxWatchdogSyncEnable.Checked = myParent.ConFigDevice.RxWatchdogSyncEnable
        rdoTxWatchdogSyncEnable.Checked = myParent.ConFigDevice.TxWatchdogSyncEnable
        ' -ID_Filter.
        Dim afIndex As Int32 = myParent.ConFigDevice.FilterQty - 1
        ' The stored filter count is reduced by one for the combo, e.g. FilterQty 2 selects index
        ' 1. FilterQty 0 gives -1, which leaves the combo with no selection, and a value below 0
        ' makes the SelectedIndex setter throw.
        cmbFilterQTY.SelectedIndex = afIndex

        ' Each device's count of receive IDs goes into a NumericUpDown. Its Value setter throws
        ' ArgumentOutOfRangeException for anything outside Minimum to Maximum, so stored counts
        ' must fit the range set on those controls.
        numReceivedCANID_Qty1.Value = myParent.ConFigDevice.RxCANIDQty(0)
        numReceivedCANID_Qty2.Value = myParent.ConFigDevice.RxCANIDQty(1)
        numReceivedCANID_Qty3.Value = myParent.ConFigDevice.RxCANIDQty(2)
        numReceivedCANID_Qty4.Value = myParent.ConFigDevice.RxCANIDQty(3)
        '+Device 1.
        txtReceiveCANID1_1.Text = myParent.ConFigDevice.RxCANID(0, 0).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        ' RxCANID is indexed as (device, slot), with device 0 feeding the _1 boxes. The hex width
        ' follows the ID width: three digits for 11-bit IDs, whose largest value 0x7FF fits in
        ' three, and eight for 29-bit IDs, whose largest value 0x1FFFFFFF fits in eight. For
        ' example, ID 0x18 shows as 018 or as 00000018. IIf returns Object, which is converted to
        ' the format string at the call.
        txtReceiveCANID2_1.Text = myParent.ConFigDevice.RxCANID(0, 1).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID3_1.Text = myParent.ConFigDevice.RxCANID(0, 2).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID4_1.Text = myParent.ConFigDevice.RxCANID(0, 3).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID5_1.Text = myParent.ConFigDevice.RxCANID(0, 4).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID6_1.Text = myParent.ConFigDevice.RxCANID(0, 5).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID7_1.Text = myParent.ConFigDevice.RxCANID(0, 6).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID8_1.Text = myParent.ConFigDevice.RxCANID(0, 7).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID9_1.Text = myParent.ConFigDevice.RxCANID(0, 8).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID10_1.Text = myParent.ConFigDevice.RxCANID(0, 9).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID11_1.Text = myParent.ConFigDevice.RxCANID(0, 10).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID12_1.Text = myParent.ConFigDevice.RxCANID(0, 11).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID13_1.Text = myParent.ConFigDevice.RxCANID(0, 12).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID14_1.Text = myParent.ConFigDevice.RxCANID(0, 13).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID15_1.Text = myParent.ConFigDevice.RxCANID(0, 14).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID16_1.Text = myParent.ConFigDevice.RxCANID(0, 15).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID17_1.Text = myParent.ConFigDevice.RxCANID(0, 16).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID18_1.Text = myParent.ConFigDevice.RxCANID(0, 17).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID19_1.Text = myParent.ConFigDevice.RxCANID(0, 18).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID20_1.Text = myParent.ConFigDevice.RxCANID(0, 19).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID21_1.Text = myParent.ConFigDevice.RxCANID(0, 20).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID22_1.Text = myParent.ConFigDevice.RxCANID(0, 21).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID23_1.Text = myParent.ConFigDevice.RxCANID(0, 22).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID24_1.Text = myParent.ConFigDevice.RxCANID(0, 23).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID25_1.Text = myParent.ConFigDevice.RxCANID(0, 24).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID26_1.Text = myParent.ConFigDevice.RxCANID(0, 25).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID27_1.Text = myParent.ConFigDevice.RxCANID(0, 26).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID28_1.Text = myParent.ConFigDevice.RxCANID(0, 27).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID29_1.Text = myParent.ConFigDevice.RxCANID(0, 28).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        ' Slot 29 is the last, so each device shows 30 receive IDs whatever its RxCANIDQty says;
        ' the slots past that count simply display their stored values.
        txtReceiveCANID30_1.Text = myParent.ConFigDevice.RxCANID(0, 29).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))


        ' Each receive ID slot has a matching checkbox read from Rx_Data1_UsedAs_MessageID at the
        ' same (device, slot) index, so checkbox n and ID box n of a device always describe the
        ' same slot.
        chkD1ASMessageID1_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 0)
        chkD1ASMessageID2_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 1)
        chkD1ASMessageID3_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 2)
        chkD1ASMessageID4_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 3)
        chkD1ASMessageID5_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 4)
        chkD1ASMessageID6_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 5)
        chkD1ASMessageID7_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 6)
        chkD1ASMessageID8_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 7)
        chkD1ASMessageID9_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 8)
        chkD1ASMessageID10_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 9)
        chkD1ASMessageID11_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 10)
        chkD1ASMessageID12_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 11)
        chkD1ASMessageID13_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 12)
        chkD1ASMessageID14_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 13)
        chkD1ASMessageID15_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 14)
        chkD1ASMessageID16_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 15)
        chkD1ASMessageID17_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 16)
        chkD1ASMessageID18_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 17)
        chkD1ASMessageID19_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 18)
        chkD1ASMessageID20_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 19)
        chkD1ASMessageID21_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 20)
        chkD1ASMessageID22_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 21)
        chkD1ASMessageID23_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 22)
        chkD1ASMessageID24_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 23)
        chkD1ASMessageID25_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 24)
        chkD1ASMessageID26_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 25)
        chkD1ASMessageID27_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 26)
        chkD1ASMessageID28_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 27)
        chkD1ASMessageID29_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 28)
        chkD1ASMessageID30_1.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 29)
        '+Device 2.
        txtReceiveCANID1_2.Text = myParent.ConFigDevice.RxCANID(1, 0).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        ' Device 2 uses first index 1 and the _2 control suffix. The X3 or X8 choice is evaluated
        ' again on every line from the same flag, so all four devices switch width together.
        txtReceiveCANID2_2.Text = myParent.ConFigDevice.RxCANID(1, 1).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID3_2.Text = myParent.ConFigDevice.RxCANID(1, 2).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID4_2.Text = myParent.ConFigDevice.RxCANID(1, 3).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID5_2.Text = myParent.ConFigDevice.RxCANID(1, 4).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID6_2.Text = myParent.ConFigDevice.RxCANID(1, 5).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID7_2.Text = myParent.ConFigDevice.RxCANID(1, 6).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID8_2.Text = myParent.ConFigDevice.RxCANID(1, 7).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID9_2.Text = myParent.ConFigDevice.RxCANID(1, 8).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID10_2.Text = myParent.ConFigDevice.RxCANID(1, 9).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID11_2.Text = myParent.ConFigDevice.RxCANID(1, 10).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID12_2.Text = myParent.ConFigDevice.RxCANID(1, 11).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID13_2.Text = myParent.ConFigDevice.RxCANID(1, 12).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID14_2.Text = myParent.ConFigDevice.RxCANID(1, 13).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID15_2.Text = myParent.ConFigDevice.RxCANID(1, 14).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID16_2.Text = myParent.ConFigDevice.RxCANID(1, 15).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID17_2.Text = myParent.ConFigDevice.RxCANID(1, 16).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID18_2.Text = myParent.ConFigDevice.RxCANID(1, 17).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID19_2.Text = myParent.ConFigDevice.RxCANID(1, 18).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID20_2.Text = myParent.ConFigDevice.RxCANID(1, 19).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID21_2.Text = myParent.ConFigDevice.RxCANID(1, 20).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID22_2.Text = myParent.ConFigDevice.RxCANID(1, 21).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID23_2.Text = myParent.ConFigDevice.RxCANID(1, 22).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID24_2.Text = myParent.ConFigDevice.RxCANID(1, 23).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID25_2.Text = myParent.ConFigDevice.RxCANID(1, 24).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID26_2.Text = myParent.ConFigDevice.RxCANID(1, 25).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID27_2.Text = myParent.ConFigDevice.RxCANID(1, 26).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID28_2.Text = myParent.ConFigDevice.RxCANID(1, 27).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID29_2.Text = myParent.ConFigDevice.RxCANID(1, 28).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID30_2.Text = myParent.ConFigDevice.RxCANID(1, 29).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))


        ' Index (1, n) feeds checkbox n + 1 of the _2 set, e.g. Rx_Data1_UsedAs_MessageID(1, 4)
        ' lands in chkD1ASMessageID5_2.
        chkD1ASMessageID1_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 0)
        chkD1ASMessageID2_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 1)
        chkD1ASMessageID3_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 2)
        chkD1ASMessageID4_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 3)
        chkD1ASMessageID5_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 4)
        chkD1ASMessageID6_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 5)
        chkD1ASMessageID7_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 6)
        chkD1ASMessageID8_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 7)
        chkD1ASMessageID9_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 8)
        chkD1ASMessageID10_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 9)
        chkD1ASMessageID11_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 10)
        chkD1ASMessageID12_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 11)
        chkD1ASMessageID13_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 12)
        chkD1ASMessageID14_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 13)
        chkD1ASMessageID15_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 14)
        chkD1ASMessageID16_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 15)
        chkD1ASMessageID17_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 16)
        chkD1ASMessageID18_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 17)
        chkD1ASMessageID19_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 18)
        chkD1ASMessageID20_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 19)
        chkD1ASMessageID21_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 20)
        chkD1ASMessageID22_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 21)
        chkD1ASMessageID23_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 22)
        chkD1ASMessageID24_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 23)
        chkD1ASMessageID25_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 24)
        chkD1ASMessageID26_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 25)
        chkD1ASMessageID27_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 26)
        chkD1ASMessageID28_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 27)
        chkD1ASMessageID29_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 28)
        chkD1ASMessageID30_2.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(1, 29)
        '+Device 3.
        txtReceiveCANID1_3.Text = myParent.ConFigDevice.RxCANID(2, 0).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        ' Device 3 uses first index 2 and the _3 controls. An 11-bit ID stored above 0x7FF would
        ' still print in full because X3 is only a minimum width, e.g. 0x1234 shows as 1234.
        txtReceiveCANID2_3.Text = myParent.ConFigDevice.RxCANID(2, 1).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID3_3.Text = myParent.ConFigDevice.RxCANID(2, 2).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID4_3.Text = myParent.ConFigDevice.RxCANID(2, 3).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID5_3.Text = myParent.ConFigDevice.RxCANID(2, 4).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID6_3.Text = myParent.ConFigDevice.RxCANID(2, 5).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID7_3.Text = myParent.ConFigDevice.RxCANID(2, 6).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID8_3.Text = myParent.ConFigDevice.RxCANID(2, 7).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID9_3.Text = myParent.ConFigDevice.RxCANID(2, 8).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID10_3.Text = myParent.ConFigDevice.RxCANID(2, 9).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID11_3.Text = myParent.ConFigDevice.RxCANID(2, 10).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID12_3.Text = myParent.ConFigDevice.RxCANID(2, 11).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID13_3.Text = myParent.ConFigDevice.RxCANID(2, 12).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID14_3.Text = myParent.ConFigDevice.RxCANID(2, 13).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID15_3.Text = myParent.ConFigDevice.RxCANID(2, 14).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID16_3.Text = myParent.ConFigDevice.RxCANID(2, 15).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID17_3.Text = myParent.ConFigDevice.RxCANID(2, 16).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID18_3.Text = myParent.ConFigDevice.RxCANID(2, 17).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID19_3.Text = myParent.ConFigDevice.RxCANID(2, 18).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID20_3.Text = myParent.ConFigDevice.RxCANID(2, 19).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID21_3.Text = myParent.ConFigDevice.RxCANID(2, 20).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID22_3.Text = myParent.ConFigDevice.RxCANID(2, 21).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID23_3.Text = myParent.ConFigDevice.RxCANID(2, 22).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID24_3.Text = myParent.ConFigDevice.RxCANID(2, 23).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID25_3.Text = myParent.ConFigDevice.RxCANID(2, 24).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID26_3.Text = myParent.ConFigDevice.RxCANID(2, 25).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID27_3.Text = myParent.ConFigDevice.RxCANID(2, 26).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID28_3.Text = myParent.ConFigDevice.RxCANID(2, 27).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID29_3.Text = myParent.ConFigDevice.RxCANID(2, 28).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID30_3.Text = myParent.ConFigDevice.RxCANID(2, 29).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))


        ' Device 3's checkboxes read (2, n) into box n + 1, keeping the slot pairing with the ID
        ' boxes just above.
        chkD1ASMessageID1_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 0)
        chkD1ASMessageID2_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 1)
        chkD1ASMessageID3_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 2)
        chkD1ASMessageID4_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 3)
        chkD1ASMessageID5_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 4)
        chkD1ASMessageID6_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 5)
        chkD1ASMessageID7_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 6)
        chkD1ASMessageID8_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 7)
        chkD1ASMessageID9_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 8)
        chkD1ASMessageID10_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 9)
        chkD1ASMessageID11_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 10)
        chkD1ASMessageID12_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 11)
        chkD1ASMessageID13_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 12)
        chkD1ASMessageID14_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 13)
        chkD1ASMessageID15_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 14)
        chkD1ASMessageID16_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 15)
        chkD1ASMessageID17_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 16)
        chkD1ASMessageID18_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 17)
        chkD1ASMessageID19_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 18)
        chkD1ASMessageID20_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 19)
        chkD1ASMessageID21_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 20)
        chkD1ASMessageID22_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 21)
        chkD1ASMessageID23_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 22)
        chkD1ASMessageID24_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 23)
        chkD1ASMessageID25_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 24)
        chkD1ASMessageID26_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 25)
        chkD1ASMessageID27_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 26)
        chkD1ASMessageID28_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 27)
        chkD1ASMessageID29_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 28)
        chkD1ASMessageID30_3.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(2, 29)
        '+Device 4.
        txtReceiveCANID1_4.Text = myParent.ConFigDevice.RxCANID(3, 0).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        ' Device 4 is the last block, with first index 3. RxCANID therefore needs at least 4 by 30
        ' entries, or a read here throws when an index falls outside its bounds.
        txtReceiveCANID2_4.Text = myParent.ConFigDevice.RxCANID(3, 1).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID3_4.Text = myParent.ConFigDevice.RxCANID(3, 2).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID4_4.Text = myParent.ConFigDevice.RxCANID(3, 3).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID5_4.Text = myParent.ConFigDevice.RxCANID(3, 4).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID6_4.Text = myParent.ConFigDevice.RxCANID(3, 5).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID7_4.Text = myParent.ConFigDevice.RxCANID(3, 6).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID8_4.Text = myParent.ConFigDevice.RxCANID(3, 7).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID9_4.Text = myParent.ConFigDevice.RxCANID(3, 8).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID10_4.Text = myParent.ConFigDevice.RxCANID(3, 9).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID11_4.Text = myParent.ConFigDevice.RxCANID(3, 10).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID12_4.Text = myParent.ConFigDevice.RxCANID(3, 11).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID13_4.Text = myParent.ConFigDevice.RxCANID(3, 12).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID14_4.Text = myParent.ConFigDevice.RxCANID(3, 13).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID15_4.Text = myParent.ConFigDevice.RxCANID(3, 14).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID16_4.Text = myParent.ConFigDevice.RxCANID(3, 15).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID17_4.Text = myParent.ConFigDevice.RxCANID(3, 16).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID18_4.Text = myParent.ConFigDevice.RxCANID(3, 17).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID19_4.Text = myParent.ConFigDevice.RxCANID(3, 18).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID20_4.Text = myParent.ConFigDevice.RxCANID(3, 19).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID21_4.Text = myParent.ConFigDevice.RxCANID(3, 20).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID22_4.Text = myParent.ConFigDevice.RxCANID(3, 21).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID23_4.Text = myParent.ConFigDevice.RxCANID(3, 22).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID24_4.Text = myParent.ConFigDevice.RxCANID(3, 23).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID25_4.Text = myParent.ConFigDevice.RxCANID(3, 24).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID26_4.Text = myParent.ConFigDevice.RxCANID(3, 25).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID27_4.Text = myParent.ConFigDevice.RxCANID(3, 26).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID28_4.Text = myParent.ConFigDevice.RxCANID(3, 27).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID29_4.Text = myParent.ConFigDevice.RxCANID(3, 28).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtReceiveCANID30_4.Text = myParent.ConFigDevice.RxCANID(3, 29).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))


        ' Device 4's checkboxes complete the 4 by 30 grid of flags; Rx_Data1_UsedAs_MessageID
        ' needs the same shape as RxCANID.
        chkD1ASMessageID1_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 0)
        chkD1ASMessageID2_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 1)
        chkD1ASMessageID3_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 2)
        chkD1ASMessageID4_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 3)
        chkD1ASMessageID5_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 4)
        chkD1ASMessageID6_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 5)
        chkD1ASMessageID7_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 6)
        chkD1ASMessageID8_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 7)
        chkD1ASMessageID9_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 8)
        chkD1ASMessageID10_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 9)
        chkD1ASMessageID11_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 10)
        chkD1ASMessageID12_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 11)
        chkD1ASMessageID13_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 12)
        chkD1ASMessageID14_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 13)
        chkD1ASMessageID15_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 14)
        chkD1ASMessageID16_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 15)
        chkD1ASMessageID17_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 16)
        chkD1ASMessageID18_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 17)
        chkD1ASMessageID19_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 18)
        chkD1ASMessageID20_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 19)
        chkD1ASMessageID21_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 20)
        chkD1ASMessageID22_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 21)
        chkD1ASMessageID23_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 22)
        chkD1ASMessageID24_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 23)
        chkD1ASMessageID25_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 24)
        chkD1ASMessageID26_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 25)
        chkD1ASMessageID27_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 26)
        chkD1ASMessageID28_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 27)
        chkD1ASMessageID29_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 28)
        chkD1ASMessageID30_4.Checked = myParent.ConFigDevice.Rx_Data1_UsedAs_MessageID(3, 29)

        ' -RxWatchdog.
        chkRxWatchdogEnable1.Checked = myParent.ConFigDevice.RxWatchdogEnable(0)
        ' Rx watchdog settings hold one value per device, with array index 0 to 3 feeding control
        ' suffixes 1 to 4; this line is device 2.
        chkRxWatchdogEnable2.Checked = myParent.ConFigDevice.RxWatchdogEnable(1)
        chkRxWatchdogEnable3.Checked = myParent.ConFigDevice.RxWatchdogEnable(2)
        chkRxWatchdogEnable4.Checked = myParent.ConFigDevice.RxWatchdogEnable(3)
        ' These per-device as-sync flags are stored apart from the single RxWatchdogSyncEnable
        ' button set earlier, and both are copied independently.
        chkUseRxWatchdogAsSync1.Checked = myParent.ConFigDevice.RxWatchdogAsSync(0)
        chkUseRxWatchdogAsSync2.Checked = myParent.ConFigDevice.RxWatchdogAsSync(1)
        chkUseRxWatchdogAsSync3.Checked = myParent.ConFigDevice.RxWatchdogAsSync(2)
        chkUseRxWatchdogAsSync4.Checked = myParent.ConFigDevice.RxWatchdogAsSync(3)
        ' Watchdog CAN IDs follow the same X3 or X8 choice as the receive IDs, so a watchdog ID
        ' and a receive ID with equal values print identically.
        txtRxWatchdogCANID1.Text = myParent.ConFigDevice.RxWatchdogCANID(0).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtRxWatchdogCANID2.Text = myParent.ConFigDevice.RxWatchdogCANID(1).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtRxWatchdogCANID3.Text = myParent.ConFigDevice.RxWatchdogCANID(2).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtRxWatchdogCANID4.Text = myParent.ConFigDevice.RxWatchdogCANID(3).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))

        ' DLC values go into NumericUpDown controls, so each stored DLC must lie within that
        ' control's Minimum and Maximum, or the setter throws.
        numRxWatchdogDLC1.Value = myParent.ConFigDevice.RxWatchdogDLC(0)
        numRxWatchdogDLC2.Value = myParent.ConFigDevice.RxWatchdogDLC(1)
        numRxWatchdogDLC3.Value = myParent.ConFigDevice.RxWatchdogDLC(2)
        numRxWatchdogDLC4.Value = myParent.ConFigDevice.RxWatchdogDLC(3)
        ' Rx watchdog mode is used as the combo index with no adjustment, unlike the Tx mode
        ' further down, which is shifted by one.
        cmbRxWatchdogMode1.SelectedIndex = myParent.ConFigDevice.RxWatchdogMode(0)
        cmbRxWatchdogMode2.SelectedIndex = myParent.ConFigDevice.RxWatchdogMode(1)
        cmbRxWatchdogMode3.SelectedIndex = myParent.ConFigDevice.RxWatchdogMode(2)
        cmbRxWatchdogMode4.SelectedIndex = myParent.ConFigDevice.RxWatchdogMode(3)
        ' Only the stored lengths 1, 2, 4 and 8 have combo entries, and they map to indexes 0 to
        ' 3, the index being the power of two (4 = 2^2 gives index 2). Any other length matches
        ' none of the four tests, and the combo keeps the selection it already had.
        If myParent.ConFigDevice.RxWatchdogValueLen(0) = 1 Then
            cmbRxWatchdogValueLength1.SelectedIndex = 0
        End If
        ' The tests are separate Ifs rather than an ElseIf chain; because the four values are
        ' distinct, at most one of them can match.
        If myParent.ConFigDevice.RxWatchdogValueLen(0) = 2 Then
            cmbRxWatchdogValueLength1.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(0) = 4 Then
            cmbRxWatchdogValueLength1.SelectedIndex = 2
        End If
        ' Length 8 is the largest mapped value and takes the last index, 3, so the length combo
        ' needs at least four items.
        If myParent.ConFigDevice.RxWatchdogValueLen(0) = 8 Then
            cmbRxWatchdogValueLength1.SelectedIndex = 3
        End If

        ' Device 2 uses the same length-to-index table, so a stored 3, for instance, leaves
        ' cmbRxWatchdogValueLength2 unchanged.
        If myParent.ConFigDevice.RxWatchdogValueLen(1) = 1 Then
            cmbRxWatchdogValueLength2.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(1) = 2 Then
            cmbRxWatchdogValueLength2.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(1) = 4 Then
            cmbRxWatchdogValueLength2.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(1) = 8 Then
            cmbRxWatchdogValueLength2.SelectedIndex = 3
        End If

        If myParent.ConFigDevice.RxWatchdogValueLen(2) = 1 Then
            cmbRxWatchdogValueLength3.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(2) = 2 Then
            cmbRxWatchdogValueLength3.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(2) = 4 Then
            cmbRxWatchdogValueLength3.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(2) = 8 Then
            cmbRxWatchdogValueLength3.SelectedIndex = 3
        End If

        ' Device 4 closes the Rx length mapping; every device uses the same four values, and none
        ' has a fallback index.
        If myParent.ConFigDevice.RxWatchdogValueLen(3) = 1 Then
            cmbRxWatchdogValueLength4.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(3) = 2 Then
            cmbRxWatchdogValueLength4.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(3) = 4 Then
            cmbRxWatchdogValueLength4.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.RxWatchdogValueLen(3) = 8 Then
            cmbRxWatchdogValueLength4.SelectedIndex = 3
        End If

        ' The stored start position is reduced by one for the combo, so position 1 selects index 0
        ' and position 8 selects index 7. A stored 0 gives -1 and clears the selection.
        cmbRxWatchdogValueStartPos1.SelectedIndex = myParent.ConFigDevice.RxWatchdogValueStartPos(0) - 1
        cmbRxWatchdogValueStartPos2.SelectedIndex = myParent.ConFigDevice.RxWatchdogValueStartPos(1) - 1
        cmbRxWatchdogValueStartPos3.SelectedIndex = myParent.ConFigDevice.RxWatchdogValueStartPos(2) - 1
        cmbRxWatchdogValueStartPos4.SelectedIndex = myParent.ConFigDevice.RxWatchdogValueStartPos(3) - 1
        ' Periods go into text boxes by implicit conversion, so each number appears in plain
        ' decimal with no unit or padding added.
        txtRxWatchdogPeriods1.Text = myParent.ConFigDevice.RxWatchdogPeriods(0)
        txtRxWatchdogPeriods2.Text = myParent.ConFigDevice.RxWatchdogPeriods(1)
        txtRxWatchdogPeriods3.Text = myParent.ConFigDevice.RxWatchdogPeriods(2)
        txtRxWatchdogPeriods4.Text = myParent.ConFigDevice.RxWatchdogPeriods(3)

        ' -TxWatchdog.
        chkTxWatchdogEnable1.Checked = myParent.ConFigDevice.TxWatchdogEnable(0)
        ' Tx watchdog settings repeat the Rx layout per device, with index 0 to 3 feeding suffixes
        ' 1 to 4; this line is device 2's enable flag.
        chkTxWatchdogEnable2.Checked = myParent.ConFigDevice.TxWatchdogEnable(1)
        chkTxWatchdogEnable3.Checked = myParent.ConFigDevice.TxWatchdogEnable(2)
        chkTxWatchdogEnable4.Checked = myParent.ConFigDevice.TxWatchdogEnable(3)
        ' Tx as-sync flags are kept apart from the single TxWatchdogSyncEnable button written
        ' earlier, just as on the Rx side.
        chkUseTxWatchdogAsSync1.Checked = myParent.ConFigDevice.TxWatchdogAsSync(0)
        chkUseTxWatchdogAsSync2.Checked = myParent.ConFigDevice.TxWatchdogAsSync(1)
        chkUseTxWatchdogAsSync3.Checked = myParent.ConFigDevice.TxWatchdogAsSync(2)
        chkUseTxWatchdogAsSync4.Checked = myParent.ConFigDevice.TxWatchdogAsSync(3)
        ' Tx watchdog IDs share the X3 or X8 width rule with every other CAN ID on this form
        ' except the CANopen COB-IDs, which always use X3.
        txtTxWatchdogCANID1.Text = myParent.ConFigDevice.TxWatchdogCANID(0).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtTxWatchdogCANID2.Text = myParent.ConFigDevice.TxWatchdogCANID(1).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtTxWatchdogCANID3.Text = myParent.ConFigDevice.TxWatchdogCANID(2).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        txtTxWatchdogCANID4.Text = myParent.ConFigDevice.TxWatchdogCANID(3).ToString(IIf(myParent.ConFigDevice.Use11BitsCANID, "X3", "X8"))
        ' Tx DLCs follow the same NumericUpDown range rule as the Rx DLCs: a stored value outside
        ' the control's range throws.
        numTxWatchdogDLC1.Value = myParent.ConFigDevice.TxWatchdogDLC(0)
        numTxWatchdogDLC2.Value = myParent.ConFigDevice.TxWatchdogDLC(1)
        numTxWatchdogDLC3.Value = myParent.ConFigDevice.TxWatchdogDLC(2)
        numTxWatchdogDLC4.Value = myParent.ConFigDevice.TxWatchdogDLC(3)
        ' Tx mode is mapped through IIf: modes 0 and 1 both select index 0, and any larger mode m
        ' selects m - 1, so mode 3 selects index 2. IIf evaluates both arms, so mode - 1 is
        ' computed even when the mode is 0, and the result is then discarded.
        cmbTxWatchdogMode1.SelectedIndex = IIf(myParent.ConFigDevice.TxWatchdogMode(0) = 0, 0, myParent.ConFigDevice.TxWatchdogMode(0) - 1)
        cmbTxWatchdogMode2.SelectedIndex = IIf(myParent.ConFigDevice.TxWatchdogMode(1) = 0, 0, myParent.ConFigDevice.TxWatchdogMode(1) - 1)
        cmbTxWatchdogMode3.SelectedIndex = IIf(myParent.ConFigDevice.TxWatchdogMode(2) = 0, 0, myParent.ConFigDevice.TxWatchdogMode(2) - 1)
        cmbTxWatchdogMode4.SelectedIndex = IIf(myParent.ConFigDevice.TxWatchdogMode(3) = 0, 0, myParent.ConFigDevice.TxWatchdogMode(3) - 1)
        ' Tx value length uses the same table as the Rx side, mapping 1, 2, 4 and 8 to indexes 0
        ' to 3; an unmatched length leaves the combo as it was.
        If myParent.ConFigDevice.TxWatchdogValueLen(0) = 1 Then
            cmbTxWatchdogValueLength1.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(0) = 2 Then
            cmbTxWatchdogValueLength1.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(0) = 4 Then
            cmbTxWatchdogValueLength1.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(0) = 8 Then
            cmbTxWatchdogValueLength1.SelectedIndex = 3
        End If

        If myParent.ConFigDevice.TxWatchdogValueLen(1) = 1 Then
            cmbTxWatchdogValueLength2.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(1) = 2 Then
            cmbTxWatchdogValueLength2.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(1) = 4 Then
            cmbTxWatchdogValueLength2.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(1) = 8 Then
            cmbTxWatchdogValueLength2.SelectedIndex = 3
        End If

        If myParent.ConFigDevice.TxWatchdogValueLen(2) = 1 Then
            cmbTxWatchdogValueLength3.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(2) = 2 Then
            cmbTxWatchdogValueLength3.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(2) = 4 Then
            cmbTxWatchdogValueLength3.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(2) = 8 Then
            cmbTxWatchdogValueLength3.SelectedIndex = 3
        End If

        If myParent.ConFigDevice.TxWatchdogValueLen(3) = 1 Then
            cmbTxWatchdogValueLength4.SelectedIndex = 0
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(3) = 2 Then
            cmbTxWatchdogValueLength4.SelectedIndex = 1
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(3) = 4 Then
            cmbTxWatchdogValueLength4.SelectedIndex = 2
        End If
        If myParent.ConFigDevice.TxWatchdogValueLen(3) = 8 Then
            cmbTxWatchdogValueLength4.SelectedIndex = 3
        End If

        ' Tx start positions are shifted down by one like the Rx ones, e.g. position 3 selects
        ' index 2 and position 0 clears the selection.
        cmbTxWatchdogValueStartPos1.SelectedIndex = myParent.ConFigDevice.TxWatchdogValueStartPos(0) - 1
        cmbTxWatchdogValueStartPos2.SelectedIndex = myParent.ConFigDevice.TxWatchdogValueStartPos(1) - 1
        cmbTxWatchdogValueStartPos3.SelectedIndex = myParent.ConFigDevice.TxWatchdogValueStartPos(2) - 1
        cmbTxWatchdogValueStartPos4.SelectedIndex = myParent.ConFigDevice.TxWatchdogValueStartPos(3) - 1
        ' Tx periods are shown in plain decimal through the same implicit conversion as the Rx
        ' periods.
        txtTxWatchdogPeriods1.Text = myParent.ConFigDevice.TxWatchdogPeriods(0)
        txtTxWatchdogPeriods2.Text = myParent.ConFigDevice.TxWatchdogPeriods(1)
        txtTxWatchdogPeriods3.Text = myParent.ConFigDevice.TxWatchdogPeriods(2)
        txtTxWatchdogPeriods4.Text = myParent.ConFigDevice.TxWatchdogPeriods(3)

        '5. J1939 setting.
        txtJ1939Address1.Text = myParent.ConFigDevice.J1939Addr(0).ToString("X2")
        ' J1939 addresses are shown as two hex digits, e.g. 0x80 becomes 80 and 0x0A becomes 0A;
        ' there is one address per device at index 0 to 3.
        txtJ1939Address2.Text = myParent.ConFigDevice.J1939Addr(1).ToString("X2")
        txtJ1939Address3.Text = myParent.ConFigDevice.J1939Addr(2).ToString("X2")
        txtJ1939Address4.Text = myParent.ConFigDevice.J1939Addr(3).ToString("X2")
        ' Each VIN is copied as stored text, one per device, with no hex or width formatting
        ' applied, unlike the numeric fields around it.
        txtVIN1.Text = myParent.ConFigDevice.VINStr(0)
        txtVIN2.Text = myParent.ConFigDevice.VINStr(1)
        txtVIN3.Text = myParent.ConFigDevice.VINStr(2)
        txtVIN4.Text = myParent.ConFigDevice.VINStr(3)
        ' Supported-PGN counts go into NumericUpDown controls, so they must fit those controls'
        ' ranges like the other counts.
        numSupportPGNQty1.Value = myParent.ConFigDevice.PGNQty(0)
        numSupportPGNQty2.Value = myParent.ConFigDevice.PGNQty(1)
        numSupportPGNQty3.Value = myParent.ConFigDevice.PGNQty(2)
        numSupportPGNQty4.Value = myParent.ConFigDevice.PGNQty(3)
        ' lTemp is reused for every device's decode. Each device's block starts with a CType
        ' assignment that replaces the old value, so no bits carry over from the previous device.
        Dim lTemp As UInt32
        ' The raw name entries go to eight hex boxes, entry k to box k + 1. The field decode below
        ' reads the same entries again and shifts them by 8 bits, so it relies on each entry
        ' fitting in one byte.
        txtDeviceName1_1.Text = myParent.ConFigDevice.DeviceName(0, 0).ToString("X2")
        txtDeviceName2_1.Text = myParent.ConFigDevice.DeviceName(0, 1).ToString("X2")
        txtDeviceName3_1.Text = myParent.ConFigDevice.DeviceName(0, 2).ToString("X2")
        txtDeviceName4_1.Text = myParent.ConFigDevice.DeviceName(0, 3).ToString("X2")
        txtDeviceName5_1.Text = myParent.ConFigDevice.DeviceName(0, 4).ToString("X2")
        txtDeviceName6_1.Text = myParent.ConFigDevice.DeviceName(0, 5).ToString("X2")
        txtDeviceName7_1.Text = myParent.ConFigDevice.DeviceName(0, 6).ToString("X2")
        txtDeviceName8_1.Text = myParent.ConFigDevice.DeviceName(0, 7).ToString("X2")

        ' Identity number: entries 0 to 2 are joined low byte first into a 24-bit value, with
        ' entry 2 highest. For example, entries 34, 12 and E5 (hex) give 0xE51234.
        lTemp = CType(myParent.ConFigDevice.DeviceName(0, 2), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(0, 1)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(0, 0)
        ' Only the low 21 bits form the identity number, so the top three bits of entry 2 are cut
        ' off: 0xE51234 And 0x1FFFFF gives 0x051234. Those three bits feed the manufacturer code
        ' instead.
        lTemp = lTemp And &H1FFFFF
        ' The identity number is shown in decimal, not hex, so 0x051234 appears as 332340.
        txtIdentityNumber1.Text = lTemp
        ' Manufacturer code: entries 3 and 2 form a 16-bit value with entry 3 high, e.g. 12 and E5
        ' give 0x12E5. Entry 2 is read a second time here, this time for its top three bits.
        lTemp = CType(myParent.ConFigDevice.DeviceName(0, 3), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(0, 2)
        ' Shifting right by 5 drops the five bits of entry 2 that belong to the identity number
        ' and leaves 11 bits: 0x12E5 >> 5 gives 151 (0x97), which is shown in decimal.
        lTemp >>= 5
        txtMfgCode1.Text = lTemp
        ' ECU instance is the low three bits of entry 4, used as a combo index; values 0 to 7 can
        ' occur, so the combo needs an item for each. For example, entry 4 = 0x2B gives 3.
        cmbECUInstance1.SelectedIndex = myParent.ConFigDevice.DeviceName(0, 4) And &H7
        ' Function instance is the upper five bits of entry 4, from 0 to 31, shown as decimal
        ' text; 0x2B >> 3 gives 5.
        txtFunctionInstance1.Text = (myParent.ConFigDevice.DeviceName(0, 4) >> 3)
        ' Function is the whole of entry 5, shown in decimal, e.g. 0x81 shows as 129.
        txtFunction1.Text = myParent.ConFigDevice.DeviceName(0, 5)
        ' Vehicle system is the upper seven bits of entry 6, e.g. 0x45 gives 34. Bit 0 of entry 6
        ' is shifted out and shows only in the raw hex box.
        txtVehicleSystem1.Text = (myParent.ConFigDevice.DeviceName(0, 6) >> 1)
        ' Vehicle system instance is the low four bits of entry 7, from 0 to 15, used as a combo
        ' index; entry 7 = 0xA3 gives 3, so that combo needs sixteen items to cover every value.
        cmbVehicleSystemInstance1.SelectedIndex = myParent.ConFigDevice.DeviceName(0, 7) And &HF
        ' Industry group is bits 4 to 6 of entry 7, and the And &H7 after the shift strips bit 7,
        ' which belongs to the flag below. For 0xA3: 0xA3 >> 4 gives 0xA, and And 7 gives 2.
        cmbIndustryGroup1.SelectedIndex = (myParent.ConFigDevice.DeviceName(0, 7) >> 4) And &H7
        ' The checkbox follows bit 7 of entry 7 alone, so 0xA3 gives True and 0x23 gives False;
        ' IIf returns an Object that is converted to Boolean on assignment.
        chkArtrayAddrCapable1.Checked = IIf((myParent.ConFigDevice.DeviceName(0, 7) And &H80) = &H80, True, False)

        ' Device 2 repeats the raw display and the decode using first index 1 and suffix 2; the
        ' arithmetic is a copy of device 1's.
        txtDeviceName1_2.Text = myParent.ConFigDevice.DeviceName(1, 0).ToString("X2")
        txtDeviceName2_2.Text = myParent.ConFigDevice.DeviceName(1, 1).ToString("X2")
        txtDeviceName3_2.Text = myParent.ConFigDevice.DeviceName(1, 2).ToString("X2")
        txtDeviceName4_2.Text = myParent.ConFigDevice.DeviceName(1, 3).ToString("X2")
        txtDeviceName5_2.Text = myParent.ConFigDevice.DeviceName(1, 4).ToString("X2")
        txtDeviceName6_2.Text = myParent.ConFigDevice.DeviceName(1, 5).ToString("X2")
        txtDeviceName7_2.Text = myParent.ConFigDevice.DeviceName(1, 6).ToString("X2")
        txtDeviceName8_2.Text = myParent.ConFigDevice.DeviceName(1, 7).ToString("X2")

        ' Device 2's identity number starts fresh with CType, then applies the same shift-add and
        ' 21-bit mask as device 1.
        lTemp = CType(myParent.ConFigDevice.DeviceName(1, 2), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(1, 1)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(1, 0)
        lTemp = lTemp And &H1FFFFF
        txtIdentityNumber2.Text = lTemp
        ' Device 2's manufacturer code again shares entry 2 with the identity number, taking its
        ' top three bits as the low bits of the 11-bit code.
        lTemp = CType(myParent.ConFigDevice.DeviceName(1, 3), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(1, 2)
        lTemp >>= 5
        txtMfgCode2.Text = lTemp
        cmbECUInstance2.SelectedIndex = myParent.ConFigDevice.DeviceName(1, 4) And &H7
        txtFunctionInstance2.Text = (myParent.ConFigDevice.DeviceName(1, 4) >> 3)
        txtFunction2.Text = myParent.ConFigDevice.DeviceName(1, 5)
        txtVehicleSystem2.Text = (myParent.ConFigDevice.DeviceName(1, 6) >> 1)
        cmbVehicleSystemInstance2.SelectedIndex = myParent.ConFigDevice.DeviceName(1, 7) And &HF
        cmbIndustryGroup2.SelectedIndex = (myParent.ConFigDevice.DeviceName(1, 7) >> 4) And &H7
        chkArtrayAddrCapable2.Checked = IIf((myParent.ConFigDevice.DeviceName(1, 7) And &H80) = &H80, True, False)

        ' Device 3's raw name entries, with first index 2; the boxes and the decode both read the
        ' same DeviceName row.
        txtDeviceName1_3.Text = myParent.ConFigDevice.DeviceName(2, 0).ToString("X2")
        txtDeviceName2_3.Text = myParent.ConFigDevice.DeviceName(2, 1).ToString("X2")
        txtDeviceName3_3.Text = myParent.ConFigDevice.DeviceName(2, 2).ToString("X2")
        txtDeviceName4_3.Text = myParent.ConFigDevice.DeviceName(2, 3).ToString("X2")
        txtDeviceName5_3.Text = myParent.ConFigDevice.DeviceName(2, 4).ToString("X2")
        txtDeviceName6_3.Text = myParent.ConFigDevice.DeviceName(2, 5).ToString("X2")
        txtDeviceName7_3.Text = myParent.ConFigDevice.DeviceName(2, 6).ToString("X2")
        txtDeviceName8_3.Text = myParent.ConFigDevice.DeviceName(2, 7).ToString("X2")

        ' Device 3's decode uses identical arithmetic; because the four device blocks are copies,
        ' a change to the field layout has to be made in all four.
        lTemp = CType(myParent.ConFigDevice.DeviceName(2, 2), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(2, 1)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(2, 0)
        lTemp = lTemp And &H1FFFFF
        txtIdentityNumber3.Text = lTemp
        lTemp = CType(myParent.ConFigDevice.DeviceName(2, 3), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(2, 2)
        lTemp >>= 5
        txtMfgCode3.Text = lTemp
        cmbECUInstance3.SelectedIndex = myParent.ConFigDevice.DeviceName(2, 4) And &H7
        txtFunctionInstance3.Text = (myParent.ConFigDevice.DeviceName(2, 4) >> 3)
        txtFunction3.Text = myParent.ConFigDevice.DeviceName(2, 5)
        txtVehicleSystem3.Text = (myParent.ConFigDevice.DeviceName(2, 6) >> 1)
        cmbVehicleSystemInstance3.SelectedIndex = myParent.ConFigDevice.DeviceName(2, 7) And &HF
        cmbIndustryGroup3.SelectedIndex = (myParent.ConFigDevice.DeviceName(2, 7) >> 4) And &H7
        chkArtrayAddrCapable3.Checked = IIf((myParent.ConFigDevice.DeviceName(2, 7) And &H80) = &H80, True, False)

        ' Device 4's raw name entries, with first index 3, so DeviceName needs at least 4 by 8
        ' entries for these reads.
        txtDeviceName1_4.Text = myParent.ConFigDevice.DeviceName(3, 0).ToString("X2")
        txtDeviceName2_4.Text = myParent.ConFigDevice.DeviceName(3, 1).ToString("X2")
        txtDeviceName3_4.Text = myParent.ConFigDevice.DeviceName(3, 2).ToString("X2")
        txtDeviceName4_4.Text = myParent.ConFigDevice.DeviceName(3, 3).ToString("X2")
        txtDeviceName5_4.Text = myParent.ConFigDevice.DeviceName(3, 4).ToString("X2")
        txtDeviceName6_4.Text = myParent.ConFigDevice.DeviceName(3, 5).ToString("X2")
        txtDeviceName7_4.Text = myParent.ConFigDevice.DeviceName(3, 6).ToString("X2")
        txtDeviceName8_4.Text = myParent.ConFigDevice.DeviceName(3, 7).ToString("X2")

        ' Device 4's identity decode; with entries 0 to 2 all 0xFF it shows 2097151, the 21-bit
        ' maximum.
        lTemp = CType(myParent.ConFigDevice.DeviceName(3, 2), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(3, 1)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(3, 0)
        lTemp = lTemp And &H1FFFFF
        txtIdentityNumber4.Text = lTemp
        ' Device 4's manufacturer code; the 11-bit result tops out at 2047 when entries 3 and 2
        ' are both 0xFF.
        lTemp = CType(myParent.ConFigDevice.DeviceName(3, 3), UInt32)
        lTemp <<= 8
        lTemp += myParent.ConFigDevice.DeviceName(3, 2)
        lTemp >>= 5
        txtMfgCode4.Text = lTemp
        cmbECUInstance4.SelectedIndex = myParent.ConFigDevice.DeviceName(3, 4) And &H7
        txtFunctionInstance4.Text = (myParent.ConFigDevice.DeviceName(3, 4) >> 3)
        txtFunction4.Text = myParent.ConFigDevice.DeviceName(3, 5)
        txtVehicleSystem4.Text = (myParent.ConFigDevice.DeviceName(3, 6) >> 1)
        cmbVehicleSystemInstance4.SelectedIndex = myParent.ConFigDevice.DeviceName(3, 7) And &HF
        cmbIndustryGroup4.SelectedIndex = (myParent.ConFigDevice.DeviceName(3, 7) >> 4) And &H7
        ' This is the last decoded name field, and lTemp is not used after this line.
        chkArtrayAddrCapable4.Checked = IIf((myParent.ConFigDevice.DeviceName(3, 7) And &H80) = &H80, True, False)
        '6. CANOpen setting.
        txtNodeID1.Text = myParent.ConFigDevice.NodeID(0).ToString("X2")
        ' CANopen node IDs are shown as two hex digits, e.g. 0x05 as 05 and 0x7F as 7F; device 1's
        ' ID is set just above and device 2's here.
        txtNodeID2.Text = myParent.ConFigDevice.NodeID(1).ToString("X2")
        txtNodeID3.Text = myParent.ConFigDevice.NodeID(2).ToString("X2")
        txtNodeID4.Text = myParent.ConFigDevice.NodeID(3).ToString("X2")

        ' PDO counts are reduced by one for their combos, so a count of 1 selects index 0 and 16
        ' selects 15; a stored 0 gives -1 and leaves no selection.
        cmbRPDO_QTY1.SelectedIndex = myParent.ConFigDevice.RPDOQty(0) - 1
        cmbRPDO_QTY2.SelectedIndex = myParent.ConFigDevice.RPDOQty(1) - 1
        cmbRPDO_QTY3.SelectedIndex = myParent.ConFigDevice.RPDOQty(2) - 1
        cmbRPDO_QTY4.SelectedIndex = myParent.ConFigDevice.RPDOQty(3) - 1
        ' TPDO counts use the same minus-one mapping as the RPDO counts, so the two combo lists
        ' line up the same way with stored values.
        cmbTPDO_QTY1.SelectedIndex = myParent.ConFigDevice.TPDOQty(0) - 1
        cmbTPDO_QTY2.SelectedIndex = myParent.ConFigDevice.TPDOQty(1) - 1
        cmbTPDO_QTY3.SelectedIndex = myParent.ConFigDevice.TPDOQty(2) - 1
        cmbTPDO_QTY4.SelectedIndex = myParent.ConFigDevice.TPDOQty(3) - 1
        '7. CANOpen setting -dev1.
        txtRPDO1_COBID1.Text = myParent.ConFigDevice.RPDO(0, 0).ToString("X3")
        ' RPDO COB-IDs always use X3 whatever Use11BitsCANID says, e.g. 0x201 shows as 201 and
        ' 0x80 as 080. RPDO is indexed (device, slot), and all 16 slots are written no matter what
        ' the RPDO count is.
        txtRPDO2_COBID1.Text = myParent.ConFigDevice.RPDO(0, 1).ToString("X3")
        txtRPDO3_COBID1.Text = myParent.ConFigDevice.RPDO(0, 2).ToString("X3")
        txtRPDO4_COBID1.Text = myParent.ConFigDevice.RPDO(0, 3).ToString("X3")
        txtRPDO5_COBID1.Text = myParent.ConFigDevice.RPDO(0, 4).ToString("X3")
        txtRPDO6_COBID1.Text = myParent.ConFigDevice.RPDO(0, 5).ToString("X3")
        txtRPDO7_COBID1.Text = myParent.ConFigDevice.RPDO(0, 6).ToString("X3")
        txtRPDO8_COBID1.Text = myParent.ConFigDevice.RPDO(0, 7).ToString("X3")
        txtRPDO9_COBID1.Text = myParent.ConFigDevice.RPDO(0, 8).ToString("X3")
        txtRPDO10_COBID1.Text = myParent.ConFigDevice.RPDO(0, 9).ToString("X3")
        txtRPDO11_COBID1.Text = myParent.ConFigDevice.RPDO(0, 10).ToString("X3")
        txtRPDO12_COBID1.Text = myParent.ConFigDevice.RPDO(0, 11).ToString("X3")
        txtRPDO13_COBID1.Text = myParent.ConFigDevice.RPDO(0, 12).ToString("X3")
        txtRPDO14_COBID1.Text = myParent.ConFigDevice.RPDO(0, 13).ToString("X3")
        txtRPDO15_COBID1.Text = myParent.ConFigDevice.RPDO(0, 14).ToString("X3")
        ' Slot 15 is the last one read, so each device has 16 RPDO boxes and RPDO needs 16 slots
        ' per device.
        txtRPDO16_COBID1.Text = myParent.ConFigDevice.RPDO(0, 15).ToString("X3")

        ' Device 1's TPDO COB-IDs use the same three-digit minimum, e.g. 0x181 shows as 181; a
        ' value above 0xFFF would print with more digits.
        txtTPDO1_COBID1.Text = myParent.ConFigDevice.TPDO(0, 0).ToString("X3")
        txtTPDO2_COBID1.Text = myParent.ConFigDevice.TPDO(0, 1).ToString("X3")
        txtTPDO3_COBID1.Text = myParent.ConFigDevice.TPDO(0, 2).ToString("X3")
        txtTPDO4_COBID1.Text = myParent.ConFigDevice.TPDO(0, 3).ToString("X3")
        txtTPDO5_COBID1.Text = myParent.ConFigDevice.TPDO(0, 4).ToString("X3")
        txtTPDO6_COBID1.Text = myParent.ConFigDevice.TPDO(0, 5).ToString("X3")
        txtTPDO7_COBID1.Text = myParent.ConFigDevice.TPDO(0, 6).ToString("X3")
        txtTPDO8_COBID1.Text = myParent.ConFigDevice.TPDO(0, 7).ToString("X3")
        txtTPDO9_COBID1.Text = myParent.ConFigDevice.TPDO(0, 8).ToString("X3")
        txtTPDO10_COBID1.Text = myParent.ConFigDevice.TPDO(0, 9).ToString("X3")
        txtTPDO11_COBID1.Text = myParent.ConFigDevice.TPDO(0, 10).ToString("X3")
        txtTPDO12_COBID1.Text = myParent.ConFigDevice.TPDO(0, 11).ToString("X3")
        txtTPDO13_COBID1.Text = myParent.ConFigDevice.TPDO(0, 12).ToString("X3")
        txtTPDO14_COBID1.Text = myParent.ConFigDevice.TPDO(0, 13).ToString("X3")
        txtTPDO15_COBID1.Text = myParent.ConFigDevice.TPDO(0, 14).ToString("X3")
        txtTPDO16_COBID1.Text = myParent.ConFigDevice.TPDO(0, 15).ToString("X3")

        ' TPDOWithHW pairs each TPDO slot with a checkbox at the same index, so chkTPDOn_HW1 reads
        ' TPDOWithHW(0, n - 1).
        chkTPDO1_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 0)
        chkTPDO2_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 1)
        chkTPDO3_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 2)
        chkTPDO4_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 3)
        chkTPDO5_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 4)
        chkTPDO6_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 5)
        chkTPDO7_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 6)
        chkTPDO8_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 7)
        chkTPDO9_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 8)
        chkTPDO10_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 9)
        chkTPDO11_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 10)
        chkTPDO12_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 11)
        chkTPDO13_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 12)
        chkTPDO14_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 13)
        chkTPDO15_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 14)
        chkTPDO16_HW1.Checked = myParent.ConFigDevice.TPDOWithHW(0, 15)
        '8.CANOpen setting -dev2.
        txtRPDO1_COBID2.Text = myParent.ConFigDevice.RPDO(1, 0).ToString("X3")
        ' Device 2's RPDO IDs use first index 1, and the suffix 2 on each control is one more than
        ' that index.
        txtRPDO2_COBID2.Text = myParent.ConFigDevice.RPDO(1, 1).ToString("X3")
        txtRPDO3_COBID2.Text = myParent.ConFigDevice.RPDO(1, 2).ToString("X3")
        txtRPDO4_COBID2.Text = myParent.ConFigDevice.RPDO(1, 3).ToString("X3")
        txtRPDO5_COBID2.Text = myParent.ConFigDevice.RPDO(1, 4).ToString("X3")
        txtRPDO6_COBID2.Text = myParent.ConFigDevice.RPDO(1, 5).ToString("X3")
        txtRPDO7_COBID2.Text = myParent.ConFigDevice.RPDO(1, 6).ToString("X3")
        txtRPDO8_COBID2.Text = myParent.ConFigDevice.RPDO(1, 7).ToString("X3")
        txtRPDO9_COBID2.Text = myParent.ConFigDevice.RPDO(1, 8).ToString("X3")
        txtRPDO10_COBID2.Text = myParent.ConFigDevice.RPDO(1, 9).ToString("X3")
        txtRPDO11_COBID2.Text = myParent.ConFigDevice.RPDO(1, 10).ToString("X3")
        txtRPDO12_COBID2.Text = myParent.ConFigDevice.RPDO(1, 11).ToString("X3")
        txtRPDO13_COBID2.Text = myParent.ConFigDevice.RPDO(1, 12).ToString("X3")
        txtRPDO14_COBID2.Text = myParent.ConFigDevice.RPDO(1, 13).ToString("X3")
        txtRPDO15_COBID2.Text = myParent.ConFigDevice.RPDO(1, 14).ToString("X3")
        txtRPDO16_COBID2.Text = myParent.ConFigDevice.RPDO(1, 15).ToString("X3")

        ' Device 2's TPDO IDs, using the same X3 format and one-apart numbering as device 1.
        txtTPDO1_COBID2.Text = myParent.ConFigDevice.TPDO(1, 0).ToString("X3")
        txtTPDO2_COBID2.Text = myParent.ConFigDevice.TPDO(1, 1).ToString("X3")
        txtTPDO3_COBID2.Text = myParent.ConFigDevice.TPDO(1, 2).ToString("X3")
        txtTPDO4_COBID2.Text = myParent.ConFigDevice.TPDO(1, 3).ToString("X3")
        txtTPDO5_COBID2.Text = myParent.ConFigDevice.TPDO(1, 4).ToString("X3")
        txtTPDO6_COBID2.Text = myParent.ConFigDevice.TPDO(1, 5).ToString("X3")
        txtTPDO7_COBID2.Text = myParent.ConFigDevice.TPDO(1, 6).ToString("X3")
        txtTPDO8_COBID2.Text = myParent.ConFigDevice.TPDO(1, 7).ToString("X3")
        txtTPDO9_COBID2.Text = myParent.ConFigDevice.TPDO(1, 8).ToString("X3")
        txtTPDO10_COBID2.Text = myParent.ConFigDevice.TPDO(1, 9).ToString("X3")
        txtTPDO11_COBID2.Text = myParent.ConFigDevice.TPDO(1, 10).ToString("X3")
        txtTPDO12_COBID2.Text = myParent.ConFigDevice.TPDO(1, 11).ToString("X3")
        txtTPDO13_COBID2.Text = myParent.ConFigDevice.TPDO(1, 12).ToString("X3")
        txtTPDO14_COBID2.Text = myParent.ConFigDevice.TPDO(1, 13).ToString("X3")
        txtTPDO15_COBID2.Text = myParent.ConFigDevice.TPDO(1, 14).ToString("X3")
        txtTPDO16_COBID2.Text = myParent.ConFigDevice.TPDO(1, 15).ToString("X3")

        ' Device 2's TPDO checkboxes: index (1, n - 1) feeds chkTPDOn_HW2.
        chkTPDO1_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 0)
        chkTPDO2_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 1)
        chkTPDO3_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 2)
        chkTPDO4_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 3)
        chkTPDO5_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 4)
        chkTPDO6_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 5)
        chkTPDO7_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 6)
        chkTPDO8_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 7)
        chkTPDO9_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 8)
        chkTPDO10_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 9)
        chkTPDO11_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 10)
        chkTPDO12_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 11)
        chkTPDO13_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 12)
        chkTPDO14_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 13)
        chkTPDO15_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 14)
        chkTPDO16_HW2.Checked = myParent.ConFigDevice.TPDOWithHW(1, 15)
        '9.CANOpen setting -dev3.
        txtRPDO1_COBID3.Text = myParent.ConFigDevice.RPDO(2, 0).ToString("X3")
        ' Device 3's RPDO IDs use first index 2, matching the _COBID3 controls.
        txtRPDO2_COBID3.Text = myParent.ConFigDevice.RPDO(2, 1).ToString("X3")
        txtRPDO3_COBID3.Text = myParent.ConFigDevice.RPDO(2, 2).ToString("X3")
        txtRPDO4_COBID3.Text = myParent.ConFigDevice.RPDO(2, 3).ToString("X3")
        txtRPDO5_COBID3.Text = myParent.ConFigDevice.RPDO(2, 4).ToString("X3")
        txtRPDO6_COBID3.Text = myParent.ConFigDevice.RPDO(2, 5).ToString("X3")
        txtRPDO7_COBID3.Text = myParent.ConFigDevice.RPDO(2, 6).ToString("X3")
        txtRPDO8_COBID3.Text = myParent.ConFigDevice.RPDO(2, 7).ToString("X3")
        txtRPDO9_COBID3.Text = myParent.ConFigDevice.RPDO(2, 8).ToString("X3")
        txtRPDO10_COBID3.Text = myParent.ConFigDevice.RPDO(2, 9).ToString("X3")
        txtRPDO11_COBID3.Text = myParent.ConFigDevice.RPDO(2, 10).ToString("X3")
        txtRPDO12_COBID3.Text = myParent.ConFigDevice.RPDO(2, 11).ToString("X3")
        txtRPDO13_COBID3.Text = myParent.ConFigDevice.RPDO(2, 12).ToString("X3")
        txtRPDO14_COBID3.Text = myParent.ConFigDevice.RPDO(2, 13).ToString("X3")
        txtRPDO15_COBID3.Text = myParent.ConFigDevice.RPDO(2, 14).ToString("X3")
        txtRPDO16_COBID3.Text = myParent.ConFigDevice.RPDO(2, 15).ToString("X3")

        ' Device 3's TPDO IDs, each slot paired with the checkbox of the same number below.
        txtTPDO1_COBID3.Text = myParent.ConFigDevice.TPDO(2, 0).ToString("X3")
        txtTPDO2_COBID3.Text = myParent.ConFigDevice.TPDO(2, 1).ToString("X3")
        txtTPDO3_COBID3.Text = myParent.ConFigDevice.TPDO(2, 2).ToString("X3")
        txtTPDO4_COBID3.Text = myParent.ConFigDevice.TPDO(2, 3).ToString("X3")
        txtTPDO5_COBID3.Text = myParent.ConFigDevice.TPDO(2, 4).ToString("X3")
        txtTPDO6_COBID3.Text = myParent.ConFigDevice.TPDO(2, 5).ToString("X3")
        txtTPDO7_COBID3.Text = myParent.ConFigDevice.TPDO(2, 6).ToString("X3")
        txtTPDO8_COBID3.Text = myParent.ConFigDevice.TPDO(2, 7).ToString("X3")
        txtTPDO9_COBID3.Text = myParent.ConFigDevice.TPDO(2, 8).ToString("X3")
        txtTPDO10_COBID3.Text = myParent.ConFigDevice.TPDO(2, 9).ToString("X3")
        txtTPDO11_COBID3.Text = myParent.ConFigDevice.TPDO(2, 10).ToString("X3")
        txtTPDO12_COBID3.Text = myParent.ConFigDevice.TPDO(2, 11).ToString("X3")
        txtTPDO13_COBID3.Text = myParent.ConFigDevice.TPDO(2, 12).ToString("X3")
        txtTPDO14_COBID3.Text = myParent.ConFigDevice.TPDO(2, 13).ToString("X3")
        txtTPDO15_COBID3.Text = myParent.ConFigDevice.TPDO(2, 14).ToString("X3")
        txtTPDO16_COBID3.Text = myParent.ConFigDevice.TPDO(2, 15).ToString("X3")

        ' Device 3's TPDO checkboxes read TPDOWithHW(2, n - 1) into box n.
        chkTPDO1_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 0)
        chkTPDO2_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 1)
        chkTPDO3_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 2)
        chkTPDO4_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 3)
        chkTPDO5_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 4)
        chkTPDO6_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 5)
        chkTPDO7_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 6)
        chkTPDO8_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 7)
        chkTPDO9_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 8)
        chkTPDO10_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 9)
        chkTPDO11_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 10)
        chkTPDO12_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 11)
        chkTPDO13_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 12)
        chkTPDO14_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 13)
        chkTPDO15_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 14)
        chkTPDO16_HW3.Checked = myParent.ConFigDevice.TPDOWithHW(2, 15)
        '10.CANOpen setting -dev4.
        txtRPDO1_COBID4.Text = myParent.ConFigDevice.RPDO(3, 0).ToString("X3")
        ' Device 4's RPDO IDs use first index 3, so RPDO needs at least 4 by 16 entries for these
        ' reads.
        txtRPDO2_COBID4.Text = myParent.ConFigDevice.RPDO(3, 1).ToString("X3")
        txtRPDO3_COBID4.Text = myParent.ConFigDevice.RPDO(3, 2).ToString("X3")
        txtRPDO4_COBID4.Text = myParent.ConFigDevice.RPDO(3, 3).ToString("X3")
        txtRPDO5_COBID4.Text = myParent.ConFigDevice.RPDO(3, 4).ToString("X3")
        txtRPDO6_COBID4.Text = myParent.ConFigDevice.RPDO(3, 5).ToString("X3")
        txtRPDO7_COBID4.Text = myParent.ConFigDevice.RPDO(3, 6).ToString("X3")
        txtRPDO8_COBID4.Text = myParent.ConFigDevice.RPDO(3, 7).ToString("X3")
        txtRPDO9_COBID4.Text = myParent.ConFigDevice.RPDO(3, 8).ToString("X3")
        txtRPDO10_COBID4.Text = myParent.ConFigDevice.RPDO(3, 9).ToString("X3")
        txtRPDO11_COBID4.Text = myParent.ConFigDevice.RPDO(3, 10).ToString("X3")
        txtRPDO12_COBID4.Text = myParent.ConFigDevice.RPDO(3, 11).ToString("X3")
        txtRPDO13_COBID4.Text = myParent.ConFigDevice.RPDO(3, 12).ToString("X3")
        txtRPDO14_COBID4.Text = myParent.ConFigDevice.RPDO(3, 13).ToString("X3")
        txtRPDO15_COBID4.Text = myParent.ConFigDevice.RPDO(3, 14).ToString("X3")
        txtRPDO16_COBID4.Text = myParent.ConFigDevice.RPDO(3, 15).ToString("X3")

        ' Device 4's TPDO IDs; TPDO needs the same 4 by 16 shape as RPDO.
        txtTPDO1_COBID4.Text = myParent.ConFigDevice.TPDO(3, 0).ToString("X3")
        txtTPDO2_COBID4.Text = myParent.ConFigDevice.TPDO(3, 1).ToString("X3")
        txtTPDO3_COBID4.Text = myParent.ConFigDevice.TPDO(3, 2).ToString("X3")
        txtTPDO4_COBID4.Text = myParent.ConFigDevice.TPDO(3, 3).ToString("X3")
        txtTPDO5_COBID4.Text = myParent.ConFigDevice.TPDO(3, 4).ToString("X3")
        txtTPDO6_COBID4.Text = myParent.ConFigDevice.TPDO(3, 5).ToString("X3")
        txtTPDO7_COBID4.Text = myParent.ConFigDevice.TPDO(3, 6).ToString("X3")
        txtTPDO8_COBID4.Text = myParent.ConFigDevice.TPDO(3, 7).ToString("X3")
        txtTPDO9_COBID4.Text = myParent.ConFigDevice.TPDO(3, 8).ToString("X3")
        txtTPDO10_COBID4.Text = myParent.ConFigDevice.TPDO(3, 9).ToString("X3")
        txtTPDO11_COBID4.Text = myParent.ConFigDevice.TPDO(3, 10).ToString("X3")
        txtTPDO12_COBID4.Text = myParent.ConFigDevice.TPDO(3, 11).ToString("X3")
        txtTPDO13_COBID4.Text = myParent.ConFigDevice.TPDO(3, 12).ToString("X3")
        txtTPDO14_COBID4.Text = myParent.ConFigDevice.TPDO(3, 13).ToString("X3")
        txtTPDO15_COBID4.Text = myParent.ConFigDevice.TPDO(3, 14).ToString("X3")
        txtTPDO16_COBID4.Text = myParent.ConFigDevice.TPDO(3, 15).ToString("X3")

        ' Device 4's TPDO checkboxes form the final block. Every value shown on the form now came
        ' straight from ConFigDevice, and none is written back.
        chkTPDO1_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 0)
        chkTPDO2_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 1)
        chkTPDO3_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 2)
        chkTPDO4_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 3)
        chkTPDO5_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 4)
        chkTPDO6_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 5)
        chkTPDO7_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 6)
        chkTPDO8_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 7)
        chkTPDO9_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 8)
        chkTPDO10_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 9)
        chkTPDO11_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 10)
        chkTPDO12_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 11)
        chkTPDO13_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 12)
        chkTPDO14_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 13)
        chkTPDO15_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 14)
        chkTPDO16_HW4.Checked = myParent.ConFigDevice.TPDOWithHW(3, 15)
    End Sub

End Class
