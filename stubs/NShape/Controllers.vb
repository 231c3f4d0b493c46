' Stand-in for the outside diagram library (Dataweb.NShape), written from the program's calls:
' the controllers that join project, tool list and displays, and the display's event arguments.
Namespace Dataweb.NShape.Controllers

    ''' <summary>Holds the project the displays show and the tool (template) picked in the tool list.</summary>
    Public Class DiagramSetController
        Private tool As Template
        Public Property Project As Project
        Friend Event ActiveToolChanged As EventHandler

        Public Property ActiveTool As Template
            Get
                Return tool
            End Get
            Set(ByVal value As Template)
                tool = value
                RaiseEvent ActiveToolChanged(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class ToolSetController
        Public Property DiagramSetController As DiagramSetController
    End Class

    Public Class DiagramPresenterShapeClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Shape As Shape
        Friend Sub New(ByVal shape As Shape)
            Me.Shape = shape
        End Sub
    End Class

    Public Class DiagramPresenterShapeEventArgs
        Inherits EventArgs
        Public ReadOnly Property Shape As Shape
        Friend Sub New(ByVal shape As Shape)
            Me.Shape = shape
        End Sub
    End Class

    Public Class DiagramPresenterShapesEventArgs
        Inherits EventArgs
        Public ReadOnly Property Shapes As IShapeCollection
        Friend Sub New(ByVal shape As Shape)
            Shapes = New ShapeCollection({shape})
        End Sub
    End Class

End Namespace
