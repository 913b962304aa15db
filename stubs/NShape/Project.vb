' Stand-in for the Dataweb.NShape diagram library (see README): the project, its repository and XML project file, own code written from the program's calls.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Linq
Imports Dataweb.NShape.Advanced

Namespace Dataweb.NShape

    ''' <summary>
    ''' The diagram project. Open reads the file Path.Combine(store directory, Name) plus the
    ''' store's extension into the repository; Close drops it.
    ''' </summary>
    Partial Public Class Project
        Inherits Component

        Public Property Name As String
        Public Property Description As String
        Public Property LibrarySearchPaths As IList(Of String) = New List(Of String)
        Public Property AutoLoadLibraries As Boolean
        Public Property Repository As CachedRepository
        Public Property SecurityManager As ISecurityManager = New RoleBasedSecurityManager()

        Public Event Opened As EventHandler
        Public Event Closed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The styles of the open project (Nothing while none is open).</summary>
        Public ReadOnly Property Design As Design
            Get
                Return Repository.Design
            End Get
        End Property

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return Repository IsNot Nothing AndAlso Repository.IsOpen
            End Get
        End Property

        ''' <summary>
        ''' Opening here only reads the project file into the repository: LibrarySearchPaths and
        ''' AutoLoadLibraries are kept but never read, so no shape library is loaded, unlike NShape,
        ''' which loads the libraries found in the search paths when AutoLoadLibraries is set.
        ''' </summary>
        Public Sub Open()
            Repository.ProjectName = Name
            Repository.Store.ProjectName = Name
            Repository.Open()
            RaiseEvent Opened(Me, EventArgs.Empty)
        End Sub

        Public Sub Close()
            Repository.Close()
            RaiseEvent Closed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Where a project file lives: DirectoryName, ProjectName and FileExtension (kept with its dot).</summary>
    Partial Public Class XmlStore
        Inherits Component

        Public Enum ImageFileLocation
            Directory
            Embedded
        End Enum

        Private myExtension As String = ".xml"

        Public Property DesignFileName As String = ""
        Public Property DirectoryName As String = ""
        Public Property ProjectName As String = ""
        Public Property ImageLocation As ImageFileLocation

        Public Property FileExtension As String
            Get
                Return myExtension
            End Get
            Set(value As String)
                If Not value.StartsWith(".") Then value = "." & value
                myExtension = value
            End Set
        End Property

        Public Property ProjectFilePath As String
            Get
                Return Path.Combine(DirectoryName, ProjectName) & FileExtension
            End Get
            Set(value As String)
                DirectoryName = Path.GetDirectoryName(value)
                ProjectName = Path.GetFileNameWithoutExtension(value)
                FileExtension = Path.GetExtension(value)
            End Set
        End Property

        ''' <summary>
        ''' Reads a project file:
        ''' &lt;project&gt;&lt;design&gt;&lt;lineStyle name width color/&gt;...&lt;fillStyle name color/&gt;...&lt;/design&gt;
        ''' &lt;templates&gt;&lt;template name&gt;&lt;shape .../&gt;&lt;/template&gt;...&lt;/templates&gt;
        ''' &lt;diagrams&gt;&lt;diagram name width height&gt;&lt;shape .../&gt;... (in collection order)&lt;/diagram&gt;...&lt;/diagrams&gt;&lt;/project&gt;
        ''' A shape: kind, id, template, caption, lineStyle, fillStyle, x, y, width, height
        ''' (planar), x1 y1 x2 y2 (arc ends), pinX pinY (label), and one &lt;glue own shape point/&gt;
        ''' per glued point (shape = the other shape's id).
        ''' </summary>
        Friend Sub Read(repository As CachedRepository, filePath As String)
            Dim root As XElement = XDocument.Load(filePath).Root
            Dim design As New Design()
            For Each e In root.Element("design").Elements("lineStyle")
                design.LineStyles.Add(New LineStyle With {.Name = CStr(e.@name), .LineWidth = CInt(e.@width), .ColorValue = ReadColor(e.@color)})
            Next
            For Each e In root.Element("design").Elements("fillStyle")
                design.FillStyles.Add(New FillStyle With {.Name = CStr(e.@name), .BaseColor = ReadColor(e.@color)})
            Next
            repository.Design = design
            Dim templates As New List(Of Template)
            For Each e In root.Element("templates").Elements("template")
                templates.Add(New Template(e.@name, ReadShape(e.Element("shape"), design, Nothing)))
            Next
            repository.Templates = templates
            Dim diagrams As New List(Of Diagram)
            Dim byId As New Dictionary(Of String, Shape)
            Dim glues As New List(Of Tuple(Of Shape, XElement))
            For Each d In root.Element("diagrams").Elements("diagram")
                Dim diagram As New Diagram(d.@name) With {.Width = CInt(d.@width), .Height = CInt(d.@height)}
                For Each e In d.Elements("shape")
                    Dim s As Shape = ReadShape(e, design, templates.FirstOrDefault(Function(t) t.Name = e.@template))
                    diagram.Shapes.Insert(diagram.Shapes.Count, s)
                    byId(s.Id.ToString()) = s
                    For Each g In e.Elements("glue")
                        glues.Add(Tuple.Create(s, g))
                    Next
                Next
                diagrams.Add(diagram)
            Next
            For Each g In glues
                g.Item1.Connect(CInt(g.Item2.@own), byId(g.Item2.@shape), CInt(g.Item2.@point))
            Next
            repository.Diagrams = diagrams
        End Sub

        Private Shared Function ReadShape(e As XElement, design As Design, template As Template) As Shape
            Dim s As Shape = Shape.CreateOfKind(e.@kind)
            s.Restore(If(e.@id Is Nothing, CObj(Guid.NewGuid()), CObj(Guid.Parse(e.@id))), template)
            s.SetCaptionText(0, e.@caption)
            If e.@lineStyle IsNot Nothing Then s.LineStyle = design.LineStyles(e.@lineStyle)
            Dim planar As PlanarShape = TryCast(s, PlanarShape)
            If planar IsNot Nothing Then
                planar.SetBounds(CInt(e.@x), CInt(e.@y), CInt(e.@width), CInt(e.@height))
                If e.@fillStyle IsNot Nothing Then planar.FillStyle = design.FillStyles(e.@fillStyle)
            End If
            Dim label As GeneralShapes.Label = TryCast(s, GeneralShapes.Label)
            If label IsNot Nothing AndAlso e.@pinX IsNot Nothing Then label.PinPosition = New Point(CInt(e.@pinX), CInt(e.@pinY))
            Dim arc As GeneralShapes.CircularArc = TryCast(s, GeneralShapes.CircularArc)
            If arc IsNot Nothing Then
                arc.MoveControlPointTo(-1, New Point(CInt(e.@x1), CInt(e.@y1)))
                arc.MoveControlPointTo(-2, New Point(CInt(e.@x2), CInt(e.@y2)))
            End If
            Return s
        End Function

        Friend Sub Write(repository As CachedRepository, filePath As String)
            Dim design As New XElement("design")
            For Each ls In repository.Design.LineStyles
                design.Add(New XElement("lineStyle", New XAttribute("name", ls.Name), New XAttribute("width", ls.LineWidth), New XAttribute("color", WriteColor(ls.ColorValue))))
            Next
            For Each fs In repository.Design.FillStyles
                design.Add(New XElement("fillStyle", New XAttribute("name", fs.Name), New XAttribute("color", WriteColor(fs.BaseColor))))
            Next
            Dim templates As New XElement("templates")
            For Each t In repository.Templates
                templates.Add(New XElement("template", New XAttribute("name", t.Name), WriteShape(t.Shape, False)))
            Next
            Dim diagrams As New XElement("diagrams")
            For Each d In repository.Diagrams
                Dim diagram As New XElement("diagram", New XAttribute("name", d.Name), New XAttribute("width", d.Width), New XAttribute("height", d.Height))
                For Each s In d.Shapes
                    diagram.Add(WriteShape(s, True))
                Next
                diagrams.Add(diagram)
            Next
            Dim doc As New XDocument(New XElement("project", design, templates, diagrams))
            doc.Save(filePath)
        End Sub

        Private Shared Function WriteShape(s As Shape, withId As Boolean) As XElement
            Dim e As New XElement("shape", New XAttribute("kind", s.GetType().Name))
            If withId Then e.Add(New XAttribute("id", s.Id.ToString()))
            If withId AndAlso s.Template IsNot Nothing Then e.Add(New XAttribute("template", s.Template.Name))
            e.Add(New XAttribute("caption", s.GetCaptionText(0)))
            If s.LineStyle IsNot Nothing Then e.Add(New XAttribute("lineStyle", s.LineStyle.Name))
            Dim planar As PlanarShape = TryCast(s, PlanarShape)
            If planar IsNot Nothing Then
                e.Add(New XAttribute("x", planar.X), New XAttribute("y", planar.Y), New XAttribute("width", planar.Width), New XAttribute("height", planar.Height))
                If planar.FillStyle IsNot Nothing Then e.Add(New XAttribute("fillStyle", planar.FillStyle.Name))
            End If
            Dim label As GeneralShapes.Label = TryCast(s, GeneralShapes.Label)
            If label IsNot Nothing Then e.Add(New XAttribute("pinX", label.PinPosition.X), New XAttribute("pinY", label.PinPosition.Y))
            If TypeOf s Is GeneralShapes.CircularArc Then
                Dim p1 As Point = s.GetControlPointPosition(-1)
                Dim p2 As Point = s.GetControlPointPosition(-2)
                e.Add(New XAttribute("x1", p1.X), New XAttribute("y1", p1.Y), New XAttribute("x2", p2.X), New XAttribute("y2", p2.Y))
            End If
            For Each c In s.GetConnections()
                e.Add(New XElement("glue", New XAttribute("own", CInt(c.OwnPoint)), New XAttribute("shape", c.OtherShape.Id.ToString()), New XAttribute("point", CInt(c.OtherPoint))))
            Next
            Return e
        End Function

        Private Shared Function ReadColor(text As String) As Color
            Return Color.FromArgb(Convert.ToInt32(text, 16))
        End Function

        Private Shared Function WriteColor(c As Color) As String
            Return c.ToArgb().ToString("X8")
        End Function
    End Class

End Namespace

Namespace Dataweb.NShape.Advanced

    ''' <summary>Holds the open project read from its store: design, templates and diagrams.</summary>
    Partial Public Class CachedRepository
        Inherits Component

        Private openPath As String

        Public Property ProjectName As String
        Public Property Store As XmlStore
        Public Property Version As Integer

        Public Property Design As Design
        Public Property Templates As IList(Of Template) = New List(Of Template)
        Public Property Diagrams As IList(Of Diagram) = New List(Of Diagram)

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return openPath IsNot Nothing
            End Get
        End Property

        Friend Sub Open()
            Store.Read(Me, Store.ProjectFilePath)
            openPath = Store.ProjectFilePath
        End Sub

        Friend Sub Close()
            openPath = Nothing
            Design = Nothing
            Templates = New List(Of Template)
            Diagrams = New List(Of Diagram)
        End Sub

        ''' <summary>The template of that title, or Nothing.</summary>
        Public Function GetTemplate(name As String) As Template
            Return Templates.FirstOrDefault(Function(t) t.Name = name)
        End Function

        Public Function GetTemplates() As IEnumerable(Of Template)
            Return Templates
        End Function

        ''' <summary>The diagram of that name, or Nothing.</summary>
        Public Function GetDiagram(name As String) As Diagram
            Return Diagrams.FirstOrDefault(Function(d) d.Name = name)
        End Function

        Public Function GetDiagrams() As IEnumerable(Of Diagram)
            Return Diagrams
        End Function

        ''' <summary>Writes the open project back to the file it was opened from.</summary>
        Public Sub SaveChanges()
            If openPath Is Nothing Then Return
            Store.Write(Me, openPath)
        End Sub
    End Class

End Namespace
