' Stand-in for the outside diagram library (Dataweb.NShape), written from the program's calls:
' shapes, templates, diagrams and the line and fill styles they are drawn with.
Namespace Dataweb.NShape

    ''' <summary>A control point number. Planar shapes glue at 2 top, 4 left, 5 right, 7 bottom;
    ''' an arc's ends are -1 and -2.</summary>
    Public Structure ControlPointId
        Private ReadOnly value As Integer
        Public Sub New(ByVal id As Integer)
            value = id
        End Sub
        Public Shared Widening Operator CType(ByVal id As Integer) As ControlPointId
            Return New ControlPointId(id)
        End Operator
        Public Shared Widening Operator CType(ByVal id As ControlPointId) As Integer
            Return id.value
        End Operator
        Public Overrides Function ToString() As String
            Return value.ToString()
        End Function
    End Structure

    Public Enum ControlPointCapabilities
        None = 0
        Glue = 1
    End Enum

    Public Interface IPlanarShape
        Property FillStyle As FillStyle
    End Interface

    Public Class LineStyle
        Public ReadOnly Name As String
        Public ReadOnly Color As Color
        Public ReadOnly Width As Integer
        Friend Sub New(ByVal name As String, ByVal color As Color, ByVal width As Integer)
            Me.Name = name : Me.Color = color : Me.Width = width
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class FillStyle
        Public ReadOnly Name As String
        Public ReadOnly Color As Color
        Friend Sub New(ByVal name As String, ByVal color As Color)
            Me.Name = name : Me.Color = color
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class LineStyleCollection
        Public ReadOnly Normal As New LineStyle("Normal", Color.Black, 1)
        Public ReadOnly Thick As New LineStyle("Thick", Color.DarkOrange, 4)
        Friend Function Find(ByVal name As String) As LineStyle
            Return If(name = "Thick", Thick, Normal)
        End Function
    End Class

    Public Class FillStyleCollection
        Public ReadOnly Black As New FillStyle("Black", Color.Black)
        Public ReadOnly Red As New FillStyle("Red", Color.Red)
        Public ReadOnly Yellow As New FillStyle("Yellow", Color.Yellow)
        Public ReadOnly Green As New FillStyle("Green", Color.LimeGreen)
        Friend Function Find(ByVal name As String) As FillStyle
            For Each f In {Red, Yellow, Green}
                If f.Name = name Then Return f
            Next
            Return Black
        End Function
    End Class

    ''' <summary>The styles every project shares; the program compares them with Is.</summary>
    Public Class Design
        ''' <summary>
        ''' One shared design serves every project in this stub, with two line styles and four fill
        ''' styles; in NShape each project keeps its own design and styles.
        ''' </summary>
        Friend Shared ReadOnly Current As New Design()
        Public ReadOnly LineStyles As New LineStyleCollection()
        Public ReadOnly FillStyles As New FillStyleCollection()
        Private Sub New()
        End Sub
    End Class

    ''' <summary>A named kind of shape; Kind is the shape type: Ellipse, Box, CircularArc, Label or Text.</summary>
    Public Class Template
        Public ReadOnly Name As String
        Friend ReadOnly Kind As String
        Friend ReadOnly Size As Size

        ''' <summary>
        ''' Templates are a fixed list in this stub, whereas NShape takes a project's templates from
        ''' the project and its loaded shape libraries.
        ''' </summary>
        Friend Shared ReadOnly All As Template() = {
            New Template("Verify", "Ellipse", 90, 60), New Template("Action", "Box", 90, 50),
            New Template("Delay", "Box", 90, 50), New Template("Fault", "Box", 90, 50),
            New Template("Warn", "Box", 90, 50), New Template("Arc", "CircularArc", 0, 0),
            New Template("Label", "Label", 44, 18), New Template("Text", "Text", 90, 20)}

        Private Sub New(ByVal name As String, ByVal kind As String, ByVal w As Integer, ByVal h As Integer)
            Me.Name = name : Me.Kind = kind : Size = New Size(w, h)
        End Sub

        Friend Shared Function Find(ByVal name As String) As Template
            Return All.FirstOrDefault(Function(t) t.Name = name)
        End Function

        Public Function CreateShape() As Shape
            Return New Shape(Me, Guid.NewGuid())
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>One shape of a diagram. X and Y are its centre; an arc keeps its free end
    ''' positions and takes glued ends from the shapes they are glued to.</summary>
    Public Class Shape
        Implements Advanced.IEntity, Advanced.ICaptionedShape, IPlanarShape

        Public ReadOnly Property Template As Template
        Public Property Tag As Object
        Public Property SecurityDomainName As Char = "A"c
        Public Property Diagram As Diagram
        Friend ReadOnly Guid As Guid
        Friend Width, Height As Integer
        Friend End2 As Point            ' an arc's -2 end while not glued; (X, Y) is its -1 end
        Friend ReadOnly Glue As New Dictionary(Of Integer, KeyValuePair(Of Shape, Integer))
        Private caption As String
        Private line As LineStyle = Design.Current.LineStyles.Normal
        Private fill As FillStyle = Design.Current.FillStyles.Black
        Private posX, posY As Integer

        Friend Sub New(ByVal template As Template, ByVal id As Guid)
            Me.Template = template
            Guid = id
            Width = template.Size.Width
            Height = template.Size.Height
            caption = If(IsArc, "", template.Name)
        End Sub

        Friend ReadOnly Property Kind As String
            Get
                Return Template.Kind
            End Get
        End Property

        Friend ReadOnly Property IsArc As Boolean
            Get
                Return Kind = "CircularArc"
            End Get
        End Property

        ''' <summary>True for the states: not an arc, label or text.</summary>
        Friend ReadOnly Property IsState As Boolean
            Get
                Return Kind = "Ellipse" OrElse Kind = "Box"
            End Get
        End Property

        Public ReadOnly Property Id As Object Implements Advanced.IEntity.Id
            Get
                Return Guid
            End Get
        End Property

        Public Property X As Integer
            Get
                Return posX
            End Get
            Set(ByVal value As Integer)
                MoveBy(value - posX, 0)
            End Set
        End Property

        Public Property Y As Integer
            Get
                Return posY
            End Get
            Set(ByVal value As Integer)
                MoveBy(0, value - posY)
            End Set
        End Property

        ''' <summary>Moves the shape; labels glued to it follow.</summary>
        Friend Sub MoveBy(ByVal dx As Integer, ByVal dy As Integer)
            posX += dx : posY += dy
            If Diagram IsNot Nothing Then
                For Each s In Diagram.Shapes
                    If s.Kind = "Label" AndAlso s.Glue.Values.Any(Function(g) g.Key Is Me) Then s.MoveBy(dx, dy)
                Next
            End If
            Changed()
        End Sub

        Public Property LineStyle As LineStyle
            Get
                Return line
            End Get
            Set(ByVal value As LineStyle)
                line = value : Changed()
            End Set
        End Property

        Public Property FillStyle As FillStyle Implements IPlanarShape.FillStyle
            Get
                Return fill
            End Get
            Set(ByVal value As FillStyle)
                fill = value : Changed()
            End Set
        End Property

        ''' <summary>
        ''' The index is ignored because this stub keeps one caption per shape, while NShape's
        ''' ICaptionedShape addresses each of a shape's captions by index.
        ''' </summary>
        Public Function GetCaptionText(ByVal index As Integer) As String Implements Advanced.ICaptionedShape.GetCaptionText
            Return caption
        End Function

        Public Sub SetCaptionText(ByVal index As Integer, ByVal text As String) Implements Advanced.ICaptionedShape.SetCaptionText
            caption = text : Changed()
        End Sub

        ''' <summary>
        ''' The tight argument is ignored in this stub, so both calls give the same rectangle;
        ''' NShape can return a different rectangle for True than for False.
        ''' </summary>
        Public Function GetBoundingRectangle(ByVal tight As Boolean) As Rectangle
            If IsArc Then
                Dim a = PointPosition(-1), b = PointPosition(-2)
                Return Rectangle.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))
            End If
            Return New Rectangle(posX - Width \ 2, posY - Height \ 2, Width, Height)
        End Function

        ''' <summary>Where a control point lies: 2 top, 4 left, 5 right, 7 bottom; an arc's ends -1, -2.</summary>
        Friend Function PointPosition(ByVal point As Integer) As Point
            If IsArc Then
                Dim g As KeyValuePair(Of Shape, Integer) = Nothing
                If Glue.TryGetValue(point, g) Then Return g.Key.PointPosition(g.Value)
                Return If(point = -1, New Point(posX, posY), End2)
            End If
            Dim r = GetBoundingRectangle(False)
            Select Case point
                Case 2 : Return New Point(posX, r.Top)
                Case 4 : Return New Point(r.Left, posY)
                Case 5 : Return New Point(r.Right, posY)
                Case 7 : Return New Point(posX, r.Bottom)
            End Select
            Return New Point(posX, posY)
        End Function

        ''' <summary>
        ''' The capabilities filter is ignored. Arcs give their two ends, labels one point and every
        ''' other shape none, whereas NShape lists each control point of the shape that has the
        ''' asked capabilities.
        ''' </summary>
        Public Function GetControlPointIds(ByVal capabilities As ControlPointCapabilities) As IEnumerable(Of ControlPointId)
            If IsArc Then Return {New ControlPointId(-1), New ControlPointId(-2)}
            If Kind = "Label" Then Return {New ControlPointId(-1)}
            Return New ControlPointId() {}
        End Function

        ''' <summary>Glues this shape's point to a point of another shape.</summary>
        Public Sub Connect(ByVal ownPoint As ControlPointId, ByVal target As Shape, ByVal targetPoint As ControlPointId)
            Glue(ownPoint) = New KeyValuePair(Of Shape, Integer)(target, targetPoint)
            Changed()
        End Sub

        ''' <summary>The point of the given shape that this shape's point is glued to, or 0.</summary>
        Public Function IsConnected(ByVal ownPoint As ControlPointId, ByVal target As Shape) As ControlPointId
            Dim g As KeyValuePair(Of Shape, Integer) = Nothing
            If Glue.TryGetValue(ownPoint, g) AndAlso g.Key Is target Then Return g.Value
            Return 0
        End Function

        ''' <summary>Drops every glue to the given shape, keeping a loose arc end where it was.</summary>
        Friend Sub Disconnect(ByVal target As Shape)
            For Each p In Glue.Keys.ToList()
                If Glue(p).Key Is target Then
                    Dim at = PointPosition(p)
                    Glue.Remove(p)
                    If p = -2 Then End2 = at Else posX = at.X : posY = at.Y
                End If
            Next
        End Sub

        ''' <summary>Places the shape without moving glued labels (used when a file is read).</summary>
        Friend Sub Place(ByVal x As Integer, ByVal y As Integer)
            posX = x : posY = y
        End Sub

        Friend Sub Changed()
            If Diagram IsNot Nothing Then Diagram.Changed()
        End Sub

        Public Overrides Function ToString() As String
            Return "GeneralShapes." & Kind
        End Function
    End Class

    Public Interface IShapeCollection
        Inherits IEnumerable(Of Shape)
        ReadOnly Property Count As Integer
    End Interface

    ''' <summary>Shapes in insertion order.</summary>
    Friend Class ShapeCollection
        Inherits List(Of Shape)
        Implements IShapeCollection

        Public Sub New(Optional ByVal items As IEnumerable(Of Shape) = Nothing)
            If items IsNot Nothing Then AddRange(items)
        End Sub

        Private ReadOnly Property ShapeCount As Integer Implements IShapeCollection.Count
            Get
                Return Count
            End Get
        End Property
    End Class

    Public Class Diagram
        Public ReadOnly Name As String
        Private ReadOnly list As New ShapeCollection()
        Friend Display As WinFormsUI.Display

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Shapes As IShapeCollection
            Get
                Return list
            End Get
        End Property

        Friend Sub Add(ByVal shape As Shape)
            shape.Diagram = Me
            list.Add(shape)
            Changed()
        End Sub

        Friend Sub Remove(ByVal shape As Shape)
            list.Remove(shape)
            For Each s In list
                s.Disconnect(shape)
            Next
            Changed()
        End Sub

        Public Sub Clear()
            list.Clear()
            Changed()
        End Sub

        Friend Sub Changed()
            If Display IsNot Nothing AndAlso Not Display.IsDisposed Then Display.Invalidate()
        End Sub
    End Class

End Namespace

Namespace Dataweb.NShape.Advanced

    Public Interface IEntity
        ReadOnly Property Id As Object
    End Interface

    Public Interface ICaptionedShape
        Function GetCaptionText(ByVal index As Integer) As String
        Sub SetCaptionText(ByVal index As Integer, ByVal text As String)
    End Interface

    Public NotInheritable Class Geometry
        Private Sub New()
        End Sub
        Public Shared Function GetCenter(ByVal r As Rectangle) As Point
            Return New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
        End Function
    End Class

End Namespace
