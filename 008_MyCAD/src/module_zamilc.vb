' Holds the command code for Frm_Zamil and a multi-object copy. Cmd asks for a selection, a base
' point and a destination point, and turns their difference into a displacement. It then clones
' the selected objects into the current space and moves the clones by that displacement.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Module Module_zamilc

    Public Sub SUB_ZAMIL()
        Dim myfile As New Frm_Zamil
        myfile.Show()
    End Sub

    Public Sub Cmd()
        ' Lệnh COPY đa đối tượng
        'FIRST STEP IS THE CREATION OF THE SELECTION SET

        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor

        Dim selRes As PromptSelectionResult = ed.GetSelection()
        If selRes.Status <> PromptStatus.OK Then
            Exit Sub
        End If

        'SECOND STEP IS THE CREATION OF THE BASE AND THE DESTINATION POINTS
        Dim ppo As PromptPointOptions
        Dim ppr As PromptPointResult

        ppo = New PromptPointOptions(vbLf & "Specify base point: ")

        ppr = ed.GetPoint(ppo)
        If ppr.Status <> PromptStatus.OK Then
            Exit Sub
        End If
        Dim basePt As Point3d = ppr.Value

        ppo.Message = vbLf & "Specify destination point: "
        ppo.BasePoint = basePt
        ppo.UseBasePoint = True
        ppr = ed.GetPoint(ppo)
        If ppr.Status <> PromptStatus.OK Then
            Exit Sub
        End If
        Dim dispVec As Vector3d = (basePt.GetVectorTo(ppr.Value))
        ' GetPoint returns UCS coordinates, so the vector is turned into world coordinates before
        ' the matrix is built. With a world-aligned UCS, base (0,0,0) and destination (10,5,0)
        ' give a move of (10,5,0).
        Dim vecWCS As Vector3d = dispVec.TransformBy(ed.CurrentUserCoordinateSystem)
        Dim dispMat As Matrix3d = Matrix3d.Displacement(vecWCS)

        'THE THIRD STEP IS THE EXECUTION OF THE COPY

        Using tr As Transaction = db.TransactionManager.StartTransaction()

            Dim ids As New ObjectIdCollection(selRes.Value.GetObjectIds())

            Dim map As New IdMapping()
            db.DeepCloneObjects(ids, db.CurrentSpaceId, map, False)

            For Each pair As IdPair In map
                ' IsPrimary limits the move to clones of the selected objects themselves, not to
                ' objects copied along with them.
                If pair.IsPrimary AndAlso pair.IsCloned Then
                    Dim acEnt As Entity = tr.GetObject(pair.Value, OpenMode.ForWrite)
                    acEnt.TransformBy(dispMat)
                End If
            Next

            ' Without Commit, the Using block would abort the transaction and undo the moves.
            tr.Commit()

        End Using
    End Sub
End Module
