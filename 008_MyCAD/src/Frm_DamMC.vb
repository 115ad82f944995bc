' Draws rectangular reinforced-concrete cross sections in the active drawing, one for each row of
' DataGridView1, placed left to right from a picked point, and builds a steel schedule for each
' one below and to the left of that point. VEMATCAT does the work inside a document lock and a
' transaction opened through helpers: for each row it draws the outline, dimensions, stirrup, bar
' symbols, mark labels and leaders, then fills DataGridView2 with the bar rows and passes each row
' to Function_SUATK to draw one schedule line. The arrays TDT1, TDT2, TDD1 and TDD2 hold bar
' centres; they are written while the bars are placed and read later in the same pass for inner
' ties, hanger bars and leaders, so those steps must come after bar placement. Button1 runs
' VEMATCAT after the Updatenew checks, Button3 measures a length from two picks into the current
' row, and the TextChanged handlers put 0 into three size boxes whenever they are cleared.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports System.Math
Imports _3T_Sec
Public Class Frm_DamMC

    ''' <summary>
    ''' Centres of the bars in the first top row, filled by VEMATCAT for the grid row being drawn
    ''' and overwritten for each later row.
    ''' </summary>
    Public TDT1() As Toadothep
    ''' <summary>
    ''' Centres of the first bottom row. The inner-tie logic pairs TDD1(k) with TDT1(k), so both
    ''' rows are expected to have the same spacing.
    ''' </summary>
    Public TDD1() As Toadothep
    ''' <summary>
    ''' Centres of the optional second top row, 50 units below TDT1. They are only refilled when
    ''' CheckT1 is ticked.
    ''' </summary>
    Public TDT2() As Toadothep
    ''' <summary>
    ''' Centres of the optional second bottom row, 50 units above TDD1. They are only refilled when
    ''' CheckD1 is ticked.
    ''' </summary>
    Public TDD2() As Toadothep

#Region "THANH ToaDoThep"
    ''' <summary>
    ''' A plain X/Y pair in drawing units. It is used instead of Point2d so the arrays can be grown
    ''' in place with ReDim Preserve.
    ''' </summary>
    Public Structure Toadothep
        Dim X As Double
        Dim Y As Double
    End Structure
#End Region
    ''' <summary>
    ''' If KTKO returns False, KIEMTRAUPDATE is also tried. The frmk dialog is shown and drawing is
    ''' skipped only when both return False.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Updatenew.KTKO() = False Then
            If Updatenew.KIEMTRAUPDATE() = False Then
                Dim Frm As New frmk
                Frm.ShowDialog()
                Exit Sub
            End If
        End If
        VEMATCAT()
    End Sub
    ''' <summary>
    ''' Drawing origin: Xve/Yve is the top-left reference of the current section and moves right
    ''' after each grid row. Xbd/Ybd is the schedule cursor and moves down after each schedule line.
    ''' All offsets are drawing units scaled only where Te_TLBV is applied.
    ''' </summary>
    Friend Sub VEMATCAT()
        Dim SLcr As String
        ' Changing the drawing from a form event needs a document lock. The Using block releases
        ' it even on the early Exit Sub paths, each of which calls acTrans_close first.
        Using AcLock As DocumentLock = acDoc.LockDocument
            Dim acBlkTbl As BlockTableRecord
            Dim B, Ho, Hdd, Hht, Hdinhcot, Hc As Double
            Dim Xbd, Ybd, Xve, Yve As Double
            Dim Pointluudam As New Point3d
            Dim SCK As String = ""
            Dim Pdv As Double
            Dim HT_layer As LayerTableRecord
            Dim Ddam As String
            Dim Trangdaiba As Double
            Dim Da_trendam2 As Double
            Dim daythep1(), daythep2() As String
            ' BlockTable_open must run before any drawing helper, because every helper below
            ' receives acBlkTbl. acTrans_close at the end of the method, or on an early exit, ends
            ' the work this call started.
            acBlkTbl = BlockTable_open()
            ' The drawing scale taken from Te_TLBV. It sizes the schedule rows and selects the
            ' dimension style, for example 25 gives "TT 1-1-25".
            Trangdaiba = CDbl(Te_TLBV.Text)
            'Lay layer hien tai
            HT_layer = DirectCast(acTrans.GetObject(acCurDb.Clayer, OpenMode.ForRead), LayerTableRecord)
            ' The current layer name is only a starting value. Ddam is overwritten with the
            ' upper-cased beam name at the top of each grid row, so the layer name survives only
            ' if the grid has no data rows.
            Ddam = HT_layer.Name.ToString
            '-----------------------------
            LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            '-------------------------------------
            Dim kq As PromptStatus = CType(-1, PromptStatus)
            Pointluudam = GetPoint3d("Hãy chọn điểm vẽ dầm", kq)
            ' A pick at exactly (0,0) is treated like a cancel; the prompt status in kq is not
            ' checked here.
            If Pointluudam.X = 0 And Pointluudam.Y = 0 Then
                Call acTrans_close()
                Exit Sub
            End If

            ' Only the six section boxes are checked for being empty; an empty box stops the
            ' command after the transaction is closed. TeB, TECLS and TECRS are also refilled with
            ' 0 by their TextChanged handlers.
            If TeB.Text <> "" And TEH.Text <> "" And TEHST.Text <> "" And TEHSP.Text <> "" And TECLS.Text <> "" And TECRS.Text <> "" Then


            Else
                MsgBox("Vui lòng điền đủ thông tin tiết diện dầm", MsgBoxStyle.Information, "BELVATRO-Soft")
                Call acTrans_close()
                Exit Sub
            End If
            ' The schedule starts left of and below the pick point. With B = 220 and H = 500, Xbd
            ' = X + 410 + 110 − 2000 = X − 1480 and Ybd = Y − 2000.
            Xbd = Pointluudam.X + 410 + (CDbl(TeB.Text) / 2) - 2000
            Ybd = Pointluudam.Y - CDbl(TEH.Text) - 1500
            Xve = Pointluudam.X
            Yve = Pointluudam.Y

            B = CDbl(TeB.Text)
            Ho = CDbl(TEH.Text)
            ' The two ledge thicknesses, Hht on the left and Hdd on the right, choose which of the
            ' four outline shapes below is drawn. Hdinhcot and Hc are the depths of those ledges
            ' below the top edge.
            Hht = CDbl(TEHST.Text)
            Hdd = CDbl(TEHSP.Text)
            Hdinhcot = CDbl(TECLS.Text)
            Hc = CDbl(TECRS.Text)
            ' Pdv is the cover, measured from the concrete face to the stirrup. It shifts the
            ' stirrup, every bar row, and the cut lengths in the schedule (Ldam − 2·Pdv).
            Pdv = CDbl(TEBV.Text)
            Da_trendam2 = 0
            Dim MyFormat(0) As String
            MyFormat(0) = "%%UBẢNG THỐNG KÊ CỐT THÉP"
            ' The schedule title goes at the first cursor position, and the cursor then drops 500
            ' units before the first schedule line.
            ChenBL(acBlkTbl, True, MyFormat, New Point3d(Xbd, Ybd, 0), "TKT_TD", CDbl(Te_TLBV.Text), La_Block)
            Ybd = Ybd - 500
            Dim i As Integer
            ' One section per grid row. The loop stops before the last grid row, and each column
            ' index used below is fixed: 0 is the name, 1 the length L, 2 the member count SL.
            For i = 0 To DataGridView1.Rows.Count - 2
                Ddam = UCase(DataGridView1.Rows(i).Cells(0).Value)

                ' Both ledges present. The section rectangle starts 420 right of Xve, after 300 of
                ' margin and a 120-wide left ledge. Two open polylines trace the upper and lower
                ' profiles across both ledges, so the ledge ends stay open for the cut lines.
                If Hht <> 0 And Hdd <> 0 Then

                    SetLayer(La_NetThay, La_NetThay_mau, True)
                    Dim kd1 As New Point2dCollection
                    kd1.Add(New Point2d(Xve + 300, Yve - Hdinhcot))
                    kd1.Add(New Point2d(Xve + 300 + 120, Yve - Hdinhcot))
                    kd1.Add(New Point2d(Xve + 300 + 120, Yve))
                    kd1.Add(New Point2d(Xve + 300 + 120 + B, Yve))
                    kd1.Add(New Point2d(Xve + 300 + 120 + B, Yve - Hc))
                    kd1.Add(New Point2d(Xve + 300 + 120 + B + 120, Yve - Hc))
                    AddPolyLine(acBlkTbl, kd1, False)
                    Dim kd2 As New Point2dCollection
                    kd2.Add(New Point2d(Xve + 300, Yve - Hdinhcot - Hht))
                    kd2.Add(New Point2d(Xve + 300 + 120, Yve - Hdinhcot - Hht))
                    kd2.Add(New Point2d(Xve + 300 + 120, Yve - Ho))
                    kd2.Add(New Point2d(Xve + 300 + 120 + B, Yve - Ho))
                    kd2.Add(New Point2d(Xve + 300 + 120 + B, Yve - Hc - Hdd))
                    kd2.Add(New Point2d(Xve + 300 + 120 + B + 120, Yve - Hc - Hdd))
                    AddPolyLine(acBlkTbl, kd2, False)
                    SetLayer3(La_Netmanh, La_Netmanh_mau, True)
                    ' The cut line closes the open end of the left ledge, at Xve+300, from the
                    ' ledge top to its bottom.
                    venetcat(acBlkTbl, Xve + 300, Yve - Hdinhcot, Xve + 300, Yve - Hdinhcot - Hht)
                    venetcat(acBlkTbl, Xve + 300 + 120 + B + 120, Yve - Hc, Xve + 300 + 120 + B + 120, Yve - Hc - Hdd)

                ElseIf Hht <> 0 And Hdd = 0 Then
                    SetLayer(La_NetThay, La_NetThay_mau, True)
                    Dim kd3 As New Point2dCollection
                    kd3.Add(New Point2d(Xve + 300, Yve - Hdinhcot))
                    kd3.Add(New Point2d(Xve + 300 + 120, Yve - Hdinhcot))
                    kd3.Add(New Point2d(Xve + 300 + 120, Yve))
                    kd3.Add(New Point2d(Xve + 300 + 120 + B, Yve))
                    kd3.Add(New Point2d(Xve + 300 + 120 + B, Yve - Ho))
                    kd3.Add(New Point2d(Xve + 300 + 120, Yve - Ho))
                    kd3.Add(New Point2d(Xve + 300 + 120, Yve - Hdinhcot - Hht))
                    kd3.Add(New Point2d(Xve + 300, Yve - Hdinhcot - Hht))
                    AddPolyLine(acBlkTbl, kd3, False)
                    SetLayer3(La_Netmanh, La_Netmanh_mau, True)
                    venetcat(acBlkTbl, Xve + 300, Yve - Hdinhcot, Xve + 300, Yve - Hdinhcot - Hht)
                ElseIf Hht = 0 And Hdd <> 0 Then
                    SetLayer(La_NetThay, La_NetThay_mau, True)
                    Dim kd4 As New Point2dCollection
                    kd4.Add(New Point2d(Xve + 300 + 120 + B + 120, Yve - Hc))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B, Yve - Hc))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B, Yve))
                    kd4.Add(New Point2d(Xve + 300 + 120, Yve))
                    kd4.Add(New Point2d(Xve + 300 + 120, Yve - Ho))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B, Yve - Ho))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B, Yve - Hc - Hdd))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B + 120, Yve - Hc - Hdd))
                    AddPolyLine(acBlkTbl, kd4, False)
                    SetLayer3(La_Netmanh, La_Netmanh_mau, True)
                    venetcat(acBlkTbl, Xve + 300 + 120 + B + 120, Yve - Hc, Xve + 300 + 120 + B + 120, Yve - Hc - Hdd)
                ElseIf Hht = 0 And Hdd = 0 Then
                    SetLayer(La_NetThay, La_NetThay_mau, True)
                    Dim kd4 As New Point2dCollection
                    kd4.Add(New Point2d(Xve + 300 + 120, Yve))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B, Yve))
                    kd4.Add(New Point2d(Xve + 300 + 120 + B, Yve - Ho))
                    kd4.Add(New Point2d(Xve + 300 + 120, Yve - Ho))
                    AddPolyLine(acBlkTbl, kd4, True)
                End If


                SetLayer3(La_Block, La_Block_mau, True)

                '-----------------------------------------------
                'Ghi ten dam
                Dim PT1, PT2 As New Point3d
                Dim Ddam1, akas As String
                ' The title sits 500 above the top edge, centred on the rectangle (Xve + 420 +
                ' B/2). Its second line reads "(L=…; SL=…)" built from grid columns 1 and 2.
                PT1 = New Point3d(Xve + 420 + B / 2, Yve + 500, 0)
                Ddam1 = "%%U" & UCase(DataGridView1.Rows(i).Cells(0).Value)
                akas = "(L=" & DataGridView1.Rows(i).Cells(1).Value & "; SL=" & DataGridView1.Rows(i).Cells(2).Value & ")"
                Dim KTT1(1) As String
                KTT1(0) = Ddam1
                KTT1(1) = akas
                ChenBL(acBlkTbl, True, KTT1, PT1, "00.TT-Title", 25, La_Block)

                Dim KTT2(0) As String
                ' KTT2 holds the level text from TECT. It is also passed, unchanged, as the
                ' attribute array for every bar symbol inserted below.
                KTT2(0) = TECT.Text
                PT2 = New Point3d(Xve - 10, Yve, 0)
                ChenBL(acBlkTbl, True, KTT2, PT2, "TT-Level Symbol-L", 25, La_Block)

                '-----------------------
                SetLayer3(La_dim, La_dim_mau, True)
                ' The dimension style name is built from the scale, so a style named "TT 1-1-"
                ' plus the scale value must exist for the dimensions to use it.
                MyDimStyle.SetActive("TT 1-1-" & Trangdaiba)

                Dim P1, p2 As New Point3d
                ' The overall height dimension is measured at x = Xve + 160, just left of the left
                ' ledge, and placed with Ehuong.Trai and 150. The width dimension is measured 200
                ' below the bottom edge.
                P1 = New Point3d(Xve + 300 - 100 - 40, Yve, 0)
                p2 = New Point3d(Xve + 300 - 100 - 40, Yve - Ho, 0)
                AddDimRotated(acBlkTbl, P1, p2, Ehuong.Trai, 150, Nothing)

                Dim P3, p4 As New Point3d
                P3 = New Point3d(Xve + 300 + 120, Yve - Ho - 200, 0)
                p4 = New Point3d(Xve + 300 + 120 + B, Yve - Ho - 200, 0)
                AddDimRotated(acBlkTbl, P3, p4, Ehuong.Duoi, 150, Nothing)


                ' The ledge-depth dimensions are added only for a nonzero depth: the left one at
                ' Xve + 270, the right one 30 beyond the outer end of the right ledge.
                If Hdinhcot <> 0 Then

                    Dim P5, p6 As New Point3d
                    P5 = New Point3d(Xve + 300 - 100 + 70, Yve, 0)
                    p6 = New Point3d(Xve + 300 - 100 + 70, Yve - Hdinhcot, 0)
                    AddDimRotated(acBlkTbl, P5, p6, Ehuong.Trai, 120, Nothing)

                End If
                If Hc <> 0 Then

                    Dim P7, p8 As New Point3d

                    P7 = New Point3d(Xve + 300 + 120 + B + 120 + 30, Yve, 0)
                    p8 = New Point3d(Xve + 300 + 120 + B + 120 + 30, Yve - Hc, 0)
                    AddDimRotated(acBlkTbl, P7, p8, Ehuong.Phai, 120, Nothing)

                End If

                'Ve thep dai dam
                Dim Point_hoansuat, p9 As New Point2d
                ' The stirrup starts at the bottom-left inner corner: 420 + Pdv + 20 right of Xve
                ' and Pdv above the bottom edge. The extra 20 is the chamfer, so with Pdv = 25 the
                ' first vertex is (Xve+465, Yve−Ho+25).
                Point_hoansuat = New Point2d(Xve + 300 + 120, Yve - Ho)
                SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                Point_hoansuat = New Point2d(Point_hoansuat.X + CDbl(TEBV.Text) + 20, Point_hoansuat.Y + CDbl(TEBV.Text))
                p9 = New Point2d(Point_hoansuat.X - 20, Point_hoansuat.Y + 20)
                ' Eight vertices make an inset rectangle whose four corners are cut by 20 × 20
                ' chamfers. Segments 0, 2, 4 and 6 are those corner chamfers, which is what the
                ' index array {0,2,4,6} below refers to. The closing segment (True) is the bottom
                ' side.
                Dim Col_thepdai As New Point2dCollection
                Col_thepdai.Add(Point_hoansuat)
                Col_thepdai.Add(p9)
                Col_thepdai.Add(New Point2d(Point_hoansuat.X - 20, Point_hoansuat.Y + Ho - 20 - 2 * Pdv))
                Col_thepdai.Add(New Point2d(Point_hoansuat.X, Point_hoansuat.Y + Ho - 2 * Pdv))
                Col_thepdai.Add(New Point2d(Point_hoansuat.X + B - 2 * Pdv - 40, Point_hoansuat.Y + Ho - 2 * Pdv))
                Col_thepdai.Add(New Point2d(Point_hoansuat.X + B - 2 * Pdv - 20, Point_hoansuat.Y + Ho - 20 - 2 * Pdv))
                Col_thepdai.Add(New Point2d(Point_hoansuat.X + B - 2 * Pdv - 20, Point_hoansuat.Y + 20))
                Col_thepdai.Add(New Point2d(Point_hoansuat.X + B - 2 * Pdv - 40, Point_hoansuat.Y))
                Dim Arr_int_test() As Integer = New Integer(3) {0, 2, 4, 6}
                Dim Obj_PolyId As ObjectId
                Obj_PolyId = AddPolyLinearcN(acBlkTbl, Col_thepdai, Arr_int_test, 2, True)
                ' The stirrup's handle is stored in XData together with the section title and kind
                ' "5". The same handle is appended to the D1 label's SCK text, and kind 5 matches
                ' the shape code of the D1 schedule row.
                Dim strHaObjtest As String = ConverIDtoHa(acBlkTbl, Obj_PolyId)
                Dim sExdai As String = strHaObjtest & vbLf & Ddam1 & vbLf & "5"
                SetXDataLINE(acBlkTbl, Obj_PolyId, sExdai)


                SetLayer3(La_ThepChu, La_ThepChu_mau, True)
                Dim P10, P11 As New Point2d
                Dim ReDuong1 As Double
                ' Both top rows share P10 and P11 as their ends: inset Pdv + 20 from each side
                ' face and Pdv + 20 below the top. Bar pitch is span ÷ (count − 1). With B = 300
                ' and Pdv = 25 the span is 210, so 4 bars are 70 apart.
                P10 = New Point2d(Xve + 300 + 120 + Pdv + 20, Yve - Pdv - 20)
                P11 = New Point2d(Xve + 300 + 120 + B - Pdv - 20, P10.Y)
                ReDuong1 = Abs(P11.X - P10.X) / (CDbl(Te_SLT1.Text) - 1)
                ' The first element is set outright, and each later bar is one pitch right of the
                ' previous one. ReDim Preserve grows the array one slot at a time while keeping
                ' earlier bars.
                ReDim TDT1(CInt(Te_SLT1.Text) - 1)
                TDT1(0).X = P10.X
                TDT1(0).Y = P10.Y
                For j As Integer = 1 To CInt(Te_SLT1.Text) - 1
                    ReDim Preserve TDT1(j)
                    TDT1(j).X = TDT1(j - 1).X + ReDuong1
                    TDT1(j).Y = P10.Y
                Next
                For j As Integer = 0 To UBound(TDT1)
                    Dim PPP As New Point3d(TDT1(j).X, TDT1(j).Y, 0)
                    ' Each bar symbol is scaled by its diameter taken from CO_DKT1, so the symbol
                    ' size follows the chosen bar size.
                    ChenBL(acBlkTbl, False, KTT2, PPP, "BELVATRO-Thepchu", CDbl(CO_DKT1.Text), La_Block)
                Next




                ' The second top row uses its own count, and therefore its own pitch, over the
                ' same span, 50 below the first row.
                If CheckT1.Checked = True Then
                    ReDuong1 = Abs(P11.X - P10.X) / (CDbl(Te_SLT2.Text) - 1)
                    ReDim TDT2(CInt(Te_SLT2.Text) - 1)
                    TDT2(0).X = P10.X
                    TDT2(0).Y = P10.Y - 50
                    For j As Integer = 1 To CInt(Te_SLT2.Text) - 1
                        ReDim Preserve TDT2(j)
                        TDT2(j).X = TDT2(j - 1).X + ReDuong1
                        TDT2(j).Y = TDT2(j - 1).Y
                    Next
                    For j As Integer = 0 To UBound(TDT2)
                        Dim PPP As New Point3d(TDT2(j).X, TDT2(j).Y, 0)
                        ChenBL(acBlkTbl, False, KTT2, PPP, "BELVATRO-Thepchu", CDbl(CO_DKT2.Text), La_Block)
                    Next
                End If

                ' The bottom row reuses the X span of P10/P11 but sits Pdv + 20 above the bottom
                ' edge.
                ReDuong1 = Abs(P11.X - P10.X) / (CDbl(Te_SLD1.Text) - 1)
                ReDim TDD1(CInt(Te_SLD1.Text) - 1)
                TDD1(0).X = P10.X
                TDD1(0).Y = Yve - Ho + Pdv + 20
                For j As Integer = 1 To CInt(Te_SLD1.Text) - 1
                    ReDim Preserve TDD1(j)
                    TDD1(j).X = TDD1(j - 1).X + ReDuong1
                    TDD1(j).Y = TDD1(j - 1).Y
                Next
                For j As Integer = 0 To UBound(TDD1)
                    Dim PPP As New Point3d(TDD1(j).X, TDD1(j).Y, 0)
                    ChenBL(acBlkTbl, False, KTT2, PPP, "BELVATRO-Thepchu", CDbl(CO_DKD1.Text), La_Block)
                Next


                ' The second bottom row sits 50 above the first bottom row and is spaced by
                ' Te_SLD2 over the same span.
                If CheckD1.Checked = True Then
                    ReDuong1 = Abs(P11.X - P10.X) / (CDbl(Te_SLD2.Text) - 1)
                    ReDim TDD2(CInt(Te_SLD2.Text) - 1)
                    TDD2(0).X = P10.X
                    TDD2(0).Y = Yve - Ho + Pdv + 20 + 50
                    For j As Integer = 1 To CInt(Te_SLD2.Text) - 1
                        ReDim Preserve TDD2(j)
                        TDD2(j).X = TDD2(j - 1).X + ReDuong1
                        TDD2(j).Y = TDD2(j - 1).Y
                    Next
                    For j As Integer = 0 To UBound(TDD2)
                        Dim PPP As New Point3d(TDD2(j).X, TDD2(j).Y, 0)
                        ChenBL(acBlkTbl, False, KTT2, PPP, "BELVATRO-Thepchu", CDbl(CO_DKD2.Text), La_Block)
                    Next
                End If


                'Ghi thong ke
                Dim Diem_giatri As New Point3d
                Dim Sl_day As Double
                ' Bar labels stack in a column 300 right of the right side face of the section.
                ' Top marks go near Yve and bottom marks near the bottom edge.
                Diem_giatri = New Point3d(Xve + 300 + 120 + B + 300, Yve + 100, 0)
                ReDim daythep1(2)
                daythep1(0) = "1"
                ' When both top rows share a diameter they are labelled as one mark, for example 3
                ' + 2 bars of 20 give count 5 under mark "1". The schedule rows below follow the
                ' same merge rule.
                If CheckT1.Checked = True And CDbl(CO_DKT1.Text) = CDbl(CO_DKT2.Text) Then
                    Sl_day = CDbl(Te_SLT1.Text) + CDbl(Te_SLT2.Text)
                    daythep1(1) = Sl_day.ToString & "%%c" & CO_DKT1.Text
                Else
                    daythep1(1) = Te_SLT1.Text & "%%c" & CO_DKT1.Text
                End If
                Dim cosanxuat As String
                ' The shape code is 1 for a straight bar and 2 when Teg_Ketren gives a nonzero end
                ' length. That length is passed as L2 in the SCK text.
                If Teg_Ketren.Text = "" Or Teg_Ketren.Text = "0" Then
                    cosanxuat = 1
                Else
                    cosanxuat = 2
                End If
                SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & Teg_Ketren.Text & vbNewLine & "L3=" & vbNewLine & "L4="
                ChenBLganha(acBlkTbl, True, daythep1, Diem_giatri, "BELVATRO-KHT", Trangdaiba, SCK)
                '============================


                If CheckT1.Checked = True Then
                    ' A separate "1a" label is added only when the second top row has a different
                    ' diameter; otherwise its bars are already counted in mark 1.
                    If CO_DKT1.Text <> CO_DKT2.Text Then
                        Diem_giatri = New Point3d(Xve + 300 + 120 + B + 300, Yve - 200, 0)
                        ReDim daythep1(2)
                        daythep1(0) = "1a"
                        daythep1(1) = Te_SLT2.Text & "%%c" & CO_DKT2.Text
                        If Teg_Ketren.Text = "" Or Teg_Ketren.Text = "0" Then
                            cosanxuat = 1
                        Else
                            cosanxuat = 2
                        End If
                        SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & Teg_Ketren.Text & vbNewLine & "L3=" & vbNewLine & "L4="
                        ChenBLganha(acBlkTbl, True, daythep1, Diem_giatri, "BELVATRO-KHT", Trangdaiba, SCK)

                    End If

                End If
                Diem_giatri = New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho - 100, 0)
                ReDim daythep2(2)
                daythep2(0) = "2"
                ' The bottom marks follow the same merge rule as the top, using CO_DKD1/CO_DKD2,
                ' and take their end length from Teg_keduoi.
                If CheckD1.Checked = True And CDbl(CO_DKD1.Text) = CDbl(CO_DKD2.Text) Then
                    Sl_day = CDbl(Te_SLD1.Text) + CDbl(Te_SLD2.Text)
                    daythep2(1) = Sl_day.ToString & "%%c" & CO_DKD1.Text
                Else
                    daythep2(1) = Te_SLD1.Text & "%%c" & CO_DKD1.Text
                End If
                If Teg_keduoi.Text = "" Or Teg_keduoi.Text = "0" Then
                    cosanxuat = 1
                Else
                    cosanxuat = 2
                End If
                SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & Teg_keduoi.Text & vbNewLine & "L3=" & Teg_keduoi.Text & vbNewLine & "L4="
                ChenBLganha(acBlkTbl, True, daythep2, Diem_giatri, "BELVATRO-KHT", Trangdaiba, SCK)

                If CheckD1.Checked = True And CO_DKD1.Text <> CO_DKD2.Text Then
                    Diem_giatri = New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho + 150, 0)
                    ReDim daythep2(2)
                    daythep2(0) = "2a"
                    daythep2(1) = Te_SLD2.Text & "%%c" & CO_DKD2.Text
                    If Teg_keduoi.Text = "" Or Teg_keduoi.Text = "0" Then
                        cosanxuat = 1
                    Else
                        cosanxuat = 2
                    End If
                    SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & Teg_keduoi.Text & vbNewLine & "L3=" & vbNewLine & "L4="
                    ChenBLganha(acBlkTbl, True, daythep2, Diem_giatri, "BELVATRO-KHT", Trangdaiba, SCK)

                End If

                Dim Diemgiatridai As New Point3d
                ' The outer-stirrup label D1 is placed left of the section, one third of the depth
                ' down. Its SCK text ends with the stirrup handle so it can be linked back to the
                ' stirrup polyline.
                Diemgiatridai = New Point3d(Xve + 170, Yve - Ho / 3, 0)
                ReDim daythep2(2)
                daythep2(0) = "D1"
                daythep2(1) = "%%c" & Cog_DKN.Text
                daythep2(2) = "a" & Teg_KCN.Text
                cosanxuat = "5"
                SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & vbNewLine & "L3=" & vbNewLine & "L4=" & vbNewLine & strHaObjtest
                ChenBLganha(acBlkTbl, True, daythep2, Diemgiatridai, "BELVATRO-KHT-L", Trangdaiba, SCK)
                ' Da_trendam2 counts the inner ties drawn for this section and is reset for each
                ' grid row. It multiplies the D2 quantity in the schedule, and D2 is listed only
                ' when it stays nonzero.
                Da_trendam2 = 0

                SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                ' Inner ties are drawn only for sections wider than 300 with more than three bars
                ' in each first row, and then only when both first rows have the same count, so
                ' TDT1(k) and TDD1(k) line up vertically.
                If B > 300 And CDbl(Te_SLT1.Text) > 3 And CDbl(Te_SLD1.Text) > 3 Then
                    If CDbl(Te_SLT1.Text) = CDbl(Te_SLD1.Text) Then
                        Select Case CDbl(Te_SLT1.Text)
                            ' With 4 bars one tie joins the second top bar to the second bottom
                            ' bar. Its handle goes into XData with kind "4" and into SLcr, and a
                            ' leader runs from the tie to the D2 label position.
                            Case 4

                                Dim T1, t2 As New Point3d
                                t2 = New Point3d(TDT1(1).X, TDT1(1).Y, 0)
                                T1 = New Point3d(TDD1(1).X, TDD1(1).Y, 0)
                                Dim Obj_Id As ObjectId
                                Obj_Id = DaiCDung(acBlkTbl, t2, T1, "")
                                Dim strHaObj As String = ConverIDtoHa(acBlkTbl, Obj_Id)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx As String = strHaObj & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id, sEx)
                                ' End Ghi
                                SLcr = strHaObj
                                Dim Diemdt, DiemTrai, Diemphai As New Point3d
                                Diemdt = New Point3d(TDT1(1).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt, DiemTrai, Diemphai, "_ARCHTICK", 25)
                                Da_trendam2 = 1

                            ' With 5 bars the single tie joins the middle bars, index 2.
                            Case 5
                                Dim T1, t2 As New Point3d
                                t2 = New Point3d(TDT1(2).X, TDT1(2).Y, 0)
                                T1 = New Point3d(TDD1(2).X, TDD1(2).Y, 0)
                                Dim Obj_Id As ObjectId
                                Obj_Id = DaiCDung(acBlkTbl, t2, T1, "")
                                Dim strHaObj As String = ConverIDtoHa(acBlkTbl, Obj_Id)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx As String = strHaObj & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id, sEx)
                                ' End Ghi
                                SLcr = strHaObj
                                Dim Diemdt, DiemTrai, Diemphai As New Point3d
                                Diemdt = New Point3d(TDT1(2).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt, DiemTrai, Diemphai, "_ARCHTICK", 25)
                                Da_trendam2 = 1

                            ' With 6 bars two ties join bars 1 and 3. SLcr joins their handles
                            ' with "$" so that one D2 label refers to both.
                            Case 6

                                Dim T1, t2 As New Point3d
                                t2 = New Point3d(TDT1(1).X, TDT1(1).Y, 0)
                                T1 = New Point3d(TDD1(1).X, TDD1(1).Y, 0)
                                Dim Obj_Id As ObjectId
                                Obj_Id = DaiCDung(acBlkTbl, t2, T1, "")
                                Dim strHaObj As String = ConverIDtoHa(acBlkTbl, Obj_Id)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx As String = strHaObj & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id, sEx)
                                ' End Ghi
                                SLcr = strHaObj
                                Dim Diemdt, DiemTrai, Diemphai As New Point3d
                                Diemdt = New Point3d(TDT1(1).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt, DiemTrai, Diemphai, "_ARCHTICK", 25)

                                Dim T3, t4 As New Point3d
                                t4 = New Point3d(TDT1(3).X, TDT1(3).Y, 0)
                                T3 = New Point3d(TDD1(3).X, TDD1(3).Y, 0)
                                Dim Obj_Id2 As ObjectId
                                Obj_Id2 = DaiCDung(acBlkTbl, t4, T3, "")
                                Dim strHaObj2 As String = ConverIDtoHa(acBlkTbl, Obj_Id2)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx2 As String = strHaObj2 & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id2, sEx2)
                                ' End Ghi
                                SLcr = SLcr & "$" & strHaObj2

                                Dim Diemdt3, DiemTrai3, Diemphai3 As New Point3d
                                Diemdt3 = New Point3d(TDT1(3).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai3 = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai3 = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt3, DiemTrai3, Diemphai3, "_ARCHTICK", 25)
                                Da_trendam2 = 2

                            ' With 7 bars three ties join bars 1, 3 and 5, and Da_trendam2 is set
                            ' to 3.
                            Case 7

                                Dim T1, t2 As New Point3d
                                t2 = New Point3d(TDT1(1).X, TDT1(1).Y, 0)
                                T1 = New Point3d(TDD1(1).X, TDD1(1).Y, 0)
                                Dim Obj_Id As ObjectId
                                Obj_Id = DaiCDung(acBlkTbl, t2, T1, "")
                                Dim strHaObj As String = ConverIDtoHa(acBlkTbl, Obj_Id)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx As String = strHaObj & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id, sEx)
                                ' End Ghi
                                SLcr = strHaObj
                                Dim Diemdt, DiemTrai, Diemphai As New Point3d
                                Diemdt = New Point3d(TDT1(1).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt, DiemTrai, Diemphai, "_ARCHTICK", 25)

                                Dim T3, t4 As New Point3d
                                t4 = New Point3d(TDT1(3).X, TDT1(3).Y, 0)
                                T3 = New Point3d(TDD1(3).X, TDD1(3).Y, 0)
                                Dim Obj_Id2 As ObjectId
                                Obj_Id2 = DaiCDung(acBlkTbl, t4, T3, "")
                                Dim strHaObj2 As String = ConverIDtoHa(acBlkTbl, Obj_Id2)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx2 As String = strHaObj2 & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id2, sEx2)
                                ' End Ghi
                                SLcr = SLcr & "$" & strHaObj2

                                Dim Diemdt3, DiemTrai3, Diemphai3 As New Point3d
                                Diemdt3 = New Point3d(TDT1(3).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai3 = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai3 = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt3, DiemTrai3, Diemphai3, "_ARCHTICK", 25)

                                Dim T5, t6 As New Point3d
                                t6 = New Point3d(TDT1(5).X, TDT1(5).Y, 0)
                                T5 = New Point3d(TDD1(5).X, TDD1(5).Y, 0)
                                Dim Obj_Id1 As ObjectId
                                Obj_Id1 = DaiCDung(acBlkTbl, t6, T5, "")
                                Dim strHaObj1 As String = ConverIDtoHa(acBlkTbl, Obj_Id1)
                                'Ghi vao XData thep sau do de Leder den thang do viet
                                Dim sEx1 As String = strHaObj1 & vbLf & Ddam1 & vbLf & "4"
                                SetXDataLINE(acBlkTbl, Obj_Id1, sEx1)
                                ' End Ghi
                                SLcr = SLcr & "$" & strHaObj1

                                Dim Diemdt1, DiemTrai1, Diemphai1 As New Point3d
                                Diemdt1 = New Point3d(TDT1(5).X + 20, Yve - 2 * Ho / 3, 0)
                                DiemTrai1 = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                Diemphai1 = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                ChenLeader(acBlkTbl, Diemdt1, DiemTrai1, Diemphai1, "_ARCHTICK", 25)
                                Da_trendam2 = 3
                            ' For other counts, idx also steps by one inside the body, so ties go
                            ' on bars 2, 4, 6 … while idx < count. Here every handle is prefixed
                            ' with "$". With 8 bars, ties go on 2, 4 and 6, the loop exits at idx
                            ' = 8, and (8 − 2)/2 = 3 ties are recorded.
                            Case Else
                                SLcr = ""
                                Dim idx As Integer
                                For idx = 2 To 20
                                    If idx < CDbl(Te_SLT1.Text) Then
                                        Dim T1, t2 As New Point3d
                                        t2 = New Point3d(TDT1(idx).X, TDT1(idx).Y, 0)
                                        T1 = New Point3d(TDD1(idx).X, TDD1(idx).Y, 0)
                                        Dim Obj_Id As ObjectId
                                        Obj_Id = DaiCDung(acBlkTbl, t2, T1, "")
                                        Dim strHaObj As String = ConverIDtoHa(acBlkTbl, Obj_Id)
                                        SLcr = SLcr & "$" & strHaObj
                                        'Ghi vao XData thep sau do de Leder den thang do viet
                                        Dim sEx As String = strHaObj & vbLf & Ddam1 & vbLf & "4"
                                        SetXDataLINE(acBlkTbl, Obj_Id, sEx)
                                        ' End Ghi

                                        Dim Diemdt, DiemTrai, Diemphai As New Point3d
                                        Diemdt = New Point3d(TDT1(idx).X + 20, Yve - 2 * Ho / 3, 0)
                                        DiemTrai = New Point3d(Xve + 280, Yve - 2 * Ho / 3, 0)
                                        Diemphai = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                                        ChenLeader(acBlkTbl, Diemdt, DiemTrai, Diemphai, "_ARCHTICK", 25)
                                        idx = idx + 1
                                    Else
                                        Exit For
                                    End If


                                Next
                                Da_trendam2 = (idx - 2) / 2

                        End Select
                    End If

                    ' The D2 label is placed inside the width check but outside the equal-count
                    ' check, so it is added even when no tie was drawn for this row.
                    Diemgiatridai = New Point3d(Xve + 170, Yve - 2 * Ho / 3, 0)
                    ReDim daythep2(2)
                    daythep2(0) = "D2"
                    daythep2(1) = "%%c" & Cog_DKT.Text
                    daythep2(2) = "a" & Teg_KCT.Text
                    cosanxuat = "4"

                    SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & vbNewLine & "L3=" & vbNewLine & "L4=" & vbNewLine & SLcr
                    ChenBLganha(acBlkTbl, True, daythep2, Diemgiatridai, "BELVATRO-KHT-L", Trangdaiba, SCK)
                End If

                'Cot gia
                If Check_COTGIA.Checked = True Then
                    ' Hanger bars are drawn only when the count in SL_TG is exactly 2. They sit at
                    ' the outer top-bar X positions, halfway between the first top and bottom
                    ' rows.
                    If CDbl(SL_TG.Text) = 2 Then
                        Dim Xgia1, Xgia2, Ygia1, Ygia2 As Double
                        Xgia1 = TDT1(0).X
                        Xgia2 = TDT1(Int(Te_SLT1.Text) - 1).X
                        Ygia1 = TDD1(0).Y + (TDT1(0).Y - TDD1(0).Y) / 2
                        Ygia2 = Ygia1
                        ' The horizontal link between the two hanger bars is drawn first. Its id
                        ' is kept in Obj_PolyId so its handle can be written into the "C" label
                        ' text.
                        Obj_PolyId = DaiCngang(acBlkTbl, New Point3d(Xgia1, Ygia1, 0), New Point3d(Xgia2, Ygia2, 0), "")
                        SetLayer3(La_ThepChu, La_ThepChu_mau, True)
                        ChenBL(acBlkTbl, False, daythep2, New Point3d(Xgia1, Ygia1, 0), "BELVATRO-Thepchu", CDbl(Co_Thepgia.Text), La_ThepChu)
                        ChenBL(acBlkTbl, False, daythep2, New Point3d(Xgia2, Ygia2, 0), "BELVATRO-Thepchu", CDbl(Co_Thepgia.Text), La_ThepChu)
                        ReDim daythep2(2)
                        daythep2(0) = "G"
                        daythep2(1) = SL_TG.Text & "%%c" & Co_Thepgia.Text
                        SCK = Ddam1 & vbNewLine & "1" & vbNewLine & "L1=" & vbNewLine & "L2=" & vbNewLine & "L3=" & vbNewLine & "L4="
                        ChenBLganha(acBlkTbl, True, daythep2, New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho / 2 + 100, 0), "BELVATRO-KHT", Trangdaiba, SCK)
                        ReDim daythep2(2)
                        daythep2(0) = "C"
                        daythep2(1) = "%%c" & DK_CG.Text
                        daythep2(2) = "a" & KC_CG.Text
                        cosanxuat = "4"
                        Dim strHaGia As String = ConverIDtoHa(acBlkTbl, Obj_PolyId)
                        SCK = Ddam1 & vbNewLine & cosanxuat & vbNewLine & "L1=" & vbNewLine & "L2=" & vbNewLine & "L3=" & vbNewLine & "L4=" & vbNewLine & strHaGia
                        ChenBLganha(acBlkTbl, True, daythep2, New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho / 2 - 80, 0), "BELVATRO-KHT", Trangdaiba, SCK)
                        SetLayer3(La_Netmanh, La_Netmanh_mau, True)
                        ChenLeader(acBlkTbl, New Point3d(Xgia1, Yve - Ho / 2, 0), New Point3d(Xgia1, Yve - Ho / 2 + 100, 0), New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho / 2 + 100, 0), "_Origin", 0.04)
                        ChenLeader(acBlkTbl, New Point3d(Xgia2, Yve - Ho / 2, 0), New Point3d(Xgia2, Yve - Ho / 2 + 100, 0), New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho / 2 + 100, 0), "_Origin", 0.04)
                        ChenLeader(acBlkTbl, New Point3d((Xgia2 + Xgia1) / 2, Yve - Ho / 2 + 20, 0), New Point3d((Xgia2 + Xgia1) / 2, Yve - Ho / 2 - 80, 0), New Point3d(Xve + 300 + 120 + B + 300, Yve - Ho / 2 - 80, 0), "_ARCHTICK", 25)
                    End If
                End If

                'Ghi chu thep chu
                Dim Xleader As Double = TDT1(UBound(TDT1)).X + 245 + 100
                For n As Integer = 0 To UBound(TDT1)
                    ChenLeader(acBlkTbl, New Point3d(TDT1(n).X, TDT1(n).Y, 0), New Point3d(TDT1(n).X, TDT1(n).Y + 145, 0), New Point3d(Xleader, TDT1(n).Y + 145, 0), "_Origin", 0.04)
                Next
                ' Second-row leaders go to the "1a" label level (Yve − 200) when the diameters
                ' differ. When they are merged, each second-row leader runs 195 from its bar
                ' instead.
                If CheckT1.Checked And CO_DKT1.Text <> CO_DKT2.Text Then
                    For n As Integer = 0 To UBound(TDT2)
                        ChenLeader(acBlkTbl, New Point3d(TDT2(n).X, TDT2(n).Y, 0), New Point3d(TDT2(n).X, Yve - 200, 0), New Point3d(Xleader, Yve - 200, 0), "_Origin", 0.04)
                    Next
                ElseIf CheckT1.Checked And CO_DKT1.Text = CO_DKT2.Text Then
                    For n As Integer = 0 To UBound(TDT2)
                        ChenLeader(acBlkTbl, New Point3d(TDT2(n).X, TDT2(n).Y, 0), New Point3d(TDT2(n).X, TDT2(n).Y + 50 + 145, 0), New Point3d(Xleader, TDT2(n).Y + 50 + 145, 0), "_Origin", 0.04)
                    Next
                End If
                For n As Integer = 0 To UBound(TDD1)
                    ChenLeader(acBlkTbl, New Point3d(TDD1(n).X, TDD1(n).Y, 0), New Point3d(TDD1(n).X, TDD1(n).Y - 145, 0), New Point3d(Xleader, TDD1(n).Y - 145, 0), "_Origin", 0.04)
                Next
                If CheckD1.Checked And CO_DKD1.Text <> CO_DKD2.Text Then
                    For n As Integer = 0 To UBound(TDD2)
                        ChenLeader(acBlkTbl, New Point3d(TDD2(n).X, TDD2(n).Y, 0), New Point3d(TDD2(n).X, Yve - Ho + 150, 0), New Point3d(Xleader, Yve - Ho + 150, 0), "_Origin", 0.04)
                    Next
                ElseIf CheckD1.Checked And CO_DKD1.Text = CO_DKD2.Text Then
                    For n As Integer = 0 To UBound(TDD2)
                        ChenLeader(acBlkTbl, New Point3d(TDD2(n).X, TDD2(n).Y, 0), New Point3d(TDD2(n).X, TDD2(n).Y - 50 - 145, 0), New Point3d(Xleader, TDD2(n).Y - 50 - 145, 0), "_Origin", 0.04)
                    Next
                End If
                ' This leader connects the stirrup at Xve + 445 to the D1 label placed at one
                ' third of the depth.
                ChenLeader(acBlkTbl, New Point3d(Xve + 445, Yve - Ho / 3, 0), New Point3d(Xve + 280, Yve - Ho / 3, 0), New Point3d(Xve + 170, Yve - Ho / 3, 0), "_ARCHTICK", 25)
                ' Advances the drawing origin for the next grid row by B + 1300; with B = 200 the
                ' next section starts 1500 to the right.
                Xve = Xve + 100 + B + 100 + 1100

                ' DataGridView2 is rebuilt for each section. Columns are: mark, length, two end
                ' lengths, an unused slot, diameter, bar count, member count, and shape code in
                ' column 8.
                DataGridView2.Rows.Clear()
                Dim Ldam, SLdam As Double
                ' Ldam and SLdam come from grid columns 1 and 2. All straight bars are cut to Ldam
                ' − 2·Pdv, so with L = 6000 and Pdv = 25 each is 5950 long.
                Ldam = CDbl(DataGridView1.Rows(i).Cells(1).Value)
                SLdam = CDbl(DataGridView1.Rows(i).Cells(2).Value)

                ' The top schedule rows repeat the label rules: merged when the diameters match,
                ' split into "1" and "1a" when they differ, and shape 2 with end lengths from
                ' Teg_Ketren when that box is nonzero.
                If CheckT1.Checked = True Then
                    If Teg_Ketren.Text = "0" Or Teg_Ketren.Text = "" Then
                        If CDbl(CO_DKT1.Text) = CDbl(CO_DKT2.Text) Then
                            DataGridView2.Rows.Add("1", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKT1.Text), CDbl(Te_SLT1.Text) + CDbl(Te_SLT2.Text), SLdam, 1)
                        Else
                            DataGridView2.Rows.Add("1", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKT1.Text), CDbl(Te_SLT1.Text), SLdam, 1)
                            DataGridView2.Rows.Add("1a", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKT2.Text), CDbl(Te_SLT2.Text), SLdam, 1)
                        End If

                    Else
                        If CDbl(CO_DKT1.Text) = CDbl(CO_DKT2.Text) Then
                            DataGridView2.Rows.Add("1", Ldam - Pdv * 2, CDbl(Teg_Ketren.Text), CDbl(Teg_Ketren.Text), 0, CDbl(CO_DKT1.Text), CDbl(Te_SLT1.Text) + CDbl(Te_SLT2.Text), SLdam, 2)
                        Else
                            DataGridView2.Rows.Add("1", Ldam - Pdv * 2, CDbl(Teg_Ketren.Text), CDbl(Teg_Ketren.Text), 0, CDbl(CO_DKT1.Text), CDbl(Te_SLT1.Text), SLdam, 2)
                            DataGridView2.Rows.Add("1a", Ldam - Pdv * 2, CDbl(Teg_Ketren.Text), CDbl(Teg_Ketren.Text), 0, CDbl(CO_DKT2.Text), CDbl(Te_SLT2.Text), SLdam, 2)
                        End If

                    End If
                Else
                    If Teg_Ketren.Text = "0" Or Teg_Ketren.Text = "" Then

                        DataGridView2.Rows.Add("1", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKT1.Text), CDbl(Te_SLT1.Text), SLdam, 1)
                    Else
                        DataGridView2.Rows.Add("1", Ldam - Pdv * 2, CDbl(Teg_Ketren.Text), CDbl(Teg_Ketren.Text), 0, CDbl(CO_DKT1.Text), CDbl(Te_SLT1.Text), SLdam, 2)
                    End If
                End If

                If CheckD1.Checked = True Then
                    If Teg_keduoi.Text = "0" Or Teg_keduoi.Text = "" Then
                        If CDbl(CO_DKD1.Text) = CDbl(CO_DKD2.Text) Then
                            DataGridView2.Rows.Add("2", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKD1.Text), CDbl(Te_SLD1.Text) + CDbl(Te_SLD2.Text), SLdam, 1)
                        Else
                            DataGridView2.Rows.Add("2", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKD1.Text), CDbl(Te_SLD1.Text), SLdam, 1)
                            DataGridView2.Rows.Add("2a", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKD2.Text), CDbl(Te_SLD2.Text), SLdam, 1)
                        End If

                    Else
                        If CDbl(CO_DKD1.Text) = CDbl(CO_DKD2.Text) Then
                            DataGridView2.Rows.Add("2", Ldam - Pdv * 2, CDbl(Teg_keduoi.Text), CDbl(Teg_keduoi.Text), 0, CDbl(CO_DKD1.Text), CDbl(Te_SLD1.Text) + CDbl(Te_SLD2.Text), SLdam, 2)

                        Else
                            DataGridView2.Rows.Add("2", Ldam - Pdv * 2, CDbl(Teg_keduoi.Text), CDbl(Teg_keduoi.Text), 0, CDbl(CO_DKD1.Text), CDbl(Te_SLD1.Text), SLdam, 2)
                            DataGridView2.Rows.Add("2a", Ldam - Pdv * 2, CDbl(Teg_keduoi.Text), CDbl(Teg_keduoi.Text), 0, CDbl(CO_DKD2.Text), CDbl(Te_SLD2.Text), SLdam, 2)
                        End If

                    End If

                Else
                    If Teg_keduoi.Text = "0" Or Teg_keduoi.Text = "" Then

                        DataGridView2.Rows.Add("2", Ldam - Pdv * 2, "0", "0", 0, CDbl(CO_DKD1.Text), CDbl(Te_SLD1.Text), SLdam, 1)
                    Else
                        DataGridView2.Rows.Add("2", Ldam - Pdv * 2, CDbl(Teg_keduoi.Text), CDbl(Teg_keduoi.Text), 0, CDbl(CO_DKD1.Text), CDbl(Te_SLD1.Text), SLdam, 2)
                    End If
                End If

                ' The stirrup count is the length divided by the spacing, rounded, plus one; with
                ' L = 6000 and spacing 150 this gives 41. The stirrup's two sides are the section
                ' sizes less twice the cover.
                DataGridView2.Rows.Add("D1", Ho - Pdv * 2, B - Pdv * 2, 0, 0, Cog_DKN.Text, Round(Ldam / CDbl(Teg_KCN.Text), 0) + 1, SLdam, 5)
                ' The inner-tie count is the stirrup formula times the number of tie positions, so
                ' 3 positions at 41 give 123.
                If Da_trendam2 <> 0 Then
                    ' The count per tie position uses the Teg_KCT spacing, multiplied by the
                    ' number of inner ties drawn.
                    DataGridView2.Rows.Add("D2", Ho - Pdv * 2, B - Pdv * 2, 0, 0, Cog_DKT.Text, (Round(Ldam / CDbl(Teg_KCT.Text), 0) + 1) * Da_trendam2, SLdam, 4)
                Else
                End If
                ' Hanger bars add two schedule rows: "G", straight with count SL_TG, and "C",
                ' links spaced by KC_CG with shape code 4.
                If Check_COTGIA.Checked = True Then
                    DataGridView2.Rows.Add("G", Ldam - Pdv * 2, "0", "0", 0, CDbl(Co_Thepgia.Text), CDbl(SL_TG.Text), SLdam, 1)
                    DataGridView2.Rows.Add("C", B - Pdv * 2, B - Pdv * 2, 0, 0, DK_CG.Text, Round(Ldam / CDbl(KC_CG.Text), 0) + 1, SLdam, 4)
                End If

                ' Each schedule row is passed to Function_SUATK at the current cursor, and the
                ' cursor then drops 10 × scale; with scale 25 that is 250 per row. The loop stops
                ' before the last row of DataGridView2.
                For jj As Integer = 0 To DataGridView2.RowCount - 2
                    Dim poie6 As New Point3d(Xbd, Ybd, 0)
                    Dim XXX, YYY, ZZZ, TTT, SSS, fckk As Double
                    Dim Kieu, Solop, Solopngan As Integer
                    XXX = DataGridView2.Rows(jj).Cells(1).Value
                    YYY = DataGridView2.Rows(jj).Cells(2).Value
                    ZZZ = DataGridView2.Rows(jj).Cells(3).Value
                    TTT = DataGridView2.Rows(jj).Cells(4).Value
                    SSS = 0
                    Kieu = DataGridView2.Rows(jj).Cells(8).Value
                    Solop = DataGridView2.Rows(jj).Cells(6).Value
                    Solopngan = DataGridView2.Rows(jj).Cells(7).Value
                    fckk = DataGridView2.Rows(jj).Cells(5).Value

                    Call Function_SUATK(acBlkTbl, Kieu, CStr(DataGridView2.Rows(jj).Cells(0).Value), XXX, YYY, ZZZ, fckk, Solop, Solopngan, TTT, SSS, poie6, CDbl(Te_TLBV.Text))

                    Ybd = Ybd - 10 * CDbl(Te_TLBV.Text)
                Next

                SetLayer3(La_Block, La_Block_mau, True)
                Dim Diemludiem As New Point3d(Xbd, Ybd, 0)
                ' A short rule of width 10 × scale closes the block of schedule lines for this
                ' section.
                AddlineN(Diemludiem, New Point3d(Xbd + 10 * CDbl(Te_TLBV.Text), Ybd, 0))


                ' The section name is written vertically (rotation π/2) beside the schedule block,
                ' centred on the height of the rows just written: (RowCount − 1) × 10 × scale ÷ 2
                ' above the cursor.
                Dim pt As New Point3d(Xbd + 8 * CDbl(Te_TLBV.Text), Ybd + ((DataGridView2.RowCount - 1) * 10) * CDbl(Te_TLBV.Text) / 2, 0)
                Dim DBText_tmp As DBText = AddText(acBlkTbl, pt, Ddam, 75)
                DBText_tmp.Layer = "0"
                DBText_tmp.TextStyle = GetId("0. TT-Arial-B")
                DBText_tmp.WidthFactor = 0.8
                DBText_tmp.ColorIndex = 3
                DBText_tmp.Rotation = 1.570796
                DBText_tmp.VerticalMode = TextVerticalMode.TextVerticalMid
                DBText_tmp.HorizontalMode = TextHorizontalMode.TextCenter
                DBText_tmp.AlignmentPoint = New Point3d(Xbd + 5 * CDbl(Te_TLBV.Text), Ybd + ((DataGridView2.RowCount - 1) * 10) * CDbl(Te_TLBV.Text) / 2, 0)
            Next

            ' Called once after all grid rows have been drawn, still inside the document lock.
            Call acTrans_close()
        End Using

    End Sub

    ''' <summary>
    ''' Clearing the box puts 0 back in it. The second TextChanged that this causes sees "0" and
    ''' does nothing, so there is no loop.
    ''' </summary>
    Private Sub TeB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeB.TextChanged
        If TeB.Text = "" Then TeB.Text = 0
    End Sub

    Private Sub TECLS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TECLS.TextChanged
        If TECLS.Text = "" Then TECLS.Text = 0
    End Sub

    Private Sub TECRS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TECRS.TextChanged
        If TECRS.Text = "" Then TECRS.Text = 0
    End Sub

    ''' <summary>
    ''' Seeds the grid with one row so there is a section to draw: name "1", length 1 and count 1.
    ''' </summary>
    Private Sub Frm_BeamSection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Rows.Add("1", "1", "1")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Hide keeps the form instance and its entered values, so the next time the form is shown
        ' it starts from the same inputs.
        Me.Hide()

    End Sub



    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' CurrentRow must exist here; any exception inside the Try is swallowed, and the
            ' Finally still runs acTrans_close, including after the early Exit Sub paths.
            Dim kcRowIndex As Integer = DataGridView1.CurrentRow.Index
            Dim fBlkTblRecord As BlockTableRecord = BlockTable_open()

            Dim fPtOptions As New PromptPointOptions(vbLf & "Chọn điểm thứ 1")
            Dim fPtResult As PromptPointResult = acEd.GetPoint(fPtOptions)
            If fPtResult.Status <> PromptStatus.OK Then Exit Sub

            Dim fStartPoint As Point3d = fPtResult.Value
            If fPtResult.Status = PromptStatus.Error Then
                Exit Sub
            End If


            Dim fPtOptions2 As New PromptPointOptions(vbLf & "Chọn điểm thứ 2")
            ' The second pick is drawn from the first point as its base, so the user sees a
            ' rubber-band line while picking.
            fPtOptions2.UseBasePoint = True
            fPtOptions2.BasePoint = fStartPoint

            Dim fPtResult2 As PromptPointResult = acEd.GetPoint(fPtOptions2)

            Dim fEndPoint As Point3d = fPtResult2.Value

            If fPtResult2.Status <> PromptStatus.OK Then
                Exit Sub
            End If


            Dim x1, y1, x2, y2 As Double
            x1 = fStartPoint.X
            y1 = fStartPoint.Y
            x2 = fEndPoint.X
            y2 = fEndPoint.Y
            Dim L As Double
            ' The straight distance is divided by 10, passed through IntegerPart and multiplied by
            ' 10. A distance of 4237 is therefore written as IntegerPart(423.7) × 10 into the
            ' length column.
            L = IntegerPart(((((x2 - x1) ^ 2 + (y2 - y1) ^ 2) ^ 0.5) / 10)) * 10
            DataGridView1.Rows(kcRowIndex).Cells(1).Value = L

            ' The current cell moves to the next row only while the edited row is not one of the
            ' last two grid rows, so several lengths can be measured one after another.
            If kcRowIndex < DataGridView1.Rows.Count - 2 Then
                Dim NRowIndex As Integer = DataGridView1.CurrentRow.Index + 1
                Dim NextRow As DataGridViewRow

                If NRowIndex = DataGridView1.RowCount Then

                    NextRow = DataGridView1.Rows(0)

                Else
                    NextRow = DataGridView1.Rows(NRowIndex)

                End If

                DataGridView1.CurrentCell = NextRow.Cells(0)

                NextRow.Selected = True

            End If
        Catch ex As System.Exception

        Finally
            Call acTrans_close()
        End Try

    End Sub

    ''' <summary>
    ''' Only the displayed text is upper-cased; the stored cell value keeps its case, which is why
    ''' VEMATCAT applies UCase itself when it reads the name.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If Not e.Value Is Nothing Then
            e.Value = e.Value.ToString().ToUpper()
            e.FormattingApplied = True
        End If
    End Sub
End Class
