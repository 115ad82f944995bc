' Fills the DGEX grid with one result row per matched pair of consecutive DG1 rows. For each DG1
' row, Tim_Hstory is called on its column-0 text, and the row is kept only if that value lies
' between the values for BeginStory and Endstory, inclusive. The kept row is compared against
' every name in DataGridView1 column 0. A match, together with the next DG1 row, produces the
' result: the angle for that name is looked up in DG2, and the two rows' column-8/column-9 values
' are rotated by it. The toolbar progress bar and label track the row loop, and Tab1 switches to
' its second tab at the end.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub xulyetab2016()

        ' DGEX is emptied first because the row counter stt starts at 0 and each new row is then
        ' addressed as DGEX.Rows(stt - 1).
        DGEX.Rows.Clear()

        ' A count of 1 is treated as having no names to process, so nothing is computed.
        If DataGridView1.RowCount = 1 Then
            MessageBox.Show("Vui lòng kiểm tra lại Pier cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Dim Nc As Integer
        Dim dong_bang_tim_tung As Integer

        Nc = DataGridView1.RowCount - 1
        ' The outer loop stops one row short of DG1's last row, because each step also reads row
        ' dong + 1 as the bottom end of the pair.
        dong_bang_tim_tung = DG1.RowCount - 2

        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Value = 0
        ' Math.Max keeps the maximum from going negative when DG1 has fewer than two rows.
        ToolStripProgressBar1.Maximum = Math.Max(0, DG1.RowCount - 2)
        ToolStripLabel1.Text = 0

        Dim tenstory As String
        Dim tenbang As String
        Dim i As Integer
        Dim dong As Integer

        Dim ten As String

        Dim A As Double
        Dim Bstory As Double
        Dim Estory As String
        Dim Ca As Double
        Dim tenpier As String

        Dim Phan_Lechtam As Double

        Dim KC As String
        Dim Mdautr As String
        Dim stt As String

        Estory = Endstory.Text
        ' Tim_Hstory turns both story names into comparable numbers: Bstory is the upper bound and
        ' Ca is the lower bound of the filter below.
        Bstory = Tim_Hstory(Estory)

        Tenstory = BeginStory.Text
        Ca = Tim_Hstory(Tenstory)

        stt = 0

        For dong = 0 To dong_bang_tim_tung
            ToolStripProgressBar1.Value = dong
            ToolStripLabel1.Text = Math.Round((dong / dong_bang_tim_tung) * 100, 0) & "%"
            Tenbang = DG1.Rows(dong).Cells(0).Value
            A = Tim_Hstory(Tenbang)

            ' Both bounds are inclusive, so rows on the begin and end stories are processed.
            If A <= Bstory And A >= Ca Then
                For i = 0 To Nc
                    ten = DG1.Rows(dong).Cells(1).Value
                    tenpier = DataGridView1.Rows(i).Cells(0).Value

                    KC = DG1.Rows(dong).Cells(3).Value
                    ' The pair only counts if this row is labelled "Top" and the next one "Bottom"
                    ' in column 3.
                    Mdautr = DG1.Rows(dong + 1).Cells(3).Value

                    ' The loop stops at the first DG2 row whose column 1 matches the name and uses
                    ' its column 2 value as the angle in degrees. If no row matches, the angle is
                    ' 0.
                    For _i = 0 To DG2.RowCount - 2
                        If tenpier = DG2.Rows(_i).Cells(1).Value Then
                            Phan_Lechtam = DG2.Rows(_i).Cells(2).Value
                            Exit For
                        Else
                            Phan_Lechtam = 0
                        End If
                    Next

                    ' This branch covers every pair except the final one.
                    If dong + 1 < dong_bang_tim_tung Then
                        If ten = tenpier And KC = "Top" And Mdautr = "Bottom" Then

                            stt = stt + 1
                            DGEX.Rows.Add(stt)
                            DGEX.Rows(stt - 1).Cells(1).Value = "[" & DG1.Rows(dong).Cells(0).Value & "]-[" & DG1.Rows(dong).Cells(1).Value & "]-[" & DG1.Rows(dong).Cells(2).Value & "]"
                            DGEX.Rows(stt - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(dong + 1).Cells(4).Value, 3))
                            ' Cells 3 to 6 rotate (c8, c9) by the angle θ: u = c8·cosθ + c9·sinθ
                            ' and v = −c8·sinθ + c9·cosθ. The top row stores u and −v, and the
                            ' bottom row stores −u and v. For example, at θ = 0 the top row stores
                            ' c8 and −c9; at θ = 90 it stores c9 and c8.
                            DGEX.Rows(stt - 1).Cells(3).Value = Math.Round(DG1.Rows(dong).Cells(8).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong).Cells(9).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI), 3)
                            DGEX.Rows(stt - 1).Cells(4).Value = -Math.Round(-DG1.Rows(dong).Cells(8).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong).Cells(9).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI), 3)
                            DGEX.Rows(stt - 1).Cells(5).Value = -Math.Round(DG1.Rows(dong + 1).Cells(8).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong + 1).Cells(9).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI), 3)
                            DGEX.Rows(stt - 1).Cells(6).Value = Math.Round(-DG1.Rows(dong + 1).Cells(8).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong + 1).Cells(9).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI), 3)

                        End If
                    End If

                    ' The final pair is accepted on the name match alone, without the Top/Bottom
                    ' check.
                    If dong + 1 = dong_bang_tim_tung Then
                        If ten = tenpier Then

                            stt = stt + 1
                            DGEX.Rows.Add(stt)
                            DGEX.Rows(stt - 1).Cells(1).Value = "[" & DG1.Rows(dong).Cells(0).Value & "]-[" & DG1.Rows(dong).Cells(1).Value & "]-[" & DG1.Rows(dong).Cells(2).Value & "]"
                            DGEX.Rows(stt - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(dong + 1).Cells(4).Value, 3))
                            DGEX.Rows(stt - 1).Cells(3).Value = Math.Round(DG1.Rows(dong).Cells(8).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong).Cells(9).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI), 3)
                            DGEX.Rows(stt - 1).Cells(4).Value = -Math.Round(-DG1.Rows(dong).Cells(8).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong).Cells(9).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI), 3)
                            DGEX.Rows(stt - 1).Cells(5).Value = -Math.Round(DG1.Rows(dong + 1).Cells(8).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong + 1).Cells(9).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI), 3)
                            DGEX.Rows(stt - 1).Cells(6).Value = Math.Round(-DG1.Rows(dong + 1).Cells(8).Value * Math.Sin(Phan_Lechtam / 180.0 * Math.PI) + DG1.Rows(dong + 1).Cells(9).Value * Math.Cos(Phan_Lechtam / 180.0 * Math.PI), 3)

                            ' After the first match on the final pair, no further names are
                            ' checked.
                            Exit For
                        End If
                    End If
                Next
            End If
        Next

        ' Index 1 is the second tab page of Tab1.
        Tab1.SelectedIndex = 1

    End Sub


End Class
