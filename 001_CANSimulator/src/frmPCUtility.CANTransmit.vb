' Builds and sends the transmit batch for every configured device, and holds the form's helpers
' for arming transmit slots, resetting receive slots, the debug window and per-device protocol
' state. For each device, the transmit routine walks the 30 slots of TxCANFrame_g and keeps only
' those whose word 0 has bit 31 clear. It sorts them into ordinary frames and interconnect frames
' by bit 7 of word 1. Ordinary frames longer than 8 bytes are cut into sequence-numbered segments
' before being handed to TransmitOneFrame_With_Display or TransmitMultipleFrame_With_Display.
' setTransmitFlag4Tx clears bit 31 on the slots that TxMap_g enables for a state, which makes them
' eligible for the transmit routine, while clearReceivedFlag sets bit 31 back on receive slots.
Imports System.Threading
Imports System.IO.Ports
Imports System.Text
Imports PortMon
Imports CANCtrl
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Dataweb.NShape
Imports Dataweb.NShape.WinFormsUI
Imports VirtualSerialPort

Partial Public Class frmPCUtility
    Inherits Form


    '45 Define Array, the last binary bit will describe if this frame is added into this frame group
    '31 Defint Array, the last binary bit will describe if this frame is active
    '45 Define Array, the last binary bit will describe if this frame is added into this frame group
    '29 Bit Array, at most 30 J1939PDU
    '29 Bit Array, at most 30 CANOpenPDU

    '--------------------------------------------------------------------------------
    'Control Message Wheter Delay or Not

    Private Sub CANTransmitFrom_TxCANFrame_g()
        ' Each device builds and sends its own batch; a 5 ms pause at the end of the loop body
        ' separates one device's sends from the next.
        For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
            'THE FOLLOWING VARIABLES WILL BE USED TO SUPPORT MULTI-FRAME TRANSMISSION
            Dim ArrayCanFrame_Sending()() As Byte
            ' Identifier word per outgoing entry, grown one element at a time with ReDim Preserve;
            ' index k pairs with ArrayMultiFrameLen_Sending(k) and ArrayCanFrame_Sending(k).
            Dim ArrayMultiFrame_Sending() As UInteger
            ' DLC of each outgoing entry; after segmentation every value is at most 8.
            Dim ArrayMultiFrameLen_Sending() As Byte
            ' Number of filled ordinary entries, which is also the next write position.
            Dim ArrayMulti_Sending_Idex As Byte
            'THE FOLLOWING VARIABLES WILL BE USED TO SUPPORT INTERCONNECT FRAME TRANSMISSION
            Dim ArrayMultiFrame_Interconnect_Sending() As UInteger
            ' Lengths of interconnect entries, each set to 0 when the entry is added.
            Dim ArrayMultiFrameLen_Interconnect_Sending() As Byte
            ' Number of filled interconnect entries and next write position.
            Dim ArrayMulti_Interconnect_Sending_Idex As Byte

            'currently, the variable for CANBUS transmit purpose has not been initialized, so CAN transmit should be avoid
            If (ConFigDevice.Protocol = 0 AndAlso Me.StateIsFirstEnter(i) = False) Then
                ' Protocol 0 devices whose StateIsFirstEnter flag is False send nothing on this
                ' pass; J1939 and CANopen devices are never skipped here.
                Continue For
            End If
            ' Counters restart at zero for each device, so the arrays below are filled from index
            ' 0 again rather than appended to.
            ArrayMulti_Interconnect_Sending_Idex = 0
            ArrayMulti_Sending_Idex = 0

            ' 300 payload buffers of 8 bytes: 30 slots times at most 10 segments, because a
            ' payload capped at 64 bytes splits into (64-1)\7+1 = 10 segments.
            ReDim ArrayCanFrame_Sending(299)
            For j As Integer = 0 To 299 Step 1
                ReDim ArrayCanFrame_Sending(j)(7)
            Next j
            ' A slot is sent only when word 0 has bit 31 clear; bit 7 of word 1 then selects an
            ' ordinary frame (clear) or an interconnect frame (set). The low 7 bits of word 1 hold
            ' the length, and words 2 onward hold the data bytes.
            For j As Integer = 0 To 29
                'in this for loop, several variable need to be dealt with, 
                'ArrayCanFrame_Sending, ArrayMultiFrame_Sending, ArrayMultiFrameLen_Sending,ArrayMulti_Sending_Idex
                'ArrayMultiFrame_Interconnect_Sending, ArrayMultiFrameLen_Interconnect_Sending,ArrayMulti_Interconnect_Sending_Idex


                '29 Bit Array, at most 30 CAN Frame append to this array if identical
                If (Me.TxCANFrame_g(i)(j)(0) And (&H80000000UI)) = 0 Then
                    'Now the CANFrame of TxCANFrame_g should be checked
                    'To decide if the CanFrame should sent out
                    If ((Me.TxCANFrame_g(i)(j)(1) And (&H80)) = 0) Then
                        'Tx CAN Frame will be sent out
                        'the info of Fram should be obtained and then stored into ArrayMultiFrame_Sending(), ArrayMultiFrameLen_Sending()
                        ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                        ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                        ' The identifier is adjusted by protocol. Extended IDs (protocol 0 without
                        ' 11-bit IDs, and protocol 1) get bit 30 set as a flag. For protocol 0
                        ' with Use11BitsCANID, or any protocol other than 0 or 1, the ID is masked
                        ' to its low 11 bits, which also drops any flag bits.
                        ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = Me.TxCANFrame_g(i)(j)(0)
                        If ConFigDevice.Protocol = 0 Then
                            If ConFigDevice.Use11BitsCANID = False Then
                                ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) Or (&H40000000UI)
                            Else
                                ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = (ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) And (&H7FF))
                            End If
                        ElseIf ConFigDevice.Protocol = 1 Then
                            ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) Or (&H40000000UI)
                        Else
                            ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = (ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) And (&H7FF))
                        End If

                        ' Length comes from the low 7 bits of word 1, clamped to 64; e.g. 0x4A
                        ' (74) becomes 64, while 0x0C (12) stays 12.
                        ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex) = IIf(((Me.TxCANFrame_g(i)(j)(1) And &H7F) >= &H40), &H40, (Me.TxCANFrame_g(i)(j)(1) And (&H7F)))
                        ' Up to 8 bytes fit in one frame: words 2 to 9 are copied unchanged, the
                        ' index advances once, and the DLC stays at the stored length.
                        If ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex) <= 8 Then
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(0) = Me.TxCANFrame_g(i)(j)(2)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(1) = Me.TxCANFrame_g(i)(j)(3)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(2) = Me.TxCANFrame_g(i)(j)(4)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(3) = Me.TxCANFrame_g(i)(j)(5)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(4) = Me.TxCANFrame_g(i)(j)(6)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(5) = Me.TxCANFrame_g(i)(j)(7)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(6) = Me.TxCANFrame_g(i)(j)(8)
                            ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(7) = Me.TxCANFrame_g(i)(j)(9)
                            ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                        Else
                            ' Longer payloads are split into segments. Byte 0 of each segment is
                            ' the segment number m, and bytes 1-7 carry payload bytes m*7 to
                            ' m*7+6, so each segment holds 7 payload bytes.
                            Dim ArrayMultiFrameLen As Integer
                            Dim LoopCount As Integer
                            Dim m As Integer
                            ArrayMultiFrameLen = ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                            ' The segment count rounds up over 7-byte chunks; e.g. length 20 gives
                            ' 19\7+1 = 3 segments carrying 7, 7 and 6 bytes.
                            LoopCount = (ArrayMultiFrameLen - 1) \ 7 + 1

                            For m = 0 To LoopCount - 1 Step 1
                                ' Every segment except the last has DLC 8. The last has its data
                                ' bytes plus the sequence byte; e.g. length 20 gives 20 Mod 7 + 1
                                ' = 7, while a multiple of 7 such as 14 gives a full 8.
                                If m = LoopCount - 1 Then
                                    If ArrayMultiFrameLen Mod 7 = 0 Then
                                        ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex) = &H8
                                    Else
                                        ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrameLen Mod 7 + 1
                                    End If

                                Else
                                    ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex) = &H8
                                End If

                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(0) = m
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(1) = Me.TxCANFrame_g(i)(j)(2 + m * 7)
                                ' After each data byte, the running count m*7+k is compared with
                                ' the payload length. Once it is reached, the segment is closed:
                                ' the index moves past it, both arrays grow by one, the new
                                ' element inherits the identifier, and the segment loop ends. For
                                ' length 10, segment 0 fills bytes 1-7 (count 7), and segment 1
                                ' closes after its byte 3 (count 10).
                                If (m * 7 + 1) >= ArrayMultiFrameLen Then
                                    ' The element added on closing lies at the count, beyond the
                                    ' filled entries; the next slot's ReDim Preserve and
                                    ' assignment overwrite it.
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(2) = Me.TxCANFrame_g(i)(j)(2 + m * 7 + 1)
                                If (m * 7 + 2) >= ArrayMultiFrameLen Then
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(3) = Me.TxCANFrame_g(i)(j)(2 + m * 7 + 2)
                                If (m * 7 + 3) >= ArrayMultiFrameLen Then
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(4) = Me.TxCANFrame_g(i)(j)(2 + m * 7 + 3)
                                If (m * 7 + 4) >= ArrayMultiFrameLen Then
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(5) = Me.TxCANFrame_g(i)(j)(2 + m * 7 + 4)
                                If (m * 7 + 5) >= ArrayMultiFrameLen Then
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(6) = Me.TxCANFrame_g(i)(j)(2 + m * 7 + 5)
                                If (m * 7 + 6) >= ArrayMultiFrameLen Then
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ArrayCanFrame_Sending(ArrayMulti_Sending_Idex)(7) = Me.TxCANFrame_g(i)(j)(2 + m * 7 + 6)

                                ' When all 7 data bytes were written and the payload ends exactly
                                ' here, the segment is closed the same way and the loop exits.
                                If (m * 7 + 7) >= ArrayMultiFrameLen Then
                                    ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                    ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                    ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                    ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                                    Exit For
                                End If
                                ' Otherwise a full segment is committed, and the next entry is
                                ' created with the same identifier for the following segment to
                                ' fill.
                                ArrayMulti_Sending_Idex = ArrayMulti_Sending_Idex + 1
                                ReDim Preserve ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex)
                                ReDim Preserve ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex)
                                ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex) = ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1)
                            Next m
                        End If
                    Else
                        'Tx Interconnect Frame will be sent out
                        ReDim Preserve ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex)
                        ' Interconnect entries carry only an identifier. They get the same
                        ' protocol-based adjustment, a length fixed at 0, and no payload buffer of
                        ' their own.
                        ReDim Preserve ArrayMultiFrameLen_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex)
                        ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) = Me.TxCANFrame_g(i)(j)(0)
                        If ConFigDevice.Protocol = 0 Then
                            If ConFigDevice.Use11BitsCANID = False Then
                                ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) = ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) Or (&H40000000UI)
                            Else
                                ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) = (ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) And (&H7FF))
                            End If
                        ElseIf ConFigDevice.Protocol = 1 Then
                            ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) = ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) Or (&H40000000UI)
                        Else
                            ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) = (ArrayMultiFrame_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) And (&H7FF))
                        End If

                        ArrayMultiFrameLen_Interconnect_Sending(ArrayMulti_Interconnect_Sending_Idex) = 0
                        ArrayMulti_Interconnect_Sending_Idex = ArrayMulti_Interconnect_Sending_Idex + 1
                    End If
                End If



            Next j
            ' Ordinary entries are dispatched by count. A single entry goes through
            ' TransmitOneFrame_With_Display, and 2 to 15 entries go in one
            ' TransmitMultipleFrame_With_Display call; the final False marks them as
            ' non-interconnect.
            If ArrayMulti_Sending_Idex = 1 Then
                TransmitOneFrame_With_Display(i, ArrayMultiFrame_Sending(0), ArrayMultiFrameLen_Sending(0), ArrayCanFrame_Sending(0), False)
            ElseIf ArrayMulti_Sending_Idex > 1 Then
                ' More than 15 entries are sent in batches of 15 plus a remainder. For example, 37
                ' entries give two batches (indices 0-14 and 15-29) and a batch of 7 (30-36),
                ' while 31 entries leave a remainder of 1 that is sent on its own.
                If ArrayMulti_Sending_Idex > 15 Then
                    Dim m, LoopCount, Remain As Integer
                    Dim CanFrameArray() As UInteger
                    Dim CanFrameLen() As Byte
                    Dim CanFrameData()() As Byte
                    LoopCount = ArrayMulti_Sending_Idex \ 15
                    Remain = ArrayMulti_Sending_Idex Mod 15
                    For m = 0 To LoopCount - 1 Step 1
                        ReDim CanFrameArray(0 To 14)
                        ReDim CanFrameLen(0 To 14)
                        ReDim CanFrameData(0 To 14)
                        For p As Integer = 0 To 14 Step 1
                            ' Copies entries m*15 to m*15+14 into the batch; the data rows are
                            ' references to the same 8-byte buffers, not copies of them.
                            CanFrameArray(p) = ArrayMultiFrame_Sending(m * 15 + p)
                            CanFrameLen(p) = ArrayMultiFrameLen_Sending(m * 15 + p)
                            CanFrameData(p) = ArrayCanFrame_Sending(m * 15 + p)
                        Next p
                        TransmitMultipleFrame_With_Display(i, 15, CanFrameArray, CanFrameLen, CanFrameData, False)
                    Next m
                    If Remain <> 0 Then
                        If Remain = 1 Then
                            TransmitOneFrame_With_Display(i, ArrayMultiFrame_Sending(ArrayMulti_Sending_Idex - 1), ArrayMultiFrameLen_Sending(ArrayMulti_Sending_Idex - 1), ArrayCanFrame_Sending(ArrayMulti_Sending_Idex - 1), False)
                        Else
                            ReDim CanFrameArray(0 To Remain - 1)
                            ReDim CanFrameLen(0 To Remain - 1)
                            ReDim CanFrameData(0 To Remain - 1)
                            For p As Integer = 0 To Remain - 1 Step 1
                                CanFrameArray(p) = ArrayMultiFrame_Sending(LoopCount * 15 + p)
                                CanFrameLen(p) = ArrayMultiFrameLen_Sending(LoopCount * 15 + p)
                                CanFrameData(p) = ArrayCanFrame_Sending(LoopCount * 15 + p)
                            Next p
                            TransmitMultipleFrame_With_Display(i, Remain, CanFrameArray, CanFrameLen, CanFrameData, False)
                        End If
                    End If

                Else
                    ' With 2 to 15 entries the whole working arrays are passed along with the
                    ' count; their length can exceed the count by the element added when the last
                    ' segment closed.
                    TransmitMultipleFrame_With_Display(i, ArrayMulti_Sending_Idex, ArrayMultiFrame_Sending, ArrayMultiFrameLen_Sending, ArrayCanFrame_Sending, False)
                End If
            End If
            ' Interconnect entries are sent after the ordinary ones, with True as the last
            ' argument and no 15-entry batching. ArrayCanFrame_Sending is passed as the data
            ' argument even though every interconnect length is 0.
            If ArrayMulti_Interconnect_Sending_Idex = 1 Then
                TransmitOneFrame_With_Display(i, ArrayMultiFrame_Interconnect_Sending(0), ArrayMultiFrameLen_Interconnect_Sending(0), ArrayCanFrame_Sending(0), True)
            ElseIf ArrayMulti_Interconnect_Sending_Idex > 1 Then
                TransmitMultipleFrame_With_Display(i, ArrayMulti_Interconnect_Sending_Idex, ArrayMultiFrame_Interconnect_Sending, ArrayMultiFrameLen_Interconnect_Sending, ArrayCanFrame_Sending, True)
            End If

            Thread.Sleep(5)
        Next i
    End Sub

    ''' <summary>
    ''' Arms one device's slots that TxMap_g(DeviceNo)(StateNo) marks for the given state, under
    ''' protocol 0 only. Clearing bit 31 of word 0 lets CANTransmitFrom_TxCANFrame_g send the slot.
    ''' The J1939 and CANopen words at the same index are masked with PRE_OPERATION_CANOPEN.
    ''' </summary>
    Private Sub setTransmitFlag4Tx(ByVal DeviceNo As Integer, ByVal StateNo As Integer)
        If ConFigDevice.Protocol = 0 Then
            For j As Integer = 0 To 29 Step 1
                If TxMap_g(DeviceNo)(StateNo)(j) = True Then
                    TxCANFrame_g(DeviceNo)(j)(0) = TxCANFrame_g(DeviceNo)(j)(0) And Not (&H80000000UI)
                    TxJ1939_g(DeviceNo)(j)(3) = TxJ1939_g(DeviceNo)(j)(3) And PRE_OPERATION_CANOPEN
                    TxCANOpen_g(DeviceNo)(j)(2) = (TxCANOpen_g(DeviceNo)(j)(2) And PRE_OPERATION_CANOPEN)
                End If
            Next j
        End If

    End Sub
    ''' <summary>
    ''' Resets the receive slots of every device by writing 0x80000000 to word 0 and 0 to word 1.
    ''' The slot count depends on the protocol: RxCANIDQty(i) for protocol 0, a fixed 10 for
    ''' protocol 1, and RPDOQty(i) + 4 for protocol 2.
    ''' </summary>
    Private Sub clearReceivedFlag()
        Dim l As Integer
        'CanFrame which needs responsed: 
        '(a) Received CanFrame Buffer(Not the local buffer)) or local buffer is set with CanFrame data	
        '(b) CanFrame if set need response,then a respose CanFrame will append into tail of the TxCANFrame_g which can set response data
        For i As Integer = 0 To ConFigDevice.DeviceQty - 1 Step 1
            If ConFigDevice.Protocol = 0 Then
                l = Me.ConFigDevice.RxCANIDQty(i)
            ElseIf ConFigDevice.Protocol = 1 Then
                l = 10
            ElseIf ConFigDevice.Protocol = 2 Then
                l = ConFigDevice.RPDOQty(i) + 4
            End If
            For j As Integer = 0 To l - 1 Step 1

                ' Under protocol 0, a device in its delay state keeps its received frames; the
                ' next block resets protocols 1 and 2 whatever IsDelayState returns.
                If Me.IsDelayState(i) = False Then
                    Me.RxCANFrame_g(i)(j)(0) = &H80000000UI
                    Me.RxCANFrame_g(i)(j)(1) = 0
                End If
                If (ConFigDevice.Protocol = 1) OrElse (ConFigDevice.Protocol = 2) Then
                    Me.RxCANFrame_g(i)(j)(0) = &H80000000UI
                    Me.RxCANFrame_g(i)(j)(1) = 0
                End If

            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Opens the debug window as an MDI child of this form when none exists or the previous one was
    ''' disposed, then forces a full first render. A window that is still open is left as it is.
    ''' </summary>
    Private Sub DebugToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugToolStripMenuItem.Click
        If (FrmDebugView Is Nothing) Then
            FrmDebugView = New Debug()
            FrmDebugView.MdiParent = Me
            FrmDebugView.Show()
            Call DisplayDebug(True)
        Else
            If FrmDebugView.IsDisposed Then
                FrmDebugView = New Debug
                FrmDebugView.MdiParent = Me
                FrmDebugView.Show()
                Call DisplayDebug(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renders Debug and DebugSng, 32 entries each, into the debug window, and only while it is
    ''' visible. Values are cached in static arrays between calls, so the text is rebuilt only when
    ''' a render is forced or a change is seen.
    ''' </summary>
    Private Sub DisplayDebug(Optional ByVal initial As Boolean = False)
        Static preDebug(31) As UInt16
        Static preDebugSng(31) As Single
        Static first As Boolean = True
        Dim DebugChanged As Boolean
        If FrmDebugView Is Nothing Then
            Exit Sub
        End If
        ' first is overwritten by the argument on every call, so a forced render happens only when
        ' initial is True.
        first = initial

        If FrmDebugView.Visible = True Then
            DebugChanged = False
            ' The scan stops at the first differing index and updates only that cached entry.
            ' Other changed entries are caught on later calls, but each render rebuilds all 32
            ' rows from the current values.
            For i As Integer = 0 To 31 Step 1
                If preDebug(i) <> Me.Debug(i) Then
                    DebugChanged = True
                    preDebug(i) = Me.Debug(i)
                    Exit For
                ElseIf preDebugSng(i) <> Me.DebugSng(i) Then
                    DebugChanged = True
                    preDebugSng(i) = Me.DebugSng(i)
                    Exit For
                End If
            Next
            If (first = True) OrElse (DebugChanged = True) Then
                Dim DebugDisplay As StringBuilder
                Dim Fmt As String
                first = False
                DebugDisplay = New StringBuilder()
                ' Each row shows the index, the integer value as four-digit hex and as decimal,
                ' and the Single value with three decimals; e.g. Debug(5) = 300 prints Hex:  012C
                ' and Dec: 300.
                Fmt = "{0,-12} {1,11}    {2,-6}{3,-5}        {4,-13} {5,-11}"
                For i As Integer = 0 To 31 Step 1
                    DebugDisplay.AppendLine(String.Format(Fmt, " Debug(" & i & "):", "Hex:  " & Me.Debug(i).ToString("X4"), "Dec: ", Me.Debug(i).ToString("D"), "DebugSng(" & i & "):", DebugSng(i).ToString("F3")))
                Next
                FrmDebugView.setDisplay(DebugDisplay.ToString())
            End If
        End If


    End Sub

    ''' <summary>
    ''' Resets per-device protocol state for device indices 0 to 3. Each device is marked as
    ''' entering for the first time, loses J1939 address permission, takes its configured J1939
    ''' address as the original address, and has its fault/warning timer restarted.
    ''' State4J1939OrCANOpen is zeroed only under protocol 1.
    ''' </summary>
    Private Sub initializeState()
        Me.FirstTimeEnterJ1939OrCANOpen(0) = True
        Me.FirstTimeEnterJ1939OrCANOpen(1) = True
        Me.FirstTimeEnterJ1939OrCANOpen(2) = True
        Me.FirstTimeEnterJ1939OrCANOpen(3) = True
        If ConFigDevice.Protocol = 1 Then
            Me.State4J1939OrCANOpen(0) = 0
            Me.State4J1939OrCANOpen(1) = 0
            Me.State4J1939OrCANOpen(2) = 0
            Me.State4J1939OrCANOpen(3) = 0
        End If
        Me.J1939AddressAllow(0) = False
        Me.J1939AddressAllow(1) = False
        Me.J1939AddressAllow(2) = False
        Me.J1939AddressAllow(3) = False
        Me.J1939OrigialAddress(0) = ConFigDevice.J1939Addr(0)
        Me.J1939OrigialAddress(1) = ConFigDevice.J1939Addr(1)
        Me.J1939OrigialAddress(2) = ConFigDevice.J1939Addr(2)
        Me.J1939OrigialAddress(3) = ConFigDevice.J1939Addr(3)

        ' Now is read once and copied, so all four devices share the identical start time.
        Me.TimeEnterFaultOrWarning(0) = Now
        Me.TimeEnterFaultOrWarning(1) = Me.TimeEnterFaultOrWarning(0)
        Me.TimeEnterFaultOrWarning(2) = Me.TimeEnterFaultOrWarning(0)
        Me.TimeEnterFaultOrWarning(3) = Me.TimeEnterFaultOrWarning(0)
        Me.SDOIdele_need_ReConfigCANbus = False
    End Sub
End Class
