''' <summary>
''' Shows one table of traced CAN frames per configured device, each on its own tab page, with a
''' 15-column NoProtocol, 20-column J1939 or 18-column CANOpen layout chosen from the owning
''' frmPCUtility's configuration. initialize_me builds a title panel and a scrolling data panel per
''' device, then replays the frames frmPCUtility already holds. updateDataDisplay either appends
''' label rows for frame indexes not yet shown or rewrites an existing row's labels from the same
''' shared trace arrays. The _ThreadSafe wrappers send each control access through Me.Invoke when
''' called off the UI thread. index_old and FixedDataLabelArray carry the per-device row state, and
''' removeData resets both before rebuilding.
''' </summary>
Public Class frmMonitorReg
    ''' <summary>
    ''' Owning form, passed to the constructor; its ConFigDevice supplies the device count, the
    ''' protocol that picks the column layout, and the TPDO/RPDO lists used to name CANOpen objects.
    ''' </summary>
    Private myParant As frmPCUtility
    ''' <summary>
    ''' One fixed single-row header panel per device, indexes 0 to 3, so initialize_me can handle at
    ''' most four devices.
    ''' </summary>
    Private tblLayoutPanelTitle(3) As TableLayoutPanel
    ''' <summary>
    ''' One scrolling data panel per device, placed under that device's title panel;
    ''' updateDataDisplay grows its rows and removeData disposes and replaces it.
    ''' </summary>
    Private tblLayoutPanelData(3) As TableLayoutPanel
    ''' <summary>
    ''' Header labels indexed (column, device); 20 columns cover the widest layout, J1939, and
    ''' narrower layouts leave the upper column slots unused.
    ''' </summary>
    Private lblCell_Title(19, 3) As Label
    ''' <summary>
    ''' Toggled by the context-menu item; while True, updateDataDisplay returns at once, so the rows
    ''' keep whatever they last showed.
    ''' </summary>
    Private Pause As Boolean = False
    ''' <summary>
    ''' Per device, a jagged entry holding a 2-D label grid indexed (column, row); rows are the last
    ''' dimension, so ReDim Preserve can grow them as new frame indexes arrive.
    ''' </summary>
    Private FixedDataLabelArray(3)(,) As Label
    ''' <summary>
    ''' Per device, the number of data rows already built, which is one past the highest frame index
    ''' shown; a frame index at or above it means new rows, and one below it means an existing row
    ''' to rewrite.
    ''' </summary>
    Private index_old(3) As Integer


    Delegate Sub setTablelayoutPannelSize_Delegate(ByVal TableLayoutPannel As TableLayoutPanel, ByVal Size As System.Drawing.Size)
    ''' <summary>
    ''' Like every wrapper below, it re-enters itself through Me.Invoke when the panel belongs to
    ''' another thread, so the property is set on the UI thread; Invoke blocks until that call
    ''' finishes, and any exception it raises is caught and dropped.
    ''' </summary>
    Private Sub setTablelayoutPannelSize_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel, ByVal Size As System.Drawing.Size)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New setTablelayoutPannelSize_Delegate(AddressOf setTablelayoutPannelSize_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel, Size})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.Size = Size
        End If
    End Sub

    Delegate Function getTablelayoutPannelRowCount_Delegate(ByVal TableLayoutPannel As TableLayoutPanel) As Integer
    ''' <summary>
    ''' Returns the panel's RowCount; if the marshalled Invoke throws, the exception is caught and
    ''' the function falls off its end, so the caller gets Integer's default of 0.
    ''' </summary>
    Private Function getTablelayoutPannelRowCount_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel) As Integer
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New getTablelayoutPannelRowCount_Delegate(AddressOf getTablelayoutPannelRowCount_ThreadSafe)
            Try
                Return Me.Invoke(d, New Object() {TableLayoutPannel})
            Catch ex As Exception
            End Try
        Else
            Return TableLayoutPannel.RowCount
        End If
    End Function

    Delegate Sub setTablelayoutPannelRowCount_Delegate(ByVal TableLayoutPannel As TableLayoutPanel, ByVal RowCount As Integer)
    ''' <summary>
    ''' Writes RowCount on the UI thread; updateDataDisplay pairs it with a read of the current
    ''' count to add one row at a time.
    ''' </summary>
    Private Sub setTablelayoutPannelRowCount_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel, ByVal RowCount As Integer)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New setTablelayoutPannelRowCount_Delegate(AddressOf setTablelayoutPannelRowCount_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel, RowCount})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.RowCount = RowCount
        End If
    End Sub

    Delegate Sub addRowStylesTablelayoutPannel_Delegate(ByVal TableLayoutPannel As TableLayoutPanel, ByVal RowStyle As RowStyle)
    ''' <summary>
    ''' Appends a RowStyle so the row just added by a RowCount increase gets the same fixed height
    ''' as the template row.
    ''' </summary>
    Private Sub addRowStylesTablelayoutPannel_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel, ByVal RowStyle As RowStyle)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New addRowStylesTablelayoutPannel_Delegate(AddressOf addRowStylesTablelayoutPannel_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel, RowStyle})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.RowStyles.Add(RowStyle)
        End If
    End Sub

    Delegate Sub addControlTablelayoutPannel_Delegate(ByVal TableLayoutPannel As TableLayoutPanel, ByVal Label As Label, ByVal j As Integer, ByVal i As Integer)
    ''' <summary>
    ''' Places the label in column j, row i of the panel; the argument order is (column, row),
    ''' matching TableLayoutPanel.Controls.Add.
    ''' </summary>
    Private Sub addControlTablelayoutPannel_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel, ByVal Label As Label, ByVal j As Integer, ByVal i As Integer)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New addControlTablelayoutPannel_Delegate(AddressOf addControlTablelayoutPannel_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel, Label, j, i})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.Controls.Add(Label, j, i)
        End If
    End Sub

    Delegate Sub setVisibleTablelayoutPannel_Delegate(ByVal TableLayoutPannel As TableLayoutPanel, ByVal visible As Boolean)
    Private Sub setVisibleTablelayoutPannel_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel, ByVal visible As Boolean)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New setVisibleTablelayoutPannel_Delegate(AddressOf setVisibleTablelayoutPannel_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel, visible})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.Visible = visible
        End If
    End Sub

    Delegate Sub setLabelText_Delegate(ByVal Label As Label, ByVal Text As String)
    ''' <summary>
    ''' Replaces a label's text on the UI thread; the update path of updateDataDisplay routes every
    ''' cell write through here.
    ''' </summary>
    Private Sub setLabelText_ThreadSafe(ByVal Label As Label, ByVal Text As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Label.InvokeRequired Then
            Dim d As New setLabelText_Delegate(AddressOf setLabelText_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {Label, Text})
            Catch ex As Exception
            End Try
        Else
            Label.Text = Text
        End If
    End Sub

    Delegate Function getLabelText_Delegate(ByVal Label As Object) As String
    ''' <summary>
    ''' Reads a label's text on the UI thread; on a failed Invoke the function ends without a
    ''' Return, so it yields Nothing.
    ''' </summary>
    Private Function getLabelText_ThreadSafe(ByVal Label As Label) As String
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Label.InvokeRequired Then
            Dim d As New getLabelText_Delegate(AddressOf getLabelText_ThreadSafe)
            Try
                Return Me.Invoke(d, New Object() {Label})
            Catch ex As Exception
            End Try
        Else
            Return Label.Text
        End If
    End Function

    Delegate Sub tablelayoutPannelSuspendLayout_Delegate(ByVal TableLayoutPannel As TableLayoutPanel)
    ''' <summary>
    ''' Called once at the start of updateDataDisplay so the many row and label additions cause a
    ''' single layout pass instead of one per change.
    ''' </summary>
    Private Sub tablelayoutPannelSuspendLayout_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New tablelayoutPannelSuspendLayout_Delegate(AddressOf tablelayoutPannelSuspendLayout_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.SuspendLayout()
        End If
    End Sub

    Delegate Sub tablelayoutPannelResumeLayout_Delegate(ByVal TableLayoutPannel As TableLayoutPanel)
    ''' <summary>
    ''' Balances the suspend at the end of updateDataDisplay; the early exits there happen before
    ''' the suspend, so the two stay paired on those paths.
    ''' </summary>
    Private Sub tablelayoutPannelResumeLayout_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New tablelayoutPannelResumeLayout_Delegate(AddressOf tablelayoutPannelResumeLayout_ThreadSafe)
            Try
                Me.Invoke(d, New Object() {TableLayoutPannel})
            Catch ex As Exception
            End Try
        Else
            TableLayoutPannel.ResumeLayout()
        End If
    End Sub

    Delegate Function tablelayoutPanelGetRowStyle(ByVal TableLayoutPannel As TableLayoutPanel) As RowStyle
    ''' <summary>
    ''' Returns the first row style, which updateDataDisplay copies for every new row; this assumes
    ''' the data panel has at least one RowStyle, which initialize_me adds.
    ''' </summary>
    Private Function tablelayoutPannelGetRowStyle_ThreadSafe(ByVal TableLayoutPannel As TableLayoutPanel) As RowStyle
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If TableLayoutPannel.InvokeRequired Then
            Dim d As New tablelayoutPanelGetRowStyle(AddressOf tablelayoutPannelGetRowStyle_ThreadSafe)
            Try
                Return Me.Invoke(d, New Object() {TableLayoutPannel})
            Catch ex As Exception
            End Try
        Else
            Return TableLayoutPannel.RowStyles(0)
        End If
    End Function

    ''' <summary>
    ''' Stores the owner and gives each device an empty row state: index_old of zero and a label
    ''' grid of 20 columns by one row, so the first ReDim Preserve in updateDataDisplay has an array
    ''' to extend.
    ''' </summary>
    Sub New(ByVal frm As frmPCUtility)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.myParant = frm
        index_old = {0, 0, 0, 0}
        FixedDataLabelArray(0) = New Label(19, 0) {}
        FixedDataLabelArray(1) = New Label(19, 0) {}
        FixedDataLabelArray(2) = New Label(19, 0) {}
        FixedDataLabelArray(3) = New Label(19, 0) {}
    End Sub

    ''' <summary>
    ''' Builds the tables on Load rather than in the constructor, so the tab pages from
    ''' InitializeComponent exist and the stored trace can be replayed into them.
    ''' </summary>
    Private Sub frmMonitorReg_Load(sender As Object, e As EventArgs) Handles Me.Load
        initialize_me()

    End Sub

    ''' <summary>
    ''' For each device, builds the title and data panels for the configured protocol, adds them to
    ''' that device's tab page, then redraws any frames already stored. It assumes tabMonitor has a
    ''' page for every device and that index_old and FixedDataLabelArray are reset, as the
    ''' constructor and removeData leave them.
    ''' </summary>
    Private Sub initialize_me() 'Be cautious !!
        ' Init Form control
        For i = 0 To myParant.ConFigDevice.DeviceQty - 1 'Be cautious !!
            tblLayoutPanelTitle(i) = New TableLayoutPanel
            tblLayoutPanelData(i) = New TableLayoutPanel

            If myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.NoProtocol Then
                ' Fifteen headings; their order fixes the column numbers that updateDataDisplay
                ' reads and writes, so the trace array columns must match it.
                Dim tmpTitle() As String = {"Trace", "CAN ID", "DLC", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "Rtr", "TimeStamp(S)", "TimeDelta", "Count"}

                For ii = 0 To 14
                    lblCell_Title(ii, i) = New Label
                    lblCell_Title(ii, i).AutoSize = True
                    lblCell_Title(ii, i).Dock = DockStyle.Fill
                    ' The integer expression converts implicitly to a string and numbers the
                    ' labels across devices: device 1, column 2 gives 15*1+2 = 17, so the name is
                    ' "17".
                    lblCell_Title(ii, i).Name = 0 + 15 * i + ii
                    lblCell_Title(ii, i).Text = tmpTitle(ii)
                    lblCell_Title(ii, i).TextAlign = ContentAlignment.MiddleCenter
                Next

                ' Layout is suspended while the 15 column styles and labels are added, so the
                ' header is arranged once at ResumeLayout.
                tblLayoutPanelTitle(i).SuspendLayout()
                ' Docking to the top puts the header above the data panel and makes it span the
                ' tab page's width.
                tblLayoutPanelTitle(i).Dock = DockStyle.Top
                tblLayoutPanelTitle(i).RowCount = 1
                tblLayoutPanelTitle(i).RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                tblLayoutPanelTitle(i).Size = New Size(782, 20)
                tblLayoutPanelTitle(i).CellBorderStyle = TableLayoutPanelCellBorderStyle.Outset
                ' The title panel mixes fixed widths with eight 12.5% columns; the percent columns
                ' share what the fixed ones leave. With a 782 width, 782 minus
                ' (50+80+35+40+100+80+80 = 465) is 317, about 39.6 each before borders, close to
                ' the data panel's fixed 34.8.
                tblLayoutPanelTitle(i).ColumnCount = 15
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 80.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 40.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 80.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 80.0!))

                For ii = 0 To 14
                    Me.tblLayoutPanelTitle(i).Controls.Add(Me.lblCell_Title(ii, i), ii, 0)
                Next

                tblLayoutPanelTitle(i).ResumeLayout()
                ' The header goes onto the tab page with the device's index, so device i's table
                ' appears on page i.
                tabMonitor.TabPages(i).Controls.Add(Me.tblLayoutPanelTitle(i))

                ' AutoScroll makes the data panel scroll once its row count passes the height
                ' updateDataDisplay caps it at.
                tblLayoutPanelData(i).AutoScroll = True
                tblLayoutPanelData(i).CellBorderStyle = TableLayoutPanelCellBorderStyle.Outset
                tblLayoutPanelData(i).ColumnCount = 15
                ' The data columns are all fixed widths tuned to sit under the header cells; the
                ' final 59 is narrower than the header's 80 because the right padding takes the
                ' scroll bar's width.
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 80.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 34.8!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 40.0!)) 'Check Overlap: 34.8*8=278.4
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 80.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 59.0!))

                ' Places the data panel's top at the bottom edge of the header, using the header's
                ' size (20 high) as set above.
                tblLayoutPanelData(i).Location = New Point(tblLayoutPanelTitle(i).Location.X, tblLayoutPanelTitle(i).Location.Y + tblLayoutPanelTitle(i).Height)
                ' Right padding of one scroll bar width keeps the last column clear of the
                ' vertical scroll bar when it appears.
                tblLayoutPanelData(i).Padding = New Padding(0, 0, SystemInformation.VerticalScrollBarWidth, 0)

                ' The panel starts with one 20-pixel row; that row's style is the template
                ' updateDataDisplay copies for every row it adds.
                tblLayoutPanelData(i).RowCount = 1
                tblLayoutPanelData(i).RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
                ' Initial height 24; updateDataDisplay resizes it as rows are added.
                tblLayoutPanelData(i).Size = New Size(782, 24)
                tabMonitor.TabPages(i).Controls.Add(Me.tblLayoutPanelData(i))
                'Double Buffered 
                tblLayoutPanelData(i).GetType().GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).SetValue(tblLayoutPanelData(i), True, Nothing)

                ' Replays frames stored before this form existed: an index list 0 to n-1 is passed
                ' with n frames, so updateDataDisplay builds every row in one call. For n = 3 the
                ' index array is {0, 1, 2}.
                If frmPCUtility.index4MyFixedTraceDataNoProtocol(i) > 0 Then
                    Dim index(frmPCUtility.index4MyFixedTraceDataNoProtocol(i) - 1) As Integer
                    For ii = 0 To frmPCUtility.index4MyFixedTraceDataNoProtocol(i) - 1
                        index(ii) = ii
                    Next
                    updateDataDisplay(i, frmPCUtility.index4MyFixedTraceDataNoProtocol(i), index)
                End If
            ElseIf myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.J1939 Then
                ' J1939 layout with 20 headings; the column positions set here are the ones the
                ' J1939 branches of updateDataDisplay use.
                Dim tmpTitle() As String = {"TR", "PGN", "Pri", "Res", "Pg", "PF", "PS", "SA", "DLC", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "TStamp", "TDelta", "Count"}

                For ii = 0 To 19
                    lblCell_Title(ii, i) = New Label
                    lblCell_Title(ii, i).AutoSize = True
                    lblCell_Title(ii, i).Dock = DockStyle.Fill
                    lblCell_Title(ii, i).Name = 0 + 20 * i + ii
                    lblCell_Title(ii, i).Text = tmpTitle(ii)
                    lblCell_Title(ii, i).TextAlign = ContentAlignment.MiddleCenter
                Next

                tblLayoutPanelTitle(i).SuspendLayout()
                tblLayoutPanelTitle(i).Dock = DockStyle.Top
                tblLayoutPanelTitle(i).RowCount = 1
                tblLayoutPanelTitle(i).RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                tblLayoutPanelTitle(i).Size = New Size(782, 20)
                tblLayoutPanelTitle(i).CellBorderStyle = TableLayoutPanelCellBorderStyle.Outset
                ' Eight 12.5% data-byte columns sit between nine fixed columns before them and
                ' three after, the same pattern as the NoProtocol header.
                tblLayoutPanelTitle(i).ColumnCount = 20
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 70.0!))

                For ii = 0 To 19
                    Me.tblLayoutPanelTitle(i).Controls.Add(Me.lblCell_Title(ii, i), ii, 0)
                Next

                tblLayoutPanelTitle(i).ResumeLayout()
                tabMonitor.TabPages(i).Controls.Add(Me.tblLayoutPanelTitle(i))

                tblLayoutPanelData(i).AutoScroll = True
                tblLayoutPanelData(i).CellBorderStyle = TableLayoutPanelCellBorderStyle.Outset
                ' Matching data-panel widths; the eight byte columns here are fixed at 33 each, in
                ' the space the header's percent columns take up.
                tblLayoutPanelData(i).ColumnCount = 20
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 33.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 56.0!))

                tblLayoutPanelData(i).Location = New Point(tblLayoutPanelTitle(i).Location.X, tblLayoutPanelTitle(i).Location.Y + tblLayoutPanelTitle(i).Height)
                tblLayoutPanelData(i).Padding = New Padding(0, 0, SystemInformation.VerticalScrollBarWidth, 0)

                tblLayoutPanelData(i).RowCount = 1
                tblLayoutPanelData(i).RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
                tblLayoutPanelData(i).Size = New Size(782, 24)
                tabMonitor.TabPages(i).Controls.Add(Me.tblLayoutPanelData(i))
                'Double Buffered 
                tblLayoutPanelData(i).GetType().GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).SetValue(tblLayoutPanelData(i), True, Nothing)

                ' Same replay as the NoProtocol branch, but driven by the J1939 stored-frame
                ' count.
                If frmPCUtility.index4MyFixedTraceDataJ1939(i) > 0 Then
                    Dim index(frmPCUtility.index4MyFixedTraceDataJ1939(i) - 1) As Integer
                    For ii = 0 To frmPCUtility.index4MyFixedTraceDataJ1939(i) - 1
                        index(ii) = ii
                    Next
                    updateDataDisplay(i, frmPCUtility.index4MyFixedTraceDataJ1939(i), index)
                End If
            Else 'CANOpen Protocol
                ' Any protocol that is neither NoProtocol nor J1939 gets this 18-column CANOpen
                ' layout.
                Dim tmpTitle() As String = {"TR", "Obj", "Node", "CS/St", "COBID", "DLC", "D1", "D2", "D3", "D4", "D5", "D6", "D7", "D8", "Rtr", "TStamp", "TDelta", "Count"}

                For ii = 0 To 17
                    lblCell_Title(ii, i) = New Label
                    lblCell_Title(ii, i).AutoSize = True
                    lblCell_Title(ii, i).Dock = DockStyle.Fill
                    lblCell_Title(ii, i).Name = 0 + 18 * i + ii
                    lblCell_Title(ii, i).Text = tmpTitle(ii)
                    lblCell_Title(ii, i).TextAlign = ContentAlignment.MiddleCenter
                Next

                tblLayoutPanelTitle(i).SuspendLayout()
                tblLayoutPanelTitle(i).Dock = DockStyle.Top
                tblLayoutPanelTitle(i).RowCount = 1
                tblLayoutPanelTitle(i).RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                tblLayoutPanelTitle(i).Size = New Size(782, 20)
                tblLayoutPanelTitle(i).CellBorderStyle = TableLayoutPanelCellBorderStyle.Outset
                ' Six fixed columns, eight 12.5% byte columns, then four fixed columns, mirrored
                ' by the data panel below with fixed 35.2 byte widths.
                tblLayoutPanelTitle(i).ColumnCount = 18
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 45.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 42.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 48.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 48.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelTitle(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 70.0!))

                For ii = 0 To 17
                    Me.tblLayoutPanelTitle(i).Controls.Add(Me.lblCell_Title(ii, i), ii, 0)
                Next

                tblLayoutPanelTitle(i).ResumeLayout()
                tabMonitor.TabPages(i).Controls.Add(Me.tblLayoutPanelTitle(i))

                tblLayoutPanelData(i).AutoScroll = True
                tblLayoutPanelData(i).CellBorderStyle = TableLayoutPanelCellBorderStyle.Outset
                tblLayoutPanelData(i).ColumnCount = 18
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 28.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 45.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 42.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 48.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 48.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.2!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 35.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 55.0!))
                tblLayoutPanelData(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 49.0!))

                tblLayoutPanelData(i).Location = New Point(tblLayoutPanelTitle(i).Location.X, tblLayoutPanelTitle(i).Location.Y + tblLayoutPanelTitle(i).Height)
                tblLayoutPanelData(i).Padding = New Padding(0, 0, SystemInformation.VerticalScrollBarWidth, 0)

                tblLayoutPanelData(i).RowCount = 1
                tblLayoutPanelData(i).RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
                tblLayoutPanelData(i).Size = New Size(782, 24)
                tabMonitor.TabPages(i).Controls.Add(Me.tblLayoutPanelData(i))
                'Double Buffered 
                tblLayoutPanelData(i).GetType().GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).SetValue(tblLayoutPanelData(i), True, Nothing)

                ' Replays stored CANOpen frames in the same way as the other two protocols.
                If frmPCUtility.index4MyFixedTraceDataCANOpen(i) > 0 Then
                    Dim index(frmPCUtility.index4MyFixedTraceDataCANOpen(i) - 1) As Integer
                    For ii = 0 To frmPCUtility.index4MyFixedTraceDataCANOpen(i) - 1
                        index(ii) = ii
                    Next
                    updateDataDisplay(i, frmPCUtility.index4MyFixedTraceDataCANOpen(i), index)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws FrameQty frames of one device, taking their row numbers from index(0) to
    ''' index(FrameQty-1) and their values from frmPCUtility's shared trace array for the configured
    ''' protocol. A row number at or above index_old adds rows up to it; a lower one rewrites that
    ''' row's labels. index must hold at least FrameQty entries. With FrameQty 0 the loop bound is
    ''' -1, so nothing changes apart from the suspend/resume pair.
    ''' </summary>
    Public Sub updateDataDisplay(ByVal DeviceNo As Integer, ByVal FrameQty As UInt16, ByVal index() As Integer)
        ' Returns before any layout change or index_old update when either shared frmPCUtility
        ' flag is set or this form is paused, so a skipped frame only appears if its index is
        ' passed in a later call.
        If frmPCUtility.Main_Start_caused_Pause_Display = True Then
            Exit Sub
        ElseIf frmPCUtility.IamCloseingApp = True Then
            Exit Sub
        ElseIf Pause = True Then
            Exit Sub
        End If
        'Do not set control inside a thread
        tablelayoutPannelSuspendLayout_ThreadSafe(tblLayoutPanelData(DeviceNo))
        ' Read once per call; each new row copies its SizeType and Height, so every data row keeps
        ' the 20-pixel absolute height set in initialize_me.
        Dim RowStyplele As RowStyle = tablelayoutPannelGetRowStyle_ThreadSafe(tblLayoutPanelData(DeviceNo))

        For j As Integer = 0 To FrameQty - 1
            Dim element As Integer = index(j)
            Dim Is_Row_Exist As Boolean = False

            If Is_Row_Exist = False Then 'Create row
                ' The panel grows with the highest row index shown: 22 pixels per row plus two
                ' rows' worth, capped at tabDevice1's height minus the first header's height minus
                ' 4, after which AutoScroll takes over.
                If element >= index_old(DeviceNo) Then
                    ' With tabDevice1 300 high and a 20-pixel header the cap is 276: element 3
                    ' gives 22*5 = 110, below the cap, so the height is 110; element 12 gives
                    ' 22*14 = 308, so the height is set to 276.
                    If (22 * (element + 2) + 0) < (tabDevice1.Size.Height - tblLayoutPanelTitle(0).Size.Height - 4) Then
                        setTablelayoutPannelSize_ThreadSafe(tblLayoutPanelData(DeviceNo), New Size(782, (22 * (element + 2) + 0) - 0))
                    Else
                        setTablelayoutPannelSize_ThreadSafe(tblLayoutPanelData(DeviceNo), New Size(782, tabDevice1.Size.Height - tblLayoutPanelTitle(0).Size.Height - 4))
                    End If
                End If
            End If

            ' New-row path: builds every missing row from index_old through element, so a jump
            ' fills the gap; with index_old 2 and element 5, rows 2, 3 and 4 get blank labels and
            ' row 5 gets text.
            If element >= index_old(DeviceNo) Then 'new row
                ' Preserve may only change the last dimension, which is the row here; the
                ' 20-column first dimension stays fixed for all protocols.
                ReDim Preserve FixedDataLabelArray(DeviceNo)(19, element)
                For it As Integer = index_old(DeviceNo) To element
                    Dim rowQty = getTablelayoutPannelRowCount_ThreadSafe(tblLayoutPanelData(DeviceNo))
                    ' Each built row raises RowCount by one and adds a copy of the template style;
                    ' after three new rows on a fresh panel, RowCount goes from 1 to 4.
                    setTablelayoutPannelRowCount_ThreadSafe(tblLayoutPanelData(DeviceNo), rowQty + 1)
                    addRowStylesTablelayoutPannel_ThreadSafe(tblLayoutPanelData(DeviceNo), New RowStyle(RowStyplele.SizeType, RowStyplele.Height))
                    For ii As Integer = 0 To 19
                        ' Limits the columns to 15 for NoProtocol and 18 for CANOpen; J1939 runs
                        ' all 20.
                        If myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.NoProtocol Then
                            If ii > 14 Then Exit For
                        ElseIf myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.CANOpen AndAlso ii > 17 Then
                            Exit For
                        End If
                        FixedDataLabelArray(DeviceNo)(ii, it) = New Label
                        ' The width comes from the data panel's column style and converts to an
                        ' integer, so 34.8 becomes 35; the row height is fixed at 20.
                        FixedDataLabelArray(DeviceNo)(ii, it).Size = New Size(tblLayoutPanelData(DeviceNo).ColumnStyles(ii).Width, 20)
                        FixedDataLabelArray(DeviceNo)(ii, it).Dock = DockStyle.Left
                        FixedDataLabelArray(DeviceNo)(ii, it).TextAlign = ContentAlignment.TopLeft
                        ' Only the row for element gets text; gap rows built in the same pass stay
                        ' blank until a later call passes their index.
                        If it = element Then
                            If myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.NoProtocol Then
                                Select Case ii
                                    Case 0 'TR
                                        ' Column 0 holds the direction: 0 shows "RX", anything
                                        ' else "TX".
                                        If frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it) = 0 Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "RX"
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "TX"
                                        End If
                                    Case 1 'FunCode
                                        ' The identifier is masked to its low 29 bits and shown in
                                        ' hex, and an "x" is appended when bit 30 is set:
                                        ' &H40000123 becomes "123", then "123x".
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = (frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it) And &H1FFFFFFF).ToString("X")
                                        If (frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it) And &H40000000) = &H40000000 Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = FixedDataLabelArray(DeviceNo)(ii, it).Text + "x"
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = FixedDataLabelArray(DeviceNo)(ii, it).Text
                                        End If
                                    Case 2 'DLC
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it))
                                    Case 3 To 10 'D1-D8
                                        ' Data columns past the frame's DLC in column 2 are left
                                        ' blank: DLC 3 shows D1 to D3 (columns 3 to 5) and blanks
                                        ' columns 6 to 10.
                                        If ii >= 3 + frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(2, it) Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it).ToString("X2")
                                        End If
                                    Case 11 'Rtr
                                        If frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it) = 0 Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "No"
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "Yes"
                                        End If
                                    Case 12 To 13 'TimeStamp(S)TimeDelta
                                        ' Time values are scaled by 0.000125 to seconds and shown
                                        ' with four decimals: a raw 8000 gives 1.0 and displays
                                        ' "1.0000".
                                        Dim sngTmp As Single = frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it) * 0.000125
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = (sngTmp).ToString("F4")
                                    Case 14 'Count
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, it))
                                End Select
                                ' The last NoProtocol column is added here and the loop ends, so
                                ' the shared add after this block does not run for it and no label
                                ' is added twice.
                                If ii = 14 Then
                                    addControlTablelayoutPannel_ThreadSafe(tblLayoutPanelData(DeviceNo), FixedDataLabelArray(DeviceNo)(ii, it), ii, it)
                                    Exit For
                                End If
                            ElseIf myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.J1939 Then
                                Select Case ii
                                    Case 0 'TR
                                        If frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it) = 0 Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "RX"
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "TX"
                                        End If
                                    Case 1 'PGN
                                        ' PGN is shown in decimal; Pri, Res and Pg below also use
                                        ' decimal, while PF, PS and SA use two-digit hex.
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it).ToString("D")
                                    Case 2 'Pri
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it))
                                    Case 3 'Res
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it))
                                    Case 4 'Pg
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it))
                                    Case 5 'PF
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it).ToString("X2")
                                    Case 6 'PS
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it).ToString("X2")
                                    Case 7 'SA
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it).ToString("X2")
                                    Case 8 'DLC
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it))
                                    Case 9 To 16 'D1-D8
                                        ' J1939 data bytes start at column 9 and use the DLC from
                                        ' column 8; DLC 2 shows columns 9 and 10 and blanks 11 to
                                        ' 16.
                                        If ii >= 9 + frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(8, it) Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it).ToString("X2")
                                        End If
                                    Case 17 To 18 'TimeStamp(S)TimeDelta
                                        Dim sngTmp As Single = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it) * 0.000125
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = (sngTmp).ToString("F4")
                                    Case 19 'Count
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, it))
                                End Select
                            Else 'CANOpen
                                Select Case ii
                                    Case 0 'TR
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 0 Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "RX"
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "TX"
                                        End If
                                    Case 1 'Obj
                                        ' The object code in column 1 and the node in column 2
                                        ' decide the name: codes 0, 1 and 2 name NMT, SYNC or
                                        ' TStamp only with node 0 (code 1 with a nonzero node is
                                        ' "Emgy"), and codes 11, 12 and 14 name TSDO, RSDO or
                                        ' HBeat only with a nonzero node.
                                        Select Case frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it)
                                            Case 0
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) = 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "NMT"
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "Unknown"
                                                End If
                                            Case 1
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) = 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "SYNC"
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "Emgy"
                                                End If
                                            Case 2
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) = 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "TStamp"
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "Unknown"
                                                End If
                                            Case 11
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) <> 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "TSDO"
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "Unknown"
                                                End If
                                            Case 12
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) <> 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "RSDO"
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "Unknown"
                                                End If
                                            Case 14
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) <> 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "HBeat"
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = "Unknown"
                                                End If
                                            Case Else
                                                ' Other codes are named by looking up the COB-ID in
                                                ' column 4 in the device's TPDO list and then its
                                                ' RPDO list; a match at list position 1 gives
                                                ' "TPDO2". A COB-ID in both lists ends up as the
                                                ' RPDO name because that loop runs second; with no
                                                ' match the new label stays empty.
                                                For idx As Integer = 0 To myParant.ConFigDevice.TPDOQty(DeviceNo) - 1
                                                    If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(4, it) = myParant.ConFigDevice.TPDO(DeviceNo, idx) Then
                                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = "TPDO" & idx + 1
                                                        Exit For
                                                    End If
                                                Next
                                                For idx As Integer = 0 To myParant.ConFigDevice.RPDOQty(DeviceNo) - 1
                                                    If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(4, it) = myParant.ConFigDevice.RPDO(DeviceNo, idx) Then
                                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = "RPDO" & idx + 1
                                                        Exit For
                                                    End If
                                                Next
                                        End Select
                                    Case 2 'Node
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it).ToString("X2")
                                    Case 3 'CS_ST
                                        ' The CS/St column depends on the object: for NMT (object
                                        ' 0, node 0) it names the command byte, for heartbeat
                                        ' (object &HE, nonzero node) it names the state byte, and
                                        ' unlisted values show blank.
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, it) = 0 AndAlso frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) = 0 Then 'NMT
                                            If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 1 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "Start"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 2 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "Stop"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = &H80 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "PreOp"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = &H81 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "APP RST"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = &H82 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "Com RST"
                                            Else
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                            End If
                                        ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, it) = &HE AndAlso frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) <> 0 Then 'HeartBeat
                                            If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 0 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "BootUp"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 4 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "Stopped"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 5 Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "OP"
                                            ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = &H7F Then
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = "PreOp"
                                            Else
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                            End If
                                        Else
                                            ' For object &HB or &HC with a nonzero node, the same
                                            ' objects named TSDO and RSDO above, the raw byte is
                                            ' shown in two-digit hex; every other object leaves
                                            ' this column blank.
                                            If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, it) = &HB OrElse frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, it) = &HC Then  'RSDO or TSDO
                                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, it) <> 0 Then
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it).ToString("X2")
                                                Else
                                                    FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                                End If
                                            Else
                                                FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                            End If
                                        End If
                                    Case 4 'ID
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it).ToString("X")
                                    Case 5 'DLC
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it))
                                    Case 6 To 13 'D1~D8
                                        ' CANOpen data bytes start at column 6 and use the DLC
                                        ' from column 5.
                                        If ii >= 6 + frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(5, it) Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = ""
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it).ToString("X2")
                                        End If
                                    Case 14 'Rtr
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) = 0 Then
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "No"
                                        Else
                                            FixedDataLabelArray(DeviceNo)(ii, it).Text = "Yes"
                                        End If
                                    Case 15 To 16 'TimeStamp(S)TimeDelta
                                        Dim sngTmp As Single = frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it) * 0.000125
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = (sngTmp).ToString("F4")
                                    Case 17 'Count
                                        FixedDataLabelArray(DeviceNo)(ii, it).Text = Convert.ToString(frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, it))
                                End Select
                                ' The last CANOpen column is added here and the loop ends, so it
                                ' is not added again by the shared add below.
                                If ii = 17 Then
                                    addControlTablelayoutPannel_ThreadSafe(tblLayoutPanelData(DeviceNo), FixedDataLabelArray(DeviceNo)(ii, it), ii, it)
                                    Exit For
                                End If
                            End If
                        End If
                        ' Adds every J1939 column, every column of a gap row, and all but the last
                        ' column of a filled NoProtocol or CANOpen row.
                        addControlTablelayoutPannel_ThreadSafe(tblLayoutPanelData(DeviceNo), FixedDataLabelArray(DeviceNo)(ii, it), ii, it) 'Can be put into TL thread
                    Next
                Next
                ' Records that rows 0 to element now exist; element 5 sets index_old to 6, so a
                ' later index of 5 or lower takes the rewrite path.
                index_old(DeviceNo) = element + 1
            Else
                ' Rewrite path: the row's labels already exist because element is below index_old,
                ' so only their text is replaced through setLabelText_ThreadSafe, column by column
                ' with the same rules as row creation.
                Dim startQty As Integer = 0
                'Function Rill in text
                For ii As Integer = startQty To 19
                    If myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.NoProtocol Then
                        Select Case ii
                            Case 0 'TR
                                If frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element) = 0 Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "RX")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "TX")
                                End If
                            Case 1 'FunCode
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), (frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element) And &H1FFFFFFF).ToString("X"))
                                If (frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element) And &H40000000) = &H40000000 Then
                                    ' The hex identifier is written first, then read back from the
                                    ' label and rewritten with "x", which costs two extra
                                    ' marshalled calls when bit 30 is set.
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), getLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element)) + "x")
                                End If
                            Case 2 'DLC
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element)))
                            Case 3 To 10 'D1-D8
                                If ii >= 3 + frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(2, element) Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element).ToString("X2"))
                                End If
                            Case 11 'Rtr
                                If frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element) = 0 Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "No")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Yes")
                                End If
                            Case 12 To 13 'TimeStamp(S)TimeDelta
                                Dim sngTmp As Single = frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element) * 0.000125
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), (sngTmp).ToString("F4"))
                            Case 14 'Count
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataNoProtocol(DeviceNo)(ii, element)))
                        End Select
                        ' Stops after column 14, since columns 15 to 19 have no NoProtocol labels
                        ' in this row.
                        If ii = 14 Then Exit For
                    ElseIf myParant.ConFigDevice.Protocol = Device.EnumProtocolObj.J1939 Then
                        Select Case ii
                            Case 0 'TR
                                If frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element) = 0 Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "RX")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "TX")
                                End If
                            Case 1 'PGN
                                ' Convert.ToString renders the PGN in decimal, matching the "D"
                                ' format used when the row was built.
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element)))
                            Case 2 'Pri
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element)))
                            Case 3 'Res
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element)))
                            Case 4 'Pg
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element)))
                            Case 5 'PF
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element).ToString("X2"))
                            Case 6 'PS
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element).ToString("X2"))
                            Case 7 'SA
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element).ToString("X2"))
                            Case 8 'DLC
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element)))
                            Case 9 To 16 'D1-D8
                                If ii >= 9 + frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(8, element) Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element).ToString("X2"))
                                End If
                            Case 17 To 18 'TimeStamp(S)TimeDelta
                                Dim sngTmp As Single = frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element) * 0.000125
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), (sngTmp).ToString("F4"))
                            Case 19 'Count
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataJ1939(DeviceNo)(ii, element)))
                        End Select
                    Else 'CANOpen
                        Select Case ii
                            Case 0 'TR
                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 0 Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "RX")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "TX")
                                End If
                            Case 1 'Obj
                                ' Same naming rules as row creation, but when a code reaches the
                                ' PDO lookup and nothing matches, no write is made and the label
                                ' keeps its previous text.
                                Select Case frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element)
                                    Case 0
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) = 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "NMT")
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Unknown")
                                        End If
                                    Case 1
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) = 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "SYNC")
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Emgy")
                                        End If
                                    Case 2
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) = 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "TStamp")
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Unknown")
                                        End If
                                    Case 11
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) <> 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "TSDO")
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Unknown")
                                        End If
                                    Case 12
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) <> 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "RSDO")
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Unknown")
                                        End If
                                    Case 14
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) <> 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "HBeat")
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Unknown")
                                        End If
                                    Case Else
                                        For idx As Integer = 0 To myParant.ConFigDevice.TPDOQty(DeviceNo) - 1
                                            If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(4, element) = myParant.ConFigDevice.TPDO(DeviceNo, idx) Then
                                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "TPDO" & idx + 1)
                                                Exit For
                                            End If
                                        Next
                                        For idx As Integer = 0 To myParant.ConFigDevice.RPDOQty(DeviceNo) - 1
                                            If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(4, element) = myParant.ConFigDevice.RPDO(DeviceNo, idx) Then
                                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "RPDO" & idx + 1)
                                                Exit For
                                            End If
                                        Next
                                End Select
                            Case 2 'Node
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element).ToString("X2"))
                            Case 3 'CS_ST
                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, element) = 0 AndAlso frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) = 0 Then 'NMT
                                    If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 1 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Start")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 2 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Stop")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = &H80 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "PreOp")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = &H81 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "APP RST")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = &H82 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Com RST")
                                    Else
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                    End If
                                ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, element) = &HE AndAlso frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) <> 0 Then 'HeartBeat
                                    If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 0 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "BootUp")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 4 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Stopped")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 5 Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "OP")
                                    ElseIf frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = &H7F Then
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "PreOp")
                                    Else
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                    End If
                                Else
                                    If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, element) = &HB OrElse frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(1, element) = &HC Then  'RSDO or TSDO
                                        If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(2, element) <> 0 Then
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element).ToString("X2"))
                                        Else
                                            setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                        End If
                                    Else
                                        setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                    End If
                                End If
                            Case 4 'COBID
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element).ToString("X"))
                            Case 5 'DLC
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element)))
                            Case 6 To 13 'D1-D8
                                If ii >= 6 + frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(5, element) Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element).ToString("X2"))
                                End If
                            Case 14 'Rtr
                                If frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) = 0 Then
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "No")
                                Else
                                    setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), "Yes")
                                End If
                            Case 15 To 16 'TimeStamp(S)TimeDelta
                                Dim sngTmp As Single = frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element) * 0.000125
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), (sngTmp).ToString("F4"))
                            Case 17 'Count
                                setLabelText_ThreadSafe(FixedDataLabelArray(DeviceNo)(ii, element), Convert.ToString(frmPCUtility.MyFixedTraceDataCANOpen(DeviceNo)(ii, element)))
                        End Select
                        ' Stops after column 17, the last CANOpen column; the J1939 branch has no
                        ' such stop and runs through column 19.
                        If ii = 17 Then Exit For
                    End If
                Next
            End If
        Next
        ' Lets the data panel lay out all rows and label changes from this call in one pass.
        tablelayoutPannelResumeLayout_ThreadSafe(tblLayoutPanelData(DeviceNo))
    End Sub

    ''' <summary>
    ''' Flips Pause and relabels the item, so the same item both pauses and resumes; rows already on
    ''' screen are kept either way.
    ''' </summary>
    Private Sub PauseTraceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PauseTraceToolStripMenuItem.Click
        If Pause = False Then
            Pause = True
            PauseTraceToolStripMenuItem.Text = "Resume"
        Else
            Pause = False
            PauseTraceToolStripMenuItem.Text = "Pause"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every device's table from scratch: removes and disposes both panels, clears the row
    ''' state, then runs initialize_me, which redraws the frames frmPCUtility still holds.
    ''' </summary>
    Public Sub removeData()
        For i = 0 To myParant.ConFigDevice.DeviceQty - 1
            tabMonitor.TabPages(i).Controls.Remove(tblLayoutPanelTitle(i))
            tabMonitor.TabPages(i).Controls.Remove(tblLayoutPanelData(i))
            ' Disposing a panel also disposes its child labels, so the labels held in
            ' FixedDataLabelArray and lblCell_Title are no longer usable and are replaced below.
            If tblLayoutPanelTitle(i) IsNot Nothing Then tblLayoutPanelTitle(i).Dispose()
            If tblLayoutPanelData(i) IsNot Nothing Then tblLayoutPanelData(i).Dispose()
            tblLayoutPanelTitle(i) = Nothing
            tblLayoutPanelData(i) = Nothing
        Next

        ' index_old has to go back to zero before initialize_me replays the stored frames;
        ' otherwise the replayed indexes would take the rewrite path and write to labels that were
        ' just disposed.
        index_old(0) = 0
        index_old(1) = 0
        index_old(2) = 0
        index_old(3) = 0
        ' Fresh 20-by-1 grids, as in the constructor, give the replay an array to extend with
        ' ReDim Preserve.
        FixedDataLabelArray(0) = New Label(19, 0) {}
        FixedDataLabelArray(1) = New Label(19, 0) {}
        FixedDataLabelArray(2) = New Label(19, 0) {}
        FixedDataLabelArray(3) = New Label(19, 0) {}
        ' Runs the same setup as Load, so panels, headers and replayed rows match the current
        ' protocol and device count.
        initialize_me()
    End Sub

End Class
