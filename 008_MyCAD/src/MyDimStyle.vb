' Finds or creates a named dimension style and makes it current, working inside MyCAD's shared
' transaction.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Public Class MyDimStyle
    ''' <summary>
    ''' Returns the id of the existing style, or adds a new style copied from the drawing's current
    ''' dimension settings. The transaction is left open, so a new record is kept only when
    ''' acTrans_close runs. Any exception yields a null ObjectId.
    ''' </summary>
    Public Shared Function GetID(ByVal DimStyleName As String) As ObjectId
        Try
            MyCAD.acTrans_open()
            Dim acDimTbl As DimStyleTable
            acDimTbl = MyCAD.acTrans.GetObject(MyCAD.acCurDb.DimStyleTableId, OpenMode.ForWrite)
            If acDimTbl.Has(DimStyleName) Then
                GetID = acDimTbl.Item(DimStyleName)
            Else
                Dim acDimRec As DimStyleTableRecord = New DimStyleTableRecord()
                acDimRec.CopyFrom(MyCAD.acCurDb.GetDimstyleData())
                acDimRec.Name = DimStyleName
                GetID = acDimTbl.Add(acDimRec)
                MyCAD.acTrans.AddNewlyCreatedDBObject(acDimRec, True)
            End If
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function SetActive(ByVal DimStyleName As String) As Boolean
        Try
            MyCAD.acCurDb.Dimstyle = GetID(DimStyleName)
            SetActive = True
        Catch ex As System.Exception
            SetActive = False
        End Try
    End Function
End Class
