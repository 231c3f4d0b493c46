Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading

Imports System.Xml.Serialization

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

#Region "Virtual function prototype"
#End Region

    Public DeviceComPort_Is_open As Boolean = False

    'CANID,time stamp
    'the first Nension is the reference to the device index
    Public diaDeviceConfig As New diaSettings(Me)
    Public frmDevice(3) As frmState
    '2nd Nension is the reference to items in message
    '2nd Nension is the point to items in message
    '2nd Nension is the refence to items in message
    'Add a flag
    Dim TxRxDisplaySyncLock As String = ""
    'Rx message come from virtual PC from here
    Friend RxCANID_order(3)() As Byte
    'data store in MyFixedTraceDataCANID_order()
    'CANID,time stamp
    Friend RxCANFrame_g(3)()() As System.UInt32
    Friend RxJ1939_g(3)()() As System.Byte
    Friend RxCANOpen_g(3)()() As System.Byte
    Dim ComErr_g(3) As System.Boolean


    Friend TxCANFrame_g(3)()() As System.UInt32
    Friend TxJ1939_g(3)()() As System.UInt16
    Friend TxCANOpen_g(3)()() As System.Byte
    Friend TxCANOpen_g_old(3)()() As System.Byte
    Public DigitalInput_g(3, 9) As System.Boolean
    Public AnalogInput_g(3, 31) As System.Single

    Public FaultInput_g(3, 31) As System.Boolean
    Public WarningInput_g(3, 31) As System.Boolean
    Dim NextSeq(4)() As Integer
    Dim NextSeq_Fail(4)() As Integer
    Public script(3)() As ISCript
    Dim TimeOut(4)() As UInt16

    Public dirty(3)() As Boolean

    Public StateMachineModified(3) As Boolean


    Dim ActivateState(4) As Int32
    Dim ActivateState_old(4) As Int32
    Dim Text4ResumeDisplay(4) As String
    Dim Wait4Display(4) As Int32


    Friend TxMap_g(3)()() As Boolean

    Dim IsDelayState(3) As Boolean
    Dim StateIsFirstEnter(3) As Boolean
    Dim FakeStateIsFirstEnter(3) As Boolean
    Dim TimeEnterFaultOrWarning(3) As DateTime
    Public Debug(31) As UInt16
    Public DebugSng(31) As Single
    Dim FirstTimeEnterJ1939OrCANOpen(3) As Boolean
    Dim State4J1939OrCANOpen(3) As Byte
    Dim J1939AddressAllow(3) As Boolean
    Dim J1939OrigialAddress(3) As Byte
    Dim BusOff_g As Boolean = False


    Dim NoAnyScript(3) As Boolean

    Dim TotalFaultWarningQTY(3) As Byte
    Dim RawAnalogInput(31)() As Byte 'five byte for each analog (two byte for analog input readed, others are factory calibration )

    Dim AnalogFrmExternalApp(3) As AnalogInforStru
    Dim AnalogFrmExternalApp_old(3) As AnalogInforStru

    Dim DinFrmExternalApp(3) As DinInforStru
    Dim DinFrmExternalApp_old(3) As DinInforStru

    Dim FaultFrmExternalApp(3) As FaultInInforStru
    Dim FaultFrmExternalApp_old(3) As FaultInInforStru

    Dim WarnFrmExternalApp(3) As WarnInInforStru
    Dim WarnFrmExternalApp_old(3) As WarnInInforStru


    Dim DataToExternalApp(3) As OutputDataInforStru
    Dim DataToExternalApp_old(3) As OutputDataInforStru


    Private RxCMDExternalAppSyncLock As String = ""
    Private RxDataExternalAppSyncLock As String = ""

    ''' <summary>
    ''' Object dictionary tables per device. 48 and 176 are multiples of the 16 PDO slots used by
    ''' the RPDO and TPDO arrays below.
    ''' </summary>
    Public OD4CommunicationProfile(3, 19) As OD_Item_Struct
    Public OD4RPDOCom(3, 47) As OD_Item_Struct
    Public OD4RPDOMapping(3, 175) As OD_Item_Struct
    Public OD4TPDOCom(3, 47) As OD_Item_Struct
    Public OD4TPDOMapping(3, 175) As OD_Item_Struct
    Public OD4Mfg(3, 126) As OD_Item_Struct 'Manufacture object
    ''' <summary>
    ''' Each device has 16 PDO slots, indices 0..15.
    ''' </summary>
    Friend RPDO_Sync(3, 15) As Boolean
    Private TPDO_HW_TxWatchdogNo(3, 15) As Byte
    Private TPDO_Period(3, 15) As UInt16
    Private TPDO_RTR(3, 15) As Boolean
    Private TPDO_RTR_Received(3, 15) As Boolean
    Private HeartBeat_TxWatchdogNo(3) As Byte
    Private HeartBeat_Period(3) As UInt16
    'RPDO total number before happen by SYNC
    Friend RPDO_SyncQty(3, 15) As Byte
    'RPDO number that dumped
    Dim RPDO_SyncCounter(3, 15) As Byte
    'When RPDO dumped before previous SYNC RPDO, it need be saved here
    Dim RPDO_ComingLatched4Sync(3, 15) As Boolean

    ''' <summary>
    ''' One entry per device, indices 0..3.
    ''' </summary>
    Dim State4J1939OrCANOpen_old() As Byte = {PRE_OPERATION_CANOPEN, PRE_OPERATION_CANOPEN,
                              PRE_OPERATION_CANOPEN, PRE_OPERATION_CANOPEN}

    Dim Sync_Disable_Temporal As Boolean = True
    Dim Sync_Disable_Temporal_old As Boolean = True
    'Received CANopen heart beat will powerup below two 2 dimension array
    'they are sync to HeartBeat_TxWatchdogNo()    
    Dim TPDO_Enabled_By_TransmitType(3, 15), TPDO_Enabled_By_TransmitType_old(3, 15) As Boolean
    Dim RPDO_Enabled_By_TransmitType(3, 15) As Boolean
    Dim SDOIdele_need_ReConfigCANbus As Boolean = False


    'Below two 2 dimension array defined to speed up CPU process time when doing cycle per time
    Dim FaultInput_old_g(3, 31) As System.Boolean
    Dim WarningInput_old_g(3, 31) As System.Boolean
    ''' <summary>
    ''' 64 slots per device fit all 32 faults plus all 32 warnings at once.
    ''' </summary>
    Dim FaultWarningStack(3, 63) As Byte
    Dim TopOfFaultWarningStack(3), TopOfFaultWarningStack_old(3) As Byte
    ''' <summary>
    ''' Holds the slot in FaultWarningStack for each fault input, per device.
    ''' </summary>
    Dim FaultPosInStack(3, 31) As Int32
    Dim WarningPosInStack(3, 31) As Int32


    ''' <summary>
    ''' Returns the window to the disconnected state, then uncolours each device's active state
    ''' shape. Verify and Delay shapes get back the caption saved in Text4ResumeDisplay.
    ''' ActivateState(i) must be a valid shape index in that device's diagram; empty diagrams are skipped.
    ''' </summary>
    Private Sub returnOffLine()

        Dim i As Integer
        Dim Ashape As Dataweb.NShape.Shape
        MsgBox("PC communication broken", MsgBoxStyle.Critical, "PC COM problem")

        menuItemComOnline.Text = "Connect"
        EnableDisableVirtualSerialPortToolStripMenuItem.Enabled = True
        DeviceComPort_Is_open = False

        For i = 0 To ConFigDevice.DeviceQty - 1
            If frmDevice(i).DisplayNshape.Diagram.Shapes.Count = 0 Then Continue For
            Ashape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
            changeShapeColor(Ashape, False)
            With DirectCast(Ashape, Dataweb.NShape.Advanced.ICaptionedShape)
                If Ashape.Template.ToString.Equals("Verify") Then
                    .SetCaptionText(0, Text4ResumeDisplay(i))
                End If
                If Ashape.Template.ToString.Equals("Delay") Then
                    .SetCaptionText(0, Text4ResumeDisplay(i))
                End If
            End With
        Next


    End Sub



#Region "File> quit option"
    '****************************************************************

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' closed_App must run first, because End stops the process at once without raising further
        ' form events.
        closed_App()
        End
    End Sub
#End Region

#Region "State Chart embedded docement function"


    Private Sub FaultInputsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FaultInputsToolStripMenuItem.Click
        Dim diaFaultInput As New frmFaultInput(Me)
        diaFaultInput.MdiParent = Me
        diaFaultInput.tabControl1.SelectedIndex = 0
        diaFaultInput.Show()
        ' The child form is built with four device tabs, and tabs beyond DeviceQty are removed.
        ' With 4, or any value outside 1..4, every tab stays.
        If ConFigDevice.DeviceQty = 1 Then
            diaFaultInput.tabControl1.TabPages.Remove(diaFaultInput.tabDevice2)
            diaFaultInput.tabControl1.TabPages.Remove(diaFaultInput.tabDevice3)
            diaFaultInput.tabControl1.TabPages.Remove(diaFaultInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            diaFaultInput.tabControl1.TabPages.Remove(diaFaultInput.tabDevice3)
            diaFaultInput.tabControl1.TabPages.Remove(diaFaultInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            diaFaultInput.tabControl1.TabPages.Remove(diaFaultInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 4 Then

        End If


    End Sub

    Private Sub MonitorRegsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonitorRegsToolStripMenuItem.Click
        Dim mrSeting As New frmMonitorReg(Me)

        mrSeting.MdiParent = Me

        mrSeting.tabMonitor.SelectedIndex = 0
        mrSeting.Show()
        If ConFigDevice.DeviceQty = 1 Then
            mrSeting.tabMonitor.TabPages.Remove(mrSeting.tabDevice2)
            mrSeting.tabMonitor.TabPages.Remove(mrSeting.tabDevice3)
            mrSeting.tabMonitor.TabPages.Remove(mrSeting.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            mrSeting.tabMonitor.TabPages.Remove(mrSeting.tabDevice3)
            mrSeting.tabMonitor.TabPages.Remove(mrSeting.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            mrSeting.tabMonitor.TabPages.Remove(mrSeting.tabDevice4)
        End If

    End Sub

    Private Sub WarningInputsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WarningInputsToolStripMenuItem.Click
        Dim diaWarningInput As New frmWarning(Me)
        diaWarningInput.MdiParent = Me
        diaWarningInput.tabControl1.SelectedIndex = 0

        diaWarningInput.Show()
        If ConFigDevice.DeviceQty = 1 Then
            diaWarningInput.tabControl1.TabPages.Remove(diaWarningInput.tabDevice2)
            diaWarningInput.tabControl1.TabPages.Remove(diaWarningInput.tabDevice3)
            diaWarningInput.tabControl1.TabPages.Remove(diaWarningInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            diaWarningInput.tabControl1.TabPages.Remove(diaWarningInput.tabDevice3)
            diaWarningInput.tabControl1.TabPages.Remove(diaWarningInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            diaWarningInput.tabControl1.TabPages.Remove(diaWarningInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 4 Then

        End If

    End Sub

#End Region

#Region "Simulator Settings"
    Private Sub SimulaorSettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimulaorSettingsToolStripMenuItem.Click
        Dim OneForm As Form
        For Each OneForm In Me.MdiChildren
            ' Device state chart windows stay open, and every other MDI child is closed before
            ' settings are shown.
            If (OneForm.GetType IsNot GetType(frmState)) Then
                OneForm.Close()
            End If
        Next

        Me.SimulaorSettingsToolStripMenuItem.Enabled = False
        ' A closed form is disposed and cannot be shown again, so a fresh dialog is created.
        If diaDeviceConfig.IsDisposed = True Then
            diaDeviceConfig = New diaSettings(Me)
        End If
        diaDeviceConfig.MdiParent = Me
        Me.menuItemComOnline.Visible = False
        Me.SaveSettingsToolStripMenuItem.Visible = False
        Me.SaveSettingsAsToolStripMenuItem.Visible = False
        Me.SaveAllToolStripMenuItem.Visible = False
        Me.OpenSettingsToolStripMenuItem.Visible = False

        Dim diaDeviceConfig4loading As New diaDisplayConfigLoading
        diaDeviceConfig4loading.MdiParent = Me
        diaDeviceConfig4loading.Show()

        diaDeviceConfig.Show()

        ' Show does not wait for the dialog, so these items reappear right away. Only Connect
        ' stays hidden after this handler.
        Me.SaveSettingsToolStripMenuItem.Visible = True
        Me.SaveSettingsAsToolStripMenuItem.Visible = True
        Me.SaveAllToolStripMenuItem.Visible = True
        Me.OpenSettingsToolStripMenuItem.Visible = True



    End Sub
#End Region

    Private Sub AnalogInputsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalogInputsToolStripMenuItem.Click
        Dim diaAnalogInput As New frmAnalogInput(Me)
        diaAnalogInput.MdiParent = Me
        diaAnalogInput.tabControl1.SelectedIndex = 0
        diaAnalogInput.Show()
        If ConFigDevice.DeviceQty = 1 Then
            diaAnalogInput.tabControl1.TabPages.Remove(diaAnalogInput.tabDevice2)
            diaAnalogInput.tabControl1.TabPages.Remove(diaAnalogInput.tabDevice3)
            diaAnalogInput.tabControl1.TabPages.Remove(diaAnalogInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 2 Then
            diaAnalogInput.tabControl1.TabPages.Remove(diaAnalogInput.tabDevice3)
            diaAnalogInput.tabControl1.TabPages.Remove(diaAnalogInput.tabDevice4)
        ElseIf ConFigDevice.DeviceQty = 3 Then
            diaAnalogInput.tabControl1.TabPages.Remove(diaAnalogInput.tabDevice4)
        End If


    End Sub
#Region "Handle the SPI Com port connected"
    ''' <summary>
    ''' Polls the shared loading progress every 100 ms and leaves the loop only when it reaches 100.
    ''' </summary>
    Private Sub ThreadHandle()

        While (True)
            Thread.Sleep(100)

            If diaSettings.progress4ConfigLoading = 100 Then
                MsgBox("100%")
                Exit While
            ElseIf diaSettings.progress4ConfigLoading = 50 Then
                MsgBox("50%")
            End If

        End While
    End Sub


#End Region

    Public Sub New()
        InitializeComponent()
        ' These arrays are Shared, so this constructor resets the traces seen by every instance.
        ' Each device gets one column to start, with 15 rows for plain frames, 20 for J1939 and 18
        ' for CANopen.
        MyFixedTraceDataNoProtocol(0) = New UInteger(14, 0) {}
        MyFixedTraceDataNoProtocol(1) = New UInteger(14, 0) {}
        MyFixedTraceDataNoProtocol(2) = New UInteger(14, 0) {}
        MyFixedTraceDataNoProtocol(3) = New UInteger(14, 0) {}
        MyFixedTraceDataJ1939(0) = New UInteger(19, 0) {}
        MyFixedTraceDataJ1939(1) = New UInteger(19, 0) {}
        MyFixedTraceDataJ1939(2) = New UInteger(19, 0) {}
        MyFixedTraceDataJ1939(3) = New UInteger(19, 0) {}
        MyFixedTraceDataCANOpen(0) = New UInteger(17, 0) {}
        MyFixedTraceDataCANOpen(1) = New UInteger(17, 0) {}
        MyFixedTraceDataCANOpen(2) = New UInteger(17, 0) {}
        MyFixedTraceDataCANOpen(3) = New UInteger(17, 0) {}
        MyAllFixedTraceDataCANID_order(0) = New ULong(1, 0) {}
        MyAllFixedTraceDataCANID_order(1) = New ULong(1, 0) {}
        MyAllFixedTraceDataCANID_order(2) = New ULong(1, 0) {}
        MyAllFixedTraceDataCANID_order(3) = New ULong(1, 0) {}
    End Sub

    ''' <summary>
    ''' Every received batch is offered to each configured device in turn, so one frame can be
    ''' stored in up to four traces. Afterwards, for CANopen, remote frames are matched against the
    ''' TPDOs that answer RTR.
    ''' </summary>
    Private Sub CanCtrl1_Receive_CANBUS_Frames(ByVal FrameQty As UShort, ByVal CANID() As UInteger, ByVal Remote() As Boolean, ByVal DLC() As Byte, ByVal Data()() As Byte, ByVal timestamp() As UInteger) Handles CanCtrl1.Receive_CANBUS_Frames
        Dim InsertedPos As Integer
        Dim UpdatedIndex() As Integer
        ' Once closing has started, frames are dropped so the trace arrays and child windows are
        ' not touched.
        If IamCloseingApp Then
            Exit Sub
        End If
        Dim UpdatedQty, DeviceIndex, FrameIndex As Integer
        Dim OneForm As Form
        Dim RTRFrameIndex, RTRDeviceIndex, TPDOIndex As Integer

        For DeviceIndex = 0 To ConFigDevice.DeviceQty - 1
            UpdatedQty = 0
            For FrameIndex = 0 To FrameQty - 1
                ' These are overwritten on every frame, so after the loop they hold the last
                ' frame's tick and the wall clock at that moment.
                times27bit_tick = timestamp(FrameIndex)
                timeStart = Now
                Select Case ConFigDevice.Protocol
                    Case 0
                        ' The second argument is the last column index of the device's CAN ID
                        ' order array. With the initial New ULong(1, 0) shape, GetLength(1) is 1,
                        ' so 0 is passed.
                        InsertedPos = InsertToOrderArray4Noprotocol_received(DeviceIndex, MyAllFixedTraceDataCANID_order(DeviceIndex).GetLength(1) - 1, CANID(FrameIndex), DLC(FrameIndex), Data(FrameIndex), Remote(FrameIndex), timestamp(FrameIndex))
                    Case 1
                        InsertedPos = InsertToOrderArray4J1939_received(DeviceIndex, MyAllFixedTraceDataCANID_order(DeviceIndex).GetLength(1) - 1, CANID(FrameIndex), DLC(FrameIndex), Data(FrameIndex), Remote(FrameIndex), timestamp(FrameIndex))
                    Case 2
                        InsertedPos = InsertToOrderArray4CANOpen_received(DeviceIndex, MyAllFixedTraceDataCANID_order(DeviceIndex).GetLength(1) - 1, CANID(FrameIndex), DLC(FrameIndex), Data(FrameIndex), Remote(FrameIndex), timestamp(FrameIndex))
                End Select
                ' A negative position means the frame was not stored for this device, so it is not
                ' reported to the monitor.
                If InsertedPos >= 0 Then
                    ' The array grows by one per stored frame. For example, three stored frames
                    ' give entries 0..2 and UpdatedQty = 3.
                    ReDim Preserve UpdatedIndex(UpdatedQty)
                    UpdatedIndex(UpdatedQty) = InsertedPos
                    UpdatedQty = UpdatedQty + 1
                End If
            Next
            For Each OneForm In Me.MdiChildren
                ' UpdatedQty tells the monitor how many leading entries of UpdatedIndex belong to
                ' this device.
                If OneForm.GetType Is GetType(frmMonitorReg) AndAlso UpdatedIndex IsNot Nothing Then
                    DirectCast(OneForm, frmMonitorReg).updateDataDisplay(DeviceIndex, CUShort(UpdatedQty), UpdatedIndex)
                End If
            Next
        Next

        ' Protocol 2 is the CANopen branch, matching the InsertToOrderArray4CANOpen_received case
        ' above.
        If ConFigDevice.Protocol = 2 Then
            For RTRFrameIndex = 0 To FrameQty - 1
                If Remote(RTRFrameIndex) Then
                    For RTRDeviceIndex = 0 To ConFigDevice.DeviceQty - 1
                        For TPDOIndex = 0 To ConFigDevice.TPDOQty(RTRDeviceIndex) - 1
                            ' A TPDO is flagged only when RTR is enabled for it and its configured
                            ' identifier equals the remote frame's CAN ID.
                            If TPDO_RTR(RTRDeviceIndex, TPDOIndex) AndAlso ConFigDevice.TPDO(RTRDeviceIndex, TPDOIndex) = CANID(RTRFrameIndex) Then
                                TPDO_RTR_Received(RTRDeviceIndex, TPDOIndex) = True
                                ' The first matching TPDO across all devices takes the request,
                                ' and the rest of the search for this frame is skipped.
                                GoTo NextFrame
                            End If
                        Next
                    Next
                End If
NextFrame:
            Next
        End If
    End Sub

End Class
