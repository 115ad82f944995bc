' Draws a pile-cap drawing in AutoCAD from the values entered on this form: the cap outline and
' piles in plan, the plan dimensions, a section 1-1 below the plan, reinforcement bars with their
' labels and leaders, level marks, titles and a bar schedule. The click handler checks two
' Updatenew results and then calls VEMONGCOC, which does all the work inside one document lock and
' a Try whose Finally closes the transaction and releases the lock. The grids supply the geometry:
' DG2 holds the outline vertices relative to the picked point, DG1 the pile positions and DG3 the
' column centre. DGPhu is reused as scratch storage for sorting and de-duplicating vertex
' coordinates before they are dimensioned. The extents dcx and dcy found from DG2 drive most later
' coordinates, and DataGridView2 is filled with bar rows that the final loop turns into the
' schedule.
Imports _3T_Sec

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Partial Public Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drawing starts only when Updatenew.KTKO returns True or, failing that,
    ''' Updatenew.KIEMTRAUPDATE returns True; KIEMTRAUPDATE is called only after KTKO returns False.
    ''' When both return False, frmk is shown as a modal dialog and the handler returns without
    ''' touching the drawing.
    ''' </summary>
    Private Sub Ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Draw.Click
        If (Updatenew.KTKO() = False) Then
            If (Updatenew.KIEMTRAUPDATE() = False) Then
                Dim f As New frmk
                f.ShowDialog()
                Exit Sub
            End If
        End If
        VEMONGCOC()
    End Sub
    ''' <summary>
    ''' Builds the whole drawing in one pass, reading every input straight from the form's text
    ''' boxes, combo boxes and grids. Text values are converted implicitly to Double, so an empty or
    ''' non-numeric box raises an InvalidCastException partway through; that exception still passes
    ''' through the Finally block, which calls acTrans_close and disposes the lock. All entity
    ''' coordinates are offsets from the point the user picks, so the plan, the section and the
    ''' schedule move together with that point.
    ''' </summary>
    Friend Sub VEMONGCOC()
        Dim B, Bcot, Hcot As Double
        Dim Dk1, Dk2, Dk3, Dk4, Dk_G, Dk_CT, Dk_row As Double
        Dim Dc1, Dc2, Dc3, Dc4, Kc_Gia, Kc_CT As Double
        Dim Cao_dai, Cao_cot, Chieu_cao_cot As Double
        Dim Xcot, Ycot, tam_cot_X, tam_cot_Y As Double
        Dim TyLe As Double
        Dim STT, STT1, dem As Integer
        Dim idPolyCot, idPolyLot As ObjectId
        Dim idsLot, idsCot As ObjectIdCollection
        Dim L_thanh, L_moc1, L_moc2, L_them, L_khac As Double
        Dim Loai, SoThanh, SoBo_dong As Integer
        Dim Trung As Boolean
        Dim acPoly_4d As Autodesk.AutoCAD.Geometry.Point2dCollection
        Dim numSegs() As Integer
        Dim ptDau, ptGiua, ptCuoi As Point3d
        Dim sobo As Integer
        Dim So_cai As Double
        Dim tamp As Double
        Dim acText As DBText
        Dim dcx, dcy As Double
        Dim tcx, tcy As Double
        Dim X_mc, Y_mc As Double
        ' Holds the distinct coordinate values for one side of the outline, filled from index 1
        ' upward; index 0 stays empty so that UBound equals the number of values stored.
        Dim Dgt_Vy() As String
        Dim Dinh_Vi_X, Dinh_Vi_Y As Double
        Dim Bl, Bs As Double
        Dim Bu1, Be1 As Double
        Dim db, KC_thep_goc, dinhvicaott As Double
        Dim So_cai_ct, So_thanh_ct, Ketien, VT_X_Ct As Double
        Dim Vitri, Vitri_coc, Vitri_tieude As Point3d
        Dim dong As Integer
        Dim Phia As Integer
        Dim toadothepX As Double
        Dim toadotheoY As Double

        ' Locking the document lets this form event change the database; the lock is disposed in
        ' the Finally block, including on the early exit after a pick at the origin.
        Dim Lock As DocumentLock
        Lock = acDoc.LockDocument
        Try
            acTrans_open()
            ' BlockTable is the record passed to almost every entity call in the method; the
            ' records opened later as BlongTable and BlongTable2 are used only by the schedule
            ' rows, the schedule title and the vertical name text.
            Dim BlockTable As BlockTableRecord = BlockTable_open()

            ' B serves as the cover offset throughout: bars run B in from the cap edges, bar
            ' markers sit B + 20 from the faces, and the schedule lengths subtract 2 * B.
            B = 30 ' nua do rong mong con so
            toadothepX = 0
            toadotheoY = 0

            'Lấy Khoảng cách giữa 2 cọc Lneo
            Dim LNeo As Double = 40
            ' The 40 assigned above is always overwritten here. LNeo is used only in the G
            ' schedule row, where it is multiplied by the G bar diameter and by 2.
            LNeo = Te_Lneo.Text

            MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")

            Dim acPoint3d_goc As Point3d
            ' The picked point becomes the origin for every later coordinate in the plan, the
            ' section and the schedule.
            acPoint3d_goc = MyInput.GetPoint3d("Hãy chọn điểm vẽ móng")
            ' A pick at exactly (0, 0) is treated as no input and ends the method before anything
            ' is drawn; leaving through Exit Sub still runs the Finally block.
            If acPoint3d_goc.X = 0 And acPoint3d_goc.Y = 0 Then
                Exit Sub
            Else
                toadothepX = acPoint3d_goc.X
                toadotheoY = acPoint3d_goc.Y
            End If
            '------Vẽ viền Đài
            MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)
            ' The outline polyline starts at the picked point and then visits each DG2 row as an
            ' offset from it, so the origin vertex never has to appear in the grid. For example,
            ' rows (0,1500), (2000,1500) and (2000,0) with a pick at (10000,5000) give the
            ' vertices (10000,5000), (10000,6500), (12000,6500) and (12000,5000).
            acPoly_4d = New Autodesk.AutoCAD.Geometry.Point2dCollection
            acPoly_4d.Add(New Autodesk.AutoCAD.Geometry.Point2d(toadothepX, toadotheoY))

            ' Loops over the grids stop at RowCount - 2, skipping the last row, which the code
            ' treats as the blank entry row with no data.
            For STT = 0 To DG2.RowCount - 2
                acPoly_4d.Add(New Autodesk.AutoCAD.Geometry.Point2d(toadothepX + CDbl(DG2.Rows(STT).Cells(0).Value), toadotheoY + CDbl(DG2.Rows(STT).Cells(1).Value)))
            Next
            ' The same closed outline is passed with an offset of 100. TH_MBMONG only chooses the
            ' sign of that distance, and only the exact text "1" selects +100.
            If TH_MBMONG.Text = "1" Then
                MyEntity.AddPolyLineofset(BlockTable, acPoly_4d, 100, True)
            Else
                MyEntity.AddPolyLineofset(BlockTable, acPoly_4d, -100, True)
            End If

            '-----------------Chèn cọc
            Dim DataGridViewstr(6) As String

            ' Each DG1 row gives one pile: column 1 is its X offset and column 2 its Y offset from
            ' the pick point, and column 0 is not read here. At this point DataGridViewstr is
            ' still the empty seven-element array, and it is passed with False on every pile
            ' insertion.
            For STT = 0 To DG1.RowCount - 2
                tcx = toadothepX + DG1.Rows(STT).Cells(1).Value
                tcy = toadotheoY + DG1.Rows(STT).Cells(2).Value

                'cọc vuông:
                If Combococ.SelectedIndex = 0 Then
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(tcx, tcy, 0), "BELVATRO-Cocvuong", CDbl(TeDkcoc.Text), La_Block)
                ElseIf Combococ.SelectedIndex = 1 Then
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(tcx, tcy, 0), "BELVATRO-Cocnhoi", CDbl(TeDkcoc.Text), La_Block)
                Else
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(tcx, tcy, 0), "BELVATRO-Coclytam", CDbl(TeDkcoc.Text), La_Block)
                End If
            Next
            ' The dimension layer and the dimension style are set before the first AddDimRotated
            ' call, so every plan dimension below is created under them.
            MyLayer.SetLayer(La_dim, La_dim_mau, True)
            MyDimStyle.SetActive("TT 1-1-25")
            '-----------Vẽ Kích thước mép vuông góc

            dcx = 0
            dcy = 0
            For STT = 0 To DG2.RowCount - 2
                If CDbl(DG2.Rows(STT).Cells(0).Value) > dcx Then dcx = DG2.Rows(STT).Cells(0).Value
                If CDbl(DG2.Rows(STT).Cells(1).Value) > dcy Then dcy = DG2.Rows(STT).Cells(1).Value
            Next

            ' Vertical dimensions take one of three paths. With exactly five data rows in DG2, six
            ' including the entry row, where rows 0 and 3 share X and rows 2 and 3 share Y, only
            ' the left side is dimensioned: 100 below the origin, 0 to dcy, and 100 above dcy.
            ' With six rows that fail these checks, each side is dimensioned pairwise below. Any
            ' other row count takes the later branch, which de-duplicates the values.
            If DG2.RowCount = 6 Then
                If CDbl(DG2.Rows(0).Cells(0).Value) = CDbl(DG2.Rows(3).Cells(0).Value) And CDbl(DG2.Rows(2).Cells(1).Value) = CDbl(DG2.Rows(3).Cells(1).Value) Then
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY + dcy, 0), New Point3d(toadothepX - 300, toadotheoY + dcy + 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY + dcy, 0), New Point3d(toadothepX - 300, toadotheoY, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY, 0), New Point3d(toadothepX - 300, toadotheoY - 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                Else
                    ' Vertices in the left half, with X no more than dcx / 2, are copied into
                    ' DGPhu with a third column of 0, and Phia records that at least one was
                    ' found. This scan stops at RowCount - 3, one row earlier than the right-half
                    ' scan further down.
                    DGPhu.Rows.Clear()
                    For STT = 0 To DG2.RowCount - 3
                        If CDbl(DG2.Rows(STT).Cells(0).Value) <= dcx / 2 Then
                            DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                            Phia = 1
                        End If
                    Next
                    'Sap xep
                    For STT = 0 To DGPhu.RowCount - 2
                        For STT1 = STT + 1 To DGPhu.RowCount - 2
                            If TongCode(DGPhu.Rows(STT1).Cells(1).Value) < TongCode(DGPhu.Rows(STT).Cells(1).Value) Then
                                tamp = DGPhu.Rows(STT).Cells(1).Value
                                DGPhu.Rows(STT).Cells(1).Value = DGPhu.Rows(STT1).Cells(1).Value
                                DGPhu.Rows(STT1).Cells(1).Value = tamp
                            End If
                        Next
                    Next
                    ' For each pair of neighbouring sorted Y values where the upper one is larger,
                    ' three dimensions are added at X - 300: 100 below the origin, the origin up
                    ' to the larger Y, and 100 above that Y. With Ys 0, 800 and 1500, both pairs
                    ' qualify, so the set is drawn once ending at 800 and once ending at 1500.
                    If Phia = 1 Then
                        For STT1 = 0 To DGPhu.RowCount - 2
                            ' The guard keeps STT1 + 1 inside the data rows, so the last row has
                            ' no neighbour and is never compared.
                            If (STT1 + 1 <= DGPhu.RowCount - 2) Then
                                If CDbl(DGPhu.Rows(STT1).Cells(1).Value) < CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value) Then
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY, 0), New Point3d(toadothepX - 300, toadotheoY - 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value), 0), New Point3d(toadothepX - 300, toadotheoY, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value), 0), New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value) + 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                                End If
                            End If
                        Next
                    End If

                    ' The right half is grouped the same way, using vertices with X greater than
                    ' dcx / 2. Phia is set to 2, so the dimensions at dcx + 300 are drawn only
                    ' when such a vertex exists.
                    DGPhu.Rows.Clear()
                    For STT = 0 To DG2.RowCount - 2
                        If CDbl(DG2.Rows(STT).Cells(0).Value) > dcx / 2 Then
                            DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                            Phia = 2
                        End If
                    Next
                    For STT = 0 To DGPhu.RowCount - 2
                        For STT1 = STT + 1 To DGPhu.RowCount - 2
                            If TongCode(DGPhu.Rows(STT1).Cells(1).Value) < TongCode(DGPhu.Rows(STT).Cells(1).Value) Then
                                tamp = DGPhu.Rows(STT).Cells(1).Value
                                DGPhu.Rows(STT).Cells(1).Value = DGPhu.Rows(STT1).Cells(1).Value
                                DGPhu.Rows(STT1).Cells(1).Value = tamp
                            End If
                        Next
                    Next
                    If Phia = 2 Then
                        For STT1 = 0 To DGPhu.RowCount - 2
                            If (STT1 + 1 <= DGPhu.RowCount - 2) Then
                                If CDbl(DGPhu.Rows(STT1).Cells(1).Value) < CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value) Then
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 300, toadotheoY, 0), New Point3d(toadothepX + dcx + 300, toadotheoY - 100, 0), MyFunction.Ehuong.Phai, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value), 0), New Point3d(toadothepX + dcx + 300, toadotheoY, 0), MyFunction.Ehuong.Phai, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value), 0), New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value) + 100, 0), MyFunction.Ehuong.Phai, 150, Nothing)
                                End If
                            End If
                        Next
                    End If
                End If
            Else
                ' In the general case, left-half vertices are collected, sorted by Y and reduced
                ' to distinct Y values, then dimensioned as one chain at X - 300 with an overall
                ' dimension at X - 450.
                DGPhu.Rows.Clear()
                For STT = 0 To DG2.RowCount - 3
                    If CDbl(DG2.Rows(STT).Cells(0).Value) <= dcx / 2 Then
                        DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                        Phia = 1
                    End If
                Next
                For STT = 0 To DGPhu.RowCount - 2
                    For STT1 = STT + 1 To DGPhu.RowCount - 2
                        If TongCode(DGPhu.Rows(STT1).Cells(1).Value) < TongCode(DGPhu.Rows(STT).Cells(1).Value) Then
                            tamp = DGPhu.Rows(STT).Cells(1).Value
                            DGPhu.Rows(STT).Cells(1).Value = DGPhu.Rows(STT1).Cells(1).Value
                            DGPhu.Rows(STT1).Cells(1).Value = tamp
                        End If
                    Next
                Next

                ' Dgt_Vy is rebuilt from index 1 with each sorted Y that is not already stored.
                ' The first value is always added, because Trung starts False and the inner loop
                ' has nothing to compare while UBound is 0. Each later value is compared with
                ' every stored value, stopping at the first match. Sorted Ys 0, 0, 800, 1500, 1500
                ' become 0, 800, 1500.
                ReDim Dgt_Vy(0)
                dem = 0 : Trung = False

                For STT = 0 To DGPhu.RowCount - 2
                    tamp = DGPhu.Rows(STT).Cells(1).Value
                    For STT1 = 1 To UBound(Dgt_Vy)
                        If tamp = Dgt_Vy(STT1) Then
                            Trung = True
                            Exit For
                        Else
                            Trung = False
                        End If
                    Next
                    If Trung = False Then
                        ReDim Preserve Dgt_Vy(dem + 1)
                        Dgt_Vy(dem + 1) = tamp
                        dem = dem + 1
                    End If
                Next

                ' DGPhu is refilled with only the distinct values, placed in column 1, so its
                ' RowCount is the number of distinct Ys plus the entry row.
                DGPhu.Rows.Clear()
                For idx As Integer = 1 To UBound(Dgt_Vy)
                    DGPhu.Rows.Add("", Dgt_Vy(idx))
                Next

                If Phia = 1 Then
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY, 0), New Point3d(toadothepX - 300, toadotheoY - 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)

                    ' The chain dimensions each neighbouring pair of distinct Ys. When the For
                    ' loop ends, STT1 holds one past its last value, which is RowCount - 2, the
                    ' index of the largest Y, and the next two lines rely on that. With Ys 0, 800
                    ' and 1500, the chain is 0-800 and 800-1500. STT1 then ends at 2, the
                    ' extension runs from 1500 to 1600, and the overall 0-1500 dimension is added
                    ' at X - 450 because RowCount, 4 here, is above 3.
                    For STT1 = 0 To DGPhu.RowCount() - 3
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value), 0), New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value), 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    Next
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value), 0), New Point3d(toadothepX - 300, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value) + 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    If DGPhu.RowCount() > 3 Then
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX - 450, toadotheoY, 0), New Point3d(toadothepX - 450, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value), 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    End If
                End If

                ' The right half goes through the same steps, using vertices with X greater than
                ' dcx / 2, dimensioned at dcx + 300 with the overall dimension at dcx + 450.
                DGPhu.Rows.Clear()
                For STT = 0 To DG2.RowCount - 3
                    If CDbl(DG2.Rows(STT).Cells(0).Value) > dcx / 2 Then
                        DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                        Phia = 1
                    End If
                Next
                For STT = 0 To DGPhu.RowCount - 2
                    For STT1 = STT + 1 To DGPhu.RowCount - 2
                        If TongCode(DGPhu.Rows(STT1).Cells(1).Value) < TongCode(DGPhu.Rows(STT).Cells(1).Value) Then
                            tamp = DGPhu.Rows(STT).Cells(1).Value
                            DGPhu.Rows(STT).Cells(1).Value = DGPhu.Rows(STT1).Cells(1).Value
                            DGPhu.Rows(STT1).Cells(1).Value = tamp
                        End If
                    Next
                Next

                ReDim Dgt_Vy(0)
                dem = 0 : Trung = False

                For STT = 0 To DGPhu.RowCount - 2
                    tamp = DGPhu.Rows(STT).Cells(1).Value
                    For STT1 = 1 To UBound(Dgt_Vy)
                        If tamp = Dgt_Vy(STT1) Then
                            Trung = True
                            Exit For
                        Else
                            Trung = False
                        End If
                    Next
                    If Trung = False Then
                        ReDim Preserve Dgt_Vy(dem + 1)
                        Dgt_Vy(dem + 1) = tamp
                        dem = dem + 1
                    End If
                Next

                DGPhu.Rows.Clear()
                For idx As Integer = 1 To UBound(Dgt_Vy)
                    DGPhu.Rows.Add("", Dgt_Vy(idx))
                Next

                If Phia = 1 Then
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 300, toadotheoY, 0), New Point3d(toadothepX + dcx + 300, toadotheoY - 100, 0), MyFunction.Ehuong.Phai, 150, Nothing)

                    For STT1 = 0 To DGPhu.RowCount() - 3
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value), 0), New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1 + 1).Cells(1).Value), 0), MyFunction.Ehuong.Phai, 150, Nothing)
                    Next
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value), 0), New Point3d(toadothepX + dcx + 300, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value) + 100, 0), MyFunction.Ehuong.Phai, 150, Nothing)
                    If DGPhu.RowCount() > 3 Then
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx + 450, toadotheoY, 0), New Point3d(toadothepX + dcx + 450, toadotheoY + CDbl(DGPhu.Rows(STT1).Cells(1).Value), 0), MyFunction.Ehuong.Phai, 150, Nothing)
                    End If
                End If
            End If

            ' Horizontal dimensions mirror the vertical ones with X and Y swapped. Vertices are
            ' split by Y against dcy / 2; the lower group is dimensioned below the plan at Y -
            ' 300, and the upper group above it at dcy + 300. The same five-row coordinate test
            ' selects the short form, which here draws -100 to 0, 0 to dcx, and dcx to dcx + 100,
            ' along the bottom only.
            If DG2.RowCount = 6 Then
                If CDbl(DG2.Rows(0).Cells(0).Value) = CDbl(DG2.Rows(3).Cells(0).Value) And CDbl(DG2.Rows(2).Cells(1).Value) = CDbl(DG2.Rows(3).Cells(1).Value) Then
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY - 300, 0), New Point3d(toadothepX - 100, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY - 300, 0), New Point3d(toadothepX + dcx, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + dcx, toadotheoY - 300, 0), New Point3d(toadothepX + dcx + 100, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                Else
                    DGPhu.Rows.Clear()
                    For STT = 0 To DG2.RowCount - 3
                        If CDbl(DG2.Rows(STT).Cells(1).Value) <= dcy / 2 Then
                            DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                            Phia = 1
                        End If
                    Next
                    'Sap xep
                    For STT = 0 To DGPhu.RowCount - 2
                        For STT1 = STT + 1 To DGPhu.RowCount - 2
                            If TongCode(DGPhu.Rows(STT1).Cells(0).Value) < TongCode(DGPhu.Rows(STT).Cells(0).Value) Then
                                tamp = DGPhu.Rows(STT).Cells(0).Value
                                DGPhu.Rows(STT).Cells(0).Value = DGPhu.Rows(STT1).Cells(0).Value
                                DGPhu.Rows(STT1).Cells(0).Value = tamp
                            End If
                        Next
                    Next
                    If Phia = 1 Then
                        For STT1 = 0 To DGPhu.RowCount - 2
                            If (STT1 + 1 <= DGPhu.RowCount - 2) Then
                                If CDbl(DGPhu.Rows(STT1).Cells(0).Value) < CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value) Then
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY - 300, 0), New Point3d(toadothepX - 100, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY - 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value), toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value), toadotheoY - 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value) + 100, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                                End If
                            End If
                        Next
                    End If

                    DGPhu.Rows.Clear()
                    For STT = 0 To DG2.RowCount - 2
                        If CDbl(DG2.Rows(STT).Cells(1).Value) > dcy / 2 Then
                            DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                            Phia = 2
                        End If
                    Next
                    For STT = 0 To DGPhu.RowCount - 2
                        For STT1 = STT + 1 To DGPhu.RowCount - 2
                            If TongCode(DGPhu.Rows(STT1).Cells(0).Value) < TongCode(DGPhu.Rows(STT).Cells(0).Value) Then
                                tamp = DGPhu.Rows(STT).Cells(0).Value
                                DGPhu.Rows(STT).Cells(0).Value = DGPhu.Rows(STT1).Cells(0).Value
                                DGPhu.Rows(STT1).Cells(0).Value = tamp
                            End If
                        Next
                    Next
                    If Phia = 2 Then
                        For STT1 = 0 To DGPhu.RowCount - 2
                            If (STT1 + 1 <= DGPhu.RowCount - 2) Then
                                If CDbl(DGPhu.Rows(STT1).Cells(0).Value) < CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value) Then
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY + dcy + 300, 0), New Point3d(toadothepX - 100, toadotheoY + dcy + 300, 0), MyFunction.Ehuong.Tren, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY + dcy + 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value), toadotheoY + dcy + 300, 0), MyFunction.Ehuong.Tren, 150, Nothing)
                                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value), toadotheoY + dcy + 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value) + 100, toadotheoY + dcy + 300, 0), MyFunction.Ehuong.Tren, 150, Nothing)
                                End If
                            End If
                        Next
                    End If
                End If
            Else
                ' General case for the bottom edge: lower-half vertices are sorted and reduced to
                ' distinct X values, then chained at Y - 300, with an overall dimension at Y - 450
                ' when there are at least three distinct Xs.
                DGPhu.Rows.Clear()
                For STT = 0 To DG2.RowCount - 3
                    If CDbl(DG2.Rows(STT).Cells(1).Value) <= dcy / 2 Then
                        DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                        Phia = 1
                    End If
                Next
                'Sapxep
                For STT = 0 To DGPhu.RowCount - 2
                    For STT1 = STT + 1 To DGPhu.RowCount - 2
                        If TongCode(DGPhu.Rows(STT1).Cells(0).Value) < TongCode(DGPhu.Rows(STT).Cells(0).Value) Then
                            tamp = DGPhu.Rows(STT).Cells(0).Value
                            DGPhu.Rows(STT).Cells(0).Value = DGPhu.Rows(STT1).Cells(0).Value
                            DGPhu.Rows(STT1).Cells(0).Value = tamp
                        End If
                    Next
                Next

                ' The de-duplication works as on the sides, now over the X values from column 0.
                ReDim Dgt_Vy(0)
                dem = 0 : Trung = False

                For STT = 0 To DGPhu.RowCount - 2
                    tamp = DGPhu.Rows(STT).Cells(0).Value
                    For STT1 = 1 To UBound(Dgt_Vy)
                        If tamp = Dgt_Vy(STT1) Then
                            Trung = True
                            Exit For
                        Else
                            Trung = False
                        End If
                    Next
                    If Trung = False Then
                        ReDim Preserve Dgt_Vy(dem + 1)
                        Dgt_Vy(dem + 1) = tamp
                        dem = dem + 1
                    End If
                Next

                ' The distinct X values go back into column 0, and column 1 is left as an empty
                ' string; the dimensions below read only column 0.
                DGPhu.Rows.Clear()
                For idx As Integer = 1 To UBound(Dgt_Vy)
                    DGPhu.Rows.Add(Dgt_Vy(idx), "")
                Next

                If Phia = 1 Then
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY - 300, 0), New Point3d(toadothepX - 100, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)

                    ' As on the sides, STT1 ends at the index of the largest X. That value places
                    ' the right-hand 100 extension and the end of the overall dimension.
                    For STT1 = 0 To DGPhu.RowCount() - 3
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value), toadotheoY - 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value), toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                    Next
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value), toadotheoY - 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value) + 100, toadotheoY - 300, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                    If DGPhu.RowCount() > 3 Then
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY - 450, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value), toadotheoY - 450, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                    End If
                End If

                ' The upper-half vertices give the top chain at dcy + 300 and the overall top
                ' dimension at dcy + 450.
                DGPhu.Rows.Clear()
                For STT = 0 To DG2.RowCount - 3
                    If CDbl(DG2.Rows(STT).Cells(1).Value) > dcy / 2 Then
                        DGPhu.Rows.Add(DG2.Rows(STT).Cells(0).Value, DG2.Rows(STT).Cells(1).Value, 0)
                        Phia = 1
                    End If
                Next
                For STT = 0 To DGPhu.RowCount - 2
                    For STT1 = STT + 1 To DGPhu.RowCount - 2
                        If TongCode(DGPhu.Rows(STT1).Cells(0).Value) < TongCode(DGPhu.Rows(STT).Cells(0).Value) Then
                            tamp = DGPhu.Rows(STT).Cells(0).Value
                            DGPhu.Rows(STT).Cells(0).Value = DGPhu.Rows(STT1).Cells(0).Value
                            DGPhu.Rows(STT1).Cells(0).Value = tamp
                        End If
                    Next
                Next

                ReDim Dgt_Vy(0)
                dem = 0 : Trung = False

                For STT = 0 To DGPhu.RowCount - 2
                    tamp = DGPhu.Rows(STT).Cells(0).Value
                    For STT1 = 1 To UBound(Dgt_Vy)
                        If tamp = Dgt_Vy(STT1) Then
                            Trung = True
                            Exit For
                        Else
                            Trung = False
                        End If
                    Next
                    If Trung = False Then
                        ReDim Preserve Dgt_Vy(dem + 1)
                        Dgt_Vy(dem + 1) = tamp
                        dem = dem + 1
                    End If
                Next

                DGPhu.Rows.Clear()
                For idx As Integer = 1 To UBound(Dgt_Vy)
                    DGPhu.Rows.Add(Dgt_Vy(idx), "")
                Next

                If Phia = 1 Then
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY + dcy + 300, 0), New Point3d(toadothepX - 100, toadotheoY + dcy + 300, 0), MyFunction.Ehuong.Tren, 150, Nothing)

                    For STT1 = 0 To DGPhu.RowCount() - 3
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value), toadotheoY + dcy + 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1 + 1).Cells(0).Value), toadotheoY + dcy + 300, 0), MyFunction.Ehuong.Tren, 150, Nothing)
                    Next
                    MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value), toadotheoY + dcy + 300, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value) + 100, toadotheoY + dcy + 300, 0), MyFunction.Ehuong.Tren, 150, Nothing)
                    If DGPhu.RowCount() > 3 Then
                        MyEntity.AddDimRotated(BlockTable, New Point3d(toadothepX, toadotheoY + dcy + 450, 0), New Point3d(toadothepX + CDbl(DGPhu.Rows(STT1).Cells(0).Value), toadotheoY + dcy + 450, 0), MyFunction.Ehuong.Tren, 150, Nothing)
                    End If
                End If
            End If

            ' The first stage ends here, and a new block table record is opened before the column
            ' and the section are drawn.
            acTrans_close()
            Dim BlongTable As BlockTableRecord = BlockTable_open()

            ' The column centre comes from the first DG3 row, with column 0 as X and column 1 as
            ' Y, both relative to the pick point. Xcot and tam_cot_X hold the same value, as do
            ' Ycot and tam_cot_Y.
            Xcot = DG3.Rows(0).Cells(0).Value
            Ycot = DG3.Rows(0).Cells(1).Value
            ' Cao_dai is the cap depth read from Te_Hd. It sets the section height and the lengths
            ' of the top bars, the side bars and the stirrups.
            Cao_dai = Te_Hd.Text
            MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)
            tam_cot_X = DG3.Rows(0).Cells(0).Value
            tam_cot_Y = DG3.Rows(0).Cells(1).Value
            Bcot = Te_Bcot.Text
            Hcot = Te_Hcot.Text
            acPoly_4d.Clear()
            '-----Vẽ cột trên mặt bằng
            If CheckBox_cottron.Checked Then
                MyLayer.SetLayer("Hatch_BT", 8, False)
                MyEntity.Addciclewithhatch(BlockTable, New Point3d(toadothepX + tam_cot_X, toadotheoY + tam_cot_Y, 0), CDbl(Te_Bcot.Text) / 2, "SOLID", 20, La_Netmanh)
            Else
                ' The corners go lower-left, upper-left, upper-right, lower-right. With Bcot 400,
                ' Hcot 300 and the centre at (1000,750), they are (800,600), (800,900), (1200,900)
                ' and (1200,600) before the pick offset is added.
                acPoly_4d.Add(New Point2d(toadothepX + tam_cot_X - Bcot / 2, toadotheoY + tam_cot_Y - Hcot / 2))
                acPoly_4d.Add(New Point2d(toadothepX + tam_cot_X - Bcot / 2, toadotheoY + tam_cot_Y + Hcot / 2))
                acPoly_4d.Add(New Point2d(toadothepX + tam_cot_X + Bcot / 2, toadotheoY + tam_cot_Y + Hcot / 2))
                acPoly_4d.Add(New Point2d(toadothepX + tam_cot_X + Bcot / 2, toadotheoY + tam_cot_Y - Hcot / 2))
                idPolyCot = MyEntity.AddPolyLine(BlockTable, acPoly_4d, True)
                acPoly_4d.Clear()
                MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
                idsCot = New ObjectIdCollection(New ObjectId() {idPolyCot})
                MyEntity.AddHatch(BlockTable, idsCot, "BETONG", 20)
            End If

            '-----Mặt cắt 1-1
            Cao_cot = (CDbl(Te_nennha.Text) - CDbl(Te_matdai.Text)) * 1000
            X_mc = toadothepX
            ' The section base sits 2000 plus the column height plus the cap depth below the pick
            ' point. Because Cao_dai is also read from Te_Hd, the column top in the section lands
            ' exactly 2000 below the picked Y.
            Y_mc = toadotheoY - 2000 - Cao_cot - CDbl(Te_Hd.Text)
            MyLayer.SetLayer3(La_NetThay, 2, True)
            ' The section outline is one closed polyline: the cap, dcx wide and Cao_dai high, with
            ' the column stepping up to the floor level between Xcot - Bcot / 2 and Xcot + Bcot /
            ' 2. Xcot is measured from the outline origin, so the section uses only the column's X
            ' position.
            acPoly_4d.Add(New Point2d(X_mc, Y_mc))
            acPoly_4d.Add(New Point2d(X_mc, Y_mc + Cao_dai))
            acPoly_4d.Add(New Point2d(X_mc + Xcot - Bcot / 2, Y_mc + Cao_dai))
            acPoly_4d.Add(New Point2d(X_mc + Xcot - Bcot / 2, Y_mc + Cao_dai + Cao_cot))
            acPoly_4d.Add(New Point2d(X_mc + Xcot + Bcot / 2, Y_mc + Cao_dai + Cao_cot))
            acPoly_4d.Add(New Point2d(X_mc + Xcot + Bcot / 2, Y_mc + Cao_dai))
            acPoly_4d.Add(New Point2d(X_mc + dcx, Y_mc + Cao_dai))
            acPoly_4d.Add(New Point2d(X_mc + dcx, Y_mc))
            idPolyCot = MyEntity.AddPolyLine(BlockTable, acPoly_4d, True)
            acPoly_4d.Clear()

            '-----Bê tông lót
            MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
            ' The lean concrete under the cap is 100 deep and extends 100 beyond the cap at each
            ' end. It is drawn as a closed polyline and hatched with the lean-concrete pattern.
            acPoly_4d.Add(New Point2d(X_mc - 100, Y_mc))
            acPoly_4d.Add(New Point2d(X_mc + dcx + 100, Y_mc))
            acPoly_4d.Add(New Point2d(X_mc + dcx + 100, Y_mc - 100))
            acPoly_4d.Add(New Point2d(X_mc - 100, Y_mc - 100))
            idPolyLot = MyEntity.AddPolyLine(BlockTable, acPoly_4d, True)
            acPoly_4d.Clear()
            idsLot = New ObjectIdCollection
            idsLot.Add(idPolyLot)
            MyEntity.AddHatchNew(BlockTable, idsLot, "BT-LOT", 20)

            '-----Cọc trên mặt cắt
            DGPhu.Rows.Clear()
            ' Only piles whose Y offset is at most dcy / 2 appear on the section, each at its X
            ' along the base. With piles at Y 300 and Y 1200 in a cap 1500 deep, only the row at Y
            ' 300 is drawn.
            For STT = 0 To DG1.RowCount - 2
                If CDbl(DG1.Rows(STT).Cells(2).Value) <= dcy / 2 Then
                    DGPhu.Rows.Add(DG1.Rows(STT).Cells(1).Value, DG1.Rows(STT).Cells(2).Value)
                End If
            Next
            For STT = 0 To DGPhu.RowCount - 2
                Vitri_coc = New Point3d(X_mc + CDbl(DGPhu.Rows(STT).Cells(0).Value), Y_mc, 0)
                ' The pile block is scaled in X by the pile size divided by 200 and kept at 1 in Y
                ' and Z; a pile size of 400 gives an X scale of 2.
                MyEntity.ChenBLScaleXYZ(BlockTable, False, DataGridViewstr, Vitri_coc, "TT-SS-PIPE", CDbl(TeDkcoc.Text) / 200, 1, 1)
            Next

            '-----Thép lớp dưới trên mặt bằng
            MyLayer.SetLayer(La_ThepChu & "-Hidden", La_ThepChu_mau, True, "HIDDEN")
            ' Bar 1 in plan is a run along X at B + 100 above the origin, from B to dcx - B, with
            ' legs rising to 300 above the run at both ends. Each bend is cut by a 20 by 20
            ' chamfer, and each leg ends in a 20 by 40 tick. With B 30 and dcx 2000, the straight
            ' run goes from X 50 to X 1950.
            acPoly_4d.Add(New Point2d(toadothepX + B + 20, toadotheoY + 300 + B + 100 - 40))
            acPoly_4d.Add(New Point2d(toadothepX + B, toadotheoY + 300 + B + 100))
            acPoly_4d.Add(New Point2d(toadothepX + B, toadotheoY + 100 + B + 20))
            acPoly_4d.Add(New Point2d(toadothepX + B + 20, toadotheoY + B + 100))
            acPoly_4d.Add(New Point2d(toadothepX - B + dcx - 20, toadotheoY + B + 100))
            acPoly_4d.Add(New Point2d(toadothepX - B + dcx, toadotheoY + B + 100 + 20))
            acPoly_4d.Add(New Point2d(toadothepX - B + dcx, toadotheoY + B + 100 + 300))
            acPoly_4d.Add(New Point2d(toadothepX - B + dcx - 20, toadotheoY + B + 100 + 300 - 40))
            numSegs = {2, 4}
            MyEntity.AddPolyLinearcN2(BlockTable, acPoly_4d, numSegs, 1, 200, False)
            acPoly_4d.Clear()

            ' Bar 2 in plan is a run along Y at X = dcx - 100 - B, from B + 20 to dcy - B - 20,
            ' with 300 legs turned toward the inside at both ends and the same chamfers and ticks.
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - 300 + 40 - B, toadotheoY + B + 20))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - 300 - B, toadotheoY + B))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - B - 20, toadotheoY + B))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - B, toadotheoY + B + 20))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - B, toadotheoY + dcy - B - 20))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - B - 20, toadotheoY + dcy - B))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - B - 300, toadotheoY + dcy - B))
            acPoly_4d.Add(New Point2d(toadothepX + dcx - 100 - B - 300 + 40, toadotheoY + dcy - B - 20))
            numSegs = {2, 4}
            MyEntity.AddPolyLinearcN2(BlockTable, acPoly_4d, numSegs, 1, 200, False)
            acPoly_4d.Clear()

            ' Bar diameters and spacings are read once here and reused for the labels, the cut-bar
            ' markers and the schedule. Each is an implicit string-to-Double conversion, so an
            ' empty box stops the drawing with an exception.
            Dk1 = Com_DK1x.Text
            Dk2 = Com_DK1Y.Text
            Dk3 = Com_DK2x.Text
            Dk4 = Com_DK2y.Text
            Dc1 = KC1X.Text
            Dc2 = KC1Y.Text
            Dc3 = KC2X.Text
            Dc4 = KC2Y.Text
            Dk_G = ComDKG.Text
            Dk_CT = ComDKCT.Text
            Kc_Gia = KCG.Text
            Kc_CT = KCCT.Text

            MyLayer.SetLayer3(La_Netmanh, La_Netmanh_mau, True)
            MyDimStyle.SetActive("TT 1-1-25")

            '''''''''''''''''''''''''''''''''KHTa_Ngang
            ReDim DataGridViewstr(2)
            DataGridViewstr(0) = "1"
            DataGridViewstr(1) = "%%c" & Dk1
            DataGridViewstr(2) = "a" & Dc1
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX + 500, toadotheoY - 200, 0), "BELVATRO-KHT", 25, La_Block)

            '' VE CHOT DOC
            ptDau = New Point3d(toadothepX + 300, toadotheoY + B + 100, 0)
            ptGiua = New Point3d(toadothepX + 300, toadotheoY - 200, 0)
            ptCuoi = New Point3d(toadothepX + 500, toadotheoY - 200, 0) '' Vi tri text
            MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)
            '''''''''''''''''''''''''''''''''KHTa_doc
            ReDim DataGridViewstr(2)
            DataGridViewstr(0) = "2"
            DataGridViewstr(1) = "%%c" & Dk2
            DataGridViewstr(2) = "a" & Dc2
            ' The bar 2 label sits right of the plan at dcx + 300. The same array is then reused
            ' for the section marker block with its mark changed to "1", while its other two
            ' entries still hold the bar 2 diameter and spacing.
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX + dcx + 300, toadotheoY + 500, 0), "BELVATRO-KHT", 25, La_Block)
            DataGridViewstr(0) = "1"
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX + dcx + 300, toadotheoY + 350, 0), "BELVATRO-Section-Up", 25, La_Block)
            ' Without top bars, a second section marker is placed on the left here. With top bars,
            ' it is placed at the same point inside the Cb_Top block, so the left marker appears
            ' in both cases.
            If Not Cb_Top.Checked Then
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 300, toadotheoY + 350, 0), "BELVATRO-Section-Up", 25, La_Block)
            End If

            '' VE CHOT NGANG
            ptDau = New Point3d(toadothepX + dcx - B - 100, toadotheoY + 500, 0)
            ptGiua = New Point3d(toadothepX + dcx + 100, toadotheoY + 500, 0)
            ptCuoi = New Point3d(toadothepX + dcx + 300, toadotheoY + 500, 0) '' Vi tri text
            MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

            '-----Thép lớp dưới trên mặt cắt
            MyLayer.SetLayer(La_ThepChu, La_ThepChu_mau, True, "Continuous")
            ReDim numSegs(1)
            If Com_XY.Text = "X" Then
                acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + 300 + B - 40 + 100))
                acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + 300 + B + 100))
                acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + B + 20 + 100))
                acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + B + 100))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + B + 100))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + B + 20 + 100))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + B + 300 + 100))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + B + 300 - 40 + 100))
                numSegs = {2, 4}
                MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 1, False)
                acPoly_4d.Clear()

                '' Lam Ve Cot va tinh chieu dai_thep_cot
                Dim KC_thep_ngang, So_thep_con_do, Toadocuoitongang As Double
                ' TDD is rebuilt from index 1 with the positions of the cut bars along the
                ' section; index 0 stays unused, so UBound gives the marker count.
                ReDim TDD(0)
                ReDim Preserve TDD(1)
                TDD(1).X = X_mc + B + 20
                TDD(1).Y = Y_mc + B + 100 + 20
                Toadocuoitongang = X_mc + dcx - B - 20
                ' The count is the span divided by the spacing, truncated, plus one, and the pitch
                ' is the span divided by that count, so the markers fill the span exactly. With
                ' dcx 2000, B 30 and Dc2 200, the span is 1950 - 50 = 1900, the count is Int(9.5)
                ' + 1 = 10, and the pitch is 190. The loop then adds markers 2 to 11, for 11 in
                ' all, running from X 50 to X 1950.
                So_thep_con_do = Int(Math.Abs(TDD(1).X - Toadocuoitongang) / Dc2) + 1
                KC_thep_ngang = Math.Abs(TDD(1).X - Toadocuoitongang) / So_thep_con_do

                For STT1 = 2 To So_thep_con_do + 1
                    ReDim Preserve TDD(STT1)
                    TDD(STT1).X = TDD(STT1 - 1).X + KC_thep_ngang
                    TDD(STT1).Y = TDD(1).Y
                Next

                ' Each marker is the cut-bar block, placed on the main bar layer and scaled by the
                ' bar diameter Dk2.
                For dem = 1 To UBound(TDD)
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(TDD(dem).X, TDD(dem).Y, 0), "BELVATRO-Thepchu", Dk2, La_ThepChu)
                Next

                MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
                ReDim DataGridViewstr(2)
                DataGridViewstr(0) = "1"
                DataGridViewstr(1) = "%%c" & Dk1
                DataGridViewstr(2) = "a" & Dc1
                ' The bar 1 label goes left of the section, 200 below its base, with a leader from
                ' the bar at X + 100.
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 100, Y_mc - 200, 0), "BELVATRO-KHT-L", 25, La_Block)

                ''''''''VE CHOT DOC BELVATRO-KHT
                ptDau = New Point3d(toadothepX + 100, Y_mc + B + 100, 0)
                ptGiua = New Point3d(toadothepX + 100, Y_mc - 200, 0)
                ptCuoi = New Point3d(toadothepX - 100, Y_mc - 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

                ''''''''VE CHOT ngang BELVATRO-KHT
                ReDim DataGridViewstr(2)
                DataGridViewstr(0) = "2"
                DataGridViewstr(1) = "%%c" & Dk2
                DataGridViewstr(2) = "a" & Dc2
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(Toadocuoitongang + 200, Y_mc - 200, 0), "BELVATRO-KHT", 25, La_Block)

                ' Two short leaders with the small _Origin arrowhead run from the last two markers
                ' down to the bar 2 label; the second one slants by one pitch, so both end beside
                ' the label. With a positive spacing the count is at least 1, so the loop always
                ' adds a second marker and UBound(TDD) - 1 is a valid index.
                ptDau = New Point3d(TDD(UBound(TDD)).X, TDD(UBound(TDD)).Y, 0)
                ptGiua = New Point3d(TDD(UBound(TDD)).X, Y_mc - 200, 0)
                ptCuoi = New Point3d(TDD(UBound(TDD)).X + 200, Y_mc - 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)

                ptDau = New Point3d(TDD(UBound(TDD) - 1).X, TDD(UBound(TDD)).Y, 0)
                ptGiua = New Point3d(TDD(UBound(TDD) - 1).X + KC_thep_ngang, Y_mc - 200, 0)
                ptCuoi = New Point3d(TDD(UBound(TDD) - 1).X + 200 + KC_thep_ngang, Y_mc - 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)

            Else
                ' This branch repeats the X branch, with the bar polyline and the start of the bar
                ' 1 leader raised 20, and the markers left at B + 100.
                MyLayer.SetLayer(La_ThepChu, La_ThepChu_mau, True)
                acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + 300 + B - 40 + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + 300 + B + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + B + 20 + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + B + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + B + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + B + 20 + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + B + 300 + 100 + 20))
                acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + B + 300 - 40 + 100 + 20))
                numSegs = {2, 4}
                MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 1, False)
                acPoly_4d.Clear()

                '' Lam Ve Cot va tinh chieu dai_thep_cot
                Dim KC_thep_ngang, So_thep_con_do, Toadocuoitongang As Double
                ReDim TDD(0)
                ReDim Preserve TDD(1)
                TDD(1).X = X_mc + B + 20
                TDD(1).Y = Y_mc + B + 100
                Toadocuoitongang = X_mc + dcx - B - 20
                So_thep_con_do = Int(Math.Abs(TDD(1).X - Toadocuoitongang) / Dc2) + 1
                KC_thep_ngang = Math.Abs(TDD(1).X - Toadocuoitongang) / So_thep_con_do

                For STT1 = 2 To So_thep_con_do + 1
                    ReDim Preserve TDD(STT1)
                    TDD(STT1).X = TDD(STT1 - 1).X + KC_thep_ngang
                    TDD(STT1).Y = TDD(1).Y
                Next

                For dem = 1 To UBound(TDD)
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(TDD(dem).X, TDD(dem).Y, 0), "BELVATRO-Thepchu", Dk2, La_ThepChu)
                Next

                MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
                ReDim DataGridViewstr(2)
                DataGridViewstr(0) = "1"
                DataGridViewstr(1) = "%%c" & Dk1
                DataGridViewstr(2) = "a" & Dc1
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 100, Y_mc - 200, 0), "BELVATRO-KHT-L", 25, La_Block)

                ' ''''''''VE CHOT DOC BELVATRO-KHT
                ptDau = New Point3d(toadothepX + 100, Y_mc + B + 100 + 20, 0)
                ptGiua = New Point3d(toadothepX + 100, Y_mc - 200, 0)
                ptCuoi = New Point3d(toadothepX - 100, Y_mc - 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

                '' ''''''''VE CHOT ngang BELVATRO-KHT
                ReDim DataGridViewstr(2)
                DataGridViewstr(0) = "2"
                DataGridViewstr(1) = "%%c" & Dk2
                DataGridViewstr(2) = "a" & Dc2
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(Toadocuoitongang + 200, Y_mc - 200, 0), "BELVATRO-KHT", 25, La_Block)

                ptDau = New Point3d(TDD(UBound(TDD)).X, TDD(UBound(TDD)).Y, 0)
                ptGiua = New Point3d(TDD(UBound(TDD)).X, Y_mc - 200, 0)
                ptCuoi = New Point3d(TDD(UBound(TDD)).X + 200, Y_mc - 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)

                ptDau = New Point3d(TDD(UBound(TDD) - 1).X, TDD(UBound(TDD)).Y, 0)
                ptGiua = New Point3d(TDD(UBound(TDD) - 1).X + KC_thep_ngang, Y_mc - 200, 0)
                ptCuoi = New Point3d(TDD(UBound(TDD) - 1).X + 200 + KC_thep_ngang, Y_mc - 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)

            End If

            ''Ve ngang tren
            If Cb_Top.Checked Then
                If dcx > 600 Then
                    Bu1 = 100
                Else
                    Bu1 = 50
                End If
                If dcy > 600 Then
                    Be1 = 100
                Else
                    Be1 = 50
                End If
                MyLayer.SetLayer(La_ThepChu, La_ThepChu_mau, True, "Continuous")

                'Vẽ thép tuyến 1A
                acPoly_4d.Add(New Point2d(toadothepX + B + 20, toadotheoY + dcy - 300 - B - Be1 + 40))
                acPoly_4d.Add(New Point2d(toadothepX + B, toadotheoY + dcy - 300 - B - Be1))
                acPoly_4d.Add(New Point2d(toadothepX + B, toadotheoY + dcy - Be1 - B - 20))
                acPoly_4d.Add(New Point2d(toadothepX + B + 20, toadotheoY + dcy - B - Be1))
                acPoly_4d.Add(New Point2d(toadothepX - B + dcx - 20, toadotheoY + dcy - B - Be1))
                acPoly_4d.Add(New Point2d(toadothepX - B + dcx, toadotheoY + dcy - B - Be1 - 20))
                acPoly_4d.Add(New Point2d(toadothepX - B + dcx, toadotheoY + dcy - B - Be1 - 300))
                acPoly_4d.Add(New Point2d(toadothepX - B + dcx - 20, toadotheoY + dcy - B - Be1 - 300 + 40))
                numSegs = {2, 4}
                MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 2, False)
                acPoly_4d.Clear()

                ' ke ngang tuyen 2
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + 300 - 40 + B, toadotheoY + B + 20))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + 300 + B, toadotheoY + B))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + B + 20, toadotheoY + B))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + B, toadotheoY + B + 20))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + B, toadotheoY + dcy - B - 20))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + B + 20, toadotheoY + dcy - B))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + B + 300, toadotheoY + dcy - B))
                acPoly_4d.Add(New Point2d(toadothepX + Bu1 + B + 300 - 40, toadotheoY + dcy - B - 20))
                numSegs = {2, 4}
                MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 2, False)
                acPoly_4d.Clear()

                MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
                ReDim DataGridViewstr(2)
                DataGridViewstr(0) = "1a"
                DataGridViewstr(1) = "%%c" & Dk3
                DataGridViewstr(2) = "a" & Dc3
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX + 500, toadotheoY + dcy + 200, 0), "BELVATRO-KHT", 25, La_Block)

                ''''''''VE CHOT DOC
                ptDau = New Point3d(toadothepX + 300, toadotheoY + dcy - B - Be1, 0)
                ptGiua = New Point3d(toadothepX + 300, toadotheoY + dcy + 200, 0)
                ptCuoi = New Point3d(toadothepX + 500, toadotheoY + dcy + 200, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

                ReDim DataGridViewstr(2)
                DataGridViewstr(0) = "2a"
                DataGridViewstr(1) = "%%c" & Dk4
                DataGridViewstr(2) = "a" & Dc4
                ' The bar 2A label and the left section marker both go at X - 300; the marker
                ' reuses the array with its mark changed to "1".
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 300, toadotheoY + 500, 0), "BELVATRO-KHT-L", 25, La_Block)
                DataGridViewstr(0) = "1"
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 300, toadotheoY + 350, 0), "BELVATRO-Section-Up", 25, La_Block)
                'doc
                ptDau = New Point3d(toadothepX + Bu1 + B, toadotheoY + 500, 0)
                ptGiua = New Point3d(toadothepX, toadotheoY + 500, 0)
                ptCuoi = New Point3d(toadothepX - 300, toadotheoY + 500, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

                MyLayer.SetLayer(La_ThepChu, La_ThepChu_mau, True)
                ' In the section, the top bar becomes an inverted U: a run along X just under the
                ' cap top, with legs down to 130 above the base in the X case and 150 otherwise.
                ' Its cut markers use Dk4 and the spacing Dc4, counted like the bottom markers.
                ' The two Com_XY branches again swap which layer sits 20 lower.
                If Com_XY.Text = "X" Then
                    'Vẽ Thép tuyến 1A
                    acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + 100 + 40 + 30))
                    acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + 100 + 30))
                    acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + Cao_dai - B - 20))
                    acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + Cao_dai - B))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + Cao_dai - B))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + Cao_dai - B - 20))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + 100 + 30))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + 100 + 40 + 30))
                    numSegs = {2, 4}
                    MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 2, False)
                    acPoly_4d.Clear()

                    '' Lam Ve Cot va tinh chieu dai_thep_cot
                    Dim KC_thep_ngang, So_thep_con_do, Toadocuoitongang As Double
                    ReDim TDD(0)
                    ReDim Preserve TDD(1)
                    TDD(1).X = X_mc + B + 20
                    TDD(1).Y = Y_mc + Cao_dai - B - 20
                    Toadocuoitongang = X_mc + dcx - B - 20
                    ' With dcx 2000, B 30 and Dc4 250, the 1900 span gives Int(7.6) + 1 = 8 and a
                    ' pitch of 237.5, so 9 markers run from X 50 to X 1950.
                    So_thep_con_do = Int(Math.Abs(TDD(1).X - Toadocuoitongang) / Dc4) + 1
                    KC_thep_ngang = Math.Abs(TDD(1).X - Toadocuoitongang) / So_thep_con_do

                    For STT1 = 2 To So_thep_con_do + 1
                        ReDim Preserve TDD(STT1)
                        TDD(STT1).X = TDD(STT1 - 1).X + KC_thep_ngang
                        TDD(STT1).Y = TDD(1).Y
                    Next

                    For dem = 1 To UBound(TDD)
                        MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(TDD(dem).X, TDD(dem).Y, 0), "BELVATRO-Thepchu", Dk4, La_ThepChu)
                    Next

                    MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
                    ReDim DataGridViewstr(2)
                    DataGridViewstr(0) = "1a"
                    DataGridViewstr(1) = "%%c" & Dk3
                    DataGridViewstr(2) = "a" & Dc3
                    MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 100, Y_mc + Cao_dai + 200, 0), "BELVATRO-KHT-L", 25, La_Block)

                    '''''''''''VE CHOT DOC     BELVATRO-KHT-L
                    ptDau = New Point3d(toadothepX + 100, Y_mc + Cao_dai - B, 0)
                    ptGiua = New Point3d(toadothepX + 100, Y_mc + Cao_dai + 200, 0)
                    ptCuoi = New Point3d(toadothepX - 100, Y_mc + Cao_dai + 200, 0)
                    MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

                    '''' ke text cot_Y
                    ReDim DataGridViewstr(2)
                    DataGridViewstr(0) = "2a"
                    DataGridViewstr(1) = "%%c" & Dk4
                    DataGridViewstr(2) = "a" & Dc4
                    MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(Toadocuoitongang + 200, Y_mc + Cao_dai + 200, 0), "BELVATRO-KHT", 25, La_Block)

                    ptDau = New Point3d(TDD(UBound(TDD)).X, TDD(UBound(TDD)).Y, 0)
                    ptGiua = New Point3d(TDD(UBound(TDD)).X, Y_mc + Cao_dai + 200, 0)
                    ptCuoi = New Point3d(TDD(UBound(TDD)).X + 200, Y_mc + Cao_dai + 200, 0)
                    MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)
                    ptDau = New Point3d(TDD(UBound(TDD) - 1).X, TDD(UBound(TDD)).Y, 0)
                    ptGiua = New Point3d(TDD(UBound(TDD) - 1).X + KC_thep_ngang, Y_mc + Cao_dai + 200, 0)
                    ptCuoi = New Point3d(TDD(UBound(TDD) - 1).X + 200 + KC_thep_ngang, Y_mc + Cao_dai + 200, 0)
                    MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)
                Else
                    MyLayer.SetLayer(La_ThepChu, La_ThepChu_mau, True)
                    acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + 100 + 50 + 40))
                    acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + 100 + 50))
                    acPoly_4d.Add(New Point2d(X_mc + B, Y_mc + Cao_dai - B - 20 - 20))
                    acPoly_4d.Add(New Point2d(X_mc + B + 20, Y_mc + Cao_dai - B - 20))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + Cao_dai - B - 20))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + Cao_dai - B - 20 - 20))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx, Y_mc + 100 + 50))
                    acPoly_4d.Add(New Point2d(X_mc - B + dcx - 20, Y_mc + 100 + 50 + 40))
                    numSegs = {2, 4}
                    MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 2, False)
                    acPoly_4d.Clear()

                    '' Lam Ve Cot va tinh chieu dai_thep_cot
                    Dim KC_thep_ngang, So_thep_con_do, Toadocuoitongang As Double
                    ReDim TDD(0)
                    ReDim Preserve TDD(1)
                    TDD(1).X = X_mc + B + 20
                    TDD(1).Y = Y_mc + Cao_dai - B
                    Toadocuoitongang = X_mc + dcx - B - 20
                    So_thep_con_do = Int(Math.Abs(TDD(1).X - Toadocuoitongang) / Dc4) + 1
                    KC_thep_ngang = Math.Abs(TDD(1).X - Toadocuoitongang) / So_thep_con_do

                    For STT1 = 2 To So_thep_con_do + 1
                        ReDim Preserve TDD(STT1)
                        TDD(STT1).X = TDD(STT1 - 1).X + KC_thep_ngang
                        TDD(STT1).Y = TDD(1).Y
                    Next

                    For dem = 1 To UBound(TDD)
                        MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(TDD(dem).X, TDD(dem).Y, 0), "BELVATRO-Thepchu", Dk4, La_ThepChu)
                    Next

                    MyLayer.SetLayer(La_Netmanh, La_Netmanh_mau, True)
                    ReDim DataGridViewstr(2)
                    DataGridViewstr(0) = "1a"
                    DataGridViewstr(1) = "%%c" & Dk3
                    DataGridViewstr(2) = "a" & Dc3
                    MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(toadothepX - 100, Y_mc + Cao_dai + 200, 0), "BELVATRO-KHT-L", 25, La_Block)

                    '''''''''''VE CHOT DOC     BELVATRO-KHT
                    ptDau = New Point3d(toadothepX + 100, Y_mc + Cao_dai - B - 20, 0)
                    ptGiua = New Point3d(toadothepX + 100, Y_mc + Cao_dai + 200, 0)
                    ptCuoi = New Point3d(toadothepX - 100, Y_mc + Cao_dai + 200, 0)
                    MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)

                    '' ke text cot_Y
                    ReDim DataGridViewstr(2)
                    DataGridViewstr(0) = "2a"
                    DataGridViewstr(1) = "%%c" & Dk4
                    DataGridViewstr(2) = "a" & Dc4
                    MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(Toadocuoitongang + 200, Y_mc + Cao_dai + 200, 0), "BELVATRO-KHT", 25, La_Block)

                    ptDau = New Point3d(TDD(UBound(TDD)).X, TDD(UBound(TDD)).Y, 0)
                    ptGiua = New Point3d(TDD(UBound(TDD)).X, Y_mc + Cao_dai + 200, 0)
                    ptCuoi = New Point3d(TDD(UBound(TDD)).X + 200, Y_mc + Cao_dai + 200, 0)
                    MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)

                    ptDau = New Point3d(TDD(UBound(TDD) - 1).X, TDD(UBound(TDD)).Y, 0)
                    ptGiua = New Point3d(TDD(UBound(TDD) - 1).X + KC_thep_ngang, Y_mc + Cao_dai + 200, 0)
                    ptCuoi = New Point3d(TDD(UBound(TDD) - 1).X + 200 + KC_thep_ngang, Y_mc + Cao_dai + 200, 0)
                    MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)
                End If
            End If

            'Ke thep goc
            If CB_TGia.Checked Then
                db = Cao_dai - 100
                So_cai = Math.Round(db / CDbl(KCG.Text) + 1)
                KC_thep_goc = db / So_cai
                dinhvicaott = Y_mc + 100 + KC_thep_goc
                For STT = 1 To So_cai - 1
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(X_mc + B + 20, dinhvicaott, 0), "BELVATRO-Thepchu", Dk_G, La_ThepChu)
                    MyEntity.ChenBL(BlockTable, False, DataGridViewstr, New Point3d(X_mc + dcx - B - 20, dinhvicaott, 0), "BELVATRO-Thepchu", Dk_G, La_ThepChu)
                    dinhvicaott = dinhvicaott + KC_thep_goc
                Next

                ' ''''''''''VE CHOT DOC
                ReDim DataGridViewstr(2)
                ' With a single pair, the label shows only the diameter; otherwise it adds the
                ' spacing text from KCG exactly as typed.
                If So_cai - 1 = 1 Then
                    DataGridViewstr(0) = "G"
                    DataGridViewstr(1) = "%%c" & Dk_G
                    DataGridViewstr(2) = ""
                Else
                    DataGridViewstr(0) = "G"
                    DataGridViewstr(1) = "%%c" & Dk_G
                    DataGridViewstr(2) = "a" & KCG.Text
                End If
                ' After the loop, dinhvicaott is one pitch past the last pair (1000 above the base
                ' in the example), so one pitch is taken back to put the label and its leader on
                ' the top pair at 850.
                dinhvicaott = dinhvicaott - KC_thep_goc
                MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(X_mc + dcx + 200, dinhvicaott, 0), "BELVATRO-KHT", 25, La_Block)
                ptDau = New Point3d(X_mc + dcx - B - 20, dinhvicaott, 0)
                ptGiua = New Point3d(X_mc + dcx + 100, dinhvicaott, 0)
                ptCuoi = New Point3d(X_mc + dcx + 200, dinhvicaott, 0)
                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_Origin", 0.04)
            End If

            'Ke thep Chu nhat
            If CB_TCT.Checked Then
                If dcx > 600 Then
                    MyLayer.SetLayer("TT-Stirrup", 3, True, "Continuous")
                    So_cai_ct = Math.Round(dcx / Kc_CT, 0)
                    If dcx < 1200 Then
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2 + 200 - 40, Y_mc + Cao_dai - B - 40 - 20))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2 + 200, Y_mc + Cao_dai - B - 40))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2 + 20, Y_mc + Cao_dai - B - 40))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2, Y_mc + Cao_dai - B - 40 - 20))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2, Y_mc + 100 + 40 + 20))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2 + 20, Y_mc + 100 + 40))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2 + 200, Y_mc + 100 + 40))
                        acPoly_4d.Add(New Point2d(X_mc + dcx / 2 + 200 - 40, Y_mc + 100 + 40 + 20))
                        numSegs = {2, 4}
                        MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 1, False)
                        acPoly_4d.Clear()
                        ' ''''''''''''''''''''Ve text Ct
                        ReDim DataGridViewstr(2)
                        DataGridViewstr(0) = "CT"
                        DataGridViewstr(1) = "%%c" & Dk_CT
                        DataGridViewstr(2) = "a" & Kc_CT
                        MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(X_mc + dcx + 200, Y_mc + 250, 0), "BELVATRO-KHT", 25, La_Block)

                        ptDau = New Point3d(X_mc + dcx / 2, Y_mc + 250, 0)
                        ptGiua = New Point3d(X_mc + dcx, Y_mc + 250, 0)
                        ptCuoi = New Point3d(X_mc + dcx + 200, Y_mc + 250, 0)
                        MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)
                    Else
                        ' With dcx 2000, B 30 and Kc_CT 300, So_thanh_ct is Math.Round(6.67) + 1 =
                        ' 8, and the pitch is (2000 - 60 - 40) / 8 = 237.5. The loop draws 7
                        ' stirrups starting one pitch in, at X 287.5, 525 and so on up to 1712.5,
                        ' with the seventh mirrored.
                        So_thanh_ct = Math.Round(dcx / Kc_CT) + 1
                        Ketien = (dcx - 2 * B - 40) / So_thanh_ct
                        VT_X_Ct = X_mc + B + 20 + Ketien
                        For STT = 1 To So_thanh_ct - 1
                            ' The last stirrup differs in its -200 hook direction and in passing 2
                            ' instead of 1 to AddPolyLinearcN. Every stirrup also gets a leader at
                            ' 250 above the base, out to the label at dcx + 200.
                            If STT = So_thanh_ct - 1 Then
                                acPoly_4d.Add(New Point2d(VT_X_Ct - 200 + 40, Y_mc + Cao_dai - B - 40 - 20))
                                acPoly_4d.Add(New Point2d(VT_X_Ct - 200, Y_mc + Cao_dai - B - 40))
                                acPoly_4d.Add(New Point2d(VT_X_Ct - 20, Y_mc + Cao_dai - B - 40))
                                acPoly_4d.Add(New Point2d(VT_X_Ct, Y_mc + Cao_dai - B - 40 - 20))
                                acPoly_4d.Add(New Point2d(VT_X_Ct, Y_mc + 100 + 70 + 20))
                                acPoly_4d.Add(New Point2d(VT_X_Ct - 20, Y_mc + 100 + 70))
                                acPoly_4d.Add(New Point2d(VT_X_Ct - 200, Y_mc + 100 + 70))
                                acPoly_4d.Add(New Point2d(VT_X_Ct - 200 + 40, Y_mc + 100 + 70 + 20))
                                numSegs = {2, 4}
                                MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 2, False)
                                acPoly_4d.Clear()

                                ptDau = New Point3d(VT_X_Ct, Y_mc + 250, 0)
                                ptGiua = New Point3d(X_mc + dcx, Y_mc + 250, 0)
                                ptCuoi = New Point3d(X_mc + dcx + 200, Y_mc + 250, 0)
                                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)
                                VT_X_Ct = VT_X_Ct + Ketien
                            Else
                                acPoly_4d.Add(New Point2d(VT_X_Ct + 200 - 40, Y_mc + Cao_dai - B - 40 - 20))
                                acPoly_4d.Add(New Point2d(VT_X_Ct + 200, Y_mc + Cao_dai - B - 40))
                                acPoly_4d.Add(New Point2d(VT_X_Ct + 20, Y_mc + Cao_dai - B - 40))
                                acPoly_4d.Add(New Point2d(VT_X_Ct, Y_mc + Cao_dai - B - 40 - 20))
                                acPoly_4d.Add(New Point2d(VT_X_Ct, Y_mc + 100 + 70 + 20))
                                acPoly_4d.Add(New Point2d(VT_X_Ct + 20, Y_mc + 100 + 70))
                                acPoly_4d.Add(New Point2d(VT_X_Ct + 200, Y_mc + 100 + 70))
                                acPoly_4d.Add(New Point2d(VT_X_Ct + 200 - 40, Y_mc + 100 + 70 + 20))
                                numSegs = {2, 4}
                                MyEntity.AddPolyLinearcN(BlockTable, acPoly_4d, numSegs, 1, False)
                                acPoly_4d.Clear()
                                ptDau = New Point3d(VT_X_Ct, Y_mc + 250, 0)
                                ptGiua = New Point3d(X_mc + dcx, Y_mc + 250, 0)
                                ptCuoi = New Point3d(X_mc + dcx + 200, Y_mc + 250, 0)
                                MyEntity.ChenLeader(BlockTable, ptDau, ptGiua, ptCuoi, "_ARCHTICK", 25)
                                VT_X_Ct = VT_X_Ct + Ketien
                            End If
                        Next
                        ReDim DataGridViewstr(2)
                        DataGridViewstr(0) = "CT"
                        DataGridViewstr(1) = "%%c" & Dk_CT
                        DataGridViewstr(2) = "a" & Kc_CT
                        MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(X_mc + dcx + 200, Y_mc + 250, 0), "BELVATRO-KHT", 25, La_Block)
                    End If
                End If
            End If

            'Ke thep cot
            MyLayer.SetLayer(La_dim, La_dim_mau, True)
            ' The column height for the column bars and the section dimensions is the absolute
            ' level difference times 1000, so the order of the two level boxes does not matter
            ' here.
            TyLe = 500
            Chieu_cao_cot = Math.Abs(CDbl(Te_matdai.Text) - CDbl(Te_nennha.Text)) * 1000
            ' Only the exact text "Sole" passes True to vethepcocot. The other arguments are the
            ' same in both calls: the left face of the column, the floor level in the section, the
            ' cap-plus-column height, the column height, the width, TyLe 500, 150 and B.
            If CB_Chocot.Text = "Sole" Then
                vethepcocot(toadothepX + tam_cot_X - Bcot / 2, Y_mc + Cao_dai + Chieu_cao_cot, Chieu_cao_cot + Cao_dai, Chieu_cao_cot, Bcot, TyLe, True, 150, B)
            Else
                vethepcocot(toadothepX + tam_cot_X - Bcot / 2, Y_mc + Cao_dai + Chieu_cao_cot, Chieu_cao_cot + Cao_dai, Chieu_cao_cot, Bcot, TyLe, False, 150, B)
            End If

            '' Ve Kich thuoc mat cat
            MyLayer.SetLayer(La_dim, La_dim_mau, True)
            ' The section dimensions are, on the left, the 100 lean layer, the cap depth and the
            ' column height; and below the base, 350 down, the two 100 overhangs and the cap
            ' width.
            MyEntity.AddDimRotated(BlockTable, New Point3d(X_mc - 300, Y_mc, 0), New Point3d(X_mc - 300, Y_mc - 100, 0), MyFunction.Ehuong.Trai, 150, Nothing)
            MyEntity.AddDimRotated(BlockTable, New Point3d(X_mc - 300, Y_mc, 0), New Point3d(X_mc - 300, Y_mc + Cao_dai, 0), MyFunction.Ehuong.Trai, 150, Nothing)
            MyEntity.AddDimRotated(BlockTable, New Point3d(X_mc - 300, Y_mc + Cao_dai, 0), New Point3d(X_mc - 300, Y_mc + Cao_dai + Chieu_cao_cot, 0), MyFunction.Ehuong.Trai, 150, Nothing)
            MyEntity.AddDimRotated(BlockTable, New Point3d(X_mc, Y_mc - 350, 0), New Point3d(X_mc - 100, Y_mc - 350, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
            MyEntity.AddDimRotated(BlockTable, New Point3d(X_mc, Y_mc - 350, 0), New Point3d(X_mc + dcx, Y_mc - 350, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
            MyEntity.AddDimRotated(BlockTable, New Point3d(X_mc + dcx, Y_mc - 350, 0), New Point3d(X_mc + dcx + 100, Y_mc - 350, 0), MyFunction.Ehuong.Duoi, 150, Nothing)

            ' The second stage ends here. Level symbols, titles and the schedule are added after a
            ' new block table record is opened.
            acTrans_close()
            Dim BlongTable2 As BlockTableRecord = BlockTable_open()
            ''''''''''''Nen nha, mat dai
            ReDim DataGridViewstr(0)
            ' The level symbols show the two level texts exactly as typed, 500 left of the
            ' section, at the floor level and at the cap top. Dashed CENTER lines mark both levels
            ' from X - 300 across the cap.
            DataGridViewstr(0) = Te_nennha.Text
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(X_mc - 500, Y_mc + Cao_dai + Chieu_cao_cot, 0), "TT-Level Symbol-L", 25, La_Block)
            ReDim DataGridViewstr(0)
            DataGridViewstr(0) = Te_matdai.Text
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(X_mc - 500, Y_mc + Cao_dai, 0), "TT-Level Symbol-L", 25, La_Block)
            MyEntity.AddLineWithlayer(BlockTable, New Point3d(X_mc - 300, Y_mc + Cao_dai, 0), New Point3d(X_mc + dcx, Y_mc + Cao_dai, 0), La_Netmanh & "-Hidden", 67, "CENTER", 5)
            MyEntity.AddLineWithlayer(BlockTable, New Point3d(X_mc - 300, Y_mc + Cao_dai + Chieu_cao_cot, 0), New Point3d(X_mc + dcx, Y_mc + Cao_dai + Chieu_cao_cot, 0), La_Netmanh & "-Hidden", 67, "CENTER", 5)
            ' The cap title goes 500 above the plan, centred on its width, with the cap name
            ' underlined through %%U and the quantity text as the second entry. The section title
            ' is centred 800 below the plan origin.
            Dinh_Vi_X = toadothepX + dcx / 2
            Dinh_Vi_Y = toadotheoY + dcy + 500
            ReDim DataGridViewstr(1)
            DataGridViewstr(0) = "%%U" & "ĐÀI CỌC " & Te_Tendai.Text
            DataGridViewstr(1) = "(Sl= " & Te_SL.Text & ")"
            Vitri_tieude = New Point3d(Dinh_Vi_X, Dinh_Vi_Y, 0)
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, Vitri_tieude, "00.TT-Title", 25, La_Block)

            Dinh_Vi_X = toadothepX + dcx / 2
            Dinh_Vi_Y = toadotheoY - 800
            ReDim DataGridViewstr(1)
            DataGridViewstr(0) = "%%U" & "MẶT CẮT 1-1"
            MyEntity.ChenBL(BlockTable, True, DataGridViewstr, New Point3d(Dinh_Vi_X, Dinh_Vi_Y, 0), "00.TT-Title", 25, La_Block)

            ' sobo is the truncated quantity from Te_SL and becomes the set count on every
            ' schedule row.
            sobo = Int(Te_SL.Text)

            'Thống kê cốt thép
            DataGridView2.Rows.Clear()
            ' Bottom bars use the inner length between covers, with 300 hooks, and the count is
            ' the crossing span over the spacing, truncated, plus one. With dcx 2000, dcy 1500, B
            ' 30 and Dc1 200, bar 1 is 1940 long, and there are Int(1440 / 200) + 1 = 8 bars.
            DataGridView2.Rows.Add("1", dcx - B * 2, 300, 300, 0, Dk1, Int((dcy - 2 * B) / Dc1) + 1, sobo, 2)
            DataGridView2.Rows.Add("2", dcy - B * 2, 300, 300, 0, Dk2, Int((dcx - 2 * B) / Dc2) + 1, sobo, 2)

            If Cb_Top.Checked Then
                ' Top bars use the cap depth minus the 100 lean layer and twice B for each hook
                ' length; Cao_dai 1000 with B 30 gives 840.
                DataGridView2.Rows.Add("1a", dcx - B * 2, Cao_dai - 100 - 2 * B, Cao_dai - 100 - 2 * B, 0, Dk3, Int((dcy - 2 * B) / Dc3) + 1, sobo, 2)
                DataGridView2.Rows.Add("2a", dcy - B * 2, Cao_dai - 100 - 2 * B, Cao_dai - 100 - 2 * B, 0, Dk4, Int((dcx - 2 * B) / Dc4) + 1, sobo, 2)
            End If

            If CB_TGia.Checked Then
                ' The G length is the inner perimeter plus twice LNeo times the G diameter. For a
                ' 2000 by 1500 cap with B 30, LNeo 40 and Dk_G 12, that is 3880 + 2880 + 960 =
                ' 7720. Its count, So_cai - 1, is the number of pairs placed in the section, which
                ' the CB_TGia block above computes.
                DataGridView2.Rows.Add("G", (dcx - B * 2) * 2 + (dcy - B * 2) * 2 + LNeo * Dk_G * 2, 0, 0, 0, Dk_G, So_cai - 1, sobo, 1)
            End If

            If CB_TCT.Checked Then
                ' The stirrup body is the inner height less the four bar sizes. The count is a
                ' grid over the plan: dcx 2000, dcy 1500 and Kc_CT 300 give (6 - 1) * (5 - 1) =
                ' 20.
                DataGridView2.Rows.Add("CT", Cao_dai - 100 - 2 * B - Dk1 - Dk3 - Dk2 - Dk4, 200, 200, 0, Dk_CT, (Int(dcx / Kc_CT) - 1) * (Int(dcy / Kc_CT) - 1), sobo, 2)
            End If

            ' The schedule is centred 2125 left of the section's mid-width and 1500 below the
            ' section base. The title block takes the first place, the data starts 500 lower, and
            ' each row steps down 250.
            Bl = X_mc + dcx / 2 - 2125
            Bs = Y_mc - 1500

            DataGridViewstr(0) = "%%UBẢNG THỐNG KÊ CỐT THÉP"
            MyEntity.ChenBL(BlongTable, True, DataGridViewstr, New Point3d(Bl, Bs, 0), "TKT_TD", 25, La_Block)
            Bs = Bs - 500
            ' Each DataGridView2 row is read back into the length, hook, extra, type, count, set
            ' and diameter values and passed to MyTKT.Function_SUATK with the row's mark and the
            ' current position. The last grid row is skipped, as in the other loops.
            For dong = 0 To DataGridView2.RowCount - 2
                Vitri = New Point3d(Bl, Bs, 0)
                L_thanh = DataGridView2.Rows(dong).Cells(1).Value
                L_moc1 = DataGridView2.Rows(dong).Cells(2).Value
                L_moc2 = DataGridView2.Rows(dong).Cells(3).Value
                L_them = DataGridView2.Rows(dong).Cells(4).Value
                L_khac = 0
                Loai = DataGridView2.Rows(dong).Cells(8).Value
                SoThanh = DataGridView2.Rows(dong).Cells(6).Value
                SoBo_dong = DataGridView2.Rows(dong).Cells(7).Value
                Dk_row = DataGridView2.Rows(dong).Cells(5).Value
                MyTKT.Function_SUATK(BlongTable, Loai, CStr(DataGridView2.Rows(dong).Cells(0).Value), L_thanh, L_moc1, L_moc2, Dk_row, SoThanh, SoBo_dong, L_them, L_khac, Vitri, 25)
                Bs = Bs - 250
            Next

            MyLayer.SetLayer(La_Block, La_Block_mau, True)
            MyEntity.AddlineN(New Point3d(Bl, Bs, 0), New Point3d(Bl + 250, Bs, 0))
            ' The cap name is placed as vertical text beside the table rows. Its centre height is
            ' Bs plus (RowCount - 1) * 250 / 2, the middle of the rows above Bs; with four data
            ' rows and the entry row, that is Bs + 500.
            acText = MyEntity.AddText(BlongTable2, New Point3d(Bl + 200, Bs + ((DataGridView2.RowCount - 1) * 10 * 25) / 2, 0), "%%U" & Te_Tendai.Text, 75)
            acText.Layer = "0"

            Try
                ' If looking up the named bold style throws, the text falls back to style "0".
                acText.TextStyle = MyTextStyle.GetId("0. TT-Arial-B")
            Catch ex As Exception
                acText.TextStyle = MyTextStyle.GetId("0")
            End Try

            acText.WidthFactor = 0.8
            acText.ColorIndex = 3
            ' 1.570796 radians is a quarter turn, so the text reads upward. With middle-centre
            ' justification, the AlignmentPoint set below decides where the text lands.
            acText.Rotation = 1.570796
            acText.VerticalMode = TextVerticalMode.TextVerticalMid
            acText.HorizontalMode = TextHorizontalMode.TextCenter

            acText.AlignmentPoint = New Point3d(Bl + 125, Bs + ((DataGridView2.RowCount - 1) * 10 * 25) / 2, 0)

        Finally
            ' This runs on every exit from the Try, including the exit after a pick at the origin
            ' and any exception, so acTrans_close is called and the lock is disposed even when
            ' drawing stops early.
            acTrans_close()
            If (Not Lock Is Nothing) Then Lock.Dispose()
        End Try
        ' The message is written only after a normal finish; the exit after a pick at the origin
        ' and any exception leave before reaching it.
        acEd.WriteMessage(vbLf & "BELVATRO-Tran Van Binh: Thanks for using ^^" & vbLf)

    End Sub

End Class
