' Compiles the state-machine diagrams of every configured device into executable job scripts.
' creatAllScript exits early when no device's StateMachineModified flag is set, rejects any device
' with more than one fault or warning state, and totals the shapes of modified diagrams to scale a
' progress bar. For each device it then resizes the per-shape arrays script, TxMap_g and TimeOut
' to the diagram's shape count, and keeps the 30-entry transmit maps of shapes not marked in
' dirty. For modified diagrams, it turns each tagged shape's text into a class implementing
' ISCript and compiles it through GenerateScript. A compile failure stops the whole run and leaves
' that device flagged as modified.
Imports System.Linq
Imports Microsoft.VisualBasic
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.FileIO
Imports System.Threading
Imports System.Text
Imports System.CodeDom.Compiler
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced


Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True when there is nothing to compile or every compile succeeds, and False on a
    ''' fault or warning rule breach or on the first compile failure. The first loop jumps past the
    ''' Return True only when at least one device is flagged as modified, so with no flags set even
    ''' the checks below are skipped.
    ''' </summary>
    Private Function creatAllScript() As Boolean
        Dim shapeqty As Integer = 0
        Dim completeqty As Integer = 0

        ' The progress form is created up front but shown only once shapeqty is known to be
        ' non-zero, so the early returns never display it.
        Dim frm As New progressCompile
        For Device_Index As Integer = 0 To ConFigDevice.DeviceQty - 1 Step 1
            If StateMachineModified(Device_Index) Then
                GoTo lable01
            End If
        Next Device_Index
        Return True
lable01:
        ' The one-fault-state and one-warning-state rules are checked for every device, not only
        ' the modified ones, and the message numbers devices from 1.
        For Device_Index As Integer = 0 To ConFigDevice.DeviceQty - 1 Step 1
            If existMoreFaultState(Device_Index) Then
                Dim tempstr As Integer
                tempstr = Device_Index + 1
                MsgBox("  Device " & tempstr & " has more fault states , please only keep one!", MsgBoxStyle.Critical, "Cannot compile")
                Return False
            End If
            If existMoreWarningState(Device_Index) Then
                Dim tempstr As Integer
                tempstr = Device_Index + 1
                MsgBox("  Device " & tempstr & " has more warning states , please only keep one!", MsgBoxStyle.Critical, "Cannot compile")
                Return False
            End If
        Next Device_Index
        ' Only the first four devices are counted here, each only when modified. A modified device
        ' with an empty diagram has its flag cleared because it has nothing to compile. Example:
        ' devices 0 and 2 modified with 5 and 7 shapes give shapeqty 12.
        If ConFigDevice.DeviceQty >= 1 Then
            If StateMachineModified(0) Then
                shapeqty = frmDevice(0).DisplayNshape.Diagram.Shapes.Count
                If frmDevice(0).DisplayNshape.Diagram.Shapes.Count = 0 Then
                    StateMachineModified(0) = False
                End If
            End If
        End If

        If ConFigDevice.DeviceQty >= 2 Then
            If StateMachineModified(1) Then
                shapeqty = shapeqty + frmDevice(1).DisplayNshape.Diagram.Shapes.Count
                If frmDevice(1).DisplayNshape.Diagram.Shapes.Count = 0 Then
                    StateMachineModified(1) = False
                End If

            End If
        End If

        If ConFigDevice.DeviceQty >= 3 Then
            If StateMachineModified(2) Then
                shapeqty = shapeqty + frmDevice(2).DisplayNshape.Diagram.Shapes.Count
                If frmDevice(2).DisplayNshape.Diagram.Shapes.Count = 0 Then
                    StateMachineModified(2) = False
                End If
            End If
        End If

        If ConFigDevice.DeviceQty >= 4 Then
            If StateMachineModified(3) Then
                shapeqty = shapeqty + frmDevice(3).DisplayNshape.Diagram.Shapes.Count
                If frmDevice(3).DisplayNshape.Diagram.Shapes.Count = 0 Then
                    StateMachineModified(3) = False
                End If
            End If
        End If

        ' Every modified diagram is empty, so nothing is compiled and True is returned.
        If shapeqty = 0 Then
            Return True
        End If

        frm.prgbProgress.Value = 0
        frm.Show()

        For Device_Index As Integer = 0 To ConFigDevice.DeviceQty - 1 Step 1
            Dim bIsDirty As Boolean = True
            Dim shapeindex As Integer
            If frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count > 0 Then
                ' dirty is allocated on first use with Count+1 entries, since VB takes an upper
                ' bound, and all start False, so every shape of a newly seen device counts as not
                ' dirty.
                If dirty(Device_Index) Is Nothing Then
                    ReDim dirty(Device_Index)(frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count)
                End If
                For shapeindex = 0 To frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1 Step 1
                    ' An index past the end of dirty throws and is ignored, leaving the flag
                    ' unchanged for that shape.
                    Try
                        If dirty(Device_Index)(shapeindex) = False Then
                            bIsDirty = False
                            Exit For
                        End If
                    Catch ex As Exception

                    End Try
                Next shapeindex
            Else
                bIsDirty = False
            End If

            ' script keeps one compiled entry per shape, and Preserve keeps entries for shapes
            ' that are not recompiled. An empty diagram gives an upper bound of -1, which is an
            ' empty array.
            ReDim Preserve script(Device_Index)(frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1)
            If frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count > 0 Then
                ' tempMap holds the 30 transmit flags per shape as (flag, shape), so TxMap_g can
                ' be rebuilt at the current shape count without losing the rows of shapes that are
                ' not dirty.
                Dim tempMap(29, frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1) As Boolean
                For index2 As Integer = 0 To frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1 Step 1
                    If dirty(Device_Index)(index2) Then
                        Continue For
                    End If
                    For index1 As Integer = 0 To 29 Step 1
                        If TxMap_g(Device_Index) Is Nothing Then
                            ReDim TxMap_g(Device_Index)(frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1)
                        End If
                        ' Rows past the old array length, or never allocated, stay False in
                        ' tempMap.
                        If index2 < TxMap_g(Device_Index).GetLength(0) AndAlso TxMap_g(Device_Index)(index2) IsNot Nothing Then
                            tempMap(index1, index2) = TxMap_g(Device_Index)(index2)(index1)
                        End If
                    Next index1
                Next index2
                ' Reallocating drops every old row. Dirty shapes are left with Nothing here and
                ' get a fresh row just before their script is processed below.
                ReDim TxMap_g(Device_Index)(frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1)
                For index2 As Integer = 0 To frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1 Step 1
                    If dirty(Device_Index)(index2) Then
                        Continue For
                    End If
                    ReDim TxMap_g(Device_Index)(index2)(29)
                    For index1 As Integer = 0 To 29 Step 1
                        TxMap_g(Device_Index)(index2)(index1) = tempMap(index1, index2)
                    Next index1
                Next index2
            End If

            ' The flag is cleared before compiling so that a successful pass leaves it clear. The
            ' failure handler sets it back to True.
            If StateMachineModified(Device_Index) AndAlso frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count > 0 Then
                StateMachineModified(Device_Index) = False
                ' TimeOut gets one slot per shape, handed to Pre_process_Script for each compiled
                ' shape. All earlier values for this device are discarded.
                ReDim TimeOut(Device_Index)(frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1)
                For index1 As Integer = 0 To frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.Count - 1 Step 1
                    Dim ObjectName As Integer
                    Dim sb As New StringBuilder()
                    Dim post_processed As String
                    Dim shapes1 As Shape = frmDevice(Device_Index).DisplayNshape.Diagram.Shapes.ElementAt(index1)
                    ' Arcs, text and labels are recognised by their type-name string, and untagged
                    ' shapes carry no script. Each skipped shape still advances the progress, so
                    ' the bar accounts for every counted shape.
                    If shapes1.ToString.Equals("GeneralShapes.CircularArc") Then
                        completeqty = completeqty + 1
                        ' Example: 3 shapes done out of shapeqty 12 gives 3 / 12 * 100 = 25. The
                        ' Double result is converted to the progress bar's Integer value.
                        frm.prgbProgress.Value = completeqty / shapeqty * 100
                        Continue For
                    End If
                    If shapes1.ToString.Equals("GeneralShapes.Text") Then
                        completeqty = completeqty + 1
                        frm.prgbProgress.Value = completeqty / shapeqty * 100
                        Continue For
                    End If
                    If shapes1.ToString.Equals("GeneralShapes.Label") Then
                        completeqty = completeqty + 1
                        frm.prgbProgress.Value = completeqty / shapeqty * 100
                        Continue For
                    End If
                    If shapes1.Tag Is Nothing Then
                        completeqty = completeqty + 1
                        frm.prgbProgress.Value = completeqty / shapeqty * 100
                        Continue For
                    End If
                    ' A dirty shape has no row after the rebuild above, so one is allocated before
                    ' its flags are written.
                    If dirty(Device_Index)(index1) Then
                        ReDim TxMap_g(Device_Index)(index1)(29)
                    End If
                    ' tempTxData is passed to Pre_process_Script together with the shape's Tag
                    ' text. Its 30 entries are then copied into this shape's TxMap_g row.
                    Dim tempTxData(29) As Boolean

                    post_processed = Pre_process_Script(CStr(shapes1.Tag), TimeOut(Device_Index)(index1), tempTxData, CByte(Device_Index), False)
                    TxMap_g(Device_Index)(index1)(0) = tempTxData(0)
                    TxMap_g(Device_Index)(index1)(1) = tempTxData(1)
                    TxMap_g(Device_Index)(index1)(2) = tempTxData(2)
                    TxMap_g(Device_Index)(index1)(3) = tempTxData(3)
                    TxMap_g(Device_Index)(index1)(4) = tempTxData(4)
                    TxMap_g(Device_Index)(index1)(5) = tempTxData(5)
                    TxMap_g(Device_Index)(index1)(6) = tempTxData(6)
                    TxMap_g(Device_Index)(index1)(7) = tempTxData(7)
                    TxMap_g(Device_Index)(index1)(8) = tempTxData(8)
                    TxMap_g(Device_Index)(index1)(9) = tempTxData(9)
                    TxMap_g(Device_Index)(index1)(10) = tempTxData(10)
                    TxMap_g(Device_Index)(index1)(11) = tempTxData(11)
                    TxMap_g(Device_Index)(index1)(12) = tempTxData(12)
                    TxMap_g(Device_Index)(index1)(13) = tempTxData(13)
                    TxMap_g(Device_Index)(index1)(14) = tempTxData(14)
                    TxMap_g(Device_Index)(index1)(15) = tempTxData(15)
                    TxMap_g(Device_Index)(index1)(16) = tempTxData(16)
                    TxMap_g(Device_Index)(index1)(17) = tempTxData(17)
                    TxMap_g(Device_Index)(index1)(18) = tempTxData(18)
                    TxMap_g(Device_Index)(index1)(19) = tempTxData(19)
                    TxMap_g(Device_Index)(index1)(20) = tempTxData(20)
                    TxMap_g(Device_Index)(index1)(21) = tempTxData(21)
                    TxMap_g(Device_Index)(index1)(22) = tempTxData(22)
                    TxMap_g(Device_Index)(index1)(23) = tempTxData(23)
                    TxMap_g(Device_Index)(index1)(24) = tempTxData(24)
                    TxMap_g(Device_Index)(index1)(25) = tempTxData(25)
                    TxMap_g(Device_Index)(index1)(26) = tempTxData(26)
                    TxMap_g(Device_Index)(index1)(27) = tempTxData(27)
                    TxMap_g(Device_Index)(index1)(28) = tempTxData(28)
                    TxMap_g(Device_Index)(index1)(29) = tempTxData(29)

                    ' Class names join Job_Device, the 1-based device number, an underscore and
                    ' the 0-based shape index. For example, device index 1 and shape 4 give
                    ' Job_Device2_4, and GenerateScript receives the same name.
                    ObjectName = Device_Index + 1
                    sb.AppendLine("Public Class Job_Device" & ObjectName & "_" & index1)
                    sb.AppendLine(" Implements ISCript")
                    ' The DoWork signature is the generated script's whole interface to the
                    ' simulator's buffers and must match IScript.DoWork, or the compile fails.
                    sb.AppendLine(" Public Sub DoWork(ByRef RxCANFrame()() As UInteger, ByRef TxCANFrame()() As UInteger, ByRef RxJ1939()() As Byte, ByRef TxJ1939()() As UShort, ByRef RxCANOpen()() As Byte, ByRef TxCANOpen()() As Byte, ByRef AnalogInput() As Single, ByVal RawAnalogInput()() As Byte, ByRef DigitalInput() As Boolean, ByRef FaultInput() As Boolean, ByRef WarningInput() As Boolean, ByRef ComErr As Boolean, ByRef Verify As Boolean, ByRef Delay As UShort, ByRef Debug() As UShort, ByRef DebugSng() As Single) Implements IScript.DoWork")
                    ' For a Delay template, the processed text becomes the expression assigned to
                    ' the Delay parameter. For any other template, it is inserted as the method
                    ' body.
                    If shapes1.Template.ToString.Equals("Delay") Then
                        sb.AppendLine(" Delay=" & post_processed)
                        sb.AppendLine(" End Sub")
                        sb.AppendLine(" End Class")
                    Else
                        sb.AppendLine(post_processed)
                        sb.AppendLine(" End Sub")
                        sb.AppendLine(" End Class")
                    End If
                    ' The shape counts toward progress before its compile runs.
                    completeqty = completeqty + 1
                    frm.prgbProgress.Value = completeqty / shapeqty * 100
                    Try
                        ObjectName = Device_Index + 1
                        ' Each compiled result is stored at the shape's own index, so script,
                        ' TxMap_g and TimeOut all share one index per shape.
                        script(Device_Index)(index1) = GenerateScript(sb.ToString, "Job_Device" & ObjectName & "_" & index1)
                    Catch ex As Exception
                        ' The shape's first caption names it in the message. Resetting
                        ' StateMachineModified to True makes the next call recompile this device,
                        ' and the processed code is shown in an MDI child window. Shapes after the
                        ' failing one, and later devices, are not compiled in this call.
                        Dim s As ICaptionedShape = shapes1
                        Dim name As String = s.GetCaptionText(0)
                        MsgBox("Script of State machine """ & name & """ in Device " & ObjectName & " faied to compile")
                        StateMachineModified(Device_Index) = True
                        Dim frm1 As New PostCodeDisplay(post_processed)
                        frm1.Text = frm1.Text & "State machine """ & name & """ in Device " & ObjectName
                        frm1.MdiParent = Me
                        frm1.Show()
                        frm.Close()
                        Return False
                    End Try
                Next index1
            End If
        Next Device_Index
        ' Reached only when every modified device compiled without error.
        frm.Close()
        Return True
    End Function
End Class
