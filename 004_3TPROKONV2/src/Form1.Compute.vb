' Fills the DGEX results grid from the DG1 force table and switches to the second tab. DG1 rows
' qualify when their story lies between the chosen begin and end stories and their element name
' appears in DataGridView1. Tim_Hstory turns story names into heights by looking them up in the
' DG3 story table, so DG3 must be filled before the button runs. Each output row combines values
' from the current DG1 row and the row two below it, rounded to three decimals.
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim nam As Date = Date.Today
        DGEX.Rows.Clear()
        ' A row count of 1 means the element list holds a single row, taken here as nothing to
        ' compute.
        If DataGridView1.RowCount = 1 Then
            MessageBox.Show("Vui lòng kiểm tra lại tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim max1 As Double
        Dim max2 As Double
        Dim max3 As Double
        Dim m As Integer
        Dim nn As Integer
        Dim Endstory_value As String
        Dim Beginstory_value As String
        Dim Section_value As String
        Dim A As String
        Dim B As String
        Dim n As String
        Dim H As String
        Dim i As Integer
        Dim p As Integer
        Dim r1 As String
        Dim t1 As String

        ' nn covers every DataGridView1 row, while m stops one short of the last DG1 row.
        nn = DataGridView1.RowCount - 1
        m = DG1.RowCount - 2
        Endstory_value = Endstory.Text
        ' Stories are compared by height, not name: with begin at 3.0 and end at 9.0, a row at 6.0
        ' is kept. Unknown names give 0.
        max2 = Tim_Hstory(Endstory_value)
        Beginstory_value = BeginStory.Text
        max3 = Tim_Hstory(Beginstory_value)
        ' Section_value is a String but serves as a counter: VB converts it for the +1 and the
        ' index, so output row k sits at index k - 1.
        Section_value = 0
        If section.Text = "" Then
            MessageBox.Show("Vui lòng chọn tiết diện cần tính toán!", "BELVATRO-Prokon", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            For i = 0 To m
                A = DG1.Rows(i).Cells(0).Value
                max1 = Tim_Hstory(A)
                If max1 <= max2 And max1 >= max3 Then
                    For p = 0 To nn
                        B = DG1.Rows(i).Cells(1).Value
                        n = DataGridView1.Rows(p).Cells(0).Value
                        r1 = DG1.Rows(i).Cells(3).Value
                        t1 = DG1.Rows(i + 1).Cells(3).Value
                        ' Away from the table end, a row counts only if cell 3 is zero on it and
                        ' nonzero on each of the next two rows.
                        If i + 2 < m Then

                            H = DG1.Rows(i + 2).Cells(3).Value
                            If B = n And r1 = 0 And t1 <> 0 And H <> 0 Then
                                Section_value = Section_value + 1
                                DGEX.Rows.Add(Section_value)
                                DGEX.Rows(Section_value - 1).Cells(1).Value = "[" & DG1.Rows(i).Cells(0).Value & "]" & "-" & "[" & DG1.Rows(i).Cells(1).Value & "]" & "-" & "[" & DG1.Rows(i).Cells(2).Value & "]"
                                DGEX.Rows(Section_value - 1).Cells(2).Value = Abs(Math.Round(DG1.Rows(i).Cells(4).Value, 3))
                                ' Cells 3 and 4 come from two rows below i; cells 5 and 6 come
                                ' from row i itself.
                                DGEX.Rows(Section_value - 1).Cells(3).Value = Math.Round(DG1.Rows(i + 2).Cells(8).Value, 3)
                                ' The if/else always shows the negated value: 1.2345 rounds to
                                ' 1.235 and shows "-1.235", while -0.5 shows 0.5.
                                If Math.Round(DG1.Rows(i + 2).Cells(9).Value, 3) > 0 Then
                                    DGEX.Rows(Section_value - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows(i + 2).Cells(9).Value, 3)
                                Else
                                    DGEX.Rows(Section_value - 1).Cells(4).Value = Abs(Math.Round(DG1.Rows(i + 2).Cells(9).Value, 3))
                                End If


                                If Math.Round(DG1.Rows(i).Cells(8).Value, 3) > 0 Then
                                    DGEX.Rows(Section_value - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows(i).Cells(8).Value, 3)
                                Else
                                    DGEX.Rows(Section_value - 1).Cells(5).Value = Abs(Math.Round(DG1.Rows(i).Cells(8).Value, 3))
                                End If
                                DGEX.Rows(Section_value - 1).Cells(6).Value = Math.Round(DG1.Rows(i).Cells(9).Value, 3)
                                ' Leaving the element loop after the first match keeps each DG1
                                ' row to at most one output row.
                                Exit For
                            End If
                        End If
                        ' When row i + 2 is the last row m, only the element name must match; the
                        ' cell 3 checks are skipped.
                        If i + 2 = m Then
                            If B = n Then
                                Section_value = Section_value + 1
                                DGEX.Rows.Add(Section_value)
                                DGEX.Rows(Section_value - 1).Cells(1).Value = "[" & DG1.Rows(i).Cells(0).Value & "]" & "-" & "[" & DG1.Rows(i).Cells(1).Value & "]" & "-" & "[" & DG1.Rows(i).Cells(2).Value & "]"
                                DGEX.Rows(Section_value - 1).Cells(2).Value = Abs(Math.Round(DG1.Rows(i).Cells(4).Value, 3))
                                DGEX.Rows(Section_value - 1).Cells(3).Value = Math.Round(DG1.Rows(i + 2).Cells(8).Value, 3)

                                If Math.Round(DG1.Rows(i + 2).Cells(9).Value, 3) > 0 Then
                                    DGEX.Rows(Section_value - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows(i + 2).Cells(9).Value, 3)
                                Else
                                    DGEX.Rows(Section_value - 1).Cells(4).Value = Abs(Math.Round(DG1.Rows(i + 2).Cells(9).Value, 3))
                                End If
                                If Math.Round(DG1.Rows(i).Cells(8).Value, 3) > 0 Then
                                    DGEX.Rows(Section_value - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows(i).Cells(8).Value, 3)
                                Else
                                    DGEX.Rows(Section_value - 1).Cells(5).Value = Abs(Math.Round(DG1.Rows(i).Cells(8).Value, 3))
                                End If
                                DGEX.Rows(Section_value - 1).Cells(6).Value = Math.Round(DG1.Rows(i).Cells(9).Value, 3)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
        End If
        ' Brings the filled results grid into view.
        Tab1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Returns the height for a story name, read two columns right of the name column in DG3, or 0
    ''' when no row matches.
    ''' </summary>
    Public Function Tim_Hstory(ByVal tentang As String) As Double
        Dim X As Integer
        Dim I As Integer
        Try
            ' Case 3 reads names from column 1, any other case from column 0. Non-numeric
            ' Truonghop text makes the comparison throw, which the Catch turns into 0.
            Dim c As Integer = If(Truonghop.Text = 3, 1, 0)
            X = DG3.RowCount - 2
            For I = 0 To X
                ' Only the first matching row is used, so duplicate story names resolve to the
                ' topmost row.
                If DG3.Rows(I).Cells(c).Value = tentang Then
                    Tim_Hstory = DG3.Rows(I).Cells(c + 2).Value
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Any failed lookup or conversion yields 0, the same result as an unknown name.
            Tim_Hstory = 0
        End Try
    End Function

End Class
