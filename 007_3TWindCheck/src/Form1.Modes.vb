' Turns the rows of the modal results grid DGMoldal into a table in DGDD, then tags modes in
' groups of three, all inside the one routine TTdaodong. The text of the ETABS control decides how
' the source columns are found. "9.7.4" reads fixed positions 0 to 3, while "2016" and any other
' text look up the columns headed "Period" and "Mode" and stop with a message if either is
' missing. Every branch then makes the same two passes: the first fills cells 0 to 5 of each DGDD
' row, and the second writes an X or Y tag into cell 6 of chosen rows in each three-row group.
Imports System.Data.OleDb
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "********************************* TTdaodong *************************************** "
    ''' <summary>
    ''' Copies each mode row of DGMoldal into DGDD with the period, the two following values, their
    ''' ratio and the frequency, then labels each full group of three consecutive modes. DGDD must
    ''' start empty, because rows are filled by the index they were added at. Any exception ends the
    ''' routine with a message and leaves the rows written so far.
    ''' </summary>
    Sub TTdaodong()
        Try
            ' The version text is compared exactly, so any text that is neither "9.7.4" nor "2016"
            ' falls to the last branch.
            If ETABS.Text = "9.7.4" Then

                Dim Mode = 0
                Dim i As Integer

                ' The last row of DGMoldal is never copied because the loop stops at RowCount - 2,
                ' and with one row or none nothing is added.
                For i = 0 To DGMoldal.RowCount - 2
                    ' The new row's index equals i only while DGDD held no rows before this call;
                    ' cell 0 gets the value from source column 0.
                    DGDD.Rows.Add(DGMoldal.Rows(i).Cells(0).Value)
                    For n = 1 To 3
                        DGDD.Rows(i).Cells(n).Value = Math.Round(DGMoldal.Rows(i).Cells(n).Value, 5)
                    Next
                    ' Cell 4 is the absolute ratio of cell 2 to cell 3, rounded to two decimals;
                    ' for example 0.6 and 0.2 give 3.
                    DGDD.Rows(i).Cells(4).Value = Math.Abs(Math.Round(DGDD.Rows(i).Cells(2).Value / DGDD.Rows(i).Cells(3).Value, 2))
                    ' Cell 5 is the absolute reciprocal of cell 1, rounded to two decimals, so a
                    ' value of 0.8 gives 1.25.
                    DGDD.Rows(i).Cells(5).Value = Math.Abs(Math.Round(1 / DGDD.Rows(i).Cells(1).Value, 2))
                Next

                ' The bound is read once, and with i = i + 2 at the end of the body each pass
                ' moves three rows. Groups therefore start at 0, 3, 6 and so on while the start is
                ' at most RowCount - 4, and a group starting exactly at RowCount - 3 is left for
                ' the If after the loop.
                For i = 0 To DGDD.RowCount - 4
                    ' Mode counts groups here, so the first group's tags end in 1.
                    Mode += 1

                    ' Cell 4 already has two decimals, so scaling by 1000 and rounding gives whole
                    ' numbers. The row tests below use the same expression, so exact equality with
                    ' maxx and minn finds the matching rows.
                    Dim listSTT() As Double = {Math.Round(DGDD.Rows(i).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 1).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 2).Cells(4).Value * 1000, 0)}

                    Dim MiListSTT As Double()
                    MiListSTT = listSTT

                    ' Starting from the extreme Double values lets the first element set both
                    ' bounds.
                    Dim maxx As Double = Double.MinValue
                    Dim minn As Double = Double.MaxValue

                    ' Each value is taken as Double, so a very large or infinite scaled ratio
                    ' is compared as it is.
                    For Each k As Double In MiListSTT
                        maxx = Math.Max(maxx, k)
                        minn = Math.Min(minn, k)
                    Next

                    ' The largest scaled ratio gets X and the smallest gets Y, and the middle row
                    ' is left as it was. Every tied row is tagged, and when all three are equal
                    ' the Y test runs second and overwrites X, so all three read Y. Example:
                    ' ratios 3, 0.25 and 1.1 in the first group give X1, Y1 and no tag.
                    For j = i To i + 2
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = maxx Then
                            DGDD.Rows(j).Cells(6).Value = "X" & Mode
                        End If
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = minn Then
                            DGDD.Rows(j).Cells(6).Value = "Y" & Mode
                        End If
                    Next
                    ' Together with the Next, this moves i on by three, and after the loop exits i
                    ' holds the first group start past the bound.
                    i = i + 2
                Next

                ' Trace for six rows: the bound is 2, rows 0 to 2 are tagged, and i becomes 3,
                ' which equals RowCount - 3, so rows 3 to 5 are tagged here. With seven or eight
                ' rows i ends at 6, the test fails and the last one or two rows get no tag. With
                ' three rows the loop never runs and this block tags rows 0 to 2.
                If i = DGDD.RowCount - 3 Then
                    Mode += 1
                    Dim listSTT() As Double = {Math.Round(DGDD.Rows(i).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 1).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 2).Cells(4).Value * 1000, 0)}

                    Dim MiListSTT As Double()
                    MiListSTT = listSTT

                    Dim maxx As Double = Double.MinValue
                    Dim minn As Double = Double.MaxValue

                    For Each k As Double In MiListSTT
                        maxx = Math.Max(maxx, k)
                        minn = Math.Min(minn, k)
                    Next

                    For j = i To i + 2
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = maxx Then
                            DGDD.Rows(j).Cells(6).Value = "X" & Mode
                        End If
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = minn Then
                            DGDD.Rows(j).Cells(6).Value = "Y" & Mode
                        End If
                    Next
                End If

            ElseIf ETABS.Text = "2016" Then

                ' Here Mode holds a column index, not a group counter; moda counts the groups
                ' instead.
                Dim Perod, Mode As Integer
                Dim check As Boolean
                Dim i As Integer

                ' The first column whose header text is exactly "Period" wins. check is reset to
                ' False on each miss, so it ends True only when Exit For ran.
                For t = 0 To DGMoldal.ColumnCount - 1
                    If DGMoldal.Columns(t).HeaderText = "Period" Then
                        Perod = t
                        check = True
                        Exit For
                    Else : check = False
                    End If
                Next
                ' No row has been added yet, so leaving here keeps DGDD unchanged.
                If check = False Then MsgBox(" Không tìm thấy cột ""Period"" " & vbNewLine & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad") : Exit Sub

                ' Reaching this point means at least one column exists, so this loop runs and sets
                ' check afresh for "Mode".
                For t = 0 To DGMoldal.ColumnCount - 1
                    If DGMoldal.Columns(t).HeaderText = "Mode" Then
                        Mode = t
                        check = True
                        Exit For
                    Else : check = False
                    End If
                Next
                If check = False Then MsgBox(" Không tìm thấy cột ""Mode"" " & vbNewLine & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad") : Exit Sub

                Dim moda = 0

                For i = 0 To DGMoldal.RowCount - 2
                    DGDD.Rows.Add(DGMoldal.Rows(i).Cells(Mode).Value)
                    ' Each value is written one column to the left of its source. With Period at
                    ' index 2, the Period column and the next two fill cells 1 to 3, which cells 4
                    ' and 5 then read.
                    For n = Perod To Perod + 2
                        DGDD.Rows(i).Cells(n - 1).Value = Math.Round(DGMoldal.Rows(i).Cells(n).Value, 5)
                    Next
                    DGDD.Rows(i).Cells(4).Value = Math.Abs(Math.Round(DGDD.Rows(i).Cells(2).Value / DGDD.Rows(i).Cells(3).Value, 2))
                    DGDD.Rows(i).Cells(5).Value = Math.Abs(Math.Round(1 / DGDD.Rows(i).Cells(1).Value, 2))
                Next


                ' Grouping works as in the 9.7.4 branch, with the same bound, the same step of
                ' three and the same trailing check.
                For i = 0 To DGDD.RowCount - 4
                    moda += 1
                    Dim listSTT() As Double = {Math.Round(DGDD.Rows(i).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 1).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 2).Cells(4).Value * 1000, 0)}
                    Dim MiListSTT As Double()
                    MiListSTT = listSTT
                    Dim maxx As Double = Double.MinValue
                    Dim minn As Double = Double.MaxValue
                    For Each k As Double In MiListSTT
                        maxx = Math.Max(maxx, k)
                        minn = Math.Min(minn, k)
                    Next
                    For j = i To i + 2
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = maxx Then
                            DGDD.Rows(j).Cells(6).Value = "X" & moda
                        End If
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = minn Then
                            DGDD.Rows(j).Cells(6).Value = "Y" & moda
                        End If
                    Next
                    i = i + 2
                Next

                ' Tags a last full group that starts at RowCount - 3, which the loop bound leaves
                ' out.
                If i = DGDD.RowCount - 3 Then

                    moda += 1
                    Dim listSTT() As Double = {Math.Round(DGDD.Rows(i).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 1).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 2).Cells(4).Value * 1000, 0)}
                    Dim MiListSTT As Double()
                    MiListSTT = listSTT
                    Dim maxx As Double = Double.MinValue
                    Dim minn As Double = Double.MaxValue

                    For Each k As Double In MiListSTT
                        maxx = Math.Max(maxx, k)
                        minn = Math.Min(minn, k)
                    Next

                    For j = i To i + 2
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = maxx Then
                            DGDD.Rows(j).Cells(6).Value = "X" & moda
                        End If
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = minn Then
                            DGDD.Rows(j).Cells(6).Value = "Y" & moda
                        End If
                    Next
                End If
            Else

                ' Reached for any version text other than "9.7.4" and "2016". The steps repeat the
                ' 2016 branch, so a change made in one is not seen by the other.
                Dim Perod, Mode As Integer
                Dim check As Boolean
                Dim i As Integer

                For t = 0 To DGMoldal.ColumnCount - 1
                    If DGMoldal.Columns(t).HeaderText = "Period" Then
                        Perod = t
                        check = True
                        Exit For
                    Else : check = False
                    End If
                Next
                If check = False Then MsgBox(" Không tìm thấy cột ""Period"" " & vbNewLine & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad") : Exit Sub

                For t = 0 To DGMoldal.ColumnCount - 1
                    If DGMoldal.Columns(t).HeaderText = "Mode" Then
                        Mode = t
                        check = True
                        Exit For
                    Else : check = False
                    End If
                Next
                If check = False Then MsgBox(" Không tìm thấy cột ""Mode"" " & vbNewLine & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad") : Exit Sub

                Dim moda = 0

                For i = 0 To DGMoldal.RowCount - 2
                    DGDD.Rows.Add(DGMoldal.Rows(i).Cells(Mode).Value)
                    For n = Perod To Perod + 2
                        ' The same one-column left shift as in the 2016 branch applies, so Period
                        ' at index 2 fills cells 1 to 3.
                        DGDD.Rows(i).Cells(n - 1).Value = Math.Round(DGMoldal.Rows(i).Cells(n).Value, 5)
                    Next
                    DGDD.Rows(i).Cells(4).Value = Math.Abs(Math.Round(DGDD.Rows(i).Cells(2).Value / DGDD.Rows(i).Cells(3).Value, 2))
                    DGDD.Rows(i).Cells(5).Value = Math.Abs(Math.Round(1 / DGDD.Rows(i).Cells(1).Value, 2))
                Next


                For i = 0 To DGDD.RowCount - 4
                    moda += 1
                    Dim listSTT() As Double = {Math.Round(DGDD.Rows(i).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 1).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 2).Cells(4).Value * 1000, 0)}
                    Dim MiListSTT As Double()
                    MiListSTT = listSTT
                    Dim maxx As Double = Double.MinValue
                    Dim minn As Double = Double.MaxValue
                    For Each k As Double In MiListSTT
                        maxx = Math.Max(maxx, k)
                        minn = Math.Min(minn, k)
                    Next
                    For j = i To i + 2
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = maxx Then
                            DGDD.Rows(j).Cells(6).Value = "X" & moda
                        End If
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = minn Then
                            DGDD.Rows(j).Cells(6).Value = "Y" & moda
                        End If
                    Next
                    i = i + 2
                Next

                ' As above, a group starting at RowCount - 3 is tagged here, and fewer than three
                ' rows give no tags at all.
                If i = DGDD.RowCount - 3 Then

                    moda += 1
                    Dim listSTT() As Double = {Math.Round(DGDD.Rows(i).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 1).Cells(4).Value * 1000, 0), Math.Round(DGDD.Rows(i + 2).Cells(4).Value * 1000, 0)}
                    Dim MiListSTT As Double()
                    MiListSTT = listSTT
                    Dim maxx As Double = Double.MinValue
                    Dim minn As Double = Double.MaxValue

                    For Each k As Double In MiListSTT
                        maxx = Math.Max(maxx, k)
                        minn = Math.Min(minn, k)
                    Next

                    For j = i To i + 2
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = maxx Then
                            DGDD.Rows(j).Cells(6).Value = "X" & moda
                        End If
                        If Math.Round(DGDD.Rows(j).Cells(4).Value * 1000, 0) = minn Then
                            DGDD.Rows(j).Cells(6).Value = "Y" & moda
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            ' Any exception from any branch, such as a cell that cannot be used as a number, shows
            ' this one message, and nothing from ex is shown.
            MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")
        End Try

    End Sub
#End Region


End Class
