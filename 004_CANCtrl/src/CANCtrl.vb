''' <summary>
''' Driver of the CAN simulator box, a Modbus RTU slave (address 1) on a serial port. Open
''' identifies the box (FC13), configures it (FC14) and starts streaming; frames go out as FC16
''' frame records, and the streamed frame records and status blocks come back as events, raised on
''' the thread that called Open when it has a SynchronizationContext (the UI thread), else directly.
''' Frame record, 16 bytes: b0 = &amp;H80 Or IDE&lt;&lt;5 Or RTR&lt;&lt;4 Or DLC; b1..b3 timestamp
''' bits 0..23; b4..b7 id bits 0..28 with timestamp bits 24..26 in bits 29..31; b8..b15 data.
''' </summary>
Public Class CANCtrl
    Inherits BiModbusRTU_M.BiModbusRTU_M

    Public Event Receive_CANBUS_Frames(ByVal FrameQty As UShort, ByVal CANID() As UInteger, ByVal Remote() As Boolean, ByVal DLC() As Byte, ByVal Data()() As Byte, ByVal timestamp() As UInteger)
    Public Event Report_CANBUS_Error(ByVal RxErrCount As Byte, ByVal TxErrCount As Byte, ByVal BusOFF As Boolean, ByVal CANBUS_Rxd_Overflow As Boolean, ByVal PC_txd_Overflow As Boolean, ByVal HW_Memory4CANRxd_Overflow As Boolean, ByVal DeviceCOMFaultFlag As Byte)

    Private Const FC_READ As Byte = 13
    Private Const FC_WRITE As Byte = 14
    Private Const BOX_MAGIC As Short = &H4353S
    Private Const STOP_MARK As Short = &HFF00S
    Private Const RESET_MARK As Short = &HFF05S
    ' Tx watchdog period and Rx watchdog timeout, in ms.
    Private Const WATCHDOG_MS As Short = 1000
    ' CAN id bit 30 marks a 29-bit id.
    Private Const EXT_FLAG As UInteger = &H40000000UI

    Private m_BaudRate As Integer = 250000
    Private m_DeviceQTY As Integer = 1
    Private TxEnable(7), RxEnable(7), RxSync(7) As Boolean
    Private m_RxWatchdogCANID() As String = {"0", "0", "0", "0", "0", "0", "0", "0"}
    Private m_TxWatchdogCANID() As String = {"0", "0", "0", "0", "0", "0", "0", "0"}
    ' Tx watchdog data since the last reset; Nothing where none was set.
    Private TxData(7)() As Byte
    Private Streaming As Boolean
    Private ResetPending As Boolean
    Private StopAcked As Boolean
    Private UiContext As SynchronizationContext
    Private Poller As Thread
    Private Polling As Boolean
    Private ReceiveHandler As SerialDataReceivedEventHandler

    Public Sub New()
        MyBase.New()
        ' The serial line to the box; BaudRate below is the CAN bit rate.
        MyBase.BaudRate = 115200
    End Sub

    <Description("CAN bit rate in bit/s")>
    Public Shadows Property BaudRate() As Integer
        Get
            Return m_BaudRate
        End Get
        Set(ByVal value As Integer)
            m_BaudRate = value
        End Set
    End Property

    Public Property DeviceQTY() As Integer
        Get
            Return m_DeviceQTY
        End Get
        Set(ByVal value As Integer)
            m_DeviceQTY = value
        End Set
    End Property

    ''' <summary>
    ''' Eight hex ids; a trailing "x" marks an extended (29-bit) id.
    ''' </summary>
    Public Property RxWatchdogCANID() As String()
        Get
            Return m_RxWatchdogCANID
        End Get
        Set(ByVal value As String())
            m_RxWatchdogCANID = value
        End Set
    End Property

    Public Property TxWatchdogCANID() As String()
        Get
            Return m_TxWatchdogCANID
        End Get
        Set(ByVal value As String())
            m_TxWatchdogCANID = value
        End Set
    End Property

    Public Property RxWatchdog0Enable() As Boolean
        Get
            Return RxEnable(0)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(0) = value
        End Set
    End Property
    Public Property RxWatchdog1Enable() As Boolean
        Get
            Return RxEnable(1)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(1) = value
        End Set
    End Property
    Public Property RxWatchdog2Enable() As Boolean
        Get
            Return RxEnable(2)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(2) = value
        End Set
    End Property
    Public Property RxWatchdog3Enable() As Boolean
        Get
            Return RxEnable(3)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(3) = value
        End Set
    End Property
    Public Property RxWatchdog4Enable() As Boolean
        Get
            Return RxEnable(4)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(4) = value
        End Set
    End Property
    Public Property RxWatchdog5Enable() As Boolean
        Get
            Return RxEnable(5)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(5) = value
        End Set
    End Property
    Public Property RxWatchdog6Enable() As Boolean
        Get
            Return RxEnable(6)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(6) = value
        End Set
    End Property
    Public Property RxWatchdog7Enable() As Boolean
        Get
            Return RxEnable(7)
        End Get
        Set(ByVal value As Boolean)
            RxEnable(7) = value
        End Set
    End Property
    Public Property TxWatchdog0Enable() As Boolean
        Get
            Return TxEnable(0)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(0) = value
        End Set
    End Property
    Public Property TxWatchdog1Enable() As Boolean
        Get
            Return TxEnable(1)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(1) = value
        End Set
    End Property
    Public Property TxWatchdog2Enable() As Boolean
        Get
            Return TxEnable(2)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(2) = value
        End Set
    End Property
    Public Property TxWatchdog3Enable() As Boolean
        Get
            Return TxEnable(3)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(3) = value
        End Set
    End Property
    Public Property TxWatchdog4Enable() As Boolean
        Get
            Return TxEnable(4)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(4) = value
        End Set
    End Property
    Public Property TxWatchdog5Enable() As Boolean
        Get
            Return TxEnable(5)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(5) = value
        End Set
    End Property
    Public Property TxWatchdog6Enable() As Boolean
        Get
            Return TxEnable(6)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(6) = value
        End Set
    End Property
    Public Property TxWatchdog7Enable() As Boolean
        Get
            Return TxEnable(7)
        End Get
        Set(ByVal value As Boolean)
            TxEnable(7) = value
        End Set
    End Property

    ''' <summary>
    ''' Opens the port (an exception when it is not there), identifies and configures the box and
    ''' starts streaming. Settings made while closed apply here. A box that does not answer closes
    ''' the port again and throws an IOException.
    ''' </summary>
    Public Shadows Sub Open()
        If Streaming AndAlso IsOpen Then Exit Sub
        If Not IsOpen Then MyBase.Open()
        UiContext = SynchronizationContext.Current
        StartPolling()
        Try
            If ResetPending Then
                ResetPending = False
                SendControl(RESET_MARK)
                Thread.Sleep(20)
            End If
            Dim ident(3) As Short
            If Exchange(Function() ReadUserDefinedRegisters(FC_READ, 0, 4, ident)) <> BiModbusRTU_M.Result.SUCCESS OrElse ident(0) <> BOX_MAGIC Then
                Throw New IO.IOException("No CAN simulator box answers on " & PortName)
            End If
            Dim cfg As Short() = ConfigRegisters()
            Check(Exchange(Function() WriteUserDefinedRegisters(FC_WRITE, 200, CUShort(cfg.Length), cfg)))
            For n As Integer = 0 To 7
                If TxData(n) IsNot Nothing Then
                    Dim regs As Short() = WatchdogRegisters(n)
                    Check(Exchange(Function() WriteUserDefinedRegisters(FC_WRITE, CUShort(&H400 + 8 * n), 8, regs)))
                End If
            Next
            Dim start() As Short = {1}
            Check(Exchange(Function() WriteUserDefinedRegisters(FC_WRITE, 310, 1, start)))
            Streaming = True
        Catch
            StopPolling()
            MyBase.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Stops streaming (FF00, then waits for the box's FF05 block) and closes the port.
    ''' </summary>
    Public Shadows Sub Close()
        If Streaming AndAlso IsOpen Then
            StopAcked = False
            Try
                SendControl(STOP_MARK)
                Dim deadline As Date = Now.AddSeconds(1)
                While Not StopAcked AndAlso Now < deadline
                    Thread.Sleep(5)
                End While
                ' Without the acknowledgement a reset ends the streaming state on both sides.
                If Not StopAcked Then SendControl(RESET_MARK)
            Catch ex As Exception
            End Try
        End If
        Streaming = False
        StopPolling()
        If IsOpen Then MyBase.Close()
    End Sub

    ''' <summary>
    ''' Resets the box, which stops streaming and drops its watchdog data. With the port closed the
    ''' reset is sent at the next Open.
    ''' </summary>
    Public Sub ResetMCU()
        For n As Integer = 0 To 7
            TxData(n) = Nothing
        Next
        If IsOpen Then
            ResetPending = False
            Streaming = False
            SendControl(RESET_MARK)
        Else
            ResetPending = True
        End If
    End Sub

    ''' <summary>
    ''' Makes Rx watchdog no a SYNC watchdog; applies at the next Open.
    ''' </summary>
    Public Sub SetRxSync(ByVal no As Integer, ByVal [on] As Boolean)
        RxSync(no) = [on]
    End Sub

    ''' <summary>
    ''' Sets the data (and so the DLC, at most 8) that Tx watchdog no sends. While streaming it goes
    ''' out at once (FC16), on an open idle port by FC14, else at the next Open.
    ''' </summary>
    Public Sub SetTxWatchdogV_Sync(ByVal no As Byte, ByVal data As Byte())
        Dim d(Math.Min(data.Length, 8) - 1) As Byte
        Array.Copy(data, d, d.Length)
        TxData(no) = d
        Dim regs As Short() = WatchdogRegisters(no)
        If Streaming AndAlso IsOpen Then
            Exchange(Function() WriteMultipleRegisters(CUShort(&H400 + 8 * no), 8, regs))
        ElseIf IsOpen Then
            Exchange(Function() WriteUserDefinedRegisters(FC_WRITE, CUShort(&H400 + 8 * no), 8, regs))
        End If
    End Sub

    ''' <summary>
    ''' Sends one remote frame with DLC 0.
    ''' </summary>
    Public Function CANtransmit_Sync(ByVal CANID As UInt32) As Boolean
        Return Transmit(1, {CANID}, Nothing, Nothing)
    End Function

    Public Function CANtransmit_Sync(ByVal CANID As UInt32, ByVal DLC As Byte, ByVal Data As Byte()) As Boolean
        Return Transmit(1, {CANID}, {DLC}, {Data})
    End Function

    ''' <summary>
    ''' Sends the first FrameQty ids as remote frames.
    ''' </summary>
    Public Function CANtransmit_Sync(ByVal FrameQty As Byte, ByVal CANID As UInt32()) As Boolean
        Return Transmit(FrameQty, CANID, Nothing, Nothing)
    End Function

    Public Function CANtransmit_Sync(ByVal FrameQty As Byte, ByVal CANID As UInt32(), ByVal DLC As Byte(), ByVal Data As Byte()()) As Boolean
        Return Transmit(FrameQty, CANID, DLC, Data)
    End Function

    ''' <summary>
    ''' True when every frame went out to the streaming box, 15 frame records per FC16.
    ''' </summary>
    Private Function Transmit(ByVal qty As Integer, ByVal ids As UInt32(), ByVal dlcs As Byte(), ByVal datas As Byte()()) As Boolean
        If Not Streaming OrElse Not IsOpen Then Return False
        Dim remote As Boolean = dlcs Is Nothing
        Try
            Dim first As Integer = 0
            While first < qty
                Dim n As Integer = Math.Min(15, qty - first)
                Dim regs(8 * n - 1) As Short
                For k As Integer = 0 To n - 1
                    Dim rec(15) As Byte
                    Dim ext As Boolean = (ids(first + k) And EXT_FLAG) <> 0
                    Dim id As UInteger = ids(first + k) And If(ext, &H1FFFFFFFUI, &H7FFUI)
                    Dim dlc As Integer = 0
                    If Not remote Then dlc = Math.Min(CInt(dlcs(first + k)), 8)
                    rec(0) = CByte(&H80 Or If(ext, &H20, 0) Or If(remote, &H10, 0) Or dlc)
                    BitConverter.GetBytes(id).CopyTo(rec, 4)
                    If Not remote AndAlso datas(first + k) IsNot Nothing Then
                        For b As Integer = 0 To Math.Min(dlc, datas(first + k).Length) - 1
                            rec(8 + b) = datas(first + k)(b)
                        Next
                    End If
                    For w As Integer = 0 To 7
                        regs(8 * k + w) = ToReg(rec(2 * w) Or (CInt(rec(2 * w + 1)) << 8))
                    Next
                Next
                If Exchange(Function() WriteMultipleRegisters(0, CUShort(8 * n), regs)) <> BiModbusRTU_M.Result.SUCCESS Then Return False
                first += n
            End While
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Streamed blocks, on the receive thread: 8*n registers of frame records, or a 4-register
    ''' control block FF00, RxErr Or TxErr&lt;&lt;8, flags, DeviceCOMFaultFlag (FF05: stop acknowledged).
    ''' </summary>
    Private Sub Blocks_Received(ByVal address As UShort, ByVal quantity As UInteger, ByVal registers As Short()) Handles MyBase.Slave_WriteMultipleRegisters
        If quantity = 4 Then
            Dim errs As Integer = registers(1) And &HFFFF
            Dim flags As Integer = registers(2) And &HFFFF
            Dim fault As Integer = registers(3) And &HFFFF
            If fault = &HFF05 Then
                StopAcked = True
                Exit Sub
            End If
            Post(Sub() RaiseEvent Report_CANBUS_Error(CByte(errs And &HFF), CByte(errs >> 8), (flags And 1) <> 0, (flags And 2) <> 0,
                                                      (flags And 4) <> 0, (flags And 8) <> 0, CByte(fault And &HFF)))
            Exit Sub
        End If
        Dim qty As Integer = CInt(quantity \ 8)
        Dim ids(qty - 1) As UInteger, remotes(qty - 1) As Boolean, dlcs(qty - 1) As Byte
        Dim datas(qty - 1)() As Byte, stamps(qty - 1) As UInteger
        For k As Integer = 0 To qty - 1
            Dim rec(15) As Byte
            For w As Integer = 0 To 7
                Dim v As Integer = registers(8 * k + w) And &HFFFF
                rec(2 * w) = CByte(v And &HFF)
                rec(2 * w + 1) = CByte(v >> 8)
            Next
            Dim raw As UInteger = BitConverter.ToUInt32(rec, 4)
            ids(k) = raw And &H1FFFFFFFUI
            If (rec(0) And &H20) <> 0 Then ids(k) = ids(k) Or EXT_FLAG
            remotes(k) = (rec(0) And &H10) <> 0
            dlcs(k) = CByte(Math.Min(rec(0) And &HF, 8))
            stamps(k) = rec(1) Or (CUInt(rec(2)) << 8) Or (CUInt(rec(3)) << 16) Or ((raw >> 29) << 24)
            datas(k) = New Byte(7) {}
            Array.Copy(rec, 8, datas(k), 0, 8)
        Next
        Post(Sub() RaiseEvent Receive_CANBUS_Frames(CUShort(qty), ids, remotes, dlcs, datas, stamps))
    End Sub

    Private Sub Post(ByVal raise As Action)
        Dim ctx As SynchronizationContext = UiContext
        If ctx Is Nothing Then
            raise()
        Else
            ctx.Post(Sub(state) raise(), Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Mono never raises SerialPort.DataReceived, so there the base class's receive handler is
    ''' called from this thread while the port is open.
    ''' </summary>
    Private Sub StartPolling()
        If Poller IsNot Nothing OrElse Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        If ReceiveHandler Is Nothing Then
            Dim m As Reflection.MethodInfo = GetType(BiModbusRTU_M.BiModbusRTU_M).GetMethod("myDataReceived",
                Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ReceiveHandler = CType([Delegate].CreateDelegate(GetType(SerialDataReceivedEventHandler), Me, m), SerialDataReceivedEventHandler)
        End If
        Polling = True
        Poller = New Thread(AddressOf Poll)
        Poller.IsBackground = True
        Poller.Start()
    End Sub

    Private Sub Poll()
        While Polling
            Try
                If IsOpen Then ReceiveHandler(Me, Nothing)
            Catch ex As Exception
            End Try
            Thread.Sleep(5)
        End While
    End Sub

    Private Sub StopPolling()
        Polling = False
        If Poller IsNot Nothing Then Poller.Join(1000)
        Poller = Nothing
    End Sub

    ''' <summary>
    ''' Runs one exchange of the base class to its end; 4 s covers its own reply timeout.
    ''' </summary>
    Private Function Exchange(ByVal stepOnce As Func(Of BiModbusRTU_M.Result)) As BiModbusRTU_M.Result
        Dim deadline As Date = Now.AddSeconds(4)
        Dim r As BiModbusRTU_M.Result
        Do
            r = stepOnce()
            If r <> BiModbusRTU_M.Result.CONTINUE_EXE Then Return r
            If Now > deadline Then Return BiModbusRTU_M.Result.RESPONSE_TIMEOUT
            Thread.Sleep(1)
        Loop
    End Function

    Private Sub Check(ByVal r As BiModbusRTU_M.Result)
        If r <> BiModbusRTU_M.Result.SUCCESS Then
            Throw New IO.IOException("The CAN simulator box on " & PortName & " refused the configuration (" & r.ToString() & ")")
        End If
    End Sub

    Private Function SendControl(ByVal mark As Short) As BiModbusRTU_M.Result
        Dim regs(7) As Short
        regs(0) = mark
        Return Exchange(Function() WriteMultipleRegisters(0, 8, regs))
    End Function

    ''' <summary>
    ''' Registers 200..289: bit rate/100, DeviceQTY, masks at 203..205, Tx watchdogs at 210+4n,
    ''' Rx watchdogs at 250+4n.
    ''' </summary>
    Private Function ConfigRegisters() As Short()
        Dim regs(89) As Short
        regs(0) = ToReg(m_BaudRate \ 100)
        regs(1) = ToReg(m_DeviceQTY)
        For n As Integer = 0 To 7
            If TxEnable(n) Then regs(3) = ToReg(regs(3) Or (1 << n))
            If RxEnable(n) Then regs(4) = ToReg(regs(4) Or (1 << n))
            If RxSync(n) Then regs(5) = ToReg(regs(5) Or (1 << n))
            Dim id As UInteger, ext As Boolean
            ParseID(m_TxWatchdogCANID(n), id, ext)
            regs(10 + 4 * n) = ToReg(id And &HFFFF)
            regs(11 + 4 * n) = ToReg((id >> 16) Or If(ext, &H8000, 0))
            regs(12 + 4 * n) = If(TxData(n) Is Nothing, 8S, CShort(TxData(n).Length))
            regs(13 + 4 * n) = WATCHDOG_MS
            ParseID(m_RxWatchdogCANID(n), id, ext)
            regs(50 + 4 * n) = ToReg(id And &HFFFF)
            regs(51 + 4 * n) = ToReg((id >> 16) Or If(ext, &H8000, 0))
            regs(52 + 4 * n) = WATCHDOG_MS
        Next
        Return regs
    End Function

    ''' <summary>
    ''' Tx watchdog data block (&amp;H400 + 8n): DLC, then the data bytes two to a register, low
    ''' byte first. The DLC first keeps the block from starting with FF00/FF05.
    ''' </summary>
    Private Function WatchdogRegisters(ByVal no As Integer) As Short()
        Dim regs(7) As Short
        Dim d(7) As Byte
        If TxData(no) IsNot Nothing Then
            TxData(no).CopyTo(d, 0)
            regs(0) = CShort(TxData(no).Length)
        End If
        For w As Integer = 0 To 3
            regs(1 + w) = ToReg(d(2 * w) Or (CInt(d(2 * w + 1)) << 8))
        Next
        Return regs
    End Function

    Private Shared Sub ParseID(ByVal text As String, ByRef id As UInteger, ByRef ext As Boolean)
        text = If(text, "").Trim()
        ext = text.EndsWith("x", StringComparison.OrdinalIgnoreCase)
        If ext Then text = text.Substring(0, text.Length - 1)
        id = If(text = "", 0UI, Convert.ToUInt32(text, 16))
    End Sub

    ''' <summary>
    ''' The low 16 bits of value as a register.
    ''' </summary>
    Private Shared Function ToReg(ByVal value As Long) As Short
        value = value And &HFFFFL
        Return CShort(If(value > &H7FFFL, value - &H10000L, value))
    End Function

End Class
