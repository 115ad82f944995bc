' Each grid row describes one item, and the OK handler walks every row, turning the code in column
' 7 into a per-case parse of the column 1 text and a value calculation. The results go into an
' eight-slot string array, which is passed with the column 5 value to F_sua_TKT. All of this runs
' under a document lock, and acTrans_close runs afterwards whether the loop finished or failed.
' Grid edits outside column 5 are rewritten as CalcEngine results. A context-menu command copies
' the current cell down to the last row.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports CalcEngine
Public Class Frm_Thephinh
    ''' <summary>
    ''' Row and column of the most recently changed cell, set only by DGTHEPHINH_CellValueChanged.
    ''' </summary>
    Private ee, cc As Integer
    ''' <summary>
    ''' Builds each row's array in a fixed order: slots 0 to 3 are copied from columns 0 to 3, and
    ''' slots 4 and 5 are derived. The case picked by column 7 then rewrites slot 1 as a label and
    ''' fills slots 6 and 7, where slot 7 is always slot 6 times slot 4.
    ''' </summary>
    Private Sub But_OK_TH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK_TH.Click
        Try
            ' The lock covers the whole loop, so every F_sua_TKT call runs while the document is
            ' locked.
            Using doclocker As DocumentLock = acDoc.LockDocument


                Dim MyArr() As String
                Dim thephinh_hien As String
                Dim U, B1, B2, D2, D3, D4, D5X2, W1, W2 As Double
                Dim D1 As String
                Dim Hoadien_TH As String
                Dim DKC_Val As Integer
                Dim acImportBlock As BlockTableRecord = BlockTable_open()
                For I = 0 To DGTHEPHINH.RowCount - 1
                    With DGTHEPHINH
                        ' Val gives 0 for empty or non-numeric text, so no case matches and slot 1
                        ' keeps the raw cell text.
                        DKC_Val = Val(.Rows(I).Cells(7).Value)
                        ' ReDim gives every row a fresh array, so no value carries over from the
                        ' previous row.
                        ReDim MyArr(7)
                        MyArr(0) = .Rows(I).Cells(0).Value
                        MyArr(1) = .Rows(I).Cells(1).Value
                        thephinh_hien = MyArr(1)
                        MyArr(2) = .Rows(I).Cells(2).Value
                        MyArr(3) = .Rows(I).Cells(3).Value
                        ' Column 4 times column 3, for example 2 and 3 give 6.
                        MyArr(4) = .Rows(I).Cells(4).Value * Val(MyArr(3))
                        ' For example, column 2 of 6000 and slot 4 of 6 give 6000*6/1000 = 36.
                        MyArr(5) = Val(MyArr(2)) * Val(MyArr(4)) / 1000
                        Select Case DKC_Val
                            Case 501
                                Hoadien_TH = "TKH_B1"
                                ' The parser's outputs are read back afterwards, so they must come
                                ' back through its arguments.
                                KhoiLuong1mThepHinhL2(MyArr(1), D1, B1, B2, D2)
                                MyArr(1) = D1 & B1 & "X" & D2
                                ' For example, B1=50, D2=5 and length 6000 give
                                ' (50+45)*5*7850*6000/1e9 = 22.3725. Abs keeps the added term
                                ' positive when D2 exceeds B1.
                                MyArr(6) = ((B1 + (Math.Abs(B1 - D2))) * D2 * 7850 * Val(MyArr(2))) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 502
                                Hoadien_TH = "TKH_B2"
                                LocChuoiVanBanI(MyArr(1), D1, B2, B1, D3, D2)
                                ' The label and formula always put the larger of B2 and B1 first.
                                ' When the two are equal, the Else swap changes nothing.
                                If B2 > B1 Then
                                    MyArr(1) = D1 & B2 & "X" & B1 & "X" & D3 & "X" & D2
                                    MyArr(6) = (((B1 * B2) - ((B1 - D3) * (B2 - 2 * D2))) * 7850 * Val(MyArr(2))) / 1000000000
                                    MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                                Else
                                    Dim KT_TG As Double = B1
                                    B1 = B2
                                    B2 = KT_TG
                                    MyArr(1) = D1 & B2 & "X" & B1 & "X" & D3 & "X" & D2
                                    MyArr(6) = (((B1 * B2) - ((B1 - D3) * (B2 - 2 * D2))) * 7850 * Val(MyArr(2))) / 1000000000
                                    MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                                End If
                            Case 503
                                Hoadien_TH = "TKH_B3"
                                KhoiLuong1mThepHinhL1(MyArr(1), D1, B1, B2, D2)
                                MyArr(1) = D1 & B1 & "X" & B2 & "X" & D2
                                MyArr(6) = ((B1 + Math.Abs(B2 - D2)) * D2 * 7850 * Val(MyArr(2))) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 504
                                Hoadien_TH = "TKH_B4"
                                ' Cases 504 and 506 look up a value from the unparsed text saved
                                ' before slot 1 could change, and scale it by column 2 divided by
                                ' 1000. Slot 1 stays as typed.
                                MyArr(6) = (KhoiLuong1mThepHinhU(thephinh_hien) * Val(MyArr(2))) / 1000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 505
                                Hoadien_TH = "TKH_B5"
                                ' Literal zeros fill the output positions this case does not use.
                                LocChuoiVanBan(MyArr(1), U, W1, D4, 0, 0)
                                ' Uses the same ordering rule as case 502: U is swapped with W1 so
                                ' the larger one leads the label.
                                If U > W1 Then
                                    MyArr(1) = "C-" & U & "X" & W1 & "X" & D4
                                    MyArr(6) = (((U + 2 * (W1 - D4)) * D4) / 1000000000 * 7850) * Val(MyArr(2))
                                    MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                                Else
                                    Dim KT_TG As Double = U
                                    U = W1
                                    W1 = KT_TG
                                    MyArr(1) = "C-" & U & "X" & W1 & "X" & D4
                                    MyArr(6) = (((U + 2 * (W1 - D4)) * D4) / 1000000000 * 7850) * Val(MyArr(2))
                                    MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                                End If
                            Case 506
                                Hoadien_TH = "TKH_B6"
                                MyArr(6) = (KhoiLuong1mThepHop(thephinh_hien) * Val(MyArr(2))) / 1000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 507
                                Hoadien_TH = "TKH_B7"
                                LocChuoiVanBan(MyArr(1), U, W1, D4, W2, 0)
                                MyArr(1) = "C-" & U & "X" & W1 & "X" & D4 & "X" & W2
                                MyArr(6) = ((U + (2 * (W1 - (2 * W2))) + (2 * D4)) * W2 * 7850 * Val(MyArr(2))) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 508
                                Hoadien_TH = "TKH_B8"
                                LocChuoiVanBan(MyArr(1), U, W1, D4, W2, D5X2)
                                MyArr(1) = "Z-" & U & "X" & W1 & "X" & D4 & "X" & W2 & "X" & D5X2
                                MyArr(6) = ((U + ((W1 - 2 * D5X2)) + (D4 - 2 * D5X2) + 2 * W2) * D5X2 * 7850 * Val(MyArr(2))) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 509
                                Hoadien_TH = "TKH_B9"
                                LocChuoiVanBan(MyArr(1), U, W1, D4, 0, 0)
                                MyArr(1) = "CN-" & U & "X" & W1 & "X" & D4
                                ' In cases 509 to 513 and 515, column 2 and slot 5 are blanked,
                                ' and slot 6 comes from the parsed dimensions alone without the
                                ' length. Cases 510 and 513 also halve the result.
                                MyArr(2) = " "
                                MyArr(5) = " "
                                MyArr(6) = (U * W1 * D4 * 7850) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 510
                                Hoadien_TH = "TKH_B10"
                                LocChuoiVanBan(MyArr(1), U, W1, D4, 0, 0)
                                MyArr(1) = "TG-" & U & "X" & W1 & "X" & D4
                                MyArr(2) = " "
                                MyArr(5) = " "
                                MyArr(6) = ((U * W1 * D4 * 7850) / 1000000000) / 2
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 511
                                Hoadien_TH = "TKH_B11"
                                LocChuoiVanBan(MyArr(1), U, W1, D4, 0, 0)
                                MyArr(1) = "BH-" & U & "X" & W1 & "X" & D4
                                MyArr(2) = " "
                                MyArr(5) = " "
                                MyArr(6) = ((U * W1 * D4 * 7850) / 1000000000)
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 512
                                Hoadien_TH = "TKH_B12"
                                LocChuoiVanBan(MyArr(1), U, W1, 0, 0, 0)
                                MyArr(1) = "TR-" & U & "X" & W1
                                MyArr(2) = " "
                                MyArr(5) = " "
                                ' 3.1416*U^2/4 is a circle area. For example, U=20 and W1=100 give
                                ' 31416*7850/1e9 = 0.2466.
                                MyArr(6) = (((3.1416 * (U ^ 2) * W1) / 4) * 7850) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 513
                                Hoadien_TH = "TKH_B13"
                                LocChuoiVanBan(MyArr(1), U, W1, D4, W2, 0)
                                MyArr(1) = "TH-" & U & "X" & W1 & "X" & D4 & "X" & W2
                                MyArr(2) = " "
                                MyArr(5) = " "
                                MyArr(6) = ((((U + W1) * D4 * W2 * 7850) / 1000000000) / 2)
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 514
                                Hoadien_TH = "TKH_B14"
                                LocChuoiVanBan(MyArr(1), U, W1, 0, 0, 0)
                                MyArr(1) = "D-" & U & "X" & W1
                                ' MyArr(2) is converted implicitly here rather than through Val.
                                ' Non-numeric text therefore raises an exception, which the outer
                                ' Catch reports, and the rows that follow are skipped.
                                MyArr(6) = (((3.1416 * ((U ^ 2) - ((U - (2 * W1)) ^ 2))) / 4) * 7850 / 1000000000) * MyArr(2)
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 515
                                Hoadien_TH = "TKH_B15"
                                LocChuoiVanBan(MyArr(1), U, W1, 0, 0, 0)
                                MyArr(1) = "" & U & "X" & W1 & ""
                                MyArr(2) = " "
                                MyArr(5) = " "
                                MyArr(6) = ((U * W1) * 7850) / 1000000000
                                MyArr(7) = Val(MyArr(6)) * Val(MyArr(4))
                            Case 516
                                Hoadien_TH = "TKH_BULONG"
                                LocChuoiVanBan(MyArr(1), U, 0, 0, 0, 0)
                                MyArr(1) = "Bolt M-" & U
                                ' "-" acts as a marker: this case produces no numeric result, and
                                ' the check below recognises it.
                                MyArr(6) = "-"
                                MyArr(7) = "-"

                        End Select
                        ' When both slots hold the marker, slot 5 is marked too. Otherwise slots 6
                        ' and 7 are rounded to three decimals, for example 22.37251 becomes
                        ' 22.373.
                        If MyArr(6) = "-" And MyArr(7) = "-" Then
                            MyArr(6) = "-"
                            MyArr(7) = "-"
                            MyArr(5) = "-"
                        Else
                            MyArr(6) = Math.Round(Val(MyArr(6)), 3)
                            MyArr(7) = Math.Round(Val(MyArr(7)), 3)
                        End If
                        ' Called once per row, in grid order, with the column 5 cell as the second
                        ' argument.
                        F_sua_TKT(MyArr, .Rows(I).Cells(5).Value)
                    End With

                Next
                Me.Close()
            End Using
        Catch ex As Exception
            ' The first exception stops the loop. Rows already passed to F_sua_TKT stay applied.
            SentMessage(ex.Message)
        Finally
            acEd.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thanks for using ^^")
            ' Runs after both success and failure, so the transaction is closed even when a row
            ' throws.
            acTrans_close()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Cancel closes the form without reading any rows or calling acTrans_close.
    ''' </summary>
    Private Sub But_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_can.Click
        acEd.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thanks for using ^^")
        Me.Close()
    End Sub

    Private Sub Frm_Thephinh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sorting column 6 in descending order on load sets the order in which the OK handler
        ' visits the rows.
        DGTHEPHINH.Sort(DGTHEPHINH.Columns(6), System.ComponentModel.ListSortDirection.Descending)
    End Sub

    Private Sub DGTHEPHINH_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGTHEPHINH.CellValueChanged
        ee = e.RowIndex
        cc = e.ColumnIndex
        Dim vrData As String
        ' A new engine is created for every edit, so no evaluator state carries between cells.
        Dim oCE As New CalcEngine.CalcEngine()
        Try

            ' A header change gives a row index of -1, and the outer empty Catch absorbs the
            ' resulting error.
            vrData = DGTHEPHINH.Rows(ee).Cells(cc).Value
            Try
                ' A failed evaluation is ignored on purpose, and the raw text is written back. The
                ' handle (column 5) is hex, not arithmetic: "9E1" stays a handle.
                If cc <> 5 Then vrData = oCE.Evaluate(vrData)
            Catch ex As Exception
            End Try
            ' Written back only when changed: Mono raises CellValueChanged again for an equal value.
            If vrData <> DGTHEPHINH.Rows(ee).Cells(cc).Value Then DGTHEPHINH.Rows(ee).Cells(cc).Value = vrData
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current cell's value into the same column of that row and every row below it.
    ''' Each write raises CellValueChanged, so the copies are evaluated again. When there is no
    ''' current cell, the empty Catch skips everything.
    ''' </summary>
    Private Sub ÁpDụngChoCácDòngDướiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÁpDụngChoCácDòngDướiToolStripMenuItem.Click
        Dim vt_CL As Integer
        Dim vt_CT As Integer, Gan_cell As Object
        Try
            vt_CL = DGTHEPHINH.CurrentCell.ColumnIndex
            vt_CT = DGTHEPHINH.CurrentCell.RowIndex
            Gan_cell = DGTHEPHINH.Rows(vt_CT).Cells(vt_CL).Value
            For vt_CT = vt_CT To DGTHEPHINH.RowCount - 1
                DGTHEPHINH.Rows(vt_CT).Cells(vt_CL).Value = Gan_cell
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
