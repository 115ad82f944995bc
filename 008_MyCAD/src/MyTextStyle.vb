' Looks up a text style by name in the current database and creates it with an Arial font when it
' is absent, and makes a style current by name. It works through the shared acCurDb and acTrans.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports System
Public Class MyTextStyle

    Public Shared Function GetId(ByVal tenTextstyle As String) As ObjectId
        Try
            acTrans_open()
            Dim pTextTable As TextStyleTable = acCurDb.TextStyleTableId.GetObject(OpenMode.ForWrite)

            Dim PtsId As ObjectId
            If (pTextTable.Has(tenTextstyle)) Then
                PtsId = pTextTable(tenTextstyle)
            Else
                Dim lstyleRecord As TextStyleTableRecord = New TextStyleTableRecord
                lstyleRecord.Name = tenTextstyle
                ' giá trị mặc định ...
                Dim ftTimes = lstyleRecord.Font
                ' Only the typeface changes to Arial. Bold, italic, character set and pitch are
                ' copied from the new record's default font descriptor.
                Dim ftDef = New FontDescriptor("Arial", ftTimes.Bold, ftTimes.Italic, ftTimes.CharacterSet, ftTimes.PitchAndFamily)
                lstyleRecord.Font = ftDef
                PtsId = pTextTable.Add(lstyleRecord)
                ' update on the td
                acTrans.AddNewlyCreatedDBObject(lstyleRecord, True)

            End If
            Return PtsId
        Catch ex As System.Exception
            ' For a structure, Nothing is its default value, so callers get ObjectId.Null on
            ' failure.
            Return Nothing
        End Try

    End Function
    Public Shared Function SetActive(ByVal tenTextstyle As String) As Boolean
        Try
            ' Any exception, including one raised while assigning the id that GetId returns,
            ' yields False.
            acCurDb.Textstyle = GetId(tenTextstyle)
            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function
End Class
