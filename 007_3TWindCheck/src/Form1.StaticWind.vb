' Builds result tables from the rows of DG_Start and, separately, sorts DGDD rows into two grids
' on a second form. Tinhgiotinh copies each row's name and height into DG3 or DG2, depending on
' RadioButton1. It then sums heights from the bottom into a level per row and gets a coefficient
' from hesok for each positive level. That coefficient becomes two load values per row, using
' aplucgio, a height per row and the factors 0.8 and 0.6. The DG2 path also multiplies the sum of
' those two loads by two more input columns, while Button1_Click_1 splits DGDD rows by the leading
' X or Y of column 6 into Form2's DDX and DDY and shows that form modally.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows whose column 6 text starts with neither "X" nor "Y" are skipped. Each copied row keeps
    ''' the column 6 text as its first cell, columns 0 and 1 as cells 1 and 2, and the reciprocal of
    ''' cell 2 as cell 3.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim bs As New Form2
        Dim m, n, don As Integer
        Dim rowadd, ad As Integer
        For don = 0 To (DGDD.RowCount - 1)
            If Strings.Left(DGDD.Rows(don).Cells(6).Value, 1) = "X" Then

                bs.DDX.Rows.Add(DGDD.Rows(don).Cells(6).Value)


                rowadd = bs.DDX.RowCount - 1
                bs.DDX.Rows(rowadd).Cells(1).Value = DGDD.Rows(don).Cells(0).Value
                bs.DDX.Rows(rowadd).Cells(2).Value = DGDD.Rows(don).Cells(1).Value
                ' Reciprocal rounded to three places, e.g. a cell 2 value of 3 gives 0.333 and 4
                ' gives 0.25.
                bs.DDX.Rows(rowadd).Cells(3).Value = Math.Round(1 / bs.DDX.Rows(rowadd).Cells(2).Value, 3)
            End If
            If Strings.Left(DGDD.Rows(don).Cells(6).Value, 1) = "Y" Then

                bs.DDY.Rows.Add(DGDD.Rows(don).Cells(6).Value)


                ad = bs.DDY.RowCount - 1
                bs.DDY.Rows(ad).Cells(1).Value = DGDD.Rows(don).Cells(0).Value
                bs.DDY.Rows(ad).Cells(2).Value = DGDD.Rows(don).Cells(1).Value
                bs.DDY.Rows(ad).Cells(3).Value = Math.Round(1 / bs.DDY.Rows(ad).Cells(2).Value, 3)
            End If
        Next don

        ' The form is shown modally, so Dispose runs only after the user closes it; a new Form2 is
        ' built on every click, so no rows carry over between clicks.
        bs.ShowDialog()
        bs.Dispose()

    End Sub
    ''' <summary>
    ''' Rebuilds the chosen grid from DG_Start on every call. DG_Start's last row is left out of the
    ''' copy, since the loops stop at RowCount - 2, and any exception is caught at the end with no
    ''' rollback.
    ''' </summary>
    Sub Tinhgiotinh()
        Try
            Dim Gtd, Gtdmai As Double
            Dim d1 As Boolean
            Dim m, x, xx1, xxx, xx, dinhngoc, ctc As Integer
            Dim parapet1 As Double
            ' Empty text counts as zero, but any other non-numeric text fails the implicit
            ' conversion to Double and ends in the Catch.
            If Goctoado.Text = "0" Then
                Gtdmai = 0
            ElseIf Goctoado.Text = "" Then
                Gtdmai = 0
            Else
                Gtdmai = Goctoado.Text
            End If
            ' Empty Parapet text is not treated as zero here or in the later CDbl(Parapet.Text),
            ' so it also ends in the Catch.
            If Parapet.Text = "0" Then
                parapet1 = 0
            Else
                parapet1 = Parapet.Text
            End If

            ' d1 only changes the height used for the lowest data row.
            If My.Settings.FullTang1 = False Then
                d1 = False
            Else
                d1 = True
            End If

            ' The two paths run the same level and load steps; only DG2 also copies two extra
            ' input columns and computes their products.
            If RadioButton1.Checked = True Then
                DG2.Visible = False
                DG3.Visible = True

                DG3.Rows.Clear()

                For m = 0 To (DG_Start.RowCount - 2)
                    DG3.Rows.Add(CStr(m + 1))

                    DG3.Rows(m).Cells(1).Value = DG_Start.Rows(m).Cells(0).Value
                    DG3.Rows(m).Cells(2).Value = DG_Start.Rows(m).Cells(1).Value
                Next

                ' Levels are summed from the bottom up, so each row's cell 3 is its own height
                ' plus every height below it, with Gtdmai added once at the lowest data row. For
                ' heights 3, 3 and 4 on rows 0 to 2 and Gtdmai 0, row 2 gets 4, row 1 gets 7 and
                ' row 0 gets 10. The Step -1 order makes sure row x+1 is set before row x reads
                ' it.
                For x = DG_Start.RowCount - 1 To 0 Step -1
                    If x = DG_Start.RowCount - 1 Then

                        DG3.Rows(x).Cells(3).Value = DG_Start.Rows(x).Cells(1).Value
                    ElseIf x = DG_Start.RowCount - 2 Then
                        DG3.Rows(x).Cells(3).Value = Math.Round(CDbl(DG_Start.Rows(x).Cells(1).Value), 2) + Gtdmai
                    Else
                        DG3.Rows(x).Cells(3).Value = Math.Round(CDbl(DG3.Rows(x + 1).Cells(3).Value) + CDbl(DG3.Rows(x).Cells(2).Value), 2)
                    End If
                Next
                For x = 0 To DG3.RowCount - 2

                    If CDbl(DG3.Rows(x).Cells(3).Value) > 0 Then
                        ' hesok is called only for positive levels; rows at or below zero get a
                        ' coefficient of 0, so their loads come out as 0.
                        DG3.Rows(x).Cells(4).Value = Math.Round(hesok(Diahinh.Text, DG3.Rows(x).Cells(3).Value), 3)
                    Else
                        DG3.Rows(x).Cells(4).Value = 0
                    End If
                    ' Gtd is the height a row's load acts over. Middle rows use half the row above
                    ' plus half their own height, and row 0 uses half its own height plus the
                    ' parapet.
                    If x = 0 Then
                        Gtd = CDbl(DG3.Rows(x).Cells(2).Value) / 2 + CDbl(Parapet.Text)
                        ' Load = coefficient × aplucgio × 0.8 × Gtd × 0.01, and cell 6 uses 0.6.
                        ' For a coefficient of 1, aplucgio 95 and Gtd 3.2, this gives 2.43 and
                        ' 1.82.
                        DG3.Rows(x).Cells(5).Value = Math.Round((CDbl(DG3.Rows(x).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01), 2)
                        DG3.Rows(x).Cells(6).Value = Math.Round((CDbl(DG3.Rows(x).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01), 2)
                    ElseIf x = DG3.RowCount - 2 Then

                        ' With FullTang1 off, the lowest data row takes half its own height and
                        ' half of Gtdmai; with it on, both count in full. For example, heights 3
                        ' above and 4 own with Gtdmai 1 give 4 or 6.5.
                        If d1 = False Then
                            Gtd = CDbl(DG3.Rows(x - 1).Cells(2).Value) / 2 + CDbl(DG3.Rows(x).Cells(2).Value) / 2 + Gtdmai / 2
                        Else
                            Gtd = CDbl(DG3.Rows(x - 1).Cells(2).Value) / 2 + CDbl(DG3.Rows(x).Cells(2).Value) + Gtdmai
                        End If
                        DG3.Rows(x).Cells(5).Value = Math.Round((CDbl(DG3.Rows(x).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01), 2)
                        DG3.Rows(x).Cells(6).Value = Math.Round((CDbl(DG3.Rows(x).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01), 2)
                    Else
                        Gtd = CDbl(DG3.Rows(x - 1).Cells(2).Value) / 2 + CDbl(DG3.Rows(x).Cells(2).Value) / 2
                        DG3.Rows(x).Cells(5).Value = Math.Round((CDbl(DG3.Rows(x).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01), 2)
                        DG3.Rows(x).Cells(6).Value = Math.Round((CDbl(DG3.Rows(x).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01), 2)
                    End If
                    ' Where the level turns negative at row x while row x-1 is still positive, row
                    ' x-1 is recomputed. Its new height is half the row above it plus its own
                    ' positive level, which overwrites the value from the previous pass. The x > 1
                    ' guard is needed because row x-2 is read.
                    If x > 1 Then
                        If (DG3.Rows(x).Cells(3).Value < 0) And (DG3.Rows(x - 1).Cells(3).Value > 0) Then
                            Gtd = CDbl(DG3.Rows(x - 2).Cells(2).Value) / 2 + CDbl(DG3.Rows(x - 1).Cells(3).Value)
                            DG3.Rows(x - 1).Cells(5).Value = Math.Round(CDbl(DG3.Rows(x - 1).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01, 2)
                            DG3.Rows(x - 1).Cells(6).Value = Math.Round(CDbl(DG3.Rows(x - 1).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01, 2)
                        End If
                    End If

                Next

            Else
                DG2.Visible = True
                DG3.Visible = False
                DG2.Rows.Clear()
                ' Columns 7 and 8 are copied here from DG_Start columns 2 and 3 for the products
                ' at the end.
                For m = 0 To (DG_Start.RowCount - 2)
                    DG2.Rows.Add(CStr(m + 1))

                    DG2.Rows(m).Cells(1).Value = DG_Start.Rows(m).Cells(0).Value
                    DG2.Rows(m).Cells(2).Value = DG_Start.Rows(m).Cells(1).Value
                    DG2.Rows(m).Cells(7).Value = DG_Start.Rows(m).Cells(2).Value
                    DG2.Rows(m).Cells(8).Value = DG_Start.Rows(m).Cells(3).Value
                Next

                For x = DG_Start.RowCount - 1 To 0 Step -1
                    If x = DG_Start.RowCount - 1 Then

                        DG2.Rows(x).Cells(3).Value = DG_Start.Rows(x).Cells(1).Value
                    ElseIf x = DG_Start.RowCount - 2 Then
                        DG2.Rows(x).Cells(3).Value = Math.Round(CDbl(DG_Start.Rows(x).Cells(1).Value), 2) + Gtdmai
                    Else
                        DG2.Rows(x).Cells(3).Value = Math.Round(CDbl(DG2.Rows(x + 1).Cells(3).Value) + CDbl(DG2.Rows(x).Cells(2).Value), 2)
                    End If
                Next
                For x = 0 To DG2.RowCount - 2

                    If CDbl(DG2.Rows(x).Cells(3).Value) > 0 Then
                        DG2.Rows(x).Cells(4).Value = Math.Round(hesok(Diahinh.Text, DG2.Rows(x).Cells(3).Value), 3)
                    Else
                        DG2.Rows(x).Cells(4).Value = 0
                    End If
                    If x = 0 Then
                        Gtd = CDbl(DG2.Rows(x).Cells(2).Value) / 2 + CDbl(Parapet.Text)
                        DG2.Rows(x).Cells(5).Value = Math.Round((CDbl(DG2.Rows(x).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01), 2)
                        DG2.Rows(x).Cells(6).Value = Math.Round((CDbl(DG2.Rows(x).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01), 2)
                    ElseIf x = DG2.RowCount - 2 Then

                        ' Unlike DG3, the half-height sum here is rounded to two places before
                        ' Gtdmai is added.
                        If d1 = False Then
                            ' FullTang1 decides whether this row's own height and Gtdmai count in
                            ' full or by half, as in DG3.
                            Gtd = Math.Round(CDbl(DG2.Rows(x - 1).Cells(2).Value) / 2 + CDbl(DG2.Rows(x).Cells(2).Value) / 2, 2) + Gtdmai / 2
                        Else
                            Gtd = Math.Round(CDbl(DG2.Rows(x - 1).Cells(2).Value) / 2 + CDbl(DG2.Rows(x).Cells(2).Value), 2) + Gtdmai
                        End If
                        DG2.Rows(x).Cells(5).Value = Math.Round((CDbl(DG2.Rows(x).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01), 2)
                        DG2.Rows(x).Cells(6).Value = Math.Round((CDbl(DG2.Rows(x).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01), 2)
                    Else
                        Gtd = CDbl(DG2.Rows(x - 1).Cells(2).Value) / 2 + CDbl(DG2.Rows(x).Cells(2).Value) / 2
                        DG2.Rows(x).Cells(5).Value = Math.Round((CDbl(DG2.Rows(x).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01), 2)
                        DG2.Rows(x).Cells(6).Value = Math.Round((CDbl(DG2.Rows(x).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01), 2)
                    End If

                    If x > 1 Then
                        If (DG2.Rows(x).Cells(3).Value < 0) And (DG2.Rows(x - 1).Cells(3).Value > 0) Then
                            Gtd = CDbl(DG2.Rows(x - 2).Cells(2).Value) / 2 + CDbl(DG2.Rows(x - 1).Cells(3).Value)
                            DG2.Rows(x - 1).Cells(5).Value = Math.Round(CDbl(DG2.Rows(x - 1).Cells(4).Value) * aplucgio.Text * 0.8 * Gtd * 0.01, 2)
                            DG2.Rows(x - 1).Cells(6).Value = Math.Round(CDbl(DG2.Rows(x - 1).Cells(4).Value) * aplucgio.Text * 0.6 * Gtd * 0.01, 2)
                        End If
                    End If
                Next
                ' This runs only after every load row is final, including any overwrite by the
                ' sign-change step. Cells 9 and 10 are then (cell 5 + cell 6) times cell 7 and
                ' cell 8, e.g. (2.43 + 1.82) × 2 = 8.5.
                For dinhngoc = 0 To DG2.RowCount - 2
                    DG2.Rows(dinhngoc).Cells(9).Value = Math.Round((CDbl(DG2.Rows(dinhngoc).Cells(5).Value) + CDbl(DG2.Rows(dinhngoc).Cells(6).Value)) * CDbl(DG2.Rows(dinhngoc).Cells(7).Value), 2)
                    DG2.Rows(dinhngoc).Cells(10).Value = Math.Round((CDbl(DG2.Rows(dinhngoc).Cells(5).Value) + CDbl(DG2.Rows(dinhngoc).Cells(6).Value)) * CDbl(DG2.Rows(dinhngoc).Cells(8).Value), 2)
                Next dinhngoc

            End If


        Catch ex As Exception
            ' Any failure in either path ends here with one information message and no rethrow,
            ' and rows filled before the failure stay in the grid.
            MsgBox("Vui lòng kiểm tra lại dữ liệu đầu vào", MsgBoxStyle.Information, "BELVATRO-WinLoad")
        Finally

        End Try
    End Sub
End Class
