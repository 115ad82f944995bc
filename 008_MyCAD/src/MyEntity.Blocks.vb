Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class MyEntity
#Region "Enity"


    ''' <summary>
    ''' Fills the given boundary objects with a predefined pattern and returns the hatch, or Nothing
    ''' if any step throws.
    ''' </summary>
    Public Shared Function AddHatchNew(ByVal rec As BlockTableRecord, ByVal objids As ObjectIdCollection, Optional ByVal tenhacth As String = "ANSI31", Optional ByVal scale As Double = 0) As Hatch
        Try
            If rec Is Nothing Then
                rec = BlockTable_open()

            End If

            Dim h As New Hatch
            Dim no As New Vector3d(0, 0, 1)
            h.Normal = no
            ' A scale of zero or less keeps the pattern's default scale instead of setting one.
            If scale > 0 Then
                h.PatternScale = scale
            End If
            h.SetHatchPattern(HatchPatternType.PreDefined, tenhacth)
            rec.AppendEntity(h)
            ' The hatch is only added to acTrans here. Whoever owns that transaction must commit
            ' it, or the hatch is discarded.
            acTrans.AddNewlyCreatedDBObject(h, True)
            ' Associative is set only after the hatch is in the database and before AppendLoop.
            ' Association needs a database-resident hatch, and it links to boundaries only as they
            ' are appended.
            h.Associative = True
            ' Each boundary object becomes its own Outermost loop, so three closed outlines give
            ' three separate outer loops in one hatch.
            For Each objID In objids
                Dim loopIds As New ObjectIdCollection()
                loopIds.Add(objID)
                h.AppendLoop(HatchLoopTypes.Outermost, loopIds)
            Next
            h.EvaluateHatch(True)
            Return h
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Hatches the area around a picked point by sending the -bhatch command rather than building a
    ''' Hatch object.
    ''' </summary>
    Public Shared Function AddHatch2(ByVal point As Point3d, Optional ByVal tenhacth As String = "ANSI31", Optional ByVal scale As Double = 0) As Boolean
        Try
            Dim cmd1 As String = "-bhatch"
            Dim PP As String = "P"
            ' The Double is converted with the current culture. A scale of 2.5 can become "2,5" on
            ' a comma-decimal system, and the command line would read that differently.
            Dim s As String = scale
            Dim linewt As Double = 0
            Dim diem As String = MyFunction.Point3dLSP(point)

            Dim cmd As String = MyFunction.Joincommad(cmd1, PP, tenhacth, s, linewt, diem, " ")
            ' True only means nothing threw while building and sending the command. It does not
            ' report whether a hatch was made at the point.
            SentCommand(cmd)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function Delete(ByVal ent As Entity) As Boolean
        Try
            ' Erase needs the entity to be open for write in an active transaction, or it throws
            ' and False is returned.
            ent.Erase()
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function Delete(ByVal objid As ObjectId) As Boolean
        Try
            acTrans_open()
            'goi doi tuong ra
            Dim ent As Entity = acTrans.GetObject(objid, OpenMode.ForWrite)

            Return Delete(ent)

        Catch ex As Exception
            Return False
        End Try
    End Function


#Region "Insert Block"

    ''' <summary>
    ''' Inserts the named block into model space at Dchen with uniform scale Tle on the given layer.
    ''' When CoGT is True it also fills attributes from Gtri.
    ''' </summary>
    Public Shared Sub ChenBL(ByVal rec As BlockTableRecord, ByRef CoGT As Boolean, ByRef Gtri() As String, ByVal Dchen As Point3d, ByRef TenBlock As String, ByRef Tle As Double, ByRef layer As String)
        ' This runs outside the Try, so a failure while setting up the layer is not turned into
        ' the block message.
        MyLayer.SetLayer3(layer, 7, False)
        Try
            'Traditionally for Database scenarios one also starts a transaction
            Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database

            'And a transaction
            Dim tr As Transaction = db.TransactionManager.StartTransaction
            ' Start the transaction

            Using tr

                'Get to the root dictionary for the block definitions
                Dim sTableName As String = TenBlock
                ' The block name is looked up in the active document's block table. A missing name
                ' throws on the indexer and ends in the message below.
                Dim oBlockTable As BlockTable = TryCast(db.BlockTableId.GetObject(OpenMode.ForRead), BlockTable)

                'Get the block definition
                Dim oSourceBlockTableRecord As BlockTableRecord = TryCast(oBlockTable(sTableName).GetObject(OpenMode.ForRead), BlockTableRecord)

                ' The insert always goes into model space of the active document, whatever rec is
                ' passed.
                Dim oBlockTableRecord As BlockTableRecord = TryCast(oBlockTable.Item(BlockTableRecord.ModelSpace).GetObject(OpenMode.ForWrite), BlockTableRecord)

                Dim gt As Point3d = Dchen
                Dim dem As Integer = 0

                'The block insert
                Using blockref As New BlockReference(gt, oSourceBlockTableRecord.ObjectId)
                    'Add the block to model space
                    oBlockTableRecord.AppendEntity(blockref)
                    tr.AddNewlyCreatedDBObject(blockref, True)

                    ' Setting further properties and applying settings
                    blockref.SetDatabaseDefaults()
                    blockref.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                    blockref.Layer = layer

                    If CoGT = True Then
                        ' For attributes to work we need to follow one more step
                        For Each id As ObjectId In oSourceBlockTableRecord
                            Dim ent As DBObject = id.GetObject(OpenMode.ForRead)

                            ' Looking for AttributeDefinitions to create attribute references
                            Dim attDef As AttributeDefinition = TryCast(ent, AttributeDefinition)

                            If Not attDef Is Nothing Then
                                If attDef.Constant = False Then
                                    Using attRef As New AttributeReference()
                                        ' Setting up the attribute reference and adding to the current block insert
                                        attRef.SetAttributeFromBlock(attDef, blockref.BlockTransform)

                                        ' Entries are matched to non-constant attribute
                                        ' definitions by position, in the order the definition
                                        ' stores them. Gtri must hold at least that many entries,
                                        ' or the index fails and the whole insert is dropped. A
                                        ' Nothing entry compares equal to "" in Visual Basic, so
                                        ' it also gives empty text.
                                        If Gtri(dem) <> "" Then attRef.TextString = Gtri(dem) Else attRef.TextString = ""

                                        blockref.AttributeCollection.AppendAttribute(attRef)
                                        tr.AddNewlyCreatedDBObject(attRef, True)
                                        dem = dem + 1
                                        blockref.SetDatabaseDefaults()
                                        blockref.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                                        blockref.Layer = layer
                                    End Using
                                End If
                            End If
                        Next
                    End If
                End Using

                'Commit the transaction
                tr.Commit()
            End Using

        Catch ex As Exception
            ' Any exception lands here, including a bad Gtri index or an unknown layer, and the
            ' message always names the block. The transaction is disposed without Commit, so
            ' nothing from this call stays in the drawing.
            MsgBox("Không tìm thấy Block: " & TenBlock, MsgBoxStyle.Information, Title:="BELVATRO-Soft: Thông báo!")
        End Try
    End Sub

    Public Shared Sub ChenBLlayer(ByVal rec As BlockTableRecord, ByRef CoGT As Boolean, ByRef Gtri() As String, ByVal Dchen As Point3d, ByRef TenBlock As String, ByRef Tle As Double, ByVal layer As String)

        Try
            'Traditionally for Database scenarios one also starts a transaction
            Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database

            'And a transaction
            Dim tr As Transaction = db.TransactionManager.StartTransaction
            ' Start the transaction

            Using tr

                'Get to the root dictionary for the block definitions
                Dim sTableName As String = TenBlock
                ' This variant does not create the layer first, so the layer must already exist.
                ' Assigning an unknown layer name throws and falls to the catch.
                Dim oBlockTable As BlockTable = TryCast(db.BlockTableId.GetObject(OpenMode.ForRead), BlockTable)

                'Get the block definition
                Dim oSourceBlockTableRecord As BlockTableRecord = TryCast(oBlockTable(sTableName).GetObject(OpenMode.ForRead), BlockTableRecord)

                ' The insert always goes into model space of the active document, whatever rec is
                ' passed.
                Dim oBlockTableRecord As BlockTableRecord = TryCast(oBlockTable.Item(BlockTableRecord.ModelSpace).GetObject(OpenMode.ForWrite), BlockTableRecord)

                Dim gt As Point3d = Dchen
                Dim dem As Integer = 0

                'The block insert
                Using blockref As New BlockReference(gt, oSourceBlockTableRecord.ObjectId)
                    'Add the block to model space
                    oBlockTableRecord.AppendEntity(blockref)
                    tr.AddNewlyCreatedDBObject(blockref, True)

                    ' Setting further properties and applying settings
                    blockref.SetDatabaseDefaults()
                    blockref.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                    blockref.Layer = layer

                    If CoGT = True Then
                        ' For attributes to work we need to follow one more step
                        For Each id As ObjectId In oSourceBlockTableRecord
                            Dim ent As DBObject = id.GetObject(OpenMode.ForRead)

                            ' Looking for AttributeDefinitions to create attribute references
                            Dim attDef As AttributeDefinition = TryCast(ent, AttributeDefinition)

                            If Not attDef Is Nothing Then
                                If attDef.Constant = False Then
                                    Using attRef As New AttributeReference()
                                        ' Setting up the attribute reference and adding to the current block insert
                                        attRef.SetAttributeFromBlock(attDef, blockref.BlockTransform)

                                        ' Gtri needs at least one entry per non-constant
                                        ' attribute, in definition order. A Nothing entry gives
                                        ' empty text.
                                        If Gtri(dem) <> "" Then attRef.TextString = Gtri(dem) Else attRef.TextString = ""

                                        blockref.AttributeCollection.AppendAttribute(attRef)
                                        tr.AddNewlyCreatedDBObject(attRef, True)
                                        dem = dem + 1
                                        blockref.SetDatabaseDefaults()
                                        blockref.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                                        blockref.Layer = layer
                                    End Using
                                End If
                            End If
                        Next
                    End If
                End Using

                'Commit the transaction
                tr.Commit()
            End Using

        Catch ex As Exception
            MsgBox("Không tìm thấy Block: " & TenBlock, MsgBoxStyle.Information, Title:="BELVATRO-Soft: Thông báo!")
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the named block with separate X, Y and Z scale factors. Attributes are filled as in
    ''' ChenBL.
    ''' </summary>
    Public Shared Sub ChenBLScaleXYZ(ByVal rec As BlockTableRecord, ByRef CoGT As Boolean, ByRef Gtri() As String, ByVal Dchen As Point3d, ByRef TenBlock As String, ByRef X As Double, ByRef Y As Double, ByRef Z As Double)
        Try
            'Traditionally for Database scenarios one also starts a transaction
            Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database

            'And a transaction
            Dim tr As Transaction = db.TransactionManager.StartTransaction
            ' Start the transaction

            Using tr

                'Get to the root dictionary for the block definitions
                Dim sTableName As String = TenBlock
                ' The block name is looked up in the active document's block table. A missing name
                ' throws and shows the message.
                Dim oBlockTable As BlockTable = TryCast(db.BlockTableId.GetObject(OpenMode.ForRead), BlockTable)

                'Get the block definition
                Dim oSourceBlockTableRecord As BlockTableRecord = TryCast(oBlockTable(sTableName).GetObject(OpenMode.ForRead), BlockTableRecord)

                Dim oBlockTableRecord As BlockTableRecord = TryCast(oBlockTable.Item(BlockTableRecord.ModelSpace).GetObject(OpenMode.ForWrite), BlockTableRecord)

                Dim gt As Point3d = Dchen
                Dim dem As Integer = 0

                'The block insert
                Using blockref As New BlockReference(gt, oSourceBlockTableRecord.ObjectId)
                    'Add the block to model space
                    oBlockTableRecord.AppendEntity(blockref)
                    tr.AddNewlyCreatedDBObject(blockref, True)

                    ' Setting further properties and applying settings
                    blockref.SetDatabaseDefaults()
                    ' Each axis takes its own factor. A negative factor mirrors the block along
                    ' that axis.
                    blockref.ScaleFactors = New Scale3d(X, Y, Z)
                    ' The integer 0 is converted to the layer name "0".
                    blockref.Layer = 0

                    If CoGT = True Then
                        ' For attributes to work we need to follow one more step
                        For Each id As ObjectId In oSourceBlockTableRecord
                            Dim ent As DBObject = id.GetObject(OpenMode.ForRead)

                            ' Looking for AttributeDefinitions to create attribute references
                            Dim attDef As AttributeDefinition = TryCast(ent, AttributeDefinition)

                            If Not attDef Is Nothing Then
                                If attDef.Constant = False Then
                                    Using attRef As New AttributeReference()
                                        ' Setting up the attribute reference and adding to the current block insert
                                        attRef.SetAttributeFromBlock(attDef, blockref.BlockTransform)

                                        ' Gtri needs at least one entry per non-constant
                                        ' attribute, in definition order. A Nothing entry gives
                                        ' empty text.
                                        If Gtri(dem) <> "" Then attRef.TextString = Gtri(dem) Else attRef.TextString = ""

                                        blockref.AttributeCollection.AppendAttribute(attRef)
                                        tr.AddNewlyCreatedDBObject(attRef, True)
                                        dem = dem + 1
                                        blockref.SetDatabaseDefaults()
                                        blockref.ScaleFactors = New Scale3d(X, Y, Z)
                                        blockref.Layer = 0
                                    End Using
                                End If
                            End If
                        Next
                    End If
                End Using

                'Commit the transaction
                tr.Commit()
            End Using

        Catch ex As Exception
            MsgBox("Không tìm thấy Block: " & TenBlock, MsgBoxStyle.Information, Title:="BELVATRO-Soft: Thông báo!")
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the named block like ChenBL and passes its handle and Dlieu to MyProperty.SetXData.
    ''' </summary>
    Public Shared Sub ChenBLha(ByVal rec As BlockTableRecord, ByRef CoGT As Boolean, ByRef Gtri() As String, ByVal Dchen As Point3d, ByVal TenBlock As String, ByRef Tle As Double, ByVal Dlieu As String)

        Try

            'Traditionally for Database scenarios one also starts a transaction
            Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database

            'And a transaction
            Dim tr As Transaction = db.TransactionManager.StartTransaction
            ' Start the transaction

            Using tr

                'Get to the root dictionary for the block definitions
                Dim sTableName As String = TenBlock
                ' The block name is looked up in the active document's block table. A missing name
                ' throws and shows the message.
                Dim oBlockTable As BlockTable = TryCast(db.BlockTableId.GetObject(OpenMode.ForRead), BlockTable)

                'Get the block definition
                Dim oSourceBlockTableRecord As BlockTableRecord = TryCast(oBlockTable(sTableName).GetObject(OpenMode.ForRead), BlockTableRecord)

                Dim oBlockTableRecord As BlockTableRecord = TryCast(oBlockTable.Item(BlockTableRecord.ModelSpace).GetObject(OpenMode.ForWrite), BlockTableRecord)

                Dim gt As Point3d = Dchen
                Dim dem As Integer = 0
                Dim ft As String
                Dim h As Handle

                'The block insert
                Using blockref As New BlockReference(gt, oSourceBlockTableRecord.ObjectId)
                    'Add the block to model space

                    oBlockTableRecord.AppendEntity(blockref)
                    tr.AddNewlyCreatedDBObject(blockref, True)

                    ' Setting further properties and applying settings
                    blockref.SetDatabaseDefaults()
                    blockref.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                    blockref.Layer = 0

                    If CoGT = True Then
                        ' For attributes to work we need to follow one more step
                        For Each id As ObjectId In oSourceBlockTableRecord
                            Dim ent As DBObject = id.GetObject(OpenMode.ForRead)

                            ' Looking for AttributeDefinitions to create attribute references
                            Dim attDef As AttributeDefinition = TryCast(ent, AttributeDefinition)

                            If Not attDef Is Nothing Then
                                If attDef.Constant = False Then
                                    Using attRef As New AttributeReference()
                                        ' Setting up the attribute reference and adding to the current block insert
                                        attRef.SetAttributeFromBlock(attDef, blockref.BlockTransform)

                                        ' Gtri needs at least one entry per non-constant
                                        ' attribute, in definition order. A Nothing entry gives
                                        ' empty text.
                                        If Gtri(dem) <> "" Then attRef.TextString = Gtri(dem) Else attRef.TextString = ""

                                        blockref.AttributeCollection.AppendAttribute(attRef)
                                        tr.AddNewlyCreatedDBObject(attRef, True)
                                        dem = dem + 1
                                        blockref.SetDatabaseDefaults()
                                        blockref.ScaleFactors = New Scale3d(Tle, Tle, Tle)
                                        blockref.Layer = 0
                                    End Using
                                End If
                            End If
                        Next
                    End If
                    ' The handle is read after AppendEntity has given the reference one, so it
                    ' is a valid value. SetXData runs once per insert.
                    h = blockref.Handle
                    ft = h.ToString
                    MyProperty.SetXData(rec, ft, Dlieu)
                End Using

                'Commit the transaction
                tr.Commit()
            End Using

        Catch ex As Exception
            MsgBox("Không tìm thấy Block: " & TenBlock, MsgBoxStyle.Information, Title:="BELVATRO-Soft: Thông báo!")
        End Try

    End Sub

#End Region
#End Region

End Class
