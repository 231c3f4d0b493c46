' Stand-in for the outside diagram library (Dataweb.NShape), written from the program's calls:
' the project, its repository and XML file store, and the role-based security manager.
Namespace Dataweb.NShape

    ''' <summary>
    ''' Only Administrator and Designer exist in this stub, while NShape's StandardRole also offers
    ''' other roles such as SuperUser, Operator and Guest.
    ''' </summary>
    Public Enum StandardRole
        Administrator
        Designer
    End Enum

    ''' <summary>
    ''' These are plain values 0, 1 and 2 in this stub. NShape's Permission is a flags enum with one
    ''' bit per right (such as Insert, Delete, Connect and Layout), and All combines them. Rights
    ''' therefore cannot be mixed with Or here.
    ''' </summary>
    Public Enum Permission
        None
        Security
        All
    End Enum

    ''' <summary>Keeps what each role may do to the shapes of each security domain.</summary>
    Public Class RoleBasedSecurityManager
        Private ReadOnly permissions As New Dictionary(Of String, Permission)
        Private ReadOnly domains As New Dictionary(Of Char, String)
        Public Property CurrentRole As StandardRole
        Public Property CurrentRoleName As String

        Public Sub SetPermissions(ByVal domain As Char, ByVal role As StandardRole, ByVal permission As Permission)
            permissions(domain & "/" & role) = permission
        End Sub

        Public Sub AddDomain(ByVal name As Char, ByVal description As String)
            domains(name) = description
        End Sub

        ''' <summary>A shape may be moved, drawn to or deleted unless its domain grants the current role less than All.</summary>
        Friend Function CanEdit(ByVal domain As Char) As Boolean
            Dim p As Permission
            Return Not permissions.TryGetValue(domain & "/" & CurrentRole, p) OrElse p = Permission.All
        End Function
    End Class

    Public Interface IRepository
        Function GetTemplate(ByVal name As String) As Template
        Sub SaveChanges()
    End Interface

    ''' <summary>A set of named diagrams kept in one file: Store.DirectoryName, Name and Store.FileExtension.</summary>
    Public Class Project
        Inherits Component

        Private paths As IList(Of String) = New List(Of String)
        Private repo As IRepository
        Friend ReadOnly Diagrams As New List(Of Diagram)
        Public Property Name As String
        Public Property Description As String
        Public Property AutoLoadLibraries As Boolean
        Public Property SecurityManager As RoleBasedSecurityManager = New RoleBasedSecurityManager()

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property LibrarySearchPaths As IList(Of String)
            Get
                Return paths
            End Get
            Set(ByVal value As IList(Of String))
                If value IsNot Nothing Then paths = value
            End Set
        End Property

        Public ReadOnly Property Design As Design
            Get
                Return Design.Current
            End Get
        End Property

        Public Property Repository As IRepository
            Get
                Return repo
            End Get
            Set(ByVal value As IRepository)
                repo = value
                If TypeOf value Is Advanced.CachedRepository Then DirectCast(value, Advanced.CachedRepository).Project = Me
            End Set
        End Property

        Friend ReadOnly Property FilePath As String
            Get
                Dim store = DirectCast(repo, Advanced.CachedRepository).Store
                Return Path.Combine(If(store.DirectoryName, ""), Name & store.FileExtension)
            End Get
        End Property

        ''' <summary>Reads the project file; a missing file gives an empty project.</summary>
        Public Sub Open()
            Diagrams.Clear()
            If File.Exists(FilePath) Then XmlStore.Read(Me)
        End Sub

        Public Sub Close()
            Diagrams.Clear()
        End Sub

        ''' <summary>The diagram of that name, made when missing.</summary>
        Friend Function GetDiagram(ByVal diagramName As String) As Diagram
            Dim d = Diagrams.FirstOrDefault(Function(x) x.Name = diagramName)
            If d Is Nothing Then
                d = New Diagram(diagramName)
                Diagrams.Add(d)
            End If
            Return d
        End Function
    End Class

    ''' <summary>Writes a project as XML: diagrams by name, each shape with its template, Id, caption,
    ''' place, size and styles, and the points it is glued at.</summary>
    Public Class XmlStore
        Private extension As String = ""
        Public Property DirectoryName As String
        Public Property DesignFileName As String
        Public Property ProjectFilePath As String
        Public Property ProjectName As String
        Public Property ImageLocation As ImageFileLocation

        Public Enum ImageFileLocation
            Directory
        End Enum

        ''' <summary>Always has its leading dot: "nspj" reads back ".nspj".</summary>
        Public Property FileExtension As String
            Get
                Return extension
            End Get
            Set(ByVal value As String)
                extension = If(String.IsNullOrEmpty(value) OrElse value.StartsWith("."), value, "." & value)
            End Set
        End Property

        Friend Shared Sub Write(ByVal project As Project)
            Dim root = <nshape/>
            For Each d In project.Diagrams
                Dim xd = <diagram name=<%= d.Name %>/>
                For Each s In d.Shapes
                    Dim xs = <shape id=<%= s.Id.ToString() %> type=<%= s.Kind %> template=<%= s.Template.Name %>
                                 caption=<%= s.GetCaptionText(0) %> x=<%= s.X %> y=<%= s.Y %> w=<%= s.Width %> h=<%= s.Height %>
                                 line=<%= s.LineStyle.Name %> fill=<%= s.FillStyle.Name %>/>
                    If s.IsArc Then xs.Add(New XAttribute("x2", s.End2.X), New XAttribute("y2", s.End2.Y))
                    For Each g In s.Glue
                        xs.Add(<glue point=<%= g.Key %> to=<%= g.Value.Key.Id.ToString() %> at=<%= g.Value.Value %>/>)
                    Next
                    xd.Add(xs)
                Next
                root.Add(xd)
            Next
            root.Save(project.FilePath)
        End Sub

        Friend Shared Sub Read(ByVal project As Project)
            Dim styles = project.Design
            For Each xd In XElement.Load(project.FilePath).<diagram>
                Dim d = project.GetDiagram(xd.@name)
                Dim byId As New Dictionary(Of String, Shape)
                For Each xs In xd.<shape>
                    Dim s As New Shape(If(Template.Find(xs.@template), Template.All(1)), Guid.Parse(xs.@id))
                    s.SetCaptionText(0, xs.@caption)
                    s.Place(CInt(xs.@x), CInt(xs.@y))
                    s.Width = CInt(xs.@w) : s.Height = CInt(xs.@h)
                    If s.IsArc Then s.End2 = New Point(CInt(xs.@x2), CInt(xs.@y2))
                    s.LineStyle = styles.LineStyles.Find(xs.@line)
                    s.FillStyle = styles.FillStyles.Find(xs.@fill)
                    byId(xs.@id) = s
                    d.Add(s)
                Next
                For Each xs In xd.<shape>
                    For Each g In xs.<glue>
                        byId(xs.@id).Glue(CInt(g.@point)) = New KeyValuePair(Of Shape, Integer)(byId(g.@to), CInt(g.@at))
                    Next
                Next
            Next
        End Sub
    End Class

End Namespace

Namespace Dataweb.NShape.Advanced

    ''' <summary>The project's repository: hands out templates and saves through its store.</summary>
    Public Class CachedRepository
        Implements IRepository

        Public Property Store As XmlStore
        Public Property ProjectName As String
        Public Property Version As Integer
        Friend Project As Project

        Public Function GetTemplate(ByVal name As String) As Template Implements IRepository.GetTemplate
            Return Template.Find(name)
        End Function

        ''' <summary>Writes the whole project file.</summary>
        Public Sub SaveChanges() Implements IRepository.SaveChanges
            XmlStore.Write(Project)
        End Sub
    End Class

End Namespace
