' Draws a closed six-vertex polyline with one arc segment in model space. It then adds a blue copy
' mirrored across the horizontal line y = 4.25, in the same transaction, which must commit for
' either shape to persist. A separate function attaches to a running Excel instance and reports
' success.
Imports Microsoft.VisualBasic

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Imports System.Runtime.InteropServices

Partial Public Module Module_CL

    Public Sub MirrorObject()
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database

        ' Start a transaction
        Using AcTrans As Transaction = acCurDb.TransactionManager.StartTransaction()

            ' Open the Block table for read
            Dim acBlkTbl As BlockTable
            acBlkTbl = AcTrans.GetObject(acCurDb.BlockTableId, _
                                         Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)

            ' Open the Block table record Model space for write
            Dim acBlkTblRec As BlockTableRecord
            ' Model space is opened for write because both polylines are appended to it.
            acBlkTblRec = AcTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), _
                                            Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite)

            Dim acPoly As Polyline
            acPoly = New Polyline()
            acPoly.SetDatabaseDefaults()
            With acPoly
                .AddVertexAt(0, New Point2d(1, 1), 0, 0, 0)
                .AddVertexAt(1, New Point2d(1, 2), 0, 0, 0)
                .AddVertexAt(2, New Point2d(2, 2), 0, 0, 0)
                .AddVertexAt(3, New Point2d(3, 2), 0, 0, 0)
                .AddVertexAt(4, New Point2d(4, 4), 0, 0, 0)
                .AddVertexAt(5, New Point2d(4, 1), 0, 0, 0)
                ' Bulge -2 makes segment 1, from (1,2) to (2,2), a clockwise arc; bulge is the
                ' tangent of a quarter of the included angle, so that angle is about 254 degrees.
                .SetBulgeAt(1, -2)
                .Closed = True
            End With

            ' Add the new object to the block table record and the transaction
            acBlkTblRec.AppendEntity(acPoly)
            AcTrans.AddNewlyCreatedDBObject(acPoly, True)
            Dim acPolyClone As Polyline
            ' The clone is not yet in the database, so it needs its own AppendEntity and
            ' AddNewlyCreatedDBObject calls.
            acPolyClone = acPoly.Clone
            acPolyClone.ColorIndex = 5
            Dim pMirror1 As New Point3d(0, 4.25, 0)
            Dim pMirror2 As New Point3d(4, 4.25, 0)
            Dim lnMirror As New Line3d(pMirror1, pMirror2)
            ' Reflecting across y = 4.25 maps each vertex (x, y) to (x, 8.5 - y), so (1,1) becomes
            ' (1,7.5).
            acPolyClone.TransformBy(Matrix3d.Mirroring(lnMirror))
            acBlkTblRec.AppendEntity(acPolyClone)
            AcTrans.AddNewlyCreatedDBObject(acPolyClone, True)
            ' Save the new object to the database
            AcTrans.Commit()

        End Using
    End Sub
    Public Function ExcelConnect1() As Boolean
        On Error Resume Next
        ' Cleared first so that a failed GetObject, skipped by Resume Next, leaves it Nothing.
        excelApp = Nothing
        excelApp = GetObject(Class:="Excel.Application")

        ' GetObject with only a class name raises an error when no Excel instance is running.
        If Err.Number <> 0 Then
            ExcelConnect1 = False
        Else
            ExcelConnect1 = True
        End If
    End Function

    Public Structure Toadothep
        Public X As Double
        Public Y As Double
        Public DKTHEP As Double
    End Structure
End Module
