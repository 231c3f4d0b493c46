' Saves the application's state when it shuts down. Each device's active diagram shape is reset,
' and the state machine project and its script tags are saved or copied. The device configuration,
' plus the object dictionary tables when CANOpen is used, are written as binary files in the
' working directory. The FormClosing handler sets the closing flag and then calls closed_App. That
' routine disables the control timer, resets the shapes, saves the files, and closes the CAN link
' last.
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports NsUserCode.Solution1
Imports Dataweb.NShape.Controllers
Imports CommunicationEnum
Imports System.Threading
Imports System.IO
Imports System.IO.Ports


Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    'Analogy table of user entry
    'This table includes the index and sub index of Object Dictionary
    'When the PC utility talk to the module through CAN in online mode, PC utility will search the index and sub index based on analogy table

    Private Sub closed_App()

        timControl.Enabled = False

        ' Devices whose window holds no diagram are skipped.
        For i = 0 To (ConFigDevice.DeviceQty - 1)
            If frmDevice(i).DisplayNshape.Diagram Is Nothing Then Continue For
            If frmDevice(i).DisplayNshape.Diagram.Shapes.Count <> 0 Then
                ' ActivateState(i) is used as a shape index, so it is checked against the count;
                ' with 3 shapes, index 3 is skipped.
                If ActivateState(i) <= frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1 Then
                    Dim sShape As Dataweb.NShape.Shape
                    Dim sShapeText As Dataweb.NShape.Advanced.ICaptionedShape
                    sShape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ActivateState(i))
                    changeShapeColor(sShape, False)
                    ' The colour is reset on every shape, but arcs, texts and labels have no
                    ' caption to restore. They are skipped before the cast to ICaptionedShape
                    ' below.
                    If (sShape.ToString().Equals("GeneralShapes.CircularArc")) Then Continue For
                    If (sShape.ToString().Equals("GeneralShapes.Text")) Then Continue For
                    If (sShape.ToString().Equals("GeneralShapes.Label")) Then Continue For
                    sShapeText = sShape
                    If sShape.Template.ToString().Equals("Verify") Then
                        If TimeOut(i) IsNot Nothing Then
                            ' A Verify state's caption is restored only when its TimeOut flag is
                            ' set; Delay states are always restored.
                            If TimeOut(i)(ActivateState(i)) Then  'It is time-limited state so it overwrite the output instead of next state
                                sShapeText.SetCaptionText(0, Text4ResumeDisplay(i))
                            End If
                        End If
                    ElseIf sShape.Template.ToString().Equals("Delay") Then
                        sShapeText.SetCaptionText(0, Text4ResumeDisplay(i))
                    End If
                End If
            End If
        Next i
        ' When the open project is already Garneza_Cur, it is saved in place without prompting.
        If ProjectNShape.Name.Equals("Garneza_Cur") Then
            ProjectNShape.Repository.SaveChanges()
            StoreScriptTag_toFile(ProjectNShape.Name + ".scr")
        Else

            ' When all four device windows (indices 0 to 3) are disposed or hidden, nothing is
            ' saved or copied.
            If (frmDevice(0).IsDisposed OrElse Not frmDevice(0).Visible) AndAlso (frmDevice(1).IsDisposed OrElse Not frmDevice(1).Visible) AndAlso (frmDevice(2).IsDisposed OrElse Not frmDevice(2).Visible) AndAlso (frmDevice(3).IsDisposed OrElse Not frmDevice(3).Visible) Then
            ElseIf EntireStateMachine_Modified Then
                If MsgBox("Do you want to save State Machine?", MsgBoxStyle.YesNo, "Store State machine") = MsgBoxResult.Yes Then
                    ProjectNShape.Repository.SaveChanges()
                    StoreScriptTag_toFile(ProjectNShape.Name + ".scr")
                    ' Copy and paste
                    My.Computer.FileSystem.CopyFile(FileName4StateMachine, Environment.CurrentDirectory & "\Garneza_Cur.nspj", True) 'Overwrite option is True
                    ' Dropping the last five characters removes ".nspj", so "Proj.nspj" gives
                    ' "Proj.scr".
                    My.Computer.FileSystem.CopyFile(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr", Environment.CurrentDirectory & "\Garneza_Cur.scr", True) 'Overwrite option is True
                End If
            Else
                ' Copy and paste
                My.Computer.FileSystem.CopyFile(FileName4StateMachine, Environment.CurrentDirectory & "\Garneza_Cur.nspj", True) 'Overwrite option is True
                ' An unmodified project is still copied, so the Garneza_Cur files always mirror
                ' the last project opened.
                My.Computer.FileSystem.CopyFile(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr", Environment.CurrentDirectory & "\Garneza_Cur.scr", True) 'Overwrite option is True
            End If

        End If

        ' add an output data file
        Dim myStream As New FileStream("Garneza_Cur.dcfg", FileMode.Create, FileAccess.Write)
        ' FileMode.Create overwrites any earlier configuration file on each close.
        Dim myFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        myFormatter.Serialize(myStream, ConFigDevice)
        myStream.Close()

        If ConFigDevice.Protocol = CommunicationProtocolType.CANOpen Then
            myStream = New FileStream("Garneza_Cur.od", FileMode.Create, FileAccess.Write)
            myFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            ' The file has no header, so its layout is fixed by this order and these counts: for
            ' each of 4 devices, 20, 48, 176, 48, 176 and 127 entries.
            For j As Integer = 0 To 3
                For i = 0 To 19
                    myFormatter.Serialize(myStream, OD4CommunicationProfile(j, i))
                Next
                For i = 0 To 47
                    myFormatter.Serialize(myStream, OD4RPDOCom(j, i))
                Next
                For i = 0 To 175
                    myFormatter.Serialize(myStream, OD4RPDOMapping(j, i))
                Next
                For i = 0 To 47
                    myFormatter.Serialize(myStream, OD4TPDOCom(j, i))
                Next
                For i = 0 To 175
                    myFormatter.Serialize(myStream, OD4TPDOMapping(j, i))
                Next
                For i = 0 To 126
                    myFormatter.Serialize(myStream, OD4Mfg(j, i))
                Next
            Next
            myStream.Close()
        End If
        ' The CAN controller is closed only when the online menu item shows this exact text.
        If menuItemComOnline.Text = "Disonnect" Then
            CanCtrl1.Close()
        End If
    End Sub

    Private Sub frmPCUtility_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The flag is set before closed_App runs, so other code can check it during shutdown.
        IamCloseingApp = True
        closed_App()
    End Sub

End Class
