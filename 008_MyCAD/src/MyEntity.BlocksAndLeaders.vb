' Inserts named block definitions into model space and fills their attributes, copies block
' definitions from another drawing, and draws leaders, section-cut polylines and chamfered
' outlines. ChenBLganha and ChenBLxoay each open their own transaction, add a BlockReference, then
' build one AttributeReference per non-constant attribute definition, filling them in order from
' the Gtri array. ChenBLxoay also mirrors the reference about its insertion point. LayBlock is the
' way to bring a block definition into the drawing, since both insert routines look up the block
' by name and need the definition to exist already. ChenLeader, venetcat and VedaiKin add geometry
' to the record passed in after switching to their layer through MyLayer.SetLayer3.
Imports System.Math
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports System.IO
Partial Public Class MyEntity
    ''' <summary>
    ''' Dlieu is passed ByVal, so the handle that is prepended to it below never reaches the caller.
    ''' Any exception ends in the same message box and nothing is committed, whether the block name
    ''' is missing or Gtri has too few values.
    ''' </summary>
    Shared Sub ChenBLganha(ByVal rec As BlockTableRecord, ByRef CoGT As Boolean, ByRef Gtri() As String, ByVal Dchen As Point3d, ByVal TenBlock As String, ByRef Tle As Double, ByVal Dlieu As String)
        Try
            Dim acCurDb As Database = Application.DocumentManager.MdiActiveDocument.Database
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                'Tìm BlockTableRecord
                Dim _BLName As String = TenBlock
                Dim acBlkTbl As BlockTable = acCurDb.BlockTableId.GetObject(OpenMode.ForRead)
                ' Indexing the BlockTable with a name that is not defined throws, and the outer
                ' Catch turns that into the "block not found" message.
                Dim acBlkTblRec As BlockTableRecord = acBlkTbl(_BLName).GetObject(OpenMode.ForRead)
                Dim acBlkTblRecModel As BlockTableRecord = acBlkTbl(BlockTableRecord.ModelSpace).GetObject(OpenMode.ForWrite)

                Dim InsPnt As Point3d = Dchen
                ''''-1-bắt đầu chèn block

                Dim index_Gtri As Integer = 0
                ' The reference points at the definition by ObjectId, so the definition must
                ' already be in this drawing, for example after LayBlock has copied it in.
                Dim acBlkRef As BlockReference = New BlockReference(InsPnt, acBlkTblRec.ObjectId)

                Try
                    acBlkTblRecModel.AppendEntity(acBlkRef)
                    acTrans.AddNewlyCreatedDBObject(acBlkRef, True)  ' Kiem tra Object moi tao ra

                    ''''-------------thêm gia trị cho thuộc tính BLOCK--------------------------
                    acBlkRef.SetDatabaseDefaults()

                    acBlkRef.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                    ' The Integer 0 is converted implicitly to the string "0", so the reference
                    ' goes on layer "0".
                    acBlkRef.Layer = 0

                    ' With CoGT False the block is inserted bare, and neither its attributes nor
                    ' the XData on rec are written.
                    If CoGT = True Then
                        'Đọc Các Attdention trong f ổBlock
                        Dim DSHandle As String

                        ' Entities are enumerated in the definition's own order, and that order
                        ' decides which Gtri entry each attribute receives.
                        For Each id As ObjectId In acBlkTblRec
                            Dim dbObj As DBObject = id.GetObject(OpenMode.ForRead)

                            Dim attDef As AttributeDefinition = TryCast(dbObj, AttributeDefinition)

                            ' Constant attribute definitions are skipped without advancing
                            ' index_Gtri. For a block with the definitions A, constant B and C,
                            ' Gtri(0) goes to A and Gtri(1) goes to C.
                            If ((Not attDef Is Nothing) AndAlso (Not attDef.Constant)) Then

                                Using attRef As AttributeReference = New AttributeReference()
                                    attRef.SetAttributeFromBlock(attDef, acBlkRef.BlockTransform)

                                    ' gán giá trị cho thuộc tính đã tạo
                                    If Not Gtri(index_Gtri) = "" Then
                                        ' In VB, Nothing = "" is True, so a Nothing entry in Gtri
                                        ' takes the Else branch and becomes an empty attribute.
                                        attRef.TextString = Gtri(index_Gtri)
                                    Else
                                        attRef.TextString = ""
                                    End If
                                    '------end--gán giá trị cho thuộc tính đã tạo-------------
                                    acBlkRef.AttributeCollection.AppendAttribute(attRef)
                                    acTrans.AddNewlyCreatedDBObject(attRef, True)
                                    ' The counter advances only for non-constant attributes, so
                                    ' Gtri needs at least as many elements as the block has
                                    ' non-constant attribute definitions.
                                    index_Gtri += 1

                                    ''''-------------thêm các giá trị cho ATTRIBUTES--------------------------
                                    acBlkRef.SetDatabaseDefaults()
                                    acBlkRef.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                                    acBlkRef.Layer = 0
                                    ' DSHandle is set on the first attribute only, so the XData is
                                    ' written once per call. AppendEntity has already given the
                                    ' reference a database handle, so the value read here is
                                    ' valid.
                                    If DSHandle Is Nothing Then
                                        Dim BLHandle As Handle = acBlkRef.Handle
                                        DSHandle = BLHandle.ToString
                                        ' The stored text is the new reference's handle, a CRLF,
                                        ' then the caller's Dlieu, and it is attached to rec
                                        ' through MyProperty.SetXData.
                                        Dlieu = DSHandle & vbCrLf & Dlieu
                                        MyProperty.SetXData(rec, DSHandle, Dlieu)
                                    End If

                                End Using
                            End If
                        Next
                    End If

                Finally
                    ' Giải phóng tài nguyên của Block nếu nó được tạo ra mà gặp lỗi không chèn được
                    If Not acBlkRef Is Nothing Then acBlkRef.Dispose()
                End Try
                ' The commit happens only after every attribute and the XData have been added, so
                ' an exception anywhere earlier leaves the drawing unchanged.
                acTrans.Commit()
            End Using
        Catch ex As System.Exception
            MsgBox("Không tìm thấy Block: " & TenBlock, vbInformation, "BELVATRO-Soft: Thông báo!")
        End Try
    End Sub
    ''' <summary>
    ''' This has no Try/Catch, so a missing block name or a Gtri array that is too short is thrown
    ''' to the caller instead of being shown as a message.
    ''' </summary>
    Shared Sub ChenBLxoay(ByVal rec As BlockTableRecord, ByRef CoGT As Boolean, ByRef Gtri() As String, ByVal Dchen As Point3d, ByRef TenBlock As String, ByRef Tle As Double)
        Dim acCurDb As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            'Tìm BlockTableRecord
            Dim _BLName As String = TenBlock
            Dim acBlkTbl As BlockTable = acCurDb.BlockTableId.GetObject(OpenMode.ForRead)
            Dim acBlkTblRec As BlockTableRecord = acBlkTbl(_BLName).GetObject(OpenMode.ForRead)
            Dim acBlkTblRecModel As BlockTableRecord = acBlkTbl(BlockTableRecord.ModelSpace).GetObject(OpenMode.ForWrite)

            Dim InsPnt As Point3d = Dchen
            ''''-1-bắt đầu chèn block

            Dim index_Gtri As Integer = 0
            Dim acBlkRef As BlockReference = New BlockReference(InsPnt, acBlkTblRec.ObjectId)

            Try
                acBlkTblRecModel.AppendEntity(acBlkRef)
                acTrans.AddNewlyCreatedDBObject(acBlkRef, True)  ' Kiem tra Object moi tao ra

                ''''-------------thêm gia trị cho thuộc tính BLOCK--------------------------
                acBlkRef.SetDatabaseDefaults()

                acBlkRef.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                acBlkRef.Layer = 0

                ' Attribute filling follows the same rules as ChenBLganha: non-constant
                ' definitions only, Gtri read in definition order, and Nothing or empty entries
                ' written as "".
                If CoGT = True Then
                    'Đọc Các Attdention trong f ổBlock
                    For Each id As ObjectId In acBlkTblRec
                        Dim dbObj As DBObject = id.GetObject(OpenMode.ForRead)

                        Dim attDef As AttributeDefinition = TryCast(dbObj, AttributeDefinition)

                        If ((Not attDef Is Nothing) AndAlso (Not attDef.Constant)) Then

                            Using attRef As AttributeReference = New AttributeReference()
                                attRef.SetAttributeFromBlock(attDef, acBlkRef.BlockTransform)

                                ' gán giá trị cho thuộc tính đã tạo
                                If Not Gtri(index_Gtri) = "" Then
                                    attRef.TextString = Gtri(index_Gtri)
                                Else
                                    attRef.TextString = ""
                                End If
                                '------end--gán giá trị cho thuộc tính đã tạo-------------
                                acBlkRef.AttributeCollection.AppendAttribute(attRef)
                                acTrans.AddNewlyCreatedDBObject(attRef, True)
                                index_Gtri += 1

                                ''''-------------thêm các giá trị cho ATTRIBUTES--------------------------
                                acBlkRef.SetDatabaseDefaults()
                                acBlkRef.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                                acBlkRef.Layer = 0
                            End Using
                        End If
                    Next
                End If
                ' Tạo đối tượng thuật toán 
                Dim pDD As Point3d = New Point3d(Dchen.X, Dchen.Y + 100, 0)
                ' The mirror axis is the vertical line through the insertion point, from Dchen to
                ' 100 units above it. The reflection flips the block left to right and leaves the
                ' insertion point where it is.
                Dim line_MIROR As Line3d = New Line3d(Dchen, pDD)
                ' The reference is mirrored once, after its attributes have been appended.
                acBlkRef.TransformBy(Matrix3d.Mirroring(line_MIROR))
                ' End như vậy cho đối tượng đối xứng

            Finally
                ' Giải phóng tài nguyên của Block nếu nó được tạo ra mà gặp lỗi không chèn được
                If Not acBlkRef Is Nothing Then acBlkRef.Dispose()
            End Try
            acTrans.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Duongdan is a drawing file path. The file is read into a side database that is not shown in
    ''' the editor and is released when the Using block ends.
    ''' </summary>
    Shared Sub LayBlock(ByVal Duongdan As String, ByVal Blockname As String)
        Try
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Using acSourceDb As Database = New Database(False, True) 'New database object
                ' The drawing is opened with FileShare.ReadWrite, code-page conversion allowed and
                ' an empty password.
                acSourceDb.ReadDwgFile(Duongdan, System.IO.FileShare.ReadWrite, True, "") 'Read file location 
                'Copy block theo tên from drawing 
                Dim idsToClone As ObjectIdCollection = New ObjectIdCollection()
                Using acTrans As Transaction = acSourceDb.TransactionManager.StartTransaction()
                    Dim table As BlockTable = acTrans.GetObject(acSourceDb.BlockTableId, OpenMode.ForRead)
                    ' If the source drawing has no block with this name, idsToClone stays empty
                    ' and the method returns without any message.
                    If table.Has(Blockname) Then
                        idsToClone.Add(table(Blockname))
                    End If
                    acTrans.Commit()
                End Using
                If (Not idsToClone.Count = 0) Then
                    Dim acCurDb As Database = doc.Database
                    Dim mapping As IdMapping = New IdMapping()
                    ' DuplicateRecordCloning.Ignore keeps any definition of the same name already
                    ' in the current drawing unchanged, so calling this again does not refresh a
                    ' block that was edited in the template.
                    acCurDb.WblockCloneObjects(idsToClone, acCurDb.BlockTableId, mapping, DuplicateRecordCloning.Ignore, False)
                End If
            End Using
        Catch ex As System.Exception
            ' A file that cannot be read, or any other failure, ends here and nothing is copied.
            MsgBox("Kiểm tra lại file Template", vbInformation, "BELVATRO-Soft: Thông báo!")
        End Try
    End Sub
    ''' <summary>
    ''' The leader is added through acTrans, which is not declared here, so that transaction must
    ''' already be open when this is called, and the caller must commit it.
    ''' </summary>
    Shared Function ChenLeader(ByVal rec As BlockTableRecord, ByVal P1 As Point3d, ByVal P2 As Point3d, ByVal P3 As Point3d, ByVal arrow As String, ByVal Scale As Double)
        MyLayer.SetLayer3(La_Netmanh, La_Netmanh_mau, True)
        If rec Is Nothing Then
            rec = BlockTable_open()
        End If
        Dim Leader As New Leader
        Leader.SetDatabaseDefaults()
        Leader.AppendVertex(P1)
        Leader.AppendVertex(P2)
        Leader.AppendVertex(P3)
        Leader.HasArrowHead = True
        ' The arrow is given as a block name, such as an arrowhead name that DIMBLK accepts, and
        ' it is resolved to the ObjectId of its block table record.
        Dim Arr As ObjectId = GetArrowObjectId(arrow)
        Leader.Dimldrblk = Arr
        Leader.Dimscale = Scale
        rec.AppendEntity(Leader)
        ' The leader is returned as Object because the function has no declared return type.
        acTrans.AddNewlyCreatedDBObject(Leader, True)
        Return Leader

    End Function
    'dat mui ten leader
    Shared Function GetArrowObjectId(ByVal newArrName As String) As ObjectId
        ' Setting DIMBLK to an arrow name makes AutoCAD create that arrow's block definition in
        ' the block table, which is why the table lookup below can succeed.
        Dim id As ObjectId = ObjectId.Null
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Dim lastArrow As String = TryCast(Application.GetSystemVariable("DIMBLK"), String)
        Application.SetSystemVariable("DIMBLK", newArrName)
        ' If the old DIMBLK value was empty, the default arrowhead, it is not restored, and DIMBLK
        ' is left at newArrName.
        If lastArrow.Length <> 0 Then
            Application.SetSystemVariable("DIMBLK", lastArrow)
        End If
        Using trans As Transaction = db.TransactionManager.StartTransaction()
            Dim arrowBt As BlockTable = trans.GetObject(db.BlockTableId, _
                 OpenMode.ForRead)
            ' The indexer throws if newArrName still has no block definition.
            id = arrowBt(newArrName)
            trans.Commit()
        End Using
        Return id
    End Function
    'đặt mui tên 1 
    Shared Sub setArrowHead1()
        ' Makes _DOTBLANK the drawing's dimension arrow block, creating its definition by way of
        ' DIMBLK when it is missing.
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Using trans As Transaction = db.TransactionManager.StartTransaction()
            Dim bt As BlockTable = TryCast(trans.GetObject(db.BlockTableId, _
                  OpenMode.ForRead), BlockTable)
            ' The existence check uses the table as it was opened, and setting DIMBLK adds the
            ' definition before it is looked up on the next line. DIMBLK then stays set to
            ' _DOTBLANK.
            If (Not bt.Has("_DOTBLANK")) Then
                Application.SetSystemVariable("DIMBLK", "_DOTBLANK")
            End If
            db.Dimblk = bt("_DOTBLANK")
            trans.Commit()
        End Using
    End Sub

    'Ve net cat
    Shared Function venetcat(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As ObjectId
        ' Draws a break or section line as an open six-point polyline that runs from (x1, y1) for
        ' a length equal to the coordinate difference. A zigzag sits at the midpoint, and the line
        ' extends a little past both ends. Any exception returns Nothing, which is ObjectId.Null.
        Try
            MyLayer.SetLayer3(La_Netmanh, La_Netmanh_mau, True)
            'Net cat A
            If x1 = x2 Then
                ' With x1 = x2 the line is vertical and always runs downward from y1 by l,
                ' whichever of y1 and y2 is larger.
                Dim l As Double
                l = Abs(y1 - y2)
                ' Below 250 units the overshoot and zigzag scale with the length. For l = 120, r =
                ' Round(120/6) = 20 and the points are y1+20, y1-40, (x1-20, y1-40), (x1+20,
                ' y1-80), y1-80 and y1-140.
                If l < 250.0 Then
                    Dim plc As New Point2dCollection
                    ' Math.Round rounds halves to even, so for l = 15 the offset Round(2.5) is 2
                    ' rather than 3.
                    plc.Add(New Point2d(x1, y1 + Round(l / 6.0, 0)))
                    plc.Add(New Point2d(x1, y1 + Round(l / 6.0, 0) - l / 2.0))

                    plc.Add(New Point2d(x1 - Round(l / 6.0, 0), y1 + Round(l / 6.0, 0) - l / 2.0))
                    plc.Add(New Point2d(x1 + Round(l / 6.0, 0), y1 + Round(l / 6.0, 0) - l / 2.0 - Round(l / 3.0, 0)))

                    plc.Add(New Point2d(x1, y1 + Round(l / 6.0, 0) - l / 2.0 - Round(l / 3.0, 0)))
                    plc.Add(New Point2d(x1, y1 + Round(l / 6.0, 0) - l / 2.0 - Round(l / 3.0, 0) - l / 2.0))
                    Return AddPolyLine(rec, plc, False)
                Else
                    Dim plc As New Point2dCollection
                    ' From 250 units up, the overshoot and zigzag use a fixed 40 units. For l =
                    ' 400 the points run from y1+40 to y1-440, with the zigzag between y1-160 and
                    ' y1-240.
                    plc.Add(New Point2d(x1, y1 + 40.0))
                    plc.Add(New Point2d(x1, y1 - l / 2.0 + 40.0))

                    plc.Add(New Point2d(x1 - 40.0, y1 - l / 2.0 + 40.0))
                    plc.Add(New Point2d(x1 + 40.0, y1 - l / 2.0 - 40.0))

                    plc.Add(New Point2d(x1, y1 - l / 2.0 - 40.0))
                    plc.Add(New Point2d(x1, y1 - l - 40.0))
                    Return AddPolyLine(rec, plc, False)
                End If
            Else
                Dim l As Double
                ' Any x1 that differs from x2 gives a horizontal line drawn rightward from x1, and
                ' y2 is ignored.
                l = Abs(x1 - x2)
                If l < 250.0 Then
                    Dim plc As New Point2dCollection
                    ' For l = 120, r = 20 and the points are x1-20, x1+40, (x1+40, y1+20), (x1+80,
                    ' y1-20), x1+80 and x1+140, so the zigzag is centred at x1+60.
                    plc.Add(New Point2d(x1 - Round(l / 6.0, 0), y1))
                    plc.Add(New Point2d(x1 - Round(l / 6.0, 0) + l / 2.0, y1))
                    plc.Add(New Point2d(x1 - Round(l / 6.0, 0) + l / 2.0, y1 + Round(l / 6.0, 0)))

                    plc.Add(New Point2d(x1 - Round(l / 6.0, 0) + l / 2.0 + Round(l / 3.0, 0), y1 - Round(l / 6.0, 0)))
                    plc.Add(New Point2d(x1 - Round(l / 6.0, 0) + l / 2.0 + Round(l / 3.0, 0), y1))
                    plc.Add(New Point2d(x1 + l + Round(l / 6.0, 0), y1))
                    Return AddPolyLine(rec, plc, False)
                Else
                    Dim plc As New Point2dCollection
                    ' The fixed version of the horizontal line: for l = 400 it runs from x1-40 to
                    ' x1+440, with the zigzag from x1+160 to x1+240.
                    plc.Add(New Point2d(x1 - 40.0, y1))
                    plc.Add(New Point2d(x1 - 40.0 + l / 2.0, y1))
                    plc.Add(New Point2d(x1 - 40.0 + l / 2.0, y1 + 40.0))

                    plc.Add(New Point2d(x1 + l / 2.0 + 40.0, y1 - 40.0))
                    plc.Add(New Point2d(x1 + l / 2.0 + 40.0, y1))
                    plc.Add(New Point2d(x1 + l + 40.0, y1))
                    Return AddPolyLine(rec, plc, False)
                End If
            End If
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function
    'Ve ke di an kin
    Shared Function VedaiKin(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal abv As Double, ByVal Xdata As String, ByVal gocbo As Double) As ObjectId
        ' Draws a closed eight-vertex outline inside the rectangle given by the two corners, inset
        ' by abv on every side, with each corner cut off by gocbo. Any exception returns
        ' ObjectId.Null.
        Try
            If rec Is Nothing Then rec = BlockTable_open()
            ' acDoc is not declared locally, and the lock it takes is held while the layer is
            ' switched and the polyline is added.
            Using acDocLock As DocumentLock = acDoc.LockDocument()
                MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)

                ' The signs of the insets mean (x1, y1) is taken as the upper-left corner and (x2,
                ' y2) as the lower-right. For (0, 300) and (200, 0) with abv = 25, the inner
                ' rectangle spans x 25 to 175 and y 25 to 275.
                x1 += abv
                y1 -= abv
                x2 -= abv
                y2 += abv
                ' Each side is shortened by gocbo at both ends. Continuing the example with gocbo
                ' = 10, the vertices are (35,275), (165,275), (175,265), (175,35), (165,25),
                ' (35,25), (25,35) and (25,265).
                Dim x_hi As Double = x1 + gocbo
                Dim y_hi As Double = y1
                Dim x_hj As Double = x2 - gocbo
                Dim y_hj As Double = y1
                Dim x_hk As Double = x2
                Dim y_hk As Double = y1 - gocbo
                Dim x_hl As Double = x2
                Dim y_hl As Double = y2 + gocbo
                Dim x_hm As Double = x2 - gocbo
                Dim y_hm As Double = y2
                Dim x_hn As Double = x1 + gocbo
                Dim y_hn As Double = y2
                Dim x_ho As Double = x1
                Dim y_ho As Double = y2 + gocbo
                Dim x_hp As Double = x1
                Dim y_hp As Double = y1 - gocbo

                ''-----------------Net-dai-dung-1 --------------------------
                Dim maty As New Point2dCollection
                maty.Add(New Point2d(x_hi, y_hi))
                maty.Add(New Point2d(x_hj, y_hj))
                maty.Add(New Point2d(x_hk, y_hk))
                maty.Add(New Point2d(x_hl, y_hl))
                maty.Add(New Point2d(x_hm, y_hm))
                maty.Add(New Point2d(x_hn, y_hn))
                maty.Add(New Point2d(x_ho, y_ho))
                maty.Add(New Point2d(x_hp, y_hp))

                ' The indices 1, 3, 5 and 7 are the vertices that start the four corner-cut
                ' segments: hj to hk, hl to hm, hn to ho, and hp back to hi when the polyline is
                ' closed.
                Dim matyvat(3) As Integer
                matyvat(0) = 1
                matyvat(1) = 3
                matyvat(2) = 5
                matyvat(3) = 7


                Dim Polyline As ObjectId = AddPolyLinearcN(rec, maty, matyvat, 2, True)
                ' An empty Xdata string attaches nothing, and any other value is written onto the
                ' new polyline through MyProperty.SetXDataLINE.
                If Xdata = "" Then
                Else
                    MyProperty.SetXDataLINE(rec, Polyline, Xdata)
                End If
                Return Polyline

            End Using
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

End Class
