' Runs one pass of the per-device state machines drawn as NShape diagrams, and keeps everything it
' needs between calls in shared per-device arrays. Each call first updates CANopen RPDO receive
' flags and sync counters. It then walks the devices that have shapes and scripts and picks one
' state to run: an active fault state first, then a warning state, otherwise the state in
' ActivateState, with special handling for Delay and Verify shapes. A state is run by
' clearTransmit_g, Global2SubArgument_new, Analog2Raw, the script's DoWork, DisplayDebug,
' putLocal2Global and setTransmitFlag4Tx, in that order. Shape colours and captions show the
' active state, and for Delay and Verify the caption also stores the countdown read back on later
' calls.
Imports Dataweb.NShape
Imports System.IO.Ports
Imports Ini
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing.Drawing2D
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each device gets at most one DoWork call per invocation. Every branch for a device ends with
    ''' Continue For or Exit For right after its state script runs, so fault states pre-empt warning
    ''' states, and both pre-empt normal sequencing.
    ''' </summary>
    Private Sub executeAllScript()

        ' Passed and StateNo are read after DoWork. Passed chooses between NextSeq and
        ' NextSeq_Fail, and StateNo becomes the Delay countdown caption. Activate is passed back
        ' and forth between the globals and the script.
        Dim Activate As Boolean
        Dim StateNo As UShort
        Dim Passed As Boolean

        ' These local input and status buffers are sized from the device configuration. They are
        ' shared by all devices in the loop and are refilled by Global2SubArgument_new before each
        ' script run.
        Dim AIArray(ConFigDevice.AnalogInputQty - 1) As Single
        Dim j As Integer
        Dim DIArray(ConFigDevice.DinQty - 1) As Boolean
        Dim Fault(ConFigDevice.FaultQty - 1) As Boolean
        Dim Warning(ConFigDevice.WarningQty - 1) As Boolean

        ' These jagged buffers are rebuilt for every device in the loop below, so they start
        ' zeroed each time before Global2SubArgument_new fills them.
        Dim CANID()() As UInt32
        Dim J1939ID()() As UInt32
        Dim CANOpencommand()() As Byte
        Dim CANOpenData()() As UInt16
        Dim Data()() As Byte
        Dim J1939Data()() As Byte

        Dim i As Integer
        Dim k As Integer
        Dim ForceFirstFlag As Boolean

        Dim time_s As TimeSpan
        Dim Shapes As Shape

        Dim isFault, isWarning As Integer

        'created in device protocol but need initial in project before run other protocol
        IsDelayState(0) = False
        IsDelayState(1) = False
        IsDelayState(2) = False
        IsDelayState(3) = False

        'StateIsFirstEnter will be true at beginning of mainloop
        'if enter the state from other state, it is set true
        StateIsFirstEnter(0) = False
        StateIsFirstEnter(1) = False
        StateIsFirstEnter(2) = False
        StateIsFirstEnter(3) = False

        ' Called before the CANopen block below, which both reads and rewrites element 0 of slots
        ' in RxCANOpen_g and RxCANFrame_g.
        getRxJ1939_g_RxCANOpen_g_From_RxCANFrame_g()

        ' RPDO j of device i lives at slot j + 4 of RxCANOpen_g and RxCANFrame_g, and slot 2 is
        ' shared by all RPDOs of the device. Bit &H80 of element 0 marks a slot as already
        ' handled, so the block acts only while that bit is clear.
        If ConFigDevice.Protocol = ProtocolEnum.CAN_OPEN Then
            For i = 0 To ConFigDevice.DeviceQty - 1
                For j = 0 To ConFigDevice.RPDOQty(i) - 1
                    If RPDO_Sync(i, j) = True Then
                        ' When the bit is first seen clear, the frame is marked with &H80000000UI.
                        ' An arrival is latched only when the device state value is 5 and the
                        ' transmit type enables the RPDO. The &H80 bit is then set so later passes
                        ' skip the slot until something clears it again.
                        If (RxCANOpen_g(i)(j + 4)(0) And &H80) = 0 Then
                            RxCANFrame_g(i)(j + 4)(0) = &H80000000UI
                            If (State4J1939OrCANOpen(i) = 5) AndAlso RPDO_Enabled_By_TransmitType(i, j) Then
                                RPDO_ComingLatched4Sync(i, j) = True
                            End If
                            RxCANOpen_g(i)(j + 4)(0) = RxCANOpen_g(i)(j + 4)(0) Or &H80
                        End If
                        ' The shared slot 2 is marked in the frame only at j = 0, and its &H80 bit
                        ' is set only at the last j. Because of this, every RPDO of the device
                        ' sees slot 2 as open in the same pass. Example: with RPDOQty 3, j = 0
                        ' writes the frame mark, j = 0, 1 and 2 all run the counter logic, and j =
                        ' 2 closes the slot.
                        If (RxCANOpen_g(i)(2)(0) And &H80) = 0 Then
                            If j = 0 Then
                                RxCANFrame_g(i)(2)(0) = &H80000000UI
                            End If
                            If j = (ConFigDevice.RPDOQty(i) - 1) Then
                                RxCANOpen_g(i)(2)(0) = RxCANOpen_g(i)(2)(0) Or &H80
                            End If
                            ' Each latched arrival counts once toward RPDO_SyncQty. Example: with
                            ' RPDO_SyncQty 3, three latched passes take the counter to 1, 2 and 3.
                            ' The counter then resets to 0, and element 0 of the RPDO slot is
                            ' masked with PRE_OPERATION_CANOPEN.
                            If RPDO_ComingLatched4Sync(i, j) Then
                                RPDO_ComingLatched4Sync(i, j) = False
                                RPDO_SyncCounter(i, j) += 1
                                If RPDO_SyncCounter(i, j) >= RPDO_SyncQty(i, j) Then
                                    RPDO_SyncCounter(i, j) = 0
                                    'MUST NOT be "AND (NOT OP_STATUS_BIT), we MUST know OP command come.
                                    RxCANOpen_g(i)(j + 4)(0) = RxCANOpen_g(i)(j + 4)(0) And PRE_OPERATION_CANOPEN
                                End If
                            End If
                        End If
                    Else
                        ' For a non-sync RPDO, the handled bit is set only when the RPDO is not
                        ' enabled or the device state is not 5. An enabled RPDO in state 5 keeps
                        ' its bit clear, so its frame mark is rewritten on every pass.
                        If (RxCANOpen_g(i)(j + 4)(0) And &H80) = 0 Then
                            RxCANFrame_g(i)(j + 4)(0) = &H80000000UI
                            If (RPDO_Enabled_By_TransmitType(i, j) = False) OrElse (State4J1939OrCANOpen(i) <> 5) Then
                                RxCANOpen_g(i)(j + 4)(0) = RxCANOpen_g(i)(j + 4)(0) Or &H80
                            End If
                        End If
                    End If
                Next

            Next
        End If

        For i = 0 To ConFigDevice.DeviceQty - 1
            '20180106 whether need to resize in Project or protocol
            ReDim CANID(RxCANID_order(i).GetLength(0) - 1)
            ReDim J1939ID(29)
            ReDim CANOpencommand(RxCANID_order(i).GetLength(0) - 1)
            ReDim CANOpenData(29)
            ReDim Data(RxCANID_order(i).GetLength(0) - 1)
            ReDim J1939Data(29)

            ' Row lengths are 66, 10 and 9 elements, again because the ReDim bounds are inclusive.
            For j = 0 To RxCANID_order(i).GetLength(0) - 1
                ReDim CANID(j)(65)
                ReDim CANOpencommand(j)(9)
                ReDim Data(j)(8)
            Next

            ' The fixed rows get 66, 12 and 11 elements, so column index 11 used by the J1939 fill
            ' below is valid for CANOpenData.
            For j = 0 To 29
                ReDim J1939ID(j)(65)
                ReDim CANOpenData(j)(11)
                ReDim J1939Data(j)(10)
            Next

            ' Runs for every configured device, including devices skipped just below for having no
            ' shapes or no scripts.
            ModifyFaultWaringDisplayByGlobal(i)

            ' On the first call only (FirstTimeEnterState is cleared at the end of this method),
            ' J1939 rows 0 to 28, columns 4 to 11, are filled with &HFF. The fill goes into both
            ' the local CANOpenData and TxJ1939_g(i).
            If ConFigDevice.Protocol = ProtocolEnum.J1939 AndAlso FirstTimeEnterState Then
                For j = 0 To 28
                    For k = 4 To 11
                        CANOpenData(j)(k) = &HFF
                        TxJ1939_g(i)(j)(k) = &HFF
                    Next
                Next
            End If

            ' A device with an empty diagram or no scripts is skipped entirely, so its
            ' ActivateState and shape display stay untouched.
            If frmDevice(i).DisplayNshape.Diagram.Shapes.Count = 0 Then
                Continue For
            End If
            If NoAnyScript(i) Then
                Continue For
            End If

            ForceFirstFlag = True

            ' Any one of the 32 fault inputs routes the device into the fault branch. If
            ' existFaultState finds no fault shape, control falls through to the warning check.
            If FaultInput_g(i, 0) = True OrElse
               FaultInput_g(i, 1) = True OrElse
               FaultInput_g(i, 2) = True OrElse
               FaultInput_g(i, 3) = True OrElse
               FaultInput_g(i, 4) = True OrElse
               FaultInput_g(i, 5) = True OrElse
               FaultInput_g(i, 6) = True OrElse
               FaultInput_g(i, 7) = True OrElse
               FaultInput_g(i, 8) = True OrElse
               FaultInput_g(i, 9) = True OrElse
               FaultInput_g(i, 10) = True OrElse
               FaultInput_g(i, 11) = True OrElse
               FaultInput_g(i, 12) = True OrElse
               FaultInput_g(i, 13) = True OrElse
               FaultInput_g(i, 14) = True OrElse
               FaultInput_g(i, 15) = True OrElse
               FaultInput_g(i, 16) = True OrElse
               FaultInput_g(i, 17) = True OrElse
               FaultInput_g(i, 18) = True OrElse
               FaultInput_g(i, 19) = True OrElse
               FaultInput_g(i, 20) = True OrElse
               FaultInput_g(i, 21) = True OrElse
               FaultInput_g(i, 22) = True OrElse
               FaultInput_g(i, 23) = True OrElse
               FaultInput_g(i, 24) = True OrElse
               FaultInput_g(i, 25) = True OrElse
               FaultInput_g(i, 26) = True OrElse
               FaultInput_g(i, 27) = True OrElse
               FaultInput_g(i, 28) = True OrElse
               FaultInput_g(i, 29) = True OrElse
               FaultInput_g(i, 30) = True OrElse
               FaultInput_g(i, 31) = True Then
                ' Cleared so that a later real transition out of the fault state raises
                ' StateIsFirstEnter normally.
                FakeStateIsFirstEnter(i) = False
                ' The result is used as an index into the diagram shapes and into script, TimeOut
                ' and the other per-state arrays. A negative value means no fault state applies.
                isFault = existFaultState(i)
                If isFault >= 0 Then 'last state is fault, but didn't activate script
                    Shapes = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(isFault)

                    changeShapeColor(Shapes, True)

                    ' Reached only when the fault state is newly taken. Re-running an already
                    ' active fault keeps its entry time and first-enter status.
                    If ActivateState(i) <> isFault Then 'just enter a new fault state, not previous remained.
                        StateIsFirstEnter(i) = True
                        If ConFigDevice.Protocol = ProtocolEnum.CAN Then TimeEnterFaultOrWarning(i) = Now

                        Dim myShapes As Shape

                        ' ActivateState(i) still holds the state that was running before the
                        ' fault, so this is the shape being left. It and ActivateState_old are
                        ' un-highlighted. A Delay or Verify shape gets back its original caption,
                        ' saved in Text4ResumeDisplay when it was entered, because its countdown
                        ' number was written over that caption.
                        myShapes = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                        Dim ms As Dataweb.NShape.Advanced.ICaptionedShape = myShapes

                        changeShapeColor(myShapes, False)
                        If ActivateState_old(i) >= 0 Then
                            changeShapeColor(frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(i)), False)
                        End If
                        If myShapes.Template.ToString.Equals("Delay") OrElse myShapes.Template.ToString.Equals("Verify") Then
                            ms.SetCaptionText(0, Text4ResumeDisplay(i))
                        End If
                    End If
                    ' Standard run sequence for the fault state. The globals are copied into the
                    ' fresh local buffers, analog values are converted, and after DoWork the
                    ' locals are written back and transmission is flagged for this state.
                    clearTransmit_g(i)
                    Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                    For j = 0 To ConFigDevice.AnalogInputQty - 1
                        Analog2Raw(j, AIArray(j))
                    Next
                    ' A fault shape without a script still goes through the copy-in and copy-out
                    ' steps around this call.
                    If script(i)(isFault) IsNot Nothing Then
                        script(i)(isFault).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                  DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                    End If
                    DisplayDebug(False)
                    putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)

                    setTransmitFlag4Tx(i, isFault)

                    If FirstTimeEnterState Then
                        If ForceFirstFlag Then ForceFirstFlag = False
                    End If

                    ' On CAN, a fault state with a nonzero TimeOut raises StateIsFirstEnter again
                    ' each time the elapsed time reaches TimeOut milliseconds. Example: TimeOut
                    ' 500 and 0.620 s elapsed gives 620 ≥ 500, so the entry time is reset and the
                    ' flag is set.
                    If ConFigDevice.Protocol = ProtocolEnum.CAN Then
                        If TimeOut(i)(isFault) <> 0 Then
                            time_s = Now.Subtract(TimeEnterFaultOrWarning(i))
                            If (time_s.Milliseconds + time_s.Seconds * 1000 + time_s.Minutes * 60 * 1000) >= TimeOut(i)(isFault) Then
                                TimeEnterFaultOrWarning(i) = Now
                                StateIsFirstEnter(i) = True
                            End If

                        End If
                    End If
                    ' Making both values equal means that, once the fault inputs clear, the normal
                    ' path treats the fault state as already entered. It then runs that state and
                    ' continues from its NextSeq.
                    ActivateState(i) = isFault
                    ActivateState_old(i) = ActivateState(i)

                    ' Skips the warning check and normal sequencing for this device on this call.
                    Continue For

                End If

            End If

            ' Warning handling mirrors the fault branch and is reached only when no fault state
            ' was taken above.
            If WarningInput_g(i, 0) = True OrElse
               WarningInput_g(i, 1) = True OrElse
               WarningInput_g(i, 2) = True OrElse
               WarningInput_g(i, 3) = True OrElse
               WarningInput_g(i, 4) = True OrElse
               WarningInput_g(i, 5) = True OrElse
               WarningInput_g(i, 6) = True OrElse
               WarningInput_g(i, 7) = True OrElse
               WarningInput_g(i, 8) = True OrElse
               WarningInput_g(i, 9) = True OrElse
               WarningInput_g(i, 10) = True OrElse
               WarningInput_g(i, 11) = True OrElse
               WarningInput_g(i, 12) = True OrElse
               WarningInput_g(i, 13) = True OrElse
               WarningInput_g(i, 14) = True OrElse
               WarningInput_g(i, 15) = True OrElse
               WarningInput_g(i, 16) = True OrElse
               WarningInput_g(i, 17) = True OrElse
               WarningInput_g(i, 18) = True OrElse
               WarningInput_g(i, 19) = True OrElse
               WarningInput_g(i, 20) = True OrElse
               WarningInput_g(i, 21) = True OrElse
               WarningInput_g(i, 22) = True OrElse
               WarningInput_g(i, 23) = True OrElse
               WarningInput_g(i, 24) = True OrElse
               WarningInput_g(i, 25) = True OrElse
               WarningInput_g(i, 26) = True OrElse
               WarningInput_g(i, 27) = True OrElse
               WarningInput_g(i, 28) = True OrElse
               WarningInput_g(i, 29) = True OrElse
               WarningInput_g(i, 30) = True OrElse
               WarningInput_g(i, 31) = True Then
                FakeStateIsFirstEnter(i) = False
                ' A negative index means no warning state applies. Control then falls through to
                ' normal sequencing.
                isWarning = existWarningState(i)
                If isWarning >= 0 Then 'last state is warning, but didn't activate script
                    Shapes = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(isWarning)

                    changeShapeColor(Shapes, True)
                    ' Only a newly taken warning state resets the entry time and restores the
                    ' previous shape's colour and caption.
                    If ActivateState(i) <> isWarning Then 'just enter a new warning state, not previous remained.
                        StateIsFirstEnter(i) = True
                        If ConFigDevice.Protocol = ProtocolEnum.CAN Then TimeEnterFaultOrWarning(i) = Now
                        Dim myShapes As Shape
                        myShapes = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                        Dim ms As Dataweb.NShape.Advanced.ICaptionedShape = myShapes

                        changeShapeColor(myShapes, False)
                        If ActivateState_old(i) >= 0 Then
                            changeShapeColor(frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(i)), False)
                        End If
                        If myShapes.Template.ToString.Equals("Delay") OrElse myShapes.Template.ToString.Equals("Verify") Then
                            ms.SetCaptionText(0, Text4ResumeDisplay(i))
                        End If
                    End If

                    ' Same run sequence as the fault branch, applied to the warning state's
                    ' script.
                    clearTransmit_g(i)
                    Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                    For j = 0 To ConFigDevice.AnalogInputQty - 1
                        Analog2Raw(j, AIArray(j))
                    Next

                    If script(i)(isWarning) IsNot Nothing Then
                        script(i)(isWarning).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)
                    End If

                    DisplayDebug(False)
                    putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)

                    setTransmitFlag4Tx(i, isWarning)

                    If FirstTimeEnterState Then
                        If ForceFirstFlag Then ForceFirstFlag = False
                    End If

                    ' Same periodic CAN re-entry rule as for faults, using this warning state's
                    ' TimeOut.
                    If ConFigDevice.Protocol = ProtocolEnum.CAN Then
                        If TimeOut(i)(isWarning) <> 0 Then
                            time_s = Now.Subtract(TimeEnterFaultOrWarning(i))
                            If (time_s.Milliseconds + time_s.Seconds * 1000 + time_s.Minutes * 60 * 1000) >= TimeOut(i)(isWarning) Then
                                TimeEnterFaultOrWarning(i) = Now
                                StateIsFirstEnter(i) = True
                            End If

                        End If
                    End If
                    ' The warning state is recorded as both current and already entered, so
                    ' sequencing resumes from it after the warning inputs clear.
                    ActivateState(i) = isWarning
                    ActivateState_old(i) = ActivateState(i)

                    Continue For

                End If
            End If


            ' This single-pass loop lets Exit For and Continue For both end this device's state
            ' handling early. Continue For here only continues the k loop, which then finishes.
            For k = 0 To 0
                Shapes = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                Dim mss As Dataweb.NShape.Advanced.ICaptionedShape = Shapes

                ' Delay state: the shape's caption is used as a countdown that decreases by 150 on
                ' each call. The state advances when the countdown runs out.
                If Shapes.Template.ToString.Equals("Delay") Then
                    IsDelayState(i) = True
                    ' First call after entering the Delay state.
                    If ActivateState_old(i) <> ActivateState(i) Then
                        ' Entry is postponed by Wait4Display(i) calls. Example: a value of 2 skips
                        ' two calls before the script runs on the third.
                        If Wait4Display(i) <> 0 Then
                            Wait4Display(i) -= 1
                            Continue For
                        End If
                        ' Any exception from un-highlighting the previous shape is swallowed, so
                        ' entry into the Delay state continues regardless.
                        Try
                            changeShapeColor(frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(i)), False)
                        Catch ex As Exception
                        End Try

                        ' The original caption is saved before it is replaced by the countdown. It
                        ' is restored when the delay ends or a fault or warning interrupts it.
                        Text4ResumeDisplay(i) = mss.GetCaptionText(0)

                        changeShapeColor(Shapes, True)
                        ' With no script, StateNo is 0. The caption becomes 0 and the next call
                        ' ends the delay, since 0 is below 150.
                        If script(i)(ActivateState(i)) Is Nothing Then
                            StateNo = 0
                        Else
                            'if state not ">=0", don't clear, when press open button, we want it can open.
                            clearTransmit_g(i)
                            Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                            For j = 0 To ConFigDevice.AnalogInputQty - 1
                                Analog2Raw(j, AIArray(j))
                            Next
                            script(i)(ActivateState(i)).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                            DisplayDebug(False)
                            putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)

                            setTransmitFlag4Tx(i, ActivateState(i))
                        End If

                        ' The caption now holds StateNo, the starting countdown value produced by
                        ' the script.
                        mss.SetCaptionText(0, StateNo)
                        ActivateState_old(i) = ActivateState(i)
                    Else
                        ' The caption is read back as a number and reduced by 150 on each call.
                        ' Values below 150 count as finished. Example: 400 becomes 250, then 100,
                        ' then 0 on the third call after entry.
                        j = mss.GetCaptionText(0)
                        j = IIf(j < 150, 0, j - 150)
                        If j = 0 Then
                            mss.SetCaptionText(0, Text4ResumeDisplay(i))
                            changeShapeColor(Shapes, False)
                            ' Moves to the next state when NextSeq is set. Otherwise
                            ' ActivateState_old is set to a neighbouring index (for example 0
                            ' gives 1, 4 gives 3), so the next call sees a change and re-enters
                            ' this same Delay state.
                            If NextSeq(i)(ActivateState(i)) >= 0 Then
                                ActivateState(i) = NextSeq(i)(ActivateState(i))
                            Else
                                ActivateState_old(i) = IIf(ActivateState(i) > 0, ActivateState(i) - 1, ActivateState(i) + 1)
                            End If
                        Else
                            mss.SetCaptionText(0, j)

                        End If
                    End If
                    ' Ends this device's turn whether the delay is still counting or has just
                    ' finished.
                    Exit For 'exit for
                End If

                '20150115, add NextSeq_Fail begin
                If Shapes.Template.ToString.Equals("Verify") Then
                    IsDelayState(i) = True
                    If ActivateState_old(i) <> ActivateState(i) Then
                        ' While entry is postponed, pending transmissions are cleared so nothing
                        ' is sent for the waiting state.
                        If Wait4Display(i) <> 0 Then
                            Wait4Display(i) -= 1
                            clearTransmit_g(i)
                            Continue For
                        End If

                        Try
                            changeShapeColor(frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(i)), False)
                        Catch ex As Exception
                        End Try

                        ' The original caption is saved for restoring when the Verify state is
                        ' left.
                        Text4ResumeDisplay(i) = mss.GetCaptionText(0)

                        changeShapeColor(Shapes, True)

                        ' With a nonzero TimeOut, the countdown starts at TimeOut and the script
                        ' runs once. If it does not pass, later calls take the branch below that
                        ' reruns the script and counts the caption down.
                        If TimeOut(i)(ActivateState(i)) <> 0 Then
                            mss.SetCaptionText(0, TimeOut(i)(ActivateState(i)))
                            ' FakeStateIsFirstEnter is set only by the neighbouring-index
                            ' re-entry. A state re-entered that way therefore does not raise
                            ' StateIsFirstEnter again.
                            If FakeStateIsFirstEnter(i) = False Then
                                StateIsFirstEnter(i) = True
                            End If
                            'if state not ">=0", don't clear, when press open button, we want it can open.
                            clearTransmit_g(i)
                            Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                            For j = 0 To ConFigDevice.AnalogInputQty - 1
                                Analog2Raw(j, AIArray(j))
                            Next

                            script(i)(ActivateState(i)).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                            DisplayDebug(False)
                            putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                            setTransmitFlag4Tx(i, ActivateState(i))
                            ActivateState_old(i) = ActivateState(i)
                            ' On pass, the next state comes from NextSeq. If NextSeq is negative,
                            ' the neighbouring-index trick forces a re-entry of this state, marked
                            ' as not a real entry.
                            If Passed Then
                                If NextSeq(i)(ActivateState(i)) >= 0 Then
                                    ActivateState(i) = NextSeq(i)(ActivateState(i))
                                    FakeStateIsFirstEnter(i) = False
                                Else
                                    ActivateState_old(i) = IIf(ActivateState(i) > 0, ActivateState(i) - 1, ActivateState(i) + 1)
                                    FakeStateIsFirstEnter(i) = True
                                End If
                                ' The colour and original caption are restored only when the state
                                ' actually changes.
                                If ActivateState_old(i) <> ActivateState(i) Then
                                    changeShapeColor(Shapes, False)
                                    mss.SetCaptionText(0, Text4ResumeDisplay(i))
                                End If
                            End If
                            Exit For
                        Else
                            If FakeStateIsFirstEnter(i) = False Then
                                StateIsFirstEnter(i) = True
                            End If
                            'if state not ">=0", don't clear, when press open button, we want it can open.
                            clearTransmit_g(i)
                            Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                            For j = 0 To ConFigDevice.AnalogInputQty - 1
                                Analog2Raw(j, AIArray(j))
                            Next

                            script(i)(ActivateState(i)).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                            DisplayDebug(False)
                            putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                            setTransmitFlag4Tx(i, ActivateState(i))
                            ActivateState_old(i) = ActivateState(i)
                            If Passed Then
                                If NextSeq(i)(ActivateState(i)) >= 0 Then
                                    ActivateState(i) = NextSeq(i)(ActivateState(i))
                                    If ActivateState_old(i) <> ActivateState(i) Then
                                        ' A real state change clears any postponement left over,
                                        ' so the next state is entered without waiting.
                                        Wait4Display(i) = 0
                                    End If
                                    FakeStateIsFirstEnter(i) = False
                                Else
                                    ActivateState_old(i) = IIf(ActivateState(i) > 0, ActivateState(i) - 1, ActivateState(i) + 1)
                                    FakeStateIsFirstEnter(i) = True
                                End If

                            Else
                                ' Fail path: NextSeq_Fail when set, otherwise the same forced
                                ' re-entry of this state.
                                If NextSeq_Fail(i)(ActivateState(i)) >= 0 Then
                                    ActivateState(i) = NextSeq_Fail(i)(ActivateState(i))
                                    If ActivateState_old(i) <> ActivateState(i) Then
                                        Wait4Display(i) = 0
                                    End If
                                    FakeStateIsFirstEnter(i) = False
                                Else
                                    ActivateState_old(i) = IIf(ActivateState(i) > 0, ActivateState(i) - 1, ActivateState(i) + 1)
                                    FakeStateIsFirstEnter(i) = True
                                End If
                            End If
                            Exit For
                        End If

                    Else
                        ' Already inside the Verify state: the script reruns on every call until
                        ' it passes or the countdown expires.
                        clearTransmit_g(i)
                        Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                        For j = 0 To ConFigDevice.AnalogInputQty - 1
                            Analog2Raw(j, AIArray(j))
                        Next

                        script(i)(ActivateState(i)).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                        DisplayDebug(False)
                        putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                        setTransmitFlag4Tx(i, ActivateState(i))
                        If Passed Then
                            If NextSeq(i)(ActivateState(i)) >= 0 Then
                                ActivateState(i) = NextSeq(i)(ActivateState(i))
                                FakeStateIsFirstEnter(i) = False
                            Else
                                ActivateState_old(i) = IIf(ActivateState(i) > 0, ActivateState(i) - 1, ActivateState(i) + 1)
                                FakeStateIsFirstEnter(i) = True
                            End If
                            If ActivateState_old(i) <> ActivateState(i) Then
                                changeShapeColor(Shapes, False)
                                mss.SetCaptionText(0, Text4ResumeDisplay(i))
                            End If
                        Else
                            ' Example with TimeOut 500: entry sets the caption to 500. Failing
                            ' calls then show 350, 200 and 50. The next call reads 50, which is
                            ' below 150, gives 0 and takes the fail route. TimeOut 0 fails on the
                            ' first failing call.
                            If TimeOut(i)(ActivateState(i)) <> 0 Then
                                j = mss.GetCaptionText(0)
                                j = IIf(j < 150, 0, j - 150)
                            Else
                                j = 0
                            End If
                            If j = 0 Then
                                If NextSeq_Fail(i)(ActivateState(i)) >= 0 Then
                                    ActivateState(i) = NextSeq_Fail(i)(ActivateState(i))
                                    FakeStateIsFirstEnter(i) = False
                                Else
                                    ActivateState_old(i) = IIf(ActivateState(i) > 0, ActivateState(i) - 1, ActivateState(i) + 1)
                                    FakeStateIsFirstEnter(i) = True
                                End If
                                If ActivateState_old(i) <> ActivateState(i) Then
                                    changeShapeColor(Shapes, False)
                                    mss.SetCaptionText(0, Text4ResumeDisplay(i))
                                End If
                                ' The original caption is put back whenever the countdown has
                                ' expired, including when the state does not change.
                                mss.SetCaptionText(0, Text4ResumeDisplay(i))
                            Else
                                mss.SetCaptionText(0, j)
                                ' Still counting: the device stays marked as being in a timed
                                ' state and its turn ends here.
                                IsDelayState(i) = True
                                Exit For
                            End If
                        End If
                    End If

                    '20170724 Changed for CANOpen State sometimes don't change in NI target
                ElseIf ActivateState_old(i) <> ActivateState(i) Then
                    ' StateIsFirstEnter is skipped for a re-entry forced by the neighbouring-index
                    ' trick.
                    If FakeStateIsFirstEnter(i) = False Then
                        StateIsFirstEnter(i) = True
                    End If
                    If ConFigDevice.Protocol = ProtocolEnum.CAN Then
                        TimeEnterFaultOrWarning(i) = Now
                    End If
                    ' Entry is postponed by Wait4Display(i) calls, with transmissions cleared on
                    ' each skipped call.
                    If Wait4Display(i) <> 0 Then
                        Wait4Display(i) -= 1
                        clearTransmit_g(i)
                        Continue For
                    End If
                    ' Exceptions while un-highlighting the previous state are swallowed so the new
                    ' state still runs.
                    Try
                        changeShapeColor(frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState_old(i)), False)
                    Catch ex As Exception
                    End Try
                    changeShapeColor(Shapes, True)

                    'if state not ">=0", don't clear, when press open button, we want it can open.
                    clearTransmit_g(i)
                    Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                    For j = 0 To ConFigDevice.AnalogInputQty - 1
                        Analog2Raw(j, AIArray(j))
                    Next
                    script(i)(ActivateState(i)).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                    DisplayDebug(False)
                    putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                    setTransmitFlag4Tx(i, ActivateState(i))
                    If FirstTimeEnterState Then
                        If ForceFirstFlag Then ForceFirstFlag = False
                    End If

                    ' After its entry run, the state is marked as entered and moves to NextSeq
                    ' straight away when one is set. With no NextSeq, the next call takes the
                    ' steady-state branch below.
                    ActivateState_old(i) = ActivateState(i)
                    If NextSeq(i)(ActivateState(i)) >= 0 Then
                        ActivateState(i) = NextSeq(i)(ActivateState(i))
                        Wait4Display(i) = 0
                    End If
                    Exit For
                Else


                    ' Steady state: the same state is run again on every call until sequencing
                    ' moves it on.
                    clearTransmit_g(i)
                    Global2SubArgument_new(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                    For j = 0 To ConFigDevice.AnalogInputQty - 1
                        Analog2Raw(j, AIArray(j))
                    Next
                    script(i)(ActivateState(i)).DoWork(CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, RawAnalogInput,
                                                      DIArray, Fault, Warning, Activate, Passed, StateNo, Debug, DebugSng)

                    DisplayDebug(False)
                    putLocal2Global(i, CANID, J1939ID, CANOpencommand, CANOpenData, Data, J1939Data, AIArray, DIArray, Fault, Warning, Activate)
                    setTransmitFlag4Tx(i, ActivateState(i))


                    If FirstTimeEnterState Then
                        If ForceFirstFlag Then ForceFirstFlag = False
                    End If
                    'check time every state
                    If Shapes.Template.ToString.Equals("Fault") OrElse Shapes.Template.ToString.Equals("Warn") Then
                        If ConFigDevice.Protocol = ProtocolEnum.CAN AndAlso TimeOut(i)(ActivateState(i)) <> 0 Then
                            time_s = Now.Subtract(TimeEnterFaultOrWarning(i))
                            If (time_s.Milliseconds + time_s.Seconds * 1000 + time_s.Minutes * 60 * 1000) >= TimeOut(i)(ActivateState(i)) Then
                                TimeEnterFaultOrWarning(i) = Now
                                StateIsFirstEnter(i) = True
                            End If
                        End If
                    End If


                    ' Advancing here means a state with a NextSeq runs once in steady state before
                    ' moving on. Wait4Display is reset only on a real change.
                    ActivateState_old(i) = ActivateState(i)
                    If NextSeq(i)(ActivateState(i)) >= 0 Then
                        ActivateState(i) = NextSeq(i)(ActivateState(i))
                        If ActivateState_old(i) <> ActivateState(i) Then
                            Wait4Display(i) = 0
                        End If
                    End If
                End If
            Next
        Next
        ' Cleared after all devices are processed, so the J1939 &HFF fill above happens on the
        ' first call only.
        FirstTimeEnterState = False
    End Sub

End Class
