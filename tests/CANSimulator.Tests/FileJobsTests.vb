Imports Dataweb.NShape
Imports Dataweb.NShape.WinFormsUI

''' <summary>
''' The File menu's jobs from the program's start: the working files Garneza_Cur.*, settings
''' (.dcfg) and state machines (.nspj with its .scr) saved and opened again through the menus.
''' </summary>
Public Class FileJobsTests
    Private Shared Function Item(main As frmPCUtility, name As String) As ToolStripMenuItem
        Dim all = main.Controls.OfType(Of MenuStrip)().First().Items.OfType(Of ToolStripMenuItem).ToList()
        all.AddRange(all.SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)).ToList())
        Return all.First(Function(m) m.Name = name)
    End Function

    Private Shared Function Status(main As frmPCUtility) As String
        Return String.Join("|", main.Controls.OfType(Of StatusStrip)().First().Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
    End Function

    Private Shared Function Display(main As frmPCUtility, device As Integer) As Display
        Return CType(main.frmDevice(device).Controls.Find("DisplayNshape", True)(0), Display)
    End Function

    ' Answers the next file dialog with the path, as a person types it and presses Save / Open.
    Private Shared Sub Answer(path As String)
        OnUI(Sub()
                 Dim t As New Timer With {.Interval = 100}
                 AddHandler t.Tick, Sub()
                                        Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                        If dlg Is Nothing Then Return
                                        t.Stop()
                                        Dim owner = dlg.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
                                        Dim field = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner)
                                        CType(field("fileNameComboBox"), ComboBox).Text = path
                                        CType(field("openSaveButton"), Button).PerformClick()
                                    End Sub
                 t.Start()
             End Sub)
    End Sub

    ' A press and release of the left button on the display, as a person draws.
    Private Shared Sub Press(d As Display, x As Integer, y As Integer, Optional toX As Integer = -1)
        For Each ev In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(ev, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d,
                New Object() {New MouseEventArgs(MouseButtons.Left, 1, If(ev = "OnMouseUp" AndAlso toX >= 0, toX, x), y, 0)})
        Next
    End Sub

    ' Device 1: an Action state "Go" with a script, an arc to a Verify state "Check" (with its
    ' True/False labels), drawn with the tools of the tool list.
    Private Shared Function Draw(main As frmPCUtility) As String
        Dim d = Display(main, 0)
        For Each tool In {"Action", "Verify"}
            d.DiagramSetController.ActiveTool = d.DiagramSetController.Project.Repository.GetTemplate(tool)
            Press(d, If(tool = "Action", 80, 260), 80)
        Next
        d.DiagramSetController.ActiveTool = d.DiagramSetController.Project.Repository.GetTemplate("Arc")
        Press(d, 80, 80, 260)
        Dim go = d.Diagram.Shapes.First(), check = d.Diagram.Shapes.ElementAt(1)
        CType(go, Advanced.ICaptionedShape).SetCaptionText(0, "Go")
        CType(check, Advanced.ICaptionedShape).SetCaptionText(0, "Check")
        go.Tag = "Dim a = 1" & vbCrLf & "a = 2"
        Return Shown(d)
    End Function

    Private Shared Function Shown(d As Display) As String
        Return String.Join(";", d.Diagram.Shapes.Select(Function(s) s.Template.ToString & ":" & CType(s, Advanced.ICaptionedShape).GetCaptionText(0)))
    End Function

    ' The drawing of device 1 as Draw made it, read back from the program's windows.
    Private Shared Sub AssertDrawn(main As frmPCUtility, drawn As String)
        Dim d = Display(main, 0)
        Assert.Equal(drawn, Shown(d))
        Dim s = d.Diagram.Shapes.ToList()
        Assert.Equal("Dim a = 1" & vbCrLf & "a = 2", CStr(s(0).Tag).Trim())
        Assert.True(CInt(s(4).IsConnected(-1, s(0))) <> 0 AndAlso CInt(s(4).IsConnected(-2, s(1))) <> 0)
    End Sub

    <Fact>
    Public Sub StartWithoutWorkingFilesThenClosingLeavesThemForTheNextStart()
        Dim main As frmPCUtility = StartProgram()
        Dim drawn As String = OnUI(Function()
                                       Assert.Equal({"Device 1", "Device 2", "Device 3", "Device 4"}, main.MdiChildren.Select(Function(f) f.Text).OrderBy(Function(t) t))
                                       Assert.Contains("Protocol: J1939", Status(main))
                                       main.ConFigDevice.DeviceQty = 2
                                       main.ConFigDevice.Protocol = 2
                                       main.OD4CommunicationProfile(0, 9).Value4String = "Bench"
                                       Return Draw(main)
                                   End Function)
        CloseProgram(main)
        For Each f In {"Garneza_Cur.dcfg", "Garneza_Cur.nspj", "Garneza_Cur.scr", "Garneza_Cur.od"}
            Assert.True(File.Exists(f), f)
        Next
        main = OnUI(Function()
                        Dim m As New frmPCUtility()
                        m.Show()
                        Return m
                    End Function)
        Try
            OnUI(Sub()
                     Assert.Equal({"Device 1", "Device 2"}, main.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Text).OrderBy(Function(t) t))
                     Assert.Contains("Protocol: CANOpen", Status(main))
                     Assert.Equal("Bench", main.OD4CommunicationProfile(0, 9).Value4String)
                     AssertDrawn(main, drawn)
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsFromTheWizardSavedAsComeBackWithUseSettingsFile()
        Dim main As frmPCUtility = StartProgram()
        Dim dcfg As String = Path.GetFullPath("bench.dcfg")
        Try
            OnUI(Sub()
                     Item(main, "SimulaorSettingsToolStripMenuItem").PerformClick()
                     Dim dia = main.diaDeviceConfig
                     Dim box = Function(n As String) dia.Controls.Find(n, True)(0)
                     CType(box("cmbDeviceQty"), ComboBox).SelectedIndex = 2
                     CType(box("cmbProtocol"), ComboBox).SelectedIndex = 0
                     box("txtCANBUSBaudRate").Text = "2M"
                     GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box("txtCANBUSBaudRate"), New Object() {New ComponentModel.CancelEventArgs})
                     Assert.Contains("CAN bus Baud Rate must be in the range [25k, 1M] ", Messages)
                     box("txtCANBUSBaudRate").Text = "500K"
                     Dim pages As New List(Of Integer)
                     Do
                         pages.Add(CType(box("TabControl1"), TabControl).SelectedIndex)
                         CType(box("OK_Button"), Button).PerformClick()
                     Loop Until dia.IsDisposed OrElse pages.Count > 20
                     Assert.Equal({0, 1, 2, 3, 4, 5, 6}, pages)
                     Assert.Equal(3, CInt(main.ConFigDevice.DeviceQty))
                     Assert.Contains("CAN Baud Rate: 500000 bps", Status(main))
                 End Sub)
            Answer(dcfg)
            OnUI(Sub() Item(main, "SaveSettingsAsToolStripMenuItem").PerformClick())
            OnUI(Sub()
                     main.ConFigDevice.DeviceQty = 4
                     main.ConFigDevice.Protocol = 1
                     main.ConFigDevice.CANBUS_BaudRate = 250000
                 End Sub)
            Answer(dcfg)
            OnUI(Sub()
                     Item(main, "OpenSettingsToolStripMenuItem").PerformClick()
                     Assert.Equal(3, CInt(main.ConFigDevice.DeviceQty))
                     Assert.Equal(0, CInt(main.ConFigDevice.Protocol))
                     Assert.Contains("Protocol: CAN Bus", Status(main))
                     Assert.Contains("CAN Baud Rate: 500000 bps", Status(main))
                     Item(main, "SimulaorSettingsToolStripMenuItem").PerformClick()
                     CType(main.diaDeviceConfig.Controls.Find("cmbDeviceQty", True)(0), ComboBox).SelectedIndex = 0
                     CType(main.diaDeviceConfig.Controls.Find("Cancel_Button", True)(0), Button).PerformClick()
                     Assert.Equal(3, CInt(main.ConFigDevice.DeviceQty))
                     main.ConFigDevice.CANBUS_BaudRate = 125000
                     Item(main, "SaveAllToolStripMenuItem").PerformClick()
                 End Sub)
            Answer(dcfg)
            OnUI(Sub()
                     Item(main, "OpenSettingsToolStripMenuItem").PerformClick()
                     Assert.Equal(125000, main.ConFigDevice.CANBUS_BaudRate)
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub StateMachineSavedAsComesBackWithOpenAndAForeignScriptIsRefused()
        Dim main As frmPCUtility = StartProgram()
        Dim nspj As String = Path.GetFullPath("bench.nspj")
        Try
            Dim drawn As String = OnUI(Function()
                                           Item(main, "NewToolStripMenuItem").PerformClick()
                                           Return Draw(main)
                                       End Function)
            Answer(nspj)
            OnUI(Sub() Item(main, "SaveStateMAsToolStripMenuItem").PerformClick())
            Assert.True(File.Exists("bench.scr"))
            OnUI(Sub() Item(main, "NewToolStripMenuItem").PerformClick())
            Assert.Empty(OnUI(Function() Display(main, 0).Diagram.Shapes.ToList()))
            Answer(nspj)
            OnUI(Sub()
                     Item(main, "OpenStateMToolStripMenuItem").PerformClick()
                     AssertDrawn(main, drawn)
                 End Sub)
            Dim id As String = OnUI(Function() CType(Display(main, 0).Diagram.Shapes.First(), Advanced.IEntity).Id.ToString())
            File.WriteAllText("bench.scr", File.ReadAllText("bench.scr").Replace(id, Guid.NewGuid().ToString()))
            Answer(nspj)
            OnUI(Sub() Item(main, "OpenStateMToolStripMenuItem").PerformClick())
            Pump(300)
            Assert.Contains("Script Files crashed!", Messages)
        Finally
            CloseProgram(main)
        End Try
    End Sub
End Class
