''' <summary>
''' Test helper: runs the program's forms on one UI thread with a message loop, as the program
''' runs them, in a working folder of its own holding the files the program reads at its start.
''' Message boxes are answered (OK) and their texts recorded in Messages.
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
            If f.GetType().Name = "MessageBoxForm" Then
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
