Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.DatabaseServices
Public Class MyGiaodiem     'Thuộc nhóm Giao điểm

    Public Shared Function Entity_Entity(ent1 As Entity, ent2 As Entity, Optional kieugiao As Intersect = Intersect.OnBothOperands) As Geometry.Point3dCollection
        Try
            acTrans_open()
            Dim listDiem As New Geometry.Point3dCollection
            ' With OnBothOperands, only points lying on both entities are added. An empty collection
            ' means they do not cross.
            ent1.IntersectWith(ent2, kieugiao, listDiem, IntPtr.Zero, IntPtr.Zero)
            Return listDiem         ' Value trả về
        Catch AnError As System.Exception
            ' Any failure gives Nothing, not an empty collection, so callers must check for both.
            Return Nothing
        End Try
    End Function

    Public Shared Function Id_Id(ident1 As ObjectId, ident2 As ObjectId, Optional kieugiao As Intersect = Intersect.OnBothOperands) As Geometry.Point3dCollection
        Try
            ' Both ids are opened for read through acTrans. Nothing here commits it.
            acTrans_open()
            Dim listDiem As New Geometry.Point3dCollection
            Dim line1 As Entity, line2 As Entity
            line1 = acTrans.GetObject(ident1, OpenMode.ForRead)
            line2 = acTrans.GetObject(ident2, OpenMode.ForRead)
            line1.IntersectWith(line2, kieugiao, listDiem, IntPtr.Zero, IntPtr.Zero)
            Return listDiem         ' Value trả về
        Catch AnError As System.Exception
            Return Nothing
        End Try
    End Function
End Class
