' Links this simulator form with an external application over VrSerialPort1 in both directions.
' The DataReceived handler runs a byte-by-byte state machine that decodes checksummed frames
' carrying analog values, digital inputs, fault words, warning words and a connect/disconnect
' command. It stores each accepted frame in shared *FrmExternalApp records under two SyncLock
' objects. The timExternalApp timer compares those records with their _old copies, copies changes
' into the global input tables, refreshes the open MDI child forms and acts on the command. The
' same timer writes outgoing fault/warning and debug frames whenever PrepareOutPut4ExternalAPP has
' left values that differ from what was last sent.
Imports System.IO.Ports

#Const _init_debugCAP = 1
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes incoming frames one byte at a time. Every frame begins with a leading byte. A value
    ''' of 0 to 3 is a device number, followed by a type byte, a payload and a 16-bit checksum sent
    ''' low byte first. A value of &amp;HFF starts a command frame. The checksum is the plain sum of
    ''' every byte before it, compared on its low 16 bits only. A frame that fails the check is
    ''' dropped silently and the parser waits for the next leading byte.
    ''' </summary>
    Private Sub VrSerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles VrSerialPort1.DataReceived
        ' These are Static so the parse position and partial frame survive between DataReceived
        ' events. A frame split across several events resumes where it stopped. RxStatus counts
        ' the bytes consumed in the current frame, and 0 means waiting for a leading byte.
        Static RxStatus As Integer = 0
        Static RxDataEncodeType As Byte
        Static RxType As Byte
        Static RxTemp As Integer = 0
        Static Rxchecksum As Integer = 0
        Static RxData As Byte() = New Byte(3) {} ' as longest data type is float whose lens is 4

        ' Per-type holders for the frame being assembled. They are copied into the shared records
        ' only once the checksum matches.
        Static RxAnalogInfor As AnalogInforStru
        Static RxDinInfor As DinInforStru

        Static RxFaultInInfor As FaultInInforStru
        Static RxWarnInInfor As WarnInInforStru

        Static RxCMDCtrl As InputCMDStru
        ' Drains everything buffered at the time of each check. In state 0 a single pass reads the
        ' leading byte and then, through the Select below, also the type byte or the command's low
        ' byte, so that pass consumes two bytes.
        Do While (Me.VrSerialPort1.BytesToRead > 0)
            If (RxStatus = 0) Then
                RxDataEncodeType = Me.VrSerialPort1.ReadByte
                RxStatus += 1
            End If
            ' An unknown leading byte falls to Case Else, which discards it and resets. The next
            ' byte is then tried as a frame start, and this is how the parser resynchronises after
            ' noise.
            Select Case RxDataEncodeType
                Case 0 To 3
                    If (RxStatus = 1) Then
                        RxType = Me.VrSerialPort1.ReadByte
                        RxStatus += 1
                    Else
                        ' The type byte picks the payload layout. Frame lengths, checksum
                        ' included, are 9 bytes for analog (type 0), 6 for digital input (type 1)
                        ' and 8 for fault (type 2) and warning (type 3) frames.
                        Select Case RxType
                            Case 0
                                ' The analog payload is a channel number followed by a 4-byte
                                ' single. Example: device 1, type 0, channel 2 and bytes 00 00 80
                                ' 3F (1.0 on a little-endian machine) give a checksum of
                                ' 1+0+2+0+0+&H80+&H3F = &HC2, sent as C2 00.
                                If (RxStatus = 2) Then
                                    RxAnalogInfor.DeviceNo = RxDataEncodeType
                                    RxAnalogInfor.WhichType = RxType
                                    RxAnalogInfor.AnalogNo = Me.VrSerialPort1.ReadByte
                                    ' Starts a new running sum for this frame. Leftovers from an
                                    ' earlier frame cannot affect it because the sum is assigned
                                    ' here, not added to.
                                    Rxchecksum = RxDataEncodeType + RxType + RxAnalogInfor.AnalogNo
                                ElseIf (RxStatus = 3) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 4) Then
                                    RxData(1) = Me.VrSerialPort1.ReadByte
                                    Rxchecksum += RxData(1)
                                ElseIf (RxStatus = 5) Then
                                    RxData(2) = Me.VrSerialPort1.ReadByte
                                    Rxchecksum += RxData(2)
                                ElseIf (RxStatus = 6) Then
                                    RxData(3) = Me.VrSerialPort1.ReadByte
                                    Rxchecksum += RxData(3)

                                    ' BitConverter reads the four bytes in the machine's byte
                                    ' order, so the sender must use the same order for the float
                                    ' to come out right.
                                    RxAnalogInfor.Analog = System.BitConverter.ToSingle(RxData, 0)

                                ElseIf (RxStatus = 7) Then
                                    ' Low byte of the received checksum. The high byte arrives in
                                    ' the next state and is shifted left by 8 before the compare.
                                    RxTemp = Me.VrSerialPort1.ReadByte
                                ElseIf (RxStatus = 8) Then
                                    RxTemp = RxTemp + (Me.VrSerialPort1.ReadByte << 8)
                                    If ((Rxchecksum And &HFFFF) = (RxTemp And &HFFFF)) Then
                                        ' RxDataExternalAppSyncLock is also taken by
                                        ' timExternalApp_Tick while it reads these records.
                                        ' Holding it here keeps the timer from seeing a
                                        ' half-written device entry.
                                        SyncLock RxDataExternalAppSyncLock
                                            ' The record is indexed by the leading byte, which
                                            ' this branch has already limited to 0..3.
                                            AnalogFrmExternalApp(RxAnalogInfor.DeviceNo).DeviceNo = RxAnalogInfor.DeviceNo
                                            AnalogFrmExternalApp(RxAnalogInfor.DeviceNo).AnalogNo = RxAnalogInfor.AnalogNo
                                            AnalogFrmExternalApp(RxAnalogInfor.DeviceNo).Analog = RxAnalogInfor.Analog
                                        End SyncLock
                                    End If
                                    ' Exit Select leaves only the inner Select on RxType. This
                                    ' skips the RxStatus += 1 below, so the reset to 0 holds for
                                    ' the next byte.
                                    RxStatus = 0
                                    Exit Select
                                Else
                                    ' Any state beyond the frame's last byte resets the parser
                                    ' rather than reading further.
                                    RxStatus = 0
                                    Exit Select
                                End If
                                ' Reached only from states that still expect more bytes, so it
                                ' advances to the next byte position of the frame.
                                RxStatus += 1
                            Case 1
                                ' The digital input word is 16 bits, low byte first. Example:
                                ' bytes 05 01 give Din = &H0105.
                                If (RxStatus = 2) Then
                                    RxDinInfor.DeviceNo = RxDataEncodeType
                                    RxDinInfor.WhichType = RxType
                                    RxDinInfor.Din = Me.VrSerialPort1.ReadByte
                                    Rxchecksum = RxDataEncodeType + RxType + RxDinInfor.Din
                                ElseIf (RxStatus = 3) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    ' Adds the second byte as the high half of the word. This
                                    ' relies on Din having been set to the low byte in state 2 of
                                    ' the same frame.
                                    RxDinInfor.Din += (CUShort(RxData(0)) << 8)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 4) Then
                                    RxTemp = Me.VrSerialPort1.ReadByte
                                ElseIf (RxStatus = 5) Then
                                    RxTemp = RxTemp + (Me.VrSerialPort1.ReadByte << 8)
                                    If ((Rxchecksum And &HFFFF) = (RxTemp And &HFFFF)) Then
                                        SyncLock RxDataExternalAppSyncLock
                                            DinFrmExternalApp(RxDinInfor.DeviceNo).DeviceNo = RxDinInfor.DeviceNo

                                            DinFrmExternalApp(RxDinInfor.DeviceNo).Din = RxDinInfor.Din
                                        End SyncLock
                                    End If
                                    RxStatus = 0
                                    Exit Select
                                Else
                                    RxStatus = 0
                                    Exit Select
                                End If
                                RxStatus += 1
                            Case 2
                                ' Fault words are 32 bits, least significant byte first. Each
                                ' later byte is added in with shifts of 8, 16 and 24, and each
                                ' byte is also added to the running checksum.
                                If (RxStatus = 2) Then
                                    RxFaultInInfor.DeviceNo = RxDataEncodeType
                                    RxFaultInInfor.WhichType = RxType
                                    RxFaultInInfor.FaultIn = Me.VrSerialPort1.ReadByte
                                    Rxchecksum = RxDataEncodeType + RxType + RxFaultInInfor.FaultIn
                                ElseIf (RxStatus = 3) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    RxFaultInInfor.FaultIn += (CUInt(RxData(0)) << 8)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 4) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    RxFaultInInfor.FaultIn += (CUInt(RxData(0)) << 16)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 5) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    RxFaultInInfor.FaultIn += (CUInt(RxData(0)) << 24)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 6) Then
                                    RxTemp = Me.VrSerialPort1.ReadByte
                                ElseIf (RxStatus = 7) Then
                                    RxTemp = RxTemp + (Me.VrSerialPort1.ReadByte << 8)
                                    ' Only a matching frame replaces the stored fault word. A
                                    ' failed one leaves the previous value in place.
                                    If ((Rxchecksum And &HFFFF) = (RxTemp And &HFFFF)) Then
                                        SyncLock RxDataExternalAppSyncLock
                                            FaultFrmExternalApp(RxFaultInInfor.DeviceNo).DeviceNo = RxFaultInInfor.DeviceNo
                                            FaultFrmExternalApp(RxFaultInInfor.DeviceNo).FaultIn = RxFaultInInfor.FaultIn
                                        End SyncLock
                                    End If
                                    RxStatus = 0
                                    Exit Select
                                Else
                                    RxStatus = 0
                                    Exit Select
                                End If
                                RxStatus += 1
                            Case 3
                                ' Warning words follow the same 4-byte, least-significant-first
                                ' layout and checksum as fault words.
                                If (RxStatus = 2) Then
                                    RxWarnInInfor.DeviceNo = RxDataEncodeType
                                    RxWarnInInfor.WhichType = RxType
                                    RxWarnInInfor.WarnIn = Me.VrSerialPort1.ReadByte
                                    Rxchecksum = RxDataEncodeType + RxType + RxWarnInInfor.WarnIn
                                ElseIf (RxStatus = 3) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    RxWarnInInfor.WarnIn += (CUInt(RxData(0)) << 8)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 4) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    RxWarnInInfor.WarnIn += (CUInt(RxData(0)) << 16)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 5) Then
                                    RxData(0) = Me.VrSerialPort1.ReadByte
                                    RxWarnInInfor.WarnIn += (CUInt(RxData(0)) << 24)
                                    Rxchecksum += RxData(0)
                                ElseIf (RxStatus = 6) Then
                                    RxTemp = Me.VrSerialPort1.ReadByte
                                ElseIf (RxStatus = 7) Then
                                    RxTemp = RxTemp + (Me.VrSerialPort1.ReadByte << 8)
                                    If ((Rxchecksum And &HFFFF) = (RxTemp And &HFFFF)) Then
                                        SyncLock RxDataExternalAppSyncLock
                                            WarnFrmExternalApp(RxWarnInInfor.DeviceNo).DeviceNo = RxWarnInInfor.DeviceNo
                                            WarnFrmExternalApp(RxWarnInInfor.DeviceNo).WarnIn = RxWarnInInfor.WarnIn
                                        End SyncLock
                                    End If
                                    RxStatus = 0
                                    Exit Select
                                Else
                                    RxStatus = 0
                                    Exit Select
                                End If
                                RxStatus += 1
                            ' An unknown type byte abandons the frame at once, without reading a
                            ' payload.
                            Case Else
                                RxStatus = 0
                        End Select
                    End If

                ' A command frame is &HFF, the command low byte, the command high byte and a
                ' 2-byte checksum, five bytes in all. Example: FF F0 00 gives Command &H00F0 and
                ' checksum &HFF+&HF0+&H00 = &H1EF, sent as EF 01.
                Case &HFF
                    If (RxStatus = 1) Then
                        RxCMDCtrl.DeviceNo = RxDataEncodeType
                        ' The checksum starts from the &HFF leading byte itself, so that byte is
                        ' part of the sum.
                        RxCMDCtrl.checksum = RxDataEncodeType
                        RxCMDCtrl.Command = Me.VrSerialPort1.ReadByte
                        RxCMDCtrl.checksum += RxCMDCtrl.Command
                        RxStatus += 1
                    ElseIf (RxStatus = 2) Then
                        RxCMDCtrl.Command = (Me.VrSerialPort1.ReadByte() << 8) + RxCMDCtrl.Command
                        ' Adds just the newly received high byte. The low byte was already summed
                        ' in the previous state.
                        RxCMDCtrl.checksum += (RxCMDCtrl.Command >> 8) And &HFF

                        RxStatus += 1
                    ElseIf (RxStatus = 3) Then
                        RxTemp = Me.VrSerialPort1.ReadByte
                        RxStatus += 1
                    ElseIf (RxStatus = 4) Then
                        RxTemp += (Me.VrSerialPort1.ReadByte() << 8)
                        If ((RxCMDCtrl.checksum And &HFFFF) = (RxTemp And &HFFFF)) Then
                            SyncLock RxCMDExternalAppSyncLock
                                ' Only the command value is published. The timer acts on it only
                                ' when it differs from the last command it handled.
                                CMDFrmExternalApp.Command = RxCMDCtrl.Command

                            End SyncLock
                        End If
                        RxStatus = 0
                    End If
                ' This also covers leading bytes 4 to &HFE.
                Case Else
                    RxStatus = 0
            End Select
        Loop

        Return
    End Sub 'VrSerialPort1_DataReceived


    ''' <summary>
    ''' Periodic bridge between the shared receive records and the UI and global tables, and the
    ''' only place outgoing frames are written. The timer is switched off at entry and back on at
    ''' the end so a slow pass cannot overlap the next tick. The early exit for a closed port
    ''' re-enables it first for the same reason.
    ''' </summary>
    Private Sub timExternalApp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timExternalApp.Tick
        Dim i, j As Integer
        Dim child As Form
        Dim Isneed2Refresh As Boolean
        Me.timExternalApp.Enabled = False
        If Not VrSerialPort1.IsOpen Then
            Me.timExternalApp.Enabled = True
            Exit Sub
        End If


        ' A command acts once per change of value. Sending the same command twice in a row does
        ' nothing the second time, because _old already holds it.
        SyncLock RxCMDExternalAppSyncLock
            If CMDFrmExternalApp.Command <> CMDFrmExternalApp_old.Command Then
                ' Only the low byte selects the action. &HF0 clicks the online menu item if its
                ' caption still reads "Connect", and &H0F clicks it if it does not, so each
                ' command toggles only when needed.
                Select Case (CMDFrmExternalApp.Command And &HFF)
                    Case &HF0 ''ONLINE
                        If Me.menuItemComOnline.Text = "Connect" Then
                            menuItemComOnline_Click(sender, e)
                        End If
                    Case &HF ''OFFLINE
                        If Me.menuItemComOnline.Text <> "Connect" Then
                            menuItemComOnline_Click(sender, e)
                        End If
                    Case Else
                End Select
                CMDFrmExternalApp_old.Command = CMDFrmExternalApp.Command
            End If
        End SyncLock

        ' Each device is handled in four independent sections: analog, digital input, fault and
        ' warning. Each one detects a change under the lock and updates the globals there, then
        ' refreshes the child forms after the lock is released.
        For i = 0 To (ConFigDevice.DeviceQty - 1)
            Isneed2Refresh = False

            SyncLock RxDataExternalAppSyncLock
                If (AnalogFrmExternalApp(i).AnalogNo <> AnalogFrmExternalApp_old(i).AnalogNo) OrElse (AnalogFrmExternalApp(i).Analog <> AnalogFrmExternalApp_old(i).Analog) Then
                    ' Channel numbers at or beyond AnalogInputQty are not written to
                    ' AnalogInput_g. The _old copy is still updated below, so the same
                    ' out-of-range value is not examined again.
                    If (AnalogFrmExternalApp(i).AnalogNo < ConFigDevice.AnalogInputQty) Then
                        AnalogInput_g(i, AnalogFrmExternalApp(i).AnalogNo) = AnalogFrmExternalApp(i).Analog
                        Isneed2Refresh = True
                    End If

                    AnalogFrmExternalApp_old(i).AnalogNo = AnalogFrmExternalApp(i).AnalogNo
                    AnalogFrmExternalApp_old(i).Analog = AnalogFrmExternalApp(i).Analog

                End If
            End SyncLock

            If Isneed2Refresh Then

                Isneed2Refresh = False
                For Each child In Me.MdiChildren
                    If child.GetType Is GetType(frmAnalogInput) Then
                        ' The _old entry is read here because it was just made equal to the
                        ' received value inside the lock.
                        DirectCast(child, frmAnalogInput).setAnalogValue(AnalogFrmExternalApp_old(i).AnalogNo, i, AnalogFrmExternalApp_old(i).Analog)
                    End If
                Next
            End If

            Isneed2Refresh = False
            SyncLock RxDataExternalAppSyncLock
                If (DinFrmExternalApp(i).Din <> DinFrmExternalApp_old(i).Din) Then
                    ' Unpacks the 16-bit word into DinQty booleans, bit j for input j. Example:
                    ' Din = 5 sets inputs 0 and 2 and clears the rest.
                    For j = 0 To (ConFigDevice.DinQty - 1)
                        If ((DinFrmExternalApp(i).Din And (1 << j)) <> 0) Then
                            DigitalInput_g(i, j) = True
                        Else
                            DigitalInput_g(i, j) = False
                        End If
                    Next
                    Isneed2Refresh = True
                    DinFrmExternalApp_old(i).Din = DinFrmExternalApp(i).Din
                End If
            End SyncLock

            If Isneed2Refresh Then

                Isneed2Refresh = False
                For Each child In Me.MdiChildren
                    ' Digital inputs are shown on the frmFaultInput window, through its
                    ' setDigitalValue method.
                    If child.GetType Is GetType(frmFaultInput) Then
                        For j = 0 To (ConFigDevice.DinQty - 1)
                            DirectCast(child, frmFaultInput).setDigitalValue(j, i, DigitalInput_g(i, j))
                        Next
                    End If
                Next
            End If


            Isneed2Refresh = False
            SyncLock RxDataExternalAppSyncLock
                If (FaultFrmExternalApp(i).FaultIn <> FaultFrmExternalApp_old(i).FaultIn) Then
                    ' Bit j of FaultIn becomes FaultInput_g(i, j) for each of the FaultQty
                    ' configured faults.
                    For j = 0 To (ConFigDevice.FaultQty - 1)
                        If ((FaultFrmExternalApp(i).FaultIn And (1 << j)) <> 0) Then
                            FaultInput_g(i, j) = True
                        Else
                            FaultInput_g(i, j) = False
                        End If
                    Next
                    Isneed2Refresh = True
                    FaultFrmExternalApp_old(i).FaultIn = FaultFrmExternalApp(i).FaultIn
                End If
            End SyncLock

            If Isneed2Refresh Then

                Isneed2Refresh = False
                For Each child In Me.MdiChildren
                    If child.GetType Is GetType(frmFaultInput) Then 'screen
                        For j = 0 To (ConFigDevice.FaultQty - 1)
                            DirectCast(child, frmFaultInput).setFaultValue(j, i, FaultInput_g(i, j))
                        Next
                    End If
                Next
            End If

            Isneed2Refresh = False
            SyncLock RxDataExternalAppSyncLock
                If (WarnFrmExternalApp(i).WarnIn <> WarnFrmExternalApp_old(i).WarnIn) Then
                    ' Bit j of WarnIn becomes WarningInput_g(i, j) for each of the WarningQty
                    ' configured warnings.
                    For j = 0 To (ConFigDevice.WarningQty - 1)
                        If ((WarnFrmExternalApp(i).WarnIn And (1 << j)) <> 0) Then
                            WarningInput_g(i, j) = True
                        Else
                            WarningInput_g(i, j) = False
                        End If
                    Next
                    Isneed2Refresh = True
                    WarnFrmExternalApp_old(i).WarnIn = WarnFrmExternalApp(i).WarnIn
                End If
            End SyncLock

            If Isneed2Refresh Then

                Isneed2Refresh = False
                For Each child In Me.MdiChildren
                    If child.GetType Is GetType(frmWarning) Then 'screen

                        For j = 0 To (ConFigDevice.WarningQty - 1)
                            DirectCast(child, frmWarning).setWarninValue(j, i, WarningInput_g(i, j))
                        Next
                    End If
                Next
            End If

        Next
        ' Sends an 11-byte frame for each device whose fault or warning word changed since the
        ' last send. Layout: byte 0 is the device number, bytes 1 to 4 FaultIn and bytes 5 to 8
        ' WarnIn, each least significant byte first, and bytes 9 and 10 the sum of bytes 0 to 8,
        ' low byte first.
        For i = 0 To (ConFigDevice.DeviceQty - 1)

            If DataToExternalApp(i).FaultIn <> DataToExternalApp_old(i).FaultIn OrElse DataToExternalApp(i).WarnIn <> DataToExternalApp_old(i).WarnIn Then
                Dim TxBuf(10) As Byte
                TxBuf(0) = DataToExternalApp(i).DeviceNo
                TxBuf(1) = (DataToExternalApp(i).FaultIn And &HFFUL)
                TxBuf(2) = ((DataToExternalApp(i).FaultIn >> 8) And &HFFUL)
                TxBuf(3) = ((DataToExternalApp(i).FaultIn >> 16) And &HFFUL)
                TxBuf(4) = ((DataToExternalApp(i).FaultIn >> 24) And &HFFUL)
                TxBuf(5) = (DataToExternalApp(i).WarnIn And &HFFUL)
                TxBuf(6) = ((DataToExternalApp(i).WarnIn >> 8) And &HFFUL)
                TxBuf(7) = ((DataToExternalApp(i).WarnIn >> 16) And &HFFUL)
                TxBuf(8) = ((DataToExternalApp(i).WarnIn >> 24) And &HFFUL)
                ' The sum of nine bytes is at most 9 × 255 = 2295, so it always fits the two
                ' checksum bytes. Example: device 0, FaultIn 3 and WarnIn 0 sum to 3, sent as 03
                ' 00.
                DataToExternalApp(i).checksum = 0
                For j = 0 To 8
                    DataToExternalApp(i).checksum += TxBuf(j)
                Next
                TxBuf(9) = DataToExternalApp(i).checksum And &HFF
                TxBuf(10) = ((DataToExternalApp(i).checksum >> 8) And &HFF)
                Try
                    Me.VrSerialPort1.Write(TxBuf, 0, 11)
                Catch ex As Exception
                    ' A failed write shows the error message to the user.
                    MsgBox(ex.Message)
                End Try


                ' _old is updated even when the write failed, so the frame is sent again only when
                ' FaultIn or WarnIn changes.
                DataToExternalApp_old(i).FaultIn = DataToExternalApp(i).FaultIn
                DataToExternalApp_old(i).WarnIn = DataToExternalApp(i).WarnIn
            End If

        Next

        Dim Isdebug_chanage As Boolean
        Isdebug_chanage = False
        ' Stops at the first differing Debug or DebugSng entry. One change is enough to resend the
        ' whole debug block.
        For i = 0 To 31
            If DebugToExternalApp.Debug(i) <> DebugToExternalApp_old.Debug(i) Then
                Isdebug_chanage = True
                Exit For
            End If

            If DebugToExternalApp.DebugSng(i) <> DebugToExternalApp_old.DebugSng(i) Then
                Isdebug_chanage = True
                Exit For

            End If

        Next

        If Isdebug_chanage Then

            ' The debug frame is 195 bytes: byte 0 is the device number, then 32 16-bit Debug
            ' values at bytes 1 to 64, then 32 singles at bytes 65 to 192, then a 16-bit checksum.
            Dim TxBuf_205(194) As Byte
            Dim TxByte(3) As Byte
            Dim checksum As UInt32 = 0

            TxBuf_205(0) = DebugToExternalApp.DeviceNo

            For i = 0 To 31
                ' Entry i occupies bytes 2i+1 (low) and 2i+2 (high). Example: i = 31 uses bytes 63
                ' and 64.
                TxBuf_205(i * 2 + 1) = (DebugToExternalApp.Debug(i) And &HFF)
                TxBuf_205(i * 2 + 2) = ((DebugToExternalApp.Debug(i) >> 8) And &HFF)
            Next

            For i = 0 To 31
                ' Entry i occupies bytes 4i+65 to 4i+68 in BitConverter's machine byte order.
                ' Example: i = 0 fills bytes 65 to 68 and i = 31 fills bytes 189 to 192, which
                ' ends right before the checksum.
                TxByte = BitConverter.GetBytes(DebugToExternalApp.DebugSng(i))
                TxBuf_205(i * 4 + 65) = TxByte(0)
                TxBuf_205(i * 4 + 66) = TxByte(1)
                TxBuf_205(i * 4 + 67) = TxByte(2)
                TxBuf_205(i * 4 + 68) = TxByte(3)

            Next

            For i = 0 To 192
                checksum += TxBuf_205(i)
                ' Masking on each step keeps the running sum within 16 bits, which matches what
                ' the two checksum bytes can hold.
                checksum = checksum And &HFFFFUL
            Next

            TxBuf_205(193) = checksum And &HFFUL
            TxBuf_205(194) = ((checksum >> 8) And &HFFUL)

            Try
                Me.VrSerialPort1.Write(TxBuf_205, 0, 195)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' As with the fault/warning frame, _old is refreshed whether or not the write
            ' succeeded.
            For i = 0 To 31
                DebugToExternalApp_old.Debug(i) = DebugToExternalApp.Debug(i)
                DebugToExternalApp_old.DebugSng(i) = DebugToExternalApp.DebugSng(i)
            Next

        End If


        Me.timExternalApp.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the outgoing buffers that timExternalApp_Tick compares with their _old copies and
    ''' sends when they differ. It does nothing while the port is closed, so no changes build up
    ''' then.
    ''' </summary>
    Private Sub PrepareOutPut4ExternalAPP()
        Dim DeviceNo, FaultNo, WarnNo, i As Integer
        If Not VrSerialPort1.IsOpen Then Exit Sub
        For DeviceNo = 0 To (ConFigDevice.DeviceQty - 1)
            ' Each word is rebuilt from zero, so any bit whose input is now false is cleared.
            ' Example: faults 0 and 2 active give FaultIn = 1 + 4 = 5.
            DataToExternalApp(DeviceNo).FaultIn = 0
            For FaultNo = 0 To (ConFigDevice.FaultQty - 1)
                If (FaultInput_g(DeviceNo, FaultNo)) Then
                    DataToExternalApp(DeviceNo).FaultIn += CType((1 << FaultNo), Integer)
                End If
            Next
            ' WarnIn is built the same way from WarningInput_g, one bit per configured warning.
            DataToExternalApp(DeviceNo).WarnIn = 0
            For WarnNo = 0 To (ConFigDevice.WarningQty - 1)
                If (WarningInput_g(DeviceNo, WarnNo)) Then
                    DataToExternalApp(DeviceNo).WarnIn += CType((1 << WarnNo), Integer)
                End If
            Next

        Next

        ' Debug and DebugSng (frmPCUtility.FieldsMenusReceive.vb) hold 32 entries each.
        For i = 0 To 31
            DebugToExternalApp.Debug(i) = Debug(i)
            DebugToExternalApp.DebugSng(i) = DebugSng(i)

        Next
    End Sub

    ''' <summary>
    ''' Shows the about box modally, so the main form waits until it closes.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim abox As New AboutBox1
        abox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the Windows HTML Help viewer on the help file, named relative to the current working
    ''' directory. The return value of Shell is kept but not used.
    ''' </summary>
    Private Sub HelpMeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpMeToolStripMenuItem.Click
        Dim myset As Object
        myset = Shell("hh.exe CANBUS_Simulator.chm", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Opens an OD_Communication MDI child and then removes the tabs for devices beyond DeviceQty.
    ''' One device keeps only TabPage1, two keep pages 1 and 2, three keep pages 1 to 3, and any
    ''' other count keeps all four. The tabs are removed after Show, once the child window exists.
    ''' </summary>
    Private Sub CommunicationProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommunicationProfileToolStripMenuItem.Click
        Dim f_OD_Communication As New OD_Communication(Me, 20, 0)
        f_OD_Communication.Text = "Communication Profile"
        f_OD_Communication.MdiParent = Me
        f_OD_Communication.Show()

        If (ConFigDevice.DeviceQty = 1) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage2)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 2) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 3) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        End If
    End Sub

    ''' <summary>
    ''' Same window and tab trimming as the communication profile. Only the constructor arguments
    ''' (48, 1) and the caption differ.
    ''' </summary>
    Private Sub RPDOCommunicationParameterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPDOCommunicationParameterToolStripMenuItem.Click
        Dim f_OD_Communication As New OD_Communication(Me, 48, 1)
        f_OD_Communication.Text = "RPDO Communication Parameter"
        f_OD_Communication.MdiParent = Me
        f_OD_Communication.Show()

        If (ConFigDevice.DeviceQty = 1) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage2)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 2) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 3) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as above, with constructor arguments 176 and 2.
    ''' </summary>
    Private Sub RPDOMappingParameterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPDOMappingParameterToolStripMenuItem.Click
        Dim f_OD_Communication As New OD_Communication(Me, 176, 2)
        f_OD_Communication.Text = "RPDO Mapping Parameter"
        f_OD_Communication.MdiParent = Me
        f_OD_Communication.Show()

        If (ConFigDevice.DeviceQty = 1) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage2)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 2) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 3) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as above, with constructor arguments 48 and 3.
    ''' </summary>
    Private Sub TPDOCommunicationParameterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPDOCommunicationParameterToolStripMenuItem.Click
        Dim f_OD_Communication As New OD_Communication(Me, 48, 3)
        f_OD_Communication.Text = "TPDO Communication Parameter"
        f_OD_Communication.MdiParent = Me
        f_OD_Communication.Show()

        If (ConFigDevice.DeviceQty = 1) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage2)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 2) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 3) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as above, with constructor arguments 176 and 4.
    ''' </summary>
    Private Sub TPDOMappingPrameterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPDOMappingPrameterToolStripMenuItem.Click
        Dim f_OD_Communication As New OD_Communication(Me, 176, 4)
        f_OD_Communication.Text = "TPDO Mapping Parameter"
        f_OD_Communication.MdiParent = Me
        f_OD_Communication.Show()

        If (ConFigDevice.DeviceQty = 1) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage2)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 2) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 3) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as above. The constructor receives PRE_OPERATION_CANOPEN and 5.
    ''' </summary>
    Private Sub ManufacturerSpecificProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufacturerSpecificProfileToolStripMenuItem.Click
        Dim f_OD_Communication As New OD_Communication(Me, PRE_OPERATION_CANOPEN, 5)
        f_OD_Communication.Text = "Manufacturer Specific Profile"
        f_OD_Communication.MdiParent = Me
        f_OD_Communication.Show()

        If (ConFigDevice.DeviceQty = 1) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage2)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 2) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage3)
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        ElseIf (ConFigDevice.DeviceQty = 3) Then
            f_OD_Communication.TabControl1.TabPages.Remove(f_OD_Communication.TabPage4)
        End If

    End Sub

End Class
