' Fills a grid with one row per storey and draws outlines from it into the open AutoCAD drawing.
' The storey button appends rows holding number, label and storey height, and each section text
' box copies its value into one grid column across all data rows. The draw button reads the grid:
' it stacks one closed outline per row, each starting where the previous row's height ends, then
' draws two polylines on a second layer. All drawing happens between acTrans_open and
' acTrans_close, and the Finally makes sure the close runs.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Public Class Frm_Columns
    ''' <summary>
    ''' i is the loop counter for every handler in this class; because it is a field, each loop
    ''' leaves it at its last value.
    ''' </summary>
    Public i, cc, rr As Integer

    Private Sub Bu_Tang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bu_Tang.Click
        Try
            ' Both boxes must be filled; a non-numeric count makes CInt throw, and the message
            ' below appears. Rows are appended, so pressing again adds more storeys after the
            ' existing ones, numbered from 1 again.
            If TXT_Htang.Text <> "" And TXT_Sotang.Text <> "" Then
                For i = 0 To CInt(TXT_Sotang.Text) - 1
                    ' Column 0 holds the number, column 1 the label and column 2 the height as
                    ' typed; a count of 3 with height 3000 adds Tầng 1 to Tầng 3, each 3000.
                    DGCOT.Rows.Add(i + 1, "Tầng " & i + 1, TXT_Htang.Text)
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại chiều cao tầng và số tầng !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub TXT_B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_B.TextChanged
        Try
            ' Dividing the text converts it to Double, so empty or non-numeric text throws and
            ' shows the message; any nonzero number passes, while 0 leaves the grid unchanged.
            If TXT_B.Text / 2 <> 0 Then
                ' Stops at RowCount - 2 to skip the grid's last row, the empty entry row; every
                ' grid loop here uses the same bound.
                For i = 0 To DGCOT.RowCount - 2
                    DGCOT.Rows(i).Cells(3).Value = TXT_B.Text
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại bề rộng tiết diện !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub TXT_H_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_H.TextChanged
        Try
            ' Same check as the width box; the value goes to column 4.
            If TXT_H.Text / 2 <> 0 Then
                For i = 0 To DGCOT.RowCount - 2
                    DGCOT.Rows(i).Cells(4).Value = TXT_H.Text
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại chiều cao tiết diện !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub TXT_SLB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_SLB.TextChanged
        Try
            ' Same check; the value goes to column 5.
            If TXT_SLB.Text / 2 <> 0 Then
                For i = 0 To DGCOT.RowCount - 2
                    DGCOT.Rows(i).Cells(5).Value = TXT_SLB.Text
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại số lượng thép !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub TXT_SLH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_SLH.TextChanged
        Try
            ' Same check; the value goes to column 6.
            If TXT_SLH.Text / 2 <> 0 Then
                For i = 0 To DGCOT.RowCount - 2
                    DGCOT.Rows(i).Cells(6).Value = TXT_SLH.Text
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại số lượng thép !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub TXT_DK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_DK.TextChanged
        Try
            ' Same check; column 7 also scales the polylines drawn on the second layer.
            If TXT_DK.Text / 2 <> 0 Then
                For i = 0 To DGCOT.RowCount - 2
                    DGCOT.Rows(i).Cells(7).Value = TXT_DK.Text
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại đường kính thép !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub TXT_HD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_HD.TextChanged
        Try
            ' Same check; column 8 is read by the draw button, which falls back to this box when a
            ' row's cell is empty.
            If TXT_HD.Text / 2 <> 0 Then
                For i = 0 To DGCOT.RowCount - 2
                    DGCOT.Rows(i).Cells(8).Value = TXT_HD.Text
                Next
            End If
        Catch ex As Exception
            MsgBox(" Kiểm tra lại tiết diện dầm !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_draw.Click
        ' Opened before Try so that Finally can close it even when a conversion fails partway
        ' through the drawing.
        acTrans_open()
        Try
        Dim pts As Point2dCollection
        Dim ptk As Double
        Dim xx, yy As Double
        xx = 0
        yy = 0
        ptk = 40
        SetLayer(La_NetThay, La_NetThay_mau, True)
        For i = 0 To DGCOT.RowCount - 2
            Dim pts1 As New Point2dCollection
            ' Every outline uses the row's own height and beam depth (TXT_HD when the row has
            ' none), and the width is a fixed 500. Example: 3000 and 500 give a shaft up to 2500,
            ' notches at 2700 and 2800, and a top at 3000, spanning x from -250 to 750.
            Dim h As Double = DGCOT.Rows(i).Cells(2).Value
            ' IsNothing picks up cells never set, such as rows added after the depth box was
            ' typed.
            Dim hd As Double = If(IsNothing(DGCOT.Rows(i).Cells(8).Value), TXT_HD.Text, DGCOT.Rows(i).Cells(8).Value)
            pts1.Add(New Point2d(xx, yy))
            ' Option Strict is off, so each operand converts to Double. Non-numeric text
            ' throws in the conversions above, which the Catch below reports.
            pts1.Add(New Point2d(xx, yy + h - hd))
            pts1.Add(New Point2d(xx - 250, yy + h - hd))
            pts1.Add(New Point2d(xx - 250, yy + h - hd / 2 - 50))
            pts1.Add(New Point2d(xx - 50 - 250, yy + h - hd / 2 - 50))
            pts1.Add(New Point2d(xx + 50 - 250, yy + h - hd / 2 + 50))
            pts1.Add(New Point2d(xx - 250, yy + h - hd / 2 + 50))
            pts1.Add(New Point2d(xx - 250, yy + h))
            pts1.Add(New Point2d(xx + 750, yy + h))
            pts1.Add(New Point2d(xx + 750, yy + h - hd / 2 + 50))
            pts1.Add(New Point2d(xx + 750 + 50, yy + h - hd / 2 + 50))
            pts1.Add(New Point2d(xx + 750 - 50, yy + h - hd / 2 - 50))
            pts1.Add(New Point2d(xx + 750, yy + h - hd / 2 - 50))
            pts1.Add(New Point2d(xx + 750, yy + h - hd))
            pts1.Add(New Point2d(xx + 750 - 250, yy + h - hd))
            pts1.Add(New Point2d(xx + 500, yy))
            AddPolyLine(BlockTable_open, pts1, True)
            ' Each outline starts at the top of the previous one: heights 3000 and 3300 put the
            ' bases at 0 and 3000, and the next would start at 6300.
            xx = 0
            yy += DGCOT.Rows(i).Cells(2).Value
        Next
        SetLayer(La_ThepChu, La_ThepChu_mau, True)
        xx = 0
        yy = 0
        pts = New Point2dCollection
        pts.Add(New Point2d(xx + 50, yy))
        ' A vertical line at x = 50 from 0 up to 40 times row 0's column 7; a value of 20 gives
        ' 800.
        pts.Add(New Point2d(xx + 50, yy + DGCOT.Rows(0).Cells(7).Value * 40))
        AddPolyLine(BlockTable_open, pts, False)
        For i = 0 To DGCOT.RowCount - 2
            ' Only the last data row draws here; its polyline starts at yy = 0, not at the stacked
            ' level, and uses that row's height.
            If i = DGCOT.RowCount - 2 Then
                xx = xx + 50 + 50
                yy = 0
                Dim pts2 As New Point2dCollection
                pts2.Add(New Point2d(xx, yy))
                pts2.Add(New Point2d(xx, yy + ptk * DGCOT.Rows(i).Cells(7).Value))
                ' With column 7 at 20 and height 3000, the points are (100,0), (100,800),
                ' (80,1000), (80,2930), (100,2950) and (500,2950).
                pts2.Add(New Point2d(xx - 20, yy + 10 * DGCOT.Rows(i).Cells(7).Value + ptk * DGCOT.Rows(i).Cells(7).Value))
                pts2.Add(New Point2d(xx - 20, yy + DGCOT.Rows(i).Cells(2).Value - 70))
                pts2.Add(New Point2d(xx - 20 + 20, yy + DGCOT.Rows(i).Cells(2).Value - 50))
                pts2.Add(New Point2d(xx + 400, yy + DGCOT.Rows(i).Cells(2).Value - 50))
                AddPolyLinearc(BlockTable_open, pts2, 3, 2, False)
            End If
        Next
        Catch ex As Exception
            MsgBox(" Kiểm tra lại số liệu !!", vbOKOnly + vbInformation, "BELVATRO-Soft")
        Finally
            ' Runs on success and on failure alike, so the transaction opened at the start is
            ' always closed.
            acTrans_close()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes the form without drawing anything.
        Me.Close()
    End Sub
End Class
