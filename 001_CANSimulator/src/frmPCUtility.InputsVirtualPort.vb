' Handles the main window's input and device menus: it pushes one device's global fault and
' warning flags into open child windows, packs a scaled analog value into the configured raw byte
' layout of RawAnalogInput, enables external-input menu items from the configured counts, reloads
' the state-machine project and rebuilds the device child windows, and connects one virtual serial
' port chosen from a group of twelve menu items. The members share data through ConFigDevice and
' form-wide arrays and flags rather than through parameters or return values. The virtual-port
' handler keeps CheckedVirtualPortItem and VirtualPortNumber in step with VrSerialPort1 and the
' timExternalApp timer, so choosing a new port first unchecks and closes the previous one.
Partial Public Class frmPCUtility
    Inherits Form

    ' "Ana2Raw" means convert AnalogValue to Raw data which will be sent later.
    ''' <summary>
    ''' Copies the global fault and warning flags of one device into every open fault and warning
    ''' child window. Only exact types match, so a subclass of either form is skipped. The second
    ''' dimension of both arrays must hold at least FaultQty or WarningQty entries, or the index
    ''' throws.
    ''' </summary>
    Private Sub ModifyFaultWaringDisplayByGlobal(ByVal DeviceNo As Integer)
        Dim SubForm As Form
        Dim F_Fault As frmFaultInput
        Dim F_Warning As frmWarning
        Dim Fault As Integer
        Dim Warning As Integer
        ' Only MDI children of this form are visited, so a fault or warning window with another
        ' parent is not updated.
        For Each SubForm In Me.MdiChildren
            If SubForm.GetType Is GetType(frmFaultInput) Then
                F_Fault = SubForm
                ' A FaultQty of zero skips the loop, so an open fault window gets no values for
                ' this device.
                For Fault = 0 To ConFigDevice.FaultQty - 1

                    F_Fault.setFaultValue(Fault, DeviceNo, FaultInput_g(DeviceNo, Fault))
                Next Fault
            ElseIf SubForm.GetType Is GetType(frmWarning) Then
                F_Warning = SubForm
                For Warning = 0 To ConFigDevice.WarningQty - 1
                    F_Warning.setWarninValue(Warning, DeviceNo, WarningInput_g(DeviceNo, Warning))
                Next Warning
            End If
        Next SubForm


    End Sub


    ''' <summary>
    ''' Encodes one engineering value into RawAnalogInput(AnalogNo) using that channel's type,
    ''' scale, offset and byte order. Integer types divide by AnalogInputScale and round half up
    ''' with Math.Floor(x + 0.5), so 2.5 becomes 3 and -2.5 becomes -2; only the unsigned types then
    ''' add AnalogInputOffset. Float32 ignores scale and offset. Each type writes only the bytes it
    ''' needs (four, two or one), so higher bytes of the buffer keep their earlier contents, and a
    ''' type with no matching Case leaves the buffer unchanged.
    ''' </summary>
    Private Sub Analog2Raw(ByVal AnalogNo As Int32, ByVal AnalogValue As Single)

        Dim RawBytes(3) As Byte
        Dim RawValueInt32 As Int32
        Dim RawValueUInt32 As UInt32
        Dim RawValueInt64 As Int64
        Select Case ConFigDevice.AnalogInputType(AnalogNo)
            Case AnalogVarType.Float32
                ' BitConverter yields the bytes in the machine's own order, little-endian on the
                ' usual Windows hardware, so the Byte0_1_2_3 branch copies them straight and the
                ' other branch reverses all four.
                RawBytes = BitConverter.GetBytes(AnalogValue)
                If ConFigDevice.AnalogInputEndian(AnalogNo) = LittleEndianBigEndian.Byte0_1_2_3 Then
                    RawAnalogInput(AnalogNo)(0) = RawBytes(0)
                    RawAnalogInput(AnalogNo)(1) = RawBytes(1)
                    RawAnalogInput(AnalogNo)(2) = RawBytes(2)
                    RawAnalogInput(AnalogNo)(3) = RawBytes(3)
                Else
                    RawAnalogInput(AnalogNo)(0) = RawBytes(3)
                    RawAnalogInput(AnalogNo)(1) = RawBytes(2)
                    RawAnalogInput(AnalogNo)(2) = RawBytes(1)
                    RawAnalogInput(AnalogNo)(3) = RawBytes(0)
                End If
            Case AnalogVarType.Int32
                ' Example: 12.34 / 0.01 evaluates to just under 1234 in floating point; adding 0.5
                ' before Math.Floor still yields 1234, where plain truncation would give 1233. A
                ' quotient outside the Int32 range, including the infinity from a zero scale,
                ' makes the assignment throw OverflowException.
                RawValueInt32 = Math.Floor(AnalogValue / ConFigDevice.AnalogInputScale(AnalogNo) + 0.5)
                If RawValueInt32 < 0 Then
                    ' Adding 2^32 to a negative value gives its two's-complement pattern as an
                    ' unsigned number: -10 becomes 4294967286, hex FFFFFFF6, which the split below
                    ' emits as F6 FF FF FF in little-endian order.
                    RawValueUInt32 = 4294967296 + RawValueInt32
                Else
                    RawValueUInt32 = RawValueInt32
                End If
                ' Byte0_1_2_3 puts the least significant byte first; any other endian setting is
                ' handled as most significant byte first.
                If ConFigDevice.AnalogInputEndian(AnalogNo) = LittleEndianBigEndian.Byte0_1_2_3 Then
                    RawAnalogInput(AnalogNo)(0) = RawValueUInt32 And &HFF&
                    RawAnalogInput(AnalogNo)(1) = (RawValueUInt32 >> 8) And &HFF&
                    RawAnalogInput(AnalogNo)(2) = (RawValueUInt32 >> 16) And &HFF&
                    RawAnalogInput(AnalogNo)(3) = (RawValueUInt32 >> 24) And &HFF&
                Else
                    RawAnalogInput(AnalogNo)(0) = (RawValueUInt32 >> 24) And &HFF&
                    RawAnalogInput(AnalogNo)(1) = (RawValueUInt32 >> 16) And &HFF&
                    RawAnalogInput(AnalogNo)(2) = (RawValueUInt32 >> 8) And &HFF&
                    RawAnalogInput(AnalogNo)(3) = RawValueUInt32 And &HFF&
                End If
            Case AnalogVarType.Int16
                RawValueInt32 = Math.Floor(AnalogValue / ConFigDevice.AnalogInputScale(AnalogNo) + 0.5)
                If RawValueInt32 < 0 Then
                    RawValueUInt32 = 4294967296 + RawValueInt32
                Else
                    RawValueUInt32 = RawValueInt32
                End If
                ' Masking keeps the low 16 bits of the two's-complement pattern, so -10 becomes
                ' FFF6 and 70000 wraps to 4464 (hex 1170) without any range error.
                RawValueUInt32 = RawValueUInt32 And &HFFFF
                ' Only bytes 0 and 1 are written; bytes 2 and 3 of the buffer are not cleared.
                If ConFigDevice.AnalogInputEndian(AnalogNo) = LittleEndianBigEndian.Byte0_1_2_3 Then
                    RawAnalogInput(AnalogNo)(0) = RawValueUInt32 And &HFF&
                    RawAnalogInput(AnalogNo)(1) = (RawValueUInt32 >> 8) And &HFF&

                Else
                    RawAnalogInput(AnalogNo)(0) = (RawValueUInt32 >> 8) And &HFF&
                    RawAnalogInput(AnalogNo)(1) = RawValueUInt32 And &HFF&
                End If
            Case AnalogVarType.Int8
                RawValueInt32 = Math.Floor(AnalogValue / ConFigDevice.AnalogInputScale(AnalogNo) + 0.5)
                If RawValueInt32 < 0 Then
                    RawValueUInt32 = 4294967296 + RawValueInt32
                Else
                    RawValueUInt32 = RawValueInt32
                End If
                ' Int8 has no byte-order choice: -1 rounds to -1, masks to FF and fills byte 0
                ' alone.
                RawValueUInt32 = RawValueUInt32 And &HFF
                RawAnalogInput(AnalogNo)(0) = RawValueUInt32 And &HFF&


            Case AnalogVarType.U32
                ' This path works in Int64 so that adding the offset cannot overflow an Int32.
                ' Example: 25.0 with scale 0.5 and offset 40 gives 50 + 40 = 90, hex 0000005A. A
                ' final value above 4294967295 makes the UInt32 conversion throw.
                RawValueInt64 = Math.Floor(AnalogValue / ConFigDevice.AnalogInputScale(AnalogNo) + 0.5)
                RawValueInt64 = RawValueInt64 + ConFigDevice.AnalogInputOffset(AnalogNo)
                ' A sum below zero after the offset wraps to its 32-bit two's-complement pattern,
                ' as in the signed cases.
                If RawValueInt64 < 0 Then
                    RawValueUInt32 = 4294967296 + RawValueInt64
                Else
                    RawValueUInt32 = RawValueInt64
                End If
                If ConFigDevice.AnalogInputEndian(AnalogNo) = LittleEndianBigEndian.Byte0_1_2_3 Then
                    RawAnalogInput(AnalogNo)(0) = RawValueUInt32 And &HFF&
                    RawAnalogInput(AnalogNo)(1) = (RawValueUInt32 >> 8) And &HFF&
                    RawAnalogInput(AnalogNo)(2) = (RawValueUInt32 >> 16) And &HFF&
                    RawAnalogInput(AnalogNo)(3) = (RawValueUInt32 >> 24) And &HFF&
                Else
                    RawAnalogInput(AnalogNo)(0) = (RawValueUInt32 >> 24) And &HFF&
                    RawAnalogInput(AnalogNo)(1) = (RawValueUInt32 >> 16) And &HFF&
                    RawAnalogInput(AnalogNo)(2) = (RawValueUInt32 >> 8) And &HFF&
                    RawAnalogInput(AnalogNo)(3) = RawValueUInt32 And &HFF&
                End If

            Case AnalogVarType.U16
                RawValueInt32 = Math.Floor(AnalogValue / ConFigDevice.AnalogInputScale(AnalogNo) + 0.5)
                RawValueInt32 = RawValueInt32 + ConFigDevice.AnalogInputOffset(AnalogNo)
                If RawValueInt32 < 0 Then
                    RawValueUInt32 = 4294967296 + RawValueInt32
                Else
                    RawValueUInt32 = RawValueInt32
                End If
                ' Masking to 16 bits makes an out-of-range sum wrap instead of failing: 65541
                ' stores as 5, and -1 stores as FFFF.
                RawValueUInt32 = RawValueUInt32 And &HFFFF
                If ConFigDevice.AnalogInputEndian(AnalogNo) = LittleEndianBigEndian.Byte0_1_2_3 Then
                    RawAnalogInput(AnalogNo)(0) = RawValueUInt32 And &HFF&
                    RawAnalogInput(AnalogNo)(1) = (RawValueUInt32 >> 8) And &HFF&

                Else
                    RawAnalogInput(AnalogNo)(0) = (RawValueUInt32 >> 8) And &HFF&
                    RawAnalogInput(AnalogNo)(1) = RawValueUInt32 And &HFF&
                End If
            Case AnalogVarType.U8
                RawValueInt32 = Math.Floor(AnalogValue / ConFigDevice.AnalogInputScale(AnalogNo) + 0.5)
                RawValueInt32 = RawValueInt32 + ConFigDevice.AnalogInputOffset(AnalogNo)
                If RawValueInt32 < 0 Then
                    RawValueUInt32 = 4294967296 + RawValueInt32
                Else
                    RawValueUInt32 = RawValueInt32
                End If
                ' Only byte 0 is written and only the low 8 bits are kept, so a sum of 300 stores
                ' as 44 (hex 2C).
                RawAnalogInput(AnalogNo)(0) = RawValueUInt32 And &HFF&

        End Select







    End Sub
    ''' <summary>
    ''' On each click of the External Inputs item, a submenu item whose input type has zero
    ''' configured entries is disabled. The fault-inputs item covers both fault flags and digital
    ''' inputs, so it is disabled only when FaultQty and DinQty are both zero.
    ''' </summary>
    Private Sub ExternalInputsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExternalInputsToolStripMenuItem.Click
        If ConFigDevice.AnalogInputQty = 0 Then
            AnalogInputsToolStripMenuItem.Enabled = False
        Else
            AnalogInputsToolStripMenuItem.Enabled = True
        End If
        If ConFigDevice.WarningQty = 0 Then

            WarningInputsToolStripMenuItem.Enabled = False
        Else
            WarningInputsToolStripMenuItem.Enabled = True
        End If
        If ConFigDevice.FaultQty = 0 And ConFigDevice.DinQty = 0 Then
            FaultInputsToolStripMenuItem.Enabled = False
        Else
            FaultInputsToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads the state-machine project named by FileName4StateMachine, using a fixed default file
    ''' name when none is set, and rebuilds the device child windows around it. With unsaved changes
    ''' the user must confirm; declining restores the connect item's Enabled state and changes
    ''' nothing else. After loading, the shapes of each rebuilt diagram are flagged dirty, the
    ''' matching script file is loaded, the modified flag and save items are reset and all four
    ''' StateMachineModified entries are set True.
    ''' </summary>
    Private Sub OpenStateMachineNoNameMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenStateMachineNoNameMenuItem.Click

        Dim i As Integer
        Dim comOnlineEnabled As Boolean
        comOnlineEnabled = menuItemComOnline.Enabled
        ' The connect item is forced enabled for the reload; only the cancel path restores the
        ' saved value, so after a completed reload it stays enabled.
        menuItemComOnline.Enabled = True
        If FileName4StateMachine Is Nothing Then

            FileName4StateMachine = "Garneza_Cur.nspj"

        Else
            If EntireStateMachine_Modified = True Then
                If MsgBox("Do you really want to open State Machine again? It will lose all modifications you did.", vbYesNo, "Open State machine") = vbNo Then
                    menuItemComOnline.Enabled = comOnlineEnabled
                    Exit Sub
                End If
            End If


        End If

        ' The project and the four device windows are closed before the project is reopened;
        ' windows already disposed are left alone and recreated in the loop below.
        ProjectNShape.Close()
        If frmDevice(0).IsDisposed Then
        Else
            frmDevice(0).Close()
        End If
        If frmDevice(1).IsDisposed Then
        Else
            frmDevice(1).Close()
        End If
        If frmDevice(2).IsDisposed Then
        Else
            frmDevice(2).Close()
        End If
        If frmDevice(3).IsDisposed Then
        Else
            frmDevice(3).Close()
        End If
        ' The project name is the file name minus its last five characters, the length of ".nspj":
        ' Demo.nspj becomes Demo. A file name shorter than five characters makes Substring throw.
        ProjectNShape.Name = FileName4StateMachine.Substring(0, Len(FileName4StateMachine) - 5)
        ProjectNShape.Open()

        ' When online the loop covers the configured devices from DeviceQty - 1 down to 0;
        ' otherwise it covers indices 3 down to 0. IIf evaluates both branches, which does no harm
        ' here since both are plain values.
        For i = IIf(online = True, ConFigDevice.DeviceQty - 1, 3) To 0 Step -1
            If frmDevice(i).IsDisposed Then
                frmDevice(i) = New frmState(Me)
            End If
            frmDevice(i).Text = "Device " & i + 1
            frmDevice(i).MdiParent = Me

            ' While the connect item reads "Connect", every rebuilt window is shown; otherwise a
            ' window whose index lies beyond DeviceQty - 1 is hidden.
            If menuItemComOnline.Text.Equals("Connect") Then

                frmDevice(i).Show()

            Else
                If i <= ConFigDevice.DeviceQty - 1 Then
                    frmDevice(i).Show()
                Else

                    frmDevice(i).Hide()

                End If
            End If
            ' ReDim gives Count + 1 elements, indices 0 to Count, and the loop sets only the first
            ' Count to True, so the last slot stays False: a diagram with 3 shapes yields True,
            ' True, True, False.
            ReDim dirty(i)(CInt(frmDevice(i).DisplayNshape.Diagram.Shapes.Count))
            For n = 0 To CInt(frmDevice(i).DisplayNshape.Diagram.Shapes.Count) - 1
                Try
                    dirty(i)(n) = True
                Catch ex As Exception

                End Try

            Next n
        Next i
        ' The script file shares the project's base name with ".scr" appended, so Demo.nspj loads
        ' Demo.scr.
        resumeScriptTag_frmFile(FileName4StateMachine.Substring(0, Len(FileName4StateMachine) - 5) + ".scr")
        setSecurity()
        ' With the flag cleared, the next reopen skips the confirmation prompt unless the flag has
        ' been set True again.
        EntireStateMachine_Modified = False
        SaveAllToolStripMenuItem.Enabled = False
        SaveStateMToolStripMenu.Enabled = False
        SaveStateMAsToolStripMenuItem.Enabled = False


        InitialStateLockToolStripMenuItem.Checked = True
        StateMachineModified(0) = True
        StateMachineModified(1) = True
        StateMachineModified(2) = True
        StateMachineModified(3) = True


    End Sub


    ''' <summary>
    ''' The menu item whose port is currently connected, or Nothing when none is; the click handler
    ''' uses it to uncheck and close the previous selection.
    ''' </summary>
    Private CheckedVirtualPortItem As ToolStripMenuItem
    ''' <summary>
    ''' The number, 1 to 12, of the selected VCOM port; 0 after a disconnect.
    ''' </summary>
    Private VirtualPortNumber As Integer
    ''' <summary>
    ''' One handler serves all twelve virtual-port items. sender is used late-bound, so Checked is
    ''' read and set through the Object reference. Clicking an unchecked item moves the connection
    ''' to that item's port; clicking the checked item disconnects.
    ''' </summary>
    Private Sub VirtualSerialPort1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VirtualSerialPort1ToolStripMenuItem.Click, VirtualSerialPort2ToolStripMenuItem.Click, VirtualSerialPort3ToolStripMenuItem.Click, VirtualSerialPort4ToolStripMenuItem.Click, VirtualSerialPort5ToolStripMenuItem.Click, VirtualSerialPort6ToolStripMenuItem.Click, VirtualSerialPort7ToolStripMenuItem.Click, VirtualSerialPort8ToolStripMenuItem.Click, VirtualSerialPort9ToolStripMenuItem.Click, VirtualSerialPort10ToolStripMenuItem.Click, VirtualSerialPort11ToolStripMenuItem.Click, VirtualSerialPort12ToolStripMenuItem.Click
        If sender.checked = False Then
            sender.checked = True
            ' The previous item is unchecked and the shared port closed first, because SerialPort
            ' does not allow PortName to change while the port is open.
            If CheckedVirtualPortItem IsNot Nothing Then
                CheckedVirtualPortItem.Checked = False
                VrSerialPort1.Close()
            End If
            If sender Is VirtualSerialPort1ToolStripMenuItem Then
                ' Each of the twelve branches differs only in the VCOM name and the number stored,
                ' and follows the same steps: set the name, open, wait 3.1 seconds on the UI
                ' thread, then check that the port reports open.
                VrSerialPort1.PortName = "VCOM1"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    ' If the port still reports closed after the wait, the selection is rolled
                    ' back: the item is unchecked, no item is recorded and the timer stops. Any
                    ' previous port was already closed above, so the form ends fully disconnected.
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        ' The timer is started only here; if the port was already open on entry,
                        ' this block is skipped and the timer keeps whatever state it had.
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 1
            ElseIf sender Is VirtualSerialPort2ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM2"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 2
            ElseIf sender Is VirtualSerialPort3ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM3"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 3
            ElseIf sender Is VirtualSerialPort4ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM4"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 4
            ElseIf sender Is VirtualSerialPort5ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM5"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 5
            ElseIf sender Is VirtualSerialPort6ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM6"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 6
            ElseIf sender Is VirtualSerialPort7ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM7"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 7
            ElseIf sender Is VirtualSerialPort8ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM8"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 8
            ElseIf sender Is VirtualSerialPort9ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM9"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 9
            ElseIf sender Is VirtualSerialPort10ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM10"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 10
            ElseIf sender Is VirtualSerialPort11ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM11"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 11
            ElseIf sender Is VirtualSerialPort12ToolStripMenuItem Then
                VrSerialPort1.PortName = "VCOM12"
                If Not VrSerialPort1.IsOpen Then
                    VrSerialPort1.Open()
                    System.Threading.Thread.Sleep(3100)
                    If Not VrSerialPort1.IsOpen Then
                        CheckedVirtualPortItem = Nothing
                        sender.checked = False
                        timExternalApp.Enabled = False
                        MsgBox("Please Open Virtual Serial Port Server Firstly!", MsgBoxStyle.Critical)


                        Exit Sub
                    Else
                        timExternalApp.Enabled = True

                    End If
                End If

                VirtualPortNumber = 12
            End If

            ' Recorded only on success, since every failure branch exits before this point.
            CheckedVirtualPortItem = sender

        Else
            ' Clicking the checked item disconnects. It closes the port, stops polling and clears
            ' the port number. CheckedVirtualPortItem is cleared, so the next selection has no
            ' item to uncheck.
            sender.checked = False
            VrSerialPort1.Close()
            timExternalApp.Enabled = False
            VirtualPortNumber = 0
            CheckedVirtualPortItem = Nothing
        End If
    End Sub

End Class
