''' <summary>
''' The outside program's side of Connect / Disconnect and of the virtual serial port: command
''' frames on a VCOM pair connect and disconnect the simulator, and while it runs, changed fault /
''' warning inputs and debug values go back on the pair as frames (CANCTRL.md).
''' </summary>
Public Class OutsideProgramTests
    ' The body, then the 16-bit sum of its bytes, low byte first.
    Private Shared Function Frame(ParamArray body As Byte()) As Byte()
        ' The sum is taken as an Integer, so it cannot overflow a byte. For example, FF F0 00 sums
        ' to 495 = 0x1EF, so EF 01 is appended.
        Dim sum As Integer = body.Sum(Function(b) CInt(b))
        Return body.Concat({CByte(sum And &HFF), CByte((sum >> 8) And &HFF)}).ToArray()
    End Function

    ' Help > Enable/Disable Virtual Serial Port's item of the given VCOM pair.
    Private Shared Function PortItem(main As frmPCUtility, port As Integer) As ToolStripMenuItem
        ' The pair's item is looked up by name, so port 5 means the item
        ' "VirtualSerialPort5ToolStripMenuItem".
        Return CType(main.EnableDisableVirtualSerialPortToolStripMenuItem.DropDownItems("VirtualSerialPort" & port & "ToolStripMenuItem"), ToolStripMenuItem)
    End Function

    ' Starts the program with one or two devices on the box and the given VCOM port open.
    Private Shared Function StartLinked(port As Integer, devices As Integer) As frmPCUtility
        Dim main As frmPCUtility = StartProgram()
        OnUI(Sub()
                 ' Protocol 0 with 11-bit CAN ids, 16 faults and 8 warnings gives the fault and
                 ' warning layout the frames below expect.
                 main.ConFigDevice.Protocol = 0
                 main.ConFigDevice.DeviceQty = devices
                 main.ConFigDevice.Use11BitsCANID = True
                 main.ConFigDevice.FaultQty = 16
                 main.ConFigDevice.WarningQty = 8
                 main.ConFigDevice.DeviceComPort = "/dev/ttyUSBcansim0"
                 PortItem(main, port).PerformClick()
             End Sub)
        ' The item stays checked only when the pair was opened.
        Assert.True(OnUI(Function() PortItem(main, port).Checked), "VCOM" & port & " opens")
        Return main
    End Function

    Private Shared Sub Finish(main As frmPCUtility, port As Integer)
        Dim menu As ToolStripMenuItem = main.menuItemComOnline
        OnUI(Sub()
                 ' Any text other than "Connect" means the program is still online, so it is
                 ' disconnected and the port is closed before the window closes.
                 If menu.Text <> "Connect" Then menu.PerformClick()
                 Dim item As ToolStripMenuItem = PortItem(main, port)
                 If item.Checked Then item.PerformClick()
             End Sub)
        CloseProgram(main)
    End Sub

    <Fact>
    Public Sub CommandFramesConnectAndDisconnectTheSimulator()
        Dim main As frmPCUtility = StartLinked(5, 1)
        Dim ctrl As CANCtrl.CANCtrl = main.CanCtrl1
        Dim menu As ToolStripMenuItem = main.menuItemComOnline
        Try
            ' A buffer size of 1 makes every Write go straight to the pair. FileShare.ReadWrite
            ' lets other handles to the same path stay open.
            Using s As New FileStream("/tmp/vcom/VCOM5.S", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                ' The connect command body is FF F0 00 and the disconnect body is FF 0F 00, each
                ' followed by its sum.
                Dim connect = Frame(&HFF, &HF0, 0)
                s.Write(connect, 0, connect.Length)
                s.Flush()
                ' Lets the program's timers read and act on the frame before the checks run.
                Pump(1500)
                ' While online, the menu item's text is "Disonnect".
                Assert.Equal("Disonnect", OnUI(Function() menu.Text))
                Assert.True(main.DeviceComPort_Is_open)
                Assert.True(ctrl.IsOpen, "the command frame opens the box")

                Dim disconnect = Frame(&HFF, &HF, 0)
                s.Write(disconnect, 0, disconnect.Length)
                s.Flush()
                Pump(1500)
                Assert.Equal("Connect", OnUI(Function() menu.Text))
                Assert.False(main.DeviceComPort_Is_open)
                Assert.False(ctrl.IsOpen, "the command frame closes the box")
            End Using
            Assert.DoesNotContain("PC communication broken", Messages)
        Finally
            Finish(main, 5)
        End Try
    End Sub

    <Fact>
    Public Sub ChangedFaultsWarningsAndDebugValuesAreSentToTheOutsideProgram()
        Dim received As New List(Of Byte)
        ' The reader is opened before the program starts, so no frame goes unread. Its thread
        ' stops when Read returns 0 or throws, which disposing the reader in Finally causes.
        Dim reader As New FileStream("/tmp/vcom/VCOM6.S", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Dim t As New Threading.Thread(Sub()
                                          Dim buf(511) As Byte
                                          Try
                                              Do
                                                  Dim n = reader.Read(buf, 0, buf.Length)
                                                  If n <= 0 Then Exit Do
                                                  ' Locked because the test thread scans this list
                                                  ' while the reader thread appends to it.
                                                  SyncLock received
                                                      received.AddRange(buf.Take(n))
                                                  End SyncLock
                                              Loop
                                          Catch
                                          End Try
                                      End Sub) With {.IsBackground = True}
        t.Start()
        Dim main As frmPCUtility = StartLinked(6, 2)
        Dim menu As ToolStripMenuItem = main.menuItemComOnline
        Try
            OnUI(Sub() menu.PerformClick())
            Assert.Equal("Disonnect", OnUI(Function() menu.Text))
            Pump(500)
            OnUI(Sub()
                     ' Index 1 is device 2. This sets its fault 9 and warning 2, plus one 16-bit
                     ' debug value and one single-precision value.
                     main.FaultInput_g(1, 9) = True
                     main.WarningInput_g(1, 2) = True
                     main.Debug(3) = 300
                     main.DebugSng(0) = 1.5F
                 End Sub)
            ' Device 2: fault 9 and warning 2 set, each mask little-endian.
            Dim faults = Frame(1, 0, 2, 0, 0, 4, 0, 0, 0)
            ' A bound of 192 gives 193 bytes. After the FF, Debug(3) takes bytes 7 and 8 (1 + 3 ×
            ' 2) as 300 = 0x012C, low byte first. DebugSng(0) starts at byte 65, right after the
            ' 64 bytes from byte 1 onward.
            Dim debugBody(192) As Byte
            debugBody(0) = &HFF
            debugBody(7) = &H2C
            debugBody(8) = 1
            BitConverter.GetBytes(1.5F).CopyTo(debugBody, 65)
            Dim debugFrame = Frame(debugBody)
            Dim has = Function(f As Byte()) As Boolean
                          SyncLock received
                              ' Tries every start position in the received bytes for an exact
                              ' match of the whole frame.
                              For i = 0 To received.Count - f.Length
                                  If received.Skip(i).Take(f.Length).SequenceEqual(f) Then Return True
                              Next
                          End SyncLock
                          Return False
                      End Function
            Dim until = Now.AddSeconds(5)
            ' Waits up to 5 seconds, pumping the UI thread so the program keeps sending.
            Do Until (has(faults) AndAlso has(debugFrame)) OrElse Now > until
                Pump(200)
            Loop
            ' On failure the message includes a hex dump of everything received.
            Assert.True(has(faults), "the fault/warning frame of device 2 is sent: " & BitConverter.ToString(received.ToArray()))
            Assert.True(has(debugFrame), "the debug frame is sent")
        Finally
            Finish(main, 6)
            reader.Dispose()
        End Try
    End Sub
End Class
