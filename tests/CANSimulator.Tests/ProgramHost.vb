''' <summary>
''' Test helper: runs the program's forms on one UI thread with a message loop, as the program
''' runs them, in a working folder of its own holding the files the program reads at its start.
''' Message boxes are answered (OK) and their texts recorded in Messages. The helpers below find
''' controls, leave boxes and answer dialogs as a person does, for all the test classes.
''' </summary>
Public Module ProgramHost
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The folder of the built tests, where the program's shipped files lie too.</summary>
    Public ReadOnly TestFolder As String = Path.GetDirectoryName(GetType(ProgramHost).Assembly.Location)
    Private ui As Form

    Public Sub OnUI(action As Action)
        If ui Is Nothing Then StartUI()
        Dim err As Exception = Nothing
        ui.Invoke(Sub()
                      Try
                          action()
                      Catch ex As Exception
                          err = ex
                      End Try
                  End Sub)
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Public Function OnUI(Of T)(f As Func(Of T)) As T
        Dim r As T
        OnUI(Sub() r = f())
        Return r
    End Function

    ''' <summary>Lets the UI thread run its timers and queued events for the given time.</summary>
    Public Sub Pump(ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            OnUI(Sub() Application.DoEvents())
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' A fresh working folder with the files that ship next to the program, made the current
    ''' folder, and the main window started in it as the program starts it.
    ''' </summary>
    Public Function StartProgram() As frmPCUtility
        Dim dir As String = Path.Combine(Path.GetTempPath(), "cansim-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim home As String = TestFolder
        For Each f In {"Garneza_Empty.nspj", "Garneza_Empty.scr", "CANBUS_Simulator.chm"}
            If File.Exists(Path.Combine(home, f)) Then File.Copy(Path.Combine(home, f), Path.Combine(dir, f))
        Next
        Environment.CurrentDirectory = dir
        Messages.Clear()
        Return ShowProgram()
    End Function

    ''' <summary>
    ''' Starts the program with settings of the given protocol and device count: a first run saves
    ''' them as Garneza_Cur.dcfg on closing, and the program is started again in the same folder.
    ''' </summary>
    Public Function StartWith(protocol As Integer, devices As Integer) As frmPCUtility
        Dim first As frmPCUtility = StartProgram()
        OnUI(Sub()
                 first.ConFigDevice.Protocol = protocol
                 first.ConFigDevice.DeviceQty = devices
             End Sub)
        CloseProgram(first)
        ' That run began under another protocol, so its OD file holds no dictionary.
        File.Delete("Garneza_Cur.od")
        Return ShowProgram()
    End Function

    ''' <summary>The main window started in the current folder, as the program starts it.</summary>
    Public Function ShowProgram() As frmPCUtility
        ' Shared members outlive a main window; a new process starts them anew, so each start here does too.
        frmPCUtility.IamCloseingApp = False
        frmPCUtility.online = False
        For Each index In {frmPCUtility.index4MyFixedTraceDataNoProtocol, frmPCUtility.index4MyFixedTraceDataJ1939, frmPCUtility.index4MyFixedTraceDataCANOpen}
            Array.Clear(index, 0, index.Length)
        Next
        Array.Clear(frmPCUtility.MyAllFixedTraceDataCANID_order, 0, 4)
        Array.Clear(frmPCUtility.MyFixedTraceDataNoProtocol, 0, 4)
        Array.Clear(frmPCUtility.MyFixedTraceDataJ1939, 0, 4)
        Array.Clear(frmPCUtility.MyFixedTraceDataCANOpen, 0, 4)
        Return OnUI(Function()
                        Dim main As New frmPCUtility()
                        main.Show()
                        Application.DoEvents()
                        Return main
                    End Function)
    End Function

    Public Sub CloseProgram(main As frmPCUtility)
        OnUI(Sub()
                 main.Close()
                 main.Dispose()
             End Sub)
    End Sub

    ''' <summary>Opens Simulator Settings, picks protocol and device count and presses Next up to the page.</summary>
    Public Function Wizard(main As frmPCUtility, protocol As Integer, devices As Integer, page As Integer) As diaSettings
        main.SimulaorSettingsToolStripMenuItem.PerformClick()
        Dim dia = main.diaDeviceConfig
        dia.cmbProtocol.SelectedIndex = protocol
        dia.cmbDeviceQty.SelectedIndex = devices - 1
        For i As Integer = 1 To 16
            If dia.TabControl1.SelectedIndex = page Then Exit For
            dia.OK_Button.PerformClick()
        Next
        Assert.Equal(page, dia.TabControl1.SelectedIndex)
        Return dia
    End Function

    ''' <summary>The control of type T with the given name among parent's controls, at any depth.</summary>
    Public Function Find(Of T As Control)(parent As Control, name As String) As T
        Return parent.Controls.Find(name, True).OfType(Of T)().First()
    End Function

    ''' <summary>Calls the control's protected On... method of an event, as Windows Forms does.</summary>
    Public Sub Raise(ctl As Control, name As String, args As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, New Object() {args})
    End Sub

    ''' <summary>
    ''' Types the text into the box and leaves it: Validating, then Validated unless it was cancelled.
    ''' True when the text is accepted.
    ''' </summary>
    Public Function Leave(box As Control, text As String) As Boolean
        box.Text = text
        Dim args As New ComponentModel.CancelEventArgs
        Raise(box, "OnValidating", args)
        If Not args.Cancel Then Raise(box, "OnValidated", EventArgs.Empty)
        Return Not args.Cancel
    End Function

    ''' <summary>Once a form of type T shows (a modal dialog), hands it to answer. Called on the UI thread.</summary>
    Public Sub WhenShown(Of T As Form)(answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   answer(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Answers the coming file dialogs (Mono's FileDialog.DialogForm) in turn, as a person types each
    ''' path and presses Save / Open. Called on the UI thread.
    ''' </summary>
    Public Sub Answer(ParamArray paths As String())
        Dim todo As New Queue(Of String)(paths.Select(Function(p) Path.GetFullPath(p)))
        Dim last As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f IsNot last AndAlso f.Visible)
                               If dlg Is Nothing Then Return
                               last = dlg
                               Dim owner = dlg.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
                               Dim field = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner)
                               CType(field("fileNameComboBox"), ComboBox).Text = todo.Dequeue()
                               If todo.Count = 0 Then t.Stop()
                               CType(field("openSaveButton"), Button).PerformClick()
                           End Sub
        t.Start()
    End Sub

    Private Sub StartUI()
        Dim ready As New Threading.ManualResetEvent(False)
        Dim t As New Threading.Thread(Sub()
                                          ui = New Form With {.ShowInTaskbar = False}
                                          Dim h As IntPtr = ui.Handle
                                          Dim answer As New Timer With {.Interval = 50}
                                          AddHandler answer.Tick, AddressOf AnswerMessageBoxes
                                          answer.Start()
                                          ready.Set()
                                          Application.Run()
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is ThreadExceptionDialog Then
                ' An exception the program did not catch: recorded and continued, so a test fails
                ' instead of waiting on the dialog.
                SyncLock Messages
                    Messages.Add("Unhandled: " & f.Controls.OfType(Of Control)().Select(Function(c) c.Text).FirstOrDefault(Function(t) t.Contains("Exception")))
                End SyncLock
                f.DialogResult = DialogResult.Cancel
                f.Close()
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                SyncLock Messages
                    Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                End SyncLock
                f.DialogResult = DialogResult.OK
                f.Close()
            End If
        Next
    End Sub
End Module
