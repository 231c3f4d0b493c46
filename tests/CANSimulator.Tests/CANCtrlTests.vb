''' <summary>
''' CANCtrl and BiModbusRTU_M on pseudo-terminals: CANCtrl against the box stand-in started by
''' stubs/start-box.sh, BiModbusRTU_M against a slave played here on a socat pair of its own.
''' SerialPort.Open on a pty needs LD_PRELOAD=stubs/ptyshim/ptyshim.so in the runner.
''' </summary>
Public Class CANCtrlTests
    Private Const BoxPort As String = "/dev/ttyUSBcansim0"

    ''' <summary>
    ''' Walks up from TestFolder, one folder at a time, until it reaches the folder that holds
    ''' stubs/start-box.sh.
    ''' </summary>
    Private Shared Function Repo() As String
        Dim d As String = TestFolder
        Do Until File.Exists(Path.Combine(d, "stubs", "start-box.sh"))
            ' TrimEnd is needed because GetDirectoryName of "/a/b/" gives "/a/b" again, which
            ' would stop the walk from moving up.
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ' A CANCtrl on the started box, raising its events directly on its receive thread.
    Private Shared Function OpenBox(frames As List(Of String), setUp As Action(Of Global.CANCtrl.CANCtrl)) As Global.CANCtrl.CANCtrl
        ' WaitForExit makes sure the start script has finished before Open is tried on BoxPort.
        Process.Start("sh", Path.Combine(Repo(), "stubs", "start-box.sh")).WaitForExit()
        Dim c As New Global.CANCtrl.CANCtrl()
        c.PortName = BoxPort
        ' Each received frame becomes one string: id as eight hex digits, remote flag, dlc, then
        ' data bytes. For example, id &H123 with dlc 3 gives "00000123 False 3
        ' 01-02-03-00-00-00-00-00". The list is locked because the events arrive on the receive
        ' thread while the test thread reads it.
        AddHandler c.Receive_CANBUS_Frames,
            Sub(qty, ids, remote, dlc, data, stamps)
                SyncLock frames
                    ' Only the first qty entries of the arrays hold frames.
                    For i As Integer = 0 To qty - 1
                        frames.Add(String.Format("{0:X8} {1} {2} {3}", ids(i), remote(i), dlc(i), BitConverter.ToString(data(i))))
                    Next
                End SyncLock
            End Sub
        setUp(c)
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        c.Open()
        Return c
    End Function

    ''' <summary>
    ''' Polls every 20 ms until check holds or ms runs out. It returns nothing, so on a timeout the
    ''' asserts that follow fail with the lists as they stand.
    ''' </summary>
    Private Shared Sub WaitFor(check As Func(Of Boolean), ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do Until check() OrElse Now > until
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub TransmittedFramesComeBackUnchanged()
        Dim got As New List(Of String), want As New List(Of String)
        Dim c = OpenBox(got, Sub(x) x.DeviceQTY = 1)
        Try
            Assert.True(c.CANtransmit_Sync(&H123UI, 3, {1, 2, 3}))
            want.Add("00000123 False 3 01-02-03-00-00-00-00-00")
            ' The 0x40000000 bit set in this id, as in the later ids, comes back as part of the
            ' reported id.
            Assert.True(c.CANtransmit_Sync(&H58FEF100UI, 8, {&HFF, 0, &H80, 4, 5, 6, 7, &HFE}))
            want.Add("58FEF100 False 8 FF-00-80-04-05-06-07-FE")
            ' The overload with only an id sends a remote frame, which comes back with remote True
            ' and dlc 0.
            Assert.True(c.CANtransmit_Sync(&H7E5UI))
            want.Add("000007E5 True 0 00-00-00-00-00-00-00-00")
            ' 40 frames need three FC16 writes; only FrameQty entries of the arrays count.
            Dim ids(40) As UInteger, dlcs(40) As Byte, data(40)() As Byte
            For i As Integer = 0 To 39
                ' Even frames carry the 0x40000000 bit, odd frames short ids. For example, i = 0
                ' gives &H41ABCD00 and i = 1 gives &H101.
                ids(i) = If(i Mod 2 = 0, &H40000000UI Or CUInt(&H1ABCD00 + i), CUInt(&H100 + i))
                ' The dlc cycles through 0 to 8, so frames 0, 9, 18, 27 and 36 carry no data.
                dlcs(i) = CByte(i Mod 9)
                data(i) = {CByte(i), &HFF, &HFF, 0, &H55, 0, &HAA, CByte(255 - i)}
                Dim d(7) As Byte
                ' Only dlc bytes are copied into the zeroed d. For example, i = 3 expects
                ' "03-FF-FF-00-00-00-00-00".
                Array.Copy(data(i), d, dlcs(i))
                want.Add(String.Format("{0:X8} False {1} {2}", ids(i), dlcs(i), BitConverter.ToString(d)))
            Next
            Assert.True(c.CANtransmit_Sync(CByte(40), ids, dlcs, data))
            ' The (count, ids) overload sends remote frames; the first id 5FFFFFFF has every bit
            ' of the 29-bit id set.
            Assert.True(c.CANtransmit_Sync(CByte(2), {&H40000000UI Or &H1FFFFFFFUI, &H7FFUI}))
            want.Add("5FFFFFFF True 0 00-00-00-00-00-00-00-00")
            want.Add("000007FF True 0 00-00-00-00-00-00-00-00")
            ' Assert.Equal compares in order, so the frames must come back in the order they were
            ' sent.
            WaitFor(Function() got.Count >= want.Count, 3000)
            SyncLock got
                Assert.Equal(want, got)
            End SyncLock
        Finally
            c.Close()
        End Try
        Assert.False(c.CANtransmit_Sync(&H123UI), "no frame goes out after Close")
    End Sub

    <Fact>
    Public Sub TxWatchdogSendsItsDataAndTakesNewDataWhileStreaming()
        Dim got As New List(Of String)
        Dim c = OpenBox(got, Sub(x)
                                 ' Index 2 feeds watchdog 2, and "705" is taken as hex: its frames
                                 ' come back as id 00000705.
                                 x.TxWatchdogCANID = {"0", "0", "705", "0", "0", "0", "0", "0"}
                                 x.TxWatchdog2Enable = True
                                 ' The data is set before Open, so the first frame already carries
                                 ' 7F with dlc 1.
                                 x.SetTxWatchdogV_Sync(2, {&H7F})
                             End Sub)
        Try
            WaitFor(Function() got.Contains("00000705 False 1 7F-00-00-00-00-00-00-00"), 2500)
            ' New data given while the watchdog is streaming must show up in a later frame.
            c.SetTxWatchdogV_Sync(2, {5})
            WaitFor(Function() got.Contains("00000705 False 1 05-00-00-00-00-00-00-00"), 2500)
        Finally
            c.Close()
        End Try
        ' The lists are checked after Close because WaitFor itself never fails.
        Assert.Contains("00000705 False 1 7F-00-00-00-00-00-00-00", got)
        Assert.Contains("00000705 False 1 05-00-00-00-00-00-00-00", got)
    End Sub

    <Fact>
    Public Sub OpenOfAMissingPortThrowsAndNothingIsSent()
        Dim c As New Global.CANCtrl.CANCtrl()
        c.PortName = "/dev/ttyUSBcansim-missing"
        ' Open on a path that does not exist throws, and the CANCtrl then sends nothing.
        Assert.ThrowsAny(Of Exception)(Sub() c.Open())
        Assert.False(c.CANtransmit_Sync(&H123UI, 1, {1}))
    End Sub

    <Fact>
    Public Sub ReadOnAClosedPortIsRefusedAndLeavesTheNextExchangeFree()
        Dim master As New Global.BiModbusRTU_M.BiModbusRTU_M()
        Dim regs(3) As Short
        ' The master is never opened; refusing both attempts shows that the first refusal leaves
        ' no exchange pending.
        For attempt As Integer = 1 To 2
            Assert.Equal(Global.BiModbusRTU_M.Result.NEGATIVE_ACKNOWLEDGE, master.ReadUserDefinedRegisters(13, 0, 4, regs))
        Next
    End Sub

    ' FC13 read of 4 registers by a BiModbusRTU_M; the slave played here answers with the given
    ' replies, their CRC filled in (spoilt when badCrc).
    Private Shared Function ReadAgainst(regs As Short(), badCrc As Boolean, ParamArray replies As Byte()()) As Global.BiModbusRTU_M.Result
        ' Eight hex characters of a Guid give each test its own socat pair: "m" for the master
        ' end, "s" for the slave end.
        Dim link As String = "/tmp/cansim-test-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim socat = Process.Start("socat", "pty,raw,echo=0,link=" & link & "m pty,raw,echo=0,link=" & link & "s")
        Try
            ' socat makes the links after it starts, so Open waits until both ends exist.
            WaitFor(Function() File.Exists(link & "m") AndAlso File.Exists(link & "s"), 3000)
            Dim master As New Global.BiModbusRTU_M.BiModbusRTU_M()
            master.PortName = link & "m"
            master.Open()
            ' A buffer of 1 keeps bytes from being held back inside the FileStream.
            Using slaveIn As New FileStream(link & "s", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
                  slaveOut As New FileStream(link & "s", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                Dim slave = Task.Run(Sub()
                                         Dim request(7) As Byte, n As Integer
                                         ' Read may return fewer bytes than asked, so the loop
                                         ' gathers all 8 bytes of the request.
                                         Do While n < 8
                                             n += slaveIn.Read(request, n, 8 - n)
                                         Loop
                                         For Each r In replies
                                             ' This is the Modbus CRC-16: start at &HFFFF and use
                                             ' the reflected polynomial &HA001 over every byte
                                             ' except the last two.
                                             Dim crc As Integer = &HFFFF
                                             For i As Integer = 0 To r.Length - 3
                                                 crc = crc Xor r(i)
                                                 For b As Integer = 1 To 8
                                                     crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
                                                 Next
                                             Next
                                             ' Flipping bit 0 spoils the low CRC byte, and only
                                             ' that byte.
                                             If badCrc Then crc = crc Xor 1
                                             ' The CRC is stored low byte first, in the last two
                                             ' bytes of the reply array itself.
                                             r(r.Length - 2) = CByte(crc And &HFF)
                                             r(r.Length - 1) = CByte(crc >> 8)
                                             slaveOut.Write(r, 0, r.Length)
                                         Next
                                         slaveOut.Flush()
                                     End Sub)
                Dim result = master.ReadUserDefinedRegisters_Sync(13, 0, 4, regs)
                ' The wait is bounded, so a slave still blocked on its read cannot hang the test.
                slave.Wait(1000)
                master.Close()
                Return result
            End Using
        Finally
            ' Killing socat and deleting both links runs even when Open or the read throws.
            socat.Kill()
            File.Delete(link & "m")
            File.Delete(link & "s")
        End Try
    End Function

    <Fact>
    Public Sub ReplyWithBadCrcIsRefused()
        Dim regs(3) As Short
        ' The reply is address 1, function 13, byte count 8, eight data bytes and two CRC bytes;
        ' regs must stay zero.
        Dim r = ReadAgainst(regs, True, New Byte() {1, 13, 8, &H43, &H53, 1, 0, 1, 0, 0, 8, 0, 0})
        Assert.Equal(Global.BiModbusRTU_M.Result.CRC, r)
        Assert.Equal(New Short() {0, 0, 0, 0}, regs)
    End Sub

    <Fact>
    Public Sub ReplyOfAnotherLengthIsSkippedAndTheNextOneRead()
        Dim regs(3) As Short
        ' The first reply has byte count 4, which does not fit a 4-register read, so it is skipped
        ' and the second reply is read.
        Dim r = ReadAgainst(regs, False, New Byte() {1, 13, 4, 9, 9, 9, 9, 0, 0},
                            New Byte() {1, 13, 8, &H43, &H53, 1, 0, &HFF, &HFE, 0, 8, 0, 0})
        Assert.Equal(Global.BiModbusRTU_M.Result.SUCCESS, r)
        ' Registers are big-endian pairs: &H43,&H53 gives &H4353, 1,0 gives &H100, and &HFF,&HFE
        ' gives &HFFFE, which is -2 as Short.
        Assert.Equal(New Short() {&H4353S, &H100S, -2S, 8S}, regs)
    End Sub
End Class
