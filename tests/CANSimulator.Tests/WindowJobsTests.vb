Imports System.Reflection

''' <summary>
''' The windows the main menu opens: the CANopen Object Dictionary editors with their dialogs and
''' OD files, Monitor CAN, Windows > Debug and the arrangements, and Help.
''' </summary>
Public Class WindowJobsTests
    ''' <summary>The control in a cell of an editor's table (device 1).</summary>
    Private Shared Function Cell(od As Form, col As Integer, row As Integer) As Control
        ' Columns and rows index into tlpParameter1 of the given editor, so every cell lookup in
        ' these tests reads the first device's table.
        Return Find(Of TableLayoutPanel)(od, "tlpParameter1").GetControlFromPosition(col, row)
    End Function

    Private Shared Sub DoubleClick(ctl As Control)
        ' Raises the control's double-click handler as a left-button double click (two clicks at
        ' 1,1), which is what opens the editors' dialogs.
        Raise(ctl, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
    End Sub

    ' The window the menu item opens (Mono's ActiveMdiChild is not always set yet).
    Private Shared Function Editor(main As frmPCUtility, menu As ToolStripMenuItem) As Form
        ' The child list is captured before the click so the new window can be picked out by
        ' difference, not by ActiveMdiChild.
        Dim before = main.MdiChildren
        menu.PerformClick()
        Application.DoEvents()
        ' Last() throws if the click opened no new child, which fails the test at the menu item
        ' that did not open its editor.
        Return main.MdiChildren.Except(before).Last()
    End Function

    <Fact>
    Public Sub ObjectDictionaryEditorsOpenPerDeviceAndCheckTheirCells()
        Dim main = StartWith(2, 3)
        Try
            OnUI(Sub()
                     Assert.True(main.ObjectDictionaryToolStripMenuItem.Visible)
                     ' Every entry in this list must open the same OD_Communication form type,
                     ' each with the three tabs checked below.
                     For Each menu In {main.CommunicationProfileToolStripMenuItem, main.RPDOCommunicationParameterToolStripMenuItem,
                                       main.RPDOMappingParameterToolStripMenuItem, main.TPDOCommunicationParameterToolStripMenuItem,
                                       main.TPDOMappingPrameterToolStripMenuItem, main.ManufacturerSpecificProfileToolStripMenuItem}
                         Dim od = Editor(main, menu)
                         Assert.Equal("OD_Communication", od.GetType().Name)
                         Assert.Equal(3, Find(Of TabControl)(od, "TabControl1").TabCount)
                     Next
                     ' RPDO communication row 2 is RPDO1's transmission type, one byte.
                     Dim rpdo = main.MdiChildren.First(Function(f) f.Text = "RPDO Communication Parameter")
                     Dim box = Cell(rpdo, 4, 2)
                     ' "0x1G" has a non-hex digit, so Leave reports the edit as refused; the cell
                     ' turns yellow and the message below is recorded.
                     Assert.False(Leave(box, "0x1G"))
                     Assert.Equal(Color.Yellow, box.BackColor)
                     Assert.Contains("Must be hex 8 bits of Hex byte", Messages)
                     Dim mfg = main.MdiChildren.First(Function(f) f.Text = "Manufacturer Specific Profile")
                     ' 1800 lies below the 2000 to 5FFF range the message names, so the index cell
                     ' in column 0 is refused.
                     Assert.False(Leave(Cell(mfg, 0, 67), "1800"))
                     Assert.Contains("Mfg specific Profile index must be hex: 2000 to 5FFF", Messages)
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TransmissionTypeDialogSetsASyncCountForAnRPDO()
        Dim main = StartWith(2, 4)
        Try
            OnUI(Sub()
                     Dim box = Cell(Editor(main, main.RPDOCommunicationParameterToolStripMenuItem), 4, 2)
                     ' The transmission type starts at 0xFF before the dialog changes it.
                     Assert.Equal("0xFF", box.Text)
                     ' The handler is registered before the double click so it runs when the
                     ' dialog appears; it ticks sync, sets the count to 12 and confirms.
                     WhenShown(Of diaTransmissionType4CANOpen)(Sub(dia)
                                                                   Find(Of CheckBox)(dia, "chkSync").Checked = True
                                                                   Find(Of NumericUpDown)(dia, "numSyncNum").Value = 12
                                                                   Find(Of Button)(dia, "OK_Button").PerformClick()
                                                               End Sub)
                     DoubleClick(box)
                     ' The sync count 12 shows as one hex byte, 0x0C, and the same 12 lands in the
                     ' dictionary entry for RPDO1, sub 2.
                     Assert.Equal("0x0C", box.Text)
                     Assert.Equal(12UI, main.OD4RPDOCom(0, 2).Value4Integer)
                     Using tpdo As New diaTransmissionType4CANOpen(False, 5, True) ' a TPDO keeps the count it has
                         Assert.Equal(5D, tpdo.numSyncNum.Value)
                     End Using
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    ''' <summary>An SDO write to a read-only RPDO COB-ID may change bit 31 alone: set, the RPDO is off; clear, on.</summary>
    <Fact>
    Public Sub ReadOnlyRPDOCobIdTakesBit31AndItSwitchesTheRPDO()
        Dim main = StartWith(2, 1)
        Try
            OnUI(Sub()
                     ' Both members are private, so reflection reaches the write check and the
                     ' per-RPDO enabled table directly.
                     Dim write = GetType(frmPCUtility).GetMethod("isODWriteable", BindingFlags.NonPublic Or BindingFlags.Instance)
                     Dim enabled = CType(GetType(frmPCUtility).GetField("RPDO_Enabled_By_TransmitType", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Boolean(,))
                     ' Marking sub 1 read-only makes the write go through the read-only branch,
                     ' where only bit 31 may differ.
                     main.OD4RPDOCom(0, 1).RO = True
                     ' Masking with &H7FF keeps the 11-bit identifier; the loop then writes it
                     ' once with bit 31 set and once clear.
                     Dim cobId As UInteger = main.OD4RPDOCom(0, 1).Value4Integer And &H7FFUI
                     For Each valid In {False, True}
                         ' The arguments name device 0, index 0x1400, sub 1 and the new value;
                         ' each write is accepted because only bit 31 changes, and with bit 31 set
                         ' RPDO1 must read as disabled, with it clear as enabled.
                         Assert.True(CBool(write.Invoke(main, New Object() {0, &H1400, 1, If(valid, cobId, cobId Or &H80000000UI), False})))
                         Assert.Equal(valid, enabled(0, 0))
                     Next
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub DinMappingDialogsWriteTheirBitsHighToLow()
        Dim main = StartWith(2, 4)
        Try
            OnUI(Sub()
                     ' Input 2 is set true so the mapped value shows a set bit only where a combo
                     ' selected index 2.
                     main.DigitalInput_g(0, 2) = True
                     Dim mfg = Editor(main, main.ManufacturerSpecificProfileToolStripMenuItem)
                     ' Rows 84 and 85 are digital items 1 and 2; their type goes to uint8 and uint16.
                     CType(Cell(mfg, 3, 84), ComboBox).SelectedIndex = 1
                     WhenShown(Of DiaDinForUint)(Sub(dia)
                                                     ' Bit 0 takes selection 2 and bit 2 takes selection
                                                     ' 1; bit 1 is left unmapped.
                                                     Find(Of ComboBox)(dia, "cmbBit0").SelectedIndex = 2
                                                     Find(Of ComboBox)(dia, "cmbBit2").SelectedIndex = 1
                                                     Find(Of Button)(dia, "OK_Button").PerformClick()
                                                 End Sub)
                     DoubleClick(Cell(mfg, 2, 84))
                     ' The string runs from bit 2 down to bit 0: "1" for bit 2, "U" for the
                     ' unmapped bit 1, "2" for bit 0.
                     Assert.Equal("1U2", main.OD4Mfg(0, 84).Value4String)
                     ' Only bit 0 points at the true input, so the byte is 0x01.
                     Assert.Equal("0x01", Cell(mfg, 4, 84).Text)
                     CType(Cell(mfg, 3, 85), ComboBox).SelectedIndex = 2
                     WhenShown(Of DiaDinForUint16)(Sub(dia)
                                                       ' Bit 10 takes selection 2 and bit 1 takes selection
                                                       ' 0, so the string below has eleven characters, bits
                                                       ' 10 down to 0.
                                                       Find(Of ComboBox)(dia, "cmbBit10").SelectedIndex = 2
                                                       Find(Of ComboBox)(dia, "cmbBit1").SelectedIndex = 0
                                                       Find(Of Button)(dia, "OK_Button").PerformClick()
                                                   End Sub)
                     DoubleClick(Cell(mfg, 2, 85))
                     Assert.Equal("2UUUUUUUU0U", main.OD4Mfg(0, 85).Value4String)
                     ' Bit 10 is the one mapped to the true input, so the 16-bit value is 0x0400;
                     ' bit 1's selection 0 leaves it clear.
                     Assert.Equal("0x0400", Cell(mfg, 4, 85).Text)
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub SavedODFileBringsAnEditBack()
        Dim main = StartWith(2, 4)
        Dim saved As String = Path.Combine(Environment.CurrentDirectory, "saved.od")
        Try
            OnUI(Sub()
                     ' Row 67 of the manufacturer profile is TPDO1's cycle period.
                     Dim mfg = Editor(main, main.ManufacturerSpecificProfileToolStripMenuItem)
                     ' 0x0100 is saved to the file, then overwritten in memory with 0x0200 so that
                     ' loading can be told apart from the live value.
                     Assert.True(Leave(Cell(mfg, 4, 67), "0x0100"))
                     ' Answer is called before each menu click so the same path serves both the
                     ' save and the load.
                     Answer(saved)
                     main.SaveODFileAToolStripMenuItem.PerformClick()
                     Assert.True(Leave(Cell(mfg, 4, 67), "0x0200"))
                     Answer(saved)
                     main.UseODFileToolStripMenuItem.PerformClick()
                     Application.DoEvents()
                     ' Loading restores 256 (0x0100), not the later 0x0200 edit.
                     Assert.Equal(256UI, main.OD4Mfg(0, 67).Value4Integer)
                     ' Single with Not IsDisposed demands exactly one live editor of that title
                     ' after loading, and its cell must show the loaded value.
                     Dim reopened = main.MdiChildren.Single(Function(f) f.Text = "Manufacturer Specific Profile" AndAlso Not f.IsDisposed)
                     Assert.Equal("0x0100", Cell(reopened, 4, 67).Text)
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    ''' <summary>Frames as the box's driver hands them to the program (its Receive_CANBUS_Frames event).</summary>
    Private Shared Sub Receive(main As frmPCUtility, ParamArray ids As UInteger())
        Dim n As Integer = ids.Length
        ' One 8-byte payload per identifier; n is also passed as the frame count, and lengths are
        ' all 8.
        Dim data(n - 1)() As Byte
        For i As Integer = 0 To n - 1
            data(i) = {1, 2, 3, 4, 5, 6, 7, 8}
        Next
        ' The handler is private, so it is invoked by name with arrays sized to the same n.
        GetType(frmPCUtility).GetMethod("CanCtrl1_Receive_CANBUS_Frames", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main,
            New Object() {CUShort(n), ids, New Boolean(n - 1) {}, Enumerable.Repeat(CByte(8), n).ToArray(), data, New UInteger(n - 1) {}})
    End Sub

    <Fact>
    Public Sub MonitorCanTracesEachDeviceInItsProtocolColumnsAndPauses()
        Dim main = StartWith(1, 2)
        Try
            OnUI(Sub()
                     main.MonitorRegsToolStripMenuItem.PerformClick()
                     Dim tabs = main.MdiChildren.OfType(Of frmMonitorReg)().Single().tabMonitor
                     Assert.Equal(2, tabs.TabCount)
                     ' Table 0 of a page holds the column headers and table 1 the traced frames,
                     ' so labels(p, 1) lists what was traced on page p.
                     Dim labels = Function(page As Integer, table As Integer) tabs.TabPages(page).Controls.OfType(Of TableLayoutPanel)().ElementAt(table).Controls.OfType(Of Label)().Select(Function(l) l.Text).ToList()
                     ' The second page carries the TR, PGN and Pri columns.
                     Assert.Equal({"TR", "PGN", "Pri"}, labels(1, 0).Take(3))
                     Receive(main, &H58FEF100UI)
                     ' Bits 8 to 23 of 0x58FEF100 are 0xFEF1, which is 65265 in decimal, the value
                     ' expected in the PGN column.
                     Assert.Contains("65265", labels(1, 1))
                     Dim pause = tabs.ContextMenuStrip.Items(0)
                     pause.PerformClick()
                     Assert.Equal("Resume", pause.Text)
                     Receive(main, &H58FECA00UI)
                     ' While paused the frame with PGN 0xFECA (65226) must not be traced.
                     Assert.DoesNotContain("65226", labels(0, 1))
                     pause.PerformClick()
                     Assert.Equal("Pause", pause.Text)
                     Receive(main, &H58FEF200UI)
                     ' After resuming, the next frame, PGN 0xFEF2 (65266), appears on the same
                     ' page that stayed empty while paused.
                     Assert.Contains("65266", labels(0, 1))
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub DebugWindowShowsTheDebugValuesAndWindowsArrange()
        Dim main As frmPCUtility = StartProgram()
        Try
            OnUI(Sub()
                     main.Debug(5) = 300
                     Dim dbg = Editor(main, main.DebugToolStripMenuItem)
                     Assert.Equal("Debug", dbg.GetType().Name)
                     ' 300 is 0x012C, shown as four hex digits.
                     Assert.Contains("Debug(5):    Hex:  012C", dbg.Controls(0).Text)
                     Dim shown = main.MdiChildren.Where(Function(f) f.Visible).ToList()
                     main.VerticalTitleToolStripMenuItem.PerformClick()
                     ' After tiling vertically every shown window shares one top edge and each has
                     ' its own left edge; horizontal tiling checks the reverse.
                     Assert.Equal(1, shown.Select(Function(f) f.Top).Distinct().Count())
                     Assert.Equal(shown.Count, shown.Select(Function(f) f.Left).Distinct().Count())
                     main.HorizontlTitleToolStripMenuItem.PerformClick()
                     Assert.Equal(1, shown.Select(Function(f) f.Left).Distinct().Count())
                     Assert.Equal(shown.Count, shown.Select(Function(f) f.Top).Distinct().Count())
                     ' Cascade steps each window down and right (Mono starts again at the corner when
                     ' the client area is full), all of one size.
                     main.CascadeToolStripMenuItem.PerformClick()
                     ' Each cascaded window sits 22 pixels right and 22 down from the one before.
                     Assert.Equal(New Point(22, 22), shown(1).Location - New Size(shown(0).Location))
                     Assert.Equal(1, shown.Select(Function(f) f.Size).Distinct().Count())
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsAndCloses()
        Dim main As frmPCUtility = StartProgram()
        Try
            OnUI(Sub()
                     Dim seen As String = Nothing
                     WhenShown(Of AboutBox1)(Sub(about)
                                                 seen = about.Text
                                                 Find(Of Button)(about, "OKButton").PerformClick()
                                             End Sub)
                     main.AboutToolStripMenuItem.PerformClick()
                     Assert.StartsWith("About ", seen)
                     ' Clicking OK must leave no About box among the open forms.
                     Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub HelpMeOpensTheHelpFileOfTheWorkingFolder()
        ' The viewer on PATH runs behind a script of this name that keeps its output.
        Dim main As frmPCUtility = StartProgram()
        Dim bin As String = Path.Combine(Environment.CurrentDirectory, "bin"), out As String = Path.Combine(Environment.CurrentDirectory, "hh.out")
        Dim pathVar As String = Environment.GetEnvironmentVariable("PATH")
        Directory.CreateDirectory(bin)
        ' The script drops the first PATH entry, its own folder, before calling hh.exe again, so
        ' it reaches the real viewer rather than itself, and appends stdout and stderr to hh.out.
        File.WriteAllText(Path.Combine(bin, "hh.exe"), "#!/bin/sh" & vbLf & "PATH=${PATH#*:} hh.exe ""$@"" >>" & out & " 2>&1" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "hh.exe")).WaitForExit()
        ' Prepending bin makes the script the first hh.exe found; the old PATH is restored in
        ' Finally.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & pathVar)
        ' Only the click runs on the UI thread; the wait polls the output file every 50 ms for up
        ' to five seconds, then returns whatever the file holds, or "" if it never appeared.
        Dim help = Function(expect As String) As String
                       OnUI(Sub() main.HelpMeToolStripMenuItem.PerformClick())
                       Dim until As Date = Now.AddSeconds(5)
                       Do Until (File.Exists(out) AndAlso File.ReadAllText(out).Contains(expect)) OrElse Now > until
                           Threading.Thread.Sleep(50)
                       Loop
                       Return If(File.Exists(out), File.ReadAllText(out), "")
                   End Function
        Try
            ' With the help file present, the viewer is opened with its full path in the working
            ' folder.
            Assert.Contains("opening " & Path.Combine(Environment.CurrentDirectory, "CANBUS_Simulator.chm"), help("opening"))
            ' Shell does not wait for the viewer: a missing file shows only in the viewer's output.
            File.Delete("CANBUS_Simulator.chm")
            ' After the file is deleted the viewer's output reports it missing by its bare name.
            Assert.Contains("help file not found: CANBUS_Simulator.chm", help("not found"))
        Finally
            Environment.SetEnvironmentVariable("PATH", pathVar)
            CloseProgram(main)
        End Try
    End Sub
End Class
