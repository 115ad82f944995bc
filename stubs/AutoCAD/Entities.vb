' Stand-in for AutoCAD's entities (Autodesk.AutoCAD.DatabaseServices): the properties MyCAD sets,
' their geometry for extents, transforms, offsets, areas and intersections of straight segments,
' and a one-line description that the host prints.
Imports System.Globalization
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.DatabaseServices
    ''' <summary>
    ''' Entity classes keep the drawing properties the caller sets and derive their geometry from a
    ''' per-type list of points. GeometricExtents takes the box around Points, IntersectWith crosses
    ''' the straight pieces that Segments builds from those points, and TransformBy passes the
    ''' matrix on to each type's own Transform. Polylines, circles, block references and their
    ''' attributes add areas, offsets, clones and reference placement. Describe renders an entity as
    ''' a one-line text summary.
    ''' </summary>
    Public Enum Intersect
        OnBothOperands = 0
        ExtendThis = 1
        ExtendArgument = 2
        ExtendBoth = 3
    End Enum

    Public Enum TextHorizontalMode
        TextLeft = 0
        TextCenter = 1
        TextRight = 2
        TextAlign = 3
        TextMid = 4
        TextFit = 5
    End Enum

    Public Enum TextVerticalMode
        TextBase = 0
        TextBottom = 1
        TextVerticalMid = 2
        TextTop = 3
    End Enum

    <Flags>
    Public Enum HatchLoopTypes
        [Default] = 0
        External = 1
        Outermost = 16
    End Enum

    Public Enum HatchPatternType
        UserDefined = 0
        PreDefined = 1
        CustomDefined = 2
    End Enum

    Public Structure Extents3d
        Public ReadOnly MinPoint As Point3d, MaxPoint As Point3d
        Public Sub New(min As Point3d, max As Point3d)
            MinPoint = min : MaxPoint = max
        End Sub
    End Structure

    Public MustInherit Class Entity
        Inherits DBObject
        Public Property Layer As String
        Public Property Linetype As String = "ByLayer"
        Public Property LinetypeScale As Double = 1
        Public Property ColorIndex As Integer = 256

        ''' <summary>
        ''' Unlike AutoCAD, which copies the current color, linetype and linetype scale from the
        ''' database, this stub takes only the current layer and resets the rest to ByLayer, 256 and
        ''' 1.
        ''' </summary>
        Public Sub SetDatabaseDefaults()
            Dim db = If(Me.Db, ApplicationServices.HostApplicationServices.WorkingDatabase)
            Layer = db.LayerName(db.Clayer)
            Linetype = "ByLayer" : ColorIndex = 256 : LinetypeScale = 1
        End Sub

        ''' <summary>The points that stand for the entity's shape, in world coordinates.</summary>
        Friend MustOverride Function Points() As List(Of Point3d)
        Friend MustOverride Sub Transform(m As Matrix3d)
        Friend Overridable Function Describe() As String
            Return String.Join(" ", Points())
        End Function

        Public Overridable ReadOnly Property GeometricExtents As Extents3d
            Get
                Dim p = Points()
                If p.Count = 0 Then Throw New Runtime.Exception("eInvalidExtents")
                Return New Extents3d(New Point3d(p.Min(Function(q) q.X), p.Min(Function(q) q.Y), p.Min(Function(q) q.Z)),
                                     New Point3d(p.Max(Function(q) q.X), p.Max(Function(q) q.Y), p.Max(Function(q) q.Z)))
            End Get
        End Property

        Public Sub TransformBy(m As Matrix3d)
            Transform(m)
        End Sub

        ''' <summary>Straight segments of the shape; arcs are taken by their chords.</summary>
        Friend Overridable Function Segments() As List(Of Point3d())
            Dim p = Points(), s As New List(Of Point3d())
            For i = 1 To p.Count - 1
                s.Add({p(i - 1), p(i)})
            Next
            Return s
        End Function

        ''' <summary>Crossings of straight segments; an extended operand counts its segments as endless lines.</summary>
        Public Sub IntersectWith(other As Entity, kind As Intersect, points As Point3dCollection, thisGsMarker As IntPtr, otherGsMarker As IntPtr)
            ' Both GsMarker arguments are ignored here, whereas AutoCAD uses them to limit the
            ' test to sub-entities.
            Dim extThis = kind = Intersect.ExtendThis OrElse kind = Intersect.ExtendBoth
            Dim extOther = kind = Intersect.ExtendArgument OrElse kind = Intersect.ExtendBoth
            For Each a In Segments()
                For Each b In other.Segments()
                    Dim d1x = a(1).X - a(0).X, d1y = a(1).Y - a(0).Y, d2x = b(1).X - b(0).X, d2y = b(1).Y - b(0).Y
                    Dim den = d1x * d2y - d1y * d2x
                    If Math.Abs(den) < 0.000000001 Then Continue For
                    Dim t = ((b(0).X - a(0).X) * d2y - (b(0).Y - a(0).Y) * d2x) / den
                    Dim u = ((b(0).X - a(0).X) * d1y - (b(0).Y - a(0).Y) * d1x) / den
                    Const e = 0.000000001
                    If (extThis OrElse (t >= -e AndAlso t <= 1 + e)) AndAlso (extOther OrElse (u >= -e AndAlso u <= 1 + e)) Then
                        Dim p As New Point3d(a(0).X + t * d1x, a(0).Y + t * d1y, a(0).Z)
                        If Not points.Any(Function(q) Math.Abs(q.X - p.X) < e AndAlso Math.Abs(q.Y - p.Y) < e) Then points.Add(p)
                    End If
                Next
            Next
        End Sub

        Friend Shared Function F(v As Double) As String
            Return v.ToString("0.###", CultureInfo.InvariantCulture)
        End Function
    End Class

    Public MustInherit Class Curve
        Inherits Entity
        Public Overridable ReadOnly Property Area As Double
            Get
                Return 0
            End Get
        End Property
        Public Overridable Function GetOffsetCurves(offset As Double) As DBObjectCollection
            Throw New Runtime.Exception("eNotApplicable")
        End Function
    End Class

    Public Class Line
        Inherits Curve
        Public Property StartPoint As Point3d
        Public Property EndPoint As Point3d
        Public Sub New()
        End Sub
        Public Sub New(pointer1 As Point3d, pointer2 As Point3d)
            StartPoint = pointer1 : EndPoint = pointer2
        End Sub
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d) From {StartPoint, EndPoint}
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            StartPoint = StartPoint.TransformBy(m) : EndPoint = EndPoint.TransformBy(m)
        End Sub
    End Class

    Public Class Polyline
        Inherits Curve
        Friend Class Vertex
            Public Pt As Point2d, Bulge, StartWidth, EndWidth As Double
        End Class
        Friend Vertices As New List(Of Vertex)
        Public Property Closed As Boolean
        Public Sub AddVertexAt(index As Integer, pt As Point2d, bulge As Double, startWidth As Double, endWidth As Double)
            Vertices.Insert(index, New Vertex With {.Pt = pt, .Bulge = bulge, .StartWidth = startWidth, .EndWidth = endWidth})
        End Sub
        Public ReadOnly Property NumberOfVertices As Integer
            Get
                Return Vertices.Count
            End Get
        End Property
        Public Function GetPoint2dAt(index As Integer) As Point2d
            Return Vertices(index).Pt
        End Function
        Public Sub SetBulgeAt(index As Integer, bulge As Double)
            Vertices(index).Bulge = bulge
        End Sub
        Public Sub SetStartWidthAt(index As Integer, width As Double)
            Vertices(index).StartWidth = width
        End Sub
        Public Sub SetEndWidthAt(index As Integer, width As Double)
            Vertices(index).EndWidth = width
        End Sub
        Friend Overrides Function Points() As List(Of Point3d)
            Return Vertices.Select(Function(v) New Point3d(v.Pt.X, v.Pt.Y, 0)).ToList()
        End Function
        Friend Overrides Function Segments() As List(Of Point3d())
            Dim s = MyBase.Segments()
            If Closed AndAlso Vertices.Count > 2 Then s.Add({Points().Last(), Points()(0)})
            Return s
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            Dim a = m.ToArray(), flip = a(0) * a(5) - a(1) * a(4) < 0
            For Each v In Vertices
                Dim p = New Point3d(v.Pt.X, v.Pt.Y, 0).TransformBy(m)
                v.Pt = New Point2d(p.X, p.Y)
                If flip Then v.Bulge = -v.Bulge
            Next
        End Sub
        ''' <summary>Enclosed area, as if closed; a bulge adds or takes its arc segment.</summary>
        Public Overrides ReadOnly Property Area As Double
            Get
                Dim sum = 0.0, n = Vertices.Count
                For i = 0 To n - 1
                    Dim a = Vertices(i), b = Vertices((i + 1) Mod n)
                    sum += (a.Pt.X * b.Pt.Y - b.Pt.X * a.Pt.Y) / 2
                    If a.Bulge <> 0 AndAlso (Closed OrElse i < n - 1) Then
                        Dim c = a.Pt.GetVectorTo(b.Pt), chord = Math.Sqrt(c.X * c.X + c.Y * c.Y)
                        Dim th = 4 * Math.Atan(a.Bulge), r = chord / (2 * Math.Sin(th / 2))
                        sum += r * r / 2 * (th - Math.Sin(th))
                    End If
                Next
                Return Math.Abs(sum)
            End Get
        End Property
        ''' <summary>Each straight segment moved by offset to its right (outward for a counter-clockwise loop), joined at their crossings.</summary>
        Public Overrides Function GetOffsetCurves(offset As Double) As DBObjectCollection
            ' A zero-length segment has no direction: AutoCAD leaves it out, and so does this.
            Dim result = CType(Clone(), Polyline), v = result.Vertices
            For i = v.Count - 1 To 1 Step -1
                If v(i).Pt.Equals(v(i - 1).Pt) Then v.RemoveAt(i)
            Next
            If Closed AndAlso v.Count > 1 AndAlso v(0).Pt.Equals(v(v.Count - 1).Pt) Then v.RemoveAt(v.Count - 1)
            ' Bulges and widths are copied unchanged, and the vertices move as if every segment
            ' were straight; AutoCAD offsets arc segments as arcs.
            Dim n = v.Count, segs = If(Closed, n, n - 1), lines As New List(Of Point2d())
            For i = 0 To segs - 1
                Dim a = v(i).Pt, b = v((i + 1) Mod n).Pt
                Dim dx = b.X - a.X, dy = b.Y - a.Y, l = Math.Sqrt(dx * dx + dy * dy)
                Dim ox = dy / l * offset, oy = -dx / l * offset
                lines.Add({New Point2d(a.X + ox, a.Y + oy), New Point2d(b.X + ox, b.Y + oy)})
            Next
            For i = 0 To n - 1
                Dim p As Point2d
                If Not Closed AndAlso i = 0 Then
                    p = lines(0)(0)
                ElseIf Not Closed AndAlso i = n - 1 Then
                    p = lines(segs - 1)(1)
                Else
                    Dim l1 = lines((i - 1 + segs) Mod segs), l2 = lines(i Mod segs)
                    Dim d1 = l1(0).GetVectorTo(l1(1)), d2 = l2(0).GetVectorTo(l2(1)), den = d1.X * d2.Y - d1.Y * d2.X
                    If Math.Abs(den) < 0.000000001 Then
                        p = l2(0)
                    Else
                        Dim t = ((l2(0).X - l1(0).X) * d2.Y - (l2(0).Y - l1(0).Y) * d2.X) / den
                        p = New Point2d(l1(0).X + t * d1.X, l1(0).Y + t * d1.Y)
                    End If
                End If
                result.Vertices(i).Pt = p
            Next
            Return New DBObjectCollection From {result}
        End Function
        Public Overrides Function Clone() As Object
            Dim c = CType(MyBase.Clone(), Polyline)
            c.Vertices = Vertices.Select(Function(v) New Vertex With {.Pt = v.Pt, .Bulge = v.Bulge, .StartWidth = v.StartWidth, .EndWidth = v.EndWidth}).ToList()
            Return c
        End Function
        Friend Overrides Function Describe() As String
            Return If(Closed, "closed ", "") & String.Join(" ", Vertices.Select(Function(v) v.Pt.ToString() & If(v.Bulge <> 0, "b" & F(v.Bulge), "") & If(v.StartWidth <> 0, "w" & F(v.StartWidth), "")))
        End Function
    End Class

    Public Class Circle
        Inherits Curve
        Public Property Center As Point3d
        Public Property Radius As Double
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d) From {New Point3d(Center.X - Radius, Center.Y - Radius, Center.Z), New Point3d(Center.X + Radius, Center.Y + Radius, Center.Z)}
        End Function
        ''' <summary>
        ''' A circle gives no segments, so IntersectWith never finds a crossing with a circle in
        ''' this stub, while AutoCAD computes them.
        ''' </summary>
        Friend Overrides Function Segments() As List(Of Point3d())
            Return New List(Of Point3d())
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            Dim r = New Point3d(Center.X + Radius, Center.Y, Center.Z).TransformBy(m)
            Center = Center.TransformBy(m)
            Radius = Math.Sqrt((r.X - Center.X) ^ 2 + (r.Y - Center.Y) ^ 2)
        End Sub
        Public Overrides ReadOnly Property Area As Double
            Get
                Return Math.PI * Radius * Radius
            End Get
        End Property
        Public Overrides Function GetOffsetCurves(offset As Double) As DBObjectCollection
            Dim c = CType(Clone(), Circle)
            c.Radius += offset
            Return New DBObjectCollection From {c}
        End Function
        Friend Overrides Function Describe() As String
            Return "center " & Center.ToString() & " radius " & F(Radius)
        End Function
    End Class

    Public Class Arc
        Inherits Curve
        ''' <summary>
        ''' An arc has no points here, so its GeometricExtents throws eInvalidExtents and Transform
        ''' leaves it unchanged; AutoCAD arcs have real extents and do transform.
        ''' </summary>
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d)
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
        End Sub
    End Class

    Public Class Leader
        Inherits Curve
        Friend Vertices As New List(Of Point3d)
        Public Property Dimldrblk As ObjectId
        Public Property Dimscale As Double = 1
        Public Property HasArrowHead As Boolean
        Public Sub AppendVertex(p As Point3d)
            Vertices.Add(p)
        End Sub
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d)(Vertices)
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            Vertices = Vertices.Select(Function(p) p.TransformBy(m)).ToList()
        End Sub
        Public Overrides Function Clone() As Object
            Dim c = CType(MyBase.Clone(), Leader)
            c.Vertices = New List(Of Point3d)(Vertices)
            Return c
        End Function
        Friend Overrides Function Describe() As String
            Dim arrow = If(Dimldrblk.Obj Is Nothing, "", " arrow " & CType(Dimldrblk.Obj, SymbolTableRecord).Name)
            Return MyBase.Describe() & arrow & " scale " & F(Dimscale)
        End Function
    End Class

    Public Class DBText
        Inherits Entity
        Public Property Position As Point3d
        Public Property AlignmentPoint As Point3d
        Public Property Height As Double = 2.5
        Public Property HorizontalMode As TextHorizontalMode
        Public Property VerticalMode As TextVerticalMode
        Public Property Rotation As Double
        Public Property TextString As String = ""
        Public Property TextStyle As ObjectId
        Public Property WidthFactor As Double = 1
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d) From {Position}
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            Position = Position.TransformBy(m) : AlignmentPoint = AlignmentPoint.TransformBy(m)
        End Sub
        Friend Overrides Function Describe() As String
            Dim at = If(HorizontalMode = TextHorizontalMode.TextLeft AndAlso VerticalMode = TextVerticalMode.TextBase, Position, AlignmentPoint)
            Return at.ToString() & " h " & F(Height) & " """ & TextString & """"
        End Function
    End Class

    Public Class MText
        Inherits Entity
        Public Property Contents As String = ""
        Public Property Location As Point3d
        Public Property Width As Double
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d) From {Location}
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            Location = Location.TransformBy(m)
        End Sub
        Friend Overrides Function Describe() As String
            Return Location.ToString() & " """ & Contents & """"
        End Function
    End Class

    Public MustInherit Class Dimension
        Inherits Entity
        Public Property Dimlfac As Double = 1
        Public Property DimLinePoint As Point3d
        Public Property XLine1Point As Point3d
        Public Property XLine2Point As Point3d
        Friend Overrides Function Points() As List(Of Point3d)
            Return New List(Of Point3d) From {XLine1Point, XLine2Point, DimLinePoint}
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            DimLinePoint = DimLinePoint.TransformBy(m) : XLine1Point = XLine1Point.TransformBy(m) : XLine2Point = XLine2Point.TransformBy(m)
        End Sub
    End Class

    Public Class RotatedDimension
        Inherits Dimension
        Public Property Rotation As Double
        Friend Overrides Function Describe() As String
            Dim d = Math.Abs((XLine2Point.X - XLine1Point.X) * Math.Cos(Rotation) + (XLine2Point.Y - XLine1Point.Y) * Math.Sin(Rotation))
            Return MyBase.Describe() & " measures " & F(d * Dimlfac)
        End Function
    End Class

    Public Class AlignedDimension
        Inherits Dimension
        Friend Overrides Function Describe() As String
            Dim v = XLine1Point.GetVectorTo(XLine2Point)
            Return MyBase.Describe() & " measures " & F(Math.Sqrt(v.X * v.X + v.Y * v.Y) * Dimlfac)
        End Function
    End Class

    Public Class Hatch
        Inherits Entity
        Friend Loops As New List(Of ObjectId)
        Friend PatternName As String = ""
        Public Property Associative As Boolean
        Public Property Normal As Vector3d
        Public Property PatternScale As Double = 1
        ''' <summary>
        ''' The pattern type is ignored and only the name is kept, and AppendLoop below likewise
        ''' ignores the loop type.
        ''' </summary>
        Public Sub SetHatchPattern(type As HatchPatternType, name As String)
            PatternName = name
        End Sub
        Public Sub AppendLoop(type As HatchLoopTypes, ids As ObjectIdCollection)
            Loops.AddRange(ids)
        End Sub
        ''' <summary>
        ''' This does nothing in the stub; in AutoCAD it computes the hatch lines.
        ''' </summary>
        Public Sub EvaluateHatch(underEstimateNumLines As Boolean)
        End Sub
        Friend Overrides Function Points() As List(Of Point3d)
            Return Loops.Where(Function(id) TypeOf id.Obj Is Entity).SelectMany(Function(id) CType(id.Obj, Entity).Points()).ToList()
        End Function
        ''' <summary>
        ''' A hatch is left unchanged by a transform here, unlike AutoCAD, which moves it with the
        ''' matrix.
        ''' </summary>
        Friend Overrides Sub Transform(m As Matrix3d)
        End Sub
        Public Overrides Function Clone() As Object
            Dim c = CType(MyBase.Clone(), Hatch)
            c.Loops = New List(Of ObjectId)(Loops)
            Return c
        End Function
        Friend Overrides Function Describe() As String
            Return PatternName & " scale " & F(PatternScale) & " loops " & String.Join(" ", Loops.Select(Function(id) id.Handle.ToString()))
        End Function
    End Class

    Public Class AttributeDefinition
        Inherits DBText
        Public Property Tag As String = ""
        Public Property Constant As Boolean
    End Class

    Public Class AttributeReference
        Inherits DBText
        Public Property Tag As String = ""
        ''' <summary>Takes the definition's tag, value, text settings and layer, placed by the reference's transform.</summary>
        Public Sub SetAttributeFromBlock(def As AttributeDefinition, transform As Matrix3d)
            Tag = def.Tag : TextString = def.TextString : Layer = def.Layer
            HorizontalMode = def.HorizontalMode : VerticalMode = def.VerticalMode : WidthFactor = def.WidthFactor : TextStyle = def.TextStyle
            Position = def.Position.TransformBy(transform) : AlignmentPoint = def.AlignmentPoint.TransformBy(transform)
            Dim a = transform.ToArray()
            Height = def.Height * Math.Sqrt(a(0) * a(0) + a(4) * a(4))
            Rotation = def.Rotation + Math.Atan2(a(4), a(0))
        End Sub
    End Class

    Public Class AttributeCollection
        Implements IEnumerable
        Friend ReadOnly Owner As BlockReference
        Friend Items As New List(Of AttributeReference)
        Friend Sub New(owner As BlockReference)
            Me.Owner = owner
        End Sub
        Public Function AppendAttribute(a As AttributeReference) As ObjectId
            Owner.Db.Register(a)
            a.Owner = Owner
            Items.Add(a)
            Return a.ObjectId
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.Where(Function(a) Not a.Erased).Select(Function(a) a.ObjectId).ToList().GetEnumerator()
        End Function
    End Class

    Public Class DynamicBlockReferenceProperty
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property [ReadOnly] As Boolean
        Private ReadOnly allowed As Object()
        Private _value As Object
        Friend Sub New(name As String, value As Object, allowed As Object(), isReadOnly As Boolean)
            PropertyName = name : _value = value : Me.allowed = allowed : [ReadOnly] = isReadOnly
        End Sub
        Friend Function Copy() As DynamicBlockReferenceProperty
            Return New DynamicBlockReferenceProperty(PropertyName, _value, allowed, [ReadOnly])
        End Function
        Public Function GetAllowedValues() As Object()
            Return allowed
        End Function
        ''' <summary>A value is kept in the type of the property's value; one outside the allowed values is refused.</summary>
        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                If [ReadOnly] Then Throw New Runtime.Exception("eNotApplicable: " & PropertyName)
                If _value IsNot Nothing AndAlso v IsNot Nothing Then v = Convert.ChangeType(v, _value.GetType(), CultureInfo.InvariantCulture)
                If allowed.Length > 0 AndAlso Not allowed.Contains(v) Then Throw New Runtime.Exception("eInvalidInput: " & PropertyName & " = " & CStr(v))
                _value = v
            End Set
        End Property
    End Class

    Public Class DynamicBlockReferencePropertyCollection
        Inherits ObjectModel.Collection(Of DynamicBlockReferenceProperty)
    End Class

    Public Class BlockReference
        Inherits Entity
        Public Property Position As Point3d
        Public Property ScaleFactors As New Scale3d(1, 1, 1)
        ''' <summary>Rotation in the XY plane; a mirror shows as a negative X scale.</summary>
        Friend Rotation As Double
        Public ReadOnly Property BlockTableRecord As ObjectId
            Get
                Return Block.ObjectId
            End Get
        End Property
        Public ReadOnly Property AttributeCollection As AttributeCollection
        Public ReadOnly Property DynamicBlockReferencePropertyCollection As New DynamicBlockReferencePropertyCollection
        Public Sub New(position As Point3d, blockTableRecord As ObjectId)
            Me.Position = position : Block = CType(blockTableRecord.Obj, BlockTableRecord)
            AttributeCollection = New AttributeCollection(Me)
            For Each p In Block.DynamicProperties
                DynamicBlockReferencePropertyCollection.Add(p.Copy())
            Next
        End Sub
        ''' <summary>The block's definition (AutoCAD's BlockTableRecord id).</summary>
        Friend Block As BlockTableRecord
        Public ReadOnly Property DynamicBlockTableRecord As ObjectId
            Get
                Return BlockTableRecord
            End Get
        End Property
        Public ReadOnly Property IsDynamicBlock As Boolean
            Get
                Return Block.DynamicProperties.Count > 0
            End Get
        End Property
        Public ReadOnly Property BlockTransform As Matrix3d
            Get
                Dim c = Math.Cos(Rotation), s = Math.Sin(Rotation), k = ScaleFactors
                Return New Matrix3d({c * k.X, -s * k.Y, 0, Position.X, s * k.X, c * k.Y, 0, Position.Y, 0, 0, k.Z, Position.Z, 0, 0, 0, 1})
            End Get
        End Property
        Friend Overrides Function Points() As List(Of Point3d)
            Dim m = BlockTransform
            Dim p = Block.Entities.Where(Function(e) Not e.Erased AndAlso Not TypeOf e Is AttributeDefinition).SelectMany(Function(e) e.Points()).Select(Function(q) q.TransformBy(m)).ToList()
            If p.Count = 0 Then p.Add(Position)
            Return p
        End Function
        Friend Overrides Sub Transform(m As Matrix3d)
            Dim a = m.ToArray(), c = Math.Cos(Rotation), s = Math.Sin(Rotation)
            Dim x = New Vector3d(c, s, 0).TransformBy(m)
            Position = Position.TransformBy(m)
            Rotation = Math.Atan2(x.Y, x.X)
            If a(0) * a(5) - a(1) * a(4) < 0 Then
                ScaleFactors = New Scale3d(-ScaleFactors.X, ScaleFactors.Y, ScaleFactors.Z)
                Rotation += Math.PI
            End If
            For Each att In AttributeCollection.Items
                att.Transform(m)
            Next
        End Sub
        Public Overrides Function Clone() As Object
            Dim c = CType(MyBase.Clone(), BlockReference)
            c._AttributeCollection = New AttributeCollection(c) With {.Items = AttributeCollection.Items.Select(Function(a) CType(a.Clone(), AttributeReference)).ToList()}
            c._DynamicBlockReferencePropertyCollection = New DynamicBlockReferencePropertyCollection
            For Each p In DynamicBlockReferencePropertyCollection
                c._DynamicBlockReferencePropertyCollection.Add(p.Copy())
            Next
            Return c
        End Function
        Friend Overrides Function Describe() As String
            Dim s = """" & Block.Name & """ at " & Position.ToString() & " scale " & F(ScaleFactors.X) & If(Rotation <> 0, " rotation " & F(Rotation), "")
            For Each a In AttributeCollection.Items.Where(Function(x) Not x.Erased)
                s &= " " & a.Tag & "=""" & a.TextString & """"
            Next
            For Each p In DynamicBlockReferencePropertyCollection
                s &= " " & p.PropertyName & ":" & Convert.ToString(p.Value, CultureInfo.InvariantCulture)
            Next
            Return s
        End Function
    End Class
End Namespace
