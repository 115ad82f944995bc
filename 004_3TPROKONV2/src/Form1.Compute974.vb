' Builds the DGEX result table from DG1 rows that lie between two chosen stories and whose cell 1
' matches a section listed in DataGridView1. Each DG1 row is first checked against the inclusive
' range of Tim_Hstory values for BeginStory and EndStory, then compared with each DataGridView1
' entry until one matches. A matched row yields a label, an absolute value from cell 4, and cells
' 8 and 9 taken from it and from the row two places below, two of them with their sign reversed.
' Neighbouring rows are read by offset, so the output depends on DG1 row order, and the method
' ends by showing the second tab.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub Xulyetabs974()
        ' DGEX is emptied first so that the running count dem_ex also gives each new row's index.
        DGEX.Rows.Clear()
        Dim His, Hds, hstory2 As Double
        Dim n1, n2 As Integer
        Dim Heh, Hdi, hstory1, dem_ex As String
        Dim dong_dg1 As Integer
        Dim leveltt, tempdg2 As String
        Dim dong_test As Integer
        Dim stieudiend, stieudiena, tempdg1b As String
        ' A grid with only one row is treated as having no sections to compare against, so nothing
        ' is computed.
        If DataGridView1.RowCount = 1 Then
            MessageBox.Show("Vui lòng kiểm tra lại tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' n2 and n1 are inclusive loop bounds; DG1's last row is never an outer row but is
            ' read as the neighbour at dong_dg1 + 1.
            n2 = DataGridView1.RowCount - 1
            n1 = DG1.RowCount - 2
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ' The bar's maximum equals n1 (never below 0), so the last loop value fills it.
            ToolStripProgressBar1.Maximum = Math.Max(0, DG1.RowCount - 2)
            ToolStripLabel1.Text = 0
            Heh = Endstory.Text
            ' His is the upper and Hds the lower elevation; if the begin story lies above the end
            ' story, no row passes the range test.
            His = Tim_Hstory(Heh)
            Hdi = BeginStory.Text
            Hds = Tim_Hstory(Hdi)

            ' dem_ex counts output rows; it is a String, and VB converts it for the arithmetic and
            ' the row index.
            dem_ex = 0
            ' This check comes after the progress bar is shown, so on this path the bar stays
            ' visible at 0.
            If section.Text = "" Then
                MessageBox.Show("Vui lòng chọn tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                For dong_dg1 = 0 To n1
                    ToolStripProgressBar1.Value = dong_dg1
                    ' Percent of outer rows done: row 5 of n1 = 20 shows 25%.
                    ToolStripLabel1.Text = Math.Round((dong_dg1 / n1) * 100, 0) & "%"
                    hstory1 = DG1.Rows(dong_dg1).Cells(0).Value
                    hstory2 = Tim_Hstory(hstory1)
                    If hstory2 <= His And hstory2 >= Hds Then
                        For dong_test = 0 To n2
                            leveltt = DG1.Rows(dong_dg1).Cells(1).Value
                            tempdg2 = DataGridView1.Rows(dong_test).Cells(0).Value
                            stieudiend = DG1.Rows(dong_dg1).Cells(3).Value
                            stieudiena = DG1.Rows(dong_dg1 + 1).Cells(3).Value
                            ' This branch stops at the first matching section, and it never applies
                            ' on the same row as the branch below.
                            If (dong_dg1 + 2 < n1) Then
                                tempdg1b = DG1.Rows(dong_dg1 + 2).Cells(3).Value
                                ' The row is kept when its cell 3 is 0 and cell 3 of both
                                ' following rows is non-zero, relying on VB converting the cell
                                ' values for comparison.
                                If leveltt = tempdg2 And stieudiend = 0 And stieudiena <> 0 And tempdg1b <> 0 Then
                                    dem_ex = dem_ex + 1
                                    ' Because DGEX was cleared, the row added for count k sits at
                                    ' index k-1, which the next lines fill.
                                    DGEX.Rows.Add(dem_ex)
                                    DGEX.Rows(dem_ex - 1).Cells(1).Value = "[" & DG1.Rows(dong_dg1).Cells(0).Value & "]" & "-" & "[" & DG1.Rows(dong_dg1).Cells(1).Value & "]" & "-" & "[" & DG1.Rows(dong_dg1).Cells(2).Value & "]"
                                    DGEX.Rows(dem_ex - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(dong_dg1).Cells(4).Value, 3))
                                    DGEX.Rows(dem_ex - 1).Cells(3).Value = Math.Round(DG1.Rows(dong_dg1 + 2).Cells(8).Value, 3)
                                    ' The sign is reversed for display: 12.3456 rounds to 12.346
                                    ' and shows as "-12.346", while -4.2 shows as 4.2 and 0 as 0;
                                    ' cell 8 of the current row follows the same rule below.
                                    If Math.Round(DG1.Rows(dong_dg1 + 2).Cells(9).Value, 3) > 0 Then
                                        DGEX.Rows(dem_ex - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows(dong_dg1 + 2).Cells(9).Value, 3)
                                    Else
                                        DGEX.Rows(dem_ex - 1).Cells(4).Value = Math.Abs(Math.Round(DG1.Rows(dong_dg1 + 2).Cells(9).Value, 3))
                                    End If
                                    If Math.Round(DG1.Rows(dong_dg1).Cells(8).Value, 3) > 0 Then
                                        DGEX.Rows(dem_ex - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows(dong_dg1).Cells(8).Value, 3)
                                    Else
                                        DGEX.Rows(dem_ex - 1).Cells(5).Value = Math.Abs(Math.Round(DG1.Rows(dong_dg1).Cells(8).Value, 3))
                                    End If
                                    DGEX.Rows(dem_ex - 1).Cells(6).Value = Math.Round(DG1.Rows(dong_dg1).Cells(9).Value, 3)
                                    Exit For
                                End If
                            End If
                            ' For the row two places before the last outer row, only the section
                            ' match is needed and the cell 3 test is skipped; the last two outer
                            ' rows are never written.
                            If (dong_dg1 + 2 = n1) Then
                                If leveltt = tempdg2 Then
                                    dem_ex = dem_ex + 1
                                    DGEX.Rows.Add(dem_ex)
                                    ' The same columns are filled as in the branch above.
                                    DGEX.Rows(dem_ex - 1).Cells(1).Value = "[" & DG1.Rows(dong_dg1).Cells(0).Value & "]" & "-" & "[" & DG1.Rows(dong_dg1).Cells(1).Value & "]" & "-" & "[" & DG1.Rows(dong_dg1).Cells(2).Value & "]"
                                    DGEX.Rows(dem_ex - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(dong_dg1).Cells(4).Value, 3))
                                    DGEX.Rows(dem_ex - 1).Cells(3).Value = Math.Round(DG1.Rows(dong_dg1 + 2).Cells(8).Value, 3)
                                    If Math.Round(DG1.Rows(dong_dg1 + 2).Cells(9).Value, 3) > 0 Then
                                        DGEX.Rows(dem_ex - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows(dong_dg1 + 2).Cells(9).Value, 3)
                                    Else
                                        DGEX.Rows(dem_ex - 1).Cells(4).Value = Math.Abs(Math.Round(DG1.Rows(dong_dg1 + 2).Cells(9).Value, 3))
                                    End If
                                    If Math.Round(DG1.Rows(dong_dg1).Cells(8).Value, 3) > 0 Then
                                        DGEX.Rows(dem_ex - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows(dong_dg1).Cells(8).Value, 3)
                                    Else
                                        DGEX.Rows(dem_ex - 1).Cells(5).Value = Math.Abs(Math.Round(DG1.Rows(dong_dg1).Cells(8).Value, 3))
                                    End If
                                    DGEX.Rows(dem_ex - 1).Cells(6).Value = Math.Round(DG1.Rows(dong_dg1).Cells(9).Value, 3)
                                    Exit For
                                End If
                            End If
                        Next dong_test
                    End If
                Next dong_dg1
                Tab1.SelectedIndex = 1
            End If
        End If

    End Sub
End Class
