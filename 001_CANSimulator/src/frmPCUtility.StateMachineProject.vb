' Adds the state-machine project commands to the main MDI form: starting a new project from
' template files, saving all settings, arranging the device windows and turning the NShape
' diagrams into successor tables. Each of up to four device windows shows one diagram. The text
' attached to state shapes through their Tag is kept in a companion script file keyed by shape ID,
' written by StoreScriptTag_toFile and read back by resumeScriptTag_frmFile. New and Save All work
' on a fixed working project and script, and Save All then copies both to the name the user chose.
' Shape security domains switch between an editable set and a locked set, depending on whether the
' connection menu reads Connect.
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.WinFormsUI
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary


Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''Device setting data


    '********************************************************************************
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles NewToolStripMenuItem.Click
        ' Clearing the chosen project name makes the next Save All go through the Save As handler
        ' instead of overwriting a previous file.
        FileName4StateMachine = Nothing

        ' The project is closed before the working files are overwritten, so the reopened project
        ' loads the fresh template content.
        ProjectNShape.Close()

        ' Closing a modeless MDI child disposes it, which is why the loop further down recreates
        ' every window whose IsDisposed is True.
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


        ' The empty template project and script overwrite the working pair (the True argument
        ' allows overwrite), so a new project always starts from the template rather than from the
        ' last session.
        My.Computer.FileSystem.CopyFile("Garneza_Empty.nspj", "Garneza_Cur.nspj", True)
        My.Computer.FileSystem.CopyFile("Garneza_Empty.scr", "Garneza_Cur.scr", True)

        ' The project is opened under the working file name, so Save All later writes to these
        ' working files through the repository.
        ProjectNShape.Name = "Garneza_Cur"

        ProjectNShape.Open()

        ' All four windows are recreated and titled "Device 1" to "Device 4", but only those with
        ' an index below DeviceQty are shown. With DeviceQty = 2, for example, only indexes 1 and
        ' 0 become visible.
        For i As Integer = 3 To 0 Step -1

            If frmDevice(i).IsDisposed Then
                frmDevice(i) = New frmState(Me)
            End If
            frmDevice(i).Text = "Device " & i + 1

            frmDevice(i).MdiParent = Me

            If i < ConFigDevice.DeviceQty Then
                frmDevice(i).Show()
            End If
        Next
        ' Script tags are looked up in each window's diagram by shape ID, so this can only run
        ' after the project is open and the windows exist.
        resumeScriptTag_frmFile("Garneza_Cur.scr")

        ' The security domains are reapplied to the new shapes, following the current online or
        ' offline state of the connection menu.
        setSecurity()

        ' Every device is flagged as modified, so code that checks these flags treats each state
        ' machine as changed.
        StateMachineModified(0) = True
        StateMachineModified(1) = True
        StateMachineModified(2) = True
        StateMachineModified(3) = True

        InitialStateLockToolStripMenuItem.Checked = False
        menuItemComOnline.Enabled = True
    End Sub

    '********************************************************************************
    Private Sub InitialStateLockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles InitialStateLockToolStripMenuItem.Click
        InitialStateLockToolStripMenuItem.Checked = Not (InitialStateLockToolStripMenuItem.Checked)
    End Sub

    ''*******************************************************************************
    Private Sub SaveAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
               Handles SaveAllToolStripMenuItem.Click

        ''save the device configuration file
        If (FileName4DeviceConfig Is Nothing) Then
            ' With no device configuration file name yet, the Save As handler is used to ask for
            ' one.
            SaveSettingsAsToolStripMenuItem_Click(sender, e)
        Else

            Dim stream As System.IO.FileStream
            ' FileMode.Create truncates an existing file, so the whole ConFigDevice object graph
            ' replaces the old settings each time.
            stream = New FileStream(FileName4DeviceConfig, FileMode.Create, FileAccess.Write)
            Dim formatter As BinaryFormatter = New BinaryFormatter
            formatter.Serialize(stream, ConFigDevice)
            stream.Close()
        End If

        ''save the garneza config file
        If (Not frmDevice(0).IsDisposed AndAlso frmDevice(0).Visible) OrElse
            (Not frmDevice(1).IsDisposed AndAlso frmDevice(1).Visible) OrElse
            (Not frmDevice(2).IsDisposed AndAlso frmDevice(2).Visible) OrElse
            (Not frmDevice(3).IsDisposed AndAlso frmDevice(3).Visible) Then
            If FileName4StateMachine Is Nothing Then
                SaveStateMAsToolStripMenuItem_Click(sender, e)
            Else

                ' The repository writes the diagrams to the working project file before the script
                ' is stored beside it under the same base name.
                ProjectNShape.Repository.SaveChanges()
                If StoreScriptTag_toFile(ProjectNShape.Name & ".scr") Then
                    EntireStateMachine_Modified = False
                Else
                    MsgBox("Cannot write " & ProjectNShape.Name & ".scr", MsgBoxStyle.Critical, "Save Script File")
                End If

                If FileName4StateMachine Is Nothing Then
                    Return
                Else
                    ' Cutting the last 5 characters strips ".nspj", e.g. "motor.nspj" gives
                    ' "motor" and "motor.scr". If the working project already has that name,
                    ' nothing needs copying, nor when the script could not be written.
                    If ProjectNShape.Name.Equals(FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5)) OrElse EntireStateMachine_Modified Then
                    Else
                        ' The working project and its script are copied to the chosen file name
                        ' and to the same base name with ".scr", so the user's copy matches what
                        ' was just saved.
                        My.Computer.FileSystem.CopyFile(ProjectNShape.Name & XmlStore1.FileExtension,
                                                    FileName4StateMachine, True)
                        My.Computer.FileSystem.CopyFile(ProjectNShape.Name & ".scr",
                                                    FileName4StateMachine.Substring(0, FileName4StateMachine.Length - 5) & ".scr", True)
                    End If
                End If


            End If
        End If

        ''save the xxxx.ini file
        If ConFigDevice.Protocol = 2 Then '' Maybe CAN open
            ' For protocol value 2 the object-dictionary file is saved as well, through its own
            ' menu handler.
            SaveODFileToolStripMenuItem_Click(sender, e)
        End If

    End Sub

    '********************************************************************************
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CascadeToolStripMenuItem.Click
        ' The three layout handlers only rearrange the open MDI child windows, which here are the
        ' device windows.
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub HorizontlTitleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles HorizontlTitleToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub VerticalTitleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles VerticalTitleToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    ''' <summary>
    ''' Writes one block per device window that has a diagram: a "*DevN*" header, then for each
    ''' tagged state an ID line, a marker line and the body, and a closing "*****". The marker
    ''' "******" means the tag began with "***", which flags the initial state; "****" marks any
    ''' other state. Returns True once written.
    ''' </summary>
    Private Function StoreScriptTag_toFile(filename As String) As Boolean
        ''********************************************************************************
        Dim fs As FileStream
        Dim sw As StreamWriter
        ' If the file cannot be created, nothing is written and False is returned.
        Try
            fs = New FileStream(filename, FileMode.Create, FileAccess.Write)
            sw = New StreamWriter(fs)
        Catch ex As Exception
            Return False
        End Try


        Dim MyEntity As Advanced.IEntity
        ' All four slots are visited regardless of DeviceQty. Disposed windows, and windows
        ' without a diagram, get no header, so the reader never sees a block for them.
        For DevNo = 0 To 3
            If frmDevice(DevNo).IsDisposed Then
            Else
                If frmDevice(DevNo).DisplayNshape.Diagram IsNot Nothing Then ''The device window appear

                    sw.WriteLine("*Dev" & DevNo & "*")

                    Dim TotalShapes As Integer = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.Count - 1
                    For i = 0 To TotalShapes

                        Dim ThisShape As Shape = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(i)
                        ' Arcs, free text and labels carry no script and are told apart by the
                        ' library type name that ToString returns. Every other shape is written
                        ' only if its Tag is set.
                        If ThisShape.ToString.Equals("GeneralShapes.CircularArc") Then

                        ElseIf ThisShape.ToString.Equals("GeneralShapes.Text") Then

                        ElseIf ThisShape.ToString.Equals("GeneralShapes.Label") Then

                        Else

                            If frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag Is Nothing Then


                            Else ' event detail is not empty
                                MyEntity = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(i) ''a shape is an entity
                                ' The shape ID is the key the reader uses to find this shape again
                                ' through getShapeNumberFrmID.
                                sw.WriteLine(MyEntity.Id.ToString) ''the key of the section
                                Dim stringTag As String
                                stringTag = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString
                                ' WriteLine adds the line break, so one trailing CRLF, or the LF that
                                ' the editor ends a script with, is not written twice.
                                If stringTag.EndsWith(vbCrLf) Then
                                    stringTag = stringTag.Substring(0, stringTag.Length - 2)
                                ElseIf stringTag.EndsWith(vbLf) Then
                                    stringTag = stringTag.Substring(0, stringTag.Length - 1)
                                End If
                                ' The prefix test uses the original Tag, while the body written
                                ' below is the trimmed copy. For example, a Tag of "***start" plus
                                ' CRLF gives "******" and then "start", and the reader rebuilds
                                ' "***start" plus CRLF from that.
                                If frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Length >= 3 Then
                                    If frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Substring(0, 3).Equals("***") Then
                                        sw.WriteLine("******") ''the body is following behind the key
                                        sw.WriteLine(stringTag.Substring(3))
                                    Else
                                        sw.WriteLine("****")
                                        sw.WriteLine(stringTag)
                                    End If
                                Else
                                    sw.WriteLine("****")
                                    sw.WriteLine(stringTag)
                                End If

                            End If
                        End If
                    Next

                    ' Five asterisks close the device block, and the reader's outer loop stops on
                    ' them.
                    sw.WriteLine("*****")

                End If
            End If
        Next DevNo
        sw.Close()
        fs.Close()
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds shape Tags and the initial-state line style from a file in the format
    ''' StoreScriptTag_toFile writes. A missing file is ignored silently. A shape ID that cannot be
    ''' found, or an unexpected marker line, ends the read early, and the tags already restored
    ''' remain in place.
    ''' </summary>
    Private Sub resumeScriptTag_frmFile(filename As String)
        ''********************************************************************************
        Dim fs As FileStream
        Dim sr As StreamReader
        Dim DevNo As Integer
        Try
            fs = New FileStream(filename, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs)
        Catch ex As Exception
            Return
        End Try

        Dim ShapeNo As Integer
        Dim CurReadLine As String

        ' Lines are read until Peek reports no more characters. Any line not starting with "*Dev"
        ' and with "*" at index 5 is skipped here.
        Do While sr.Peek > 0
            CurReadLine = sr.ReadLine

            ''Read the key first
            If CurReadLine.Chars(0) = "*" Then
                If CurReadLine.Substring(1, 3).Equals("Dev") Then
                    If CurReadLine.Chars(5) = "*" Then
                        ' Only the single character at index 4 becomes the device number, so
                        ' headers "*Dev0*" to "*Dev3*" map to window indexes 0 to 3.
                        DevNo = CurReadLine.Substring(4, 1)
                        CurReadLine = sr.ReadLine
                        ' A device block with a header and nothing but "*****" holds no tagged
                        ' shapes, so nothing is restored for it.
                        If CurReadLine.Equals("*****") Then
                        Else
                            Dim ShapeID As String
                            ShapeID = CurReadLine
                            ' If this device window has no diagram, the shape IDs cannot be
                            ' resolved, so the rest of the file is abandoned.
                            If frmDevice(DevNo).DisplayNshape.Diagram Is Nothing Then
                                sr.Close()
                                fs.Close()
                                Return
                            End If

                            ShapeNo = getShapeNumberFrmID(frmDevice(DevNo).DisplayNshape.Diagram, ShapeID)
                            If ShapeNo < 0 Then
                                MsgBox("Script Files crashed!", MsgBoxStyle.Critical, "Script File Broken")
                                sr.Close()
                                fs.Close()
                                Return
                            End If
                            ''Read the event details information
                            CurReadLine = sr.ReadLine
                            Do
                                ' The outer Do handles the marker that follows an ID. On "******"
                                ' the Tag is reset to "***", and every shape's line is set back to
                                ' Normal before this one is made Thick. This leaves at most one
                                ' thick initial state per device, and the thick line is what
                                ' getInitialStateShapeNumber looks for.
                                If CurReadLine.Equals("******") Then
                                    '' marked is a initial state, so, make it different from others
                                    frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo).Tag = "***"
                                    For Each tmp In frmDevice(DevNo).DisplayNshape.Diagram.Shapes
                                        tmp.LineStyle = ProjectNShape.Design.LineStyles.Normal
                                    Next

                                    ''initial state, thick line
                                    frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo).LineStyle = ProjectNShape.Design.LineStyles.Thick

                                ElseIf CurReadLine.Equals("****") Then
                                ElseIf CurReadLine.Equals("*****") Then
                                Else
                                    ' Any line other than the three markers here means the file
                                    ' does not follow the expected layout, so reading stops.
                                    sr.Close()
                                    fs.Close()
                                    Return
                                End If
                                If (CurReadLine.Equals("*****")) Then Exit Do

                                ' The inner loop reads body lines for the current shape until it
                                ' meets a marker. A new ID line switches the target shape, and the
                                ' marker read after it is handed back to the outer Do.
                                Do While sr.Peek > 0
                                    CurReadLine = sr.ReadLine
                                    '' read an ID, if the following line is not an ID, it is a line of the event detail
                                    If Len(CurReadLine) = 36 Then
                                        For i = 0 To 35
                                            If CurReadLine.Chars(i) = "-" Then


                                            ElseIf (CurReadLine.Chars(i) >= "0" And CurReadLine.Chars(i) <= "9") Then
                                            ElseIf CurReadLine.Chars(i) >= "a" Then
                                                If CurReadLine.Chars(i) <= "f" Then
                                                Else
                                                    GoTo ContinueCheckTag
                                                End If
                                            Else
                                                GoTo ContinueCheckTag
                                            End If
                                        Next i
                                        ShapeNo = getShapeNumberFrmID(frmDevice(DevNo).DisplayNshape.Diagram, CurReadLine)
                                        If ShapeNo < 0 Then
                                            MsgBox("Script Files crashed!", MsgBoxStyle.Critical, "Script File Broken")
                                            sr.Close()
                                            fs.Close()
                                            Return
                                        End If
                                        ' After an ID, the next line is its marker. It falls
                                        ' through to the marker test below, which exits to the
                                        ' outer Do so the marker is handled there for the new
                                        ' shape.
                                        CurReadLine = sr.ReadLine
                                    End If
ContinueCheckTag:
                                    If CurReadLine.Equals("******") Or CurReadLine.Equals("*****") Or CurReadLine.Equals("****") Then
                                        Exit Do
                                    End If

                                    ' A missing Tag is first set to an empty string, so each body
                                    ' line is appended with a CRLF to text that starts out empty.
                                    If frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo).Tag Is Nothing Then
                                        frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo).Tag = ""
                                    End If
                                    frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo).Tag = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo).Tag & CurReadLine & vbCrLf
                                Loop

                                '' until we found another "*****", the end of this event detail menu
                            Loop Until CurReadLine.Equals("*****")

                        End If
                    End If
                End If
            End If
        Loop

        sr.Close()
        fs.Close()
    End Sub


    '' return: the index of the shapes in the diagram
    Private Function getShapeNumberFrmID(ByVal myDiagram As Diagram, ByVal id As String) As Integer
        ' Searches the shapes in collection order and returns the first index whose entity Id
        ' string equals the given ID. A diagram that is Nothing, or an ID that is not found, gives
        ' -1.
        If myDiagram Is Nothing Then
            Return -1
        End If

        Dim TotalShapes As Integer = myDiagram.Shapes.Count
        For ShapeNo1 = 0 To TotalShapes - 1
            Dim MyEntity1 As Advanced.IEntity
            MyEntity1 = myDiagram.Shapes.ElementAt(ShapeNo1) ''a shape is an entity
            If id.Equals(MyEntity1.Id.ToString) Then
                Return ShapeNo1
            End If
        Next ShapeNo1
        Return -1 ''not found
    End Function

    ''' <summary>
    ''' Returns the index of the first state shape (any shape that is not an arc, text or label)
    ''' whose line style is the design's Thick style, or -1 if none has it. Thick is set on the
    ''' initial state by resumeScriptTag_frmFile. The comparison is by reference with Is.
    ''' </summary>
    Private Function getInitialStateShapeNumber(ByVal myDiagram As Diagram) As Integer
        Dim TotalShapes As Integer = myDiagram.Shapes.Count
        For ShapeNo = 0 To TotalShapes - 1
            If myDiagram.Shapes.ElementAt(ShapeNo).ToString.Equals("GeneralShapes.CircularArc") Then
            ElseIf myDiagram.Shapes.ElementAt(ShapeNo).ToString.Equals("GeneralShapes.Text") Then
            ElseIf myDiagram.Shapes.ElementAt(ShapeNo).ToString.Equals("GeneralShapes.Label") Then
            Else
                If myDiagram.Shapes.ElementAt(ShapeNo).LineStyle Is ProjectNShape.Design.LineStyles.Thick Then
                    Return ShapeNo
                End If
            End If
        Next ShapeNo
        Return -1
    End Function


    ''' <summary>
    ''' Fills NextSeq and NextSeq_Fail for each configured device from the arcs in its diagram. Each
    ''' arc must touch one state with its end -1 and another with its end -2, and the second state
    ''' becomes the successor of the first. Returns 1 when every arc is resolved; otherwise it
    ''' returns the negated one-based number of the first device whose arc is not, e.g. -3 for
    ''' device index 2.
    ''' </summary>
    Private Function CreateConnectionArray() As Integer

        For DevNo = 0 To ConFigDevice.DeviceQty - 1

            ''Pass 1: every shape find his next shape with success signal
            Dim TotalShapes As Integer = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.Count
            For ShapeNo1 = 0 To TotalShapes - 1

                Dim Shape_1 As Shape = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo1)
                If Not (Shape_1.ToString.Equals("GeneralShapes.CircularArc")) Then
                    '' if Shape_1 is not arc line, continue next shape_1
                    Continue For
                End If
                ''**********Find if Shape_1 has next shapes both with || without success condition
                ''some means return, none means, parrit way
                ''Find if arc line Shape_1 has next shape with success signal

                Dim ShapeSuccessNo As Integer = -1
                Dim ShapeFailNo As Integer = -1

                Dim cpId As Integer
                ' The first pass asks, for each non-arc, non-text, non-label shape, which
                ' connection point the arc's -1 end is attached to. The first match in collection
                ' order wins.
                For ShapeNo2 = 0 To TotalShapes - 1
                    If ShapeNo2 = ShapeNo1 Then '' Shape_1 shall not be connected with itself.
                        Continue For
                    End If
                    Dim Shape_2 As Shape = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo2)
                    If Shape_2.ToString.Equals("GeneralShapes.CircularArc") Then  ''Connectoin between two arc?
                        Continue For
                    End If
                    If Shape_2.ToString.Equals("GeneralShapes.Text") Then
                        Continue For
                    End If
                    If Shape_2.ToString.Equals("GeneralShapes.Label") Then
                        Continue For
                    End If
                    cpId = Shape_1.IsConnected(-1, Shape_2) ''Shape1:ArcLine, Shape_2:Ellipse
                    ''2. Process the ellipse here
                    If Shape_2.ToString.Equals("GeneralShapes.Ellipse") Then
                        ' On an ellipse the attachment point decides the branch: points 4 or 5
                        ' make it the success source, points 2 or 7 the fail source, and any other
                        ' point is ignored.
                        If cpId = 5 Or cpId = 4 Then
                            ShapeSuccessNo = ShapeNo2
                            Exit For
                        ElseIf cpId = 2 Or cpId = 7 Then
                            ShapeFailNo = ShapeNo2
                            Exit For
                        Else
                            Continue For
                        End If

                    End If
                    ' On every other state shape, any of the listed points counts as a success
                    ' source. There is no fail branch for these shapes.
                    If cpId = 2 Or cpId = 7 Or cpId = 5 Or cpId = 4 _
                        Or cpId = 10 Or cpId = 11 Or cpId = 12 _
                        Or cpId = 13 Then
                        ''control points, shapes arched by arrow,Shape_1:CircularArc
                        ShapeSuccessNo = ShapeNo2
                        Exit For
                    End If

                Next ShapeNo2

                If ShapeSuccessNo = -1 And ShapeFailNo = -1 Then
                    ' An arc whose -1 end touches no state stops the whole build, and no later
                    ' arcs or devices are processed.
                    Return 0 - (DevNo + 1)
                End If

                ''Find if arc line Shape_1 has next shape without success signal (general in the case of timer expires)


                Dim ShapeNo3 As Integer = -1
                ' The second pass looks for the shape at the arc's -2 end and skips the source
                ' shape found above, so an arc whose two ends touch one shape is never linked to
                ' itself.
                For ShapeNo2 = 0 To TotalShapes - 1
                    If ShapeNo2 = ShapeNo1 Then '' Shape_1 shall not be connected with itself.
                        Continue For
                    End If
                    If ShapeSuccessNo >= 0 AndAlso ShapeNo2 = ShapeSuccessNo Then
                        Continue For
                    End If
                    If ShapeFailNo >= 0 AndAlso ShapeNo2 = ShapeFailNo Then
                        Continue For
                    End If
                    Dim Shape_2 As Shape = frmDevice(DevNo).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo2)
                    If Shape_2.ToString.Equals("GeneralShapes.CircularArc") Then  ''Connectoin between two arc?
                        Continue For
                    End If
                    If Shape_2.ToString.Equals("GeneralShapes.Text") Then
                        Continue For
                    End If
                    If Shape_2.ToString.Equals("GeneralShapes.Label") Then
                        Continue For
                    End If

                    cpId = Shape_1.IsConnected(-2, Shape_2) '' no condition line
                    If cpId = 2 Or cpId = 7 Or cpId = 5 Or cpId = 4 _
                        Or cpId = 10 Or cpId = 11 Or cpId = 12 _
                        Or cpId = 13 Then
                        ''control points, shapes arched by arrow,Shape_1:CircularArc

                        If ShapeSuccessNo >= 0 Then
                            ' The table entry is indexed by the source shape's position and holds
                            ' the target's position. For example, an arc from shape 3 (point 5) to
                            ' shape 6 sets NextSeq(dev)(3) = 6.
                            NextSeq(DevNo)(ShapeSuccessNo) = ShapeNo2
                        ElseIf ShapeFailNo >= 0 Then
                            NextSeq_Fail(DevNo)(ShapeFailNo) = ShapeNo2
                        End If
                        ShapeNo3 = ShapeNo2
                        Exit For
                    End If

                Next ShapeNo2

                If ShapeNo3 = -1 Then
                    ' An arc with no state at its -2 end is also reported as a failure for this
                    ' device.
                    Return 0 - (DevNo + 1)
                End If
            Next ShapeNo1

        Next DevNo

        Return 1
    End Function
    ''' <summary>
    ''' Sets up the two security domains that setSecurity switches between: "A" grants every
    ''' permission to the Designer role, while "G" grants Designer only the Security permission. The
    ''' current role is then set to Designer, so these permissions apply to the user.
    ''' </summary>
    Private Sub setSecurity_init()
        DirectCast(ProjectNShape.SecurityManager, RoleBasedSecurityManager).SetPermissions("A", StandardRole.Designer, Permission.All)
        DirectCast(ProjectNShape.SecurityManager, RoleBasedSecurityManager).AddDomain("G", "Online")
        ''this is an extension, however, using shape domain name to label the shapes'status


        DirectCast(ProjectNShape.SecurityManager, RoleBasedSecurityManager).SetPermissions("G", StandardRole.Designer, _
                                                         Permission.Security)

        DirectCast(ProjectNShape.SecurityManager, RoleBasedSecurityManager).CurrentRole = StandardRole.Designer


    End Sub
    Private Sub setSecurity()

        ' The menu text is the only test of connection state: "Connect" means offline. Offline
        ' shows the list view, enables New and puts every shape of each configured device into
        ' domain "A", so it can be edited.
        If menuItemComOnline.Text.Equals("Connect") Then ''off line status
            online = False
            ListView1.Visible = True
            NewToolStripMenuItem.Enabled = True
            ' Only windows below DeviceQty are touched. Disposed windows and windows without a
            ' diagram are skipped, so their shapes keep their previous domain.
            For i = 0 To ConFigDevice.DeviceQty - 1
                If frmDevice(i).IsDisposed Then

                Else
                    If frmDevice(i).DisplayNshape.Diagram Is Nothing Then
                        Continue For
                    End If

                    Dim TotalShapes As Integer = frmDevice(i).DisplayNshape.Diagram.Shapes.Count
                    For ShapeNo1 = 0 To TotalShapes - 1

                        Dim Shape_1 As Shape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo1)
                        Shape_1.SecurityDomainName = "A"
                    Next ShapeNo1

                End If
            Next i
        Else
            ' Online hides the list view, disables New and moves the shapes to domain "G", where
            ' the Designer role keeps only the Security permission. Starting a new project while
            ' connected is therefore not possible from the menu.
            ListView1.Visible = False
            online = True
            NewToolStripMenuItem.Enabled = False
            For i = 0 To ConFigDevice.DeviceQty - 1
                If frmDevice(i).IsDisposed Then

                Else
                    If frmDevice(i).DisplayNshape.Diagram Is Nothing Then
                        Continue For
                    End If

                    Dim TotalShapes As Integer = frmDevice(i).DisplayNshape.Diagram.Shapes.Count
                    For ShapeNo1 = 0 To TotalShapes - 1

                        Dim Shape_1 As Shape = frmDevice(i).DisplayNshape.Diagram.Shapes.ElementAt(ShapeNo1)
                        Shape_1.SecurityDomainName = "G"


                    Next ShapeNo1

                End If
            Next i
        End If

    End Sub
End Class
