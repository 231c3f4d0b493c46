''' <summary>
''' Connect / Disconnect (menuItemComOnline) against the box stand-in (stubs/start-box.sh): Connect
''' compiles the initial state's script, opens the box and runs the state, whose frame the box loops
''' back; a script that does not compile leaves the program offline; Disconnect stops the traffic.
''' </summary>
Public Class ConnectTests
    <Fact>
    Public Sub ConnectRunsTheInitialStateThroughTheBoxAndDisconnectStopsIt()
        Dim main As frmPCUtility = StartProgram()
        Dim ctrl As CANCtrl.CANCtrl = main.CanCtrl1
        Dim menu As ToolStripMenuItem = main.menuItemComOnline
        Dim received As New List(Of UInteger)
        AddHandler ctrl.Receive_CANBUS_Frames, Sub(qty, ids, remote, dlc, data, stamps)
                                                   SyncLock received
                                                       received.AddRange(ids.Take(qty))
                                                   End SyncLock
                                               End Sub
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
            Pump(1500)
            SyncLock received
                Assert.Contains(&H123UI, received)
            End SyncLock

            OnUI(Sub() menu.PerformClick())
            Assert.Equal("Connect", OnUI(Function() menu.Text))
            Assert.False(ctrl.IsOpen, "Disconnect closes the box")
            Assert.False(main.DeviceComPort_Is_open)
            Assert.DoesNotContain("PC communication broken", Messages)
        Finally
            OnUI(Sub() If menu.Text <> "Connect" Then menu.PerformClick())
            CloseProgram(main)
        End Try
    End Sub
End Class
