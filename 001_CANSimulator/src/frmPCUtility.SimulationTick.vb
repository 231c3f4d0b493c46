' Advances every simulated device by one step per timer tick: scripts run first, then the
' configured protocol decides the work. For J1939, each device claims its address, answers
' requests read from receive slots 1, 6 and 7, moves multi-packet transfers on by one frame per
' tick and sends its configured PGNs at their rates, staging single-frame replies in slot 29 of
' TxJ1939_g. For CANopen, each device follows NMT commands, serves SDO reads and writes, copies
' its fault stack into OD entries and releases TPDOs. Static locals hold per-device progress
' between ticks, and both protocol branches end by copying staged frames into TxCANFrame_g,
' sending them and only then clearing the staging.
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading
Imports CANSimulator.CAN
Imports System.Math
Imports CANSimulator.VirtualSerialPorts
Imports CANSimulator.CanHw

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One call is one simulation step, so anything paced per tick below (transport data frames,
    ''' SDO segments, heartbeat refreshes) follows the timer's interval. Elapsed times are tested by
    ''' summing the Milliseconds, Seconds and Minutes parts of a TimeSpan; 1 min 2.5 s, for example,
    ''' gives 62500 ms. Nothing here returns early: each device's path ends with Continue For or at
    ''' a label inside the device loop, and the sending calls follow the loop.
    ''' </summary>
    Private Sub timControl_Tick(sender As System.Object, e As System.EventArgs) Handles timControl.Tick
        ' Each static array has one entry per device index 0 to 3 and keeps its value across
        ' ticks. BAMActive_202070 marks a broadcast transfer in progress and RTSActive_202070 a
        ' transfer to one peer paced by its CTS frames; while either is set, GoTo jumps past the
        ' normal request parsing to the code under the matching label.
        Static BAMActive_202070(3) As Boolean
        Static RTSActive_202070(3) As Boolean
        ' Destination of an RTS transfer, copied from field 0 of the slot-7 request that started
        ' it; the RTS frame and the data frames are sent to it, and only CTS frames from it are
        ' examined.
        Static Address_j1939_202070(3) As Byte
        ' Packets still allowed by the last CTS in an RTS transfer; each data frame sent lowers it
        ' by one, and at zero the transfer returns to waiting for the next CTS.
        Static NumPackage4BAM(3) As Byte
        ' PGN carried by the current transfer, &HFEEC or &HFECA in this method. It decides how the
        ' buffer is filled, is written into the announcement frame and must equal the PGN echoed
        ' in CTS frames.
        Static Amount_j1939_202070(3) As UInt16
        ' Set once the acknowledgement for a &HFED3 request is staged. On the next pass it causes
        ' the follow-up &HFED3 frame to be staged to TxAddress_j1939_202070 and is then cleared.
        ' Slot 29 holds one outgoing frame per device, and a second assignment would overwrite the
        ' first, so the two frames go out on separate ticks.
        Static b_j1939_202070(3) As Boolean
        Static TxAddress_j1939_202070(3) As Byte
        ' Last send time per device and configured PGN, with 29 entries per device, so PGNQty must
        ' not exceed 29. The CANopen branch uses the same array as the TPDO period timer, indexed
        ' by TPDO number, which likewise bounds TPDOQty.
        Static TimePrviouslyEnterPGN(3, 28) As DateTime
        ' Times the once-per-second fault and warning summary at Next_Device. The claim code
        ' resets it, so the first summary comes one second after the address is settled.
        Static TimePrviouslyEnterAddressClaimed(3) As DateTime
        ' Number of 7-byte packets in the current transfer, rounded up from TransmitLen_202070: 17
        ' bytes need 3 packets.
        Static totallen_202070(3) As Byte
        ' Payload length in bytes. Any data-frame byte whose position lies beyond it is sent as
        ' &HFF padding.
        Static TransmitLen_202070(3) As UInt16
        ' Sequence number of the next data frame, starting at 1; its bytes begin at buffer offset
        ' (DataIndex - 1) * 7.
        Static DataIndex_202070(3) As Byte
        ' Transfer payload, 255 bytes per device. The &HFECA summary needs 2 bytes plus 4 per
        ' active code, so at most 63 active codes fit in a device's row.
        Static DataBuffer_202070(3, 254) As Byte
        ' Segmented-upload progress per device: 0 is idle, 1 means the initiate response was sent,
        ' and each segment sent adds 1. Odd values expect a segment request with toggle bit 0
        ' (&H60), even values one with toggle bit 1 (&H70). The last segment, a matching abort or
        ' a 5-second timeout returns it to 0.
        Static SDOSegmentState() As Byte = {0, 0, 0, 0}
        ' Data4Tx, Index_4Rx, SubIndex_4Rx and SDOLastTime hold the segmented upload of the
        ' device being handled. Each device's copy is kept in the matching _Dev entry between
        ' devices and ticks.
        Static Data4Tx() As Byte
        Static Index_4Rx As UInt16
        Static SubIndex_4Rx As Byte
        Static SDOLastTime As DateTime
        Static Data4Tx_Dev(3)() As Byte
        Static Index_4Rx_Dev(3) As UInt16
        Static SubIndex_4Rx_Dev(3) As Byte
        Static SDOLastTime_Dev(3) As DateTime
        ' Scratch TimeSpan shared by every elapsed-time test in this tick; each test recomputes it
        ' just before use.
        Dim Interval As TimeSpan
        ' Scripts run on every tick, before any protocol branch reads received frames or stages
        ' new ones.
        executeAllScript()
        ' Plain CAN keeps no per-device state here: received flags are cleared, whatever
        ' TxCANFrame_g holds is sent and the output for external applications is prepared.
        If ConFigDevice.Protocol = ConfigDevice.ProtocolClass.CAN Then
            clearReceivedFlag()
            CANTransmitFrom_TxCANFrame_g()
            PrepareOutPut4ExternalAPP()
        ElseIf ConFigDevice.Protocol = ConfigDevice.ProtocolClass.J1939 Then
            ' Requested PGN. Because iTemp is UInt16, its second left shift pushes out the byte
            ' read from field 4, so only the two low bytes of a three-byte PGN remain: fields 2 to
            ' 4 holding &HEC, &HFE, &H00 give &HFEEC.
            Dim iTemp As UInt16
            ' PGN echoed in a CTS frame; as a UInt32 it keeps all three bytes read from fields 7
            ' to 9.
            Dim PGNInCTS As UInt32
            Dim j As Integer
            Dim k As Integer
            Dim j_pgn As Integer
            Dim DeviceIdx As Integer
            ' Devices are handled one after another and independently; each shares only the
            ' staging arrays that are copied and sent after the loop.
            For DeviceIdx = 0 To ConFigDevice.DeviceQty - 1
                ' Startup address claim. State 0 stages the claim, state 1 waits 1250 ms for a
                ' competing claim and then decides; any other state value falls through to normal
                ' handling.
                If FirstTimeEnterJ1939OrCANOpen(DeviceIdx) Then
                    Select Case State4J1939OrCANOpen(DeviceIdx)
                        Case 0
                            ' Claim frame: field 0 holds the PGN &HEE00, field 2 the destination
                            ' &HFF, field 3 the value 8 and fields 4 to 11 the eight NAME bytes
                            ' from ConFigDevice.DeviceName, index 0 first.
                            TxJ1939_g(DeviceIdx)(29)(0) = &HEE00
                            TxJ1939_g(DeviceIdx)(29)(1) = &H0
                            TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                            TxJ1939_g(DeviceIdx)(29)(3) = &H8
                            TxJ1939_g(DeviceIdx)(29)(4) = ConFigDevice.DeviceName(DeviceIdx, 0)
                            TxJ1939_g(DeviceIdx)(29)(5) = ConFigDevice.DeviceName(DeviceIdx, 1)
                            TxJ1939_g(DeviceIdx)(29)(6) = ConFigDevice.DeviceName(DeviceIdx, 2)
                            TxJ1939_g(DeviceIdx)(29)(7) = ConFigDevice.DeviceName(DeviceIdx, 3)
                            TxJ1939_g(DeviceIdx)(29)(8) = ConFigDevice.DeviceName(DeviceIdx, 4)
                            TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.DeviceName(DeviceIdx, 5)
                            TxJ1939_g(DeviceIdx)(29)(10) = ConFigDevice.DeviceName(DeviceIdx, 6)
                            TxJ1939_g(DeviceIdx)(29)(11) = ConFigDevice.DeviceName(DeviceIdx, 7)
                            ' The following ticks wait in state 1; TimeEnterFaultOrWarning serves
                            ' as the claim timer.
                            State4J1939OrCANOpen(DeviceIdx) += 1
                            TimeEnterFaultOrWarning(DeviceIdx) = Now
                            ' Request handling and periodic PGNs are skipped for this device while
                            ' its claim is open; the staged claim is still sent after the loop.
                            Continue For
                        Case 1
                            ' Until 1250 ms have passed nothing is decided, and the device sends
                            ' nothing but its claim.
                            Interval = Now.Subtract(TimeEnterFaultOrWarning(DeviceIdx))
                            If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 1250 Then
                                ' Slot 1 receives claims from other nodes; bit 7 of field 1 clear
                                ' means an unread frame is waiting there.
                                If (RxJ1939_g(DeviceIdx)(1)(1) And 128) = 0 Then
                                    ' Writing &H80000000UI into the raw frame slot marks the claim
                                    ' as consumed.
                                    RxCANFrame_g(DeviceIdx)(1)(0) = &H80000000UI
                                    ' Field 0 holds the sender's address, so only a claim for the
                                    ' address this device wants is a conflict.
                                    If RxJ1939_g(DeviceIdx)(1)(0) = ConFigDevice.J1939Addr(DeviceIdx) Then
                                        ' NAME bytes are compared from index 7 down to 0, the
                                        ' received ones sitting in fields 2 to 9, and the first
                                        ' differing byte decides: the lower NAME keeps the
                                        ' address. For example, ours &H10 against theirs &H20 at
                                        ' index 7 wins at once. If all eight bytes are equal,
                                        ' neither branch runs, the state stays 1 and the decision
                                        ' is retried on a later tick.
                                        For j = 7 To 0 Step -1
                                            If ConFigDevice.DeviceName(DeviceIdx, j) < RxJ1939_g(DeviceIdx)(1)(j + 2) Then
                                                ' This device wins: it keeps the address, leaves the
                                                ' startup claim and restages its claim so the other
                                                ' node sees the lower NAME.
                                                J1939AddressAllow(DeviceIdx) = True
                                                State4J1939OrCANOpen(DeviceIdx) = 0
                                                FirstTimeEnterJ1939OrCANOpen(DeviceIdx) = False
                                                TxJ1939_g(DeviceIdx)(29)(0) = &HEE00
                                                TxJ1939_g(DeviceIdx)(29)(1) = &H0
                                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                                TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                                TxJ1939_g(DeviceIdx)(29)(4) = ConFigDevice.DeviceName(DeviceIdx, 0)
                                                TxJ1939_g(DeviceIdx)(29)(5) = ConFigDevice.DeviceName(DeviceIdx, 1)
                                                TxJ1939_g(DeviceIdx)(29)(6) = ConFigDevice.DeviceName(DeviceIdx, 2)
                                                TxJ1939_g(DeviceIdx)(29)(7) = ConFigDevice.DeviceName(DeviceIdx, 3)
                                                TxJ1939_g(DeviceIdx)(29)(8) = ConFigDevice.DeviceName(DeviceIdx, 4)
                                                TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.DeviceName(DeviceIdx, 5)
                                                TxJ1939_g(DeviceIdx)(29)(10) = ConFigDevice.DeviceName(DeviceIdx, 6)
                                                TxJ1939_g(DeviceIdx)(29)(11) = ConFigDevice.DeviceName(DeviceIdx, 7)
                                                TimeEnterFaultOrWarning(DeviceIdx) = Now
                                                ' All PGN timers start now, so the first periodic
                                                ' send of each PGN comes one full period after the
                                                ' claim is settled.
                                                For k = 0 To ConFigDevice.PGNQty(DeviceIdx) - 1
                                                    TimePrviouslyEnterPGN(DeviceIdx, k) = Now
                                                Next
                                                TimePrviouslyEnterAddressClaimed(DeviceIdx) = Now
                                                Exit For
                                            ElseIf ConFigDevice.DeviceName(DeviceIdx, j) > RxJ1939_g(DeviceIdx)(1)(j + 2) Then
                                                ' This device loses: J1939AddressAllow False stops
                                                ' request handling, summaries and periodic PGNs for
                                                ' it, the configured address itself is overwritten
                                                ' with &HFE and the claim is staged once more. No
                                                ' timers are started in this branch.
                                                J1939AddressAllow(DeviceIdx) = False
                                                State4J1939OrCANOpen(DeviceIdx) = 0
                                                ConFigDevice.J1939Addr(DeviceIdx) = &HFE
                                                TxJ1939_g(DeviceIdx)(29)(0) = &HEE00
                                                TxJ1939_g(DeviceIdx)(29)(1) = &H0
                                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                                TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                                TxJ1939_g(DeviceIdx)(29)(4) = ConFigDevice.DeviceName(DeviceIdx, 0)
                                                TxJ1939_g(DeviceIdx)(29)(5) = ConFigDevice.DeviceName(DeviceIdx, 1)
                                                TxJ1939_g(DeviceIdx)(29)(6) = ConFigDevice.DeviceName(DeviceIdx, 2)
                                                TxJ1939_g(DeviceIdx)(29)(7) = ConFigDevice.DeviceName(DeviceIdx, 3)
                                                TxJ1939_g(DeviceIdx)(29)(8) = ConFigDevice.DeviceName(DeviceIdx, 4)
                                                TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.DeviceName(DeviceIdx, 5)
                                                TxJ1939_g(DeviceIdx)(29)(10) = ConFigDevice.DeviceName(DeviceIdx, 6)
                                                TxJ1939_g(DeviceIdx)(29)(11) = ConFigDevice.DeviceName(DeviceIdx, 7)
                                                State4J1939OrCANOpen(DeviceIdx) = 0
                                                FirstTimeEnterJ1939OrCANOpen(DeviceIdx) = False
                                                Exit For
                                            End If
                                        Next
                                    Else
                                        ' A claim from a different address leaves ours
                                        ' uncontested, so the address is taken without restaging a
                                        ' claim and all timers start.
                                        FirstTimeEnterJ1939OrCANOpen(DeviceIdx) = False
                                        J1939AddressAllow(DeviceIdx) = True
                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                        TimeEnterFaultOrWarning(DeviceIdx) = Now
                                        For j = 0 To ConFigDevice.PGNQty(DeviceIdx) - 1
                                            TimePrviouslyEnterPGN(DeviceIdx, j) = Now
                                        Next
                                        TimePrviouslyEnterAddressClaimed(DeviceIdx) = Now
                                    End If
                                Else
                                    ' No claim arrived during the wait. With BusOff_g set, the
                                    ' device leaves the startup claim without an address and
                                    ' without starting its timers; otherwise the address is taken.
                                    If BusOff_g Then
                                        FirstTimeEnterJ1939OrCANOpen(DeviceIdx) = False
                                        J1939AddressAllow(DeviceIdx) = False
                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                    Else
                                        FirstTimeEnterJ1939OrCANOpen(DeviceIdx) = False
                                        J1939AddressAllow(DeviceIdx) = True
                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                        TimeEnterFaultOrWarning(DeviceIdx) = Now
                                        For j = 0 To ConFigDevice.PGNQty(DeviceIdx) - 1
                                            TimePrviouslyEnterPGN(DeviceIdx, j) = Now
                                        Next
                                        TimePrviouslyEnterAddressClaimed(DeviceIdx) = Now
                                    End If
                                End If
                            End If
                            ' Both the waiting and the deciding ticks end here, so requests are
                            ' first handled on the tick after the claim settles.
                            Continue For
                    End Select
                End If
                ' After startup, a claim in slot 1 is checked before anything else on every tick.
                ' When one is handled, the rest of this device's request and summary work is
                ' skipped for the tick and only the periodic PGNs at Next_Device_4Message remain.
                If (RxJ1939_g(DeviceIdx)(1)(1) And 128) = 0 AndAlso J1939AddressAllow(DeviceIdx) Then
                    RxCANFrame_g(DeviceIdx)(1)(0) = &H80000000UI
                    ' Same NAME arbitration as at startup, but a win only restages the claim and
                    ' keeps every timer running.
                    If RxJ1939_g(DeviceIdx)(1)(0) = ConFigDevice.J1939Addr(DeviceIdx) Then
                        For j = 7 To 0 Step -1
                            If ConFigDevice.DeviceName(DeviceIdx, j) < RxJ1939_g(DeviceIdx)(1)(j + 2) Then
                                TxJ1939_g(DeviceIdx)(29)(0) = &HEE00
                                TxJ1939_g(DeviceIdx)(29)(1) = &H0
                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                TxJ1939_g(DeviceIdx)(29)(4) = ConFigDevice.DeviceName(DeviceIdx, 0)
                                TxJ1939_g(DeviceIdx)(29)(5) = ConFigDevice.DeviceName(DeviceIdx, 1)
                                TxJ1939_g(DeviceIdx)(29)(6) = ConFigDevice.DeviceName(DeviceIdx, 2)
                                TxJ1939_g(DeviceIdx)(29)(7) = ConFigDevice.DeviceName(DeviceIdx, 3)
                                TxJ1939_g(DeviceIdx)(29)(8) = ConFigDevice.DeviceName(DeviceIdx, 4)
                                TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.DeviceName(DeviceIdx, 5)
                                TxJ1939_g(DeviceIdx)(29)(10) = ConFigDevice.DeviceName(DeviceIdx, 6)
                                TxJ1939_g(DeviceIdx)(29)(11) = ConFigDevice.DeviceName(DeviceIdx, 7)
                                Exit For
                            ElseIf ConFigDevice.DeviceName(DeviceIdx, j) > RxJ1939_g(DeviceIdx)(1)(j + 2) Then
                                ' Losing during operation has the same effect as losing at
                                ' startup. Within this method only the startup claim path sets
                                ' J1939AddressAllow back to True.
                                J1939AddressAllow(DeviceIdx) = False
                                ConFigDevice.J1939Addr(DeviceIdx) = &HFE
                                TxJ1939_g(DeviceIdx)(29)(0) = &HEE00
                                TxJ1939_g(DeviceIdx)(29)(1) = &H0
                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                TxJ1939_g(DeviceIdx)(29)(4) = ConFigDevice.DeviceName(DeviceIdx, 0)
                                TxJ1939_g(DeviceIdx)(29)(5) = ConFigDevice.DeviceName(DeviceIdx, 1)
                                TxJ1939_g(DeviceIdx)(29)(6) = ConFigDevice.DeviceName(DeviceIdx, 2)
                                TxJ1939_g(DeviceIdx)(29)(7) = ConFigDevice.DeviceName(DeviceIdx, 3)
                                TxJ1939_g(DeviceIdx)(29)(8) = ConFigDevice.DeviceName(DeviceIdx, 4)
                                TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.DeviceName(DeviceIdx, 5)
                                TxJ1939_g(DeviceIdx)(29)(10) = ConFigDevice.DeviceName(DeviceIdx, 6)
                                TxJ1939_g(DeviceIdx)(29)(11) = ConFigDevice.DeviceName(DeviceIdx, 7)
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' A frame in slot 0 is consumed and not answered; control then reaches
                    ' Next_Device, so the fault summary can still run this tick.
                    If (RxJ1939_g(DeviceIdx)(0)(1) And 128) = 0 AndAlso J1939AddressAllow(DeviceIdx) Then
                        RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                    Else
                        ' Requests arrive in slot 6 (broadcast, replies go to &HFF) or slot 7
                        ' (addressed, replies go to the sender named in field 0). When both show
                        ' an unread frame, slot 6 is served first.
                        If (RxJ1939_g(DeviceIdx)(6)(1) And 128) = 0 OrElse (RxJ1939_g(DeviceIdx)(7)(1) And 128) = 0 Then
                            If J1939AddressAllow(DeviceIdx) Then
                                ' Pending work comes before new requests: the &HFED3 follow-up
                                ' first, then a running BAM transfer, then a running RTS transfer.
                                ' The code under those labels looks only for &HFED3 requests and,
                                ' when a transfer ends, for &HFEEC requests; other requests wait
                                ' until no transfer is active.
                                If b_j1939_202070(DeviceIdx) Then GoTo Check_Ack_202070
                                If BAMActive_202070(DeviceIdx) Then GoTo Check_BAM_202070
                                If RTSActive_202070(DeviceIdx) Then GoTo Check_RTS_202070
                                ' The request is consumed before its length is checked. If the low
                                ' nibble of field 1 is below 3, fewer than the three PGN bytes
                                ' read below, the request is dropped rather than retried and
                                ' control goes to Next_Device.
                                If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                    RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                    If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) < 3 Then GoTo Next_Device
                                    iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                    ' Same parsing for an addressed request in slot 7, reached
                                    ' only when slot 6 shows nothing unread.
                                    RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                    If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) < 3 Then GoTo Next_Device
                                    iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                End If
                                ' Inside each case, slot 6's bit 7 is tested again to pick the
                                ' reply destination: &HFF for slot 6, the requester's address for
                                ' slot 7.
                                Select Case iTemp
                                    ' A request for the claim PGN is answered by restaging the
                                    ' claim frame, addressed to the requester when it came through
                                    ' slot 7.
                                    Case &HEE00
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HEE00
                                        TxJ1939_g(DeviceIdx)(29)(1) = &H0
                                        If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                            TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                        ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                            TxJ1939_g(DeviceIdx)(29)(2) = RxJ1939_g(DeviceIdx)(7)(0)
                                        End If
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = ConFigDevice.DeviceName(DeviceIdx, 0)
                                        TxJ1939_g(DeviceIdx)(29)(5) = ConFigDevice.DeviceName(DeviceIdx, 1)
                                        TxJ1939_g(DeviceIdx)(29)(6) = ConFigDevice.DeviceName(DeviceIdx, 2)
                                        TxJ1939_g(DeviceIdx)(29)(7) = ConFigDevice.DeviceName(DeviceIdx, 3)
                                        TxJ1939_g(DeviceIdx)(29)(8) = ConFigDevice.DeviceName(DeviceIdx, 4)
                                        TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.DeviceName(DeviceIdx, 5)
                                        TxJ1939_g(DeviceIdx)(29)(10) = ConFigDevice.DeviceName(DeviceIdx, 6)
                                        TxJ1939_g(DeviceIdx)(29)(11) = ConFigDevice.DeviceName(DeviceIdx, 7)
                                    ' A request for &HFEEC starts a 17-byte transfer of VINStr:
                                    ' BAM for slot 6, RTS to the requester for slot 7. With the
                                    ' state at 0, control falls through the labels below to the
                                    ' code under Check_BAM_202070 or Check_RTS_202070, which
                                    ' stages the announcement in this same tick unless a &HFED3
                                    ' follow-up is pending.
                                    Case &HFEEC
                                        If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                            BAMActive_202070(DeviceIdx) = True
                                            Amount_j1939_202070(DeviceIdx) = &HFEEC
                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                        ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                            RTSActive_202070(DeviceIdx) = True
                                            Address_j1939_202070(DeviceIdx) = RxJ1939_g(DeviceIdx)(7)(0)
                                            Amount_j1939_202070(DeviceIdx) = &HFEEC
                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                        End If
                                    ' A request for &HFED3 clears every fault and warning input of
                                    ' this device and is acknowledged in two steps: the &HE800
                                    ' frame now and the &HFED3 frame on the next pass through
                                    ' b_j1939_202070.
                                    Case &HFED3
                                        If ConFigDevice.FaultQty > 0 Then
                                            For j = 0 To ConFigDevice.FaultQty - 1
                                                ' Inputs are cleared before the acknowledgement is
                                                ' staged, so the next summary counts none of them
                                                ' unless they are set again.
                                                FaultInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        If ConFigDevice.WarningQty > 0 Then
                                            For j = 0 To ConFigDevice.WarningQty - 1
                                                WarningInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        ' Acknowledgement payload: control byte 0, four &HFF
                                        ' bytes, then the PGN &HFED3 low byte first (&HD3, &HFE,
                                        ' &H00). TxAddress_j1939_202070 keeps the destination for
                                        ' the follow-up frame.
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HE800
                                        TxJ1939_g(DeviceIdx)(29)(1) = &HC
                                        If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                            TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                        ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                            TxJ1939_g(DeviceIdx)(29)(2) = RxJ1939_g(DeviceIdx)(7)(0)
                                        End If
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = &H0
                                        TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(9) = &HD3
                                        TxJ1939_g(DeviceIdx)(29)(10) = &HFE
                                        TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                        b_j1939_202070(DeviceIdx) = True
                                        TxAddress_j1939_202070(DeviceIdx) = TxJ1939_g(DeviceIdx)(29)(2)
                                    ' Any other PGN is looked up among the device's configured
                                    ' PGNs and sent by TransmitPhysicalPGN, to &HFF for a
                                    ' broadcast request or to the requester otherwise.
                                    Case Else
                                        Dim Address4Request As Byte
                                        Dim BeRequested As Boolean = False
                                        For j_pgn = 0 To ConFigDevice.PGNQty(DeviceIdx) - 1
                                            ' Only the first matching entry is sent; a PGN listed
                                            ' twice is answered once.
                                            If iTemp = ConFigDevice.PGN(DeviceIdx, j_pgn) Then
                                                BeRequested = True
                                                If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                                    Address4Request = &HFF
                                                Else
                                                    Address4Request = RxJ1939_g(DeviceIdx)(7)(0)
                                                End If
                                                TransmitPhysicalPGN(DeviceIdx, j_pgn, Address4Request)
                                                Exit For
                                            End If
                                        Next
                                        ' An unknown PGN gets the same &HE800 layout as the &HFED3
                                        ' acknowledgement, but with control byte 1 and the
                                        ' requested PGN's two low bytes in fields 9 and 10. A
                                        ' request for &HFECA gets no reply here; that content is
                                        ' sent by the once-per-second block at Next_Device.
                                        If BeRequested = False AndAlso Not iTemp = &HFECA Then
                                            TxJ1939_g(DeviceIdx)(29)(0) = &HE800
                                            TxJ1939_g(DeviceIdx)(29)(1) = &HC
                                            If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                            ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                                TxJ1939_g(DeviceIdx)(29)(2) = RxJ1939_g(DeviceIdx)(7)(0)
                                            End If
                                            TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                            TxJ1939_g(DeviceIdx)(29)(4) = &H1
                                            TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                            TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                            TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                            TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                            TxJ1939_g(DeviceIdx)(29)(9) = iTemp And &HFF
                                            TxJ1939_g(DeviceIdx)(29)(10) = (iTemp >> 8) And &HFF
                                            TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                        End If
                                End Select
                            End If
                        End If
                        ' With no transfer running, a frame in slot 29 whose field 3 has bit 7
                        ' clear, as every frame staged in this method has, sends control straight
                        ' to the periodic PGNs and past the summary, which would otherwise write
                        ' the same slot. With nothing staged and no pending follow-up, control
                        ' goes to Next_Device.
                        If BAMActive_202070(DeviceIdx) = False AndAlso RTSActive_202070(DeviceIdx) = False Then
                            If (TxJ1939_g(DeviceIdx)(29)(3) And &H80) = 0 Then GoTo Next_Device_4Message
                            If b_j1939_202070(DeviceIdx) = False Then GoTo Next_Device
                        End If
' Follow-up of a &HFED3 request: a &HFED3 frame to the saved address, with field 3 at 0 where the
' other frames put 8. Clearing the flag first makes this happen once per request.
Check_Ack_202070:
                        If b_j1939_202070(DeviceIdx) AndAlso J1939AddressAllow(DeviceIdx) Then
                            b_j1939_202070(DeviceIdx) = False
                            TxJ1939_g(DeviceIdx)(29)(0) = &HFED3
                            TxJ1939_g(DeviceIdx)(29)(1) = &H18
                            TxJ1939_g(DeviceIdx)(29)(2) = TxAddress_j1939_202070(DeviceIdx)
                            TxJ1939_g(DeviceIdx)(29)(3) = &H0
                            GoTo Next_Device_4Message
                        End If
' Broadcast transfer. A &HFED3 request with exactly three data bytes is still answered while the
' transfer runs; the transfer keeps its state and continues on the following ticks.
Check_BAM_202070:
                        If BAMActive_202070(DeviceIdx) AndAlso J1939AddressAllow(DeviceIdx) Then
                            If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) = 3 Then
                                    iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                    ' Only a &HFED3 request is consumed here; any other PGN in the
                                    ' slot stays unread.
                                    If iTemp = &HFED3 Then
                                        RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                        If ConFigDevice.FaultQty > 0 Then
                                            For j = 0 To ConFigDevice.FaultQty - 1
                                                FaultInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        If ConFigDevice.WarningQty > 0 Then
                                            For j = 0 To ConFigDevice.WarningQty - 1
                                                WarningInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HE800
                                        TxJ1939_g(DeviceIdx)(29)(1) = &HC
                                        TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = &H0
                                        TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(9) = &HD3
                                        TxJ1939_g(DeviceIdx)(29)(10) = &HFE
                                        TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                        b_j1939_202070(DeviceIdx) = True
                                        TxAddress_j1939_202070(DeviceIdx) = TxJ1939_g(DeviceIdx)(29)(2)
                                        GoTo Next_Device_4Message
                                    End If
                                End If
                            ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                ' Same check for an addressed &HFED3 request, with the
                                ' acknowledgement sent to the requester.
                                If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) = 3 Then
                                    iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                    If iTemp = &HFED3 Then
                                        RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                        If ConFigDevice.FaultQty > 0 Then
                                            For j = 0 To ConFigDevice.FaultQty - 1
                                                FaultInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        If ConFigDevice.WarningQty > 0 Then
                                            For j = 0 To ConFigDevice.WarningQty - 1
                                                WarningInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HE800
                                        TxJ1939_g(DeviceIdx)(29)(1) = &HC
                                        TxJ1939_g(DeviceIdx)(29)(2) = RxJ1939_g(DeviceIdx)(7)(0)
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = &H0
                                        TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(9) = &HD3
                                        TxJ1939_g(DeviceIdx)(29)(10) = &HFE
                                        TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                        b_j1939_202070(DeviceIdx) = True
                                        TxAddress_j1939_202070(DeviceIdx) = TxJ1939_g(DeviceIdx)(29)(2)
                                        GoTo Next_Device_4Message
                                    End If
                                End If
                            End If
                            ' A pending follow-up frame takes priority over the next data frame
                            ' and so delays the transfer by one tick.
                            If b_j1939_202070(DeviceIdx) Then
                                b_j1939_202070(DeviceIdx) = False
                                TxJ1939_g(DeviceIdx)(29)(0) = &HFED3
                                TxJ1939_g(DeviceIdx)(29)(1) = &H18
                                TxJ1939_g(DeviceIdx)(29)(2) = TxAddress_j1939_202070(DeviceIdx)
                                TxJ1939_g(DeviceIdx)(29)(3) = &H0
                                GoTo Next_Device_4Message
                            End If
                            ' State 0 stages the announcement, state 1 sends one data frame per
                            ' tick until every packet is out.
                            Select Case State4J1939OrCANOpen(DeviceIdx)
                                Case 0
                                    ' Announcement frame, PGN &HEC00 to &HFF: control byte &H20,
                                    ' total length in fields 5 and 6 low byte first, packet count
                                    ' in field 7, &HFF, then the carried PGN in fields 9 to 11.
                                    TxJ1939_g(DeviceIdx)(29)(0) = &HEC00
                                    TxJ1939_g(DeviceIdx)(29)(1) = &H1C
                                    TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                    TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                    TxJ1939_g(DeviceIdx)(29)(4) = &H20
                                    ' VINStr transfer: 17 bytes in 3 packets, the buffer filled
                                    ' with the character codes of its first 17 characters. A
                                    ' VINStr shorter than 17 characters makes the character
                                    ' indexing throw.
                                    If Amount_j1939_202070(DeviceIdx) = &HFEEC Then
                                        TransmitLen_202070(DeviceIdx) = 17
                                        TxJ1939_g(DeviceIdx)(29)(5) = TransmitLen_202070(DeviceIdx)
                                        TxJ1939_g(DeviceIdx)(29)(6) = &H0
                                        totallen_202070(DeviceIdx) = 3
                                        TxJ1939_g(DeviceIdx)(29)(7) = 3
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        For j = 0 To 16
                                            DataBuffer_202070(DeviceIdx, j) = Asc(ConFigDevice.VINStr(DeviceIdx)(j))
                                        Next
                                    ElseIf Amount_j1939_202070(DeviceIdx) = &HFECA Then
                                        ' Summary transfer: TransmitLen_202070 was set at
                                        ' Next_Device, and packets are rounded up with (length +
                                        ' 6) \ 7, so 3 active codes give 14 bytes and 20 \ 7 = 2
                                        ' packets. The buffer starts with &H43 and &HFF.
                                        TxJ1939_g(DeviceIdx)(29)(5) = TransmitLen_202070(DeviceIdx) And &HFF
                                        TxJ1939_g(DeviceIdx)(29)(6) = (TransmitLen_202070(DeviceIdx) >> 8) And &HFF
                                        totallen_202070(DeviceIdx) = (TransmitLen_202070(DeviceIdx) + 6) \ 7
                                        TxJ1939_g(DeviceIdx)(29)(7) = totallen_202070(DeviceIdx)
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        DataBuffer_202070(DeviceIdx, 0) = &H43
                                        DataBuffer_202070(DeviceIdx, 1) = &HFF
                                        j = 0
                                        For j_pgn = 0 To ConFigDevice.FaultQty - 1
                                            If FaultInput_g(DeviceIdx, j_pgn) Then
                                                ' Active fault codes are written before active
                                                ' warning codes, each UInt32 DTC as four bytes, most
                                                ' significant first; j is the running offset behind
                                                ' the two header bytes.
                                                DataBuffer_202070(DeviceIdx, 2 + j) = (ConFigDevice.FaultDTC(j_pgn) >> 24) And &HFFUI
                                                DataBuffer_202070(DeviceIdx, 3 + j) = (ConFigDevice.FaultDTC(j_pgn) >> 16) And &HFFUI
                                                DataBuffer_202070(DeviceIdx, 4 + j) = (ConFigDevice.FaultDTC(j_pgn) >> 8) And &HFFUI
                                                DataBuffer_202070(DeviceIdx, 5 + j) = ConFigDevice.FaultDTC(j_pgn) And &HFFUI
                                                j += 4
                                            End If
                                        Next
                                        For j_pgn = 0 To ConFigDevice.WarningQty - 1
                                            If WarningInput_g(DeviceIdx, j_pgn) Then
                                                DataBuffer_202070(DeviceIdx, 2 + j) = (ConFigDevice.WarningDTC(j_pgn) >> 24) And &HFFUI
                                                DataBuffer_202070(DeviceIdx, 3 + j) = (ConFigDevice.WarningDTC(j_pgn) >> 16) And &HFFUI
                                                DataBuffer_202070(DeviceIdx, 4 + j) = (ConFigDevice.WarningDTC(j_pgn) >> 8) And &HFFUI
                                                DataBuffer_202070(DeviceIdx, 5 + j) = ConFigDevice.WarningDTC(j_pgn) And &HFFUI
                                                j += 4
                                            End If
                                        Next
                                    End If
                                    TxJ1939_g(DeviceIdx)(29)(9) = Amount_j1939_202070(DeviceIdx) And &HFF
                                    TxJ1939_g(DeviceIdx)(29)(10) = (Amount_j1939_202070(DeviceIdx) >> 8) And &HFF
                                    TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                    ' Sequence numbers start at 1. The announcement goes out this
                                    ' tick and the first data frame on the next.
                                    DataIndex_202070(DeviceIdx) = 1
                                    State4J1939OrCANOpen(DeviceIdx) = 1
                                    TimeEnterFaultOrWarning(DeviceIdx) = Now
                                    GoTo Next_Device_4Message
                                Case 1
                                    TimeEnterFaultOrWarning(DeviceIdx) = Now
                                    ' One data frame per tick while DataIndex has not passed the
                                    ' packet count.
                                    If DataIndex_202070(DeviceIdx) <= totallen_202070(DeviceIdx) Then
                                        ' Data frame, PGN &HEB00 to &HFF: field 4 holds the
                                        ' sequence number and fields 5 to 11 carry buffer bytes
                                        ' (seq - 1) * 7 to (seq - 1) * 7 + 6.
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HEB00
                                        TxJ1939_g(DeviceIdx)(29)(1) = &H1C
                                        TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = DataIndex_202070(DeviceIdx)
                                        TxJ1939_g(DeviceIdx)(29)(5) = _
                                            DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 0)
                                        ' Byte k of the packet (k = 0 to 6) is sent only if (seq -
                                        ' 1) * 7 + k + 1 does not exceed TransmitLen, otherwise
                                        ' &HFF. For the third packet of the 17-byte VINStr,
                                        ' offsets 14, 15 and 16 are sent and the last four bytes
                                        ' are &HFF. The first byte is always taken from the
                                        ' buffer.
                                        If (DataIndex_202070(DeviceIdx) - 1) * 7 + 2 > TransmitLen_202070(DeviceIdx) Then
                                            TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                        Else
                                            TxJ1939_g(DeviceIdx)(29)(6) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 1)
                                        End If
                                        If (DataIndex_202070(DeviceIdx) - 1) * 7 + 3 > TransmitLen_202070(DeviceIdx) Then
                                            TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                        Else
                                            TxJ1939_g(DeviceIdx)(29)(7) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 2)
                                        End If
                                        If (DataIndex_202070(DeviceIdx) - 1) * 7 + 4 > TransmitLen_202070(DeviceIdx) Then
                                            TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        Else
                                            TxJ1939_g(DeviceIdx)(29)(8) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 3)
                                        End If
                                        If (DataIndex_202070(DeviceIdx) - 1) * 7 + 5 > TransmitLen_202070(DeviceIdx) Then
                                            TxJ1939_g(DeviceIdx)(29)(9) = &HFF
                                        Else
                                            TxJ1939_g(DeviceIdx)(29)(9) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 4)
                                        End If
                                        If (DataIndex_202070(DeviceIdx) - 1) * 7 + 6 > TransmitLen_202070(DeviceIdx) Then
                                            TxJ1939_g(DeviceIdx)(29)(10) = &HFF
                                        Else
                                            TxJ1939_g(DeviceIdx)(29)(10) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 5)
                                        End If
                                        If (DataIndex_202070(DeviceIdx) - 1) * 7 + 7 > TransmitLen_202070(DeviceIdx) Then
                                            TxJ1939_g(DeviceIdx)(29)(11) = &HFF
                                        Else
                                            TxJ1939_g(DeviceIdx)(29)(11) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 6)
                                        End If
                                        DataIndex_202070(DeviceIdx) += 1
                                    Else
                                        ' All packets sent, so the transfer ends. An unread
                                        ' three-byte &HFEEC request in slot 6 or 7 starts a new
                                        ' BAM or RTS transfer, announced on the next tick;
                                        ' otherwise control goes to Next_Device for the summary.
                                        BAMActive_202070(DeviceIdx) = False
                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                        If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                            If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) = 3 Then
                                                iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                                ' Only a &HFEEC request restarts a transfer here;
                                                ' other requests are parsed normally on later ticks
                                                ' once no transfer is active.
                                                If iTemp = &HFEEC Then
                                                    RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                                    BAMActive_202070(DeviceIdx) = True
                                                    Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                    State4J1939OrCANOpen(DeviceIdx) = 0
                                                    GoTo Next_Device_4Message
                                                End If
                                            End If
                                        ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                            If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) = 3 Then
                                                iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                                If iTemp = &HFEEC Then
                                                    RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                                    RTSActive_202070(DeviceIdx) = True
                                                    Address_j1939_202070(DeviceIdx) = RxJ1939_g(DeviceIdx)(7)(0)
                                                    Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                    State4J1939OrCANOpen(DeviceIdx) = 0
                                                    GoTo Next_Device_4Message
                                                End If
                                            End If
                                        End If
                                        GoTo Next_Device
                                    End If
                                    ' A data frame was staged, so the summary is skipped this
                                    ' tick.
                                    GoTo Next_Device_4Message
                                Case Else
                                    GoTo Next_Device_4Message
                            End Select
                        End If
' Transfer to one peer, paced by CTS frames it sends, which are read from slot 3. The same &HFED3
' interception as in the broadcast case comes first.
Check_RTS_202070:
                        If RTSActive_202070(DeviceIdx) AndAlso J1939AddressAllow(DeviceIdx) Then
                            If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) = 3 Then
                                    iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                    If iTemp = &HFED3 Then
                                        RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                        If ConFigDevice.FaultQty > 0 Then
                                            For j = 0 To ConFigDevice.FaultQty - 1
                                                FaultInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        If ConFigDevice.WarningQty > 0 Then
                                            For j = 0 To ConFigDevice.WarningQty - 1
                                                WarningInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HE800
                                        TxJ1939_g(DeviceIdx)(29)(1) = &HC
                                        TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = &H0
                                        TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(9) = &HD3
                                        TxJ1939_g(DeviceIdx)(29)(10) = &HFE
                                        TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                        b_j1939_202070(DeviceIdx) = True
                                        TxAddress_j1939_202070(DeviceIdx) = TxJ1939_g(DeviceIdx)(29)(2)
                                        GoTo Next_Device_4Message
                                    End If
                                End If
                            ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) = 3 Then
                                    iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                    If iTemp = &HFED3 Then
                                        RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                        If ConFigDevice.FaultQty > 0 Then
                                            For j = 0 To ConFigDevice.FaultQty - 1
                                                FaultInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        If ConFigDevice.WarningQty > 0 Then
                                            For j = 0 To ConFigDevice.WarningQty - 1
                                                WarningInput_g(DeviceIdx, j) = False
                                            Next
                                        End If
                                        TxJ1939_g(DeviceIdx)(29)(0) = &HE800
                                        TxJ1939_g(DeviceIdx)(29)(1) = &HC
                                        TxJ1939_g(DeviceIdx)(29)(2) = RxJ1939_g(DeviceIdx)(7)(0)
                                        TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                        TxJ1939_g(DeviceIdx)(29)(4) = &H0
                                        TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        TxJ1939_g(DeviceIdx)(29)(9) = &HD3
                                        TxJ1939_g(DeviceIdx)(29)(10) = &HFE
                                        TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                        b_j1939_202070(DeviceIdx) = True
                                        TxAddress_j1939_202070(DeviceIdx) = TxJ1939_g(DeviceIdx)(29)(2)
                                        GoTo Next_Device_4Message
                                    End If
                                End If
                            End If
                            ' As in the broadcast case, a pending follow-up frame delays the next
                            ' RTS step by one tick.
                            If b_j1939_202070(DeviceIdx) Then
                                b_j1939_202070(DeviceIdx) = False
                                TxJ1939_g(DeviceIdx)(29)(0) = &HFED3
                                TxJ1939_g(DeviceIdx)(29)(1) = &H18
                                TxJ1939_g(DeviceIdx)(29)(2) = TxAddress_j1939_202070(DeviceIdx)
                                TxJ1939_g(DeviceIdx)(29)(3) = &H0
                                GoTo Next_Device_4Message
                            End If
                            ' State 0 stages the RTS frame, state 1 waits for a CTS, state 2 sends
                            ' the packets a CTS granted.
                            Select Case State4J1939OrCANOpen(DeviceIdx)
                                Case 0
                                    ' RTS frame to the destination with control byte &H10,
                                    ' otherwise laid out like the broadcast announcement. Only
                                    ' &HFEEC fills the buffer, since in this method only &HFEEC
                                    ' requests start RTS transfers.
                                    TxJ1939_g(DeviceIdx)(29)(0) = &HEC00
                                    TxJ1939_g(DeviceIdx)(29)(1) = &H1C
                                    TxJ1939_g(DeviceIdx)(29)(2) = Address_j1939_202070(DeviceIdx)
                                    TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                    TxJ1939_g(DeviceIdx)(29)(4) = &H10
                                    If Amount_j1939_202070(DeviceIdx) = &HFEEC Then
                                        TransmitLen_202070(DeviceIdx) = 17
                                        TxJ1939_g(DeviceIdx)(29)(5) = TransmitLen_202070(DeviceIdx)
                                        TxJ1939_g(DeviceIdx)(29)(6) = &H0
                                        totallen_202070(DeviceIdx) = 3
                                        TxJ1939_g(DeviceIdx)(29)(7) = 3
                                        TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                        For j = 0 To 16
                                            DataBuffer_202070(DeviceIdx, j) = Asc(ConFigDevice.VINStr(DeviceIdx)(j))
                                        Next
                                    End If
                                    TxJ1939_g(DeviceIdx)(29)(9) = Amount_j1939_202070(DeviceIdx) And &HFF
                                    TxJ1939_g(DeviceIdx)(29)(10) = (Amount_j1939_202070(DeviceIdx) >> 8) And &HFF
                                    TxJ1939_g(DeviceIdx)(29)(11) = &H0
                                    ' The 1250 ms wait for the first CTS starts now.
                                    State4J1939OrCANOpen(DeviceIdx) = 1
                                    TimeEnterFaultOrWarning(DeviceIdx) = Now
                                    GoTo Next_Device_4Message
                                Case 1
                                    ' Only a slot-3 frame from the transfer's destination is
                                    ' examined; its control byte in field 2 decides what happens,
                                    ' and the PGN in fields 7 to 9 must match Amount_j1939_202070.
                                    If (RxJ1939_g(DeviceIdx)(3)(1) And &H80) = 0 AndAlso RxJ1939_g(DeviceIdx)(3)(0) = Address_j1939_202070(DeviceIdx) Then
                                        PGNInCTS = RxJ1939_g(DeviceIdx)(3)(9)
                                        PGNInCTS = (PGNInCTS << 8) + RxJ1939_g(DeviceIdx)(3)(8)
                                        PGNInCTS = (PGNInCTS << 8) + RxJ1939_g(DeviceIdx)(3)(7)
                                        ' Control byte &HFF with a matching PGN ends the transfer;
                                        ' the frame is consumed and nothing further is sent.
                                        If RxJ1939_g(DeviceIdx)(3)(2) = &HFF Then
                                            If PGNInCTS <> Amount_j1939_202070(DeviceIdx) Then GoTo Continue4_AW_State1_check_Timeout
                                            RxCANFrame_g(DeviceIdx)(3)(0) = &H80000000UI
                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                            RTSActive_202070(DeviceIdx) = False
                                            Exit Select
                                        End If
                                        ' Control byte &H13 with a matching PGN also ends the
                                        ' transfer.
                                        If RxJ1939_g(DeviceIdx)(3)(2) = &H13 Then
                                            If PGNInCTS <> Amount_j1939_202070(DeviceIdx) Then GoTo Continue4_AW_State1_check_Timeout
                                            RxCANFrame_g(DeviceIdx)(3)(0) = &H80000000UI
                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                            RTSActive_202070(DeviceIdx) = False
                                            Exit Select
                                        End If
                                        ' CTS (&H11): field 4 names the next sequence number and
                                        ' field 3 how many packets may follow. A grant of packets
                                        ' 1 and 2 sends them on the next two ticks, then the state
                                        ' returns to 1 for the next CTS.
                                        If RxJ1939_g(DeviceIdx)(3)(2) = &H11 AndAlso PGNInCTS = Amount_j1939_202070(DeviceIdx) Then
                                            RxCANFrame_g(DeviceIdx)(3)(0) = &H80000000UI
                                            ' A CTS naming a sequence number past the last packet
                                            ' ends the transfer on the next tick through the
                                            ' end-of-data branch of state 2.
                                            DataIndex_202070(DeviceIdx) = RxJ1939_g(DeviceIdx)(3)(4)
                                            NumPackage4BAM(DeviceIdx) = RxJ1939_g(DeviceIdx)(3)(3)
                                            State4J1939OrCANOpen(DeviceIdx) = 2
                                            TimeEnterFaultOrWarning(DeviceIdx) = Now
                                            GoTo Next_Device_4Message
                                        End If
' Any other slot-3 frame from the destination stays unread, and only the 1250 ms timeout is
' checked. On expiry the transfer is dropped without a frame, and an unread &HFEEC request starts
' a new one.
Continue4_AW_State1_check_Timeout:
                                        Interval = Now.Subtract(TimeEnterFaultOrWarning(DeviceIdx))
                                        If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 < 1250 Then GoTo Next_Device_4Message
                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                        RTSActive_202070(DeviceIdx) = False
                                        If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                            If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) = 3 Then
                                                iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                                If iTemp = &HFEEC Then
                                                    RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                                    BAMActive_202070(DeviceIdx) = True
                                                    Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                    State4J1939OrCANOpen(DeviceIdx) = 0
                                                    GoTo Next_Device_4Message
                                                End If
                                            End If
                                        ElseIf (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                            If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) = 3 Then
                                                iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                                iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                                If iTemp = &HFEEC Then
                                                    RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                                    RTSActive_202070(DeviceIdx) = True
                                                    Address_j1939_202070(DeviceIdx) = RxJ1939_g(DeviceIdx)(7)(0)
                                                    Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                    State4J1939OrCANOpen(DeviceIdx) = 0
                                                    GoTo Next_Device_4Message
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' No frame from the destination: the same 1250 ms timeout
                                        ' applies, measured from the RTS or the last data frame.
                                        Interval = Now.Subtract(TimeEnterFaultOrWarning(DeviceIdx))
                                        If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 1250 Then
                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                            RTSActive_202070(DeviceIdx) = False
                                            If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                                If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) = 3 Then
                                                    iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                                    If iTemp = &HFEEC Then
                                                        RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                                        BAMActive_202070(DeviceIdx) = True
                                                        Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                                        GoTo Next_Device_4Message
                                                    End If
                                                End If
                                            Else
                                                If (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                                    If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) = 3 Then
                                                        iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                                        iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                                        iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                                        If iTemp = &HFEEC Then
                                                            RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                                            RTSActive_202070(DeviceIdx) = True
                                                            Address_j1939_202070(DeviceIdx) = RxJ1939_g(DeviceIdx)(7)(0)
                                                            Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                                            GoTo Next_Device_4Message
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Else
                                            ' Still within the wait; nothing is sent this tick.
                                            GoTo Next_Device_4Message
                                        End If
                                    End If
                                Case 2
                                    Interval = Now.Subtract(TimeEnterFaultOrWarning(DeviceIdx))
                                    ' Packets remain in the current grant.
                                    If NumPackage4BAM(DeviceIdx) > 0 Then
                                        If DataIndex_202070(DeviceIdx) <= totallen_202070(DeviceIdx) Then
                                            ' Data frame laid out as in the broadcast case but
                                            ' addressed to the destination, with the same &HFF
                                            ' padding rule.
                                            TxJ1939_g(DeviceIdx)(29)(0) = &HEB00
                                            TxJ1939_g(DeviceIdx)(29)(1) = &H1C
                                            TxJ1939_g(DeviceIdx)(29)(2) = Address_j1939_202070(DeviceIdx)
                                            TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                            TxJ1939_g(DeviceIdx)(29)(4) = DataIndex_202070(DeviceIdx)
                                            TxJ1939_g(DeviceIdx)(29)(5) = _
                                                DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 0)
                                            If (DataIndex_202070(DeviceIdx) - 1) * 7 + 2 > TransmitLen_202070(DeviceIdx) Then
                                                TxJ1939_g(DeviceIdx)(29)(6) = &HFF
                                            Else
                                                TxJ1939_g(DeviceIdx)(29)(6) = _
                                                    DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 1)
                                            End If
                                            If (DataIndex_202070(DeviceIdx) - 1) * 7 + 3 > TransmitLen_202070(DeviceIdx) Then
                                                TxJ1939_g(DeviceIdx)(29)(7) = &HFF
                                            Else
                                                TxJ1939_g(DeviceIdx)(29)(7) = _
                                                    DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 2)
                                            End If
                                            If (DataIndex_202070(DeviceIdx) - 1) * 7 + 4 > TransmitLen_202070(DeviceIdx) Then
                                                TxJ1939_g(DeviceIdx)(29)(8) = &HFF
                                            Else
                                                TxJ1939_g(DeviceIdx)(29)(8) = _
                                                    DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 3)
                                            End If
                                            If (DataIndex_202070(DeviceIdx) - 1) * 7 + 5 > TransmitLen_202070(DeviceIdx) Then
                                                TxJ1939_g(DeviceIdx)(29)(9) = &HFF
                                            Else
                                                TxJ1939_g(DeviceIdx)(29)(9) = _
                                                    DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 4)
                                            End If
                                            If (DataIndex_202070(DeviceIdx) - 1) * 7 + 6 > TransmitLen_202070(DeviceIdx) Then
                                                TxJ1939_g(DeviceIdx)(29)(10) = &HFF
                                            Else
                                                TxJ1939_g(DeviceIdx)(29)(10) = _
                                                    DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 5)
                                            End If
                                            If (DataIndex_202070(DeviceIdx) - 1) * 7 + 7 > TransmitLen_202070(DeviceIdx) Then
                                                TxJ1939_g(DeviceIdx)(29)(11) = &HFF
                                            Else
                                                TxJ1939_g(DeviceIdx)(29)(11) = _
                                                    DataBuffer_202070(DeviceIdx, (DataIndex_202070(DeviceIdx) - 1) * 7 + 6)
                                            End If
                                            DataIndex_202070(DeviceIdx) += 1
                                            NumPackage4BAM(DeviceIdx) -= 1
                                        Else
                                            ' Reached when the grant covered more packets than
                                            ' remained: the transfer ends here without waiting for
                                            ' another CTS or &H13, and an unread &HFEEC request
                                            ' can start the next one.
                                            RTSActive_202070(DeviceIdx) = False
                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                            If (RxJ1939_g(DeviceIdx)(6)(1) And &H80) = 0 Then
                                                If (RxJ1939_g(DeviceIdx)(6)(1) And &HF) = 3 Then
                                                    iTemp = RxJ1939_g(DeviceIdx)(6)(4)
                                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(3)
                                                    iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(6)(2)
                                                    If iTemp = &HFEEC Then
                                                        RxCANFrame_g(DeviceIdx)(6)(0) = &H80000000UI
                                                        BAMActive_202070(DeviceIdx) = True
                                                        Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                        State4J1939OrCANOpen(DeviceIdx) = 0
                                                        GoTo Next_Device_4Message
                                                    End If
                                                End If
                                            Else
                                                If (RxJ1939_g(DeviceIdx)(7)(1) And &H80) = 0 Then
                                                    If (RxJ1939_g(DeviceIdx)(7)(1) And &HF) = 3 Then
                                                        iTemp = RxJ1939_g(DeviceIdx)(7)(4)
                                                        iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(3)
                                                        iTemp = (iTemp << 8) + RxJ1939_g(DeviceIdx)(7)(2)
                                                        If iTemp = &HFEEC Then
                                                            RxCANFrame_g(DeviceIdx)(7)(0) = &H80000000UI
                                                            RTSActive_202070(DeviceIdx) = True
                                                            Address_j1939_202070(DeviceIdx) = RxJ1939_g(DeviceIdx)(7)(0)
                                                            Amount_j1939_202070(DeviceIdx) = &HFEEC
                                                            State4J1939OrCANOpen(DeviceIdx) = 0
                                                            GoTo Next_Device_4Message
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            Exit Select
                                        End If
                                    Else
                                        ' Grant used up: back to waiting. A CTS granting 0 packets
                                        ' also lands here one tick after it arrives.
                                        State4J1939OrCANOpen(DeviceIdx) = 1
                                    End If
                                    ' Restarts the 1250 ms timeout from this step.
                                    TimeEnterFaultOrWarning(DeviceIdx) = Now
                                    GoTo Next_Device_4Message
                                Case Else
                                    GoTo Next_Device_4Message
                            End Select
                        End If
                    End If
' Fault and warning summary, sent once per 1000 ms while the device holds its address.
Next_Device:
                    If J1939AddressAllow(DeviceIdx) Then
                        'TransmitTotalFaultWarningQTY
                        Interval = Now().Subtract(TimePrviouslyEnterAddressClaimed(DeviceIdx))
                        ' The interval counts from TimePrviouslyEnterAddressClaimed, and the count
                        ' of active codes is rebuilt from the inputs each time.
                        If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 1000 Then
                            TimePrviouslyEnterAddressClaimed(DeviceIdx) = Now()
                            TotalFaultWarningQTY(DeviceIdx) = 0
                            For j = 0 To ConFigDevice.FaultQty - 1
                                If FaultInput_g(DeviceIdx, j) = True Then TotalFaultWarningQTY(DeviceIdx) += 1
                            Next
                            For j = 0 To ConFigDevice.WarningQty - 1
                                If WarningInput_g(DeviceIdx, j) = True Then TotalFaultWarningQTY(DeviceIdx) += 1
                            Next
                            ' Two or more active codes need a transfer: BAM with &HFECA and 2
                            ' bytes plus 4 per code, so 3 codes give 14 bytes. The announcement is
                            ' built by the code under Check_BAM_202070 on a later tick.
                            If TotalFaultWarningQTY(DeviceIdx) >= 2 Then
                                BAMActive_202070(DeviceIdx) = True
                                Amount_j1939_202070(DeviceIdx) = &HFECA
                                'TotalFaultWarningQTY(DeviceIdx) pre-received for transmission by saving here
                                TransmitLen_202070(DeviceIdx) = 2 + 4 * TotalFaultWarningQTY(DeviceIdx)
                            ElseIf TotalFaultWarningQTY(DeviceIdx) = 0 Then
                                ' No active code: a single &HFECA frame to &HFF carrying 3, &HFF
                                ' and six zero bytes.
                                TxJ1939_g(DeviceIdx)(29)(0) = &HFECA
                                TxJ1939_g(DeviceIdx)(29)(1) = &H18
                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                TxJ1939_g(DeviceIdx)(29)(4) = &H3
                                TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                TxJ1939_g(DeviceIdx)(29)(6) = &H0
                                TxJ1939_g(DeviceIdx)(29)(7) = &H0
                                TxJ1939_g(DeviceIdx)(29)(8) = &H0
                                TxJ1939_g(DeviceIdx)(29)(9) = &H0
                                TxJ1939_g(DeviceIdx)(29)(10) = &H0
                                TxJ1939_g(DeviceIdx)(29)(11) = &H0
                            Else
                                ' Exactly one active code: &H43, &HFF, its four DTC bytes high
                                ' byte first, then &HFF, &HFF. Faults are searched before
                                ' warnings, and the GoTo skips the warning search once a fault is
                                ' found.
                                TxJ1939_g(DeviceIdx)(29)(0) = &HFECA
                                TxJ1939_g(DeviceIdx)(29)(1) = &H18
                                TxJ1939_g(DeviceIdx)(29)(2) = &HFF
                                TxJ1939_g(DeviceIdx)(29)(3) = &H8
                                TxJ1939_g(DeviceIdx)(29)(4) = &H43
                                TxJ1939_g(DeviceIdx)(29)(5) = &HFF
                                For j = 0 To ConFigDevice.FaultQty - 1
                                    If FaultInput_g(DeviceIdx, j) = True Then
                                        TxJ1939_g(DeviceIdx)(29)(6) = (ConFigDevice.FaultDTC(j) >> 24) And &HFFUI
                                        TxJ1939_g(DeviceIdx)(29)(7) = (ConFigDevice.FaultDTC(j) >> 16) And &HFFUI
                                        TxJ1939_g(DeviceIdx)(29)(8) = (ConFigDevice.FaultDTC(j) >> 8) And &HFFUI
                                        TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.FaultDTC(j) And &HFFUI
                                        GoTo PayloadPhase4TransmitTotalDTC
                                    End If
                                Next
                                For j = 0 To ConFigDevice.WarningQty - 1
                                    If WarningInput_g(DeviceIdx, j) = True Then
                                        TxJ1939_g(DeviceIdx)(29)(6) = (ConFigDevice.WarningDTC(j) >> 24) And &HFFUI
                                        TxJ1939_g(DeviceIdx)(29)(7) = (ConFigDevice.WarningDTC(j) >> 16) And &HFFUI
                                        TxJ1939_g(DeviceIdx)(29)(8) = (ConFigDevice.WarningDTC(j) >> 8) And &HFFUI
                                        TxJ1939_g(DeviceIdx)(29)(9) = ConFigDevice.WarningDTC(j) And &HFFUI
                                        Exit For
                                    End If
                                Next
PayloadPhase4TransmitTotalDTC:
                                TxJ1939_g(DeviceIdx)(29)(10) = &HFF
                                TxJ1939_g(DeviceIdx)(29)(11) = &HFF
                            End If
                        End If
                    End If
                End If
' Every device path that does not end in Continue For arrives here.
Next_Device_4Message:
                ' Periodic sending is suspended while the device holds no address.
                If J1939AddressAllow(DeviceIdx) Then
                    'SAE J1939-21
                    For j = 0 To ConFigDevice.PGNQty(DeviceIdx) - 1
                        Interval = Now().Subtract(TimePrviouslyEnterPGN(DeviceIdx, j))
                        ' Rate 0 means the PGN goes out only on request. Otherwise it is sent on
                        ' the first tick at least PGNRate ms after the last send, and the timer
                        ' restarts from that moment, so the real gap is the rate rounded up to
                        ' whole ticks: a 100 ms rate with a 30 ms tick gives 120 ms.
                        If ConFigDevice.PGNRate(DeviceIdx, j) = 0 Then
                        ElseIf Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= ConFigDevice.PGNRate(DeviceIdx, j) Then
                            TimePrviouslyEnterPGN(DeviceIdx, j) = Now()
                            ' Periodic sends go to &HFF, while requested ones above go to the
                            ' requester when the request was addressed.
                            TransmitPhysicalPGN(DeviceIdx, j, &HFF)
                        End If
                    Next
                End If
            Next
            ' Staged frames of all devices are copied into TxCANFrame_g and sent only after every
            ' device has been processed.
            putTxJ1939_g_TxCANOpen_g_Into_TxCANFrame_g()
            CANTransmitFrom_TxCANFrame_g()
            PrepareOutPut4ExternalAPP()
            ' Staging slots are cleared last, after the frames staged in this tick have been
            ' copied and sent.
            For DeviceIdx = 0 To ConFigDevice.DeviceQty - 1
                clearTransmit_g(DeviceIdx)
            Next
        Else
            ' CANopen branch. i is a device index in the housekeeping loops and a byte or device
            ' counter inside the DeviceIdx loop further down.
            Dim i, j As Integer
            Dim DeviceIdx As Integer
            ' Recomputed every tick: True when any device is outside state 5 or in the middle of a
            ' segmented upload. Sync_Disable_Temporal_old remembers the sync setting last applied,
            ' and the Enable_Sync_RxWD(True) calls below act only when the two differ, this flag
            ' is False and TPDO_Sync is True.
            Sync_Disable_Temporal = False
            For i = 0 To ConFigDevice.DeviceQty - 1
                If State4J1939OrCANOpen(i) <> 5 OrElse SDOSegmentState(i) <> 0 Then
                    Sync_Disable_Temporal = True
                    Exit For
                End If
            Next
            For i = 0 To ConFigDevice.DeviceQty - 1
                ' First tick in CANopen: TPDO timers start now, and RPDO sync counters and latches
                ' are cleared.
                If FirstTimeEnterJ1939OrCANOpen(i) Then
                    For j = 0 To ConFigDevice.TPDOQty(i) - 1
                        TimePrviouslyEnterPGN(i, j) = Now()
                    Next
                    For j = 0 To ConFigDevice.RPDOQty(i) - 1
                        RPDO_SyncCounter(i, j) = 0
                        RPDO_ComingLatched4Sync(i, j) = False
                    Next
                    FirstTimeEnterJ1939OrCANOpen(i) = False
                End If
                ' Debug(0 to 31) go to manufacturer entries 1 to 32 as integers and DebugSng(0 to
                ' 31) to entries 34 to 65 as singles; entry 33 is not written.
                For j = 1 To 32
                    OD4Mfg(i, j).Value4Integer = Me.Debug(j - 1)
                Next
                For j = 34 To 65
                    OD4Mfg(i, j).Value4Single = DebugSng(j - 34)
                Next
                ' Fields 2 to 10 of each TPDO are saved before setTPDOValue refreshes them, so the
                ' change tests later in this tick compare the new payload with the previous
                ' tick's.
                For j = 0 To ConFigDevice.TPDOQty(i) - 1
                    TxCANOpen_g_old(i)(j + 3)(2) = TxCANOpen_g(i)(j + 3)(2)
                    TxCANOpen_g_old(i)(j + 3)(3) = TxCANOpen_g(i)(j + 3)(3)
                    TxCANOpen_g_old(i)(j + 3)(4) = TxCANOpen_g(i)(j + 3)(4)
                    TxCANOpen_g_old(i)(j + 3)(5) = TxCANOpen_g(i)(j + 3)(5)
                    TxCANOpen_g_old(i)(j + 3)(6) = TxCANOpen_g(i)(j + 3)(6)
                    TxCANOpen_g_old(i)(j + 3)(7) = TxCANOpen_g(i)(j + 3)(7)
                    TxCANOpen_g_old(i)(j + 3)(8) = TxCANOpen_g(i)(j + 3)(8)
                    TxCANOpen_g_old(i)(j + 3)(9) = TxCANOpen_g(i)(j + 3)(9)
                    TxCANOpen_g_old(i)(j + 3)(10) = TxCANOpen_g(i)(j + 3)(10)
                    setTPDOValue(i, j)
                Next
                ' Warnings are scanned from the highest index down and acted on only at edges
                ' against WarningInput_old_g, which is updated only when an edge is handled.
                If ConFigDevice.WarningQty > 0 Then
                    For j = ConFigDevice.WarningQty - 1 To 0 Step -1
                        If WarningInput_g(i, j) = True AndAlso WarningInput_old_g(i, j) = False Then
                            ' A warning goes on the stack with bit 7 set, while faults below go on
                            ' as their plain index. Slot 2 then carries eight bytes: the DTC's low
                            ' 16 bits low byte first, the warning register and five zeros.
                            push_FaultWarnings(i, j Or &H80)
                            TxCANOpen_g(i)(2)(2) = &H8
                            TxCANOpen_g(i)(2)(3) = ConFigDevice.WarningDTC(j) And &HFFUI
                            TxCANOpen_g(i)(2)(4) = ConFigDevice.WarningDTC(j) >> 8 And &HFFUI
                            TxCANOpen_g(i)(2)(5) = ConFigDevice.WarningRegister(j)
                            TxCANOpen_g(i)(2)(6) = 0
                            TxCANOpen_g(i)(2)(7) = 0
                            TxCANOpen_g(i)(2)(8) = 0
                            TxCANOpen_g(i)(2)(9) = 0
                            TxCANOpen_g(i)(2)(10) = 0
                            WarningInput_old_g(i, j) = WarningInput_g(i, j)
                        ElseIf WarningInput_g(i, j) = False AndAlso WarningInput_old_g(i, j) = True Then
                            ' A cleared warning leaves the stack, and slot 2 announces it with a
                            ' zero code but the warning's register.
                            RemoveFaultWarning(i, j Or &H80)
                            TxCANOpen_g(i)(2)(2) = &H8
                            TxCANOpen_g(i)(2)(3) = 0
                            TxCANOpen_g(i)(2)(4) = 0
                            TxCANOpen_g(i)(2)(5) = ConFigDevice.WarningRegister(j)
                            TxCANOpen_g(i)(2)(6) = 0
                            TxCANOpen_g(i)(2)(7) = 0
                            TxCANOpen_g(i)(2)(8) = 0
                            TxCANOpen_g(i)(2)(9) = 0
                            TxCANOpen_g(i)(2)(10) = 0
                            WarningInput_old_g(i, j) = WarningInput_g(i, j)
                        End If
                    Next
                End If
                ' Faults are scanned after warnings and write the same slot 2, so when several
                ' edges occur in one tick the frame keeps the last one handled: the lowest-indexed
                ' changed fault, or if no fault changed, the lowest-indexed changed warning. Every
                ' edge still reaches the stack.
                If ConFigDevice.FaultQty > 0 Then
                    For j = ConFigDevice.FaultQty - 1 To 0 Step -1
                        If FaultInput_g(i, j) = True AndAlso FaultInput_old_g(i, j) = False Then
                            push_FaultWarnings(i, j)
                            TxCANOpen_g(i)(2)(2) = &H8
                            TxCANOpen_g(i)(2)(3) = ConFigDevice.FaultDTC(j) And &HFFUI
                            TxCANOpen_g(i)(2)(4) = ConFigDevice.FaultDTC(j) >> 8 And &HFFUI
                            TxCANOpen_g(i)(2)(5) = ConFigDevice.FaultRegister(j)
                            TxCANOpen_g(i)(2)(6) = 0
                            TxCANOpen_g(i)(2)(7) = 0
                            TxCANOpen_g(i)(2)(8) = 0
                            TxCANOpen_g(i)(2)(9) = 0
                            TxCANOpen_g(i)(2)(10) = 0
                            FaultInput_old_g(i, j) = FaultInput_g(i, j)
                        ElseIf FaultInput_g(i, j) = False AndAlso FaultInput_old_g(i, j) = True Then
                            RemoveFaultWarning(i, j)
                            TxCANOpen_g(i)(2)(2) = &H8
                            TxCANOpen_g(i)(2)(3) = 0
                            TxCANOpen_g(i)(2)(4) = 0
                            TxCANOpen_g(i)(2)(5) = ConFigDevice.FaultRegister(j)
                            TxCANOpen_g(i)(2)(6) = 0
                            TxCANOpen_g(i)(2)(7) = 0
                            TxCANOpen_g(i)(2)(8) = 0
                            TxCANOpen_g(i)(2)(9) = 0
                            TxCANOpen_g(i)(2)(10) = 0
                            FaultInput_old_g(i, j) = FaultInput_g(i, j)
                        End If
                    Next
                End If
                ' The OD error entries are rewritten only when the stack height changes.
                If TopOfFaultWarningStack_old(i) <> TopOfFaultWarningStack(i) Then
                    TopOfFaultWarningStack_old(i) = TopOfFaultWarningStack(i)
                    If TopOfFaultWarningStack(i) > 0 Then
                        Dim ErrorRegister As Byte
                        Dim ErrorCounter As Byte
                        ' The newest entry sits at TopOfFaultWarningStack - 1. Bit 7 clear marks a
                        ' fault index; a set bit marks a warning, whose entry is masked with
                        ' PRE_OPERATION_CANOPEN before it indexes the warning tables.
                        If (FaultWarningStack(i, TopOfFaultWarningStack(i) - 1) And &H80) = 0 Then
                            ErrorRegister = ConFigDevice.FaultRegister(FaultWarningStack(i, TopOfFaultWarningStack(i) - 1))
                        Else
                            ErrorRegister = ConFigDevice.WarningRegister(FaultWarningStack(i, TopOfFaultWarningStack(i) - 1) And PRE_OPERATION_CANOPEN)
                        End If
                        OD4CommunicationProfile(i, 1).Value4Integer = ErrorRegister
                        ' At most four codes are listed, newest first from entry 3: a stack of 6
                        ' fills entries 3 to 6 from stack positions 5, 4, 3 and 2.
                        ErrorCounter = IIf(TopOfFaultWarningStack(i) >= 4, 4, TopOfFaultWarningStack(i))
                        OD4CommunicationProfile(i, 2).Value4Integer = ErrorCounter
                        For j = 0 To ErrorCounter - 1
                            Dim Dtc As UInt32
                            If (FaultWarningStack(i, TopOfFaultWarningStack(i) - 1 - j) And &H80) = 0 Then
                                Dtc = ConFigDevice.FaultDTC(FaultWarningStack(i, TopOfFaultWarningStack(i) - 1 - j))
                            Else
                                Dtc = ConFigDevice.WarningDTC(FaultWarningStack(i, TopOfFaultWarningStack(i) - 1 - j) And PRE_OPERATION_CANOPEN)
                            End If
                            OD4CommunicationProfile(i, 3 + j).Value4Integer = Dtc
                        Next
                    Else
                        ' Empty stack: register and count become 0, while entries 3 and above keep
                        ' their previous values.
                        OD4CommunicationProfile(i, 1).Value4Integer = 0
                        OD4CommunicationProfile(i, 2).Value4Integer = 0
                    End If
                End If
            Next
            ' Starts at 3 so the first tick refreshes; afterwards open OD_Communication child
            ' windows are refreshed on every fourth tick.
            Static iRefresh As Integer = 3
            iRefresh += 1
            If iRefresh = 4 Then
                iRefresh = 0
                Dim AryFormOD As Form
                For Each AryFormOD In Me.MdiChildren
                    If AryFormOD.GetType Is GetType(OD_Communication) Then
                        DirectCast(AryFormOD, OD_Communication).updataMfgRealTimeOD()
                    End If
                Next AryFormOD
            End If
            ' Per device, the NMT command is handled first, so a state change takes effect before
            ' this tick's SDO and heartbeat handling in the Select below.
            For DeviceIdx = 0 To ConFigDevice.DeviceQty - 1
                Data4Tx = Data4Tx_Dev(DeviceIdx)
                Index_4Rx = Index_4Rx_Dev(DeviceIdx)
                SubIndex_4Rx = SubIndex_4Rx_Dev(DeviceIdx)
                SDOLastTime = SDOLastTime_Dev(DeviceIdx)
                '0x0700+Node-ID (0x000 - 0x07f)  bit7 of byte0 set to 1
                If (RxCANOpen_g(DeviceIdx)(3)(0) And &H80) = 0 Then
                    ' Slot 3 holds NMT commands. Both the raw frame slot and bit 7 of field 0 are
                    ' marked, so a command is acted on once.
                    RxCANFrame_g(DeviceIdx)(3)(0) = &H80000000UI
                    RxCANOpen_g(DeviceIdx)(3)(0) = RxCANOpen_g(DeviceIdx)(3)(0) Or &H80
                    ' The low five bits of field 0 must equal 2; field 2 selects the node (0 for
                    ' all nodes, otherwise this device's NodeID) and field 1 is the command.
                    If (RxCANOpen_g(DeviceIdx)(3)(0) And &H1F) = &H2 Then
                        If (RxCANOpen_g(DeviceIdx)(3)(2) = 0) OrElse (RxCANOpen_g(DeviceIdx)(3)(2) = ConFigDevice.NodeID(DeviceIdx)) Then
                            If RxCANOpen_g(DeviceIdx)(3)(1) = &H1 Then
                                'Start Remote Node - enter OPERATIONAL
                                State4J1939OrCANOpen(DeviceIdx) = 5
                                ' Transition work runs only when the state differs from
                                ' State4J1939OrCANOpen_old, so a repeated command only sets the
                                ' state again.
                                If State4J1939OrCANOpen_old(DeviceIdx) <> State4J1939OrCANOpen(DeviceIdx) Then
                                    For j = 0 To ConFigDevice.TPDOQty(DeviceIdx) - 1
                                        ' Byte 3 of each saved payload is forced to differ from
                                        ' the current one (0 gives 1, 10 gives 9), so every
                                        ' pending hardware TPDO below counts as changed and its
                                        ' data is loaded into its watchdog on entry.
                                        TxCANOpen_g_old(DeviceIdx)(j + 3)(3) = IIf(TxCANOpen_g(DeviceIdx)(j + 3)(3) = 0, 1, TxCANOpen_g(DeviceIdx)(j + 3)(3) - 1)
                                    Next
                                    ' Hardware PDOs are enabled before their payloads are loaded.
                                    Enable_HW_PDO(DeviceIdx, True)
                                    For j = 0 To ConFigDevice.TPDOQty(DeviceIdx) - 1
                                        If ConFigDevice.TPDOWithHW(DeviceIdx, j) = True Then
                                            ' Field 2: bit 7 clear means the TPDO is pending, and
                                            ' the low nibble is its data length, capped at 8.
                                            If (TxCANOpen_g(DeviceIdx)(j + 3)(2) And &H80) = 0 Then
                                                Dim Dlc As Byte
                                                Dlc = TxCANOpen_g(DeviceIdx)(j + 3)(2) And &HFUI
                                                If Dlc >= 8 Then Dlc = 8
                                                Dim bTemp As Boolean = False
                                                If Dlc > 0 Then
                                                    For i = 0 To Dlc - 1
                                                        If TxCANOpen_g(DeviceIdx)(j + 3)(3 + i) <> TxCANOpen_g_old(DeviceIdx)(j + 3)(3 + i) Then
                                                            bTemp = True
                                                            Exit For
                                                        End If
                                                    Next
                                                    If bTemp Then
                                                        Dim TPDOData() As Byte
                                                        ' The watchdog always receives eight bytes; those
                                                        ' beyond the data length stay 0.
                                                        ReDim TPDOData(7)
                                                        For i = 0 To Dlc - 1
                                                            TPDOData(i) = TxCANOpen_g(DeviceIdx)(j + 3)(3 + i)
                                                        Next
                                                        CanCtrl1.SetTxWatchdogV_Sync(TPDO_HW_TxWatchdogNo(DeviceIdx, j), TPDOData)
                                                    End If
                                                End If
                                            End If
                                            ' Bit 7 is set on every hardware TPDO so the software
                                            ' scheduler below does not send it as well.
                                            TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                                        End If
                                    Next
                                    ' The current sync setting is recorded as applied at this
                                    ' transition.
                                    Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                    Dim Data() As Byte
                                    ReDim Data(0)
                                    Data(0) = 5
                                    ' The heartbeat watchdog receives the new state: 5 here, 4 for
                                    ' stop and PRE_OPERATION_CANOPEN for the other three commands.
                                    CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                                    State4J1939OrCANOpen_old(DeviceIdx) = State4J1939OrCANOpen(DeviceIdx)
                                End If
                            ElseIf RxCANOpen_g(DeviceIdx)(3)(1) = &H2 Then
                                'Stop Remote Node - enter STOP
                                State4J1939OrCANOpen(DeviceIdx) = 4
                                ' Stop: hardware TPDOs off and heartbeat 4; SDO requests are not
                                ' served in this state.
                                If State4J1939OrCANOpen_old(DeviceIdx) <> State4J1939OrCANOpen(DeviceIdx) Then
                                    'Disable TPDO/ TPDO with HW watchdog.
                                    Enable_HW_PDO(DeviceIdx, False)
                                    Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                    Dim Data() As Byte
                                    ReDim Data(0)
                                    Data(0) = 4
                                    CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                                    State4J1939OrCANOpen_old(DeviceIdx) = State4J1939OrCANOpen(DeviceIdx)
                                End If
                            ElseIf RxCANOpen_g(DeviceIdx)(3)(1) = &H80 Then
                                'ENTER PRE-OPERATIONAL: ALL PDOs DISABLED
                                'PDO Communication parameters and PDO mapping parameters MAY be changed in PRE-OPERATIONAL only!
                                State4J1939OrCANOpen(DeviceIdx) = PRE_OPERATION_CANOPEN
                                ' Pre-operational: hardware TPDOs off. Only this state and state 5
                                ' serve SDO requests below.
                                If State4J1939OrCANOpen_old(DeviceIdx) <> State4J1939OrCANOpen(DeviceIdx) Then
                                    Enable_HW_PDO(DeviceIdx, False)
                                    Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                    Dim Data() As Byte
                                    ReDim Data(0)
                                    Data(0) = PRE_OPERATION_CANOPEN
                                    CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                                    State4J1939OrCANOpen_old(DeviceIdx) = State4J1939OrCANOpen(DeviceIdx)
                                End If
                            ElseIf RxCANOpen_g(DeviceIdx)(3)(1) = &H81 Then
                                'RESET NODE
                                State4J1939OrCANOpen(DeviceIdx) = PRE_OPERATION_CANOPEN
                                ' Reset node is handled exactly like the pre-operational command;
                                ' no OD values are reloaded here.
                                If State4J1939OrCANOpen_old(DeviceIdx) <> State4J1939OrCANOpen(DeviceIdx) Then
                                    Enable_HW_PDO(DeviceIdx, False)
                                    Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                    Dim Data() As Byte
                                    ReDim Data(0)
                                    Data(0) = PRE_OPERATION_CANOPEN
                                    CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                                    State4J1939OrCANOpen_old(DeviceIdx) = State4J1939OrCANOpen(DeviceIdx)
                                End If
                            ElseIf RxCANOpen_g(DeviceIdx)(3)(1) = &H82 Then
                                'RESET COMMUNICATION
                                State4J1939OrCANOpen(DeviceIdx) = PRE_OPERATION_CANOPEN
                                ' Reset communication likewise only switches to the
                                ' pre-operational state.
                                If State4J1939OrCANOpen_old(DeviceIdx) <> State4J1939OrCANOpen(DeviceIdx) Then
                                    Enable_HW_PDO(DeviceIdx, False)
                                    Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                    Dim Data() As Byte
                                    ReDim Data(0)
                                    Data(0) = PRE_OPERATION_CANOPEN
                                    CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                                    State4J1939OrCANOpen_old(DeviceIdx) = State4J1939OrCANOpen(DeviceIdx)
                                End If
                            End If
                        End If
                    End If
                End If
                'NMT Slave State Machin
                Select Case State4J1939OrCANOpen(DeviceIdx)
                    ' State 0: nothing is done, not even a heartbeat refresh.
                    Case 0
                    ' Pre-operational: bus reconfiguration and sync re-enable first, then the SDO
                    ' server, then the heartbeat refresh.
                    Case PRE_OPERATION_CANOPEN
                        ' Reconfiguration and sync changes are considered only while this device
                        ' has no segmented upload running.
                        If SDOSegmentState(DeviceIdx) = 0 Then
                            ' All devices idle, written out for one to four devices; with more
                            ' than four devices none of the terms matches and the Else branch
                            ' runs.
                            If (ConFigDevice.DeviceQty = 1) OrElse
                                (ConFigDevice.DeviceQty = 2 AndAlso SDOSegmentState(0) = 0 AndAlso SDOSegmentState(1) = 0) OrElse
                                (ConFigDevice.DeviceQty = 3 AndAlso SDOSegmentState(0) = 0 AndAlso SDOSegmentState(1) = 0 AndAlso SDOSegmentState(2) = 0) OrElse
                                (ConFigDevice.DeviceQty = 4 AndAlso SDOSegmentState(0) = 0 AndAlso SDOSegmentState(1) = 0 AndAlso SDOSegmentState(2) = 0 AndAlso SDOSegmentState(3) = 0) Then
                                'In addition, Re-configure canbus, SDOIdele_need_ReConfigCANbus, changed by SDO command
                                If SDOIdele_need_ReConfigCANbus Then
                                    ' A written object asked for bus reconfiguration. It is
                                    ' applied only when no device is mid-upload, so no segmented
                                    ' transfer is cut off. The controller is closed,
                                    ' reinitialised, reset, given 20 ms, loaded with every
                                    ' device's current heartbeat value and reopened.
                                    SDOIdele_need_ReConfigCANbus = False
                                    CanCtrl1.Close()
                                    Init_CANOpen()
                                    If Sync_Disable_Temporal_old <> Sync_Disable_Temporal Then
                                        If Sync_Disable_Temporal = False Then
                                            If TPDO_Sync = True Then
                                                Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                                'Sync Enable
                                                CanCtrl1.RxWatchdog0Enable = True
                                                ' Sync reception is switched on directly on the
                                                ' controller because it was just reinitialised.
                                                CanCtrl1.SetRxSync(0, True)
                                            End If
                                        End If
                                    End If
                                    CanCtrl1.ResetMCU()
                                    ' Thread.Sleep holds the calling thread for 20 ms after the
                                    ' controller reset, before the watchdogs are loaded.
                                    Thread.Sleep(20)
                                    Dim HBData() As Byte
                                    ReDim HBData(0)
                                    ' Heartbeats of all devices are reloaded with their current
                                    ' states, not only this device's.
                                    For i = 0 To ConFigDevice.DeviceQty - 1
                                        HBData(0) = State4J1939OrCANOpen(i)
                                        CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(i), HBData)
                                    Next
                                    CanCtrl1.Open()
                                ElseIf (Sync_Disable_Temporal_old <> Sync_Disable_Temporal) Then
                                    If Sync_Disable_Temporal = False Then
                                        If TPDO_Sync = True Then
                                            Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                            '            changed on 01/08/2016
                                            '            Sync Enable, Done by Default
                                            Enable_Sync_RxWD(True)
                                        End If
                                    End If
                                End If
                            Else
                                'Enable Sync
                                If (Sync_Disable_Temporal_old <> Sync_Disable_Temporal) Then
                                    ' Another device is mid-upload, so reconfiguration waits and
                                    ' only the sync re-enable is considered.
                                    If Sync_Disable_Temporal = False Then
                                        If TPDO_Sync = True Then
                                            Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                            'Sync Enable
                                            Enable_Sync_RxWD(True)
                                        End If
                                    End If
                                End If
                            End If
                            'SDO - Server. Slave node as a Server to follow SDO from other CANOpen Client
                            If (RxCANOpen_g(DeviceIdx)(0)(0) And &H9F) = 8 Then
                                'check Byte 0,  1001xxxx = Request Download SDO (Client -> Server); Node-ID = 8
                                RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                                RxCANOpen_g(DeviceIdx)(0)(0) = RxCANOpen_g(DeviceIdx)(0)(0) Or &H80
                                ' Mask &HE2 keeps bits 7 to 5 and bit 1 of the command byte, so
                                ' &H22 matches every expedited download whatever its size bits.
                                If (RxCANOpen_g(DeviceIdx)(0)(1) And &HE2) = &H22 Then
                                    'check command specifier byte 1
                                    'Initiate SDO Download Request; expedited, size indicated; cs = 1
                                    Dim Sizeus As Byte = 4
                                    'Check bit 0 (e = 1) to see if data size is indicated.
                                    If (RxCANOpen_g(DeviceIdx)(0)(1) And &H1) = &H1 Then
                                        ' Bit 0 set means the size is stated: size = 4 minus bits
                                        ' 3 and 2. Command &H2B gives (&H2B >> 2) And 3 = 2, so 2
                                        ' bytes; &H2F gives 1 byte and &H23 gives 4. Without bit 0
                                        ' the size stays 4.
                                        Sizeus = 4 - ((RxCANOpen_g(DeviceIdx)(0)(1) >> 2) And &H3)
                                    End If
                                    Dim Index As UInt16
                                    ' The index arrives low byte first in fields 2 and 3, the
                                    ' subindex in field 4.
                                    Index = RxCANOpen_g(DeviceIdx)(0)(3)
                                    Index = (Index << 8) + RxCANOpen_g(DeviceIdx)(0)(2)
                                    Dim subINdex As Byte
                                    subINdex = RxCANOpen_g(DeviceIdx)(0)(4)
                                    Dim WriteData As UInt32
                                    ' Data bytes from field 5 on are assembled low byte first, up
                                    ' to the stated size; unused high bytes stay 0.
                                    Select Case Sizeus
                                        Case 1
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(5)
                                        Case 2
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(6)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                        Case 3
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(7)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(6)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                        Case 4
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(8)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(7)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(6)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                    End Select
                                    ' A refused write gets no response frame. The last argument is
                                    ' the flag the reconfiguration block above tests on later
                                    ' ticks.
                                    If isODWriteable(DeviceIdx, Index, subINdex, WriteData, SDOIdele_need_ReConfigCANbus) Then
                                        ' While an SDO response goes out, sync reception is
                                        ' switched off once, guarded by Sync_Disable_Temporal_old.
                                        ' It is switched back on by an Enable_Sync_RxWD(True) call
                                        ' on a later tick when every device is operational and
                                        ' idle and TPDO_Sync is True.
                                        Sync_Disable_Temporal = True
                                        If Sync_Disable_Temporal_old = False Then
                                            Enable_Sync_RxWD(False)
                                            Sync_Disable_Temporal_old = True
                                        End If
                                        TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                        ' Response in slot 1: command &H62, the index and subindex
                                        ' echoed, four zero bytes.
                                        TxCANOpen_g(DeviceIdx)(1)(3) = &H62
                                        TxCANOpen_g(DeviceIdx)(1)(4) = Index And &HFF
                                        TxCANOpen_g(DeviceIdx)(1)(5) = (Index >> 8) And &HFF
                                        TxCANOpen_g(DeviceIdx)(1)(6) = subINdex
                                        TxCANOpen_g(DeviceIdx)(1)(7) = &H0
                                        TxCANOpen_g(DeviceIdx)(1)(8) = &H0
                                        TxCANOpen_g(DeviceIdx)(1)(9) = &H0
                                        TxCANOpen_g(DeviceIdx)(1)(10) = &H0
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HE2) = &H42 Then
                                    'Initiate SDO upload request - cs = 2, Expedited, size indicated
                                    Dim Sizeus As Byte = 4
                                    'Check bit 0 (e = 1) to see if data size is indicated.
                                    If (RxCANOpen_g(DeviceIdx)(0)(1) And &H1) = &H1 Then
                                        Sizeus = 4 - ((RxCANOpen_g(DeviceIdx)(0)(1) >> 2) And &H3)
                                    End If
                                    ' Expedited upload: answered only when the object is readable
                                    ' and at most four bytes long; a larger object gets no reply
                                    ' to this request.
                                    Dim Data_Size As Byte
                                    Dim isStringType As Boolean
                                    Dim strTemp As String = ""
                                    Dim Index As UInt16
                                    Index = RxCANOpen_g(DeviceIdx)(0)(3)
                                    Index = (Index << 8) + RxCANOpen_g(DeviceIdx)(0)(2)
                                    Dim subINdex As Byte
                                    subINdex = RxCANOpen_g(DeviceIdx)(0)(4)
                                    Dim DataIn4Byte As UInt32
                                    If isODReadable(DeviceIdx, Index, subINdex, DataIn4Byte, strTemp, Data_Size, isStringType) Then
                                        If Data_Size <= 4 Then
                                            Sync_Disable_Temporal = True
                                            If Sync_Disable_Temporal_old = False Then
                                                Enable_Sync_RxWD(False)
                                                Sync_Disable_Temporal_old = True
                                            End If
                                            Dim ReadData(3) As Byte
                                            ' A string contributes the character codes of its
                                            ' first characters and a number its bytes low byte
                                            ' first; bytes beyond Data_Size stay 0.
                                            If isStringType Then
                                                ReadData(0) = AscW(strTemp(0))
                                                If Data_Size >= 2 Then ReadData(1) = AscW(strTemp(1))
                                                If Data_Size >= 3 Then ReadData(2) = AscW(strTemp(2))
                                                If Data_Size >= 4 Then ReadData(3) = AscW(strTemp(3))
                                            Else
                                                'Split 4 byte into 4 single byte
                                                ReadData(0) = (DataIn4Byte) And &HFFUI
                                                If Data_Size >= 2 Then ReadData(1) = (DataIn4Byte >> 8) And &HFFUI
                                                If Data_Size >= 3 Then ReadData(2) = (DataIn4Byte >> 16) And &HFFUI
                                                If Data_Size >= 4 Then ReadData(3) = (DataIn4Byte >> 24) And &HFFUI
                                            End If
                                            TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                            ' Command byte 67 (&H43) plus the unused byte count in
                                            ' bits 3 and 2: 4 bytes give &H43, 2 bytes &H4B, 1
                                            ' byte &H4F.
                                            TxCANOpen_g(DeviceIdx)(1)(3) = 67 + ((4 - Data_Size) << 2)
                                            TxCANOpen_g(DeviceIdx)(1)(4) = Index And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(5) = (Index >> 8) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(6) = subINdex
                                            TxCANOpen_g(DeviceIdx)(1)(7) = ReadData(0)
                                            TxCANOpen_g(DeviceIdx)(1)(8) = ReadData(1)
                                            TxCANOpen_g(DeviceIdx)(1)(9) = ReadData(2)
                                            TxCANOpen_g(DeviceIdx)(1)(10) = ReadData(3)
                                        End If
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HE2) = &H40 Then
                                    'Initiate SDO upload request, Segmented
                                    Dim TotalSizeus As UInt32
                                    ' Segmented upload request: fields 5 to 8, low byte first, are
                                    ' read as the size the client asks for; a size of 0 gets no
                                    ' reply.
                                    TotalSizeus = RxCANOpen_g(DeviceIdx)(0)(8)
                                    TotalSizeus = (TotalSizeus << 8) + RxCANOpen_g(DeviceIdx)(0)(7)
                                    TotalSizeus = (TotalSizeus << 8) + RxCANOpen_g(DeviceIdx)(0)(6)
                                    TotalSizeus = (TotalSizeus << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                    Dim Data_Size As Byte
                                    Dim isStringType As Boolean
                                    Dim strTemp As String = ""
                                    ' Index and subindex are kept in the device's statics so that
                                    ' the segment requests, aborts and timeouts that follow can be
                                    ' matched against them.
                                    Index_4Rx = RxCANOpen_g(DeviceIdx)(0)(3)
                                    Index_4Rx = (Index_4Rx << 8) + RxCANOpen_g(DeviceIdx)(0)(2)
                                    SubIndex_4Rx = RxCANOpen_g(DeviceIdx)(0)(4)
                                    Dim DataIn4Byte As UInt32
                                    If TotalSizeus > 0 Then
                                        If isODReadable(DeviceIdx, Index_4Rx, SubIndex_4Rx, DataIn4Byte, strTemp, Data_Size, isStringType) Then
                                            Sync_Disable_Temporal = True
                                            If Sync_Disable_Temporal_old = False Then
                                                Enable_Sync_RxWD(False)
                                                Sync_Disable_Temporal_old = True
                                            End If
                                            ' The transfer length is the smaller of the asked size
                                            ' and the object's size: asking 20 of a 17-byte string
                                            ' gives 17, while asking 5 gives 5 and only the first
                                            ' five characters are sent.
                                            If Data_Size <= TotalSizeus Then TotalSizeus = Data_Size
                                            ' Data4Tx is replaced for this device, and the copy
                                            ' stored at the end of the iteration keeps it for the
                                            ' segment requests on later ticks.
                                            ReDim Data4Tx(TotalSizeus - 1)
                                            If isStringType Then
                                                For j = 0 To strTemp.Length - 1
                                                    ' Characters past the transfer length are skipped; a
                                                    ' string shorter than the length leaves the
                                                    ' remaining bytes at 0.
                                                    If (j < TotalSizeus) Then Data4Tx(j) = AscW(strTemp(j))
                                                Next
                                            Else
                                                ' A numeric object fills at most four bytes; any
                                                ' further bytes stay 0.
                                                Data4Tx(0) = (DataIn4Byte) And &HFFUI
                                                If TotalSizeus >= 2 Then Data4Tx(1) = (DataIn4Byte >> 8) And &HFFUI
                                                If TotalSizeus >= 3 Then Data4Tx(2) = (DataIn4Byte >> 16) And &HFFUI
                                                If TotalSizeus >= 4 Then Data4Tx(3) = (DataIn4Byte >> 24) And &HFFUI
                                            End If
                                            TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                            'Response - Initiate SDO Upload Response
                                            'cs = 2	Index	Subindex	Size of data to be transmitted (Byte 0 to 3).
                                            TxCANOpen_g(DeviceIdx)(1)(3) = &H41
                                            TxCANOpen_g(DeviceIdx)(1)(4) = Index_4Rx And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(5) = (Index_4Rx >> 8) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(6) = SubIndex_4Rx
                                            TxCANOpen_g(DeviceIdx)(1)(7) = TotalSizeus And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(8) = (TotalSizeus >> 8) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(9) = (TotalSizeus >> 16) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(10) = (TotalSizeus >> 24) And &HFFUI
                                            ' From now on only segment requests, aborts and the
                                            ' timeout are handled for this device until the state
                                            ' returns to 0.
                                            SDOSegmentState(DeviceIdx) = 1
                                            SDOLastTime = Now
                                        End If
                                    End If
                                End If
                            End If
                        ElseIf (SDOSegmentState(DeviceIdx) Mod 2) = 1 Then
                            ' Odd state: the next segment request must carry toggle bit 0.
                            Interval = Now().Subtract(SDOLastTime)
                            ' Five seconds without a segment request abort the upload: command
                            ' &H80, the saved index and subindex, then bytes 0, 0, 4, 5, which
                            ' form &H05040000 read low byte first.
                            If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 5000 Then
                                Dim databytes(6) As Byte
                                Sync_Disable_Temporal = True
                                If Sync_Disable_Temporal_old = False Then
                                    Enable_Sync_RxWD(False)
                                    Sync_Disable_Temporal_old = True
                                End If
                                TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                TxCANOpen_g(DeviceIdx)(1)(3) = &H80
                                TxCANOpen_g(DeviceIdx)(1)(4) = Index_4Rx And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(5) = (Index_4Rx >> 8) And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(6) = SubIndex_4Rx
                                TxCANOpen_g(DeviceIdx)(1)(7) = 0
                                TxCANOpen_g(DeviceIdx)(1)(8) = 0
                                TxCANOpen_g(DeviceIdx)(1)(9) = 4   'reach time out
                                TxCANOpen_g(DeviceIdx)(1)(10) = 5 'reach time out
                                ' After the abort a segment request gets no reply, since in state
                                ' 0 only initiate requests are recognised.
                                SDOSegmentState(DeviceIdx) = 0
                            ElseIf (RxCANOpen_g(DeviceIdx)(0)(0) And &H9F) = 8 Then
                                ' Every SDO frame is consumed here, but only an abort for the same
                                ' index and subindex or a request with the expected toggle has an
                                ' effect; anything else gets no reply and the timeout keeps
                                ' running.
                                RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                                RxCANOpen_g(DeviceIdx)(0)(0) = RxCANOpen_g(DeviceIdx)(0)(0) Or &H80
                                ' A client abort ends the upload only when it names the saved
                                ' index and subindex.
                                If (RxCANOpen_g(DeviceIdx)(0)(1) And &HE0) = &H80 Then
                                    'check Byte 1, 100xxxxx means ABORT DOMAIN TRANSFER
                                    If Index_4Rx = RxCANOpen_g(DeviceIdx)(0)(2) + (CUInt(RxCANOpen_g(DeviceIdx)(0)(3)) << 8) Then
                                        If SubIndex_4Rx = RxCANOpen_g(DeviceIdx)(0)(4) Then
                                            SDOSegmentState(DeviceIdx) = 0
                                        End If
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HF0) = &H60 Then
                                    'check Byte 1, 0x60 or 0x70 means Segment Request
                                    'Transmit Next 7 Bytes
                                    Dim SegData() As Byte
                                    ' Remaining bytes = length - 7 * (state - 1). For a 17-byte
                                    ' object, state 1 sends bytes 0 to 6 and moves to 2, state 2
                                    ' sends 7 to 13 and moves to 3, and state 3 has 3 left, sends
                                    ' 14 to 16 and returns to 0.
                                    ReDim SegData(6)
                                    Dim DataIndex As Byte
                                    Dim DataLen As Byte
                                    Dim DataSource As Byte
                                    If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) > 0 Then
                                        DataSource = 7 * (SDOSegmentState(DeviceIdx) - 1)
                                        If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) <= 7 Then
                                            DataLen = Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1)
                                            SDOSegmentState(DeviceIdx) = 0
                                        Else
                                            DataLen = 7
                                            SDOSegmentState(DeviceIdx) = SDOSegmentState(DeviceIdx) + 1
                                        End If
                                        For DataIndex = 0 To DataLen - 1
                                            SegData(DataIndex) = Data4Tx(DataSource + DataIndex)
                                        Next
                                        Sync_Disable_Temporal = True
                                        If Sync_Disable_Temporal_old = False Then
                                            Enable_Sync_RxWD(False)
                                            Sync_Disable_Temporal_old = True
                                        End If
                                        TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                        ' Segment command: toggle in bit 4 (0 here), unused byte
                                        ' count in bits 3 to 1, and bit 0 set on the last segment.
                                        ' A final 3-byte segment gives (4 << 1) + 1 = 9.
                                        TxCANOpen_g(DeviceIdx)(1)(3) = 0 + ((7 - DataLen) << 1)
                                        If SDOSegmentState(DeviceIdx) = 0 Then TxCANOpen_g(DeviceIdx)(1)(3) += 1
                                        TxCANOpen_g(DeviceIdx)(1)(4) = SegData(0)
                                        TxCANOpen_g(DeviceIdx)(1)(5) = SegData(1)
                                        TxCANOpen_g(DeviceIdx)(1)(6) = SegData(2)
                                        TxCANOpen_g(DeviceIdx)(1)(7) = SegData(3)
                                        TxCANOpen_g(DeviceIdx)(1)(8) = SegData(4)
                                        TxCANOpen_g(DeviceIdx)(1)(9) = SegData(5)
                                        TxCANOpen_g(DeviceIdx)(1)(10) = SegData(6)
                                        ' Each segment sent restarts the 5-second timeout.
                                        SDOLastTime = Now
                                    Else
                                        ' Nothing left to send ends the upload without a reply.
                                        SDOSegmentState(DeviceIdx) = 0
                                    End If
                                End If
                            End If
                        ElseIf (SDOSegmentState(DeviceIdx) Mod 2) = 0 Then
                            ' Even state: same handling, but the request must carry toggle bit 1
                            ' (&H70) and the replies set bit 4.
                            Interval = Now().Subtract(SDOLastTime)
                            If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 5000 Then
                                Dim databytes(6) As Byte
                                Sync_Disable_Temporal = True
                                If Sync_Disable_Temporal_old = False Then
                                    Enable_Sync_RxWD(False)
                                    Sync_Disable_Temporal_old = True
                                End If
                                TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                TxCANOpen_g(DeviceIdx)(1)(3) = &H80
                                TxCANOpen_g(DeviceIdx)(1)(4) = Index_4Rx And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(5) = (Index_4Rx >> 8) And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(6) = SubIndex_4Rx
                                TxCANOpen_g(DeviceIdx)(1)(7) = 0
                                TxCANOpen_g(DeviceIdx)(1)(8) = 0
                                TxCANOpen_g(DeviceIdx)(1)(9) = 4   'reach time out
                                TxCANOpen_g(DeviceIdx)(1)(10) = 5 'reach time out
                                SDOSegmentState(DeviceIdx) = 0
                            ElseIf (RxCANOpen_g(DeviceIdx)(0)(0) And &H9F) = 8 Then
                                RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                                RxCANOpen_g(DeviceIdx)(0)(0) = RxCANOpen_g(DeviceIdx)(0)(0) Or &H80
                                If (RxCANOpen_g(DeviceIdx)(0)(1) And &HE0) = &H80 Then
                                    'check Byte 1, 100xxxxx means ABORT DOMAIN TRANSFER
                                    If Index_4Rx = RxCANOpen_g(DeviceIdx)(0)(2) + (CUInt(RxCANOpen_g(DeviceIdx)(0)(3)) << 8) Then
                                        If SubIndex_4Rx = RxCANOpen_g(DeviceIdx)(0)(4) Then
                                            SDOSegmentState(DeviceIdx) = 0
                                        End If
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HF0) = &H70 Then
                                    'check Byte 1, 0x60 or 0x70 means Segment Request
                                    'Transmit Next 7 Bytes
                                    Dim SegData() As Byte
                                    ReDim SegData(6)
                                    Dim DataIndex As Byte
                                    Dim DataLen As Byte
                                    Dim DataSource As Byte
                                    If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) > 0 Then
                                        DataSource = 7 * (SDOSegmentState(DeviceIdx) - 1)
                                        If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) <= 7 Then
                                            DataLen = Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1)
                                            SDOSegmentState(DeviceIdx) = 0
                                        Else
                                            DataLen = 7
                                            SDOSegmentState(DeviceIdx) = SDOSegmentState(DeviceIdx) + 1
                                        End If
                                        For DataIndex = 0 To DataLen - 1
                                            SegData(DataIndex) = Data4Tx(DataSource + DataIndex)
                                        Next
                                        Sync_Disable_Temporal = True
                                        If Sync_Disable_Temporal_old = False Then
                                            Enable_Sync_RxWD(False)
                                            Sync_Disable_Temporal_old = True
                                        End If
                                        TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                        ' A full 7-byte segment with toggle 1 gives 16 + 0 = &H10;
                                        ' a final 2-byte one gives 16 + (5 << 1) + 1 = &H1B.
                                        TxCANOpen_g(DeviceIdx)(1)(3) = 16 + ((7 - DataLen) << 1)
                                        If SDOSegmentState(DeviceIdx) = 0 Then TxCANOpen_g(DeviceIdx)(1)(3) += 1
                                        TxCANOpen_g(DeviceIdx)(1)(4) = SegData(0)
                                        TxCANOpen_g(DeviceIdx)(1)(5) = SegData(1)
                                        TxCANOpen_g(DeviceIdx)(1)(6) = SegData(2)
                                        TxCANOpen_g(DeviceIdx)(1)(7) = SegData(3)
                                        TxCANOpen_g(DeviceIdx)(1)(8) = SegData(4)
                                        TxCANOpen_g(DeviceIdx)(1)(9) = SegData(5)
                                        TxCANOpen_g(DeviceIdx)(1)(10) = SegData(6)
                                        SDOLastTime = Now
                                    Else
                                        SDOSegmentState(DeviceIdx) = 0
                                    End If
                                End If
                            End If
                        End If
                        ' The heartbeat watchdog is refreshed with the pre-operational value on
                        ' every tick in this state.
                        Dim Data() As Byte
                        ReDim Data(0)
                        Data(0) = PRE_OPERATION_CANOPEN
                        CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                    Case 5
                        ' Operational: the same idle check, reconfiguration and SDO server as in
                        ' the pre-operational state, followed by the sync re-enable, the hardware
                        ' TPDO update and the heartbeat refresh.
                        If SDOSegmentState(DeviceIdx) = 0 Then
                            If (ConFigDevice.DeviceQty = 1) OrElse
                                (ConFigDevice.DeviceQty = 2 AndAlso SDOSegmentState(0) = 0 AndAlso SDOSegmentState(1) = 0) OrElse
                                (ConFigDevice.DeviceQty = 3 AndAlso SDOSegmentState(0) = 0 AndAlso SDOSegmentState(1) = 0 AndAlso SDOSegmentState(2) = 0) OrElse
                                (ConFigDevice.DeviceQty = 4 AndAlso SDOSegmentState(0) = 0 AndAlso SDOSegmentState(1) = 0 AndAlso SDOSegmentState(2) = 0 AndAlso SDOSegmentState(3) = 0) Then
                                'In addition, Re-configure canbus, SDOIdele_need_ReConfigCANbus, changed by SDO command
                                If SDOIdele_need_ReConfigCANbus Then
                                    ' Reconfiguration as in the pre-operational state; heartbeats
                                    ' are reloaded with each device's current state, so an
                                    ' operational device goes on sending 5.
                                    SDOIdele_need_ReConfigCANbus = False
                                    CanCtrl1.Close()
                                    Init_CANOpen()
                                    If Sync_Disable_Temporal_old <> Sync_Disable_Temporal Then
                                        If Sync_Disable_Temporal = False Then
                                            If TPDO_Sync = True Then
                                                Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                                'Sync Enable
                                                CanCtrl1.RxWatchdog0Enable = True
                                                CanCtrl1.SetRxSync(0, True)
                                            End If
                                        End If
                                    End If
                                    CanCtrl1.ResetMCU()
                                    Thread.Sleep(20)
                                    Dim HBData() As Byte
                                    ReDim HBData(0)
                                    For i = 0 To ConFigDevice.DeviceQty - 1
                                        HBData(0) = State4J1939OrCANOpen(i)
                                        CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(i), HBData)
                                    Next
                                    CanCtrl1.Open()
                                ElseIf (Sync_Disable_Temporal_old <> Sync_Disable_Temporal) Then
                                    If Sync_Disable_Temporal = False Then
                                        If TPDO_Sync = True Then
                                            Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                            Enable_Sync_RxWD(True)
                                        End If
                                    End If
                                End If
                            Else
                                'Enable Sync
                                If (Sync_Disable_Temporal_old <> Sync_Disable_Temporal) Then
                                    If Sync_Disable_Temporal = False Then
                                        If TPDO_Sync = True Then
                                            Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                            'Sync Enable
                                            Enable_Sync_RxWD(True)
                                        End If
                                    End If
                                End If
                            End If
                            'SDO - Server. Slave node as a Server to follow SDO from other CANOpen Client
                            If (RxCANOpen_g(DeviceIdx)(0)(0) And &H9F) = 8 Then
                                ' SDO requests are served in the operational state too, with the
                                ' same decoding and responses.
                                RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                                RxCANOpen_g(DeviceIdx)(0)(0) = RxCANOpen_g(DeviceIdx)(0)(0) Or &H80
                                If (RxCANOpen_g(DeviceIdx)(0)(1) And &HE2) = &H22 Then
                                    'Initiate SDO Download Request; expedited, size indicated; cs = 1
                                    Dim Sizeus As Byte = 4
                                    If (RxCANOpen_g(DeviceIdx)(0)(1) And &H1) = &H1 Then
                                        Sizeus = 4 - ((RxCANOpen_g(DeviceIdx)(0)(1) >> 2) And &H3)
                                    End If
                                    Dim Index As UInt16
                                    Index = RxCANOpen_g(DeviceIdx)(0)(3)
                                    Index = (Index << 8) + RxCANOpen_g(DeviceIdx)(0)(2)
                                    Dim subINdex As Byte
                                    subINdex = RxCANOpen_g(DeviceIdx)(0)(4)
                                    Dim WriteData As UInt32
                                    Select Case Sizeus
                                        Case 1
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(5)
                                        Case 2
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(6)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                        Case 3
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(7)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(6)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                        Case 4
                                            WriteData = RxCANOpen_g(DeviceIdx)(0)(8)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(7)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(6)
                                            WriteData = (WriteData << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                    End Select
                                    ' A write accepted here can also request bus reconfiguration,
                                    ' applied on a later tick when all devices are idle.
                                    If isODWriteable(DeviceIdx, Index, subINdex, WriteData, SDOIdele_need_ReConfigCANbus) Then
                                        Sync_Disable_Temporal = True
                                        If Sync_Disable_Temporal_old = False Then
                                            Enable_Sync_RxWD(False)
                                            Sync_Disable_Temporal_old = True
                                        End If
                                        TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                        TxCANOpen_g(DeviceIdx)(1)(3) = &H62
                                        TxCANOpen_g(DeviceIdx)(1)(4) = Index And &HFF
                                        TxCANOpen_g(DeviceIdx)(1)(5) = (Index >> 8) And &HFF
                                        TxCANOpen_g(DeviceIdx)(1)(6) = subINdex
                                        TxCANOpen_g(DeviceIdx)(1)(7) = &H0
                                        TxCANOpen_g(DeviceIdx)(1)(8) = &H0
                                        TxCANOpen_g(DeviceIdx)(1)(9) = &H0
                                        TxCANOpen_g(DeviceIdx)(1)(10) = &H0
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HE2) = &H42 Then
                                    'Initiate SDO upload request - cs = 2, Expedited, size indicated
                                    Dim Sizeus As Byte = 4
                                    If (RxCANOpen_g(DeviceIdx)(0)(1) And &H1) = &H1 Then
                                        Sizeus = 4 - ((RxCANOpen_g(DeviceIdx)(0)(1) >> 2) And &H3)
                                    End If
                                    Dim Data_Size As Byte
                                    Dim isStringType As Boolean
                                    Dim strTemp As String = ""
                                    Dim Index As UInt16
                                    Index = RxCANOpen_g(DeviceIdx)(0)(3)
                                    Index = (Index << 8) + RxCANOpen_g(DeviceIdx)(0)(2)
                                    Dim subINdex As Byte
                                    subINdex = RxCANOpen_g(DeviceIdx)(0)(4)
                                    Dim DataIn4Byte As UInt32
                                    ' Expedited upload as in the pre-operational state; objects
                                    ' over four bytes get no reply.
                                    If isODReadable(DeviceIdx, Index, subINdex, DataIn4Byte, strTemp, Data_Size, isStringType) Then
                                        If Data_Size <= 4 Then
                                            Sync_Disable_Temporal = True
                                            If Sync_Disable_Temporal_old = False Then
                                                Enable_Sync_RxWD(False)
                                                Sync_Disable_Temporal_old = True
                                            End If
                                            Dim ReadData(3) As Byte
                                            If isStringType Then
                                                ReadData(0) = AscW(strTemp(0))
                                                If Data_Size >= 2 Then ReadData(1) = AscW(strTemp(1))
                                                If Data_Size >= 3 Then ReadData(2) = AscW(strTemp(2))
                                                If Data_Size >= 4 Then ReadData(3) = AscW(strTemp(3))
                                            Else
                                                'Split 4 byte into 4 single byte
                                                ReadData(0) = (DataIn4Byte) And &HFFUI
                                                If Data_Size >= 2 Then ReadData(1) = (DataIn4Byte >> 8) And &HFFUI
                                                If Data_Size >= 3 Then ReadData(2) = (DataIn4Byte >> 16) And &HFFUI
                                                If Data_Size >= 4 Then ReadData(3) = (DataIn4Byte >> 24) And &HFFUI
                                            End If
                                            TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                            ' Same command byte rule: a 3-byte object gives 67 + 4
                                            ' = &H47.
                                            TxCANOpen_g(DeviceIdx)(1)(3) = 67 + ((4 - Data_Size) << 2)
                                            TxCANOpen_g(DeviceIdx)(1)(4) = Index And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(5) = (Index >> 8) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(6) = subINdex
                                            TxCANOpen_g(DeviceIdx)(1)(7) = ReadData(0)
                                            TxCANOpen_g(DeviceIdx)(1)(8) = ReadData(1)
                                            TxCANOpen_g(DeviceIdx)(1)(9) = ReadData(2)
                                            TxCANOpen_g(DeviceIdx)(1)(10) = ReadData(3)
                                        End If
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HE2) = &H40 Then
                                    'Initiate SDO upload request, Segmented
                                    Dim TotalSizeus As UInt32
                                    ' Start of a segmented upload, as in the pre-operational case;
                                    ' the shared statics receive the index and subindex and are
                                    ' stored into this device's copy at the end of the iteration.
                                    TotalSizeus = RxCANOpen_g(DeviceIdx)(0)(8)
                                    TotalSizeus = (TotalSizeus << 8) + RxCANOpen_g(DeviceIdx)(0)(7)
                                    TotalSizeus = (TotalSizeus << 8) + RxCANOpen_g(DeviceIdx)(0)(6)
                                    TotalSizeus = (TotalSizeus << 8) + RxCANOpen_g(DeviceIdx)(0)(5)
                                    Dim Data_Size As Byte
                                    Dim isStringType As Boolean
                                    Dim strTemp As String = ""
                                    Index_4Rx = RxCANOpen_g(DeviceIdx)(0)(3)
                                    Index_4Rx = (Index_4Rx << 8) + RxCANOpen_g(DeviceIdx)(0)(2)
                                    SubIndex_4Rx = RxCANOpen_g(DeviceIdx)(0)(4)
                                    Dim DataIn4Byte As UInt32
                                    If TotalSizeus > 0 Then
                                        If isODReadable(DeviceIdx, Index_4Rx, SubIndex_4Rx, DataIn4Byte, strTemp, Data_Size, isStringType) Then
                                            Sync_Disable_Temporal = True
                                            If Sync_Disable_Temporal_old = False Then
                                                Enable_Sync_RxWD(False)
                                                Sync_Disable_Temporal_old = True
                                            End If
                                            ' Same length rule: a numeric object asked for 3 bytes
                                            ' sends only its three low bytes.
                                            If Data_Size <= TotalSizeus Then TotalSizeus = Data_Size
                                            ReDim Data4Tx(TotalSizeus - 1)
                                            If isStringType Then
                                                For j = 0 To strTemp.Length - 1
                                                    If (j < TotalSizeus) Then Data4Tx(j) = AscW(strTemp(j))
                                                Next
                                            Else
                                                Data4Tx(0) = (DataIn4Byte) And &HFFUI
                                                If TotalSizeus >= 2 Then Data4Tx(1) = (DataIn4Byte >> 8) And &HFFUI
                                                If TotalSizeus >= 3 Then Data4Tx(2) = (DataIn4Byte >> 16) And &HFFUI
                                                If TotalSizeus >= 4 Then Data4Tx(3) = (DataIn4Byte >> 24) And &HFFUI
                                            End If
                                            TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                            'Response - Initiate SDO Upload Response
                                            TxCANOpen_g(DeviceIdx)(1)(3) = &H41
                                            TxCANOpen_g(DeviceIdx)(1)(4) = Index_4Rx And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(5) = (Index_4Rx >> 8) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(6) = SubIndex_4Rx
                                            TxCANOpen_g(DeviceIdx)(1)(7) = TotalSizeus And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(8) = (TotalSizeus >> 8) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(9) = (TotalSizeus >> 16) And &HFFUI
                                            TxCANOpen_g(DeviceIdx)(1)(10) = (TotalSizeus >> 24) And &HFFUI
                                            ' State 1: the first segment request must come with
                                            ' toggle 0.
                                            SDOSegmentState(DeviceIdx) = 1
                                            SDOLastTime = Now
                                        End If
                                    End If
                                End If
                            End If
                        ElseIf (SDOSegmentState(DeviceIdx) Mod 2) = 1 Then
                            ' Timeout, aborts and segments in the operational state follow the
                            ' pre-operational code: 5 seconds, then abort bytes 0, 0, 4, 5.
                            Interval = Now().Subtract(SDOLastTime)
                            If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 5000 Then
                                Dim databytes(6) As Byte
                                Sync_Disable_Temporal = True
                                If Sync_Disable_Temporal_old = False Then
                                    Enable_Sync_RxWD(False)
                                    Sync_Disable_Temporal_old = True
                                End If
                                TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                TxCANOpen_g(DeviceIdx)(1)(3) = &H80
                                TxCANOpen_g(DeviceIdx)(1)(4) = Index_4Rx And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(5) = (Index_4Rx >> 8) And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(6) = SubIndex_4Rx
                                TxCANOpen_g(DeviceIdx)(1)(7) = 0
                                TxCANOpen_g(DeviceIdx)(1)(8) = 0
                                TxCANOpen_g(DeviceIdx)(1)(9) = 4   'reach time out
                                TxCANOpen_g(DeviceIdx)(1)(10) = 5 'reach time out
                                SDOSegmentState(DeviceIdx) = 0
                            ElseIf (RxCANOpen_g(DeviceIdx)(0)(0) And &H9F) = 8 Then
                                RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                                RxCANOpen_g(DeviceIdx)(0)(0) = RxCANOpen_g(DeviceIdx)(0)(0) Or &H80
                                If (RxCANOpen_g(DeviceIdx)(0)(1) And &HE0) = &H80 Then
                                    'check Byte 1, 100xxxxx means ABORT DOMAIN TRANSFER
                                    If Index_4Rx = RxCANOpen_g(DeviceIdx)(0)(2) + (CUInt(RxCANOpen_g(DeviceIdx)(0)(3)) << 8) Then
                                        If SubIndex_4Rx = RxCANOpen_g(DeviceIdx)(0)(4) Then
                                            SDOSegmentState(DeviceIdx) = 0
                                        End If
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HF0) = &H60 Then
                                    'check Byte 1, 0x60 or 0x70 means Segment Request
                                    'Transmit Next 7 Bytes
                                    Dim SegData() As Byte
                                    ReDim SegData(6)
                                    Dim DataIndex As Byte
                                    Dim DataLen As Byte
                                    Dim DataSource As Byte
                                    ' Same segment arithmetic: a 10-byte object sends 7 bytes from
                                    ' state 1 and the remaining 3 from state 2, which expects
                                    ' toggle 1.
                                    If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) > 0 Then
                                        DataSource = 7 * (SDOSegmentState(DeviceIdx) - 1)
                                        If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) <= 7 Then
                                            DataLen = Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1)
                                            SDOSegmentState(DeviceIdx) = 0
                                        Else
                                            DataLen = 7
                                            SDOSegmentState(DeviceIdx) = SDOSegmentState(DeviceIdx) + 1
                                        End If
                                        For DataIndex = 0 To DataLen - 1
                                            SegData(DataIndex) = Data4Tx(DataSource + DataIndex)
                                        Next
                                        Sync_Disable_Temporal = True
                                        If Sync_Disable_Temporal_old = False Then
                                            Enable_Sync_RxWD(False)
                                            Sync_Disable_Temporal_old = True
                                        End If
                                        TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                        ' Toggle-0 segment: a full 7-byte segment gives command 0,
                                        ' a final 4-byte one (3 << 1) + 1 = 7.
                                        TxCANOpen_g(DeviceIdx)(1)(3) = 0 + ((7 - DataLen) << 1)
                                        If SDOSegmentState(DeviceIdx) = 0 Then TxCANOpen_g(DeviceIdx)(1)(3) += 1
                                        TxCANOpen_g(DeviceIdx)(1)(4) = SegData(0)
                                        TxCANOpen_g(DeviceIdx)(1)(5) = SegData(1)
                                        TxCANOpen_g(DeviceIdx)(1)(6) = SegData(2)
                                        TxCANOpen_g(DeviceIdx)(1)(7) = SegData(3)
                                        TxCANOpen_g(DeviceIdx)(1)(8) = SegData(4)
                                        TxCANOpen_g(DeviceIdx)(1)(9) = SegData(5)
                                        TxCANOpen_g(DeviceIdx)(1)(10) = SegData(6)
                                        SDOLastTime = Now
                                    Else
                                        SDOSegmentState(DeviceIdx) = 0
                                    End If
                                End If
                            End If
                        ElseIf (SDOSegmentState(DeviceIdx) Mod 2) = 0 Then
                            ' Even state in the operational case: the request must carry toggle 1.
                            Interval = Now().Subtract(SDOLastTime)
                            If Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000 >= 5000 Then
                                Dim databytes(6) As Byte
                                Sync_Disable_Temporal = True
                                If Sync_Disable_Temporal_old = False Then
                                    Enable_Sync_RxWD(False)
                                    Sync_Disable_Temporal_old = True
                                End If
                                TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                TxCANOpen_g(DeviceIdx)(1)(3) = &H80
                                TxCANOpen_g(DeviceIdx)(1)(4) = Index_4Rx And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(5) = (Index_4Rx >> 8) And &HFFUI
                                TxCANOpen_g(DeviceIdx)(1)(6) = SubIndex_4Rx
                                TxCANOpen_g(DeviceIdx)(1)(7) = 0
                                TxCANOpen_g(DeviceIdx)(1)(8) = 0
                                TxCANOpen_g(DeviceIdx)(1)(9) = 4   'reach time out
                                TxCANOpen_g(DeviceIdx)(1)(10) = 5 'reach time out
                                SDOSegmentState(DeviceIdx) = 0
                            ElseIf (RxCANOpen_g(DeviceIdx)(0)(0) And &H9F) = 8 Then
                                RxCANFrame_g(DeviceIdx)(0)(0) = &H80000000UI
                                RxCANOpen_g(DeviceIdx)(0)(0) = RxCANOpen_g(DeviceIdx)(0)(0) Or &H80
                                If (RxCANOpen_g(DeviceIdx)(0)(1) And &HE0) = &H80 Then
                                    'check Byte 1, 100xxxxx means ABORT DOMAIN TRANSFER
                                    If Index_4Rx = RxCANOpen_g(DeviceIdx)(0)(2) + (CUInt(RxCANOpen_g(DeviceIdx)(0)(3)) << 8) Then
                                        If SubIndex_4Rx = RxCANOpen_g(DeviceIdx)(0)(4) Then
                                            SDOSegmentState(DeviceIdx) = 0
                                        End If
                                    End If
                                ElseIf (RxCANOpen_g(DeviceIdx)(0)(1) And &HF0) = &H70 Then
                                    'check Byte 1, 0x60 or 0x70 means Segment Request
                                    'Transmit Next 7 Bytes
                                    Dim SegData() As Byte
                                    ReDim SegData(6)
                                    Dim DataIndex As Byte
                                    Dim DataLen As Byte
                                    Dim DataSource As Byte
                                    If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) > 0 Then
                                        DataSource = 7 * (SDOSegmentState(DeviceIdx) - 1)
                                        If Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1) <= 7 Then
                                            DataLen = Data4Tx.Length - 7 * (SDOSegmentState(DeviceIdx) - 1)
                                            SDOSegmentState(DeviceIdx) = 0
                                        Else
                                            DataLen = 7
                                            SDOSegmentState(DeviceIdx) = SDOSegmentState(DeviceIdx) + 1
                                        End If
                                        For DataIndex = 0 To DataLen - 1
                                            SegData(DataIndex) = Data4Tx(DataSource + DataIndex)
                                        Next
                                        Sync_Disable_Temporal = True
                                        If Sync_Disable_Temporal_old = False Then
                                            Enable_Sync_RxWD(False)
                                            Sync_Disable_Temporal_old = True
                                        End If
                                        TxCANOpen_g(DeviceIdx)(1)(2) = &H8
                                        ' Toggle-1 segment, with bit 0 added when the state has
                                        ' returned to 0.
                                        TxCANOpen_g(DeviceIdx)(1)(3) = 16 + ((7 - DataLen) << 1)
                                        If SDOSegmentState(DeviceIdx) = 0 Then TxCANOpen_g(DeviceIdx)(1)(3) += 1
                                        TxCANOpen_g(DeviceIdx)(1)(4) = SegData(0)
                                        TxCANOpen_g(DeviceIdx)(1)(5) = SegData(1)
                                        TxCANOpen_g(DeviceIdx)(1)(6) = SegData(2)
                                        TxCANOpen_g(DeviceIdx)(1)(7) = SegData(3)
                                        TxCANOpen_g(DeviceIdx)(1)(8) = SegData(4)
                                        TxCANOpen_g(DeviceIdx)(1)(9) = SegData(5)
                                        TxCANOpen_g(DeviceIdx)(1)(10) = SegData(6)
                                        SDOLastTime = Now
                                    Else
                                        SDOSegmentState(DeviceIdx) = 0
                                    End If
                                End If
                            End If
                        End If
                        'Enable Sync
                        If (Sync_Disable_Temporal_old <> Sync_Disable_Temporal) Then
                            ' Sync reception is switched back on once every device is operational
                            ' and idle and TPDO_Sync is True.
                            If Sync_Disable_Temporal = False Then
                                If TPDO_Sync = True Then
                                    Sync_Disable_Temporal_old = Sync_Disable_Temporal
                                    '            changed on 01/08/2016
                                    '            Sync Enable, Done by Default
                                    Enable_Sync_RxWD(True)
                                End If
                            End If
                        End If
                        ' A hardware TPDO whose payload changed since the previous tick gets its
                        ' new data loaded into its watchdog, and every hardware TPDO is then
                        ' marked so the software scheduler skips it.
                        For j = 0 To ConFigDevice.TPDOQty(DeviceIdx) - 1
                            If (ConFigDevice.TPDOWithHW(DeviceIdx, j) = True) Then
                                If (TxCANOpen_g(DeviceIdx)(j + 3)(2) And &H80) = 0 Then
                                    Dim Dlc As Byte
                                    ' Dlc is the low nibble of field 2, capped at 8 although the
                                    ' nibble can reach 15.
                                    Dlc = TxCANOpen_g(DeviceIdx)(j + 3)(2) And &HFUI
                                    If Dlc >= 8 Then Dlc = 8
                                    Dim bTemp As Boolean = False
                                    If Dlc > 0 Then
                                        For i = 0 To Dlc - 1
                                            ' Only the first Dlc bytes are compared with the copy
                                            ' saved at the start of the tick.
                                            If TxCANOpen_g(DeviceIdx)(j + 3)(3 + i) <> TxCANOpen_g_old(DeviceIdx)(j + 3)(3 + i) Then
                                                bTemp = True
                                                Exit For
                                            End If
                                        Next
                                        If bTemp Then
                                            Dim TPDOData() As Byte
                                            ReDim TPDOData(7)
                                            For i = 0 To Dlc - 1
                                                TPDOData(i) = TxCANOpen_g(DeviceIdx)(j + 3)(3 + i)
                                            Next
                                            CanCtrl1.SetTxWatchdogV_Sync(TPDO_HW_TxWatchdogNo(DeviceIdx, j), TPDOData)
                                        End If
                                    End If
                                End If
                                TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                            End If
                        Next
                        ' The heartbeat watchdog is refreshed with state 5 on every tick.
                        Dim Data() As Byte
                        ReDim Data(0)
                        Data(0) = State4J1939OrCANOpen(DeviceIdx)
                        CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                    ' Stopped: only the heartbeat is refreshed; SDO requests and TPDOs are not
                    ' served.
                    Case 4
                        Dim Data() As Byte
                        ReDim Data(0)
                        Data(0) = State4J1939OrCANOpen(DeviceIdx)
                        CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(DeviceIdx), Data)
                End Select
                ' Stored back even when nothing changed, so the next device starts from its own
                ' copy rather than this device's.
                Data4Tx_Dev(DeviceIdx) = Data4Tx
                Index_4Rx_Dev(DeviceIdx) = Index_4Rx
                SubIndex_4Rx_Dev(DeviceIdx) = SubIndex_4Rx
                SDOLastTime_Dev(DeviceIdx) = SDOLastTime
            Next
            ' Software TPDO scheduling: bit 7 of field 2 clear releases a TPDO for this tick's
            ' transmission, set holds it back.
            For DeviceIdx = 0 To ConFigDevice.DeviceQty - 1
                For j = 0 To ConFigDevice.TPDOQty(DeviceIdx) - 1
                    ' Hardware TPDOs are always held back here, since their watchdog sends them.
                    If Not ConFigDevice.TPDOWithHW(DeviceIdx, j) Then
                        'enable TPDOs by transmission type
                        If State4J1939OrCANOpen(DeviceIdx) = 5 Then
                            ' A TPDO without RTR is periodic when TPDO_Period is nonzero and
                            ' event-driven when it is 0.
                            If Not TPDO_RTR(DeviceIdx, j) Then
                                'When Event timer is 0 and any data has been changed, push PDO into Queue.
                                'When Event timer is not 0 Period TPDO transmit.
                                Interval = Now().Subtract(TimePrviouslyEnterPGN(DeviceIdx, j))
                                ' Periodic: released on the first tick at least TPDO_Period ms
                                ' after the last release, and the timer restarts then. Field 2 is
                                ' masked with PRE_OPERATION_CANOPEN to release and ORed with &H80
                                ' to hold.
                                If TPDO_Period(DeviceIdx, j) Then
                                    If (Interval.Milliseconds + Interval.Seconds * 1000 + Interval.Minutes * 60 * 1000) >= TPDO_Period(DeviceIdx, j) Then
                                        TimePrviouslyEnterPGN(DeviceIdx, j) = Now
                                        TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) And PRE_OPERATION_CANOPEN
                                    Else
                                        TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                                    End If
                                Else
                                    ' Event-driven: released when any of data fields 3 to 10
                                    ' differs from the copy saved before setTPDOValue at the start
                                    ' of this tick.
                                    If TxCANOpen_g_old(DeviceIdx)(j + 3)(3) <> TxCANOpen_g(DeviceIdx)(j + 3)(3) OrElse TxCANOpen_g_old(DeviceIdx)(j + 3)(4) <> TxCANOpen_g(DeviceIdx)(j + 3)(4) OrElse _
                                    TxCANOpen_g_old(DeviceIdx)(j + 3)(5) <> TxCANOpen_g(DeviceIdx)(j + 3)(5) OrElse TxCANOpen_g_old(DeviceIdx)(j + 3)(6) <> TxCANOpen_g(DeviceIdx)(j + 3)(6) OrElse _
                                    TxCANOpen_g_old(DeviceIdx)(j + 3)(7) <> TxCANOpen_g(DeviceIdx)(j + 3)(7) OrElse TxCANOpen_g_old(DeviceIdx)(j + 3)(8) <> TxCANOpen_g(DeviceIdx)(j + 3)(8) OrElse _
                                    TxCANOpen_g_old(DeviceIdx)(j + 3)(9) <> TxCANOpen_g(DeviceIdx)(j + 3)(9) OrElse TxCANOpen_g_old(DeviceIdx)(j + 3)(10) <> TxCANOpen_g(DeviceIdx)(j + 3)(10) Then
                                        TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) And PRE_OPERATION_CANOPEN
                                    Else
                                        TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                                    End If
                                End If
                            Else
                                ' An RTR TPDO is released once per received remote request; the
                                ' flag is cleared so the next tick holds it again.
                                If TPDO_RTR_Received(DeviceIdx, j) Then
                                    TPDO_RTR_Received(DeviceIdx, j) = False
                                    TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) And PRE_OPERATION_CANOPEN
                                Else
                                    TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                                End If
                            End If
                            ' A TPDO disabled by its transmission type is held back whatever the
                            ' tests above decided.
                            If TPDO_Enabled_By_TransmitType(DeviceIdx, j) = False Then
                                TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                            End If
                            ' The enable state of software TPDOs is recorded here; hardware TPDOs
                            ' have their own comparison after transmission.
                            TPDO_Enabled_By_TransmitType_old(DeviceIdx, j) = TPDO_Enabled_By_TransmitType(DeviceIdx, j)
                        Else
                            ' Outside the operational state every software TPDO is held back.
                            TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                        End If
                    Else
                        TxCANOpen_g(DeviceIdx)(j + 3)(2) = TxCANOpen_g(DeviceIdx)(j + 3)(2) Or &H80
                    End If
                    ' Slot 0 is held back on every pass; the statement sits inside the TPDO loop,
                    ' so it runs only for devices with at least one TPDO.
                    TxCANOpen_g(DeviceIdx)(0)(2) = TxCANOpen_g(DeviceIdx)(0)(2) Or &H80
                Next
            Next
            ' Staged frames are copied into TxCANFrame_g and sent before the watchdog and RPDO
            ' work below.
            putTxJ1939_g_TxCANOpen_g_Into_TxCANFrame_g()
            Dim bOneDeviceIsOperationalState As Boolean
            CANTransmitFrom_TxCANFrame_g()
            ' Hardware TPDO enables are applied only while at least one device is operational.
            bOneDeviceIsOperationalState = False
            For i = 0 To ConFigDevice.DeviceQty - 1
                If State4J1939OrCANOpen(i) = 5 Then
                    bOneDeviceIsOperationalState = True
                    Exit For
                End If
            Next
            If bOneDeviceIsOperationalState Then
                'implementation of CANOpen Hardware Watchdog
                Dim AtLeastOneTPDONeedEnable As Boolean = False
                For i = 0 To ConFigDevice.DeviceQty - 1
                    For j = 0 To ConFigDevice.TPDOQty(i) - 1
                        ' A hardware TPDO whose enable state changed sets the matching watchdog to
                        ' that state, provided its device is operational; the change is recorded
                        ' either way.
                        If ConFigDevice.TPDOWithHW(i, j) AndAlso TPDO_Enabled_By_TransmitType(i, j) <> TPDO_Enabled_By_TransmitType_old(i, j) Then
                            TPDO_Enabled_By_TransmitType_old(i, j) = TPDO_Enabled_By_TransmitType(i, j)
                            ' Watchdogs 1 to 7 each have their own enable property; any other
                            ' watchdog number changes nothing.
                            If TPDO_HW_TxWatchdogNo(i, j) = 1 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog1Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            ElseIf TPDO_HW_TxWatchdogNo(i, j) = 2 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog2Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            ElseIf TPDO_HW_TxWatchdogNo(i, j) = 3 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog3Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            ElseIf TPDO_HW_TxWatchdogNo(i, j) = 4 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog4Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            ElseIf TPDO_HW_TxWatchdogNo(i, j) = 5 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog5Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            ElseIf TPDO_HW_TxWatchdogNo(i, j) = 6 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog6Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            ElseIf TPDO_HW_TxWatchdogNo(i, j) = 7 Then
                                If State4J1939OrCANOpen(i) = 5 Then
                                    CanCtrl1.TxWatchdog7Enable = TPDO_Enabled_By_TransmitType(i, j)
                                    AtLeastOneTPDONeedEnable = True
                                End If
                            End If
                        End If
                    Next
                Next
                ' Watchdog enable changes take effect through a controller reset: close, reset,
                ' wait 20 ms, reload every device's heartbeat, reopen.
                If AtLeastOneTPDONeedEnable Then
                    CanCtrl1.Close()
                    CanCtrl1.ResetMCU()
                    Thread.Sleep(20)
                    Dim Data() As Byte
                    ReDim Data(0)
                    For i = 0 To ConFigDevice.DeviceQty - 1
                        Data(0) = State4J1939OrCANOpen(i)
                        CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(i), Data)
                    Next
                    CanCtrl1.Open()
                End If
            End If
            For DeviceIdx = 0 To ConFigDevice.DeviceQty - 1
                For j = 0 To ConFigDevice.RPDOQty(DeviceIdx) - 1
                    ' Each unread RPDO, in receive slots from 4 upward, is marked read and handed
                    ' to setDebugByRPDO, after this tick's transmission.
                    If (RxCANOpen_g(DeviceIdx)(j + 4)(0) And &H80) = 0 Then
                        RxCANOpen_g(DeviceIdx)(j + 4)(0) = RxCANOpen_g(DeviceIdx)(j + 4)(0) Or &H80
                        setDebugByRPDO(DeviceIdx, j)
                    End If
                Next
            Next
            ' Output for external applications is prepared after sending and RPDO handling, and
            ' the staging slots are cleared last.
            PrepareOutPut4ExternalAPP()
            For DeviceIdx = 0 To ConFigDevice.DeviceQty - 1
                clearTransmit_g(DeviceIdx)
            Next
        End If
    End Sub
End Class
