' A plain stand-in for the CorelDRAW host program, not CorelDRAW itself: it keeps the document in
' memory and shows nothing on screen. It holds only the members that Drawmarker calls, and it keeps
' the points of what was drawn in plain public fields so that a test can read them.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

''' <summary>
''' Keeps a drawing in memory as documents holding pages, layers and shapes, with each shape's
''' outline stored as subpaths of nodes. The layer's Create methods put the new shape in front of
''' its layer and make it the only selection. Moving, rotating and copying a shape act on its own
''' nodes and on those of the shapes it holds.
''' </summary>
Public Enum cdrShapeType
    cdrCurveShape
    cdrRectangleShape
    cdrTextShape
    cdrGroupShape
    cdrSelectionShape
    cdrGuidelineShape
End Enum

Public Enum cdrTextType
    cdrArtisticText
    cdrParagraphText
End Enum

Public Enum CdrLineStyle
    cdrOutlineSolid
End Enum

Public Enum cdrArrowHead
    cdrArrowNone
End Enum

<ProgId("CorelDRAW.Application"), ComVisible(True)>
Public Class Application
    Public Unit As Integer
    Public Visible As Boolean
    Public ActiveDocument As Document
    Public ActiveWindow As New Window

    Public Function CreateDocument() As Document
        ActiveDocument = New Document
        Return ActiveDocument
    End Function

    Public ReadOnly Property ActivePage As Page
        Get
            Return ActiveDocument.ActivePage
        End Get
    End Property

    Public ReadOnly Property ActiveLayer As Layer
        Get
            Return ActiveDocument.ActiveLayer
        End Get
    End Property

    ''' <summary>The selection as one shape of its own, whose Group joins the selected shapes.</summary>
    Public ReadOnly Property ActiveSelection As Shape
        Get
            Dim s As New Shape(cdrShapeType.cdrSelectionShape)
            s.Children.AddRange(ActiveDocument.Selection)
            s.Document = ActiveDocument
            Return s
        End Get
    End Property

    Public ReadOnly Property ActiveSelectionRange As ShapeRange
        Get
            Return New ShapeRange(ActiveDocument.Selection)
        End Get
    End Property

    Public Function CreateCMYKColor(C As Integer, M As Integer, Y As Integer, K As Integer) As Color
        Return New Color With {.C = C, .M = M, .Y = Y, .K = K}
    End Function

    Public Function CreateRGBColor(R As Integer, G As Integer, B As Integer) As Color
        Return New Color With {.R = R, .G = G, .B = B}
    End Function
End Class

Public Class Window
    Public ActiveView As New View
    Public FullScreen As Boolean
End Class

Public Class View
    Public FittedToPage As Boolean

    Public Sub ToFitPage()
        FittedToPage = True
    End Sub
End Class

Public Class Document
    ''' <summary>
    ''' In this stub the unit is only stored and coordinates are kept exactly as given, whereas in
    ''' CorelDRAW the document's unit sets how the numbers passed to its drawing methods are read.
    ''' </summary>
    Public Unit As Integer
    Public Pages As New Pages
    Public MasterPage As New Page
    Public Selection As New List(Of Shape)

    ''' <summary>A new document has page 1 with one active layer.</summary>
    Public Sub New()
        MasterPage.Document = Me
        Dim p As New Page With {.Document = Me}
        Pages.List.Add(p)
        p.CreateLayer("Layer 1")
    End Sub

    Public ReadOnly Property ActivePage As Page
        Get
            ' In this stub the active page is always page 1, unlike CorelDRAW, where it is
            ' whichever page is current.
            Return Pages(1)
        End Get
    End Property

    Public ReadOnly Property ActiveLayer As Layer
        Get
            Return ActivePage.ActiveLayer
        End Get
    End Property

    Public Function CreateCurve() As Curve
        Return New Curve
    End Function

    ''' <summary>Makes exactly the given shapes the selection.</summary>
    Public Sub CreateSelection(ParamArray Shapes() As Shape)
        Selection.Clear()
        Selection.AddRange(Shapes)
    End Sub
End Class

''' <summary>Items found by 1-based index or, for a string, by the name of the first that has it.</summary>
Public Class Collection(Of T As Class)
    Implements IEnumerable
    Public List As New List(Of T)
    Private ReadOnly NameFor As Func(Of T, String)

    Public Sub New(NameFor As Func(Of T, String))
        Me.NameFor = NameFor
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As T
        Get
            If TypeOf Index Is String Then
                Dim found = List.Find(Function(x) NameFor(x) = CStr(Index))
                If found Is Nothing Then Throw New ArgumentException("Nothing named " & CStr(Index))
                Return found
            End If
            Return List(CInt(Index) - 1)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.ToArray().GetEnumerator()
    End Function
End Class

Public Class Pages
    Inherits Collection(Of Page)

    Public Sub New()
        MyBase.New(Function(p) "")
    End Sub
End Class

Public Class Page
    Public Document As Document
    Public Layers As New Layers
    Public ActiveLayer As Layer
    Public SizeWidth, SizeHeight As Double
    Private Guides As Layer

    Public Sub SetSize(Width As Double, Height As Double)
        SizeWidth = Width
        SizeHeight = Height
    End Sub

    Public ReadOnly Property GuidesLayer As Layer
        Get
            If Guides Is Nothing Then Guides = New Layer With {.Name = "Guides", .Page = Me}
            Return Guides
        End Get
    End Property

    ''' <summary>Adds a layer and makes it the active one.</summary>
    Public Function CreateLayer(Name As String) As Layer
        ActiveLayer = New Layer With {.Name = Name, .Page = Me}
        Layers.List.Add(ActiveLayer)
        Return ActiveLayer
    End Function

    ''' <summary>The top-level shapes of all the page's layers.</summary>
    Public ReadOnly Property Shapes As Shapes
        Get
            Dim all As New Shapes
            For Each l As Layer In Layers.List
                all.List.AddRange(l.Shapes.List)
            Next
            Return all
        End Get
    End Property
End Class

Public Class Layers
    Inherits Collection(Of Layer)

    Public Sub New()
        MyBase.New(Function(l) l.Name)
    End Sub
End Class

Public Class Layer
    Public Name As String
    Public Page As Page
    Public Visible As Boolean = True
    Public Editable As Boolean = True
    Public Printable As Boolean = True
    Public Shapes As New Shapes

    Public Sub Activate()
        Page.ActiveLayer = Me
    End Sub

    Public ReadOnly Property SelectableShapes As Shapes
        Get
            Return Shapes
        End Get
    End Property

    ''' <summary>Puts a new shape in front on this layer and makes it the selection.</summary>
    Friend Function Add(s As Shape) As Shape
        s.Layer = Me
        s.Document = Page.Document
        Shapes.List.Insert(0, s)
        If s.Document IsNot Nothing Then s.Document.CreateSelection(s)
        Return s
    End Function

    Public Function CreateLineSegment(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Shape
        Dim s As New Shape(cdrShapeType.cdrCurveShape)
        s.Curve.CreateSubPath(x1, y1).AppendLineSegment(x2, y2)
        Return Add(s)
    End Function

    Public Function CreateCurveSegment2(x1 As Double, y1 As Double, c1x As Double, c1y As Double, c2x As Double, c2y As Double, x2 As Double, y2 As Double) As Shape
        Dim s As New Shape(cdrShapeType.cdrCurveShape)
        s.Curve.CreateSubPath(x1, y1).AppendCurveSegment2(x2, y2, c1x, c1y, c2x, c2y)
        Return Add(s)
    End Function

    ''' <summary>A rectangle between two corners with a roundness for each corner.</summary>
    Public Function CreateRectangle(Left As Double, Top As Double, Right As Double, Bottom As Double, Optional RadiusUL As Integer = 0, Optional RadiusUR As Integer = 0, Optional RadiusLR As Integer = 0, Optional RadiusLL As Integer = 0) As Shape
        Dim s As New Shape(cdrShapeType.cdrRectangleShape)
        s.CornerRadius = {RadiusUL, RadiusUR, RadiusLR, RadiusLL}
        With s.Curve.CreateSubPath(Left, Top)
            .AppendLineSegment(Right, Top)
            .AppendLineSegment(Right, Bottom)
            .AppendLineSegment(Left, Bottom)
            .Closed = True
        End With
        Return Add(s)
    End Function

    Public Function CreateArtisticText(Left As Double, Bottom As Double, Text As String) As Shape
        Dim s As New Shape(cdrShapeType.cdrTextShape)
        s.Text.Story = Text
        s.Curve.CreateSubPath(Left, Bottom)
        Return Add(s)
    End Function

    Public Function CreateGuideAngle(x As Double, y As Double, Angle As Double) As Shape
        Dim s As New Shape(cdrShapeType.cdrGuidelineShape) With {.Angle = Angle}
        s.Curve.CreateSubPath(x, y)
        Return Add(s)
    End Function
End Class

''' <summary>The text of a text shape: artistic or paragraph, and its characters.</summary>
Public Class Text
    Public Type As cdrTextType
    Public Story As String
End Class

''' <summary>Shapes(1) is the front-most; Shapes("name") the first top-level shape of that name.</summary>
Public Class Shapes
    Inherits Collection(Of Shape)

    Public Sub New()
        MyBase.New(Function(s) s.Name)
    End Sub
End Class

Public Class Shape
    Public Name As String = ""
    Public Type As cdrShapeType
    Public Curve As New Curve
    Public Fill As New Fill
    Public Outline As New Outline
    Public Text As New Text
    Public Angle As Double
    Public CornerRadius As Integer()
    ''' <summary>The shapes a group or the selection holds.</summary>
    Public Children As New List(Of Shape)
    Public Layer As Layer
    Public Document As Document

    Public Sub New(Type As cdrShapeType)
        Me.Type = Type
    End Sub

    Public Property Selected As Boolean
        Get
            Return Document IsNot Nothing AndAlso Document.Selection.Contains(Me)
        End Get
        Set(value As Boolean)
            If value = Selected Then Return
            If value Then Document.Selection.Add(Me) Else Document.Selection.Remove(Me)
        End Set
    End Property

    ''' <summary>Every node and control point of the shape and of the shapes it holds.</summary>
    Public Function Nodes() As List(Of Node)
        Dim all As New List(Of Node)
        For Each p As SubPath In Curve.SubPaths
            all.AddRange(p.Nodes)
        Next
        For Each c As Shape In Children
            all.AddRange(c.Nodes())
        Next
        Return all
    End Function

    Private Sub Transform(f As Func(Of Double, Double, Double()))
        For Each n As Node In Nodes()
            n.Transform(f)
        Next
    End Sub

    Public Sub Move(DeltaX As Double, DeltaY As Double)
        Transform(Function(x, y) New Double() {x + DeltaX, y + DeltaY})
    End Sub

    ''' <summary>Left, bottom, right and top of every node the shape holds.</summary>
    Public Function Bounds() As Double()
        Dim b() As Double = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
        For Each n As Node In Nodes()
            b = {Math.Min(b(0), n.X), Math.Min(b(1), n.Y), Math.Max(b(2), n.X), Math.Max(b(3), n.Y)}
        Next
        Return b
    End Function

    ''' <summary>Turns the shape counter-clockwise by Angle degrees about the centre of its bounds.</summary>
    Public Sub Rotate(Angle As Double)
        Dim b = Bounds()
        Dim cx = (b(0) + b(2)) / 2, cy = (b(1) + b(3)) / 2
        Dim c = Math.Cos(Angle * Math.PI / 180), s = Math.Sin(Angle * Math.PI / 180)
        Transform(Function(x, y) New Double() {cx + (x - cx) * c - (y - cy) * s, cy + (x - cx) * s + (y - cy) * c})
    End Sub

    Private Function Copy() As Shape
        Dim s As Shape = DirectCast(MemberwiseClone(), Shape)
        s.Curve = New Curve
        s.Curve.CopyAssign(Curve)
        s.Text = New Text With {.Type = Text.Type, .Story = Text.Story}
        s.Fill = New Fill With {.UniformColor = Fill.UniformColor, .NoFill = Fill.NoFill}
        s.Outline = New Outline With {.Width = Outline.Width, .Color = Outline.Color, .NoOutline = Outline.NoOutline}
        s.Children = Children.ConvertAll(Function(c) c.Copy())
        Return s
    End Function

    ''' <summary>A copy in front of all on the same layer, groups copied whole.</summary>
    Public Function Duplicate(Optional OffsetX As Double = 0, Optional OffsetY As Double = 0) As Shape
        Dim s = Layer.Add(Copy())
        s.Move(OffsetX, OffsetY)
        Return s
    End Function

    Public Sub Delete()
        Layer.Shapes.List.Remove(Me)
        Selected = False
    End Sub

    Public Sub OrderToFront()
        Layer.Shapes.List.Remove(Me)
        Layer.Shapes.List.Insert(0, Me)
    End Sub

    Public Sub ConvertToCurves()
        ' In this stub only the type changes and the nodes and text stay as they were, whereas
        ' CorelDRAW replaces the shape with a curve object that traces its outline.
        Type = cdrShapeType.cdrCurveShape
    End Sub

    ''' <summary>Joins the shapes of a selection into one group on the active layer.</summary>
    Public Function Group() As Shape
        Dim g As New Shape(cdrShapeType.cdrGroupShape)
        For Each s As Shape In Children
            s.Layer.Shapes.List.Remove(s)
            g.Children.Add(s)
        Next
        Return Document.ActiveLayer.Add(g)
    End Function
End Class

Public Class ShapeRange
    Public Shapes As List(Of Shape)

    Public Sub New(Shapes As IEnumerable(Of Shape))
        Me.Shapes = New List(Of Shape)(Shapes)
    End Sub

    Public Sub SetOutlineProperties(Optional Width As Double = -1, Optional Color As Color = Nothing)
        For Each s As Shape In Shapes
            s.Outline.SetProperties(Width, Color)
        Next
    End Sub
End Class

Public Class Color
    Public C, M, Y, K As Integer
    Public R, G, B As Integer

    Public Sub CMYKAssign(C As Integer, M As Integer, Y As Integer, K As Integer)
        Me.C = C : Me.M = M : Me.Y = Y : Me.K = K
    End Sub
End Class

Public Class Fill
    Public NoFill As Boolean
    Public UniformColor As New Color

    Public Sub ApplyNoFill()
        NoFill = True
    End Sub
End Class

Public Class Outline
    Public Width As Double
    Public Color As Color
    Public NoOutline As Boolean

    ''' <summary>Sets what is given: a negative width or no colour leaves that property as it was.</summary>
    Public Sub SetProperties(Optional Width As Double = -1, Optional Color As Color = Nothing)
        If Width >= 0 Then Me.Width = Width
        If Color IsNot Nothing Then Me.Color = Color
        NoOutline = False
    End Sub

    Public Sub SetNoOutline()
        NoOutline = True
    End Sub
End Class

Public Class Curve
    Public SubPaths As New List(Of SubPath)

    Public Function CreateSubPath(x As Double, y As Double) As SubPath
        Dim p As New SubPath
        p.Nodes.Add(New Node With {.X = x, .Y = y})
        SubPaths.Add(p)
        Return p
    End Function

    ''' <summary>Makes this curve a copy of Source.</summary>
    Public Sub CopyAssign(Source As Curve)
        SubPaths = Source.SubPaths.ConvertAll(Function(p) p.Copy())
    End Sub
End Class

Public Class SubPath
    Public Nodes As New List(Of Node)
    Public Closed As Boolean

    Public Sub AppendLineSegment(x As Double, y As Double, Optional AppendAtBeginning As Boolean = False)
        ' In this stub AppendAtBeginning is ignored and the node always goes at the end, unlike
        ' CorelDRAW, which adds the segment at the start of the subpath when it is True.
        Nodes.Add(New Node With {.X = x, .Y = y})
    End Sub

    ''' <summary>A curved segment to (x, y), bent by two control points.</summary>
    Public Sub AppendCurveSegment2(x As Double, y As Double, c1x As Double, c1y As Double, c2x As Double, c2y As Double)
        Nodes.Add(New Node With {.X = x, .Y = y, .Controls = {c1x, c1y, c2x, c2y}})
    End Sub

    Public ReadOnly Property StartPoint As Node
        Get
            Return Nodes(0)
        End Get
    End Property

    Public ReadOnly Property EndPoint As Node
        Get
            Return Nodes(Nodes.Count - 1)
        End Get
    End Property

    Friend Function Copy() As SubPath
        Return New SubPath With {.Closed = Closed, .Nodes = Nodes.ConvertAll(Function(n) New Node With {.X = n.X, .Y = n.Y, .Controls = n.Controls?.Clone()})}
    End Function
End Class

''' <summary>A node of a subpath; Controls holds the two control points of a curved segment that ends here.</summary>
Public Class Node
    Public X, Y As Double
    Public Controls As Double()

    Friend Sub Transform(f As Func(Of Double, Double, Double()))
        Dim p = f(X, Y)
        X = p(0) : Y = p(1)
        If Controls Is Nothing Then Return
        Dim a = f(Controls(0), Controls(1)), b = f(Controls(2), Controls(3))
        Controls = {a(0), a(1), b(0), b(1)}
    End Sub
End Class
