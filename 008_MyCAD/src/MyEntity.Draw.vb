Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Brinotia.CAD
Imports Autodesk.AutoCAD.Internal
Imports System.Windows
Imports System.Windows.Media
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.GraphicsInterface
Partial Public Class MyEntity

#Region "an.polyline"
#Region "autocad2011"

    ''' <summary>
    ''' Builds a lightweight polyline from lidiem and then turns chosen segments into arcs. Each
    ''' entry of vitri is a vertex index, and it sets the bulge of the segment that starts at that
    ''' vertex. The dang value picks one bulge for every listed segment: 1 gives the positive value,
    ''' 3 gives -1, and any other value gives the negative small value. The return is the new
    ''' ObjectId, or ObjectId.Null when the input is rejected or a step fails.
    ''' </summary>
    Public Shared Function AddPolyLinearcN2(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal vitri() As Integer, ByVal dang As Integer, ByVal tyle As Double, Optional ByVal close As Boolean = False) As ObjectId
        Try
            ' A Nothing rec makes the code fall back to whatever BlockTable_open returns. Because
            ' rec is ByVal, the caller's variable stays Nothing.
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            ' Fewer than two points cannot form a segment. Return Nothing in an ObjectId function
            ' yields ObjectId.Null, not a null reference.
            If lidiem Is Nothing OrElse lidiem.Count < 2 Then Return Nothing
            Dim SoDinh As Integer = lidiem.Count, bd As Integer
            Dim PLine As Polyline
            ' Tao
            PLine = New Polyline()
            ' Only X and Y are copied, and every vertex starts with bulge 0 and zero widths.
            ' Vertex vt is added at index vt, so the polyline keeps the input order.
            For vt As Integer = 0 To SoDinh - 1
                Dim pnt2d As Point2d = New Point2d(lidiem(vt).X, lidiem(vt).Y)
                PLine.AddVertexAt(vt, pnt2d, 0, 0, 0)
            Next
            ' mo hay dong
            If close Then PLine.Closed = True
            ' The entity enters the database here, so a later failure erases it and returns
            ' ObjectId.Null.
            AddPolyLinearcN2 = rec.AppendEntity(PLine)
            ' Bulges are set only after the polyline is registered with the shared acTrans. Any
            ' vitri entry outside 0 to NumberOfVertices - 1 throws, and that reaches the Catch.
            acTrans.AddNewlyCreatedDBObject(PLine, True)
            If dang = 1 Then
                bd = UBound(vitri)
                For i As Integer = 0 To UBound(vitri)
                    ' Every index in vitri gets the same bulge. Listing an index twice simply sets
                    ' it again.
                    PLine.SetBulgeAt(vitri(i), 0.41421356237309515) ' (vong ngoai vong tron)
                Next i
            ElseIf dang = 3 Then
                bd = UBound(vitri)
                For i As Integer = 0 To UBound(vitri)
                    PLine.SetBulgeAt(vitri(i), -1) 'la so am thi bi quay nguoc lai, vong trong
                Next i
            Else
                bd = UBound(vitri)
                For i As Integer = 0 To UBound(vitri)
                    PLine.SetBulgeAt(vitri(i), -0.41421356237309515)  'vong ngoai
                Next i
            End If
            ' Dividing by LTSCALE keeps the dash scale on screen at tyle. Example: tyle 200 with
            ' LTSCALE 50 gives 200 / 50 = 4.
            PLine.LinetypeScale = tyle / acCurDB.Ltscale
        Catch ex As Exception
            ' Delete receives whatever the function result holds at the moment of failure. That is
            ' the appended id, or ObjectId.Null if the failure came before AppendEntity.
            Delete(AddPolyLinearcN2)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a straight-segment polyline and scales its linetype by tyle against the drawing's
    ''' LTSCALE, as AddPolyLinearcN2 does, but sets no bulges. On failure the function returns
    ''' ObjectId.Null.
    ''' </summary>
    Public Shared Function AddPolyLine_hidden(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal tyle As Double, Optional ByVal close As Boolean = False) As ObjectId
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            If lidiem Is Nothing OrElse lidiem.Count < 2 Then Return Nothing
            Dim SoDinh As Integer = lidiem.Count
            Dim PLine As Polyline
            ' Tao
            PLine = New Polyline()
            For vt As Integer = 0 To SoDinh - 1
                Dim pnt2d As Point2d = New Point2d(lidiem(vt).X, lidiem(vt).Y)
                PLine.AddVertexAt(vt, pnt2d, 0, 0, 0)
            Next
            ' mo hay dong
            If close Then PLine.Closed = True
            AddPolyLine_hidden = rec.AppendEntity(PLine)
            acTrans.AddNewlyCreatedDBObject(PLine, True)
            ' Example: tyle 100 with LTSCALE 20 gives a LinetypeScale of 5. The linetype itself is
            ' not set here, so the entity keeps whatever the database assigns by default.
            PLine.LinetypeScale = tyle / acCurDB.Ltscale
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Works like AddPolyLinearcN2 but returns the entity's handle text instead of its ObjectId,
    ''' and leaves the linetype scale untouched.
    ''' </summary>
    Public Shared Function AddPolyLinearcNHa(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal vitri() As Integer, ByVal dang As Integer, Optional ByVal close As Boolean = False) As String
        Dim idPLine As ObjectId
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            If lidiem Is Nothing OrElse lidiem.Count < 2 Then Return Nothing
            Dim SoDinh As Integer = lidiem.Count, bd As Integer
            Dim PLine As Polyline
            ' Tao
            PLine = New Polyline()
            For vt As Integer = 0 To SoDinh - 1
                Dim pnt2d As Point2d = New Point2d(lidiem(vt).X, lidiem(vt).Y)
                PLine.AddVertexAt(vt, pnt2d, 0, 0, 0)
            Next
            ' mo hay dong
            If close Then PLine.Closed = True
            ' The id is kept in a local because the function's return value is a String, and the
            ' Catch needs the id to erase the entity.
            idPLine = rec.AppendEntity(PLine)
            Dim Ha As Handle
            ' The handle is read right after AppendEntity, since the entity has a valid handle
            ' once it belongs to the database. The string is stored before the bulge loops, so a
            ' later failure still reaches the Catch, which returns Nothing.
            Ha = idPLine.Handle
            AddPolyLinearcNHa = Ha.ToString()
            acTrans.AddNewlyCreatedDBObject(PLine, True)
            If dang = 1 Then
                bd = UBound(vitri)
                For i As Integer = 0 To UBound(vitri)
                    ' Same bulge rules as AddPolyLinearcN2: 1 and 3 are the only special dang
                    ' values. A failure erases the polyline and returns Nothing.
                    PLine.SetBulgeAt(vitri(i), 0.41421356237309515) ' (vong ngoai vong tron)
                Next i
            ElseIf dang = 3 Then
                bd = UBound(vitri)
                For i As Integer = 0 To UBound(vitri)
                    PLine.SetBulgeAt(vitri(i), -1) 'la so am thi bi quay nguoc lai, vong trong
                Next i
            Else
                bd = UBound(vitri)
                For i As Integer = 0 To UBound(vitri)
                    PLine.SetBulgeAt(vitri(i), -0.41421356237309515)  'vong ngoai
                Next i
            End If
        Catch ex As Exception
            ' If the failure happened before AppendEntity, idPLine is still the default
            ' ObjectId.Null.
            Delete(idPLine)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a polyline with the same constant width on every vertex and places it on layer La.
    ''' The return is the ObjectId, or ObjectId.Null on rejection or failure.
    ''' </summary>
    Public Shared Function AddPolyLine_Pro(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal LW As Double, ByVal La As String, Optional ByVal close As Boolean = False) As ObjectId
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            If lidiem Is Nothing OrElse lidiem.Count < 2 Then Return Nothing
            Dim SoDinh As Integer = lidiem.Count
            Dim PLine As Polyline
            ' Tao
            PLine = New Polyline()
            For vt As Integer = 0 To SoDinh - 1
                Dim pnt2d As Point2d = New Point2d(lidiem(vt).X, lidiem(vt).Y)
                PLine.AddVertexAt(vt, pnt2d, 0, 0, 0)
            Next
            ' mo hay dong
            If close Then PLine.Closed = True
            AddPolyLine_Pro = rec.AppendEntity(PLine)
            acTrans.AddNewlyCreatedDBObject(PLine, True)
            ' Every segment gets width LW.
            For i As Integer = 0 To PLine.NumberOfVertices - 1
                ' Start and end widths are both LW, so no segment tapers. Example: LW 2 with three
                ' vertices gives indices 0, 1 and 2 each width 2. On an open polyline, the last
                ' index has no following segment to draw.
                PLine.SetStartWidthAt(i, LW)
                PLine.SetEndWidthAt(i, LW)
            Next
            ' Assigning a layer name that the drawing does not hold throws, and the function then
            ' returns ObjectId.Null.
            PLine.Layer = La
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Accepts 3D points but keeps only X and Y. The vertices therefore lie in the polyline's own
    ''' plane and any Z values are dropped.
    ''' </summary>
    Public Shared Function AddPolyLine(ByVal rec As BlockTableRecord, ByVal lidiem As Point3dCollection, Optional ByVal close As Boolean = False) As ObjectId
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            If lidiem Is Nothing OrElse lidiem.Count < 2 Then Return Nothing
            Dim SoDinh As Integer = lidiem.Count
            Dim PLine As Polyline
            ' Tao
            PLine = New Polyline()
            For vt As Integer = 0 To SoDinh - 1
                Dim pnt2d As Point2d = New Point2d(lidiem(vt).X, lidiem(vt).Y)
                PLine.AddVertexAt(vt, pnt2d, 0, 0, 0)
            Next
            ' mo hay dong
            If close Then PLine.Closed = True
            AddPolyLine = rec.AppendEntity(PLine)
            acTrans.AddNewlyCreatedDBObject(PLine, True)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Turns an ObjectId into its handle text by opening it for read through the shared acTrans.
    ''' The return is Nothing when the id cannot be opened or the object is not an Entity.
    ''' </summary>
    Public Shared Function ConverIDtoHa(ByVal rec As BlockTableRecord, ByVal id As ObjectId) As String
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If

            ' Assigning the opened object to an Entity variable fails for non-entity objects, such
            ' as table records, and that sends control to the Catch.
            Dim ent As Entity = acTrans.GetObject(id, OpenMode.ForRead)
            ConverIDtoHa = ent.Handle.ToString()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Places a single-line text at point. Height is applied only when chieucao is positive;
    ''' otherwise DBText keeps its default height.
    ''' </summary>
    Public Shared Function AddText(ByVal rec As BlockTableRecord, ByVal point As Point3d, ByVal str As String, Optional ByVal chieucao As Double = 0.0) As DBText
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            Dim acDBtext As New DBText()
            acDBtext.Position = point
            If chieucao > 0.0 Then acDBtext.Height = chieucao
            ' Font truyen vao hop thoai
            acDBtext.TextString = str
            rec.AppendEntity(acDBtext)
            acTrans.AddNewlyCreatedDBObject(acDBtext, True)
            ' When any step throws, the result is never assigned, so the caller gets Nothing.
            AddText = acDBtext
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Creates single-line text and then sets its layer, color index, rotation, style, width factor
    ''' and alignment. It returns the DBText, or Nothing after erasing it on failure.
    ''' </summary>
    Public Shared Function AddText_Pro(ByVal rec As BlockTableRecord, ByVal point As Point3d, ByVal str As String, ByVal La As String, ByVal Mau As Integer, ByVal Gocxoay As Double, ByVal kieuchu As ObjectId, ByVal Berong As Double, Optional ByVal chieucao As Double = 0.0) As DBText
        Dim acDBtext As DBText = Nothing
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            acDBtext = New DBText()
            acDBtext.Position = point
            If chieucao > 0.0 Then acDBtext.Height = chieucao
            ' Font truyen vao hop thoai
            acDBtext.TextString = str
            rec.AppendEntity(acDBtext)
            ' The style and layer properties are set only after the text is registered with the
            ' transaction. A bad layer name or style id therefore fails while the object is
            ' already in the database, and the Catch erases it.
            acTrans.AddNewlyCreatedDBObject(acDBtext, True)
            acDBtext.Layer = La
            acDBtext.Rotation = Gocxoay
            acDBtext.ColorIndex = Mau
            acDBtext.TextStyle = kieuchu
            acDBtext.WidthFactor = Berong
            ' A mode other than left/baseline makes AlignmentPoint govern placement. So the same
            ' point is given to both Position and AlignmentPoint, which anchors the bottom-center
            ' of the text at point.
            acDBtext.VerticalMode = TextVerticalMode.TextBottom
            acDBtext.HorizontalMode = TextHorizontalMode.TextCenter
            acDBtext.AlignmentPoint = point
            AddText_Pro = acDBtext
        Catch ex As Exception
            If acDBtext IsNot Nothing Then Delete(acDBtext.ObjectId)
        End Try
    End Function

    ''' <summary>
    ''' Places multiline text with its Location at point. Width is set only when rongkhung is
    ''' positive.
    ''' </summary>
    Public Shared Function AddMText(ByVal rec As BlockTableRecord, ByVal point As Point3d, ByVal str As String, Optional ByVal rongkhung As Double = 0.0) As MText
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            ' Create a multiline text object
            Dim acMText As New MText()
            ' Set the location
            acMText.Location = point
            ' Set the width
            If rongkhung > 0.0 Then acMText.Width = rongkhung
            ' Set the text string
            acMText.Contents = str
            ' Add the new object to the block table record and the transaction
            rec.AppendEntity(acMText)
            acTrans.AddNewlyCreatedDBObject(acMText, True)
            ' On any failure the result stays Nothing, and no cleanup is attempted.
            AddMText = acMText
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Runs in its own transaction on the active document's database; the local acCurDb and acTrans
    ''' hide the shared ones. It makes sure a dimension style named "Test" exists and is current,
    ''' then commits. It always returns Nothing.
    ''' </summary>
    Public Shared Function Addnewdim()
        Dim acCurDb = Autodesk.AutoCAD.ApplicationServices. _
      Application.DocumentManager.MdiActiveDocument.Database

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            ' Open the DimStyle table for read
            Dim acDimStyleTbl As DimStyleTable
            acDimStyleTbl = acTrans.GetObject(acCurDb.DimStyleTableId, _
                                              OpenMode.ForRead)
            ' Check if the dimension style table has a "Test" record
            Dim acObjId As ObjectId = ObjectId.Null
            ' The table is opened for read and upgraded to write only when a record has to be
            ' added.
            If Not acDimStyleTbl.Has("Test") Then
                ' Add the dimension style as it does not exist
                acDimStyleTbl.UpgradeOpen()
                Dim acDimStyleTblRec As New DimStyleTableRecord()
                acDimStyleTblRec.Name = "Test"
                acObjId = acDimStyleTbl.Add(acDimStyleTblRec)
                acTrans.AddNewlyCreatedDBObject(acDimStyleTblRec, True)
            Else
                ' An existing "Test" record is reused as it is, and its settings are not changed.
                acObjId = acDimStyleTbl.Item("Test")
            End If

            ' Set the dimension style as current for the drawing
            Dim newdim As DimStyleTableRecord = _
                acTrans.GetObject(acObjId, OpenMode.ForRead)
            ' The switch happens only when "Test" is not already current. SetDimstyleData copies
            ' that style's values into the database's current dimension settings.
            If newdim.ObjectId <> acCurDb.Dimstyle Then
                acCurDb.Dimstyle = newdim.ObjectId
                acCurDb.SetDimstyleData(newdim)
            End If

            acTrans.Commit()
        End Using

        Return Nothing
    End Function

    ''' <summary>
    ''' Creates a horizontal or vertical dimension between point1 and point2. huong picks the
    ''' rotation and the side where the dimension line sits, which is kc beyond the outermost of the
    ''' two points.
    ''' </summary>
    Public Shared Function AddDimRotated(ByVal rec As BlockTableRecord, ByVal point1 As Point3d, ByVal point2 As Point3d, ByVal huong As MyFunction.Ehuong, Optional ByVal kc As Double = 10.0, Optional ByVal refer As RotatedDimension = Nothing) As RotatedDimension
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            ' Create a dimension, set its properties
            Dim vt As Point3d, dothang As Double
            Dim acDim As New RotatedDimension
            acDim.XLine1Point = point1
            acDim.XLine2Point = point2
            Select Case huong
                ' Example: point1 (0,0), point2 (100,20), kc 10. Point2 is higher, so the
                ' dimension line point is (50, 30, 0), above the higher point.
                Case MyFunction.Ehuong.X_tuantuchieu
                    dothang = MyFunction.Do_Radian(0)
                    If point1.Y > point2.Y Then
                        vt = New Point3d((point1.X + point2.X) / 2, (point1.Y + kc), 0)
                    Else
                        vt = New Point3d((point1.X + point2.X) / 2, (point2.Y + kc), 0)
                    End If
                ' This case mirrors the one above: the line goes kc below the lower point.
                Case MyFunction.Ehuong.X_nguocchieu
                    dothang = MyFunction.Do_Radian(0)
                    If point1.Y < point2.Y Then
                        vt = New Point3d((point1.X + point2.X) / 2, (point1.Y - kc), 0)
                    Else
                        vt = New Point3d((point1.X + point2.X) / 2, (point2.Y - kc), 0)
                    End If
                ' Example: point1 (0,0), point2 (20,100), kc 10. Point1 is further left, so the
                ' point is (-10, 50, 0), left of the leftmost point. The next case mirrors this to
                ' the right of the rightmost point.
                Case MyFunction.Ehuong.Y_tuantuchieu
                    dothang = MyFunction.Do_Radian(90)
                    If point1.X < point2.X Then
                        vt = New Point3d((point1.X - kc), (point1.Y + point2.Y) / 2, 0)
                    Else
                        vt = New Point3d((point2.X - kc), (point1.Y + point2.Y) / 2, 0)
                    End If
                Case MyFunction.Ehuong.Y_nguocchieu
                    dothang = MyFunction.Do_Radian(90)
                    If point1.X > point2.X Then
                        vt = New Point3d((point1.X + kc), (point1.Y + point2.Y) / 2, 0)
                    Else
                        vt = New Point3d((point2.X + kc), (point1.Y + point2.Y) / 2, 0)
                    End If
            End Select
            ' If huong matches none of the four cases, the rotation stays 0 and vt stays at the
            ' origin.
            acDim.Rotation = dothang
            ' A reference dimension's line point overrides the computed one, so a new dimension
            ' can share the line of an earlier one.
            If Not refer Is Nothing Then
                acDim.DimLinePoint = refer.DimLinePoint
            Else
                acDim.DimLinePoint = vt
            End If
            ' Add the new object to the block table record and the transaction
            rec.AppendEntity(acDim)
            acTrans.AddNewlyCreatedDBObject(acDim, True)
            AddDimRotated = acDim
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Adds one rotated dimension for each consecutive pair of points, so n points give n - 1
    ''' dimensions. The created dimensions are not collected, and the function returns Nothing.
    ''' </summary>
    Public Shared Function AddDimRotatedLi(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal huong As MyFunction.Ehuong, Optional ByVal kc As Double = 10.0) As RotatedDimension
        If Not (lidiem Is Nothing) AndAlso lidiem.Count >= 2 Then
            Dim sodinh As Integer = lidiem.Count
            For i As Integer = 1 To sodinh - 1
                Dim pnt1 As New Point3d(lidiem(i - 1).X, lidiem(i - 1).Y, 0)
                Dim pnt2 As New Point3d(lidiem(i).X, lidiem(i).Y, 0)
                ' rec is passed through as given. When it is Nothing, each AddDimRotated call
                ' falls back to BlockTable_open on its own.
                AddDimRotated(rec, pnt1, pnt2, huong, kc)
            Next
        End If
    End Function

    ''' <summary>
    ''' Creates an aligned dimension along the segment point1-point2. The dimension line point comes
    ''' from MyFunction.Polar with offset kc and angle 90 or -90, always starting from the point
    ''' with the smaller X.
    ''' </summary>
    Public Shared Function AddDimAligned(ByVal rec As BlockTableRecord, ByVal point1 As Point3d, ByVal point2 As Point3d, ByVal huong As MyFunction.Ehuong, Optional ByVal kc As Double = 10.0, Optional ByVal refer As AlignedDimension = Nothing) As AlignedDimension
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            ' Create a dimension, set its properties
            Dim vt As Point3d
            Dim acDim As New AlignedDimension
            acDim.XLine1Point = point1
            acDim.XLine2Point = point2
            Select Case huong
                ' Because the start is ordered by X, swapping point1 and point2 does not change
                ' the result unless their X values are equal. Both Xien_X cases use 90 and both
                ' Xien_Y cases use -90.
                Case MyFunction.Ehuong.Xien_X_nguocchieu
                    If point1.X < point2.X Then
                        vt = MyFunction.Polar(point1, point2, kc, 90)
                    Else
                        vt = MyFunction.Polar(point2, point1, kc, 90)
                    End If
                Case MyFunction.Ehuong.Xien_Y_nguocchieu
                    If point1.X < point2.X Then
                        vt = MyFunction.Polar(point1, point2, kc, -90)
                    Else
                        vt = MyFunction.Polar(point2, point1, kc, -90)
                    End If
                Case MyFunction.Ehuong.Xien_X_tuantuchieu
                    If point1.X < point2.X Then
                        vt = MyFunction.Polar(point1, point2, kc, 90)
                    Else
                        vt = MyFunction.Polar(point2, point1, kc, 90)
                    End If
                Case MyFunction.Ehuong.Xien_Y_tuantuchieu
                    If point1.X < point2.X Then
                        vt = MyFunction.Polar(point1, point2, kc, -90)
                    Else
                        vt = MyFunction.Polar(point2, point1, kc, -90)
                    End If
            End Select
            ' If huong matches no case, vt stays at the origin unless refer supplies a line point.
            If Not refer Is Nothing Then
                acDim.DimLinePoint = refer.DimLinePoint
            Else
                acDim.DimLinePoint = vt
            End If
            ' Add the new object to the block table record and the transaction
            rec.AppendEntity(acDim)
            acTrans.AddNewlyCreatedDBObject(acDim, True)
            AddDimAligned = acDim
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Creates an associative hatch bounded by the objects in objids, using predefined pattern
    ''' tenhacth. The default pattern is ANSI31. It returns the hatch, or Nothing after erasing it
    ''' on failure.
    ''' </summary>
    Public Shared Function AddHatch(ByVal rec As BlockTableRecord, ByVal objids As ObjectIdCollection, Optional ByVal tenhacth As String = "ANSI31", Optional ByVal scale As Double = 0.0) As Hatch
        Dim acHatch As Hatch = Nothing
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()
            End If
            ' Create the hatch object and append it to the block table record
            acHatch = New Hatch()
            ' The normal is the +Z axis, so the hatch lies in the XY plane.
            Dim vec As New Vector3d(0.0, 0.0, 1.0)
            acHatch.Normal = vec
            ' The scale is set before SetHatchPattern so that the pattern is built at that scale.
            ' A scale of 0 or less keeps the default.
            If scale > 0 Then acHatch.PatternScale = scale
            acHatch.SetHatchPattern(HatchPatternType.PreDefined, tenhacth)
            rec.AppendEntity(acHatch)
            acTrans.AddNewlyCreatedDBObject(acHatch, True)
            ' Set the properties of the hatch object
            ' Associative must be set after the hatch object is appended to the 
            ' block table record and before AppendLoop
            acHatch.Associative = True
            ' The objects in objids must enclose a closed area. A failure here erases the hatch
            ' and Nothing is returned.
            acHatch.AppendLoop( _
            HatchLoopTypes.Outermost, _
            objids)
            ' EvaluateHatch computes the fill from the loop. It runs only after AppendLoop, since
            ' without a boundary there is nothing to fill.
            acHatch.EvaluateHatch(True)
            AddHatch = acHatch
        Catch ex As Exception
            If acHatch IsNot Nothing Then Delete(acHatch.ObjectId)
        End Try
    End Function

#End Region
#End Region

End Class
