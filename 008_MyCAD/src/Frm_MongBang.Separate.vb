' Draws one detailed reinforced section per data row of the first grid, then places a bar schedule
' for those rows under the first drawing. Dimensions, bar sizes, bar counts, spacings and cover
' come from the form's text and combo boxes, and each grid row supplies a title, a length and the
' value shown as SL. For every row a new block table record is opened, the outline, hatched base
' layer, bars, labelled leaders and dimensions are added, and it is closed before the next one.
' Each drawing sits 2500 units to the right of the previous one. The schedule pass then rebuilds
' the second grid for each row and hands each of its rows to the table routine.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Partial Public Class Frm_MongBang
    Inherits System.Windows.Forms.Form

    Sub VEMONGBANGKHONGGOP()
        Dim Gttb() As String
        Dim So_luong_dam_mong, So_luong_dam_mong2 As Double
        ' These conversions run before the Try block, so a non-numeric entry raises its exception
        ' to the caller instead of being reported through the editor message in the Catch.
        Dim b As Double = CDbl(TB_berongB.Text)
        Dim c As Double = CDbl(TB_berongB1.Text)
        Dim d As Double = CDbl(TB_berongb2.Text)
        Dim Chiềucao_H, Chiềucao_H2, Chiềucao_H3, ChieuDaiMong As Double
        Chiềucao_H = CDbl(TB_ChieucaoH.Text)
        Chiềucao_H2 = CDbl(TB_ChieucaoH1.Text)
        Chiềucao_H3 = CDbl(TB_ChieucaoH2.Text)
        Dim SL_DM1, KcH_DM1, DK_DM1, DK_DM2, DK_DM3, DK_3, DK_4, DK_daigia, Kc_DK3, Kc_DK4, thepgia, DK_thepgia, Kc_daigia As Double
        Dim ptNew As Point3d
        Dim Diem11, Diem12, Diem13 As Point3d
        SL_DM1 = CDbl(TB_SLDM1.Text)
        DK_DM1 = CDbl(CB_DKDM1.Text)
        Dim SL_DM2 As Double = CDbl(TB_SLDM2.Text)
        DK_DM2 = CDbl(CB_DKDM2.Text)
        DK_DM3 = CDbl(TB_DAID1.Text)
        KcH_DM1 = CDbl(CB_KCDAID1.Text)
        DK_3 = CDbl(CB_DK3.Text)
        Kc_DK3 = CDbl(TB_KC3.Text)

        DK_4 = CDbl(CB_DK4.Text)
        Kc_DK4 = CDbl(TB_KC4.Text)
        thepgia = CDbl(TB_THEPGIA.Text)
        DK_thepgia = CDbl(CB_THEPGIA.Text)
        DK_daigia = CDbl(CB_DAIGIA.Text)
        Kc_daigia = CDbl(TB_KCDAIGIA.Text)
        ' Concrete cover, used as an inset from every face for the closed bar loop, the bar
        ' positions and the bar lengths in the schedule.
        Dim Chieucao_abang As Double = CDbl(TB_abaove.Text)
        Try
            ' The document lock is held for all drawing and table work. Leaving through Exit Sub
            ' or an exception still releases it, and the Finally block runs after it is released.
            Using acDoc.LockDocument
                Call MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
                Dim Chuoi_ As String = "Hãy chọn điểm vẽ móng"
                Dim Con_tro As PromptStatus = -1
                ptNew = MyInput.GetPoint3d(Chuoi_, Con_tro)
                ' A picked point at exactly X=0 and Y=0 counts as no pick and ends the routine
                ' before anything is drawn.
                If ptNew.X = 0 And ptNew.Y = 0 Then Exit Sub
                ' oSSx1/oSSy1 move as each drawing is placed. oSSx2/oSSy2 keep the original pick
                ' so the schedule can be positioned from it afterwards.
                Dim oSSx1, oSSy1, oSSx2, oSSy2 As Double
                oSSx1 = ptNew.X
                oSSy1 = ptNew.Y
                oSSx2 = ptNew.X
                oSSy2 = ptNew.Y

                'Ve ket cau mong
                For p = 0 To DataGridView1.RowCount - 2
                    ' The loop stops at RowCount - 2, so the grid's final row is never drawn. Each
                    ' pass opens its own record, and every branch of the dimension step at the end
                    ' closes it again.
                    Dim acTrans As BlockTableRecord = MyCAD.BlockTable_open()

                    ' The title is centred over the middle width b, 400 units above the top edge,
                    ' using the row's name, its length and its SL value as two attribute strings.
                    Dim ToadoX_yy As Double = oSSx1 + c + b / 2
                    Dim ToadoY_yy As Double = oSSy1 + 400
                    Dim tam165 As String = "%%UMÓNG " & UCase(DataGridView1.Rows(p).Cells(0).Value)
                    Dim tam166 As String = "(L=" & DataGridView1.Rows(p).Cells(1).Value & "; SL=" & DataGridView1.Rows(p).Cells(2).Value & ")"

                    ' Gttb is the attribute array for each labelled block insertion. It is resized
                    ' before each new label, so its contents at any point are those of the most
                    ' recent label.
                    ReDim Gttb(0 To 1)
                    Gttb(0) = tam165 : Gttb(1) = tam166

                    Dim Tam4 As New Point3d(ToadoX_yy, ToadoY_yy, 0)
                    Call MyEntity.ChenBL(acTrans, True, Gttb, Tam4, "00.TT-Title", 25, La_Block)

                    ToadoY_yy -= 350

                    'Ve lop bt lot
                    MyLayer.SetLayer3(La_Hatch, La_Hatch_mau, True)
                    ' The base layer is a closed rectangle 100 deep under the bottom edge,
                    ' reaching 100 past both outer edges. It serves as the hatch boundary on the
                    ' next lines.
                    Dim pts11 As New Point2dCollection
                    pts11.Add(New Point2d(oSSx1 - 100, oSSy1 - Chiềucao_H))
                    pts11.Add(New Point2d(oSSx1 + c + b + d + 100, oSSy1 - Chiềucao_H))
                    pts11.Add(New Point2d(oSSx1 + c + b + d + 100, oSSy1 - Chiềucao_H - 100))
                    pts11.Add(New Point2d(oSSx1 - 100, oSSy1 - Chiềucao_H - 100))
                    Dim Nen As ObjectId = MyEntity.AddPolyLine(acTrans, pts11, True)
                    Dim ObjIds As New ObjectIdCollection(New ObjectId() {Nen})

                    MyEntity.AddHatch(acTrans, ObjIds, "BT-LOT", 10)
                    pts11.Clear()

                    'Pline net nhin chinh thap chu
                    MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)
                    ' Outline traced anticlockwise from the bottom-left corner. With c=300, b=400,
                    ' d=300, H=800, H2=300, H3=200 and the pick at the origin, the vertices are
                    ' (0,-800), (0,-500), (300,-300), (300,0), (700,0), (700,-300), (1000,-500),
                    ' (1000,-800). The two sloping faces run from height H2 to H2+H3 above the
                    ' bottom.
                    pts11.Add(New Point2d(oSSx1, oSSy1 - Chiềucao_H))
                    pts11.Add(New Point2d(oSSx1, oSSy1 - Chiềucao_H + Chiềucao_H2))
                    pts11.Add(New Point2d(oSSx1 + c, oSSy1 - Chiềucao_H + Chiềucao_H2 + Chiềucao_H3))
                    pts11.Add(New Point2d(oSSx1 + c, oSSy1))
                    pts11.Add(New Point2d(oSSx1 + c + b, oSSy1))
                    pts11.Add(New Point2d(oSSx1 + c + b, oSSy1 - Chiềucao_H + Chiềucao_H2 + Chiềucao_H3))
                    pts11.Add(New Point2d(oSSx1 + c + b + d, oSSy1 - Chiềucao_H + Chiềucao_H2))
                    pts11.Add(New Point2d(oSSx1 + c + b + d, oSSy1 - Chiềucao_H))
                    MyEntity.AddPolyLine(acTrans, pts11, True)
                    pts11.Clear()

                    'Ve thep dai
                    MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                    ' The closed bar loop lies inside the middle width only. Its left side is
                    ' x0+c+a and its right side x0+c+b-a, its top is y0-a and its bottom y0-H+a,
                    ' giving a loop b-2a wide and H-2a tall.
                    Dim ToadoX As Double = oSSx1 + c + Chieucao_abang
                    Dim ToadoY As Double = oSSy1 - Chieucao_abang

                    Dim pts2 As New Point2dCollection
                    pts2.Add(New Point2d(ToadoX, ToadoY - 20))
                    pts2.Add(New Point2d(ToadoX + 20, ToadoY))
                    ' Each corner is replaced by a 20-unit diagonal step, which gives eight
                    ' vertices. The list 0, 2, 4, 6 picks the vertex that starts each of the four
                    ' corner steps.
                    pts2.Add(New Point2d(ToadoX - Chieucao_abang + b - Chieucao_abang - 20, ToadoY))
                    pts2.Add(New Point2d(ToadoX - Chieucao_abang + b - Chieucao_abang, ToadoY - 20))
                    pts2.Add(New Point2d(ToadoX - Chieucao_abang + b - Chieucao_abang, ToadoY + Chieucao_abang - Chiềucao_H + Chieucao_abang + 20))
                    pts2.Add(New Point2d(ToadoX - Chieucao_abang + b - Chieucao_abang - 20, ToadoY + Chieucao_abang - Chiềucao_H + Chieucao_abang))
                    pts2.Add(New Point2d(ToadoX + 20, ToadoY + Chieucao_abang - Chiềucao_H + Chieucao_abang))
                    pts2.Add(New Point2d(ToadoX, ToadoY + Chieucao_abang - Chiềucao_H + Chieucao_abang + 20))
                    Dim vua As Integer() = {0, 2, 4, 6}
                    Dim Tam1 As ObjectId = MyEntity.AddPolyLinearcN(acTrans, pts2, vua, 2, True)

                    ' Selection 0 draws bar 3 as an open U that runs along the bottom at cover
                    ' height and turns up at both outer edges to H2-a above the bottom, with
                    ' vertices 1 and 3 flagged. Any other selection draws it as a straight bottom
                    ' line.
                    If CB_Thepso3.SelectedIndex = 0 Then
                        pts11.Add(New Point2d(oSSx1 + Chieucao_abang, oSSy1 - Chiềucao_H + Chiềucao_H2 - Chieucao_abang))
                        pts11.Add(New Point2d(oSSx1 + Chieucao_abang, oSSy1 - Chiềucao_H + Chieucao_abang + 20))
                        pts11.Add(New Point2d(oSSx1 + Chieucao_abang + 20, oSSy1 - Chiềucao_H + Chieucao_abang))
                        pts11.Add(New Point2d(oSSx1 + c + b + d - Chieucao_abang - 20, oSSy1 - Chiềucao_H + Chieucao_abang))
                        pts11.Add(New Point2d(oSSx1 + c + b + d - Chieucao_abang, oSSy1 - Chiềucao_H + Chieucao_abang + 20))
                        pts11.Add(New Point2d(oSSx1 + c + b + d - Chieucao_abang, oSSy1 - Chiềucao_H + Chiềucao_H2 - Chieucao_abang))
                        Dim vua1 As Integer() = {1, 3}
                        Dim tam As ObjectId = MyEntity.AddPolyLinearcN(acTrans, pts11, vua1, 1, False)
                        pts11.Clear()
                    Else

                        ' The straight variant still spans the full width c+b+d less cover at both
                        ' ends.
                        pts11.Add(New Point2d(oSSx1 + Chieucao_abang, oSSy1 - Chiềucao_H + Chieucao_abang))
                        pts11.Add(New Point2d(oSSx1 + c + b + d - Chieucao_abang, oSSy1 - Chiềucao_H + Chieucao_abang))
                        MyEntity.AddPolyLine(acTrans, pts11, True)
                        pts11.Clear()
                    End If

                    'Ve thep chu
                    MyLayer.SetLayer3(La_ThepChu, La_ThepChu_mau, True)
                    ' Slot 0 of the position array is never drawn. Slot 1 is the right-hand top
                    ' bar and slot 2 the left-hand one, each set 20 inside the cover corner.
                    ReDim TDT(0 To 0)
                    ReDim Preserve TDT(0 To 1)
                    TDT(1).X = oSSx1 + c + b - Chieucao_abang - 20
                    TDT(1).Y = oSSy1 - Chieucao_abang - 20

                    ReDim Preserve TDT(0 To 2)
                    TDT(2).X = oSSx1 + c + Chieucao_abang + 20
                    TDT(2).Y = oSSy1 - Chieucao_abang - 20
                    ' With two bars or fewer, only the end positions in slots 1 and 2 are used.
                    If SL_DM1 > 2 Then

                        ' Intermediate bars step right from the left bar. For 4 bars over a 300
                        ' span the step is 300/3=100, so slots 3 and 4 sit at left+100 and
                        ' left+200 and slot 1 closes the row at left+300. A fractional count stops
                        ' the loop at its whole part.
                        ChieuDaiMong = (TDT(1).X - TDT(2).X) / (SL_DM1 - 1)
                        For i = 3 To SL_DM1
                            ReDim Preserve TDT(0 To i)
                            TDT(i).X = TDT(i - 1).X + ChieuDaiMong
                            TDT(i).Y = TDT(1).Y
                        Next

                    End If

                    ' Drawing starts at index 1, so every filled slot except the unused slot 0
                    ' gets a bar symbol.
                    For i = 1 To UBound(TDT)
                        ptNew = New Point3d(TDT(i).X, TDT(i).Y, 0)
                        MyEntity.ChenBL(acTrans, False, Gttb, ptNew, "BELVATRO-Thepchu", DK_DM1, La_ThepChu)
                    Next 'End i

                    ' Same scheme for the bottom bars, at cover+20 above the bottom edge and
                    ' counted by SL_DM2.
                    ReDim TDD(0 To 0)
                    ReDim Preserve TDD(0 To 1)
                    TDD(1).X = oSSx1 + c + b - Chieucao_abang - 20
                    TDD(1).Y = oSSy1 - Chiềucao_H + Chieucao_abang + 20
                    ReDim Preserve TDD(0 To 2)
                    TDD(2).X = oSSx1 + c + Chieucao_abang + 20
                    TDD(2).Y = oSSy1 - Chiềucao_H + Chieucao_abang + 20
                    If SL_DM2 > 2 Then

                        Dim aan As Double = (TDD(1).X - TDD(2).X) / (SL_DM2 - 1)
                        For i = 3 To SL_DM2
                            ReDim Preserve TDD(0 To i)
                            TDD(i).X = TDD(i - 1).X + aan
                            TDD(i).Y = TDD(1).Y
                        Next

                    End If
                    For i = 1 To UBound(TDD)
                        ptNew = New Point3d(TDD(i).X, TDD(i).Y, 0)
                        MyEntity.ChenBL(acTrans, False, Gttb, ptNew, "BELVATRO-Thepchu", DK_DM2, La_ThepChu)
                    Next 'End i

                    ' Bars in the left outer part. Slot 1 is at the inner end x0+a+c+20 and slot 2
                    ' at the outer end x0+a+20. The drawing loop further down starts from slot 2.
                    ReDim TDD(0 To 0)
                    ReDim Preserve TDD(0 To 1)
                    TDD(1).X = oSSx1 + Chieucao_abang + c + 20
                    TDD(1).Y = oSSy1 - Chiềucao_H + Chieucao_abang + 20
                    ReDim Preserve TDD(0 To 2)
                    TDD(2).X = oSSx1 + Chieucao_abang + 20
                    TDD(2).Y = oSSy1 - Chiềucao_H + Chieucao_abang + 20

                    'Thep dam 3 4
                    So_luong_dam_mong = Math.Round(c / Kc_DK4 + 1, 0)

                    ' The count is c/spacing+1 rounded with .NET's default round-half-to-even. The
                    ' step is c divided by that count. For c=300 and spacing 150 the count is 3
                    ' and the step 100, so bars land at slot 2, +100 and +200, and slot 1 at +300
                    ' is never drawn.
                    If So_luong_dam_mong >= 2 Then
                        Dim KCT3 As Double = (TDD(1).X - TDD(2).X) / (So_luong_dam_mong)
                        For i = 3 To So_luong_dam_mong + 1
                            ReDim Preserve TDD(0 To i)
                            TDD(i).X = TDD(i - 1).X + KCT3
                            TDD(i).Y = TDD(1).Y
                        Next
                    End If

                    ' With no left part, the count is forced to 0. The schedule's bar 4 count
                    ' below also relies on this.
                    If c = 0 Then
                        So_luong_dam_mong = 0
                    Else
                        For i = 2 To UBound(TDD)
                            ptNew = New Point3d(TDD(i).X, TDD(i).Y, 0)
                            MyEntity.ChenBL(acTrans, False, Gttb, ptNew, "BELVATRO-Thepchu", DK_4 * 1.5, La_ThepChu)
                        Next
                    End If

                    ' The right part mirrors this from its outer end. Slot 2 is at x0+c+b+d-a-20,
                    ' and because slot 1 is to its left the step is negative, so the bars walk
                    ' inward.
                    ReDim TDD(0 To 0)
                    ReDim Preserve TDD(0 To 1)
                    TDD(1).X = oSSx1 + c + b - Chieucao_abang - 20
                    TDD(1).Y = oSSy1 - Chiềucao_H + Chieucao_abang + 20
                    ReDim Preserve TDD(0 To 2)
                    TDD(2).X = oSSx1 + c + b + d - Chieucao_abang - 20
                    TDD(2).Y = oSSy1 - Chiềucao_H + Chieucao_abang + 20

                    ' Here the +1 is added after rounding, unlike the left part. With
                    ' round-half-to-even, a ratio of 1.5 gives 2 on the left (2.5 rounds to 2) but
                    ' 3 here (1.5 rounds to 2, plus 1).
                    So_luong_dam_mong2 = Math.Round(d / Kc_DK4, 0) + 1

                    If So_luong_dam_mong2 >= 2 Then
                        Dim KCT3 As Double = (TDD(1).X - TDD(2).X) / (So_luong_dam_mong2)
                        For i = 3 To So_luong_dam_mong2 + 1
                            ReDim Preserve TDD(0 To i)
                            TDD(i).X = TDD(i - 1).X + KCT3
                            TDD(i).Y = TDD(1).Y
                        Next
                    End If
                    ' Both outer-part bar sets are inserted with DK_4 * 1.5 as the size argument
                    ' rather than DK_4.
                    If d = 0 Then
                        So_luong_dam_mong2 = 0
                    Else
                        For i = 2 To UBound(TDD)
                            ptNew = New Point3d(TDD(i).X, TDD(i).Y, 0)
                            MyEntity.ChenBL(acTrans, False, Gttb, ptNew, "BELVATRO-Thepchu", DK_4 * 1.5, La_ThepChu)
                        Next
                    End If

                    'BDT
                    MyLayer.SetLayer3(La_dim, La_dim_mau, True)
                    ' The dimension layer and this dimension style stay active for the leaders and
                    ' labels that follow.
                    MyDimStyle.SetActive("TT 1-1-25")
                    ' When checked, adds one extra bar at mid-height on each inner face, a G label
                    ' for them, a horizontal tie drawn between the two bars on the stirrup layer,
                    ' and a D2 label. The layer is switched back to dimensions afterwards.
                    If CB_Thepbosung.Checked Then
                        MyEntity.ChenBL(acTrans, False, Gttb, New Point3d(oSSx1 + c + Chieucao_abang + 20, oSSy1 - Chiềucao_H / 2, 0), "BELVATRO-Thepchu", DK_thepgia, La_ThepChu)
                        MyEntity.ChenBL(acTrans, False, Gttb, New Point3d(oSSx1 + c + b - Chieucao_abang - 20, oSSy1 - Chiềucao_H / 2, 0), "BELVATRO-Thepchu", DK_thepgia, La_ThepChu)

                        ReDim Gttb(0 To 2)
                        Gttb(0) = "G" : Gttb(1) = thepgia & "%%c" & DK_thepgia
                        Call MyEntity.ChenBL(acTrans, True, Gttb, New Point3d(oSSx1 + c + b + 200, oSSy1 - Chiềucao_H / 2 + 100, 0), "BELVATRO-KHT", 25, La_Block)

                        Diem11 = New Point3d(oSSx1 + c + Chieucao_abang + 20, oSSy1 - Chiềucao_H / 2, 0)
                        Diem12 = New Point3d(oSSx1 + c + Chieucao_abang + 20, oSSy1 - Chiềucao_H / 2 + 100, 0)
                        Diem13 = New Point3d(oSSx1 + c + b + 200, oSSy1 - Chiềucao_H / 2 + 100, 0)
                        MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_Origin", 0.04)

                        Diem11 = New Point3d(oSSx1 + c + b - Chieucao_abang - 20, oSSy1 - Chiềucao_H / 2, 0)
                        Diem12 = New Point3d(oSSx1 + c + b - Chieucao_abang - 20, oSSy1 - Chiềucao_H / 2 + 100, 0)
                        Diem13 = New Point3d(oSSx1 + c + b + 200, oSSy1 - Chiềucao_H / 2 + 100, 0)
                        MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_Origin", 0.04)


                        MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                        EntityBeam.DaiCngang(acTrans, New Point3d(oSSx1 + c + Chieucao_abang + 20, oSSy1 - Chiềucao_H / 2, 0), New Point3d(oSSx1 + c + b - Chieucao_abang - 20, oSSy1 - Chiềucao_H / 2, 0), "")

                        MyLayer.SetLayer3(La_dim, La_dim_mau, True)
                        ReDim Gttb(0 To 2)
                        Gttb(0) = "D2" : Gttb(1) = "%%c" & DK_daigia : Gttb(2) = "a" & Kc_daigia

                        Call MyEntity.ChenBL(acTrans, True, Gttb, New Point3d(oSSx1 + c + b + 150, oSSy1 - Chiềucao_H / 2 - 160, 0), "BELVATRO-KHT", 25, La_Block)
                        Diem11 = New Point3d(oSSx1 + c + b / 2, oSSy1 - Chiềucao_H / 2 + 20, 0)
                        Diem12 = New Point3d(oSSx1 + c + b / 2, oSSy1 - Chiềucao_H / 2 - 160, 0)
                        Diem13 = New Point3d(oSSx1 + c + b + 150, oSSy1 - Chiềucao_H / 2 - 160, 0)
                        MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_ARCHTICK", 25)

                    End If


                    'Uc tinh chieu dai dam chu
                    ReDim Gttb(0 To 2)
                    ' Label 1 reports count and diameter. Its leader starts at the top-right bar,
                    ' rises 100 above the top, and turns right to the tag 200 past the middle
                    ' part.
                    Gttb(0) = "1" : Gttb(1) = SL_DM1 & "%%c" & DK_DM1
                    ptNew = New Point3d(oSSx1 + c + b + 200, oSSy1 + 100, 0)
                    Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "BELVATRO-KHT", 25, La_Block)

                    Diem11 = New Point3d(oSSx1 + c + b - Chieucao_abang - 20, oSSy1 - Chieucao_abang - 20, 0)
                    Diem12 = New Point3d(oSSx1 + c + b - Chieucao_abang - 20, oSSy1 + 100, 0)
                    Diem13 = New Point3d(oSSx1 + c + b + 200, oSSy1 + 100, 0)
                    MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_Origin", 0.04)

                    'Uc dam mong chu thu 2
                    ReDim Gttb(0 To 2)
                    Gttb(0) = "2" : Gttb(1) = SL_DM2 & "%%c" & DK_DM2
                    ptNew = New Point3d(oSSx1 + c + b + 200, ((oSSy1 - Chiềucao_H) - (200)), 0)
                    Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "BELVATRO-KHT", 25, La_Block)

                    Diem11 = New Point3d(oSSx1 + c + b - Chieucao_abang - 20, ((oSSy1 - Chiềucao_H) + (Chieucao_abang + 20)), 0)
                    Diem12 = New Point3d(oSSx1 + c + b - Chieucao_abang - 20, ((oSSy1 - Chiềucao_H) - (200)), 0)
                    Diem13 = New Point3d(oSSx1 + c + b + 200, ((oSSy1 - Chiềucao_H) - (200)), 0)
                    MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_Origin", 0.04)

                    'Thep dam chu 3
                    ReDim Gttb(0 To 2)
                    Gttb(0) = "3" : Gttb(1) = "%%c" & DK_3 : Gttb(2) = "a" & Kc_DK3
                    ' Label 3 goes left of the middle part using the block variant with the -L
                    ' suffix when a left part exists. With c = 0 it moves to the right, 600 past
                    ' the middle part.
                    If c <> 0 Then
                        ptNew = New Point3d(oSSx1 + c - 300, ((oSSy1 - Chiềucao_H) - (200)), 0)
                        Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "BELVATRO-KHT-L", 25, La_Block)

                        Diem11 = New Point3d(oSSx1 + c - 100, ((oSSy1 - Chiềucao_H) + (Chieucao_abang)), 0)
                        Diem12 = New Point3d(oSSx1 + c - 100, ((oSSy1 - Chiềucao_H) - (200)), 0)
                        Diem13 = New Point3d(oSSx1 + c - 300, ((oSSy1 - Chiềucao_H) - (200)), 0)
                        MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_ARCHTICK", 25)
                    Else
                        ptNew = New Point3d(oSSx1 + c + b + 600, ((oSSy1 - Chiềucao_H) - (200)), 0)
                        Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "BELVATRO-KHT", 25, La_Block)

                        Diem11 = New Point3d(oSSx1 + c + b + 400, ((oSSy1 - Chiềucao_H) + (Chieucao_abang)), 0)
                        Diem12 = New Point3d(oSSx1 + c + b + 400, ((oSSy1 - Chiềucao_H) - (200)), 0)
                        Diem13 = New Point3d(oSSx1 + c + b + 600, ((oSSy1 - Chiềucao_H) - (200)), 0)
                        MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_ARCHTICK", 25)
                    End If


                    'Thep dam chu 4
                    ReDim Gttb(0 To 2)
                    Gttb(0) = "4" : Gttb(1) = "%%c" & DK_4 : Gttb(2) = "a" & Kc_DK4
                    ' Label 4 is tied to the innermost right-part bar position and placed 160 past
                    ' the outer right edge.
                    ptNew = New Point3d(oSSx1 + c + b + d + 160, ((oSSy1 - Chiềucao_H) + (300)), 0)
                    Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "BELVATRO-KHT", 25, La_Block)

                    Diem11 = New Point3d(oSSx1 + c + b + d - Chieucao_abang - 20, ((oSSy1 - Chiềucao_H) + (Chieucao_abang) + 20), 0)
                    Diem12 = New Point3d(oSSx1 + c + b + d - Chieucao_abang - 20, ((oSSy1 - Chiềucao_H) + (300)), 0)
                    Diem13 = New Point3d(oSSx1 + c + b + d + 160, ((oSSy1 - Chiềucao_H) + (300)), 0)
                    MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_Origin", 0.04)

                    'Uc chieu sau lop BT lot
                    ReDim Gttb(0 To 2)
                    ' Label D1 reports the closed loop's diameter and spacing. Its leader starts
                    ' at the loop's left side, 150 below the top.
                    Gttb(0) = "D1" : Gttb(1) = "%%c" & DK_DM3 : Gttb(2) = "a" & KcH_DM1
                    ptNew = New Point3d(oSSx1 + c - 250, ((oSSy1) - (150)), 0)
                    Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "BELVATRO-KHT-L", 25, La_Block)

                    Diem11 = New Point3d(oSSx1 + c + Chieucao_abang, ((oSSy1) - (150)), 0)
                    Diem12 = New Point3d(oSSx1 + c - 150, ((oSSy1) - (150)), 0)
                    Diem13 = New Point3d(oSSx1 + c - 250, ((oSSy1) - (150)), 0)
                    MyEntity.ChenLeader(acTrans, Diem11, Diem12, Diem13, "_ARCHTICK", 25)

                    'Note cao trinh
                    ReDim Gttb(0 To 0)
                    ' The level symbol shows the level text box verbatim, 500 left of the
                    ' drawing's top-left corner.
                    Gttb(0) = Tb_caotrinh.Text
                    ptNew = New Point3d(oSSx1 - 500, oSSy1, 0)
                    Call MyEntity.ChenBL(acTrans, True, Gttb, ptNew, "TT-Level Symbol-L", 25, La_Block)

                    'Kích thước


                    Dim ptA1, ptA2, ptA3, ptA4 As New Point3d

                    MyLayer.SetLayer3(La_dim, La_dim_mau, True)
                    MyDimStyle.SetActive("TT 1-1-25")
                    'Kích thước cao độ dầm móng

                    Diem11 = New Point3d(oSSx1 - 150, oSSy1, 0)
                    ' The vertical chain measures top to the H2+H3 line, then to the H2 line, then
                    ' to the bottom, then to the base layer 100 below. A separate overall
                    ' dimension spans top to bottom at twice the offset.
                    Diem12 = New Point3d(oSSx1 - 150, oSSy1 - Chiềucao_H + Chiềucao_H2 + Chiềucao_H3, 0)
                    Diem13 = New Point3d(oSSx1 - 150, oSSy1 - Chiềucao_H + Chiềucao_H2, 0)

                    ptA1 = New Point3d(oSSx1 - 150, oSSy1 - Chiềucao_H, 0)
                    ptA2 = New Point3d(oSSx1 - 150, oSSy1 - Chiềucao_H - 100, 0)

                    Dim Dimtt As Autodesk.AutoCAD.DatabaseServices.RotatedDimension
                    ' The first call passes Nothing and returns Dimtt. The later segments of the
                    ' same chain pass Dimtt back in.
                    Dimtt = MyEntity.AddDimRotated(acTrans, Diem11, Diem12, MyFunction.Ehuong.Trai, 150, Nothing)
                    Call MyEntity.AddDimRotated(acTrans, Diem12, Diem13, MyFunction.Ehuong.Trai, 150, Dimtt)
                    Call MyEntity.AddDimRotated(acTrans, Diem13, ptA1, MyFunction.Ehuong.Trai, 150, Dimtt)
                    Call MyEntity.AddDimRotated(acTrans, ptA1, ptA2, MyFunction.Ehuong.Trai, 150, Dimtt)

                    ' Overall height H at a 300 offset, outside the 150-offset chain.
                    Call MyEntity.AddDimRotated(acTrans, Diem11, ptA1, MyFunction.Ehuong.Trai, 300, Nothing)

                    'Kích thước ket cấu dầm móng
                    Diem11 = New Point3d(oSSx1 - 100, oSSy1 - Chiềucao_H - 350, 0)
                    Diem12 = New Point3d(oSSx1, oSSy1 - Chiềucao_H - 350, 0)
                    Diem13 = New Point3d(oSSx1 + c, oSSy1 - Chiềucao_H - 350, 0)

                    ptA1 = New Point3d(oSSx1 + c + b, oSSy1 - Chiềucao_H - 350, 0)
                    ptA2 = New Point3d(oSSx1 + c + b + d, oSSy1 - Chiềucao_H - 350, 0)
                    ptA3 = New Point3d(oSSx1 + c + b + d + 100, oSSy1 - Chiềucao_H - 350, 0)

                    ' The horizontal chain depends on which outer parts exist. With c = 0, Diem12
                    ' and Diem13 coincide, so the zero-width segment is left out. Each branch
                    ' closes the record opened at the start of the pass.
                    If c = 0 Then


                        Dim Dimo As Autodesk.AutoCAD.DatabaseServices.RotatedDimension
                        Dimo = MyEntity.AddDimRotated(acTrans, Diem12, Diem11, MyFunction.Ehuong.Duoi, 150, Nothing)
                        Call MyEntity.AddDimRotated(acTrans, Diem12, ptA1, MyFunction.Ehuong.Duoi, 150, Dimo)
                        Call MyEntity.AddDimRotated(acTrans, ptA1, ptA2, MyFunction.Ehuong.Duoi, 150, Dimo)
                        Call MyEntity.AddDimRotated(acTrans, ptA2, ptA3, MyFunction.Ehuong.Duoi, 150, Dimo)


                        Call MyEntity.AddDimRotated(acTrans, Diem12, ptA2, MyFunction.Ehuong.Duoi, 300, Nothing)
                        acTrans_close()
                    Else
                        ' With d = 0, ptA1 and ptA2 coincide, so the chain jumps from ptA1
                        ' straight to the 100 overhang at ptA3.
                        If d = 0 Then
                            Dim Dimo As Autodesk.AutoCAD.DatabaseServices.RotatedDimension
                            Dimo = MyEntity.AddDimRotated(acTrans, Diem12, Diem11, MyFunction.Ehuong.Duoi, 150, Nothing)
                            Call MyEntity.AddDimRotated(acTrans, Diem12, Diem13, MyFunction.Ehuong.Duoi, 150, Dimo)
                            Call MyEntity.AddDimRotated(acTrans, Diem13, ptA1, MyFunction.Ehuong.Duoi, 150, Dimo)


                            Call MyEntity.AddDimRotated(acTrans, ptA1, ptA3, MyFunction.Ehuong.Duoi, 150, Dimo)


                            Call MyEntity.AddDimRotated(acTrans, Diem12, ptA1, MyFunction.Ehuong.Duoi, 300, Nothing)
                            acTrans_close()
                        Else

                            ' General case: overhang, left part, middle, right part, overhang,
                            ' then the full width c+b+d as the overall dimension.
                            Dim Dimo As Autodesk.AutoCAD.DatabaseServices.RotatedDimension
                            Dimo = MyEntity.AddDimRotated(acTrans, Diem12, Diem11, MyFunction.Ehuong.Duoi, 150, Nothing)
                            Call MyEntity.AddDimRotated(acTrans, Diem12, Diem13, MyFunction.Ehuong.Duoi, 150, Dimo)
                            Call MyEntity.AddDimRotated(acTrans, Diem13, ptA1, MyFunction.Ehuong.Duoi, 150, Dimo)
                            Call MyEntity.AddDimRotated(acTrans, ptA1, ptA2, MyFunction.Ehuong.Duoi, 150, Dimo)
                            Call MyEntity.AddDimRotated(acTrans, ptA2, ptA3, MyFunction.Ehuong.Duoi, 150, Dimo)


                            Call MyEntity.AddDimRotated(acTrans, Diem12, ptA2, MyFunction.Ehuong.Duoi, 300, Nothing)
                            acTrans_close()
                        End If
                    End If

                    ' Only X advances, so all drawings share the picked Y and sit 2500 apart.
                    ' Drawings wider than that will overlap.
                    oSSx1 = oSSx1 + 2500

                Next ' end p

                'VE BANG SAT THEP CUA MONG
                Dim acTrans3 As BlockTableRecord = MyCAD.BlockTable_open()

                Dim ToadoX_bang, ToadoY_bang As Double

                'Ve khung bang
                ToadoX_bang = oSSx2 + c + b / 2 - 2125
                ' The schedule is centred about the first drawing's middle and starts 3000 below
                ' its bottom edge.
                ToadoY_bang = oSSy2 - Chiềucao_H - 3000

                ' Only slot 0 of Gttb is written here. The array keeps the size of its most recent
                ' resize from the drawing loop.
                Gttb(0) = "%%UBẢNG THỐNG KÊ CỐT THÉP"
                Call MyEntity.ChenBL(acTrans3, True, Gttb, New Point3d(ToadoX_bang, ToadoY_bang, 0), "TKT_TD", 25, La_Block)
                ToadoY_bang -= 500


                'Doc bang ke mong
                Dim Tencauken As String
                Dim L12, R12 As Double
                Dim L14214 As Double
                Dim Diem7 As Point3d
                Dim Canh_B, Canh_D, Sodaydon, Sodaykep, Mdaykep, DK As Double
                Dim L7, GTD, Lg As Integer
                For p = 0 To DataGridView1.RowCount - 2
                    ' The second grid is emptied and rebuilt for each first-grid row. Its rows
                    ' serve as the parameter list for that row's schedule lines.
                    DataGridView2.Rows.Clear()

                    Tencauken = UCase(DataGridView1.Rows(p).Cells(0).Value)
                    L12 = CDbl(DataGridView1.Rows(p).Cells(1).Value)
                    R12 = CDbl(DataGridView1.Rows(p).Cells(2).Value)

                    ' Blank cells 1, 3 and 4 are set to "0" so the sum on the next line can
                    ' convert them. L12 has already been read from cell 1 above this point.
                    If DataGridView1.Rows(p).Cells(1).Value = "" Then DataGridView1.Rows(p).Cells(1).Value = "0"
                    If DataGridView1.Rows(p).Cells(3).Value = "" Then DataGridView1.Rows(p).Cells(3).Value = "0"
                    If DataGridView1.Rows(p).Cells(4).Value = "" Then DataGridView1.Rows(p).Cells(4).Value = "0"

                    ' Total length for the spacing-based counts, as the sum of cells 1, 3 and 4.
                    ' For example, 3000 with spacing 200 gives Round(15)+1 = 16 bars for mark 3.
                    L14214 = CDbl(DataGridView1.Rows(p).Cells(1).Value) + CDbl(DataGridView1.Rows(p).Cells(3).Value) + CDbl(DataGridView1.Rows(p).Cells(4).Value)

                    ' Column order is mark, first size, two further sizes, a zero, diameter,
                    ' count, the row's SL value, and a code in the last column that goes to the
                    ' table routine as L7. Bar lengths are reduced by twice the cover.
                    DataGridView2.Rows.Add("1", L12 - Chieucao_abang * 2, Chiềucao_H - 100, Chiềucao_H - 100, 0, DK_DM1, SL_DM1, R12, 2)
                    DataGridView2.Rows.Add("2", L12 - Chieucao_abang * 2, 0, 0, 0, DK_DM2, SL_DM2, R12, 1)
                    If CB_Thepso3.SelectedIndex = 0 Then
                        ' Selection 0 matches the U-shaped drawing of bar 3, so both upturn
                        ' heights H2-2a and code 2 are added. Otherwise the bar is listed straight
                        ' with code 1.
                        DataGridView2.Rows.Add("3", c + d + b - Chieucao_abang * 2, Chiềucao_H2 - 2 * Chieucao_abang, Chiềucao_H2 - 2 * Chieucao_abang, 0, DK_3, Math.Round(L14214 / Kc_DK3, 0) + 1, R12, 2)
                    Else
                        DataGridView2.Rows.Add("3", c + d + b - Chieucao_abang * 2, 0, 0, 0, DK_3, Math.Round(L14214 / Kc_DK3, 0) + 1, R12, 1)
                    End If

                    ' The bar 4 count is the sum of the left and right counts from the drawing
                    ' loop. Those values come from its last pass, which uses the same c, d and
                    ' spacing for every row.
                    DataGridView2.Rows.Add("4", L14214 - Chieucao_abang * 2, 0, 0, 0, DK_4, So_luong_dam_mong + So_luong_dam_mong2, R12, 1)
                    ' The closed loop is listed with height H-2a, width b-2a and code 5, counted
                    ' along the total length at its spacing.
                    DataGridView2.Rows.Add("D1", Chiềucao_H - Chieucao_abang * 2, b - Chieucao_abang * 2, 0, 0, DK_DM3, Math.Round(L14214 / KcH_DM1, 0) + 1, R12, 5)
                    If CB_Thepbosung.Checked Then
                        DataGridView2.Rows.Add("G", L12 - Chieucao_abang * 2, 0, 0, 0, DK_thepgia, thepgia, R12, 1)
                        ' The ties are counted along L12, the row's length from cell 1, at their
                        ' own spacing.
                        DataGridView2.Rows.Add("D2", b - Chieucao_abang * 2, 0, 0, 0, DK_daigia, Math.Round(L12 / Kc_daigia, 0) + 1, R12, 4)
                    End If


                    For i = 0 To DataGridView2.RowCount - 2
                        Diem7 = New Point3d(ToadoX_bang, ToadoY_bang, 0)
                        Canh_B = CDbl(DataGridView2.Rows(i).Cells(1).Value)
                        Canh_D = CDbl(DataGridView2.Rows(i).Cells(2).Value)
                        Sodaydon = CDbl(DataGridView2.Rows(i).Cells(3).Value)
                        Sodaykep = CDbl(DataGridView2.Rows(i).Cells(4).Value)
                        Mdaykep = 0

                        ' These values are converted with CInt, which rounds half to even, so a
                        ' fractional count or SL value is rounded before it goes into the table.
                        L7 = CInt(DataGridView2.Rows(i).Cells(8).Value)
                        GTD = CInt(DataGridView2.Rows(i).Cells(6).Value)
                        Lg = CInt(DataGridView2.Rows(i).Cells(7).Value)
                        DK = CDbl(DataGridView2.Rows(i).Cells(5).Value)

                        Call MyTKT.Function_SUATK(acTrans3, L7, DataGridView2.Rows(i).Cells(0).Value, Canh_B, Canh_D, Sodaydon, DK, GTD, Lg, Sodaykep, Mdaykep, Diem7, 25)
                        ToadoY_bang -= 250
                    Next 'end i

                    MyLayer.SetLayer3(La_Block, La_Block_mau, True)
                    ' A short closing line is drawn at the bottom of the row group, and the next
                    ' row's group starts from the same Y.
                    Call MyEntity.AddlineN(New Point3d(ToadoX_bang, ToadoY_bang, 0), New Point3d(ToadoX_bang + 250, ToadoY_bang, 0))

                    ' The row name is vertically centred on the group: (RowCount - 1) * 10 * 25 /
                    ' 2 is half of 250 per line. For 5 listed lines plus the final grid row, that
                    ' is 5 * 125 = 625 above the group's bottom.
                    Dim TextTen As DBText = MyEntity.AddText(acTrans3, New Point3d(ToadoX_bang + 200, ToadoY_bang + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0), "%%U" & Tencauken, 75)
                    TextTen.Layer = "0" : TextTen.TextStyle = MyTextStyle.GetId("0. TT-Arial-B") : TextTen.WidthFactor = 0.8
                    ' 1.570796 radians turns the text a quarter turn. With centre and middle
                    ' alignment, AlignmentPoint rather than the insertion point decides where the
                    ' text lands.
                    TextTen.ColorIndex = 3 : TextTen.Rotation = 1.570796
                    TextTen.VerticalMode = TextVerticalMode.TextVerticalMid
                    TextTen.HorizontalMode = Autodesk.AutoCAD.DatabaseServices.TextHorizontalMode.TextCenter
                    TextTen.AlignmentPoint = New Point3d(ToadoX_bang + 125, ToadoY_bang + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0)
                Next 'end p

            End Using
        Catch ex As System.Exception
            ' Any exception raised inside the Try is reported on the command line instead of being
            ' passed on. Work done up to that point is not undone here.
            acEd.WriteMessage(vbLf & ex.Message & vbLf)
        Finally
            acEd.WriteMessage(vbLf & "BELVATRO-Trần Minh Khoa: Thanks for using ^^" & vbLf)
            ' This close runs on every exit from the Try, including the early pick exit. It is
            ' also the only close that follows the schedule drawn through acTrans3.
            acTrans_close()
        End Try
    End Sub
End Class
