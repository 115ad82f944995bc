' Stand-in for AutoCAD's Autodesk.AutoCAD.Geometry: points, vectors and matrices, plain values.
Namespace Autodesk.AutoCAD.Geometry
    Public Structure Point3d
        Public ReadOnly X As Double, Y As Double, Z As Double
        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
        Public Sub New(xyz As Double())
            Me.New(xyz(0), xyz(1), xyz(2))
        End Sub
        Default Public ReadOnly Property Item(i As Integer) As Double
            Get
                Return If(i = 0, X, If(i = 1, Y, Z))
            End Get
        End Property
        Public Function Coordinate(i As Integer) As Double
            Return Item(i)
        End Function
        Public Function GetVectorTo(p As Point3d) As Vector3d
            Return New Vector3d(p.X - X, p.Y - Y, p.Z - Z)
        End Function
        Friend Function TransformBy(m As Matrix3d) As Point3d
            Return m.Apply(X, Y, Z, 1)
        End Function
        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "({0:0.###},{1:0.###},{2:0.###})", X, Y, Z)
        End Function
    End Structure

    Public Structure Point2d
        Public ReadOnly X As Double, Y As Double
        Public Sub New(x As Double, y As Double)
            Me.X = x : Me.Y = y
        End Sub
        Public Function GetVectorTo(p As Point2d) As Vector2d
            Return New Vector2d(p.X - X, p.Y - Y)
        End Function
        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "({0:0.###},{1:0.###})", X, Y)
        End Function
    End Structure

    Public Structure Vector3d
        Public ReadOnly X As Double, Y As Double, Z As Double
        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
        Public Function TransformBy(m As Matrix3d) As Vector3d
            Dim p = m.Apply(X, Y, Z, 0)
            Return New Vector3d(p.X, p.Y, p.Z)
        End Function
    End Structure

    Public Structure Vector2d
        Public ReadOnly X As Double, Y As Double
        Public Sub New(x As Double, y As Double)
            Me.X = x : Me.Y = y
        End Sub
        ''' <summary>Angle from the X axis, 0 to 2 pi.</summary>
        Public ReadOnly Property Angle As Double
            Get
                Dim a = Math.Atan2(Y, X)
                Return If(a < 0, a + 2 * Math.PI, a)
            End Get
        End Property
    End Structure

    Public Structure Scale3d
        Public ReadOnly X As Double, Y As Double, Z As Double
        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
    End Structure

    Public Class Line3d
        Friend P1, P2 As Point3d
        Public Sub New(p1 As Point3d, p2 As Point3d)
            Me.P1 = p1 : Me.P2 = p2
        End Sub
    End Class

    ''' <summary>A 4x4 matrix, row-major, acting on column vectors.</summary>
    Public Structure Matrix3d
        Private m As Double()
        Friend Sub New(values As Double())
            m = values
        End Sub
        Private ReadOnly Property V As Double()
            Get
                Return If(m, New Double() {1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1})
            End Get
        End Property
        Public Shared Function Displacement(v As Vector3d) As Matrix3d
            Return New Matrix3d({1, 0, 0, v.X, 0, 1, 0, v.Y, 0, 0, 1, v.Z, 0, 0, 0, 1})
        End Function
        ''' <summary>Mirror in the plane through the line, perpendicular to XY.</summary>
        Public Shared Function Mirroring(l As Line3d) As Matrix3d
            Dim dx = l.P2.X - l.P1.X, dy = l.P2.Y - l.P1.Y, n = Math.Sqrt(dx * dx + dy * dy)
            Dim c = dx / n, s = dy / n
            Dim a = c * c - s * s, b = 2 * c * s
            Dim x0 = l.P1.X, y0 = l.P1.Y
            Return New Matrix3d({a, b, 0, x0 - a * x0 - b * y0, b, -a, 0, y0 - b * x0 + a * y0, 0, 0, 1, 0, 0, 0, 0, 1})
        End Function
        ''' <summary>
        ''' The point becomes an offset added after scaling: with scale 2 and point (1,1,1), (0,0,0)
        ''' goes to (1,1,1) and (1,1,1) goes to (3,3,3), whereas AutoCAD's Matrix3d.Scaling scales
        ''' about its point, which stays where it is.
        ''' </summary>
        Friend Shared Function Scaling(s As Scale3d, at As Point3d) As Matrix3d
            Return New Matrix3d({s.X, 0, 0, at.X, 0, s.Y, 0, at.Y, 0, 0, s.Z, at.Z, 0, 0, 0, 1})
        End Function
        Friend Shared Function Multiply(a As Matrix3d, b As Matrix3d) As Matrix3d
            Dim x = a.V, y = b.V, r(15) As Double
            For i = 0 To 3
                For j = 0 To 3
                    For k = 0 To 3
                        r(i * 4 + j) += x(i * 4 + k) * y(k * 4 + j)
                    Next
                Next
            Next
            Return New Matrix3d(r)
        End Function
        Public Function ToArray() As Double()
            Return CType(V.Clone(), Double())
        End Function
        Friend Function Apply(x As Double, y As Double, z As Double, w As Double) As Point3d
            Dim a = V
            Return New Point3d(a(0) * x + a(1) * y + a(2) * z + a(3) * w, a(4) * x + a(5) * y + a(6) * z + a(7) * w, a(8) * x + a(9) * y + a(10) * z + a(11) * w)
        End Function
        Public Overrides Function ToString() As String
            Return String.Join(",", V)
        End Function
    End Structure

    Public Class Point2dCollection
        Inherits ObjectModel.Collection(Of Point2d)
    End Class

    Public Class Point3dCollection
        Inherits ObjectModel.Collection(Of Point3d)
    End Class
End Namespace
