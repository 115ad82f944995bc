' Reads two section texts and a height from the form, lets the user pick a base point, then draws
' two four-point polylines on the main-steel layer while the document is locked. Both section
' texts are parsed before the form hides, so the form's fields are only read while it is still
' open. The first polyline is a rectangle; the second starts at its right edge.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Public Class Frm_Zamil

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim PointList As New Point2dCollection
        Dim cdtd_chan As Double, tyle_chan As Double, H_chan As Double, B_chan As Double

        LocChuoiVanBan(TD_CHANCOT.Text, H_chan, tyle_chan, B_chan, cdtd_chan, 0)
        Dim cdtd_dinh As Double, tyle_dinh As Double, H_dinh As Double, B_dinh As Double
        LocChuoiVanBan(TD_DINHCOT.Text, H_dinh, tyle_dinh, B_dinh, cdtd_dinh, 0)
        Dim H_cot As Double
        ' Height text that CDbl cannot convert leaves the form open and draws nothing.
        Try
            H_cot = CDbl(T_DINHCOT.Text)
        Catch ex As InvalidCastException
            Exit Sub
        End Try

        Me.Hide()
        Dim PP(6) As String
        Dim PT As Point3d = GetPoint3d("Hãy chọn điểm vẽ khung", CType(-1, PromptStatus))
        Dim x0 As Double, y0 As Double
        x0 = PT.X
        y0 = PT.Y
        Using acLock As DocumentLock = acDoc.LockDocument
            Dim BT As BlockTableRecord = BlockTable_open()

            SetLayer3(La_ThepChu, La_ThepChu_mau, True)
            PointList.Add(New Point2d(x0, y0))
            ' H_cot holds T_DINHCOT.Text already converted to Double before the form was hidden. A
            ' pick at (0,0) with 8000 gives a rectangle cdtd_chan wide and 8000 tall.
            PointList.Add(New Point2d(x0, y0 + H_cot))
            PointList.Add(New Point2d(x0 + cdtd_chan, y0 + H_cot))
            PointList.Add(New Point2d(x0 + cdtd_chan, y0))

            Dim id As ObjectId = AddPolyLine(BT, PointList, True)
            PointList.Clear()
            ' The second shape's top runs H_dinh - 2*cdtd_dinh past the first rectangle's right
            ' edge and its bottom runs H_chan - 2*cdtd_chan. With cdtd_chan 200 and H_chan 600,
            ' the bottom ends at x0 + 400.
            PointList.Add(New Point2d(x0 + cdtd_chan, y0))
            PointList.Add(New Point2d(x0 + cdtd_chan, y0 + H_cot))
            PointList.Add(New Point2d(x0 + cdtd_chan + H_dinh - 2 * cdtd_dinh, y0 + H_cot))
            PointList.Add(New Point2d(x0 + cdtd_chan + H_chan - 2 * cdtd_chan, y0))
            id = AddPolyLine(BT, PointList, True)

            Me.Close()
        End Using

        acEd.WriteMessage(vbLf & "BELVATRO-Phạm Văn An: Thanks for using ^^")
        acTrans_close()
    End Sub
End Class
