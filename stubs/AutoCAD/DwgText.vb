' Stand-in for AutoCAD's drawing file reader: drawings (Template.dwg) are kept in a plain text
' form of the stand-in's own, UTF-8, one entry a line; a point is "x,y" or "x,y,z"; "#" starts a
' comment line. Entries outside BLOCK ... END go to model space.
'   LAYER name [colour]            make the layer (if new) and put the following entities on it
'   BLOCK name                     start a block definition (base point 0,0)
'   END                            end it
'   LINE p1 p2
'   PLINE [closed] p1 p2 ...
'   CIRCLE center radius
'   TEXT p height text...
'   ATTDEF tag p height [default value...]     an attribute definition
'   ATTCONST tag p height value...             a constant attribute definition
'   INSERT name p [scale]         a reference to a block defined above it (the name: the words before p)
'   DYN name value [allowed|allowed|...]       a dynamic property of the block (a number if it reads as one)
Imports System.Globalization
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.DatabaseServices
    Friend Module DwgText
        Private Function P(s As String) As Point3d
            Dim v = s.Split(","c).Select(Function(x) Double.Parse(x, CultureInfo.InvariantCulture)).ToArray()
            Return New Point3d(v(0), v(1), If(v.Length > 2, v(2), 0))
        End Function
        Private Function D(s As String) As Double
            Return Double.Parse(s, CultureInfo.InvariantCulture)
        End Function
        Private Function Value(s As String) As Object
            Dim v As Double
            Return If(Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, v), CObj(v), s)
        End Function

        Sub Read(db As Database, fileName As String)
            Dim target = db.ModelSpace, layer = "0", n = 0
            For Each line In IO.File.ReadAllLines(fileName, Text.Encoding.UTF8)
                n += 1
                Dim w = line.Trim().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                If w.Length = 0 OrElse w(0).StartsWith("#") Then Continue For
                Dim rest = Function(i As Integer) String.Join(" ", w.Skip(i))
                Dim e As Entity = Nothing
                Try
                    Select Case w(0).ToUpperInvariant()
                        Case "LAYER"
                            layer = w(1)
                            If Not db.Layers.Has(layer) Then db.Layers.Add(New LayerTableRecord With {.Name = layer,
                                .Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, If(w.Length > 2, Short.Parse(w(2)), 7S)), .LinetypeObjectId = db.Linetypes("Continuous")})
                        Case "BLOCK"
                            target = New BlockTableRecord With {.Name = rest(1)}
                            db.Blocks.Add(target)
                        Case "END"
                            target = db.ModelSpace
                        Case "LINE"
                            e = New Line(P(w(1)), P(w(2)))
                        Case "PLINE"
                            Dim pl As New Polyline With {.Closed = w(1).ToUpperInvariant() = "CLOSED"}
                            For Each s In w.Skip(If(pl.Closed, 2, 1))
                                Dim q = P(s)
                                pl.AddVertexAt(pl.NumberOfVertices, New Point2d(q.X, q.Y), 0, 0, 0)
                            Next
                            e = pl
                        Case "CIRCLE"
                            e = New Circle With {.Center = P(w(1)), .Radius = D(w(2))}
                        Case "TEXT"
                            e = New DBText With {.Position = P(w(1)), .Height = D(w(2)), .TextString = rest(3)}
                        Case "ATTDEF", "ATTCONST"
                            e = New AttributeDefinition With {.Tag = w(1), .Position = P(w(2)), .Height = D(w(3)), .TextString = rest(4), .Constant = w(0).ToUpperInvariant() = "ATTCONST"}
                        Case "INSERT"
                            Dim at = Array.FindIndex(w, 1, Function(x) x.Contains(","))
                            Dim k = If(w.Length > at + 1, D(w(at + 1)), 1)
                            e = New BlockReference(P(w(at)), db.Blocks(String.Join(" ", w, 1, at - 1))) With {.ScaleFactors = New Scale3d(k, k, k)}
                        Case "DYN"
                            Dim allowed = If(w.Length > 3, w(3).Split("|"c).Select(AddressOf Value).ToArray(), New Object() {})
                            target.DynamicProperties.Add(New DynamicBlockReferenceProperty(w(1), Value(w(2)), allowed, False))
                        Case Else
                            Throw New FormatException(w(0))
                    End Select
                Catch ex As System.Exception When Not TypeOf ex Is Runtime.Exception
                    Throw New Runtime.Exception("eBadDwgHeader: " & fileName & " line " & n & ": " & line)
                End Try
                If e IsNot Nothing Then
                    e.Layer = layer
                    target.AppendEntity(e)
                End If
            Next
        End Sub
    End Module
End Namespace
