Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Partial Public Class MyEntity

#Region "Các hàm vẽ nhanh kg thay đổi biến môi trường như layer, màu"

    ''' <summary>Vẽ đoạn line theo 2 điểm truyền vào</summary>
    Public Shared Function AddlineN(ByVal diem1 As Point3d, ByVal diem2 As Point3d) As ObjectId
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Using acTrans As Transaction = db.TransactionManager.StartTransaction()
            ' Writing to model space from a modeless form needs the document lock, and it is held
            ' until after Commit.
            Using aclock As DocumentLock = MyCAD.acDoc.LockDocument()
                Dim bt As BlockTable = DirectCast(acTrans.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
                Dim btr As BlockTableRecord = DirectCast(acTrans.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
                Using vd As Line = New Line(diem1, diem2)
                    AddlineN = btr.AppendEntity(vd)
                    acTrans.AddNewlyCreatedDBObject(vd, True)
                End Using
                acTrans.Commit()
            End Using
        End Using
    End Function

    ''' <summary>Vẽ đoạn line theo 2 điểm truyền vào</summary>
    Public Shared Function AddlineN_Hidden(ByVal diem1 As Point3d, ByVal diem2 As Point3d, ByVal tyle As Double) As ObjectId
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Using acTrans As Transaction = db.TransactionManager.StartTransaction()
            Using aclock As DocumentLock = MyCAD.acDoc.LockDocument()
                Dim bt As BlockTable = DirectCast(acTrans.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
                Dim btr As BlockTableRecord = DirectCast(acTrans.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
                Using vd As Line = New Line(diem1, diem2)
                    AddlineN_Hidden = btr.AppendEntity(vd)
                    acTrans.AddNewlyCreatedDBObject(vd, True)
                    ' The effective dash scale is entity scale times LTSCALE. With tyle 200 and
                    ' LTSCALE 10 the line gets 20, so the product stays 200.
                    vd.LinetypeScale = tyle / MyCAD.acCurDb.Ltscale
                End Using
                acTrans.Commit()
            End Using
        End Using
    End Function
    ''' <summary>Vẽ đoạn line theo 2 điểm truyền vào</summary>
    Public Shared Function AddLine(ByVal rec As BlockTableRecord, ByVal diem1 As Point3d, ByVal diem2 As Point3d) As ObjectId
        ' Nothing is committed here. The line is kept only if the shared acTrans is committed
        ' later, and any exception makes the function return ObjectId.Null.
        Try
            If (rec Is Nothing) Then rec = BlockTable_open()
            Dim dt As Line = New Line(diem1, diem2)
            Dim oid As ObjectId = rec.AppendEntity(dt)
            acTrans.AddNewlyCreatedDBObject(dt, True)
            Return oid
        Catch ex As System.Exception
        End Try
    End Function

    ''' <summary>Vẽ đoạn line theo 2 điểm truyền vào với layer,tên kiểu đường,màu,tỷ lệ truyền vào</summary>
    Public Shared Function AddLineWithlayer(ByVal rec As BlockTableRecord, ByVal diem1 As Point3d, ByVal diem2 As Point3d, ByVal Layer As String, ByVal Mau As Int16, ByVal Type As String, ByVal TYLE As Double) As ObjectId
        ' Any exception is swallowed, and no line is drawn if it occurs before AppendEntity.
        Try
            If (rec Is Nothing) Then rec = BlockTable_open()
            MyLayer.SetLayer(Layer, Mau, True, Type)
            Dim dt As Line = New Line(diem1, diem2)
            Dim oid As ObjectId = rec.AppendEntity(dt)
            acTrans.AddNewlyCreatedDBObject(dt, True)
            ' Dividing by LTSCALE keeps the on-screen dash scale at TYLE. For example, TYLE 100
            ' with LTSCALE 50 stores 2.
            dt.LinetypeScale = TYLE / MyCAD.acCurDb.Ltscale
            Return oid
        Catch ex As System.Exception
        End Try
    End Function
    ''' <summary>Vẽ đoạn line theo 2 điểm truyền vào với tỷ lệ truyền vào</summary>
    Public Shared Function AddLineScale(ByVal rec As BlockTableRecord, ByVal diem1 As Point3d, ByVal diem2 As Point3d, ByVal tyle As Double) As ObjectId
        Try
            If (rec Is Nothing) Then rec = BlockTable_open()
            Dim dt As Line = New Line(diem1, diem2)
            Dim oid As ObjectId = rec.AppendEntity(dt)
            acTrans.AddNewlyCreatedDBObject(dt, True)
            dt.LinetypeScale = tyle
            Return oid
        Catch ex As System.Exception
        End Try
    End Function


    ''' <summary>Vẽ đoạn line theo 2 điểm truyền vào</summary>
    Public Shared Function AddLine2d(ByVal rec As BlockTableRecord, ByVal diem1 As Point2d, ByVal diem2 As Point2d) As ObjectId
        ' The 2D points are placed at Z = 0.
        Dim p1 As Point3d = New Point3d(diem1.X, diem1.Y, 0)
        Dim p2 As Point3d = New Point3d(diem2.X, diem2.Y, 0)
        Return AddLine(rec, p1, p2)
    End Function

    ''' <summary>Nối nhiều đoạn line lần lượt theo tọa độ trong mảng lidiem</summary>
    Public Shared Function AddLines(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, Optional close As Boolean = False) As ObjectIdCollection
        ' n points give n - 1 segments, plus one closing segment when close is True. For example,
        ' 4 closed points give 4 lines, and fewer than 2 points give an empty collection.
        Dim id As ObjectIdCollection = New ObjectIdCollection()
        If (Not (lidiem Is Nothing)) AndAlso (lidiem.Count >= 2) Then
            Dim n As Integer = lidiem.Count
            For i As Integer = 1 To n - 1
                id.Add(AddLine2d(rec, lidiem(i - 1), lidiem(i)))
            Next
            If close = True Then id.Add(AddLine2d(rec, lidiem(n - 1), lidiem(0)))
        End If
        Return id
    End Function

    ''' <summary>
    ''' Hàm add polyline theo 1 mảng tọa độ và nếu muốn nối polyline khép kín thì truyền true vào tham số thứ 3
    ''' </summary>
    ''' <param name="rec">Truyền đối tượng blocktablerecord đang mở đồ họa vào</param>
    ''' <param name="lidiem">mảng chứa tọa độ</param>
    ''' <param name="close">truyền true vào nếu muốn tạo polyline khép kín,nếu ko muốn thì để mặc định khi truyền vào tham số next đơn giảng chỉ cần truyền 2 tham số vào thôi,không cần tham số thứ 3</param>
    ''' <returns>trả về objectid}</returns>
    Public Shared Function AddPolyLine(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, Optional close As Boolean = False) As ObjectId
        ' With fewer than 2 points, or on an exception, the result is ObjectId.Null.
        Try
            If (rec Is Nothing) Then rec = BlockTable_open()
            If (Not (lidiem Is Nothing)) AndAlso (lidiem.Count >= 2) Then
                Dim n As Integer = lidiem.Count
                Dim pls As Polyline = New Polyline()
                For i As Integer = 0 To n - 1
                    Dim pt = New Point2d(lidiem(i).X, lidiem(i).Y)
                    pls.AddVertexAt(i, pt, 0.0, 0.0, 0.0)
                Next
                ' Closing adds the last-to-first segment without repeating the first point.
                If close = True Then pls.Closed = True
                Dim id As ObjectId = rec.AppendEntity(pls)
                acTrans.AddNewlyCreatedDBObject(pls, True)
                Return id
            End If
        Catch ex As System.Exception
        End Try
    End Function


    ''' <summary>
    ''' rec is not used. The circle always goes to model space of the active document in its own
    ''' committed transaction.
    ''' </summary>
    Public Shared Function Addcicle(ByVal rec As BlockTableRecord, ByVal point As Point3d, ByVal D_kinh As Double) As ObjectId
        '' Get access to the drawing
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim id As Object
        ' Start a transaction
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            '' Open the Block table for read
            Dim acBlkTbl As BlockTable
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
            '' Open the Block table record Model space for write
            Dim acBlkTblRec As BlockTableRecord
            acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            '' Create a circle
            Using acCirc As New Circle

                acCirc.Center = point
                ' D_kinh is used as the radius.
                acCirc.Radius = D_kinh
                '' Add the new object to the block table record and the transaction
                id = acBlkTblRec.AppendEntity(acCirc)
                acTrans.AddNewlyCreatedDBObject(acCirc, True)
            End Using
            '' Save the new object to the database
            acTrans.Commit()
        End Using
        Return id
    End Function
    ''' <summary> hàm add circle trên bản vẽ có tham số truyền vào là layer,điểm,đường kính và mẫu tô,cũng như tầng suất name</summary>
    Public Shared Function Addciclewithhatch(ByVal rec As BlockTableRecord, ByVal point As Point3d, ByVal D_kinh As Double, ByVal hatch As String, ByVal scale As Double, ByVal layer As String) As ObjectId
        '' Get access to the drawing
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        ' Start a transaction
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            '' Open the Block table for read
            Dim acBlkTbl As BlockTable
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
            '' Open the Block table record Model space for write
            Dim acBlkTblRec As BlockTableRecord
            acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            '' Create a circle
            Dim acCirc As Circle = New Circle()
            acCirc.SetDatabaseDefaults()
            acCirc.Center = point
            acCirc.Radius = D_kinh
            '' Add the new object to the block table record and the transaction
            Addciclewithhatch = acBlkTblRec.AppendEntity(acCirc)
            acTrans.AddNewlyCreatedDBObject(acCirc, True)
            Dim hatchObjIds As New ObjectIdCollection()
            hatchObjIds.Add(acCirc.ObjectId)
            '' Create the hatch object and append it to the block table record
            Dim acHatch As Hatch = New Hatch()
            ' The hatch is appended before its properties are set, because Associative needs a
            ' database-resident hatch.
            acBlkTblRec.AppendEntity(acHatch)
            acTrans.AddNewlyCreatedDBObject(acHatch, True)
            '' Set the properties of the hatch object
            '' Associative must be set after the hatch object is appended to the 
            '' block table record and before AppendLoop
            acHatch.SetDatabaseDefaults()
            acHatch.SetHatchPattern(HatchPatternType.PreDefined, hatch)
            acHatch.PatternScale = scale
            ' The hatch always goes on layer "Hatch_BT", whatever layer is passed in.
            acHatch.Layer = "Hatch_BT"
            acHatch.Associative = True
            acHatch.AppendLoop(HatchLoopTypes.Outermost, hatchObjIds)
            ' This computes the pattern geometry for the loop just added. Without it the hatch has
            ' a boundary but no pattern lines.
            acHatch.EvaluateHatch(True)
            '' Save the new object to the database
            acTrans.Commit()
        End Using
    End Function


    ''' <summary>
    ''' The outline is drawn on the current layer, its offset curves go on La_Hatch, and the band
    ''' between them is filled with BT-LOT at scale 20. The function returns the outline's id.
    ''' </summary>
    Public Shared Function AddPolyLineofset(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal offset As Double, Optional close As Boolean = True) As ObjectId
        If (rec Is Nothing) Then rec = BlockTable_open()
        Dim ids As New ObjectIdCollection 'tạo mảng chứa id các đối tượng
        Dim id1 As ObjectId
        If (Not (lidiem Is Nothing)) AndAlso (lidiem.Count >= 2) Then
            Dim n As Integer = lidiem.Count
            Dim pls As Polyline = New Polyline()
            For i As Integer = 0 To n - 1
                Dim pt = New Point2d(lidiem(i).X, lidiem(i).Y)
                pls.AddVertexAt(i, pt, 0.0, 0.0, 0.0)
            Next
            If close = True Then pls.Closed = True

            id1 = rec.AppendEntity(pls)
            ids.Add(id1)
            acTrans.AddNewlyCreatedDBObject(pls, True)
            ' This runs before the offset curves are given La_Hatch by name.
            MyLayer.SetLayer(La_Hatch, CShort(La_Hatch_mau), True)
            ''đối tượng xuất ra bị offset
            Dim oCurves As DBObjectCollection = pls.GetOffsetCurves(offset)
            Dim id2 As ObjectId
            Dim entOffset As Entity
            For Each entOffset In oCurves
                id2 = rec.AppendEntity(entOffset)
                acTrans.AddNewlyCreatedDBObject(entOffset, True)
                entOffset.Layer = La_Hatch
            Next
            ' Only the last offset curve is added. When the offset gives a single curve, ids holds
            ' the outline and its offset, and the hatch fills the band between them.
            ids.Add(id2)
        End If

        AddHatchNew(rec, ids, "BT-LOT", 20.0)
        ''tô chọ phần bị offset
        Return id1
    End Function
    'tạo hàm add polyline oldliều tham số truyền vào có cả đường cong
    Public Shared Function AddPolyLinearc(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal Vitri As Integer, ByVal dang As Integer, Optional close As Boolean = False) As ObjectId
        Try
            If (rec Is Nothing) Then rec = BlockTable_open()
            If (Not (lidiem Is Nothing)) AndAlso (lidiem.Count >= 2) Then
                Dim n As Integer = lidiem.Count
                Dim pls As Polyline = New Polyline()
                For i As Integer = 0 To n - 1
                    Dim pt = New Point2d(lidiem(i).X, lidiem(i).Y)
                    pls.AddVertexAt(i, pt, 0.0, 0.0, 0.0)
                Next
                ' The bulge is set after closing, so on a closed polyline the last index bends the
                ' closing segment.
                If close = True Then pls.Closed = True
                Dim id As ObjectId = rec.AppendEntity(pls)
                acTrans.AddNewlyCreatedDBObject(pls, True)

                ' Vitri is the index of the vertex that starts the arc segment and must be below
                ' the vertex count. An out-of-range index throws after the polyline is appended,
                ' and the catch then returns ObjectId.Null.
                If dang = 1 Then
                    ' Bulge is tan(included angle / 4); 0.41421356237309515 is tan(90° / 4), so
                    ' this segment becomes a quarter-circle arc. A positive bulge turns
                    ' counterclockwise (dang = 1) and a negative one clockwise (any other dang).
                    pls.SetBulgeAt(Vitri, 0.41421356237309515)
                Else
                    pls.SetBulgeAt(Vitri, -0.41421356237309515)
                End If
                Return id
            End If
        Catch ex As System.Exception
        End Try
    End Function


    Public Shared Function AddPolyLinearcN(ByVal rec As BlockTableRecord, ByVal lidiem As Point2dCollection, ByVal vitri() As Integer, ByVal dang As Integer, Optional close As Boolean = False) As ObjectId
        Try
            If (rec Is Nothing) Then rec = BlockTable_open()
            If (Not (lidiem Is Nothing)) AndAlso (lidiem.Count >= 2) Then
                Dim n As Integer = lidiem.Count
                Dim pls As Polyline = New Polyline()
                For i As Integer = 0 To n - 1
                    Dim pt = New Point2d(lidiem(i).X, lidiem(i).Y)
                    pls.AddVertexAt(i, pt, 0.0, 0.0, 0.0)
                Next
                If close = True Then pls.Closed = True
                Dim id As ObjectId = rec.AppendEntity(pls)
                acTrans.AddNewlyCreatedDBObject(pls, True)

                ' dang 1 gives counterclockwise quarter arcs and 3 gives clockwise half circles
                ' (bulge -1 = tan(180° / 4) negated). 4 gives counterclockwise half circles, and
                ' any other value gives clockwise quarter arcs.
                If dang = 1 Then
                    ' Every index in vitri gets the same bulge, so the whole outline cannot mix
                    ' arc kinds in one call.
                    For dinh = 0 To UBound(vitri)
                        pls.SetBulgeAt(vitri(dinh), 0.41421356237309515)
                    Next
                ElseIf dang = 3 Then
                    For dinh = 0 To UBound(vitri)
                        pls.SetBulgeAt(vitri(dinh), -1)
                    Next
                ElseIf dang = 4 Then
                    For dinh = 0 To UBound(vitri)
                        pls.SetBulgeAt(vitri(dinh), 1)
                    Next
                Else
                    For dinh = 0 To UBound(vitri)
                        pls.SetBulgeAt(vitri(dinh), -0.41421356237309515)
                    Next
                End If
                Return id
            End If
        Catch ex As System.Exception
        End Try
    End Function

#End Region

End Class
