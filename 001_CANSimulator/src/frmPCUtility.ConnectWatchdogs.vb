Imports System.Threading
Imports Dataweb.NShape

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

#Region "Connect / Disconnect"
    ''' <summary>
    ''' Connect while the caption reads "Connect": compiles the scripts, links the states, sets up
    ''' and opens CanCtrl1 and starts timControl. Otherwise Disconnect. closed_App tests the online
    ''' caption "Disonnect", every other caller only "Connect".
    ''' </summary>
    Private Sub menuItemComOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemComOnline.Click
        Dim i, k As Integer
        If menuItemComOnline.Text.Equals("Connect") Then
            ' creatAllScript reports its own refusals and compile errors (PostCodeDisplay).
            If Not creatAllScript() Then Exit Sub
            For i = 0 To ConFigDevice.DeviceQty - 1
                Dim myDiagram As Diagram = frmDevice(i).DisplayNshape.Diagram
                ' CreateConnectionArray fills only the linked entries; -1 means no next state.
                ReDim NextSeq(i)(myDiagram.Shapes.Count - 1)
                ReDim NextSeq_Fail(i)(myDiagram.Shapes.Count - 1)
                For k = 0 To myDiagram.Shapes.Count - 1
                    NextSeq(i)(k) = -1
                    NextSeq_Fail(i)(k) = -1
                Next
                ' The device runs from its initial (thick) state; one with none, or with no
                ' compiled script, is left idle.
                ActivateState(i) = getInitialStateShapeNumber(myDiagram)
                NoAnyScript(i) = ActivateState(i) < 0 OrElse script(i) Is Nothing OrElse Array.TrueForAll(script(i), Function(s) s Is Nothing)
                If ActivateState(i) < 0 Then ActivateState(i) = 0
                ' An old index that differs makes the first tick enter the initial state.
                ActivateState_old(i) = -1
                Wait4Display(i) = 0
                FakeStateIsFirstEnter(i) = False
            Next
            i = CreateConnectionArray()
            If i < 0 Then
                MsgBox("Device " & -i & " has a transition that does not join two states", MsgBoxStyle.Critical, "Cannot connect")
                Exit Sub
            End If
            ' Five bytes per analog input, which Analog2Raw fills before each script runs.
            For k = 0 To 31
                If RawAnalogInput(k) Is Nothing Then ReDim RawAnalogInput(k)(4)
            Next
            FirstTimeEnterState = True
            initializeState()
            clearAllGlobalReg()

            CanCtrl1.PortName = ConFigDevice.DeviceComPort
            CanCtrl1.BaudRate = ConFigDevice.CANBUS_BaudRate
            CanCtrl1.DeviceQTY = ConFigDevice.DeviceQty
            Try
                If ConFigDevice.Protocol = CommunicationProtocolType.CANOpen Then
                    Init_CANOpen()
                    RestartCanCtrl()
                Else
                    ' Watchdog n belongs to device n.
                    For i = 0 To 7
                        Dim used As Boolean = i < ConFigDevice.DeviceQty
                        CanCtrl1.TxWatchdogCANID(i) = WatchdogCANID(If(used, ConFigDevice.TxWatchdogCANID(i), 0UI), Not ConFigDevice.Use11BitsCANID)
                        CanCtrl1.RxWatchdogCANID(i) = WatchdogCANID(If(used, ConFigDevice.RxWatchdogCANID(i), 0UI), Not ConFigDevice.Use11BitsCANID)
                        SetTxWatchdogEnable(i, used AndAlso ConFigDevice.TxWatchdogEnable(i))
                        CallByName(CanCtrl1, "RxWatchdog" & i & "Enable", CallType.Set, used AndAlso ConFigDevice.RxWatchdogEnable(i))
                        CanCtrl1.SetRxSync(i, used AndAlso ConFigDevice.RxWatchdogSyncEnable AndAlso ConFigDevice.RxWatchdogAsSync(i))
                    Next
                    CanCtrl1.Open()
                End If
            Catch ex As Exception
                CanCtrl1.Close()
                returnOffLine()
                Exit Sub
            End Try

            menuItemComOnline.Text = "Disonnect"
            DeviceComPort_Is_open = True
            EnableDisableVirtualSerialPortToolStripMenuItem.Enabled = False
            setSecurity()
            ToolStripStatusToolEnable.Text = "Connected with Simulator    "
            ' Sent frames are stamped from here until the first received frame sets the clock.
            times27bit_tick = 0
            timeStart = Now
            timControl.Start()
        Else
            timControl.Stop()
            CanCtrl1.Close()

            menuItemComOnline.Text = "Connect"
            EnableDisableVirtualSerialPortToolStripMenuItem.Enabled = True
            DeviceComPort_Is_open = False
            For i = 0 To ConFigDevice.DeviceQty - 1
                If frmDevice(i).DisplayNshape.Diagram.Shapes.Count = 0 Then Continue For
                Dim Ashape As Shape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                changeShapeColor(Ashape, False)
                If Ashape.Template.ToString.Equals("Verify") OrElse Ashape.Template.ToString.Equals("Delay") Then
                    If Text4ResumeDisplay(i) IsNot Nothing Then DirectCast(Ashape, Dataweb.NShape.Advanced.ICaptionedShape).SetCaptionText(0, Text4ResumeDisplay(i))
                End If
                ' The next Connect starts with no fault or warning pending.
                While TopOfFaultWarningStack(i) > 0
                    pop_FaultWarnings(i)
                End While
                For k = 0 To 31
                    FaultInput_old_g(i, k) = False
                    WarningInput_old_g(i, k) = False
                Next
            Next
            clearAllGlobalReg()
            setSecurity()
            ToolStripStatusToolEnable.Text = "Disconnected with Simulator    "
        End If
    End Sub

    ''' <summary>
    ''' Hex id as CanCtrl1 takes it; a trailing "x" marks a 29-bit id.
    ''' </summary>
    Private Function WatchdogCANID(ByVal CANID As UInt32, ByVal Extended As Boolean) As String
        Return Hex(CANID) & IIf(Extended, "x", "")
    End Function

    Private Sub SetTxWatchdogEnable(ByVal No As Integer, ByVal Enabled As Boolean)
        CallByName(CanCtrl1, "TxWatchdog" & No & "Enable", CallType.Set, Enabled)
    End Sub

    ''' <summary>
    ''' Watchdog enables take effect only after a reset, which drops the watchdog data: the
    ''' heartbeat byte of every device is loaded again before the bus is reopened.
    ''' </summary>
    Private Sub RestartCanCtrl()
        CanCtrl1.Close()
        CanCtrl1.ResetMCU()
        Thread.Sleep(20)
        Dim HBData(0) As Byte
        For i As Integer = 0 To ConFigDevice.DeviceQty - 1
            HBData(0) = State4J1939OrCANOpen(i)
            CanCtrl1.SetTxWatchdogV_Sync(HeartBeat_TxWatchdogNo(i), HBData)
        Next
        CanCtrl1.Open()
    End Sub
#End Region

#Region "CANopen hardware watchdogs"
    ''' <summary>
    ''' Sets CanCtrl1 up for CANopen while it is closed: Tx watchdog i sends device i's heartbeat
    ''' (&amp;H700 + node id), the following Tx watchdogs send the hardware TPDOs, Rx watchdog 0
    ''' watches SYNC. Enables follow the current NMT and SYNC states.
    ''' </summary>
    Private Sub Init_CANOpen()
        Dim i, j As Integer
        Dim No As Integer = ConFigDevice.DeviceQty
        For i = 0 To 7
            SetTxWatchdogEnable(i, False)
            CallByName(CanCtrl1, "RxWatchdog" & i & "Enable", CallType.Set, False)
            CanCtrl1.SetRxSync(i, False)
        Next
        For i = 0 To ConFigDevice.DeviceQty - 1
            HeartBeat_Period(i) = OD4CommunicationProfile(i, 14).Value4Integer
            HeartBeat_TxWatchdogNo(i) = i
            CanCtrl1.TxWatchdogCANID(i) = WatchdogCANID(&H700 + ConFigDevice.NodeID(i), False)
            SetTxWatchdogEnable(i, HeartBeat_Period(i) <> 0)
            For j = 0 To ConFigDevice.TPDOQty(i) - 1
                TPDO_Period(i, j) = OD4Mfg(i, 67 + j).Value4Integer
                If ConFigDevice.TPDOWithHW(i, j) Then
                    ' Eight watchdogs in all: hardware TPDOs past the last one share it.
                    TPDO_HW_TxWatchdogNo(i, j) = Math.Min(No, 7)
                    No += 1
                    CanCtrl1.TxWatchdogCANID(TPDO_HW_TxWatchdogNo(i, j)) = WatchdogCANID(ConFigDevice.TPDO(i, j), False)
                    SetTxWatchdogEnable(TPDO_HW_TxWatchdogNo(i, j), State4J1939OrCANOpen(i) = 5 AndAlso TPDO_Enabled_By_TransmitType(i, j))
                    TPDO_Enabled_By_TransmitType_old(i, j) = TPDO_Enabled_By_TransmitType(i, j)
                End If
            Next
        Next
        CanCtrl1.RxWatchdogCANID(0) = WatchdogCANID(CANOpen_SyncID, False)
        CanCtrl1.RxWatchdog0Enable = TPDO_Sync AndAlso Not Sync_Disable_Temporal_old
        CanCtrl1.SetRxSync(0, CanCtrl1.RxWatchdog0Enable)
    End Sub

    ''' <summary>
    ''' Switches the SYNC Rx watchdog (Rx watchdog 0); while the bus is open it is restarted so
    ''' that the change takes effect.
    ''' </summary>
    Private Sub Enable_Sync_RxWD(ByVal Enabled As Boolean)
        CanCtrl1.RxWatchdog0Enable = Enabled
        CanCtrl1.SetRxSync(0, Enabled)
        If CanCtrl1.IsOpen Then RestartCanCtrl()
    End Sub

    ''' <summary>
    ''' Switches the hardware TPDO watchdogs of one device (on: those its transmission types
    ''' enable), then restarts the bus with the heartbeats reloaded. The caller loads the TPDO
    ''' data afterwards.
    ''' </summary>
    Private Sub Enable_HW_PDO(ByVal DeviceIdx As Integer, ByVal Enabled As Boolean)
        For j As Integer = 0 To ConFigDevice.TPDOQty(DeviceIdx) - 1
            If ConFigDevice.TPDOWithHW(DeviceIdx, j) Then
                SetTxWatchdogEnable(TPDO_HW_TxWatchdogNo(DeviceIdx, j), Enabled AndAlso TPDO_Enabled_By_TransmitType(DeviceIdx, j))
                TPDO_Enabled_By_TransmitType_old(DeviceIdx, j) = TPDO_Enabled_By_TransmitType(DeviceIdx, j)
            End If
        Next
        If CanCtrl1.IsOpen Then RestartCanCtrl()
    End Sub
#End Region

End Class
