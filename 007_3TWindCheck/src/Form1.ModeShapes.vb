' Matches rows of imported result grids to the rows of DGGD and writes derived values back into
' the form. Timuxuy copies two displacement columns from DGBuild for the mode held in Mode.Text
' and multiplies the square of each by DGGD column 4. It then fills chuky, tanso, Epxi and dongluc
' from the DGDD row of that mode. Xacdinhmode writes Mode.Text, so Timuxuy uses its choice only
' when it runs after it. xacdinhphiy builds one DGPHIY row per DGGD row, and dienmangHSKG appends
' a fixed lookup table to DGTuongquan.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub Timuxuy()
        ' The three branches differ only in how DGBuild is read: for "9.7.4" the mode sits in
        ' column 2 as bare text and the displacements sit in fixed columns 3 and 4, while the
        ' other branches locate them by header.
        If ETABS.Text = "9.7.4" Then
            For i As Integer = 0 To DGGD.RowCount - 1
                ' RowCount - 2 leaves out DGBuild's last row, while every DGGD row is visited;
                ' when several DGBuild rows match, the last one overwrites the earlier ones.
                For j As Integer = 0 To DGBuild.RowCount - 2


                    ' And does not short-circuit, so all three comparisons run for every pair of
                    ' rows.
                    If DGBuild.Rows(j).Cells(0).Value = DGGD.Rows(i).Cells(1).Value And DGBuild.Rows(j).Cells(1).Value = DGGD.Rows(i).Cells(2).Value And DGBuild.Rows(j).Cells(2).Value = Mode.Text Then
                        DGGD.Rows(i).Cells(6).Value = Math.Round(DGBuild.Rows(j).Cells(3).Value, 5)
                        DGGD.Rows(i).Cells(7).Value = Math.Round(DGBuild.Rows(j).Cells(4).Value, 5)
                        ' The squares use the values already rounded to 5 places: 0.0123456
                        ' becomes 0.01235, and with 200 in column 4 this gives 0.0305045, stored
                        ' as 0.031.
                        DGGD.Rows(i).Cells(8).Value = Math.Round(DGGD.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(4).Value, 3)
                        DGGD.Rows(i).Cells(9).Value = Math.Round(DGGD.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(4).Value, 3)
                    End If
                Next
            Next
        ElseIf ETABS.Text = "2016" Then
            ' A missing UX header leaves UX at 0, so columns 0 and 1 are read as the
            ' displacements.
            Dim UX As Integer
            For p As Integer = 0 To DGBuild.ColumnCount - 1
                If UCase(DGBuild.Columns(p).HeaderText) = "UX" Then
                    UX = p
                    Exit For
                End If
            Next
            For i As Integer = 0 To DGGD.RowCount - 1
                For j As Integer = 0 To DGBuild.RowCount - 2
                    ' Here the case column must read "Modal " followed by the mode, e.g. "Modal 3"
                    ' when Mode.Text is "3".
                    If DGBuild.Rows(j).Cells(0).Value = DGGD.Rows(i).Cells(1).Value And DGBuild.Rows(j).Cells(1).Value = DGGD.Rows(i).Cells(2).Value And DGBuild.Rows(j).Cells(2).Value = "Modal " & Mode.Text Then
                        DGGD.Rows(i).Cells(6).Value = Math.Round(DGBuild.Rows(j).Cells(UX).Value, 5)
                        DGGD.Rows(i).Cells(7).Value = Math.Round(DGBuild.Rows(j).Cells(UX + 1).Value, 5)
                        DGGD.Rows(i).Cells(8).Value = Math.Round(DGGD.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(4).Value, 3)
                        DGGD.Rows(i).Cells(9).Value = Math.Round(DGGD.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(4).Value, 3)
                    End If
                Next
            Next
        Else
            Dim UX As Integer
            Dim chuky As Integer
            For p As Integer = 0 To DGBuild.ColumnCount - 1
                If UCase(DGBuild.Columns(p).HeaderText) = "UX" Then
                    UX = p
                    Exit For
                End If
            Next
            For p As Integer = 0 To DGBuild.ColumnCount - 1
                If UCase(DGBuild.Columns(p).HeaderText) = "STEP NUMBER" Then
                    chuky = p
                    Exit For
                End If
            Next
            For i As Integer = 0 To DGGD.RowCount - 1
                For j As Integer = 0 To DGBuild.RowCount - 2
                    If DGBuild.Rows(j).Cells(0).Value = DGGD.Rows(i).Cells(1).Value Then
                        If DGBuild.Rows(j).Cells(1).Value = DGGD.Rows(i).Cells(2).Value Then
                            ' Prefixing both sides with "M" forces a text comparison, so a numeric
                            ' step value 3 matches Mode.Text "3"; a missing STEP NUMBER header
                            ' falls back to column 0, as with UX.
                            If "M" & DGBuild.Rows(j).Cells(chuky).Value = "M" & Mode.Text Then
                                DGGD.Rows(i).Cells(6).Value = Math.Round(DGBuild.Rows(j).Cells(UX).Value, 5)
                                DGGD.Rows(i).Cells(7).Value = Math.Round(DGBuild.Rows(j).Cells(UX + 1).Value, 5)
                                DGGD.Rows(i).Cells(8).Value = Math.Round(DGGD.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(4).Value, 3)
                                DGGD.Rows(i).Cells(9).Value = Math.Round(DGGD.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(4).Value, 3)
                            End If
                        End If
                    End If
                Next
            Next
        End If

        'Mode va chu ky


        For i As Integer = 0 To DGDD.RowCount - 1
            ' chuky here is the form's text box, because the integer of the same name exists only
            ' inside the Else block above; the last matching DGDD row wins.
            If DGDD.Rows(i).Cells(0).Value = Mode.Text Then
                chuky.Text = Math.Round(DGDD.Rows(i).Cells(1).Value, 3)
                tanso.Text = DGDD.Rows(i).Cells(5).Value

                ' Worked: aplucgio 83 and tanso 1.2 give sqrt(1.2*83*9.81) = sqrt(977.076) ≈
                ' 31.26, divided by 940*1.2 = 1128 ≈ 0.0277, shown as 0.028; the text boxes are
                ' converted to numbers implicitly, so non-numeric text throws.
                Epxi.Text = Math.Round((1.2 * aplucgio.Text * 9.81) ^ 0.5 / (940 * tanso.Text), 3)

                dongluc.Text = Math.Round(HesoDL(Epxi.Text), 3)
            End If


        Next
    End Sub

    Sub Xacdinhmode()


        Dim vt As Integer
        Dim tanso As Double
        ' The part before the first dot picks the limit, e.g. "II.b" gives vt = 3, key "II" and
        ' limit 1.3; text without a dot makes vt 0, and Strings.Left with length -1 throws.
        vt = InStr(vunggio.Text, ".", CompareMethod.Binary)
        ' Any other key leaves the limit at 0, so only a negative column 5 value could pass the
        ' test below.
        Select Case Strings.Left(vunggio.Text, vt - 1)
            Case "I"
                tanso = 1.1
            Case "II"
                tanso = 1.3
            Case "III"
                tanso = 1.6
            Case "IV"
                tanso = 1.7
            Case "V"
                tanso = 1.9
        End Select
        For i As Integer = 0 To DGDD.RowCount - 1
            ' Column 6 must equal the last character of Phuong.Text joined to the last character
            ' of DangDD.Text.
            If DGDD.Rows(i).Cells(6).Value = Strings.Right(Phuong.Text, 1) & Strings.Right(DangDD.Text, 1) Then


                ' Exit For makes the first qualifying row in grid order win; if no row qualifies,
                ' Mode.Text keeps its previous value.
                If CDbl(DGDD.Rows(i).Cells(5).Value) < tanso Then
                    Mode.Text = DGDD.Rows(i).Cells(0).Value
                    Exit For
                End If
            End If

        Next

    End Sub

    Sub xacdinhphiy()
        ' Unlike Timuxuy, this loop skips the last DGGD row. DGPHIY is indexed by i right after
        ' each Add, which lines up only when it starts without data rows, and DG2 must have at
        ' least as many rows.
        For i As Integer = 0 To DGGD.RowCount - 2


            DGPHIY.Rows.Add(DGGD.Rows(i).Cells(1).Value)
            DGPHIY.Rows(i).Cells(1).Value = DGGD.Rows(i).Cells(3).Value
            DGPHIY.Rows(i).Cells(4).Value = DG2.Rows(i).Cells(9).Value
            DGPHIY.Rows(i).Cells(5).Value = DG2.Rows(i).Cells(10).Value
            ' Column 3 is computed after column 1 is set, since HesoCi reads that value together
            ' with Diahinh.Text.
            DGPHIY.Rows(i).Cells(3).Value = Math.Round(HesoCi(Diahinh.Text, DGPHIY.Rows(i).Cells(1).Value), 3)
        Next
    End Sub

    Sub dienmangHSKG()
        ' Rows are appended, so the table lines up only on an empty grid, and a second call adds a
        ' duplicate set; column 0 holds the row keys and row 0 holds the column keys 5 to 350.
        DGTuongquan.Rows.Add("0")
        DGTuongquan.Rows.Add("0.1")
        DGTuongquan.Rows.Add("5")
        DGTuongquan.Rows.Add("10")
        DGTuongquan.Rows.Add("20")
        DGTuongquan.Rows.Add("40")
        DGTuongquan.Rows.Add("80")
        DGTuongquan.Rows.Add("160")
        DGTuongquan.Rows(0).Cells(1).Value = 5
        DGTuongquan.Rows(0).Cells(2).Value = 10
        DGTuongquan.Rows(0).Cells(3).Value = 20
        DGTuongquan.Rows(0).Cells(4).Value = 40
        DGTuongquan.Rows(0).Cells(5).Value = 80
        DGTuongquan.Rows(0).Cells(6).Value = 160
        DGTuongquan.Rows(0).Cells(7).Value = 350

        ' Each of rows 1 to 7 holds seven coefficients, none larger than the one above it or to
        ' its left, e.g. row key 20 under column key 40 gives 0.73.
        DGTuongquan.Rows(1).Cells(1).Value = 0.95
        DGTuongquan.Rows(2).Cells(1).Value = 0.89
        DGTuongquan.Rows(3).Cells(1).Value = 0.85
        DGTuongquan.Rows(4).Cells(1).Value = 0.8
        DGTuongquan.Rows(5).Cells(1).Value = 0.72
        DGTuongquan.Rows(6).Cells(1).Value = 0.63
        DGTuongquan.Rows(7).Cells(1).Value = 0.53

        DGTuongquan.Rows(1).Cells(2).Value = 0.92
        DGTuongquan.Rows(2).Cells(2).Value = 0.87
        DGTuongquan.Rows(3).Cells(2).Value = 0.84
        DGTuongquan.Rows(4).Cells(2).Value = 0.78
        DGTuongquan.Rows(5).Cells(2).Value = 0.72
        DGTuongquan.Rows(6).Cells(2).Value = 0.63
        DGTuongquan.Rows(7).Cells(2).Value = 0.53

        DGTuongquan.Rows(1).Cells(3).Value = 0.88
        DGTuongquan.Rows(2).Cells(3).Value = 0.84
        DGTuongquan.Rows(3).Cells(3).Value = 0.81
        DGTuongquan.Rows(4).Cells(3).Value = 0.76
        DGTuongquan.Rows(5).Cells(3).Value = 0.7
        DGTuongquan.Rows(6).Cells(3).Value = 0.61
        DGTuongquan.Rows(7).Cells(3).Value = 0.52

        DGTuongquan.Rows(1).Cells(4).Value = 0.83
        DGTuongquan.Rows(2).Cells(4).Value = 0.8
        DGTuongquan.Rows(3).Cells(4).Value = 0.77
        DGTuongquan.Rows(4).Cells(4).Value = 0.73
        DGTuongquan.Rows(5).Cells(4).Value = 0.67
        DGTuongquan.Rows(6).Cells(4).Value = 0.59
        DGTuongquan.Rows(7).Cells(4).Value = 0.5

        DGTuongquan.Rows(1).Cells(5).Value = 0.76
        DGTuongquan.Rows(2).Cells(5).Value = 0.73
        DGTuongquan.Rows(3).Cells(5).Value = 0.71
        DGTuongquan.Rows(4).Cells(5).Value = 0.68
        DGTuongquan.Rows(5).Cells(5).Value = 0.63
        DGTuongquan.Rows(6).Cells(5).Value = 0.56
        DGTuongquan.Rows(7).Cells(5).Value = 0.47

        DGTuongquan.Rows(1).Cells(6).Value = 0.67
        DGTuongquan.Rows(2).Cells(6).Value = 0.65
        DGTuongquan.Rows(3).Cells(6).Value = 0.64
        DGTuongquan.Rows(4).Cells(6).Value = 0.61
        DGTuongquan.Rows(5).Cells(6).Value = 0.57
        DGTuongquan.Rows(6).Cells(6).Value = 0.51
        DGTuongquan.Rows(7).Cells(6).Value = 0.44

        DGTuongquan.Rows(1).Cells(7).Value = 0.56
        DGTuongquan.Rows(2).Cells(7).Value = 0.54
        DGTuongquan.Rows(3).Cells(7).Value = 0.53
        DGTuongquan.Rows(4).Cells(7).Value = 0.51
        DGTuongquan.Rows(5).Cells(7).Value = 0.48
        DGTuongquan.Rows(6).Cells(7).Value = 0.44
        DGTuongquan.Rows(7).Cells(7).Value = 0.38

    End Sub

End Class
