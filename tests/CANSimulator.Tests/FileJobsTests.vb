Imports Dataweb.NShape
Imports Dataweb.NShape.WinFormsUI

''' <summary>
''' The File menu's jobs from the program's start: the working files Garneza_Cur.*, settings
''' (.dcfg) and state machines (.nspj with its .scr) saved and opened again through the menus.
''' </summary>
Public Class FileJobsTests
    Private Shared Function Status(main As frmPCUtility) As String
        ' Joins the texts of every item on the main window's first StatusStrip with "|", so a test
        ' can use Assert.Contains to look for one label, such as "Protocol: J1939", wherever it
        ' sits on the strip.
        Return String.Join("|", main.Controls.OfType(Of StatusStrip)().First().Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
    End Function

    Private Shared Function Display(main As frmPCUtility, device As Integer) As Display
        ' The device number is zero-based: Display(main, 0) is the drawing control named
        ' DisplayNshape, found at any depth inside the first device window frmDevice(0).
        Return Find(Of Display)(main.frmDevice(device), "DisplayNshape")
    End Function

    ' A press and release of the left button on the display, as a person draws.
    Private Shared Sub Press(d As Display, x As Integer, y As Integer, Optional toX As Integer = -1)
        For Each ev In {"OnMouseDown", "OnMouseUp"}
            ' Mouse-down always lands at (x, y); mouse-up lands at (toX, y) when toX is 0 or more,
            ' otherwise at (x, y). For example, Press(d, 80, 80, 260) presses at 80,80 and
            ' releases at 260,80, which is a drag.
            Raise(d, ev, New MouseEventArgs(MouseButtons.Left, 1, If(ev = "OnMouseUp" AndAlso toX >= 0, toX, x), y, 0))
        Next
    End Sub

    ' Device 1: an Action state "Go" with a script, an arc to a Verify state "Check" (with its
    ' True/False labels), drawn with the tools of the tool list.
    Private Shared Function Draw(main As frmPCUtility) As String
        Dim d = Display(main, 0)
        For Each tool In {"Action", "Verify"}
            ' Each tool is a template taken from the project's repository. The Action shape is
            ' placed at x 80 and the Verify shape at x 260, both at y 80.
            d.DiagramSetController.ActiveTool = d.DiagramSetController.Project.Repository.GetTemplate(tool)
            Press(d, If(tool = "Action", 80, 260), 80)
        Next
        d.DiagramSetController.ActiveTool = d.DiagramSetController.Project.Repository.GetTemplate("Arc")
        ' The drag runs from the Action shape's point (80,80) to the Verify shape's point
        ' (260,80), so the arc joins the two states.
        Press(d, 80, 80, 260)
        ' Go and Check are picked by position in Shapes, so this relies on the first shape drawn
        ' coming first in the list.
        Dim go = d.Diagram.Shapes.First(), check = d.Diagram.Shapes.ElementAt(1)
        CType(go, Advanced.ICaptionedShape).SetCaptionText(0, "Go")
        CType(check, Advanced.ICaptionedShape).SetCaptionText(0, "Check")
        ' The state's script is kept in its Tag as two lines joined with CR LF; AssertDrawn
        ' compares that text after a trim.
        go.Tag = "Dim a = 1" & vbCrLf & "a = 2"
        Return Shown(d)
    End Function

    Private Shared Function Shown(d As Display) As String
        ' Each shape becomes "template:caption", and the pairs are joined with ";" in list order.
        ' A reload therefore has to keep both the captions and the order of the shapes.
        Return String.Join(";", d.Diagram.Shapes.Select(Function(s) s.Template.ToString & ":" & CType(s, Advanced.ICaptionedShape).GetCaptionText(0)))
    End Function

    ' The drawing of device 1 as Draw made it, read back from the program's windows.
    Private Shared Sub AssertDrawn(main As frmPCUtility, drawn As String)
        Dim d = Display(main, 0)
        Assert.Equal(drawn, Shown(d))
        Dim s = d.Diagram.Shapes.ToList()
        ' Trim stops surrounding whitespace added by a save and reload from failing the check; the
        ' inner CR LF must survive unchanged.
        Assert.Equal("Dim a = 1" & vbCrLf & "a = 2", CStr(s(0).Tag).Trim())
        ' The shape at index 4 must be joined at glue point -1 to Go and at glue point -2 to
        ' Check; IsConnected gives a nonzero value when a connection exists.
        Assert.True(CInt(s(4).IsConnected(-1, s(0))) <> 0 AndAlso CInt(s(4).IsConnected(-2, s(1))) <> 0)
    End Sub

    <Fact>
    Public Sub StartWithoutWorkingFilesThenClosingLeavesThemForTheNextStart()
        ' StartProgram copies only the Garneza_Empty files and the help file into the new folder,
        ' so this first start finds no Garneza_Cur files and shows the four default device windows
        ' under J1939.
        Dim main As frmPCUtility = StartProgram()
        Dim drawn As String = OnUI(Function()
                                       ' The window titles are sorted first, so the order of
                                       ' MdiChildren does not matter.
                                       Assert.Equal({"Device 1", "Device 2", "Device 3", "Device 4"}, main.MdiChildren.Select(Function(f) f.Text).OrderBy(Function(t) t))
                                       Assert.Contains("Protocol: J1939", Status(main))
                                       ' Protocol 2 shows as "Protocol: CANOpen" after the
                                       ' restart. The "Bench" value is there to show that the OD
                                       ' dictionary is also written and read back.
                                       main.ConFigDevice.DeviceQty = 2
                                       main.ConFigDevice.Protocol = 2
                                       main.OD4CommunicationProfile(0, 9).Value4String = "Bench"
                                       Return Draw(main)
                                   End Function)
        ' Closing the program is what writes the four working files checked below.
        CloseProgram(main)
        For Each f In {"Garneza_Cur.dcfg", "Garneza_Cur.nspj", "Garneza_Cur.scr", "Garneza_Cur.od"}
            Assert.True(File.Exists(f), f)
        Next
        ' ShowProgram, unlike StartProgram, keeps the same folder, so this start reads the
        ' Garneza_Cur files the first run left behind.
        main = ShowProgram()
        Try
            OnUI(Sub()
                     ' Only visible windows are counted: windows for devices 3 and 4 may still
                     ' exist, but with DeviceQty 2 they must be hidden.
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
                     main.SimulaorSettingsToolStripMenuItem.PerformClick()
                     Dim dia = main.diaDeviceConfig
                     Dim box = Function(n As String) Find(Of Control)(dia, n)
                     ' The device combo's index is the count minus one, so index 2 means 3
                     ' devices, as checked below. Protocol index 0 later shows as "Protocol: CAN
                     ' Bus".
                     CType(box("cmbDeviceQty"), ComboBox).SelectedIndex = 2
                     CType(box("cmbProtocol"), ComboBox).SelectedIndex = 0
                     box("txtCANBUSBaudRate").Text = "2M"
                     Raise(box("txtCANBUSBaudRate"), "OnValidating", New ComponentModel.CancelEventArgs)
                     ' 2M is outside [25k, 1M], so validating the box brings up a message box; the
                     ' host records its text, including the trailing space.
                     Assert.Contains("CAN bus Baud Rate must be in the range [25k, 1M] ", Messages)
                     box("txtCANBUSBaudRate").Text = "500K"
                     Dim pages As New List(Of Integer)
                     ' Presses OK (which acts as Next) until the dialog is disposed, recording the
                     ' page shown before each press. The 20-press limit stops the loop if the
                     ' dialog never closes; for CAN Bus with 3 devices the pages run 0 to 6.
                     Do
                         pages.Add(CType(box("TabControl1"), TabControl).SelectedIndex)
                         CType(box("OK_Button"), Button).PerformClick()
                     Loop Until dia.IsDisposed OrElse pages.Count > 20
                     Assert.Equal({0, 1, 2, 3, 4, 5, 6}, pages)
                     Assert.Equal(3, CInt(main.ConFigDevice.DeviceQty))
                     Assert.Contains("CAN Baud Rate: 500000 bps", Status(main))
                 End Sub)
            OnUI(Sub()
                     ' The file dialog is modal, so the answer timer has to be started before the
                     ' click; it fills in the path while the dialog's own loop runs.
                     Answer(dcfg)
                     main.SaveSettingsAsToolStripMenuItem.PerformClick()
                 End Sub)
            OnUI(Sub()
                     ' These values differ from the saved ones, so the next Open must bring back
                     ' 3, 0 and 500000 from the file and not keep what is in memory.
                     main.ConFigDevice.DeviceQty = 4
                     main.ConFigDevice.Protocol = 1
                     main.ConFigDevice.CANBUS_BaudRate = 250000
                 End Sub)
            OnUI(Sub()
                     Answer(dcfg)
                     main.OpenSettingsToolStripMenuItem.PerformClick()
                     Assert.Equal(3, CInt(main.ConFigDevice.DeviceQty))
                     Assert.Equal(0, CInt(main.ConFigDevice.Protocol))
                     Assert.Contains("Protocol: CAN Bus", Status(main))
                     Assert.Contains("CAN Baud Rate: 500000 bps", Status(main))
                     ' Cancel must discard the wizard's change to 1 device and leave DeviceQty at
                     ' 3.
                     main.SimulaorSettingsToolStripMenuItem.PerformClick()
                     Find(Of ComboBox)(main.diaDeviceConfig, "cmbDeviceQty").SelectedIndex = 0
                     Find(Of Button)(main.diaDeviceConfig, "Cancel_Button").PerformClick()
                     Assert.Equal(3, CInt(main.ConFigDevice.DeviceQty))
                     main.ConFigDevice.CANBUS_BaudRate = 125000
                     ' No answer is set up before Save All, so it has to write without showing a
                     ' dialog. The reopen below then finds 125000 in bench.dcfg, the file opened
                     ' last.
                     main.SaveAllToolStripMenuItem.PerformClick()
                 End Sub)
            OnUI(Sub()
                     Answer(dcfg)
                     main.OpenSettingsToolStripMenuItem.PerformClick()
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
                                           ' New empties device 1 first, so the only shapes in the
                                           ' drawing are the ones Draw adds.
                                           main.NewToolStripMenuItem.PerformClick()
                                           Return Draw(main)
                                       End Function)
            OnUI(Sub()
                     Answer(nspj)
                     main.SaveStateMAsToolStripMenuItem.PerformClick()
                 End Sub)
            ' Save As writes the drawing's scripts beside the .nspj, in a .scr file with the same
            ' base name.
            Assert.True(File.Exists("bench.scr"))
            OnUI(Sub() main.NewToolStripMenuItem.PerformClick())
            ' A second New must clear the diagram, so the Open that follows has to bring back
            ' every shape from the files.
            Assert.Empty(OnUI(Function() Display(main, 0).Diagram.Shapes.ToList()))
            OnUI(Sub()
                     Answer(nspj)
                     main.OpenStateMToolStripMenuItem.PerformClick()
                     AssertDrawn(main, drawn)
                 End Sub)
            Dim id As String = OnUI(Function() CType(Display(main, 0).Diagram.Shapes.First(), Advanced.IEntity).Id.ToString())
            ' Swaps the Go shape's id in the script file for a new GUID, so the scripts no longer
            ' match any shape in the project.
            File.WriteAllText("bench.scr", File.ReadAllText("bench.scr").Replace(id, Guid.NewGuid().ToString()))
            OnUI(Sub()
                     Answer(nspj)
                     main.OpenStateMToolStripMenuItem.PerformClick()
                 End Sub)
            ' Gives the host's message-box timer time to record the message raised by the failing
            ' Open.
            Pump(300)
            Assert.Contains("Script Files crashed!", Messages)
        Finally
            CloseProgram(main)
        End Try
    End Sub
End Class
