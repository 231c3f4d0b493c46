Imports System.IO
Imports System.IO.File
Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports System.Runtime.InteropServices
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape
Imports Dataweb.NShape.GeneralShapes
Imports Dataweb.NShape.WinFormsUI
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Collections.Concurrent

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks a received frame against the device configuration and stores its payload in the
    ''' matching receive slot. It then returns whatever the shared insertion routine returns, or -1
    ''' when the id is refused. An id is accepted only when bit 30 is clear and one of these holds:
    ''' its low 7 bits equal the device NodeID, its low 7 bits are zero, or the whole id equals a
    ''' configured RPDO id. Any id with bit 30 set skips these checks and returns -1.
    ''' </summary>
    Private Function InsertToOrderArray4CANOpen_received(DeviceNo As Integer, Qty As Integer, CANID As UInt32, DLC As Byte, DataArray As Byte(), RTR As Boolean, timestamp As UInt32) As Integer
        Dim ID_configed As Boolean = False
        Dim i, j, start_i, end_i As Integer
        If (CANID And &H40000000UI) = 0 Then
            ' Only the low 7 bits take part here, so every function code sent to this node's id
            ' passes, whatever the upper id bits are.
            If CByte(CANID And &H7F) = ConFigDevice.NodeID(DeviceNo) Then
                ID_configed = True  'Change from CANOpen parameter dialog don't need to add new RxCANID_order_g for not-configed message, later.
            End If
            If CByte(CANID And &H7F) = 0 Then
                ID_configed = True
            End If
            ' perhaps detect multiplex PDOs of not configed
            For j = 0 To ConFigDevice.RPDOQty(DeviceNo) - 1 Step 1
                ' RPDO ids must match the full 32-bit value, so any extra flag bit in CANID makes
                ' this comparison fail.
                If CANID = ConFigDevice.RPDO(DeviceNo, j) Then
                    ID_configed = True
                    Exit For
                End If
            Next
        End If
        ' A refused frame is not stored and does not reach the insertion routine, so it never
        ' shows in the trace.
        If Not ID_configed Then
            Return -1
        End If
        ' RxCANID_order(DeviceNo) holds indices into RxCANID4CANOpen, sorted by descending id when
        ' the settings file is opened. Example with ids 0x601, 0x301, 0x201, 0x181 and CANID
        ' 0x201: the first pass has j=1 and sees 0x301, so start_i becomes 1. The next pass has
        ' j=2, finds the match and stores the frame.
        start_i = 0 : end_i = RxCANID_order(DeviceNo).GetLength(0) - 1  '' Use the half method to search the inserting point
        While True
            j = (start_i + end_i) \ 2
            If ConFigDevice.RxCANID4CANOpen(DeviceNo, RxCANID_order(DeviceNo)(j)) = CANID Then
                Call put_RxCANFrame_g_fromRxCANID(DeviceNo, RxCANID_order(DeviceNo)(j), CANID, DLC, DataArray, RTR)
                Exit While
            ElseIf CANID > ConFigDevice.RxCANID4CANOpen(DeviceNo, RxCANID_order(DeviceNo)(j)) Then
                end_i = j
            Else
                start_i = j
            End If
            If start_i = end_i Then
                Exit While
            ElseIf start_i + 1 = end_i AndAlso ConFigDevice.RxCANID4CANOpen(DeviceNo, RxCANID_order(DeviceNo)(start_i + 1)) = CANID Then
                Call put_RxCANFrame_g_fromRxCANID(DeviceNo, RxCANID_order(DeviceNo)(start_i + 1), CANID, DLC, DataArray, RTR)
                Exit While
            ElseIf start_i + 1 = end_i AndAlso ConFigDevice.RxCANID4CANOpen(DeviceNo, RxCANID_order(DeviceNo)(start_i)) <> CANID Then
                Exit While ' neither neighbour holds the id: no slot gets the frame, it is still logged below
            End If
        End While
        ' The receive and transmit paths take the same lock, so the shared insertion routine never
        ' runs for both at once. The payload store above runs before the lock is taken.
        SyncLock TxRxDisplaySyncLock 'writing synchronized by disable timer, and reading should be synchronized as well.... can not be synchronized by simple "SyncLock myArray.SyncRoot"
            Return InsertToOrderArray4CANOpen_Common(DeviceNo, Qty, CANID, DLC, DataArray, RTR, timestamp)
        End SyncLock
    End Function


    ''' <summary>
    ''' Sends a transmitted frame through the same shared insertion routine as received frames. It
    ''' does no configuration filtering, so every transmitted frame is offered for insertion.
    ''' </summary>
    Private Function InsertToOrderArray4CANOpen_Transmit(DeviceNo As Integer, Qty As Integer, CANID As UInt32, DLC As Byte, DataArray As Byte(), RTR As Boolean, timestamp As UInt32) As Integer
        ' Bit 29 is ORed in before insertion, so a transmitted entry carries an id that differs
        ' from the same id received. A received id with bit 30 set is refused earlier, so that bit
        ' never appears in the received path.
        CANID = CANID Or &H20000000UI
        SyncLock TxRxDisplaySyncLock 'writing synchronized by disable timer, and reading should be synchronized as well.... can not be synchronized by simple "SyncLock myArray.SyncRoot"
            Return InsertToOrderArray4CANOpen_Common(DeviceNo, Qty, CANID, DLC, DataArray, RTR, timestamp)
        End SyncLock
    End Function
    ''' <summary>
    ''' Loads a device configuration with BinaryFormatter and rebuilds each device's receive order
    ''' table for the chosen protocol. It then reallocates all receive and transmit buffers, updates
    ''' the status bar and closes the open child windows.
    ''' </summary>
    Private Sub OpenSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSettingsToolStripMenuItem.Click
        Dim i, k As Integer
        Dim j As Byte
        Dim fs As FileStream
        Dim reader As BinaryFormatter
        Dim dlg As OpenFileDialog
        Dim tempChild As Form
        Dim temp As ConFigDeviceStru
        dlg = New OpenFileDialog
        dlg.Filter = "Device Config File(*.dcfg)|*.dcfg"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The path is recorded before the file is read, so a later plain Save writes back to
            ' this file.
            FileName4DeviceConfig = dlg.FileName
            fs = dlg.OpenFile()
            ' The formatter is given a StoredStructureBinder built from the ConFigDeviceStru type
            ' before anything is read from the stream.
            reader = New BinaryFormatter With {.Binder = New StoredStructureBinder(GetType(ConFigDeviceStru))}
            ConFigDevice = CType(reader.Deserialize(fs), ConFigDeviceStru)
            If ConFigDevice.Protocol = 0 Then
                ObjectDictionaryToolStripMenuItem.Visible = False
                UseODFileToolStripMenuItem.Visible = False
                SaveODFileToolStripMenuItem.Visible = False
                SaveODFileAToolStripMenuItem.Visible = False
                For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                    ' Starts as the identity order 0..RxCANIDQty-1, one entry per configured
                    ' receive id.
                    ReDim RxCANID_order(i)(ConFigDevice.RxCANIDQty(i) - 1)
                    For k = 0 To ConFigDevice.RxCANIDQty(i) - 1 Step 1
                        RxCANID_order(i)(k) = k
                    Next
                Next
                For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                    If ConFigDevice.RxCANIDQty(i) >= 2 Then
                        ' This nested pass moves larger ids toward the front, leaving indices in
                        ' descending id order. Example with ids 5, 9, 7: the first k pass gives
                        ' the order 1,0,2. The next pass swaps the last two, giving 1,2,0, which
                        ' reads 9, 7, 5.
                        For k = 0 To ConFigDevice.RxCANIDQty(i) - 2 Step 1 'To be compared array length
                            For m = ConFigDevice.RxCANIDQty(i) - 1 To k Step -1 'Max element number in compared array
                                For n = 0 To m - k - 1 Step 1
                                    If ConFigDevice.RxCANID(i, RxCANID_order(i)(m - n)) > ConFigDevice.RxCANID(i, RxCANID_order(i)(m - n - 1)) Then
                                        j = RxCANID_order(i)(m - n)
                                        RxCANID_order(i)(m - n) = RxCANID_order(i)(m - n - 1)
                                        RxCANID_order(i)(m - n - 1) = j
                                    End If
                                Next
                            Next
                        Next
                    End If
                Next
            ElseIf ConFigDevice.Protocol = 1 Then
                ObjectDictionaryToolStripMenuItem.Visible = False
                UseODFileToolStripMenuItem.Visible = False
                SaveODFileToolStripMenuItem.Visible = False
                SaveODFileAToolStripMenuItem.Visible = False
                For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                    ' J1939 keeps the fixed identity order of ten slots, and no sort is done.
                    ReDim RxCANID_order(i)(9) '10 J1939 standard message types supported per module(device).
                    For k = 0 To 9 Step 1
                        RxCANID_order(i)(k) = k
                    Next
                Next
            Else
                ObjectDictionaryToolStripMenuItem.Visible = True
                UseODFileToolStripMenuItem.Visible = True
                SaveODFileToolStripMenuItem.Visible = True
                SaveODFileAToolStripMenuItem.Visible = True
                SaveODFileToolStripMenuItem.Enabled = False
                SaveODFileAToolStripMenuItem.Enabled = False
                For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                    ' CANopen gets RPDOQty+4 slots per device: four fixed entries followed by the
                    ' configured RPDOs.
                    ReDim RxCANID_order(i)(ConFigDevice.RPDOQty(i) + 4 - 1)
                    For k = 0 To ConFigDevice.RPDOQty(i) + 4 - 1 Step 1 '301,401,302,303,(RPDO12,RPDO34...)
                        RxCANID_order(i)(k) = k
                    Next
                Next
                For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                    ' The same descending sort, keyed by RxCANID4CANOpen, builds the order that
                    ' the halving search in InsertToOrderArray4CANOpen_received relies on. There
                    ' is no size guard here because the table always has at least four entries.
                    For k = 0 To ConFigDevice.RPDOQty(i) + 4 - 2 Step 1 'To be compared array length 
                        For m = ConFigDevice.RPDOQty(i) + 4 - 1 To k Step -1 'Max element number in compared array
                            For n = 0 To m - k - 1 Step 1
                                If ConFigDevice.RxCANID4CANOpen(i, RxCANID_order(i)(m - n)) > ConFigDevice.RxCANID4CANOpen(i, RxCANID_order(i)(m - n - 1)) Then
                                    j = RxCANID_order(i)(m - n)
                                    RxCANID_order(i)(m - n) = RxCANID_order(i)(m - n - 1)
                                    RxCANID_order(i)(m - n - 1) = j
                                End If
                            Next
                        Next
                    Next
                Next
                ' Runs only for CANopen, after the order tables are in place.
                OverWrieOD_By_DeviceConfig()
            End If
            For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                Dim MsgQty As Integer
                Dim X() As UInt32, Y() As Byte, Z() As Byte
                MsgQty = RxCANID_order(i).GetLength(0)
                ' Each receive buffer is sized to the number of order slots, so a slot index from
                ' the order table is always a valid buffer index.
                ReDim RxCANFrame_g(i)(MsgQty - 1)
                ReDim RxJ1939_g(i)(MsgQty - 1)
                ReDim RxCANOpen_g(i)(MsgQty - 1)
                For k = 0 To MsgQty - 1 Step 1
                    ' ReDim inside the loop gives each slot its own new array. Assigning one array
                    ' outside the loop would make every slot share the same storage. The 66 words
                    ' hold the id in word 0, the length in word 1 and 64 data words, which is
                    ' eight 8-byte messages.
                    ReDim X(65)
                    RxCANFrame_g(i)(k) = X
                    ReDim Y(9)
                    RxJ1939_g(i)(k) = Y
                    ReDim Z(8)
                    RxCANOpen_g(i)(k) = Z
                    ' put_RxCANFrame_g_fromRxCANID later replaces word 0 with the received id, so
                    ' this marker only lasts until the first frame arrives.
                    RxCANFrame_g(i)(k)(0) = &H80000000UI  'DLC b[31:31]=1b  IDE of RxCANFrame_g
                    RxJ1939_g(i)(k)(1) = &H80           'DLC byte IDE of RxJ1939_g
                    RxCANOpen_g(i)(k)(0) = &H80           'DLC byte IDE of RxCANOpen_g
                Next
            Next

            For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
                Dim X() As UInt32, Y() As UInt16, Z(), W() As Byte '' Notes: Z(10) and W(10) are actually 9 element in TxCANOpen_g() array, 2*Pre_operation_info(1byte) + 2*entry_count(1byte) + 7*(function_code+ node_ID) = 17byte = 9 duoble word = 11 element
                ' Thirty transmit slots per device are filled without resizing the outer arrays,
                ' so TxCANFrame_g(i), TxJ1939_g(i), TxCANOpen_g(i) and TxCANOpen_g_old(i) must
                ' already hold at least 30 entries.
                For k = 0 To 29 Step 1
                    ReDim X(65)
                    TxCANFrame_g(i)(k) = X
                    ReDim Y(11)
                    TxJ1939_g(i)(k) = Y
                    ReDim Z(10), W(10)
                    TxCANOpen_g(i)(k) = Z
                    TxCANOpen_g_old(i)(k) = W
                    TxCANFrame_g(i)(k)(0) = &H80000000UI  'DLC b[31:31]=1b  IDE of RxCANFrame_g
                    TxJ1939_g(i)(k)(3) = &H80           'DLC byte IDE of RxJ1939_g
                    TxCANOpen_g(i)(k)(2) = &H80           'DLC byte IDE of RxCANOpen_g
                    TxCANOpen_g_old(i)(k)(2) = &H80       'DLC byte IDE of RxCANOpen_g
                    ' Only the first TPDOQty+3 slots get bytes 0 and 1: three fixed slots built
                    ' from the NodeID, then one slot per TPDO. Any slot beyond that keeps only the
                    ' marker byte.
                    If k < ConFigDevice.TPDOQty(i) + 3 Then
                        If k = 0 Then
                            TxCANOpen_g(i)(k)(0) = &HE
                            TxCANOpen_g(i)(k)(1) = ConFigDevice.NodeID(i)
                        ElseIf k = 1 Then
                            TxCANOpen_g(i)(k)(0) = &HB
                            TxCANOpen_g(i)(k)(1) = ConFigDevice.NodeID(i)
                        ElseIf k = 2 Then
                            TxCANOpen_g(i)(k)(0) = &H1
                            TxCANOpen_g(i)(k)(1) = ConFigDevice.NodeID(i)
                        Else
                            ' Bits 7 to 10 of the TPDO COB-ID go into byte 0. Example: 0x181
                            ' shifted right by 7 gives 3, and masking with &HF leaves 3.
                            TxCANOpen_g(i)(k)(0) = (ConFigDevice.TPDO(i, (k - 3)) >> 7) And &HF  ' TPDO COB-ID = (0x80 + Node-ID) + (0x100 * Function Code)
                            TxCANOpen_g(i)(k)(1) = ConFigDevice.TPDO(i, (k - 3)) And PRE_OPERATION_CANOPEN
                        End If
                    End If
                Next
            Next
            ' The status bar shows the port, protocol, baud rate and terminator setting read from
            ' the file just loaded.
            Me.ToolStripStatusCOM_name.Text = ConFigDevice.DeviceComPort + "    "
            If ConFigDevice.Protocol = 0 Then
                Me.ToolStripStatusProtocol.Text = "Protocol: CAN Bus    "
            ElseIf ConFigDevice.Protocol = 1 Then
                Me.ToolStripStatusProtocol.Text = "Protocol: J1939    "
            Else
                Me.ToolStripStatusProtocol.Text = "Protocol: CANOpen    "
            End If
            Me.ToolStripStatusCANBaudRate.Text = "CAN Baud Rate: " & ConFigDevice.CANBUS_BaudRate & " bps    "
            If ConFigDevice.CANterminatorEnable Then
                Me.ToolStripStatusCANTerminator.Text = "Terminator Resistor ON"
            Else
                Me.ToolStripStatusCANTerminator.Text = "Terminator Resistor OFF"
            End If

            'close all MDI child windows when open a new config file
            For Each tempChild In MdiChildren
                tempChild.Close()
            Next
            fs.Close()
            ' The loaded configuration matches the file on disk, so both save commands stay off
            ' until something else enables them.
            Me.SaveSettingsToolStripMenuItem.Enabled = False
            Me.SaveSettingsAsToolStripMenuItem.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens an NShape project (.nspj) and its script-tag file, then rebuilds the device windows.
    ''' It marks every shape dirty and resets the modified flags.
    ''' </summary>
    Private Sub OpenStateMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenStateMToolStripMenuItem.Click
        Dim dlg As OpenFileDialog
        Dim oldfile As String
        Dim j As Integer
        ' The prompt appears only when a project is already open and has unsaved changes.
        ' Answering No leaves everything untouched.
        If FileName4StateMachine IsNot Nothing AndAlso EntireStateMachine_Modified AndAlso MsgBox("Do you really want to open State Machine again? It will lose all modifications you did.", vbYesNo, "Open State machine") = MsgBoxResult.No Then
            Exit Sub
        End If

        dlg = New OpenFileDialog
        dlg.Filter = "State Machine File(*.nspj)|*.nspj"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.menuItemComOnline.Enabled = True
            ' oldfile stays Nothing on the first open. The end of this method uses that to decide
            ' whether to raise StateMachineModified.
            If FileName4StateMachine Is Nothing Then '' first time open a new state machine
            Else
                oldfile = FileName4StateMachine  '' not first time any longer
            End If

            FileName4StateMachine = dlg.FileName
            '' Close all State-Machine for this instance
            ProjectNShape.Close()
            ' All four device windows are closed whatever DeviceQty is, so none keeps showing the
            ' previous project.
            If Not frmDevice(0).IsDisposed Then
                frmDevice(0).Close()
            End If
            If Not frmDevice(1).IsDisposed Then
                frmDevice(1).Close()
            End If
            If Not frmDevice(2).IsDisposed Then
                frmDevice(2).Close()
            End If
            If Not frmDevice(3).IsDisposed Then
                frmDevice(3).Close()
            End If
            ' The project name is the path without its five-character ".nspj" suffix. Example:
            ' "C:\p\m.nspj" becomes "C:\p\m".
            ProjectNShape.Name = FileName4StateMachine.Substring(0, Len(FileName4StateMachine) - 5)
            ProjectNShape.Open()
            ' Online, only the configured devices are rebuilt; otherwise all four are rebuilt. Any
            ' window that was disposed is created again first.
            For j = IIf(online, ConFigDevice.DeviceQty - 1, 3) To 0 Step -1
                If frmDevice(j).IsDisposed Then
                    frmDevice(j) = New frmState(Me)
                End If
                frmDevice(j).Text = "Device " + CStr(j + 1)
                frmDevice(j).MdiParent = Me

                ' While the menu reads "Connect" every window is shown; otherwise only indices
                ' below DeviceQty are shown and the rest are hidden.
                If menuItemComOnline.Text.Equals("Connect") Then
                    frmDevice(j).Show()
                Else
                    If j <= ConFigDevice.DeviceQty - 1 Then
                        frmDevice(j).Show()
                    Else
                        frmDevice(j).Hide()
                    End If
                End If
                ' The upper bound is the shape count, so the array has Count+1 entries. The loop
                ' sets every entry that matches a shape to True.
                ReDim dirty(j)(frmDevice(j).DisplayNshape.Diagram.Shapes.Count)
                For i = 0 To frmDevice(j).DisplayNshape.Diagram.Shapes.Count - 1

                    Try
                        dirty(j)(i) = True
                    Catch ex As Exception

                    End Try
                Next
            Next

            ' The script tags are read from the same base path with ".scr", so the project and
            ' script file must sit side by side.
            Call resumeScriptTag_frmFile(FileName4StateMachine.Substring(0, Len(FileName4StateMachine) - 5) + ".scr")
            Call setSecurity()
            EntireStateMachine_Modified = False
            Me.SaveAllToolStripMenuItem.Enabled = False
            Me.SaveStateMToolStripMenu.Enabled = False
            Me.SaveStateMAsToolStripMenuItem.Enabled = False
            Me.InitialStateLockToolStripMenuItem.Checked = True
            'Use a global variable to tell if the state machine is modified
            If oldfile Is Nothing Then
                StateMachineModified(0) = True
                StateMachineModified(1) = True
                StateMachineModified(2) = True
                StateMachineModified(3) = True
            ElseIf Not FileName4StateMachine.Equals(oldfile) Then
                StateMachineModified(0) = True
                StateMachineModified(1) = True
                StateMachineModified(2) = True
                StateMachineModified(3) = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Asks for a path, records it in FileName4DeviceConfig and serializes the whole ConFigDevice
    ''' structure to it.
    ''' </summary>
    Private Sub SaveSettingsAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSettingsAsToolStripMenuItem.Click
        Dim fs As FileStream
        Dim Writer As BinaryFormatter
        Dim dlg As SaveFileDialog


        dlg = New SaveFileDialog
        dlg.Filter = "Device Config File(*.dcfg)|*.dcfg"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName4DeviceConfig = dlg.FileName
            ' The stream comes from the dialog itself, and it is closed right after the single
            ' Serialize call.
            fs = dlg.OpenFile()
            Writer = New BinaryFormatter
            Writer.Serialize(fs, ConFigDevice)
            fs.Close()
        End If

    End Sub
    ''' <summary>
    ''' With no recorded path this falls back to Save As; otherwise it writes straight to the
    ''' recorded file.
    ''' </summary>
    Private Sub SaveSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSettingsToolStripMenuItem.Click
        Dim fs As FileStream
        Dim Writer As BinaryFormatter
        If FileName4DeviceConfig Is Nothing Then
            SaveSettingsAsToolStripMenuItem_Click(sender, e)
        Else
            ' FileMode.Create truncates an existing file, so the new serialization replaces the
            ' old contents entirely.
            fs = New FileStream(FileName4DeviceConfig, FileMode.Create, FileAccess.Write)
            Writer = New BinaryFormatter
            Writer.Serialize(fs, ConFigDevice)
            fs.Close()
        End If
    End Sub
    ''' <summary>
    ''' Saves the open project and its script file under the project's current name, then copies
    ''' both to the chosen path if that path differs.
    ''' </summary>
    Private Sub SaveStateMAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveStateMAsToolStripMenuItem.Click
        Dim dlg As SaveFileDialog
        dlg = New SaveFileDialog
        dlg.Filter = "State Machine File(*.nspj)|*.nspj"

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' FileName4StateMachine changes before anything is written, so an early return below
            ' leaves it pointing at the new path.
            FileName4StateMachine = dlg.FileName
            '' Save All State-Machine for this instance 
            ProjectNShape.Repository.SaveChanges()
            ' The script file is written next to the current project name, not the chosen path. A
            ' failure returns with EntireStateMachine_Modified still set.
            If Not StoreScriptTag_toFile(ProjectNShape.Name + ".scr") Then
                MsgBox("Cannot write " & ProjectNShape.Name & ".scr", MsgBoxStyle.Critical, "Save Script File")
                Return
            End If

            'at this there may not be any state machine file in disk yet, so we can not overwrite/delete 
            'the old .scr file. Not like file should not be able to use FileCopy() when source file exists 
            'Not like 'SAVE' scenario
            If Not ProjectNShape.Name.Equals(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5)) Then
                ' Both copies overwrite existing files. The repository keeps its current Name, so
                ' a later plain Save writes under that name again.
                My.Computer.FileSystem.CopyFile(ProjectNShape.Name + XmlStore1.FileExtension, FileName4StateMachine, True)
                My.Computer.FileSystem.CopyFile(ProjectNShape.Name + ".scr", FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) + ".scr", True)
            End If
            EntireStateMachine_Modified = False
            '' Save All State-Machine for this instance 
        End If
    End Sub
    Private Sub SaveStateMToolStripMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveStateMToolStripMenu.Click

        If FileName4StateMachine Is Nothing Then ' No inital .nspj file, means the first time to save state machine, so Save-> Save to.
            SaveStateMAsToolStripMenuItem_Click(sender, e)
        Else
            '' Save All State-Machine for this instance 
            ProjectNShape.Repository.SaveChanges()
            ' Uses the same sequence as Save As, without the copy step.
            ' EntireStateMachine_Modified is cleared only after the script file is written.
            If Not StoreScriptTag_toFile(ProjectNShape.Name + ".scr") Then
                MsgBox("Cannot write " & ProjectNShape.Name & ".scr", MsgBoxStyle.Critical, "Save Script File")
                Return
            End If

            'Do not overwrite the original script file. Else the original information be destroied.
            '' Save All State-Machine for this instance
            EntireStateMachine_Modified = False
        End If
    End Sub

    ''' <summary>
    ''' Sends one frame synchronously and stamps it with a 27-bit tick count of 0.125 ms units. On
    ''' success it passes the frame to the protocol's insertion routine and refreshes every register
    ''' monitor with the resulting index.
    ''' </summary>
    Private Function TransmitOneFrame_With_Display(DeviceNo As Byte, CANID As UInt32, DLC As Byte, ByRef Data As Byte(), RTR As Boolean) As Boolean
        Dim i, OrderIndex_ofDisplay As Integer, ok, times_recorded, NodeID As Boolean
        Dim OrderIndex_ofDisplay_Array() As Integer
        Dim OrderIndex_tobe_displayed_changed As Integer
        Dim frmtemp As Form
        Dim CaptureTime_relative27bit As UInt32
        Dim Timeratio As Double
        If RTR Then
            ' The RTR overload passes only the id, so DLC and Data are not sent.
            ok = CanCtrl1.CANtransmit_Sync(CANID)
            ' The time is taken after the send returns. Example: 1000 ms after timeStart with
            ' times27bit_tick at 0 gives 8000 ticks. The mask then wraps the count at 0x7FFFFFF.
            Timeratio = Now.Subtract(timeStart).TotalMilliseconds
            '' This formal of calculating isn't suitable for large timestamp, or err or inaccurate for large timestamp
            CaptureTime_relative27bit = times27bit_tick + (Timeratio * 8) '' ms*8=0.125ms = CAN timestamp count

            '' This new formal of calculating can be suitable for *super large' timestamp by low 27bit!!
            CaptureTime_relative27bit = CaptureTime_relative27bit And &H7FFFFFF
        Else
            ok = CanCtrl1.CANtransmit_Sync(CANID, DLC, Data)
            Timeratio = Now.Subtract(timeStart).TotalMilliseconds
            '' This formal of calculating isn't suitable for large timestamp, or err or inaccurate for large timestamp
            CaptureTime_relative27bit = times27bit_tick + (Timeratio * 8) '' ms*8=0.125ms = CAN timestamp count

            '' This new formal of calculating can be suitable for *super large' timestamp by low 27bit!!
            CaptureTime_relative27bit = CaptureTime_relative27bit And &H7FFFFFF
        End If
        i = 0
        ' A failed send inserts nothing and refreshes no monitor, and the method returns False.
        If ok Then
            Select Case ConFigDevice.Protocol
                Case ProtocolType.NoProtocol
                    ' Qty is passed as the last index of the second dimension of
                    ' MyAllFixedTraceDataCANID_order for this device.
                    OrderIndex_ofDisplay = InsertToOrderArray4Noprotocol_Transmit(DeviceNo, MyAllFixedTraceDataCANID_order(DeviceNo).GetLength(1) - 1, CANID, DLC, Data, RTR, CaptureTime_relative27bit)
                Case ProtocolType.J1939
                    OrderIndex_ofDisplay = InsertToOrderArray4J1939_Transmit(DeviceNo, MyAllFixedTraceDataCANID_order(DeviceNo).GetLength(1) - 1, CANID, DLC, Data, RTR, CaptureTime_relative27bit)
                Case ProtocolType.CANOpen
                    OrderIndex_ofDisplay = InsertToOrderArray4CANOpen_Transmit(DeviceNo, MyAllFixedTraceDataCANID_order(DeviceNo).GetLength(1) - 1, CANID, DLC, Data, RTR, CaptureTime_relative27bit)
            End Select
            ' A negative result means nothing was inserted. The index array then stays Nothing and
            ' the monitors are not updated.
            If OrderIndex_ofDisplay >= 0 Then
                ReDim Preserve OrderIndex_ofDisplay_Array(i)
                OrderIndex_ofDisplay_Array(i) = OrderIndex_ofDisplay
                i = i + 1
            End If
            For Each frmtemp In Me.MdiChildren
                If frmtemp.GetType Is GetType(frmMonitorReg) AndAlso OrderIndex_ofDisplay_Array IsNot Nothing Then
                    ' Every open frmMonitorReg child gets the same device number, count and index
                    ' list.
                    CType(frmtemp, frmMonitorReg).updateDataDisplay(DeviceNo, i, OrderIndex_ofDisplay_Array) ''OrderIndex_ofDisplay_Array.GetLength(0) or  i work here
                End If
            Next
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Sends FrameQty frames in one synchronous call, then inserts each frame for display. All
    ''' indices are collected first, and the register monitors are refreshed once for the whole
    ''' batch.
    ''' </summary>
    Private Function TransmitMultipleFrame_With_Display(DeviceNo As Byte, FrameQty As Byte, ByRef CANID() As UInt32, ByRef DLC() As Byte, ByRef Data()() As Byte, RTR As Boolean) As Boolean
        Dim i, OrderIndex_ofDisplay As Integer, ok, times_recorded, NodeID As Boolean
        Dim OrderIndex_ofDisplay_Array() As Integer
        Dim OrderIndex_tobe_displayed_changed As Integer
        Dim frmtemp As Form
        Dim CaptureTime_relative27bit As UInt32
        Dim Timeratio As Double
        If RTR Then
            ' Even with RTR, the loop below reads DLC(j) and Data(j), so both arrays need FrameQty
            ' entries.
            ok = CanCtrl1.CANtransmit_Sync(FrameQty, CANID)
            Timeratio = Now.Subtract(timeStart).TotalMilliseconds
            '' This formal of calculating isn't suitable for large timestamp, or err or inaccurate for large timestamp
            CaptureTime_relative27bit = times27bit_tick + (Timeratio * 8) '' ms*8=0.125ms = CAN timestamp count

            '' This new formal of calculating can be suitable for *super large' timestamp by low 27bit!!
            CaptureTime_relative27bit = CaptureTime_relative27bit And &H7FFFFFF
        Else
            ok = CanCtrl1.CANtransmit_Sync(FrameQty, CANID, DLC, Data)
            Timeratio = Now.Subtract(timeStart).TotalMilliseconds
            '' This formal of calculating isn't suitable for large timestamp, or err or inaccurate for large timestamp
            CaptureTime_relative27bit = times27bit_tick + (Timeratio * 8) '' ms*8=0.125ms = CAN timestamp count

            '' This new formal of calculating can be suitable for *super large' timestamp by low 27bit!!
            CaptureTime_relative27bit = CaptureTime_relative27bit And &H7FFFFFF
        End If
        i = 0
        If ok Then
            For j As Integer = 0 To FrameQty - 1 Step 1
                Select Case ConFigDevice.Protocol
                    Case ProtocolType.NoProtocol
                        ' The frames share one capture time and are separated by adding j ticks.
                        ' Example: base 8000 with three frames gives 8000, 8001 and 8002, so each
                        ' frame keeps its own stamp.
                        OrderIndex_ofDisplay = InsertToOrderArray4Noprotocol_Transmit(DeviceNo, MyAllFixedTraceDataCANID_order(DeviceNo).GetLength(1) - 1, CANID(j), DLC(j), Data(j), RTR, CaptureTime_relative27bit + j)
                    Case ProtocolType.J1939
                        OrderIndex_ofDisplay = InsertToOrderArray4J1939_Transmit(DeviceNo, MyAllFixedTraceDataCANID_order(DeviceNo).GetLength(1) - 1, CANID(j), DLC(j), Data(j), RTR, CaptureTime_relative27bit + j)
                    Case ProtocolType.CANOpen
                        OrderIndex_ofDisplay = InsertToOrderArray4CANOpen_Transmit(DeviceNo, MyAllFixedTraceDataCANID_order(DeviceNo).GetLength(1) - 1, CANID(j), DLC(j), Data(j), RTR, CaptureTime_relative27bit + j)
                End Select
                If OrderIndex_ofDisplay >= 0 Then
                    ' The index list grows by one only for frames the insertion routine accepted,
                    ' so i counts accepted frames, not FrameQty.
                    ReDim Preserve OrderIndex_ofDisplay_Array(i)
                    OrderIndex_ofDisplay_Array(i) = OrderIndex_ofDisplay
                    i = i + 1
                End If
            Next
            For Each frmtemp In Me.MdiChildren
                If frmtemp.GetType Is GetType(frmMonitorReg) AndAlso OrderIndex_ofDisplay_Array IsNot Nothing Then
                    CType(frmtemp, frmMonitorReg).updateDataDisplay(DeviceNo, i, OrderIndex_ofDisplay_Array) ''OrderIndex_ofDisplay_Array.GetLength(0) or  i work here
                End If
            Next
        End If
        Return ok
    End Function
    ''' <summary>
    ''' Writes a frame into one receive slot. The slot layout is word 0 = id, word 1 = length and
    ''' words 2 onward = data bytes, one per word. In plain-CAN message-ID mode, word 1 instead
    ''' counts stored messages times 8, and each message takes an 8-word block keyed by its first
    ''' data byte.
    ''' </summary>
    Private Sub put_RxCANFrame_g_fromRxCANID(DeviceNo As Byte, Index_inConfigRx As Integer, CANID As UInt32, DLC As Byte, DataArray As Byte(), RTR As Boolean)
        Dim MsgQty As Integer
        Dim j As Integer
        RxCANFrame_g(DeviceNo)(Index_inConfigRx)(0) = CANID
        If ConFigDevice.Protocol = ProtocolType.NoProtocol AndAlso ConFigDevice.Rx_Data1_UsedAs_MessageID(DeviceNo, Index_inConfigRx) Then
            ' The count is raised by one message in advance. A match or a full slot below lowers
            ' it again, so it only stays raised when a new message is appended.
            RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) = RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) + &H8
        Else
            RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) = DLC
        End If

        If RTR Then
            ' The RTR flag is ORed into word 1 after the length or count has been set.
            RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) = RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) Or &H80
        End If
        ' With DLC 0 no data word changes, and in message-ID mode there is no first byte to match
        ' on.
        If DLC > 0 Then
            If ConFigDevice.Protocol = ProtocolType.NoProtocol AndAlso ConFigDevice.Rx_Data1_UsedAs_MessageID(DeviceNo, Index_inConfigRx) Then
                ' MsgQty is the number of messages stored before this frame. Example: word 1 at 16
                ' (two messages) becomes 24, so MsgQty is 2.
                MsgQty = RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) \ &H8 - 1
                If MsgQty > 0 Then
                    Dim flag4matchingMessageID_inMsgQty As Boolean
                    flag4matchingMessageID_inMsgQty = False
                    Dim MsgID, Power2ms, i As Integer
                    For MsgID = 0 To MsgQty - 1 Step 1
                        ' A stored message matches when its block's first word equals the new
                        ' frame's first data byte.
                        If DataArray(0) = RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + MsgID * &H8) Then
                            flag4matchingMessageID_inMsgQty = True
                            i = MsgID
                            Exit For
                        End If
                    Next
                    If flag4matchingMessageID_inMsgQty = True Then
                        ' A matching block is overwritten with this frame's bytes, and words past
                        ' DLC are zero-filled. Example: a match at block 1 rewrites words 10 to
                        ' 17.
                        For Power2ms = 0 To 7 Step 1
                            If Power2ms <= DLC - 1 Then
                                RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + i * &H8 + Power2ms) = DataArray(Power2ms)
                            Else
                                RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + i * &H8 + Power2ms) = 0
                            End If
                        Next
                        RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) = RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) - &H8
                    ElseIf MsgQty >= 8 Then
                        ' The 64 data words hold eight message IDs: a ninth is not stored or counted.
                        RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) = RxCANFrame_g(DeviceNo)(Index_inConfigRx)(1) - &H8
                    Else
                        ' A new message ID fills block MsgQty and keeps the raised count. Example:
                        ' MsgQty 2 fills words 18 to 25 and leaves word 1 at 24.
                        For Power2ms = 0 To 7 Step 1
                            If Power2ms <= DLC - 1 Then
                                RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + MsgQty * &H8 + Power2ms) = DataArray(Power2ms)
                            Else
                                RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + MsgQty * &H8 + Power2ms) = 0
                            End If
                        Next
                    End If
                Else 'less than 8Bytes datacarried therfore one message only must
                    ' The first message goes into words 2 to 9, with zero fill beyond DLC.
                    For Power2ms = 0 To 7 Step 1
                        If Power2ms <= DLC - 1 Then
                            RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + Power2ms) = DataArray(Power2ms)
                        Else
                            RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + Power2ms) = 0
                        End If
                    Next
                End If
            Else
                ' Only DLC words are copied, and words past DLC keep whatever an earlier frame
                ' left. A DLC above 64 would run past the 66-word slot.
                For j = 0 To DLC - 1 Step 1
                    RxCANFrame_g(DeviceNo)(Index_inConfigRx)(2 + j) = DataArray(j)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Updates the per-device communication-fault flags and the bus-off flag from a device error
    ''' report. The counters and overflow flags passed in are not stored here.
    ''' </summary>
    Private Sub CanCtrl1_Report_CANBUS_Error(RxErrCount As Byte, TxErrCount As Byte, BusOFF As Boolean, CANBUS_Rxd_Overflow As Boolean, PC_txd_Overflow As Boolean, HW_Memory4CANRxd_Overflow As Boolean, DeviceCOMFaultFlag As Byte) Handles CanCtrl1.Report_CANBUS_Error
        Dim i, j As Integer

        '' If there are errors happen then start the errorcounter from 0, otherwise every 200ms conter it.

        'because device error flag status is enquired every 100ms, there is no need to 
        '   set times for comerr_count* from 0 to 2, just set comerr_count = 2 every time for the bus error raised on wire.
        If IamCloseingApp Then
            Exit Sub
        End If
        ' In CANopen mode the report is ignored, so ComErr_g and BusOff_g keep their previous
        ' values.
        If ConFigDevice.Protocol = ProtocolType.CANOpen Then
            Exit Sub
        End If

        For i = 0 To ConFigDevice.DeviceQty - 1 Step 1
            ' Bit i of DeviceCOMFaultFlag belongs to device i. Example: flags 0b0101 with three
            ' devices set devices 0 and 2 to True and device 1 to False.
            If (DeviceCOMFaultFlag And (1 << i)) <> 0 Then
                ComErr_g(i) = True
            Else
                ComErr_g(i) = False
            End If
        Next
        ' BusOff_g is overwritten by each report, so it always holds the latest bus-off state.
        BusOff_g = BusOFF
    End Sub
End Class
