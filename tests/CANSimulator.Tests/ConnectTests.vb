''' <summary>
''' Connect / Disconnect (menuItemComOnline) against the box stand-in (stubs/start-box.sh): Connect
''' compiles the initial state's script, opens the box and runs the state, whose frame the box loops
''' back; a script that does not compile leaves the program offline; Disconnect stops the traffic.
''' The state machine moves along its arcs; J1939 and CANopen announce the device on the bus.
''' </summary>
Public Class ConnectTests
    ''' <summary>The ids of the frames the box sends to the program, as CanCtrl1 reports them.</summary>
    Private Shared Function Listen(main As frmPCUtility) As List(Of UInteger)
        Dim received As New List(Of UInteger)
        AddHandler main.CanCtrl1.Receive_CANBUS_Frames, Sub(qty, ids, remote, dlc, data, stamps)
                                                            SyncLock received
                                                                received.AddRange(ids.Take(qty))
                                                            End SyncLock
                                                        End Sub
        Return received
    End Function

    ''' <summary>Whether a frame of the id came, compared in the mask's bits (the 29-bit id by default).</summary>
    Private Shared Function Got(received As List(Of UInteger), id As UInteger, Optional mask As UInteger = &H1FFFFFFFUI) As Boolean
        SyncLock received
            Return received.Any(Function(r) (r And mask) = id)
        End SyncLock
    End Function

    ''' <summary>A frame from another ECU, written to the box stand-in's input (id in hex, x for 29 bits, data bytes).</summary>
    Private Shared Sub Inject(frame As String)
        Using box As New FileStream("/tmp/cansim-box.in", FileMode.Open, FileAccess.Write)
            Dim line As Byte() = Text.Encoding.ASCII.GetBytes(frame & vbLf)
            box.Write(line, 0, line.Length)
        End Using
    End Sub

    ''' <summary>Waits, while the UI thread runs its own loop, until the condition holds or the time is up; True when it holds.</summary>
    Private Shared Function Until(condition As Func(Of Boolean), ms As Integer) As Boolean
        Dim limit As Date = Now.AddMilliseconds(ms)
        Do Until condition()
            If Now > limit Then Return False
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

    <Fact>
    Public Sub ConnectRunsTheInitialStateThroughTheBoxAndDisconnectStopsIt()
        Dim main As frmPCUtility = StartProgram()
        Dim ctrl As CANCtrl.CANCtrl = main.CanCtrl1
        Dim menu As ToolStripMenuItem = main.menuItemComOnline
        Dim received As List(Of UInteger) = Listen(main)
        Dim state As Dataweb.NShape.Shape = Nothing
        Try
            OnUI(Sub()
                     main.ConFigDevice.Protocol = 0
                     main.ConFigDevice.DeviceQty = 1
                     main.ConFigDevice.Use11BitsCANID = True
                     main.ConFigDevice.DeviceComPort = "/dev/ttyUSBcansim0"
                     Dim project As Dataweb.NShape.Project = main.ProjectNShape
                     state = project.Repository.GetTemplate("Action").CreateShape()
                     state.LineStyle = project.Design.LineStyles.Thick
                     state.Tag = "***TxCANFrame(0)(0) = 291" & vbLf & "TxCANFrame(0)(1) = 2 +" & vbLf
                     main.frmDevice(0).DisplayNshape.InsertShape(state)
                     menu.PerformClick()
                 End Sub)
            Pump(500)
            Assert.Equal("Connect", OnUI(Function() menu.Text))
            Assert.False(ctrl.IsOpen, "a script that does not compile keeps the box closed")
            Assert.True(OnUI(Function() main.MdiChildren.OfType(Of PostCodeDisplay)().Any()), "the compile error is shown" & String.Join("|", Messages))

            OnUI(Sub()
                     state.Tag = "***TxCANFrame(0)(0) = 291" & vbLf & "TxCANFrame(0)(1) = 2" & vbLf & "TxCANFrame(0)(2) = &H55" & vbLf
                     menu.PerformClick()
                 End Sub)
            Assert.Equal("Disonnect", OnUI(Function() menu.Text))
            Assert.True(main.DeviceComPort_Is_open)
            Assert.True(Until(Function() Got(received, &H123UI), 1500), "the state's frame comes back from the box")

            OnUI(Sub() menu.PerformClick())
            Assert.Equal("Connect", OnUI(Function() menu.Text))
            Assert.False(ctrl.IsOpen, "Disconnect closes the box")
            Assert.False(main.DeviceComPort_Is_open)
            Assert.DoesNotContain("PC communication broken", Messages)

            ' The same frame from one line of statements joined by ':', with no line feed at its end.
            SyncLock received
                received.Clear()
            End SyncLock
            OnUI(Sub()
                     state.Tag = "***TxCANFrame(0)(0) = 291 : TxCANFrame(0)(1) = 2 : TxCANFrame(0)(2) = &H55"
                     menu.PerformClick()
                 End Sub)
            Assert.Equal("Disonnect", OnUI(Function() menu.Text))
            Assert.True(Until(Function() Got(received, &H123UI), 1500), "the one-line script's frame comes back")
        Finally
            OnUI(Sub() If menu.Text <> "Connect" Then menu.PerformClick())
            CloseProgram(main)
        End Try
    End Sub

    ''' <summary>
    ''' Device 1 under CAN Bus: Action (frame 0x378, the default Rx id, data 11), arc to a Delay of
    ''' 600 ms, arc to a Verify that passes on data 22, arc to a last Action. The looped-back 11
    ''' keeps the Verify; a frame 378x 22 (29-bit ids by default) from another ECU lets it pass.
    ''' Then, with data byte 1 as message ID, nine IDs arrive at once and all nine are traced.
    ''' </summary>
    <Fact>
    Public Sub ConnectRunsActionDelayAndVerifyAlongTheirArcs()
        Dim main As frmPCUtility = StartWith(0, 1)
        Dim menu As ToolStripMenuItem = main.menuItemComOnline
        Dim received As List(Of UInteger) = Listen(main)
        Dim s As New List(Of Dataweb.NShape.Shape)
        ' State n alone is coloured as running (the active state).
        Dim at = Function(n As Integer) OnUI(Function() Enumerable.Range(0, 4).All(Function(k) (s(k).FillStyle Is main.ProjectNShape.Design.FillStyles.Green) = (k = n)))
        Try
            OnUI(Sub()
                     main.ConFigDevice.DeviceComPort = "/dev/ttyUSBcansim0"
                     Dim project As Dataweb.NShape.Project = main.ProjectNShape
                     Dim d = main.frmDevice(0).DisplayNshape
                     ' Drawn as a person draws: a press of the tool's template, or an arc pressed on one state and released on the next.
                     Dim press = Sub(tool As String, x As Integer, toX As Integer)
                                     d.DiagramSetController.ActiveTool = project.Repository.GetTemplate(tool)
                                     Raise(d, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, 80, 0))
                                     Raise(d, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, toX, 80, 0))
                                 End Sub
                     For Each t In {"Action|***TxCANFrame(0)(0) = 888" & vbLf & "TxCANFrame(0)(1) = 1" & vbLf & "TxCANFrame(0)(2) = &H11", "Delay|600",
                                    "Verify|Verify = (RxCANFrame(0)(2) = &H22)### 0", "Action|Debug(0) = 7"}
                         press(t.Split("|"c)(0), 80 + 180 * s.Count, 80 + 180 * s.Count)
                         s.Add(d.Diagram.Shapes.First(Function(x) x.Template.ToString = t.Split("|"c)(0) AndAlso Not s.Contains(x)))
                         s.Last().Tag = t.Split("|"c)(1)
                     Next
                     s(0).LineStyle = project.Design.LineStyles.Thick
                     For n = 0 To 2 ' the Verify's arc leaves from its right (point 5: True)
                         press("Arc", 80 + 180 * n + If(n = 2, 44, 0), 80 + 180 * (n + 1))
                     Next
                     menu.PerformClick()
                     Assert.Equal("Disonnect", menu.Text)
                 End Sub)
            Assert.True(Until(Function() at(1), 1000), "the Delay follows the Action")
            Assert.Matches("^[0-9]+$", OnUI(Function() CType(s(1), Dataweb.NShape.Advanced.ICaptionedShape).GetCaptionText(0)))
            Assert.True(Until(Function() at(2), 1500), "the Verify follows the Delay")
            Assert.True(Until(Function() Got(received, 888), 1000), "the Action's frame reached the box and came back")
            Pump(600)
            Assert.True(at(2), "data 11 does not pass the Verify")
            Inject("378x 22")
            Assert.True(Until(Function() at(3), 1500), "data 22 passes the Verify")

            ' With data byte 1 used as message ID, nine IDs at once: eight fit the script's frame,
            ' the ninth is left out of it but still reaches Monitor CAN's trace (rows 1: id, 3: byte 1).
            OnUI(Sub() main.ConFigDevice.Rx_Data1_UsedAs_MessageID(0, 0) = True)
            Inject(String.Join(vbLf, Enumerable.Range(1, 9).Select(Function(n) "378x " & n & " 0")))
            Pump(500)
            Assert.True(OnUI(Function()
                                 Dim trace = frmPCUtility.MyFixedTraceDataNoProtocol(0)
                                 Return Enumerable.Range(0, trace.GetLength(1)).Any(Function(c) trace(3, c) = 9 AndAlso (trace(1, c) And &H1FFFFFFFUI) = &H378UI)
                             End Function), "the ninth message ID is traced")
        Finally
            OnUI(Sub() If menu.Text <> "Connect" Then menu.PerformClick())
            CloseProgram(main)
        End Try
    End Sub

    ''' <summary>
    ''' After Connect, J1939 claims its address (PGN EE00 to FF from the device's address; the
    ''' priority aside, the program sends it as 0) and CANopen sends its heartbeat 0x700 + node id.
    ''' CANopen is chosen as a user does: started under J1939, Simulator Settings > CANOpen > OK gives
    ''' the default dictionary, which Exit saves and the next start reads; an NMT start then brings its TPDOs.
    ''' </summary>
    <Fact>
    Public Sub ConnectUnderJ1939ClaimsTheAddressAndUnderCANopenBeatsTheHeart()
        For Each protocol In {1, 2}
            Dim main As frmPCUtility = StartWith(1, 1)
            Dim received As List(Of UInteger) = Listen(main)
            Try
                If protocol = 2 Then
                    OnUI(Sub()
                             Dim dia = Wizard(main, 2, 1, 12)
                             dia.OK_Button.PerformClick()
                             Assert.True(dia.IsDisposed)
                         End Sub)
                    Assert.Equal("Producer Heartbeat Time 500", main.OD4CommunicationProfile(0, 14).Name & " " & main.OD4CommunicationProfile(0, 14).Value4Integer)
                    CloseProgram(main)
                    main = ShowProgram()
                    received = Listen(main)
                    Assert.Equal("Producer Heartbeat Time 500", main.OD4CommunicationProfile(0, 14).Name & " " & main.OD4CommunicationProfile(0, 14).Value4Integer)
                End If
                OnUI(Sub() main.ConFigDevice.DeviceComPort = "/dev/ttyUSBcansim0")
                OnUI(Sub() main.menuItemComOnline.PerformClick())
                Dim id As UInteger = If(protocol = 1, &HEEFF00UI Or main.ConFigDevice.J1939Addr(0), &H700UI + main.ConFigDevice.NodeID(0))
                Assert.True(Until(Function() Got(received, id, If(protocol = 1, &H3FFFFFFUI, &H1FFFFFFFUI)), 2500), "protocol " & protocol & ": frame " & Hex(id) & " from the box")
                If protocol = 2 Then
                    ' Another ECU starts all nodes (NMT 000 01 00): the device sends its TPDO1, and Disconnect still works.
                    Inject("000 01 00")
                    Dim tpdo As UInteger = &H180UI + main.ConFigDevice.NodeID(0)
                    ' A receive search that never ends holds the UI thread: emptying its order ends it with an exception.
                    If Not Until(Function() Got(received, tpdo), 2500) Then main.RxCANID_order(0) = New Byte() {}
                    Assert.True(Got(received, tpdo), "TPDO1 after the NMT start")
                    OnUI(Sub() main.menuItemComOnline.PerformClick())
                    Assert.Equal("Connect", OnUI(Function() main.menuItemComOnline.Text))
                End If
            Finally
                OnUI(Sub() If main.menuItemComOnline.Text <> "Connect" Then main.menuItemComOnline.PerformClick())
                CloseProgram(main)
            End Try
        Next
    End Sub
End Class
