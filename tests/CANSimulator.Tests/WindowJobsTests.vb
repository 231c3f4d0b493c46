Imports System.Reflection

''' <summary>
''' The windows the main menu opens: the CANopen Object Dictionary editors with their dialogs and
''' OD files, Monitor CAN, Windows > Debug and the arrangements, and Help.
''' </summary>
Public Class WindowJobsTests
    Private Shared Function Item(main As frmPCUtility, name As String) As ToolStripItem
        Return Item(main.Controls.OfType(Of MenuStrip)().First().Items, name)
    End Function

    Private Shared Function Item(items As ToolStripItemCollection, name As String) As ToolStripItem
        For Each it As ToolStripItem In items
            If it.Name = name Then Return it
            Dim sub_ = If(TypeOf it Is ToolStripMenuItem, Item(CType(it, ToolStripMenuItem).DropDownItems, name), Nothing)
            If sub_ IsNot Nothing Then Return sub_
        Next
        Return Nothing
    End Function

    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>The control in a cell of an editor's table (device 1).</summary>
    Private Shared Function Cell(od As Form, col As Integer, row As Integer) As Control
        Return Find(Of TableLayoutPanel)(od, "tlpParameter1").GetControlFromPosition(col, row)
    End Function

    Private Shared Sub Raise(ctl As Control, name As String, args As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {args})
    End Sub

    Private Shared Sub DoubleClick(ctl As Control)
        Raise(ctl, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
    End Sub

    ' Raises Validating as leaving the box does; True when it is not cancelled.
    Private Shared Function Validates(ctl As Control, text As String) As Boolean
        ctl.Text = text
        Dim args As New ComponentModel.CancelEventArgs
        Raise(ctl, "OnValidating", args)
        Return Not args.Cancel
    End Function

    ''' <summary>Once a form of type T shows (a modal dialog), hands it to answer, on the UI thread.</summary>
    Private Shared Sub WhenShown(Of T As Form)(answer As Action(Of T), Optional typeName As String = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) typeName Is Nothing OrElse x.GetType().Name = typeName)
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   timer.Stop()
                                   answer(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next file dialog (Mono's CommonDialog.DialogForm) with the given file.</summary>
    Private Shared Sub WhenFileDialog(file As String)
        WhenShown(Of Form)(Sub(f)
                               Dim dlg = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                               Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
                               CType(field("fileNameComboBox"), ComboBox).Text = file
                               CType(field("openSaveButton"), Button).PerformClick()
                           End Sub, "DialogForm")
    End Sub

    ''' <summary>
    ''' Starts the program with settings of the given protocol and device count: a first run saves
    ''' them as Garneza_Cur.dcfg on closing, and the program is started again in the same folder.
    ''' </summary>
    Private Shared Function StartWith(protocol As Integer, devices As Integer) As frmPCUtility
        Dim first As frmPCUtility = StartProgram()
        OnUI(Sub()
                 first.ConFigDevice.Protocol = protocol
                 first.ConFigDevice.DeviceQty = devices
             End Sub)
        CloseProgram(first)
        ' That run began under another protocol, so its OD file holds no dictionary.
        File.Delete("Garneza_Cur.od")
        frmPCUtility.IamCloseingApp = False
        Return OnUI(Function()
                        Dim main As New frmPCUtility()
                        main.Show()
                        Application.DoEvents()
                        Return main
                    End Function)
    End Function

    Private Shared Function Editor(main As frmPCUtility, menu As String) As Form
        Item(main, menu).PerformClick()
        Application.DoEvents()
        Return main.ActiveMdiChild
    End Function

    <Fact>
    Public Sub ObjectDictionaryEditorsOpenPerDeviceAndCheckTheirCells()
        Dim main = StartWith(2, 3)
        Try
            OnUI(Sub()
                     Assert.True(Item(main, "ObjectDictionaryToolStripMenuItem").Visible)
                     For Each menu In {"CommunicationProfileToolStripMenuItem", "RPDOCommunicationParameterToolStripMenuItem",
                                       "RPDOMappingParameterToolStripMenuItem", "TPDOCommunicationParameterToolStripMenuItem",
                                       "TPDOMappingPrameterToolStripMenuItem", "ManufacturerSpecificProfileToolStripMenuItem"}
                         Dim od = Editor(main, menu)
                         Assert.Equal("OD_Communication", od.GetType().Name)
                         Assert.Equal(3, Find(Of TabControl)(od, "TabControl1").TabCount)
                     Next
                     ' RPDO communication row 2 is RPDO1's transmission type, one byte.
                     Dim rpdo = main.MdiChildren.First(Function(f) f.Text = "RPDO Communication Parameter")
                     Dim box = Cell(rpdo, 4, 2)
                     Assert.False(Validates(box, "0x1G"))
                     Assert.Equal(Color.Yellow, box.BackColor)
                     Assert.Contains("Must be hex 8 bits of Hex byte", Messages)
                     Dim mfg = main.MdiChildren.First(Function(f) f.Text = "Manufacturer Specific Profile")
                     Assert.False(Validates(Cell(mfg, 0, 67), "1800"))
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
                     Dim box = Cell(Editor(main, "RPDOCommunicationParameterToolStripMenuItem"), 4, 2)
                     Assert.Equal("0xFF", box.Text)
                     WhenShown(Of diaTransmissionType4CANOpen)(Sub(dia)
                                                                   Find(Of CheckBox)(dia, "chkSync").Checked = True
                                                                   Find(Of NumericUpDown)(dia, "numSyncNum").Value = 12
                                                                   Find(Of Button)(dia, "OK_Button").PerformClick()
                                                               End Sub)
                     DoubleClick(box)
                     Assert.Equal("0x0C", box.Text)
                     Assert.Equal(12UI, main.OD4RPDOCom(0, 2).Value4Integer)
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
                     main.DigitalInput_g(0, 2) = True
                     Dim mfg = Editor(main, "ManufacturerSpecificProfileToolStripMenuItem")
                     ' Rows 84 and 85 are digital items 1 and 2; their type goes to uint8 and uint16.
                     CType(Cell(mfg, 3, 84), ComboBox).SelectedIndex = 1
                     WhenShown(Of DiaDinForUint)(Sub(dia)
                                                     Find(Of ComboBox)(dia, "cmbBit0").SelectedIndex = 2
                                                     Find(Of ComboBox)(dia, "cmbBit2").SelectedIndex = 1
                                                     Find(Of Button)(dia, "OK_Button").PerformClick()
                                                 End Sub)
                     DoubleClick(Cell(mfg, 2, 84))
                     Assert.Equal("1U2", main.OD4Mfg(0, 84).Value4String)
                     Assert.Equal("0x01", Cell(mfg, 4, 84).Text)
                     CType(Cell(mfg, 3, 85), ComboBox).SelectedIndex = 2
                     WhenShown(Of DiaDinForUint16)(Sub(dia)
                                                       Find(Of ComboBox)(dia, "cmbBit10").SelectedIndex = 2
                                                       Find(Of ComboBox)(dia, "cmbBit1").SelectedIndex = 0
                                                       Find(Of Button)(dia, "OK_Button").PerformClick()
                                                   End Sub)
                     DoubleClick(Cell(mfg, 2, 85))
                     Assert.Equal("2UUUUUUUU0U", main.OD4Mfg(0, 85).Value4String)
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
                     Assert.True(Validates(Cell(Editor(main, "ManufacturerSpecificProfileToolStripMenuItem"), 4, 67), "0x0100"))
                     WhenFileDialog(saved)
                     Item(main, "SaveODFileAToolStripMenuItem").PerformClick()
                     Assert.True(Validates(Cell(main.ActiveMdiChild, 4, 67), "0x0200"))
                     WhenFileDialog(saved)
                     Item(main, "UseODFileToolStripMenuItem").PerformClick()
                     Application.DoEvents()
                     Assert.Equal(256UI, main.OD4Mfg(0, 67).Value4Integer)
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
        Dim data(n - 1)() As Byte
        For i As Integer = 0 To n - 1
            data(i) = {1, 2, 3, 4, 5, 6, 7, 8}
        Next
        GetType(frmPCUtility).GetMethod("CanCtrl1_Receive_CANBUS_Frames", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main,
            New Object() {CUShort(n), ids, New Boolean(n - 1) {}, Enumerable.Repeat(CByte(8), n).ToArray(), data, New UInteger(n - 1) {}})
    End Sub

    <Fact>
    Public Sub MonitorCanTracesEachDeviceInItsProtocolColumnsAndPauses()
        Dim main = StartWith(1, 2)
        Try
            OnUI(Sub()
                     Item(main, "MonitorRegsToolStripMenuItem").PerformClick()
                     Application.DoEvents()
                     Dim monitor = main.ActiveMdiChild
                     Dim tabs = Find(Of TabControl)(monitor, "tabMonitor")
                     Assert.Equal(2, tabs.TabCount)
                     Dim labels = Function(page As Integer, table As Integer) tabs.TabPages(page).Controls.OfType(Of TableLayoutPanel)().ElementAt(table).Controls.OfType(Of Label)().Select(Function(l) l.Text).ToList()
                     Assert.Equal({"TR", "PGN", "Pri"}, labels(1, 0).Take(3))
                     Receive(main, &H58FEF100UI)
                     Assert.Contains("65265", labels(1, 1))
                     Dim pause = tabs.ContextMenuStrip.Items(0)
                     pause.PerformClick()
                     Assert.Equal("Resume", pause.Text)
                     Receive(main, &H58FECA00UI)
                     Assert.DoesNotContain("65226", labels(0, 1))
                     pause.PerformClick()
                     Assert.Equal("Pause", pause.Text)
                     Receive(main, &H58FEF200UI)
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
                     Item(main, "DebugToolStripMenuItem").PerformClick()
                     Application.DoEvents()
                     Dim dbg = main.ActiveMdiChild
                     Assert.Equal("Debug", dbg.GetType().Name)
                     Assert.Contains("Debug(5):    Hex:  012C", dbg.Controls(0).Text)
                     Dim shown = main.MdiChildren.Where(Function(f) f.Visible).ToList()
                     Item(main, "VerticalTitleToolStripMenuItem").PerformClick()
                     Assert.Equal(1, shown.Select(Function(f) f.Top).Distinct().Count())
                     Assert.Equal(shown.Count, shown.Select(Function(f) f.Left).Distinct().Count())
                     Item(main, "HorizontlTitleToolStripMenuItem").PerformClick()
                     Assert.Equal(1, shown.Select(Function(f) f.Left).Distinct().Count())
                     Assert.Equal(shown.Count, shown.Select(Function(f) f.Top).Distinct().Count())
                     ' Cascade steps each window down and right (Mono starts again at the corner when
                     ' the client area is full), all of one size.
                     Item(main, "CascadeToolStripMenuItem").PerformClick()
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
                     Item(main, "AboutToolStripMenuItem").PerformClick()
                     Assert.StartsWith("About ", seen)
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
        File.WriteAllText(Path.Combine(bin, "hh.exe"), "#!/bin/sh" & vbLf & "PATH=${PATH#*:} hh.exe ""$@"" >>" & out & " 2>&1" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "hh.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & pathVar)
        Dim help = Function(expect As String) As String
                       OnUI(Sub() Item(main, "HelpMeToolStripMenuItem").PerformClick())
                       Dim until As Date = Now.AddSeconds(5)
                       Do Until (File.Exists(out) AndAlso File.ReadAllText(out).Contains(expect)) OrElse Now > until
                           Threading.Thread.Sleep(50)
                       Loop
                       Return If(File.Exists(out), File.ReadAllText(out), "")
                   End Function
        Try
            Assert.Contains("opening " & Path.Combine(Environment.CurrentDirectory, "CANBUS_Simulator.chm"), help("opening"))
            ' Shell does not wait for the viewer: a missing file shows only in the viewer's output.
            File.Delete("CANBUS_Simulator.chm")
            Assert.Contains("help file not found: CANBUS_Simulator.chm", help("not found"))
        Finally
            Environment.SetEnvironmentVariable("PATH", pathVar)
            CloseProgram(main)
        End Try
    End Sub
End Class
