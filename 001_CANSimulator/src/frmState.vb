' Shows one device's state-machine diagram in an NShape display control and reports every edit
' back to the parent form. The display shares the parent's diagram set controller and loads the
' diagram named after the window title. The handlers for double-click, click, insert, remove,
' move, resize, rotate and zoom all raise the parent's whole-machine modified flag and enable its
' three save menu items. Click and insert handlers keep one start shape, marked by a thick line
' style and a "***" tag prefix. Insert and remove handlers also set the per-device flag, whose
' index comes from the title: "Device 3" gives index 2.
Imports Dataweb.NShape
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.Controllers
'
'-----------------------------------------------------------------------------------------------------------
' Project Nshape
'
'-----------------------------------------------------------------------------------------------------------
''' <summary>
''' This window shows one device's state machine. Its title is both the diagram name and the source
''' of the device index.
''' </summary>
Public Class frmState
    ''' <summary>
    ''' Parent form that owns the diagram set controller, the project, the save menu items and the
    ''' per-device flag, dirty and script arrays; every handler writes into it.
    ''' </summary>
    Dim myParent As frmPCUtility


    ''' <summary>
    ''' Every handler dereferences myParent without a null check, so a parent must be supplied.
    ''' </summary>
    Public Sub New(ByVal Parent As frmPCUtility)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParent = Parent
    End Sub

    Private Sub frmState_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The controller is assigned before LoadDiagram so that the display can resolve the
        ' diagram name in the parent's project.
        DisplayNshape.DiagramSetController = myParent.DiagramSetController1
        ' The title must match a diagram name in the project, such as "Device 2".
        DisplayNshape.LoadDiagram(Me.Text)
    End Sub
    ' Set myParent.StateMachineModified flag whenever state machine data is changed, modified
    Private Sub DisplayNshape_ShapeDoubleClick(ByVal sender As Object, ByVal e As DiagramPresenterShapeClickEventArgs) Handles DisplayNshape.ShapeDoubleClick
        ' The old tag is kept so that only a real text change sets the modified flags.
        Dim OldScript As String
        ' Arcs, text and labels carry no script, so they are skipped. Each check compares the
        ' shape's ToString result with a type name.
        If e.Shape.ToString.Equals("GeneralShapes.CircularArc") Then Return
        If e.Shape.ToString.Equals("GeneralShapes.Text") Then Return
        If e.Shape.ToString.Equals("GeneralShapes.Label") Then Return
        ' The script dialog receives the shape and the parent's configured protocol.
        Dim DiaScript As New DiaScript(e.Shape, myParent.ConFigDevice.Protocol)
        If DiaScript.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OldScript = e.Shape.Tag
            e.Shape.Tag = DiaScript.script
            ' Both sides are trimmed, so "abc " against "abc" counts as unchanged and sets no
            ' flag.
            If Not Trim(e.Shape.Tag).Equals(Trim(OldScript)) Then
                myParent.EntireStateMachine_Modified = True
                myParent.SaveAllToolStripMenuItem.Enabled = True
                myParent.SaveStateMToolStripMenu.Enabled = True
                myParent.SaveStateMAsToolStripMenuItem.Enabled = True
                ' Only the titles "Device 1" to "Device 5" map to indices 0 to 4. Any other title
                ' still sets the global flags above but no per-device flag.
                If Me.Text.Equals("Device 1") Then
                    myParent.StateMachineModified(0) = True
                End If
                If Me.Text.Equals("Device 2") Then
                    myParent.StateMachineModified(1) = True
                End If
                If Me.Text.Equals("Device 3") Then
                    myParent.StateMachineModified(2) = True
                End If
                If Me.Text.Equals("Device 4") Then
                    myParent.StateMachineModified(3) = True
                End If
                If Me.Text.Equals("Device 5") Then
                    myParent.StateMachineModified(4) = True
                End If
            End If
        End If
        ' The dialog is disposed whether it returned OK or not.
        DiaScript.Dispose()

    End Sub

    Private Sub DisplayNshape_ShapeClick(ByVal sender As Object, ByVal e As DiagramPresenterShapeClickEventArgs) Handles DisplayNshape.ShapeClick
        Dim i As Integer

        If e.Shape.ToString.Equals("GeneralShapes.CircularArc") Then Return
        If e.Shape.ToString.Equals("GeneralShapes.Text") Then Return
        If e.Shape.ToString.Equals("GeneralShapes.Label") Then Return
        ' This check runs before any flag is set, so a click while the parent's lock item is
        ' checked changes nothing.
        If myParent.InitialStateLockToolStripMenuItem.Checked Then Return
        myParent.EntireStateMachine_Modified = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True

        ' The thick line marks the start shape visually. The "***" tag prefix below marks it in
        ' the data.
        e.Shape.LineStyle = myParent.ProjectNShape.Design.LineStyles.Thick
        ' Mark shape as the starting shape. For swapping active state.
        ' and active shape will always be marked with *** at the begining of the shape data
        Select Case CStr(e.Shape.Tag)
            ' In VB, an empty string compares equal to Nothing, so a tag of "" also lands here and
            ' becomes "***".
            Case Nothing
                e.Shape.Tag = "***"
            Case Else
                ' The prefix is added only when it is missing, so repeated clicks don't stack it.
                ' A short tag such as "ab" becomes "***ab".
                If e.Shape.Tag.ToString.Length >= 3 Then
                    If e.Shape.Tag.ToString.Substring(0, 3).Equals("***") Then
                    Else
                        e.Shape.Tag = "***" + e.Shape.Tag.ToString
                    End If
                Else
                    e.Shape.Tag = "***" + e.Shape.Tag.ToString
                End If
        End Select

        ' Only other shapes drawn thick lose the mark. A normal-styled shape whose tag starts with
        ' "***" is left alone.
        For i = 0 To Me.DisplayNshape.Diagram.Shapes.Count - 1
            If Not Me.DisplayNshape.Diagram.Shapes.ElementAt(i).Equals(e.Shape) Then
                If (Me.DisplayNshape.Diagram.Shapes.ElementAt(i).LineStyle Is myParent.ProjectNShape.Design.LineStyles.Thick) Then
                    Me.DisplayNshape.Diagram.Shapes.ElementAt(i).LineStyle = myParent.ProjectNShape.Design.LineStyles.Normal
                    ' Reset Tag starting shape
                    ' *** was used to denote the starting shape.
                    If Not Me.DisplayNshape.Diagram.Shapes.ElementAt(i).Tag Is Nothing Then
                        ' The first three characters are removed without checking them, so "***go"
                        ' becomes "go". A tag of three or fewer characters becomes empty.
                        If Me.DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Length > 3 Then
                            Me.DisplayNshape.Diagram.Shapes.ElementAt(i).Tag = Me.DisplayNshape.Diagram.Shapes.ElementAt(i).Tag.ToString.Substring(3)
                        Else
                            Me.DisplayNshape.Diagram.Shapes.ElementAt(i).Tag = ""
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ' set dirty flag when shapes are inserted
    Private Sub DisplayNshape_ShapesInserted(ByVal sender As Object, ByVal e As DiagramPresenterShapesEventArgs) Handles DisplayNshape.ShapesInserted
        ' NewShape ends up holding the last shape examined, and it is later used to reach the
        ' diagram.
        Dim NewShape As Dataweb.NShape.Shape = Nothing
        Dim connected As Dataweb.NShape.Shape = Nothing
        ' Stays True only if every existing dirty flag for this device is already True.
        Dim setInactive As Boolean = True
        myParent.EntireStateMachine_Modified = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True

        ' "Device 3" yields "3", and 3 - 1 = 2. A title shorter than seven characters or not
        ' numeric after position 6 throws.
        Dim CurrentState As Integer = CInt(Me.Text.Substring(6)) - 1
        Dim shpcount As Integer = e.Shapes.Count
        Dim i As Integer
        Dim k As Integer
        Dim d As Integer
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        ' A single inserted ellipse gets two caption labels, "True" and "False", glued to it.
        If (shpcount = 1) AndAlso (e.Shapes.ElementAt(0).ToString.Equals("GeneralShapes.Ellipse")) Then
            Dim Hunt7 As Template = myParent.ProjectNShape.Repository.GetTemplate("Label")
            Dim NewTextTru As Shape = Hunt7.CreateShape
            Dim NewTextFalse As Shape = Hunt7.CreateShape
            Dim Jack7 As ICaptionedShape = NewTextTru
            Jack7.SetCaptionText(0, "True")
            Jack7 = NewTextFalse
            Jack7.SetCaptionText(0, "False")
            Dim shp1 As Shape = e.Shapes.ElementAt(0)
            Me.DisplayNshape.InsertShape(NewTextTru)
            Me.DisplayNshape.InsertShape(NewTextFalse)
            Dim conerx As IEnumerable(Of Dataweb.NShape.ControlPointId) = NewTextTru.GetControlPointIds(Dataweb.NShape.ControlPointCapabilities.Glue)
            ' The label's first glue point is connected to the ellipse's control point 5. The
            ' label is then placed near the ellipse's right edge, 15 units in from its width.
            NewTextTru.Connect(conerx.ElementAt(0), shp1, CType(5, Dataweb.NShape.ControlPointId))
            NewTextTru.X = shp1.X + shp1.GetBoundingRectangle(False).Width - 15
            NewTextTru.Y = shp1.Y
            conerx = NewTextFalse.GetControlPointIds(Dataweb.NShape.ControlPointCapabilities.Glue)
            NewTextFalse.Connect(conerx.ElementAt(0), shp1, CType(7, Dataweb.NShape.ControlPointId))
            ' The False label is centred horizontally, and its Y is the ellipse Y plus half the
            ' height plus 5. With a height of 40, that is Y + 25.
            NewTextFalse.X = Dataweb.NShape.Advanced.Geometry.GetCenter(shp1.GetBoundingRectangle(False)).X
            NewTextFalse.Y = shp1.Y + (shp1.GetBoundingRectangle(False).Height / 2) + 5
        End If

        ' Reject line and label type shapes
        For i = 0 To shpcount - 1
            ' Arcs, text and labels neither set the per-device flag nor become the active shape.
            NewShape = e.Shapes.ElementAt(i)
            If NewShape.ToString.Equals("GeneralShapes.CircularArc") Then Continue For
            If NewShape.ToString.Equals("GeneralShapes.Text") Then Continue For
            If NewShape.ToString.Equals("GeneralShapes.Label") Then Continue For
            ' Set modified flag
            myParent.StateMachineModified(CurrentState) = True

            ' If several inserted shapes are thick, the last one in the collection becomes the
            ' active shape.
            If (NewShape.LineStyle Is myParent.ProjectNShape.Design.LineStyles.Thick) Then
                ' Mark newly insert active shape as active one. If there are multiple active shape (not likely unless existing data restore operation is abort )
                ' new shape inserted will replace the older active shape
                ' we are going to take out the active marker off the older active shape
                connected = NewShape
            End If
        Next

        ' If there is already an active state, take off it's active mark
        ' And make the new shape as the active one
        If Not connected Is Nothing Then
            ' All diagram shapes are reached through the last inserted shape's Diagram. That shape
            ' exists because connected is set only inside the loop.
            For k = 0 To NewShape.Diagram.Shapes.Count - 1
                NewShape = NewShape.Diagram.Shapes.ElementAt(k)
                If NewShape.ToString.Equals("GeneralShapes.CircularArc") Then Continue For
                If NewShape.ToString.Equals("GeneralShapes.Text") Then Continue For
                If NewShape.ToString.Equals("GeneralShapes.Label") Then Continue For
                ' Reference identity keeps the new active shape. Every other thick state shape is
                ' demoted, with the same tag stripping as ShapeClick.
                If (NewShape.LineStyle Is myParent.ProjectNShape.Design.LineStyles.Thick) AndAlso (Not NewShape Is connected) Then
                    ' Remove the older active designation
                    NewShape.LineStyle = myParent.ProjectNShape.Design.LineStyles.Normal
                    ' Reset Tag starting shape
                    ' *** was used to denote the starting shape.
                    If Not NewShape.Tag Is Nothing Then
                        If NewShape.Tag.ToString.Length > 3 Then
                            NewShape.Tag = NewShape.Tag.ToString.Substring(3)
                        Else
                            NewShape.Tag = ""
                        End If
                    End If
                End If
            Next
        End If
        ' If this device has no dirty array, none of the resizing below happens.
        If myParent.dirty(CurrentState) Is Nothing Then Exit Sub

        If shpcount = 1 Then
            If myParent.dirty(CurrentState) Is Nothing Then Exit Sub
            ' ReDim sets the upper bound, so 4 shapes give indices 0 to 4 while keeping the
            ' existing values.
            ReDim Preserve myParent.dirty(CurrentState)(NewShape.Diagram.Shapes.Count)

            ' The scan stops at the first False flag.
            For m = 0 To myParent.dirty(CurrentState).Count - 1
                If Not myParent.dirty(CurrentState)(m) Then
                    setInactive = False
                    Exit For
                End If
            Next

            ' The upper bound becomes the old Count + 1, so the array grows by two elements.
            ReDim Preserve myParent.dirty(CurrentState)(myParent.dirty(CurrentState).Count + 1)
            If Not setInactive Then
                ' Flags shift up one slot, from the second-to-last down to index 0. For example,
                ' [F,T,T,x,y] becomes [F,F,T,T,x], and then slot 0 is set, giving [T,F,T,T,x].
                For l = myParent.dirty(CurrentState).Count - 2 To 0 Step -1
                    ' Place the TRUE and FALSE control 51 dirty flag status of the starting
                    ' shapes at the flag next to the starting shape cpntrol point at array 0
                    myParent.dirty(CurrentState)(l + 1) = myParent.dirty(CurrentState)(l)
                    ' Script entries shift in step only where the script array reaches l + 1 and
                    ' the target slot is already non-Nothing. Other slots stay unchanged.
                    If Not myParent.script(CurrentState) Is Nothing AndAlso l + 1 <= myParent.script(CurrentState).Count - 1 Then
                        If Not myParent.script(CurrentState)(l + 1) Is Nothing Then
                            myParent.script(CurrentState)(l + 1) = myParent.script(CurrentState)(l)
                        End If
                    End If
                Next
                myParent.dirty(CurrentState)(0) = True
            Else
                ' Every flag, including the two new slots, is set True.
                For d = 0 To myParent.dirty(CurrentState).Count - 1
                    ' All shape connected to the inital control point of the starting shape
                    myParent.dirty(CurrentState)(d) = True
                Next
            End If
        Else
            ' Reset size of dirty flag array to accomodate for the adition of control point 51 and 53
            ReDim myParent.dirty(CurrentState)(myParent.dirty(CurrentState).Count + 1)
            ' For a multi-shape insert, ReDim without Preserve discards the old flags and grows
            ' the array by two, and then every element is set True.
            For n = 0 To myParent.dirty(CurrentState).Count - 1
                myParent.dirty(CurrentState)(n) = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removal only sets flags. The dirty and script arrays are not shrunk.
    ''' </summary>
    Private Sub DisplayNshape_ShapesRemoved(ByVal sender As Object, ByVal e As DiagramPresenterShapesEventArgs) Handles DisplayNshape.ShapesRemoved
        Dim NewShape As Dataweb.NShape.Shape
        myParent.EntireStateMachine_Modified = True

        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True
        Dim CurrentState As Integer = CInt(Me.Text.Substring(6)) - 1
        Dim shpcount As Integer = e.Shapes.Count

        Dim m As Integer

        ' The same per-device flag is set once per removed shape. An empty collection leaves it
        ' unset, although the global flags above are still raised.
        For m = 0 To shpcount - 1
            NewShape = e.Shapes.ElementAt(m)
            myParent.StateMachineModified(CurrentState) = True
        Next
    End Sub

    ''' <summary>
    ''' A move raises the whole-machine flag and the save items but not the per-device flag.
    ''' </summary>
    Private Sub DisplayNshape_ShapeMoved(ByVal sender As Object, ByVal e As DiagramPresenterShapeEventArgs) Handles DisplayNshape.ShapeMoved
        myParent.EntireStateMachine_Modified = True

        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' A resize is treated like a move: the global flag is set and the save items are enabled.
    ''' </summary>
    Private Sub DisplayNshape_ShapeResized(sender As Object, e As DiagramPresenterShapeEventArgs) Handles DisplayNshape.ShapeResized
        myParent.EntireStateMachine_Modified = True

        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' A rotation is handled the same as a move or resize.
    ''' </summary>
    Private Sub DisplayNshape_ShapeRotated(ByVal sender As Object, ByVal e As DiagramPresenterShapeEventArgs) Handles DisplayNshape.ShapeRotated
        myParent.EntireStateMachine_Modified = True

        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Zoom changes also count as modifications and enable saving, even though no shape data
    ''' changes.
    ''' </summary>
    Private Sub DisplayNshape_ZoomChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayNshape.ZoomChanged
        myParent.EntireStateMachine_Modified = True
        myParent.SaveAllToolStripMenuItem.Enabled = True
        myParent.SaveStateMToolStripMenu.Enabled = True
        myParent.SaveStateMAsToolStripMenuItem.Enabled = True
    End Sub

End Class
