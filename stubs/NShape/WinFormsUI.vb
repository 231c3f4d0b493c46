' Stand-in for the outside diagram library (Dataweb.NShape), written from the program's calls:
' the display that draws one diagram plainly and lets a person edit it with the mouse, and the
' presenter that lists the templates in a ListView.
Imports Dataweb.NShape.Controllers

Namespace Dataweb.NShape.WinFormsUI

    ''' <summary>Shows one diagram. With a template picked, a click on empty space inserts a shape; with
    ''' the arc template, press on one state and release on another. Otherwise a click selects (and
    ''' raises ShapeClick), a drag moves, a double-click raises ShapeDoubleClick and Delete removes.</summary>
    Public Class Display
        Inherits Control

        Public Event ShapeClick As EventHandler(Of DiagramPresenterShapeClickEventArgs)
        Public Event ShapeDoubleClick As EventHandler(Of DiagramPresenterShapeClickEventArgs)
        Public Event ShapesInserted As EventHandler(Of DiagramPresenterShapesEventArgs)
        Public Event ShapesRemoved As EventHandler(Of DiagramPresenterShapesEventArgs)
        Public Event ShapeMoved As EventHandler(Of DiagramPresenterShapeEventArgs)
        ''' <summary>
        ''' ShapeResized, ShapeRotated and ZoomChanged are never raised in this stub, which has no
        ''' resizing, rotating or zooming, unlike NShape's display.
        ''' </summary>
        Public Event ShapeResized As EventHandler(Of DiagramPresenterShapeEventArgs)
        Public Event ShapeRotated As EventHandler(Of DiagramPresenterShapeEventArgs)
        Public Event ZoomChanged As EventHandler

        ' Look and feel: kept as set.
        Public Property BackColorGradient As Color
        Public Property DiagramMargin As Integer
        Public Property GridColor As Color
        Public Property GridSize As Integer
        Public Property HideDeniedMenuItems As Boolean
        Public Property PropertyController As Object
        Public Property SelectionHilightColor As Color = Color.Firebrick
        Public Property SelectionInactiveColor As Color
        Public Property SelectionInteriorColor As Color
        Public Property SelectionNormalColor As Color
        Public Property ShowDefaultContextMenu As Boolean
        Public Property ShowScrollBars As Boolean
        Public Property ToolPreviewBackColor As Color
        Public Property ToolPreviewColor As Color = Color.SteelBlue

        Public Property DiagramSetController As DiagramSetController
        Private shown As Diagram
        Private selected, pressed, arcFrom As Shape
        Private pressAt, lastAt As Point
        Private moved As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
            BackColor = Color.White
        End Sub

        ''' <summary>Nothing until LoadDiagram.</summary>
        Public ReadOnly Property Diagram As Diagram
            Get
                Return shown
            End Get
        End Property

        ''' <summary>Shows the project's diagram of that name, making it when missing.</summary>
        Public Sub LoadDiagram(ByVal name As String)
            shown = DiagramSetController.Project.GetDiagram(name)
            shown.Display = Me
            Invalidate()
        End Sub

        ''' <summary>Adds a shape made by the program; raises no event.</summary>
        Public Sub InsertShape(ByVal shape As Shape)
            shown.Add(shape)
        End Sub

        Private ReadOnly Property Tool As Template
            Get
                Return If(DiagramSetController Is Nothing, Nothing, DiagramSetController.ActiveTool)
            End Get
        End Property

        Private Function CanEdit(ByVal s As Shape) As Boolean
            Dim p = DiagramSetController.Project
            Return p.SecurityManager Is Nothing OrElse p.SecurityManager.CanEdit(s.SecurityDomainName)
        End Function

        ''' <summary>The topmost shape under the point; only states when statesOnly.</summary>
        Private Function HitTest(ByVal p As Point, ByVal statesOnly As Boolean) As Shape
            For Each s In shown.Shapes.Reverse()
                If statesOnly AndAlso Not s.IsState Then Continue For
                If s.IsArc Then
                    If DistanceToSegment(p, s.PointPosition(-1), s.PointPosition(-2)) <= 5 Then Return s
                ElseIf Rectangle.Inflate(s.GetBoundingRectangle(False), 2, 2).Contains(p) Then
                    Return s
                End If
            Next
            Return Nothing
        End Function

        Private Shared Function DistanceToSegment(ByVal p As Point, ByVal a As Point, ByVal b As Point) As Double
            Dim dx = b.X - a.X, dy = b.Y - a.Y
            Dim len2 As Double = dx * dx + dy * dy
            Dim t = If(len2 = 0, 0, Math.Max(0, Math.Min(1, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / len2)))
            Return Math.Sqrt((p.X - a.X - t * dx) ^ 2 + (p.Y - a.Y - t * dy) ^ 2)
        End Function

        ''' <summary>The glue point of a state (2, 4, 5 or 7) nearest to p.</summary>
        Private Shared Function NearestPoint(ByVal s As Shape, ByVal p As Point) As Integer
            Return {2, 4, 5, 7}.OrderBy(Function(i) (s.PointPosition(i).X - p.X) ^ 2 + (s.PointPosition(i).Y - p.Y) ^ 2).First()
        End Function

        Private Sub Insert(ByVal s As Shape)
            shown.Add(s)
            selected = s
            DiagramSetController.ActiveTool = Nothing
            RaiseEvent ShapesInserted(Me, New DiagramPresenterShapesEventArgs(s))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If shown Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            pressAt = e.Location : lastAt = e.Location : moved = False
            If Tool IsNot Nothing AndAlso Tool.Kind = "CircularArc" Then
                arcFrom = HitTest(e.Location, True)
                If arcFrom IsNot Nothing AndAlso Not CanEdit(arcFrom) Then arcFrom = Nothing
                Return
            End If
            pressed = HitTest(e.Location, False)
            If pressed Is Nothing AndAlso Tool IsNot Nothing Then
                Dim s = Tool.CreateShape()
                s.Place(e.X, e.Y)
                Insert(s)
            Else
                selected = pressed
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If arcFrom IsNot Nothing Then
                lastAt = e.Location : Invalidate()
            ElseIf pressed IsNot Nothing AndAlso Not pressed.IsArc AndAlso e.Button = MouseButtons.Left AndAlso CanEdit(pressed) Then
                pressed.MoveBy(e.X - lastAt.X, e.Y - lastAt.Y)
                lastAt = e.Location : moved = True
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If arcFrom IsNot Nothing Then
                Dim target = HitTest(e.Location, True)
                If target IsNot Nothing AndAlso target IsNot arcFrom AndAlso CanEdit(target) Then
                    Dim arc = Tool.CreateShape()
                    arc.Place(pressAt.X, pressAt.Y) : arc.End2 = e.Location
                    arc.Connect(-1, arcFrom, NearestPoint(arcFrom, pressAt))
                    arc.Connect(-2, target, NearestPoint(target, e.Location))
                    Insert(arc)
                End If
                arcFrom = Nothing : Invalidate()
            ElseIf pressed IsNot Nothing Then
                Dim s = pressed
                pressed = Nothing
                If moved Then
                    RaiseEvent ShapeMoved(Me, New DiagramPresenterShapeEventArgs(s))
                Else
                    RaiseEvent ShapeClick(Me, New DiagramPresenterShapeClickEventArgs(s))
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            pressed = Nothing
            Dim s = If(shown Is Nothing, Nothing, HitTest(e.Location, False))
            If s IsNot Nothing Then RaiseEvent ShapeDoubleClick(Me, New DiagramPresenterShapeClickEventArgs(s))
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode <> Keys.Delete OrElse shown Is Nothing OrElse selected Is Nothing OrElse Not CanEdit(selected) Then Return
            Dim s = selected
            selected = Nothing
            shown.Remove(s)
            RaiseEvent ShapesRemoved(Me, New DiagramPresenterShapesEventArgs(s))
        End Sub

        ''' <summary>
        ''' This stub draws at one fixed scale with no grid, zoom or scroll offset, unlike NShape's
        ''' display.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If shown Is Nothing Then Return
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each s In shown.Shapes
                DrawShape(g, s)
            Next
            If selected IsNot Nothing AndAlso shown.Shapes.Contains(selected) Then
                Using pen As New Pen(SelectionHilightColor) With {.DashStyle = Drawing2D.DashStyle.Dash}
                    g.DrawRectangle(pen, Rectangle.Inflate(selected.GetBoundingRectangle(False), 4, 4))
                End Using
            End If
            If arcFrom IsNot Nothing Then
                Using pen As New Pen(ToolPreviewColor, 2)
                    g.DrawLine(pen, pressAt, lastAt)
                End Using
            End If
        End Sub

        ''' <summary>Boxes and ellipses filled in the fill style, arcs as arrows, all outlined in the line style.</summary>
        Private Sub DrawShape(ByVal g As Graphics, ByVal s As Shape)
            Dim r = s.GetBoundingRectangle(False)
            Using pen As New Pen(s.LineStyle.Color, s.LineStyle.Width), fill As New SolidBrush(s.FillStyle.Color)
                Select Case s.Kind
                    Case "CircularArc"
                        Dim a = s.PointPosition(-1), b = s.PointPosition(-2)
                        g.DrawLine(pen, a, b)
                        Dim length = Math.Max(1.0, Math.Sqrt((b.X - a.X) ^ 2 + (b.Y - a.Y) ^ 2))
                        Dim ux = (b.X - a.X) / length, uy = (b.Y - a.Y) / length
                        Using head As New SolidBrush(s.LineStyle.Color)
                            g.FillPolygon(head, {New PointF(b.X, b.Y), New PointF(CSng(b.X - 10 * ux + 5 * uy), CSng(b.Y - 10 * uy - 5 * ux)),
                                                 New PointF(CSng(b.X - 10 * ux - 5 * uy), CSng(b.Y - 10 * uy + 5 * ux))})
                        End Using
                        Return
                    Case "Ellipse"
                        g.FillEllipse(fill, r) : g.DrawEllipse(pen, r)
                    Case "Box"
                        g.FillRectangle(fill, r) : g.DrawRectangle(pen, r)
                End Select
                Dim dark = s.IsState AndAlso s.FillStyle.Color.GetBrightness() < 0.4
                Using text As New SolidBrush(If(dark, Color.White, Color.Black)),
                      format As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoClip}
                    g.DrawString(If(s.GetCaptionText(0), ""), Font, text, r, format)
                End Using
            End Using
        End Sub
    End Class

    ''' <summary>Lists the templates in a ListView; selecting one picks it as the active tool.</summary>
    Public Class ToolSetListViewPresenter
        Inherits Component

        Private list As ListView
        Private tools As ToolSetController
        ''' <summary>
        ''' Neither is used in this stub, which shows no context menu, unlike NShape's presenter.
        ''' </summary>
        Public Property HideDeniedMenuItems As Boolean
        Public Property ShowDefaultContextMenu As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ListView As ListView
            Get
                Return list
            End Get
            Set(ByVal value As ListView)
                If list IsNot Nothing Then RemoveHandler list.SelectedIndexChanged, AddressOf Picked
                list = value
                If list IsNot Nothing Then AddHandler list.SelectedIndexChanged, AddressOf Picked
                Fill()
            End Set
        End Property

        Public Property ToolSetController As ToolSetController
            Get
                Return tools
            End Get
            Set(ByVal value As ToolSetController)
                tools = value
                Fill()
            End Set
        End Property

        Private Sub Fill()
            If list Is Nothing OrElse tools Is Nothing Then Return
            list.View = View.List
            list.Items.Clear()
            For Each t In Template.All
                list.Items.Add(t.Name).Tag = t
            Next
            AddHandler tools.DiagramSetController.ActiveToolChanged, AddressOf ToolChanged
        End Sub

        Private Sub Picked(ByVal sender As Object, ByVal e As EventArgs)
            If tools Is Nothing Then Return
            tools.DiagramSetController.ActiveTool = If(list.SelectedItems.Count = 0, Nothing, DirectCast(list.SelectedItems(0).Tag, Template))
        End Sub

        ''' <summary>Clears the pick once the display has used the tool, so the same template can be picked again.</summary>
        Private Sub ToolChanged(ByVal sender As Object, ByVal e As EventArgs)
            If DirectCast(sender, DiagramSetController).ActiveTool Is Nothing Then list.SelectedItems.Clear()
        End Sub
    End Class

End Namespace
