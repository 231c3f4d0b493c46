' Stand-in for the CAN simulator box (a device): a Modbus RTU slave, address 1, on the other end of
' a pseudo-terminal pair (argument: the link, default /tmp/cansim-box). FC13 reads its registers
' (0..3: identify), FC14 stores registers and echoes, FC16 is never answered. Register 310 = 1
' starts streaming: every frame the PC transmits comes back as a received frame, enabled Tx
' watchdogs are sent at their periods, a status block goes out every 100 ms, and bit n of
' DeviceCOMFaultFlag is set while Rx watchdog n has timed out. Lines on standard input inject
' frames as if another ECU sent them: "ID[x] [data bytes]" or "ID[x] r [DLC]" in hex, x marks a
' 29-bit id, e.g. "000 01 00" (CANopen NMT start) or "18EA00F9x EC FE 00" (J1939 request).
Module CanBox
    Private Const SLAVE As Byte = 1
    Private Const WD_DATA As Integer = &H400
    Private ReadOnly Regs(&H4FF) As Integer
    Private ReadOnly WdDataSet(7) As Boolean
    Private ReadOnly LastSeen(7), LastSent(7) As Long
    Private ReadOnly Clock As Stopwatch = Stopwatch.StartNew()
    Private ReadOnly Gate As New Object
    Private Output As FileStream
    Private Streaming As Boolean
    Private LastStatus As Long
    Private Fault As Integer

    Sub Main(ByVal args() As String)
        Dim path As String = If(args.Length > 0, args(0), "/tmp/cansim-box")
        Dim input As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Output = New FileStream(path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Regs(0) = &H4353
        Regs(1) = &H100
        Regs(2) = &H100
        Regs(3) = 8
        Dim ticker As New Thread(AddressOf Tick)
        ticker.IsBackground = True
        ticker.Start()
        Dim injector As New Thread(AddressOf Inject)
        injector.IsBackground = True
        injector.Start()
        Console.WriteLine("CanBox: Modbus slave 1 on " & path)
        Dim buf As New List(Of Byte)
        Dim chunk(4095) As Byte
        Do
            Dim n As Integer = input.Read(chunk, 0, chunk.Length)
            If n <= 0 Then
                Thread.Sleep(10)
            Else
                buf.AddRange(chunk.Take(n))
                Parse(buf)
            End If
        Loop
    End Sub

    ' Takes whole requests off the front of buf; a byte that starts no valid frame is dropped.
    Private Sub Parse(ByVal buf As List(Of Byte))
        Do While buf.Count >= 2
            If buf(0) <> SLAVE OrElse (buf(1) <> 13 AndAlso buf(1) <> 14 AndAlso buf(1) <> 16) Then
                buf.RemoveAt(0)
                Continue Do
            End If
            Dim length As Integer = 8
            If buf(1) <> 13 Then
                If buf.Count < 7 Then Exit Do
                length = 9 + buf(6)
            End If
            If buf.Count < length Then Exit Do
            Dim frame() As Byte = buf.GetRange(0, length).ToArray()
            If Crc(frame, length - 2) <> (frame(length - 2) Or (CInt(frame(length - 1)) << 8)) Then
                buf.RemoveAt(0)
                Continue Do
            End If
            buf.RemoveRange(0, length)
            Handle(frame)
        Loop
    End Sub

    Private Sub Handle(ByVal frame() As Byte)
        Dim fc As Byte = frame(1)
        Dim addr As Integer = (CInt(frame(2)) << 8) Or frame(3)
        Dim qty As Integer = (CInt(frame(4)) << 8) Or frame(5)
        If addr + qty > Regs.Length Then Exit Sub
        SyncLock Gate
            If fc = 13 Then
                ' A new session: identify ends any streaming left from the last one.
                Streaming = False
                Dim reply(2 * qty + 4) As Byte
                reply(0) = SLAVE
                reply(1) = 13
                reply(2) = CByte(2 * qty)
                For i As Integer = 0 To qty - 1
                    reply(3 + 2 * i) = CByte(Regs(addr + i) >> 8)
                    reply(4 + 2 * i) = CByte(Regs(addr + i) And &HFF)
                Next
                Send(WithCrc(reply))
                Exit Sub
            End If
            If frame(6) <> 2 * qty Then Exit Sub
            Dim vals(qty - 1) As Integer
            For i As Integer = 0 To qty - 1
                vals(i) = (CInt(frame(7 + 2 * i)) << 8) Or frame(8 + 2 * i)
            Next
            If fc = 16 AndAlso addr = 0 Then
                If qty = 8 AndAlso vals(0) = &HFF00 Then
                    Streaming = False
                    Send(Block(&HFF00, 0, 0, &HFF05))
                ElseIf qty = 8 AndAlso vals(0) = &HFF05 Then
                    Streaming = False
                    Array.Clear(Regs, 4, Regs.Length - 4)
                    Array.Clear(WdDataSet, 0, 8)
                Else
                    ' Frame records: each goes on the bus and comes back as a received frame.
                    Dim out As New List(Of Byte)
                    For k As Integer = 0 To qty \ 8 - 1
                        Dim rec(15) As Byte
                        For w As Integer = 0 To 7
                            rec(2 * w) = CByte(vals(8 * k + w) And &HFF)
                            rec(2 * w + 1) = CByte(vals(8 * k + w) >> 8)
                        Next
                        Dim ext As Boolean = (rec(0) And &H20) <> 0
                        Dim id As UInteger = BitConverter.ToUInt32(rec, 4) And &H1FFFFFFFUI
                        out.AddRange(OnBus(id, ext, (rec(0) And &H10) <> 0, rec(0) And &HF, rec.Skip(8).ToArray()))
                    Next
                    If Streaming Then Send(out.ToArray())
                End If
                Exit Sub
            End If
            Array.Copy(vals, 0, Regs, addr, qty)
            For n As Integer = 0 To 7
                If addr <= WD_DATA + 8 * n AndAlso addr + qty > WD_DATA + 8 * n Then WdDataSet(n) = True
            Next
            If fc = 14 Then
                Dim echo(7) As Byte
                Array.Copy(frame, echo, 6)
                Send(WithCrc(echo))
                If addr <= 310 AndAlso addr + qty > 310 AndAlso Regs(310) <> 0 Then
                    Streaming = True
                    Fault = 0
                    LastStatus = Clock.ElapsedMilliseconds
                    For n As Integer = 0 To 7
                        LastSeen(n) = LastStatus
                        LastSent(n) = LastStatus
                    Next
                End If
            End If
        End SyncLock
    End Sub

    ' A frame on the bus feeds the Rx watchdogs; returns its record as the PC receives it.
    Private Function OnBus(ByVal id As UInteger, ByVal ext As Boolean, ByVal rtr As Boolean, ByVal dlc As Integer, ByVal data() As Byte) As Byte()
        For n As Integer = 0 To 7
            Dim wdId As UInteger = CUInt(Regs(250 + 4 * n)) Or (CUInt(Regs(251 + 4 * n) And &H1FFF) << 16)
            If (Regs(204) And (1 << n)) <> 0 AndAlso wdId = id AndAlso ((Regs(251 + 4 * n) And &H8000) <> 0) = ext Then
                LastSeen(n) = Clock.ElapsedMilliseconds
            End If
        Next
        Dim ts As Long = CLng(Clock.Elapsed.TotalMilliseconds * 8) And &H7FFFFFFL
        Dim rec(15) As Byte
        rec(0) = CByte(&H80 Or If(ext, &H20, 0) Or If(rtr, &H10, 0) Or Math.Min(dlc, 8))
        rec(1) = CByte(ts And &HFF)
        rec(2) = CByte((ts >> 8) And &HFF)
        rec(3) = CByte((ts >> 16) And &HFF)
        BitConverter.GetBytes(id Or (CUInt(ts >> 24) << 29)).CopyTo(rec, 4)
        If Not rtr Then Array.Copy(data, 0, rec, 8, Math.Min(Math.Min(dlc, 8), data.Length))
        Return rec
    End Function

    Private Sub Tick()
        Do
            Thread.Sleep(5)
            SyncLock Gate
                If Not Streaming Then Continue Do
                Dim now As Long = Clock.ElapsedMilliseconds
                For n As Integer = 0 To 7
                    Dim period As Integer = Regs(213 + 4 * n)
                    If (Regs(203) And (1 << n)) <> 0 AndAlso period > 0 AndAlso now - LastSent(n) >= period Then
                        LastSent(n) = now
                        Dim dlc As Integer = If(WdDataSet(n), Regs(WD_DATA + 8 * n), Regs(212 + 4 * n))
                        Dim data(7) As Byte
                        For w As Integer = 0 To 3
                            data(2 * w) = CByte(Regs(WD_DATA + 8 * n + 1 + w) And &HFF)
                            data(2 * w + 1) = CByte(Regs(WD_DATA + 8 * n + 1 + w) >> 8)
                        Next
                        Dim id As UInteger = CUInt(Regs(210 + 4 * n)) Or (CUInt(Regs(211 + 4 * n) And &H1FFF) << 16)
                        Send(OnBus(id, (Regs(211 + 4 * n) And &H8000) <> 0, False, dlc, data))
                    End If
                    Dim timeout As Integer = Regs(252 + 4 * n)
                    If (Regs(204) And (1 << n)) <> 0 AndAlso timeout > 0 AndAlso now - LastSeen(n) > timeout Then
                        Fault = Fault Or (1 << n)
                    Else
                        Fault = Fault And Not (1 << n)
                    End If
                Next
                If now - LastStatus >= 100 Then
                    LastStatus = now
                    Send(Block(&HFF00, 0, 0, Fault))
                End If
            End SyncLock
        Loop
    End Sub

    Private Sub Inject()
        Dim line As String = Console.In.ReadLine()
        While line IsNot Nothing
            Try
                Dim t() As String = line.Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
                If t.Length > 0 AndAlso Not t(0).StartsWith("#") Then
                    Dim ext As Boolean = t(0).EndsWith("x", StringComparison.OrdinalIgnoreCase)
                    Dim id As UInteger = Convert.ToUInt32(t(0).TrimEnd("x"c, "X"c), 16) And &H1FFFFFFFUI
                    Dim rtr As Boolean = t.Length > 1 AndAlso t(1).ToLower() = "r"
                    Dim data() As Byte = t.Skip(1).Where(Function(s) s.ToLower() <> "r").Select(Function(s) Convert.ToByte(s, 16)).ToArray()
                    Dim dlc As Integer = If(rtr, If(data.Length > 0, data(0), 0), data.Length)
                    SyncLock Gate
                        Dim rec() As Byte = OnBus(id, ext, rtr, dlc, data)
                        If Streaming Then Send(rec)
                    End SyncLock
                End If
            Catch ex As Exception
                Console.WriteLine("CanBox: bad frame line: " & line)
            End Try
            line = Console.In.ReadLine()
        End While
    End Sub

    ' Control block: four little-endian words, then four zero words.
    Private Function Block(ByVal w0 As Integer, ByVal w1 As Integer, ByVal w2 As Integer, ByVal w3 As Integer) As Byte()
        Dim b(15) As Byte
        Dim words() As Integer = {w0, w1, w2, w3}
        For i As Integer = 0 To 3
            b(2 * i) = CByte(words(i) And &HFF)
            b(2 * i + 1) = CByte((words(i) >> 8) And &HFF)
        Next
        Return b
    End Function

    Private Sub Send(ByVal bytes() As Byte)
        Output.Write(bytes, 0, bytes.Length)
        Output.Flush()
    End Sub

    ' Fills the last two bytes with the CRC of the ones before, low byte first.
    Private Function WithCrc(ByVal frame() As Byte) As Byte()
        Dim c As Integer = Crc(frame, frame.Length - 2)
        frame(frame.Length - 2) = CByte(c And &HFF)
        frame(frame.Length - 1) = CByte(c >> 8)
        Return frame
    End Function

    ' Modbus CRC-16 (polynomial A001, start FFFF).
    Private Function Crc(ByVal data() As Byte, ByVal length As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To length - 1
            c = c Xor data(i)
            For b As Integer = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function
End Module
