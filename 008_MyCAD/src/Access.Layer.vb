' Creates layers and linetypes in the current drawing and makes layers current, using acTrans
' after acTrans_open with the layer table opened for write. Each layer function checks Has first,
' so an existing layer is only made current and is never recoloured, and only a new one is built,
' added and registered with the transaction. The SetLayer variants differ in extras: a document
' lock, a non-plottable layer, or a linetype from SetLinetype. Exceptions are caught, and only
' SetActive and SetLinetype signal failure.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.DatabaseServices
Public Class MyLayer    'Thuộc Nhóm Layer
    ''' <summary>
    ''' Returns True once the layer is current, creating it first if absent; any exception gives
    ''' False.
    ''' </summary>
    Public Shared Function SetActive(tenlayer As String) As Boolean
        Try
            acTrans_open()
            Dim acLyrTbl As LayerTable
            acLyrTbl = acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForWrite)
            If acLyrTbl.Has(tenlayer) = True Then
                acCurDb.Clayer = acLyrTbl(tenlayer)
            Else
                ' The new record gets only a name, so colour and linetype keep the
                ' LayerTableRecord defaults.
                Dim acLyrTblRec As New LayerTableRecord
                acLyrTblRec.Name = tenlayer
                acLyrTbl.Add(acLyrTblRec)
                acTrans.AddNewlyCreatedDBObject(acLyrTblRec, True)
                acCurDb.Clayer = acLyrTbl(tenlayer)
            End If
            Return True     ' Value trả về
        Catch AnError As System.Exception
            Return False   ' Value trả về
        End Try
    End Function
    ''' <summary>
    ''' Returns tenlayer on success and on exception alike, so the result cannot show whether the
    ''' layer exists. mau is an ACI index, default 1, used only for a new layer.
    ''' </summary>
    Public Shared Function SetLayer(tenlayer As String, Optional mau As Short = 1, Optional active As Boolean = False) As String
        Try
            acTrans_open()
            Dim acLyrTbl As LayerTable
            acLyrTbl = acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForWrite)
            If acLyrTbl.Has(tenlayer) = False Then
                Dim acLyrTblRec As New LayerTableRecord
                acLyrTblRec.Name = tenlayer
                acLyrTblRec.Color = Color.FromColorIndex(ColorMethod.ByAci, mau)
                acLyrTbl.Add(acLyrTblRec)
                acTrans.AddNewlyCreatedDBObject(acLyrTblRec, True)
            End If
            ' By default the current layer is left unchanged.
            If active = True Then
                acCurDb.Clayer = acLyrTbl(tenlayer)
            End If
            Return tenlayer     ' Value trả về
        Catch AnError As System.Exception
            Return tenlayer   ' Value trả về
        End Try
    End Function

    ''' <summary>
    ''' Like SetLayer, but holds a document lock for the whole edit, as AutoCAD requires when the
    ''' database is changed outside a command context. The Using block releases the lock even when
    ''' Return leaves early.
    ''' </summary>
    Public Shared Function SetLayer3(tenlayer As String, Optional mau As Short = 1, Optional active As Boolean = False) As String
        Try
            Using acDocLock As DocumentLock = acDoc.LockDocument
                acTrans_open()
                Dim acLyrTbl As LayerTable
                acLyrTbl = acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForWrite)
                If acLyrTbl.Has(tenlayer) = False Then
                    Dim acLyrTblRec As New LayerTableRecord
                    acLyrTblRec.Name = tenlayer
                    acLyrTblRec.Color = Color.FromColorIndex(ColorMethod.ByAci, mau)
                    acLyrTbl.Add(acLyrTblRec)
                    acTrans.AddNewlyCreatedDBObject(acLyrTblRec, True)
                End If
                If active = True Then
                    acCurDb.Clayer = acLyrTbl(tenlayer)
                End If
                Return tenlayer     ' Value trả về
            End Using
        Catch AnError As System.Exception
            Return tenlayer   ' Value trả về
        End Try
    End Function

    Public Shared Function SetLayer2(tenlayer As String, Optional mau As Short = 1, Optional active As Boolean = False) As String
        Try
            acTrans_open()
            Dim acLyrTbl As LayerTable
            acLyrTbl = acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForWrite)
            If acLyrTbl.Has(tenlayer) = False Then
                Dim acLyrTblRec As New LayerTableRecord
                acLyrTblRec.Name = tenlayer
                acLyrTblRec.Color = Color.FromColorIndex(ColorMethod.ByAci, mau)
                ' Only a newly created layer is marked not to plot; an existing one keeps its
                ' setting.
                acLyrTblRec.IsPlottable = False
                acLyrTbl.Add(acLyrTblRec)
                acTrans.AddNewlyCreatedDBObject(acLyrTblRec, True)
            End If
            If active = True Then
                acCurDb.Clayer = acLyrTbl(tenlayer)
            End If
            Return tenlayer     ' Value trả về
        Catch AnError As System.Exception
            Return tenlayer   ' Value trả về
        End Try
    End Function
    Public Shared Function SetLayer(tenlayer As String, Optional mau As Short = 1, Optional active As Boolean = False, Optional tenlinetype As String = "") As String
        Try
            acTrans_open()
            Dim acLyrTbl As LayerTable
            acLyrTbl = acTrans.GetObject(acCurDb.LayerTableId, OpenMode.ForWrite)
            If acLyrTbl.Has(tenlayer) = False Then
                Dim acLyrTblRec As New LayerTableRecord
                acLyrTblRec.Name = tenlayer
                acLyrTblRec.Color = Color.FromColorIndex(ColorMethod.ByAci, mau)
                ' An empty tenlinetype leaves the new layer on the default linetype.
                If tenlinetype <> "" Then
                    acLyrTblRec.LinetypeObjectId = SetLinetype(tenlinetype)
                End If
                acLyrTbl.Add(acLyrTblRec)
                acTrans.AddNewlyCreatedDBObject(acLyrTblRec, True)
            End If
            If active = True Then
                acCurDb.Clayer = acLyrTbl(tenlayer)
            End If
            Return tenlayer     ' Value trả về
        Catch AnError As System.Exception
            Return tenlayer   ' Value trả về
        End Try
    End Function
    ''' <summary>
    ''' Returns the linetype's ObjectId, loading its definition from acad.lin when the table lacks
    ''' it. If loading or lookup throws, Nothing yields ObjectId.Null.
    ''' </summary>
    Public Shared Function SetLinetype(tenlinetype As String) As ObjectId
        Try
            acTrans_open()
            Dim acLinetype As LinetypeTable
            acLinetype = acTrans.GetObject(acCurDb.LinetypeTableId, OpenMode.ForWrite)
            If Not acLinetype.Has(tenlinetype) Then acCurDb.LoadLineTypeFile(tenlinetype, "acad.lin")
            Return acLinetype.Item(tenlinetype)     ' Value trả về
        Catch AnError As System.Exception
            Return Nothing   ' Value trả về
        End Try
    End Function
End Class
