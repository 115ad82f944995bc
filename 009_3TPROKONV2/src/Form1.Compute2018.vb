' Fills the DGEX grid with one result row for each matching pair of DG1 rows. A DG1 row is used
' only when its story lies between the BeginStory and EndStory stories. Each DG1 row is paired
' with the next one, which acts as the bottom of the pair. The pair must also match a name listed
' in DataGridView1. Two values from each row of the pair are rotated by the angle stored in DG2
' for that name. Because rows are read as current and next, the row order of DG1 decides which
' pairs are formed.
Imports System.Data.OleDb

Imports _3T_Update


Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs in two nested loops: the outer one walks the DG1 rows, and the inner one walks the
    ''' names in DataGridView1. A result row is appended only when the DG1 row's name equals the
    ''' DataGridView1 name, so a DG1 row listed under several matching names produces several result
    ''' rows.
    ''' </summary>
    Sub xulyetab2018()
        DGEX.Rows.Clear()
        Dim h11 As Double
        Dim hInS, hInE As Double
        Dim H_temp As Double
        ' Total is the last DataGridView1 index that is visited, so the inner loop covers every
        ' row including the last one.
        Dim Total As Integer = DataGridView1.RowCount - 1
        ' tmax stops the outer loop one row short of the last DG1 row. This leaves row i1 + 1
        ' readable at every step. For example, with 6 DG1 rows, tmax is 4 and i1 runs from 0 to 4.
        Dim tmax As Integer = DG1.RowCount - 2
        ' A row count of exactly one is treated as "nothing selected", and only the warning is
        ' shown; DGEX has already been cleared.
        If DataGridView1.RowCount = 1 Then
            MessageBox.Show("Vui lòng kiểm tra lại Pier cần tính toán!", "Thông báo", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ' The maximum equals tmax whenever there are at least two rows, so setting Value to i1
            ' stays within range.
            ToolStripProgressBar1.Maximum = Math.Max(0, DG1.RowCount - 2)
            ToolStripLabel1.Text = 0
            Dim SE, SE1 As String
            SE = Endstory.Text
            ' Both story limits are turned into numbers by Tim_Hstory2018, and each DG1 row's
            ' story is compared on the same numeric scale.
            H_temp = Tim_Hstory2018(SE)
            hInE = H_temp
            SE1 = BeginStory.Text
            H_temp = Tim_Hstory2018(SE1)
            hInS = H_temp
            Dim sttnow As String = 0
            For i1 = 0 To tmax
                ToolStripProgressBar1.Value = i1
                ' When tmax is 0 this divides 0 by 0, and the label shows NaN%.
                ToolStripLabel1.Text = Math.Round(((i1 / tmax) * 100), 0) & "%"
                Dim H11_temp As Double
                Dim hi As String
                hi = DG1.Rows(i1).Cells(0).Value
                H11_temp = Tim_Hstory2018(hi)
                h11 = H11_temp
                ' The range check is inclusive at both ends. If the begin story's value is greater
                ' than the end story's value, no row passes and DGEX stays empty.
                If h11 <= hInE And h11 >= hInS Then
                    For i = 0 To Total
                        Dim Diem1i, Diem1j As String
                        Dim Diem2i, Diem2j As String
                        Diem1i = DG1.Rows(i1).Cells(1).Value
                        Diem1j = DataGridView1.Rows(i).Cells(0).Value
                        ' The header test chooses the column layout. With Location in column 4,
                        ' the Top/Bottom text is in column 4 and the data is in columns 5, 9 and
                        ' 10. Otherwise everything sits one column to the right: 5, 6, 10 and 11.
                        If (DG1.Columns(4).HeaderText = "Location") = True Then
                            Diem2i = DG1.Rows(i1).Cells(4).Value
                            Diem2j = DG1.Rows(i1 + 1).Cells(4).Value
                            'Chi lay mot goc xoay
                            Dim goc As Double
                            ' The first DG2 row whose column 1 equals the name supplies the angle
                            ' in degrees, and the jump stops the search there. If DG2 has rows but
                            ' none of them match, the angle is 0 and no rotation is applied.
                            For st = 0 To DG2.RowCount - 2
                                If Diem1j = DG2.Rows(st).Cells(1).Value Then
                                    goc = DG2.Rows(st).Cells(2).Value
                                    GoTo qui
                                Else
                                    goc = 0
                                End If
                            Next

qui:
                            ' In every pair except the last one, row i1 must be marked Top and row
                            ' i1 + 1 must be marked Bottom. Pairs such as Bottom followed by Top
                            ' are skipped.
                            If i1 + 1 < tmax Then
                                If Diem1i = Diem1j And Diem2i = "Top" And Diem2j = "Bottom" Then
                                    sttnow = sttnow + 1
                                    DGEX.Rows.Add(sttnow)
                                    ' sttnow is the running sequence number and is also written to
                                    ' the first cell. Row sttnow - 1 is the row just added,
                                    ' because DGEX was cleared at the start and rows are only
                                    ' appended here.
                                    DGEX.Rows(sttnow - 1).Cells(1).Value = "[" & DG1.Rows(i1).Cells(0).Value & "]-" & _
                                                   "[" & DG1.Rows(i1).Cells(1).Value & "]-" & _
                                                   "[" & DG1.Rows(i1).Cells(2).Value & "]"
                                    ' Column 2 takes the magnitude of the bottom row's column 5
                                    ' value, rounded to three decimals.
                                    DGEX.Rows(sttnow - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i1 + 1).Cells(5).Value, 3))
                                    ' Columns 3 and 4 rotate the top row's two values by goc:
                                    ' x·cos + y·sin and the negated −x·sin + y·cos. With goc = 90,
                                    ' x = 10 and y = 5, column 3 becomes 5 and column 4 becomes
                                    ' 10.
                                    DGEX.Rows(sttnow - 1).Cells(3).Value = Math.Round((DG1.Rows(i1).Cells(9).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                                      (DG1.Rows(i1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(4).Value = -Math.Round(((-DG1.Rows(i1).Cells(9).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI))), 3)

                                    ' Columns 5 and 6 apply the same rotation to the bottom row,
                                    ' but with the opposite sign on each axis. With the same
                                    ' numbers, column 5 would be −5 and column 6 would be −10.
                                    DGEX.Rows(sttnow - 1).Cells(5).Value = -Math.Round((DG1.Rows(i1 + 1).Cells(9).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                           (DG1.Rows(i1 + 1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(6).Value = Math.Round(((-DG1.Rows(i1 + 1).Cells(9).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1 + 1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI))), 3)
                                End If
                            End If

                            ' The pair that ends at the last visited DG1 row is accepted on a name
                            ' match alone, without checking the Top/Bottom text.
                            If i1 + 1 = tmax Then
                                If Diem1i = Diem1j Then
                                    sttnow = sttnow + 1
                                    DGEX.Rows.Add(sttnow)
                                    DGEX.Rows(sttnow - 1).Cells(1).Value = "[" & DG1.Rows(i1).Cells(0).Value & "]-" & _
                                              "[" & DG1.Rows(i1).Cells(1).Value & "]-" & _
                                              "[" & DG1.Rows(i1).Cells(2).Value & "]"
                                    DGEX.Rows(sttnow - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i1 + 1).Cells(5).Value, 3))
                                    DGEX.Rows(sttnow - 1).Cells(3).Value = Math.Round((DG1.Rows(i1).Cells(9).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                                      (DG1.Rows(i1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(4).Value = -Math.Round(((-DG1.Rows(i1).Cells(9).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI))), 3)

                                    DGEX.Rows(sttnow - 1).Cells(5).Value = -Math.Round((DG1.Rows(i1 + 1).Cells(9).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1 + 1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(6).Value = Math.Round(((-DG1.Rows(i1 + 1).Cells(9).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1 + 1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI))), 3)
                                    ' Leaving the name loop at this point means the final pair
                                    ' produces at most one result row, even when several names
                                    ' match.
                                    Exit For
                                End If
                            End If
                        Else
                            ' This is the same path as above with the layout shifted one column
                            ' right. The text is in column 5, and the data is in columns 6, 10 and
                            ' 11.
                            Diem2i = DG1.Rows(i1).Cells(5).Value
                            Diem2j = DG1.Rows(i1 + 1).Cells(5).Value
                            'Chi lay mot goc xoay
                            Dim goc As Double
                            ' The angle lookup is the same as above: the first match wins, and
                            ' when DG2 has rows but none match, the angle is 0.
                            For st = 0 To DG2.RowCount - 2
                                If Diem1j = DG2.Rows(st).Cells(1).Value Then
                                    goc = DG2.Rows(st).Cells(2).Value
                                    GoTo qui2
                                Else
                                    goc = 0
                                End If
                            Next
qui2:
                            If i1 + 1 < tmax Then
                                If Diem1i = Diem1j And Diem2i = "Top" And Diem2j = "Bottom" Then
                                    sttnow = sttnow + 1
                                    DGEX.Rows.Add(sttnow)
                                    DGEX.Rows(sttnow - 1).Cells(1).Value = "[" & DG1.Rows(i1).Cells(0).Value & "]-" & _
                                                   "[" & DG1.Rows(i1).Cells(1).Value & "]-" & _
                                                   "[" & DG1.Rows(i1).Cells(2).Value & "]"
                                    ' Column 2 here reads column 6 of the bottom row, which
                                    ' corresponds to column 5 in the Location layout.
                                    DGEX.Rows(sttnow - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i1 + 1).Cells(6).Value, 3))
                                    DGEX.Rows(sttnow - 1).Cells(3).Value = Math.Round((DG1.Rows(i1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                                      (DG1.Rows(i1).Cells(11).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(4).Value = -Math.Round(((-DG1.Rows(i1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1).Cells(11).Value * Math.Cos(goc / 180 * Math.PI))), 3)

                                    DGEX.Rows(sttnow - 1).Cells(5).Value = -Math.Round((DG1.Rows(i1 + 1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                           (DG1.Rows(i1 + 1).Cells(11).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(6).Value = Math.Round(((-DG1.Rows(i1 + 1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1 + 1).Cells(11).Value * Math.Cos(goc / 180 * Math.PI))), 3)
                                End If
                            End If

                            ' The final pair again needs only the name match, and the Exit For
                            ' below limits it to a single result row.
                            If i1 + 1 = tmax Then
                                If Diem1i = Diem1j Then
                                    sttnow = sttnow + 1
                                    DGEX.Rows.Add(sttnow)
                                    DGEX.Rows(sttnow - 1).Cells(1).Value = "[" & DG1.Rows(i1).Cells(0).Value & "]-" & _
                                              "[" & DG1.Rows(i1).Cells(1).Value & "]-" & _
                                              "[" & DG1.Rows(i1).Cells(2).Value & "]"
                                    DGEX.Rows(sttnow - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i1 + 1).Cells(6).Value, 3))
                                    DGEX.Rows(sttnow - 1).Cells(3).Value = Math.Round((DG1.Rows(i1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                                      (DG1.Rows(i1).Cells(11).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(4).Value = -Math.Round(((-DG1.Rows(i1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1).Cells(11).Value * Math.Cos(goc / 180 * Math.PI))), 3)

                                    DGEX.Rows(sttnow - 1).Cells(5).Value = -Math.Round((DG1.Rows(i1 + 1).Cells(10).Value * Math.Cos(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1 + 1).Cells(11).Value * Math.Sin(goc / 180 * Math.PI)), 3)
                                    DGEX.Rows(sttnow - 1).Cells(6).Value = Math.Round(((-DG1.Rows(i1 + 1).Cells(10).Value * Math.Sin(goc / 180 * Math.PI)) + _
                                                                                       (DG1.Rows(i1 + 1).Cells(11).Value * Math.Cos(goc / 180 * Math.PI))), 3)
                                    Exit For
                                End If
                            End If
                        End If

                    Next

                End If

            Next
            ' Switches to the second tab once all rows are processed, so the filled DGEX grid is
            ' shown.
            Tab1.SelectedIndex = 1
        End If
    End Sub
End Class
