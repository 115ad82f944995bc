' Draws an AutoCAD cross-section of a footing from the values on this form, with its outline,
' blinding hatch, stirrups, bars, labels, leaders and dimensions, then a bar schedule for each
' footing row in DataGridView1. One method does all of this in a fixed order: convert the inputs,
' lock the document, pick the reference point, draw the section, close with acTrans_close, then
' call BlockTable_open again for the schedule. All section geometry is an offset from the picked
' point (BC, BCXN), with BC as the left edge of the base slab and BCXN as the top level. The TDT
' and TDD arrays, declared outside this method, hold bar positions and are rebuilt before each row
' of bars. DataGridView2 is a scratch table that is refilled for each footing and read back to
' draw that footing's schedule rows.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry   'Point3d
Imports Autodesk.AutoCAD.ApplicationServices 'DocumentLock
Imports Autodesk.AutoCAD.EditorInput
Partial Public Class Frm_MongBang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the footing section at a picked point, then one schedule block per row of
    ''' DataGridView1. The text boxes are converted before the Try, so non-numeric text there throws
    ''' to the caller; any later exception is reported on the command line and the command ends.
    ''' </summary>
    Sub VEMONGBANGGOP()
        ' The drawing code gives these inputs their roles: BCDB is the stem width, BC1 and BC2 are
        ' the slab widths left and right of the stem, H1 is the full height from the top level
        ' down, H11 is the slab edge thickness, H111 is the haunch rise, and a is the cover used
        ' to inset every bar.
        Dim BCDB As Double = TB_berongB.Text
        Dim BC1 As Double = TB_berongB1.Text
        Dim BC2 As Double = TB_berongb2.Text
        Dim C3, C4, D1, K1, K2 As Double
        Dim H1 As Double = TB_ChieucaoH.Text
        Dim H11 As Double = TB_ChieucaoH1.Text
        Dim H111 As Double = TB_ChieucaoH2.Text
        Dim S1, S2, a As Double
        Dim SLD1 As Double = TB_SLDM1.Text
        ' Combo box Text goes through the same implicit Double conversion, so an empty selection
        ' fails here just as a bad text box entry does.
        C3 = CB_DKDM1.Text
        Dim SLD2 As Double = TB_SLDM2.Text
        C4 = CB_DKDM2.Text
        D1 = TB_DAID1.Text
        S1 = CB_KCDAID1.Text
        K1 = CB_DK3.Text
        S2 = TB_KC3.Text
        K2 = CB_DK4.Text
        Dim S3 As Double = TB_KC4.Text
        Dim SLT As Double = TB_THEPGIA.Text
        Dim DKT As Double = CB_THEPGIA.Text
        Dim PE1 As Double = CB_DAIGIA.Text
        Dim PE2 As Double = TB_KCDAIGIA.Text
        a = TB_abaove.Text
        Dim Dim1, Dim2 As RotatedDimension
        Dim p1, p2, p15 As Point3d
        Dim kq1 As ObjectId
        Dim ObjId As ObjectId
        Dim diem, hang As Integer
        Dim K As Double
        Dim PP1, PP2 As Point2dCollection
        Dim ObjIDs As ObjectIdCollection
        Dim xy() As Integer
        Dim P22, P23, P24, P25 As Point3d
        Dim SERVICE As BlockTableRecord
        Dim BCXN, SLH_ As Double
        Dim donvi As Integer
        Dim MS As String
        Dim Dbtext As DBText
        Dim x As Double
        Dim x2 As Double
        Dim x33 As Double
        Dim x5 As Double
        Dim BCHT_D2, BCHT_D3 As Double
        Dim BCD, BCN, Dong_duoi, SLT_D2, Noidat, DKT1 As Double
        Dim SLT1, SLU1, LOAITHEP As Integer
        Dim p34, p35, p36 As Point3d
        Dim Khoang1 As Double
        Dim BC, y33, y42 As Double
        Dim Toado As Point3d
        Dim diem41, diem1_, diem2_, diem3_, diem4 As Point3d
        Dim ntTK As DocumentLock
        Dim Block As BlockTableRecord
        Dim str() As String
        Try
            ' The lock is held for the whole section and schedule and is released in the inner
            ' Finally, before the outer Catch reports any error.
            ntTK = acDoc.LockDocument
            Try
                Block = BlockTable_open()
                'Vẽ Block template
                Call LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")


                Dim KHH = "Hãy chọn điểm vẽ móng"
                Dim STATS As PromptStatus = -1

                ' STATS is passed in but never read afterwards. A result exactly at the origin is
                ' the only thing that stops the command, so a real pick at (0,0) ends it too. Exit
                ' Sub still runs both Finally blocks.
                diem41 = GetPoint3d(KHH, STATS)
                If diem41.X = 0 And diem41.Y = 0 Then Exit Sub
                '----------------------------------Hiển thị thông tin móng

                BC = diem41.X
                BCXN = diem41.Y
                ' x is the horizontal centre of the stem. The footing titles and the schedule are
                ' both placed relative to it.
                x = BC + BC1 + BCDB / 2
                ' Titles stack upward, 350 apart, with the last one 400 above the picked level.
                ' For example, RowCount 4 gives y33 = BCXN + 1100, so the titles sit at +1100,
                ' +750 and +400.
                y33 = BCXN + 400 + 350 * (DataGridView1.RowCount - 2)

                ' The bound RowCount - 2 leaves out the grid's final row. The same bound is used
                ' again when the schedule is drawn.
                For donvi = 0 To DataGridView1.RowCount - 2
                    ' %%U is the AutoCAD text code for underline. The two strings fill the title
                    ' block's two attributes in order.
                    MS = "%%UMÓNG " & UCase(DataGridView1.Rows(donvi).Cells(0).Value)
                    Dim Chuoi1 As String = "(L=" & DataGridView1.Rows(donvi).Cells(1).Value & "; SL=" & DataGridView1.Rows(donvi).Cells(2).Value & ")"
                    ReDim str(1)
                    str(0) = MS
                    str(1) = Chuoi1
                    p1 = New Point3d(x, y33, 0)
                    ChenBL(Block, True, str, p1, "00.TT-Title", 25, La_Block)
                    y33 -= 350
                Next
                SetLayer3(La_Hatch, La_Hatch_mau, True)
                ' The blinding strip is 100 thick under the footing bottom (BCXN - H1) and sticks
                ' out 100 past each slab end. Its closed polyline is the boundary passed to
                ' AddHatch.
                PP1 = New Point2dCollection
                PP1.Add(New Point2d(BC - 100, BCXN - H1))
                PP1.Add(New Point2d(BC + BC1 + BCDB + BC2 + 100, BCXN - H1))
                PP1.Add(New Point2d(BC + BC1 + BCDB + BC2 + 100, BCXN - H1 - 100))
                PP1.Add(New Point2d(BC - 100, BCXN - H1 - 100))
                ObjId = AddPolyLine(Block, PP1, True)
                Dim arId1 As ObjectId() = New ObjectId() {ObjId}
                ObjIDs = New ObjectIdCollection(arId1)
                'Vẽ lát cắt
                AddHatch(Block, ObjIDs, "BT-LOT", 10)
                PP1.Clear()
                'Vẽ mặt cắt nền thay
                SetLayer(La_NetThay, La_NetThay_mau, True)
                ' The closed outline runs from the bottom-left corner up the slab edge (H11),
                ' along the haunch (rising H111 over BC1), up the stem face to BCXN, across the
                ' stem, and back down the mirrored right side. For example, with H1 = 700, H11 =
                ' 300 and H111 = 100, the edges are 300 tall, the haunch tops out at 400 and the
                ' stem reaches 700.
                PP1.Add(New Point2d(BC, BCXN - H1))
                PP1.Add(New Point2d(BC, BCXN - H1 + H11))
                PP1.Add(New Point2d(BC + BC1, BCXN - H1 + H11 + H111))
                PP1.Add(New Point2d(BC + BC1, BCXN))
                PP1.Add(New Point2d(BC + BC1 + BCDB, BCXN))
                PP1.Add(New Point2d(BC + BC1 + BCDB, BCXN - H1 + H11 + H111))
                PP1.Add(New Point2d(BC + BC1 + BCDB + BC2, BCXN - H1 + H11))
                PP1.Add(New Point2d(BC + BC1 + BCDB + BC2, BCXN - H1))
                AddPolyLine(Block, PP1, True)
                PP1.Clear()
                '-----------------------------------------------------------------------------------
                SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                ' Vẽ Thép đai móng chạy theo chu vi
                x2 = BC + BC1 + a
                ' The stirrup rectangle is inset by a from both stem faces, from the top and from
                ' the footing bottom. x2 - a + BCDB - a is the right inner face, and y42 + a - H1
                ' + a is BCXN - H1 + a. Each corner is cut by a 20 by 20 chamfer pair of vertices.
                y42 = BCXN - a
                PP2 = New Point2dCollection
                PP2.Add(New Point2d(x2, y42 - 20))
                PP2.Add(New Point2d(x2 + 20, y42))
                PP2.Add(New Point2d(x2 - a + BCDB - a - 20, y42))
                PP2.Add(New Point2d(x2 - a + BCDB - a, y42 - 20))
                PP2.Add(New Point2d(x2 - a + BCDB - a, y42 + a - H1 + a + 20))
                PP2.Add(New Point2d(x2 - a + BCDB - a - 20, y42 + a - H1 + a))
                PP2.Add(New Point2d(x2 + 20, y42 + a - H1 + a))
                PP2.Add(New Point2d(x2, y42 + a - H1 + a + 20))
                ' These indexes are the first vertex of each chamfer pair: 0-1 top left, 2-3 top
                ' right, 4-5 bottom right, 6-7 bottom left. The closing segment 7-0 forms the left
                ' side.
                xy = {0, 2, 4, 6}
                kq1 = AddPolyLinearcN(Block, PP2, xy, 2, True)

                ' Index 0 gives a U-shaped bar along the slab, legs rising to H11 - a, with corner
                ' pairs starting at vertices 1 and 3. Any other index gives a single straight line
                ' at the bottom cover. Schedule row 3 tests the same index to choose its shape
                ' values.
                If CB_Thepso3.SelectedIndex = 0 Then 'Vẽ thép đai chạy theo chu vi (Nếu có lựa chọn thép sợi) h11-2a
                    PP1.Add(New Point2d(BC + a, BCXN - H1 + H11 - a))
                    PP1.Add(New Point2d(BC + a, BCXN - H1 + a + 20))
                    PP1.Add(New Point2d(BC + a + 20, BCXN - H1 + a))
                    PP1.Add(New Point2d(BC + BC1 + BCDB + BC2 - a - 20, BCXN - H1 + a))
                    PP1.Add(New Point2d(BC + BC1 + BCDB + BC2 - a, BCXN - H1 + a + 20))
                    PP1.Add(New Point2d(BC + BC1 + BCDB + BC2 - a, BCXN - H1 + H11 - a))
                    xy = {1, 3}
                    kq1 = AddPolyLinearcN(Block, PP1, xy, 1, False)
                    PP1.Clear()
                Else
                    ' Vẽ thép đai chạy dọc (nếu chọn thép sợi) h-2a
                    PP1.Add(New Point2d(BC + a, BCXN - H1 + a))
                    PP1.Add(New Point2d(BC + BC1 + BCDB + BC2 - a, BCXN - H1 + a))
                    AddPolyLine(Block, PP1, True)
                    PP1.Clear()
                End If
                '---------------------------------------------------------------------------------
                SetLayer3(La_ThepChu, La_ThepChu_mau, True)
                ' Vẽ thép chủ thân móng
                ReDim TDT(0)
                ' Index 0 is never used. TDT(1) is the top-right inner bar and TDT(2) the top-left
                ' inner bar, each 20 inside the stirrup corner. Any extra bars are added from
                ' TDT(2) toward TDT(1).
                ReDim Preserve TDT(1)
                TDT(1).X = BC + BC1 + BCDB - a - 20
                TDT(1).Y = BCXN - a - 20

                ReDim Preserve TDT(2)
                TDT(2).X = BC + BC1 + a + 20
                TDT(2).Y = BCXN - a - 20

                If SLD1 > 2 Then
                    ' The span is split into SLD1 - 1 gaps. For example, BCDB = 300, a = 30 and
                    ' SLD1 = 4 give a 200 span and about 66.67 per gap. Bars 3 and 4 then land at
                    ' 66.67 and 133.33 past TDT(2), and the final gap ends at TDT(1). With SLD1 of
                    ' 2 or less only the two corner bars are drawn, although the label still shows
                    ' SLD1.
                    Khoang1 = (TDT(1).X - TDT(2).X) / (SLD1 - 1)
                    For K = 3 To SLD1
                        ReDim Preserve TDT(K)
                        TDT(K).X = TDT(K - 1).X + Khoang1
                        TDT(K).Y = TDT(1).Y
                    Next K
                End If

                ' The bar block is scaled by the diameter C3, so bar size in the drawing follows
                ' the chosen diameter.
                For diem = 1 To UBound(TDT)
                    P23 = New Point3d(TDT(diem).X, TDT(diem).Y, 0)
                    ChenBL(Block, False, str, P23, "BELVATRO-Thepchu", C3, La_ThepChu)
                Next
                '--------------------------------Vẽ thép ngắn dưới
                ReDim TDD(0)
                ' The bottom bars repeat the top-bar layout at BCXN - H1 + a + 20, using SLD2 and
                ' diameter C4.
                ReDim Preserve TDD(1)
                TDD(1).X = BC + BC1 + BCDB - a - 20
                TDD(1).Y = BCXN - H1 + a + 20
                ReDim Preserve TDD(2)
                TDD(2).X = BC + BC1 + a + 20
                TDD(2).Y = BCXN - H1 + a + 20

                If SLD2 > 2 Then
                    Khoang1 = (TDD(1).X - TDD(2).X) / (SLD2 - 1)
                    For K = 3 To SLD2
                        ReDim Preserve TDD(K)
                        TDD(K).X = TDD(K - 1).X + Khoang1
                        TDD(K).Y = TDD(1).Y
                    Next K
                End If
                For diem = 1 To UBound(TDD)
                    P24 = New Point3d(TDD(diem).X, TDD(diem).Y, 0)
                    ChenBL(Block, False, str, P24, "BELVATRO-Thepchu", C4, La_ThepChu)
                Next
                '---------------------------------------------------------------
                ' Vẽ thép ngắn trên cùng
                ReDim TDD(0)
                ' The left slab bars run from TDD(2) near the left slab end. TDD(1) sits BC1 to
                ' its right, at the stem's left stirrup, and is only the span end-point; it is
                ' never drawn.
                ReDim Preserve TDD(1)
                TDD(1).X = BC + a + BC1 + 20
                TDD(1).Y = BCXN - H1 + a + 20
                ReDim Preserve TDD(2)
                TDD(2).X = BC + a + 20
                TDD(2).Y = BCXN - H1 + a + 20

                ' Math.Round defaults to rounding halves to even. For example, BC1 = 600 and S3 =
                ' 200 give 4 bars 150 apart, while BC1 = 700 gives 4.5, which rounds to 4. The
                ' span BC1 is split into BCHT_D2 gaps, so the last drawn bar stops one gap short
                ' of TDD(1).
                BCHT_D2 = Math.Round(BC1 / S3 + 1, 0)
                If BCHT_D2 >= 2 Then
                    Khoang1 = (TDD(1).X - TDD(2).X) / BCHT_D2
                    For K = 3 To BCHT_D2 + 1
                        ReDim Preserve TDD(K)
                        TDD(K).X = TDD(K - 1).X + Khoang1
                        TDD(K).Y = TDD(1).Y
                    Next K
                End If
                ' BCHT_D2 is reset to 0 when there is no left slab, because schedule row 4 counts
                ' it as drawn bars.
                If BC1 = 0 Then
                    BCHT_D2 = 0
                Else
                    For diem = 2 To UBound(TDD)
                        P25 = New Point3d(TDD(diem).X, TDD(diem).Y, 0)
                        ChenBL(Block, False, str, P25, "BELVATRO-Thepchu", K2 * 1.5, La_ThepChu)
                    Next
                End If
                '---------------------------------------------------------------
                ' Vẽ thép ngắn bên cạnh 
                ReDim TDD(0)
                ' For the right slab, TDD(1) is at the stem's right stirrup and TDD(2) is at the
                ' outer slab end, BC2 farther right.
                ReDim Preserve TDD(1)
                TDD(1).X = BC + BC1 + BCDB - a - 20
                TDD(1).Y = BCXN - H1 + a + 20
                ReDim Preserve TDD(2)
                TDD(2).X = BC + BC1 + BCDB + BC2 - a - 20
                TDD(2).Y = BCXN - H1 + a + 20

                ' Here the rounding happens before the + 1, unlike the left slab. BC2/S3 = 2.5
                ' gives 3 bars, where the left-slab formula would give 4.
                BCHT_D3 = Math.Round(BC2 / S3, 0) + 1
                If BCHT_D3 >= 2 Then
                    ' TDD(1).X is less than TDD(2).X, so Khoang1 is negative and the bars step
                    ' left from the slab end. For example, BC2 = 600 and S3 = 200 give a spacing
                    ' of -150 and four drawn bars at 0, -150, -300 and -450.
                    Khoang1 = (TDD(1).X - TDD(2).X) / BCHT_D3
                    For K = 3 To BCHT_D3 + 1
                        ReDim Preserve TDD(K)
                        TDD(K).X = TDD(K - 1).X + Khoang1
                        TDD(K).Y = TDD(1).Y
                    Next K
                End If


                ' As with the left slab, BCHT_D3 is zeroed when the right slab is absent, so it
                ' counts only bars actually drawn.
                If BC2 > 0 Then
                    For diem = 2 To UBound(TDD)
                        P25 = New Point3d(TDD(diem).X, TDD(diem).Y, 0)
                        ChenBL(Block, False, str, P25, "BELVATRO-Thepchu", K2 * 1.5, La_ThepChu)
                    Next
                Else : BCHT_D3 = 0
                End If

                ' The dimension layer and style are set again before the dimensions are drawn.
                ' Here they serve the labels and leaders.
                SetLayer3(La_dim, La_dim_mau, True)
                Call MyDimStyle.SetActive("TT 1-1-25")

                ' The extra bars sit at the stem's inner faces at half height, with a horizontal
                ' tie drawn between them. The G label and the D2 label each get leaders from this
                ' spot. %%c is the AutoCAD diameter symbol code.
                If CB_Thepbosung.Checked = True Then
                    'Thép bổ sung
                    ChenBL(Block, False, str, New Point3d(BC + BC1 + a + 20, BCXN - H1 / 2, 0), "BELVATRO-Thepchu", DKT, La_ThepChu)
                    ChenBL(Block, False, str, New Point3d(BC + BC1 + BCDB - a - 20, BCXN - H1 / 2, 0), "BELVATRO-Thepchu", DKT, La_ThepChu)
                    ' str(2) is left empty for the G label. Only its mark and its
                    ' count-and-diameter text are filled.
                    ReDim str(2)
                    str(0) = "G"
                    str(1) = SLT & "%%c" & DKT
                    'add block
                    ChenBL(Block, True, str, New Point3d(BC + BC1 + BCDB + 200, BCXN - H1 / 2 + 100, 0), "BELVATRO-KHT", 25, La_Block)
                    'add leader
                    p34 = New Point3d(BC + BC1 + a + 20, BCXN - H1 / 2, 0)
                    p35 = New Point3d(BC + BC1 + a + 20, BCXN - H1 / 2 + 100, 0)
                    p36 = New Point3d(BC + BC1 + BCDB + 200, BCXN - H1 / 2 + 100, 0)
                    ' Each leader goes from the bar up or down to a bend, then across to the
                    ' label. Leaders to single bars use "_Origin" at size 0.04, and leaders across
                    ' bar rows use "_ARCHTICK" at 25.
                    ChenLeader(Block, p34, p35, p36, "_Origin", 0.04)

                    p34 = New Point3d(BC + BC1 + BCDB - a - 20, BCXN - H1 / 2, 0)
                    p35 = New Point3d(BC + BC1 + BCDB - a - 20, BCXN - H1 / 2 + 100, 0)
                    p36 = New Point3d(BC + BC1 + BCDB + 200, BCXN - H1 / 2 + 100, 0)
                    ChenLeader(Block, p34, p35, p36, "_Origin", 0.04)

                    SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                    ' The tie is drawn on the stirrup layer. The dimension layer is then restored
                    ' for the D2 label that follows.
                    DaiCngang(Block, New Point3d(BC + BC1 + a + 20, BCXN - H1 / 2, 0), New Point3d(BC + BC1 + BCDB - a - 20, BCXN - H1 / 2, 0), "")
                    SetLayer3(La_dim, La_dim_mau, True)
                    ReDim str(2)
                    str(0) = "D2"
                    str(1) = "%%c" & PE1
                    str(2) = "a" & PE2
                    'add block
                    ChenBL(Block, True, str, New Point3d(BC + BC1 + BCDB + 150, BCXN - H1 / 2 - 160, 0), "BELVATRO-KHT", 25, La_Block)
                    'add leader
                    p34 = New Point3d(BC + BC1 + BCDB / 2, BCXN - H1 / 2 + 20, 0)
                    p35 = New Point3d(BC + BC1 + BCDB / 2, BCXN - H1 / 2 - 160, 0)
                    p36 = New Point3d(BC + BC1 + BCDB + 150, BCXN - H1 / 2 - 160, 0)
                    ChenLeader(Block, p34, p35, p36, "_ARCHTICK", 25)
                End If
                '---------------------------------------------------
                'Block 1
                ReDim str(2)
                ' Label 1 gives count and diameter for the top bars. Its leader starts at TDT(1)'s
                ' position and bends 100 above the top level.
                str(0) = "1"
                str(1) = SLD1 & "%%c" & C3
                p15 = New Point3d(BC + BC1 + BCDB + 200, BCXN + 100, 0)
                ChenBL(Block, True, str, p15, "BELVATRO-KHT", 25, La_Block)
                p34 = New Point3d(BC + BC1 + BCDB - a - 20, BCXN - a - 20, 0)
                p35 = New Point3d(BC + BC1 + BCDB - a - 20, BCXN + 100, 0)
                p36 = New Point3d(BC + BC1 + BCDB + 200, BCXN + 100, 0)
                ChenLeader(Block, p34, p35, p36, "_Origin", 0.04)
                '' Block 2
                ReDim str(2)
                ' Label 2 does the same for the bottom bars, 200 below the footing bottom.
                str(0) = "2"
                str(1) = SLD2 & "%%c" & C4
                p2 = New Point3d(BC + BC1 + BCDB + 200, BCXN - H1 - 200, 0)
                ChenBL(Block, True, str, p2, "BELVATRO-KHT", 25, La_Block)
                p34 = New Point3d(BC + BC1 + BCDB - a - 20, BCXN - H1 + a + 20, 0)
                p35 = New Point3d(BC + BC1 + BCDB - a - 20, BCXN - H1 - 200, 0)
                p36 = New Point3d(BC + BC1 + BCDB + 200, BCXN - H1 - 200, 0)
                ChenLeader(Block, p34, p35, p36, "_Origin", 0.04)
                'Block 3
                ReDim str(2)
                str(0) = "3"
                str(1) = "%%c" & K1
                str(2) = "a" & S2
                ' With a left slab, label 3 uses the -L block left of the stem, with its leader
                ' dropping from the slab bar level. Without one, it moves 600 past the stem's
                ' right face.
                If BC1 <> 0 Then
                    P22 = New Point3d(BC + BC1 - 300, BCXN - H1 - 200, 0)
                    ChenBL(Block, True, str, P22, "BELVATRO-KHT-L", 25, La_Block)
                    p34 = New Point3d(BC + BC1 - 100, BCXN - H1 + a, 0)
                    p35 = New Point3d(BC + BC1 - 100, BCXN - H1 - 200, 0)
                    p36 = New Point3d(BC + BC1 - 300, BCXN - H1 - 200, 0)
                    ChenLeader(Block, p34, p35, p36, "_ARCHTICK", 25)
                Else
                    P22 = New Point3d(BC + BC1 + BCDB + 600, BCXN - H1 - 200, 0)
                    ChenBL(Block, True, str, P22, "BELVATRO-KHT", 25, La_Block)
                    p34 = New Point3d(BC + BC1 + BCDB + 400, BCXN - H1 + a, 0)
                    p35 = New Point3d(BC + BC1 + BCDB + 400, BCXN - H1 - 200, 0)
                    p36 = New Point3d(BC + BC1 + BCDB + 600, BCXN - H1 - 200, 0)
                    ChenLeader(Block, p34, p35, p36, "_ARCHTICK", 25)
                End If

                'Block 4
                ReDim str(2)
                str(0) = "4"
                str(1) = "%%c" & K2
                str(2) = "a" & S3
                ' Label 4 carries the slab-bar diameter K2 and spacing S3. It sits 160 past the
                ' right slab end and 300 above the bottom, with its leader starting at the
                ' outermost right-slab bar.
                P23 = New Point3d(BC + BC1 + BCDB + BC2 + 160, BCXN - H1 + 300, 0) 'block 4
                ChenBL(Block, True, str, P23, "BELVATRO-KHT", 25, La_Block)
                p34 = New Point3d(BC + BC1 + BCDB + BC2 - a - 20, BCXN - H1 + a + 20, 0)
                p35 = New Point3d(BC + BC1 + BCDB + BC2 - a - 20, BCXN - H1 + 300, 0)
                p36 = New Point3d(BC + BC1 + BCDB + BC2 + 160, BCXN - H1 + 300, 0)
                ChenLeader(Block, p34, p35, p36, "_Origin", 0.04)
                'Block 5
                ReDim str(2)
                str(0) = "D1"
                str(1) = "%%c" & D1
                str(2) = "a" & S1
                ' The stirrup label sits left of the stem, 150 below the top. Its leader runs
                ' horizontally from the stirrup's left leg.
                P24 = New Point3d(BC + BC1 - 250, BCXN - 150, 0)
                ChenBL(Block, True, str, P24, "BELVATRO-KHT-L", 25, La_Block)
                p34 = New Point3d(BC + BC1 + a, BCXN - 150, 0)
                p35 = New Point3d(BC + BC1 - 150, BCXN - 150, 0)
                p36 = New Point3d(BC + BC1 - 250, BCXN - 150, 0)
                ChenLeader(Block, p34, p35, p36, "_ARCHTICK", 25)

                'Cao trinh
                ReDim str(0)
                ' str is cut to one slot for the level symbol, which takes the level text as its
                ' only attribute.
                str(0) = Tb_caotrinh.Text
                p34 = New Point3d(BC - 500, BCXN, 0)
                ChenBL(Block, True, str, p34, "TT-Level Symbol-L", 25, La_Block)
                'Vẽ đường kích thước

                diem1_ = New Point3d
                diem2_ = New Point3d
                diem3_ = New Point3d
                diem4 = New Point3d
                SetLayer3(La_dim, La_dim_mau, True)
                Call MyDimStyle.SetActive("TT 1-1-25")
                '-----------------
                p34 = New Point3d(BC - 150, BCXN, 0)
                p35 = New Point3d(BC - 150, BCXN - H1 + H11 + H111, 0)
                p36 = New Point3d(BC - 150, BCXN - H1 + H11, 0)
                diem1_ = New Point3d(BC - 150, BCXN - H1, 0)
                diem2_ = New Point3d(BC - 150, BCXN - H1 - 100, 0)


                ' The vertical chain at BC - 150 measures stem above haunch, haunch, slab edge and
                ' blinding, with Dim1 passed into the later calls. A second dimension 300 out
                ' gives the full H1. For example, H1 = 700, H11 = 300 and H111 = 100 give 300,
                ' 100, 300 and 100, with 700 overall.
                Dim1 = AddDimRotated(Block, p34, p35, Ehuong.Trai, 150, Nothing)
                Call AddDimRotated(Block, p35, p36, Ehuong.Trai, 150, Dim1)
                Call AddDimRotated(Block, p36, diem1_, Ehuong.Trai, 150, Dim1)
                Call AddDimRotated(Block, diem1_, diem2_, Ehuong.Trai, 150, Dim1)
                Call AddDimRotated(Block, p34, diem1_, Ehuong.Trai, 300, Nothing)
                'Vẽ đường kích thước theo chiều dọc
                p34 = New Point3d(BC - 100, BCXN - H1 - 350, 0)
                p35 = New Point3d(BC, BCXN - H1 - 350, 0)
                p36 = New Point3d(BC + BC1, BCXN - H1 - 350, 0)
                diem1_ = New Point3d(BC + BC1 + BCDB, BCXN - H1 - 350, 0)
                diem2_ = New Point3d(BC + BC1 + BCDB + BC2, BCXN - H1 - 350, 0)
                diem3_ = New Point3d(BC + BC1 + BCDB + BC2 + 100, BCXN - H1 - 350, 0)

                ' The horizontal chain at 350 below the bottom measures blinding overhang, left
                ' slab, stem, right slab and overhang. The branches leave out the chain point that
                ' would coincide with its neighbour when BC1 or BC2 is 0. Each branch ends with
                ' acTrans_close before the schedule starts.
                If BC1 = 0 Then
                    Dim2 = AddDimRotated(Block, p35, p34, Ehuong.Duoi, 150, Nothing)
                    Call AddDimRotated(Block, p35, diem1_, Ehuong.Duoi, 150, Dim2)
                    Call AddDimRotated(Block, diem1_, diem2_, Ehuong.Duoi, 150, Dim2)
                    Call AddDimRotated(Block, diem2_, diem3_, Ehuong.Duoi, 150, Dim2)
                    Call AddDimRotated(Block, p35, diem2_, Ehuong.Duoi, 300, Nothing)
                    acTrans_close()
                Else
                    If BC2 = 0 Then
                        Dim2 = AddDimRotated(Block, p35, p34, Ehuong.Duoi, 150, Nothing)
                        Call AddDimRotated(Block, p35, p36, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, p36, diem1_, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, diem1_, diem3_, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, p35, diem1_, Ehuong.Duoi, 300, Nothing)
                        acTrans_close()
                    Else
                        Dim2 = AddDimRotated(Block, p35, p34, Ehuong.Duoi, 150, Nothing)
                        Call AddDimRotated(Block, p35, p36, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, p36, diem1_, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, diem1_, diem2_, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, diem2_, diem3_, Ehuong.Duoi, 150, Dim2)
                        Call AddDimRotated(Block, p35, diem2_, Ehuong.Duoi, 300, Nothing)
                        acTrans_close()
                    End If
                End If
                '-------------------------------------------------------------------


                ' Vẽ bảng thống kê
                SERVICE = BlockTable_open()
                Dim ct1, ct3 As Double
                ' The schedule starts 2125 left of the stem centre and 3000 below the footing
                ' bottom. Its first row is 500 under the title.
                ct1 = BC + BC1 + BCDB / 2 - 2125
                ct3 = BCXN - H1 - 3000
                str(0) = "%%UBẢNG THỐNG KÊ CỐT THÉP"
                ' str still has the single slot from the level symbol, so only the title text is
                ' passed.
                ChenBL(SERVICE, True, str, New Point3d(ct1, ct3, 0), "TKT_TD", 25, La_Block)
                ct3 -= 500

                For donvi = 0 To DataGridView1.RowCount - 2
                    ' DataGridView2 is cleared for each footing, so the values read back below
                    ' belong only to the current footing.
                    DataGridView2.Rows.Clear()
                    MS = UCase(DataGridView1.Rows(donvi).Cells(0).Value)
                    ' Blank length and extra-length cells are written back into DataGridView1 as
                    ' "0", so the user's grid changes. The quantity cell 2 is not defaulted, and a
                    ' blank there fails conversion and is reported by the outer Catch.
                    If DataGridView1.Rows(donvi).Cells(1).Value = "" Then DataGridView1.Rows(donvi).Cells(1).Value = "0"
                    If DataGridView1.Rows(donvi).Cells(3).Value = "" Then DataGridView1.Rows(donvi).Cells(3).Value = "0"
                    If DataGridView1.Rows(donvi).Cells(4).Value = "" Then DataGridView1.Rows(donvi).Cells(4).Value = "0"
                    x33 = DataGridView1.Rows(donvi).Cells(1).Value
                    SLH_ = DataGridView1.Rows(donvi).Cells(2).Value 'So luong
                    ' x5 is the footing length plus the two extra cells, for example 3000 + 200 +
                    ' 200 = 3400. It feeds the lengths and counts of the bars that run along the
                    ' footing.
                    x5 = CDbl(DataGridView1.Rows(donvi).Cells(1).Value) + CDbl(DataGridView1.Rows(donvi).Cells(3).Value) + CDbl(DataGridView1.Rows(donvi).Cells(4).Value)
                    ' Columns are: mark, length, two leg lengths, an unused 0, diameter, count per
                    ' footing, footing quantity, and a final value (2, 1, 5 or 4) that differs by
                    ' bar type.
                    DataGridView2.Rows.Add("1", x33 - a * 2, H1 - 100, H1 - 100, 0, C3, SLD1, SLH_, 2)
                    DataGridView2.Rows.Add("2", x33 - a * 2, 0, 0, 0, C4, SLD2, SLH_, 1)

                    If CB_Thepso3.SelectedIndex = 0 Then
                        ' The count is x5 divided by the spacing, rounded to even, plus one. For
                        ' example, 3400 / 200 gives 18 bars. The leg values match the U-shaped or
                        ' straight bar drawn in the section.
                        DataGridView2.Rows.Add("3", BC1 + BC2 + BCDB - a * 2, H11 - 2 * a, H11 - 2 * a, 0, K1, Math.Round(x5 / S2, 0) + 1, SLH_, 2)
                    Else
                        DataGridView2.Rows.Add("3", BC1 + BC2 + BCDB - a * 2, 0, 0, 0, K1, Math.Round(x5 / S2, 0) + 1, SLH_, 1)
                    End If

                    ' The count is the number of slab bars actually drawn, so it drops to 0 for
                    ' each missing slab.
                    DataGridView2.Rows.Add("4", (x5) - a * 2, 0, 0, 0, K2, BCHT_D2 + BCHT_D3, SLH_, 1)
                    ' The stirrup row uses stem height and width less twice the cover, with the
                    ' same counting rule as row 3 applied to spacing S1.
                    DataGridView2.Rows.Add("D1", H1 - a * 2, BCDB - a * 2, 0, 0, D1, Math.Round(x5 / S1, 0) + 1, SLH_, 5)

                    If CB_Thepbosung.Checked Then
                        DataGridView2.Rows.Add("G", x33 - a * 2, 0, 0, 0, DKT, SLT, SLH_, 1)
                        DataGridView2.Rows.Add("D2", BCDB - a * 2, 0, 0, 0, PE1, Math.Round(x33 / PE2, 0) + 1, SLH_, 4) 'phu them
                    End If

                    ' This uses the same RowCount - 2 bound as the footing loop, so the last row
                    ' of DataGridView2 is not drawn.
                    For hang = 0 To DataGridView2.RowCount - 2
                        'Bang thong ke cot thep
                        Toado = New Point3d(ct1, ct3, 0)
                        BCD = DataGridView2.Rows(hang).Cells(1).Value
                        BCN = DataGridView2.Rows(hang).Cells(2).Value
                        Dong_duoi = DataGridView2.Rows(hang).Cells(3).Value
                        SLT_D2 = DataGridView2.Rows(hang).Cells(4).Value
                        Noidat = 0
                        ' The mapping is not positional. Cell 8, the per-type final value, goes
                        ' into SLT1; cell 6, the count, into SLU1; and cell 7, the footing
                        ' quantity, into LOAITHEP, in the argument order Function_SUATK takes.
                        SLT1 = DataGridView2.Rows(hang).Cells(8).Value
                        SLU1 = DataGridView2.Rows(hang).Cells(6).Value
                        LOAITHEP = DataGridView2.Rows(hang).Cells(7).Value
                        DKT1 = DataGridView2.Rows(hang).Cells(5).Value
                        Function_SUATK(SERVICE, SLT1, DataGridView2.Rows(hang).Cells(0).Value, BCD, BCN, Dong_duoi, DKT1, SLU1, LOAITHEP, SLT_D2, Noidat, Toado, 25)
                        ' Each schedule row takes 250, which is 10 units at scale 25. The same 10
                        ' * 25 is used below to centre the footing name.
                        ct3 -= 250
                    Next
                    '---------------------------------------------------------------------
                    ' Vẽ line ngang kế bảng
                    AddlineN(New Point3d(ct1, ct3, 0), New Point3d(ct1 + 250, ct3, 0))

                    'Tên bảng ---------------------------------------------------------------------
                    Dbtext = AddText(SERVICE, New Point3d(ct1 + 200, ct3 + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0), "%%U" & MS, 75)
                    Dbtext.Layer = "0"
                    Dbtext.TextStyle = GetId("0. TT-Arial-B")
                    Dbtext.WidthFactor = 0.8
                    Dbtext.ColorIndex = 3
                    ' The text is turned 90 degrees (pi/2 radians) so the footing name reads up
                    ' the side strip.
                    Dbtext.Rotation = 1.570796
                    Dbtext.VerticalMode = TextVerticalMode.TextVerticalMid
                    Dbtext.HorizontalMode = TextHorizontalMode.TextCenter
                    ' With centre and middle justification, AutoCAD places the text by
                    ' AlignmentPoint. This sets it to the strip's mid-width, ct1 + 125, and to
                    ' half the height of the rows just drawn. For example, 5 drawn rows put it 625
                    ' above ct3.
                    Dbtext.AlignmentPoint = New Point3d(ct1 + 125, ct3 + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0)
                Next
            Finally
                ' Releasing the lock here, inside the outer Try, means it happens whether the body
                ' ends by Exit Sub, normal completion or an exception.
                If Not ntTK Is Nothing Then ntTK.Dispose()
            End Try
        Catch ex As Exception
            ' Exceptions from the drawing and schedule steps end here as a command-line message
            ' instead of reaching the form.
            acEd.WriteMessage(vbLf & ex.Message & vbLf)
        Finally
            ' This message prints on every exit, including a cancelled pick or a reported error.
            acEd.WriteMessage(vbLf & "BELVATRO-Tran Minh Khoa: Thanks for using ^^" & vbLf)
            ' acTrans_close is called on every exit, whether or not one of the dimension branches
            ' already called it.
            acTrans_close()
        End Try
    End Sub
End Class
