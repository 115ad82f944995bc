' Draws a pad footing detail into the current drawing space from the values typed into this form:
' a plan view, a section 1-1 placed below it, and a rebar schedule. VEMONGDON3T reads the text
' boxes into locals and locks the document. It then asks for the plan's top-left corner and
' derives every later coordinate from that point, the footing sizes, and level differences scaled
' by 1000. The combo boxes choose hooked or straight bottom bars, which bar layer lies lower, and
' staggered or equal starter-bar heights, while two check boxes add tie-beam stubs on the left or
' right. Drawing goes through blkTbl until acTrans_close; a reopened blkTbl2 then takes the level
' lines and the schedule, which is built by filling DataGridView2 and reading its rows back.
Imports System.Data.OleDb
Imports System.Math

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Imports MyCAD.MyFunction
Imports MyCAD.MyEntity
Imports MyCAD.MySystem
Imports MyCAD.MyTable
Imports MyCAD.MyTKT
Partial Public Class Frm_MongDon
    Inherits System.Windows.Forms.Form

    Public Sub VEMONGDON3T()
        ' The numeric boxes convert from Text to Double implicitly, so empty or non-numeric text
        ' throws here, before the Try below, and its Catch does not handle that exception.
        Dim tenmong As String = TB_Tenmong.Text
        Dim slmong As Double = TB_SLMONG.Text
        ' The three levels stay strings and are converted only where they are subtracted later.
        ' Their difference times 1000 gives the drawing depth, so a floor level of 0.000 and a
        ' bottom level of -1.500 give 1500.
        Dim cotnennha As String = TB_COTNENNHA.Text
        Dim cotmatgiang As String = TB_COTMATGIANG.Text
        Dim cotdaymong As String = TB_COTDAYMONG.Text
        Dim bmong As Double = TB_BMONG.Text 'kich thuoc mong theo phuong x
        Dim daimong As Double = TB_DAIMONG.Text 'kich thuoc mong theo phuong y
        Dim h1 As Double = TB_H1.Text
        Dim h2 As Double = TB_H2.Text
        Dim bcot As Double = TB_BCOT.Text 'canh cot
        Dim hcot As Double = TB_HCOT.Text 'canh cot
        ' By the formulas below, kcx is measured from the footing's left edge to the column
        ' centre, and kcy from the footing's bottom edge to the column centre.
        Dim kcx As Double = TB_KCX.Text 'khoang cach dinh vi cot
        Dim kcy As Double = TB_KCY.Text 'khoang cach dinh vi cot
        Dim bgiang As Double = TB_BGIANG.Text 'chieu rong giang
        Dim hgiang As Double = TB_HGIANG.Text
        Dim dkx As Double = TB_DKX.Text 'duong kinh theo phuong x
        Dim kctx As Double = TB_KCTX.Text 'khoang cach thep theo phuong x
        Dim dky As Double = TB_DKY.Text 'duong kinh theo phuong y
        Dim kcty As Double = TB_KCTY.Text 'khoang cach thep theo phuong y
        ' lopbv is the cover taken off bar ends and legs in both views and off the lengths in the
        ' schedule rows.
        Dim lopbv As Double = TB_abv.Text
        ' matbang is one reusable vertex list: each outline is added, drawn, then cleared, so
        ' dropping a Clear would merge the next shape into the previous one.
        Dim matbang As New Point2dCollection

        'xuat ban ve
        Try
        ' The lock is held for all drawing, including the second space opened after acTrans_close
        ' further down, and is released when the Using block ends after the schedule title is
        ' styled.
        Using acLckDoc As DocumentLock = acDoc.LockDocument()
            ' blkTbl is the active space returned by BlockTable_open; everything drawn before the
            ' mid-method acTrans_close is added through it.
            Dim blkTbl As BlockTableRecord = BlockTable_open() ' get active space

            ' Called once, before the first ChenBL insert, with a fixed drive path and the name
            ' TT-TEMPLATE.
            Call LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")

            '_______________________________________chèn bảng khung tên____________________________________________
            Dim Ptchen As Point3d
            Dim rec As String = ("Hãy chọn điểm vẽ móng")
            ' The picked point is the top-left corner of the plan; the footing extends bmong to
            ' the right and daimong downward from it.
            Ptchen = GetPoint3d(rec, CType(-1, PromptStatus))
            ' A cancelled prompt is recognised only as a result at (0,0), so picking exactly the
            ' origin also ends the command. Exit Sub still runs the Finally block below, and the
            ' Using releases the lock.
            If Ptchen.X = 0 And Ptchen.Y = 0 Then
                acTrans_close()
                Exit Sub
            End If

            Dim tdx As Double = Ptchen.X
            Dim tdy As Double = Ptchen.Y

            'xác định tọa độ thép cột
            Dim xthepDtren As Double = tdx + kcx - bcot / 2
            Dim ythepDcot As Double = tdy - daimong + kcy - hcot / 2

            'xác định tọa độ thép giằng
            Dim Xthgiang As Double = tdx + bmong / 2
            Dim Ythgiang As Double = tdy + 500

            ' %%U is the AutoCAD underline control code, so the name prints underlined; the
            ' quantity line becomes the second attribute.
            tenmong = "%%UMÓNG " & tenmong
            Dim BangTitlems(1) As String
            BangTitlems(0) = tenmong
            BangTitlems(1) = "(Sl= " & slmong & ")"
            Dim Ptchen_m As New Point3d(Xthgiang, Ythgiang, 0) ' insert point
            Call ChenBL(blkTbl, True, BangTitlems, Ptchen_m, "00.TT-Title", 25, La_Block)

            Xthgiang = tdx + bmong / 2
            Ythgiang = tdy - daimong - 800
            ' ReDim without Preserve blanks both entries, so only the first attribute is set for
            ' the section title.
            ReDim BangTitlems(1)
            BangTitlems(0) = "%%UMẶT CẮT 1-1"

            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(Xthgiang, Ythgiang, 0), "00.TT-Title", 25, La_Block)


            ReDim BangTitlems(1)
            BangTitlems(0) = cotnennha
            ' The floor-level symbol sits 2000 below the plan's bottom edge. This y is the common
            ' zero for the section, its dimensions and the hidden level lines drawn later.
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdx - 500 - 50, tdy - daimong - 2000, 0), "TT-Level Symbol-L", 25, La_Block)
            ReDim BangTitlems(1)
            BangTitlems(0) = cotmatgiang
            ' The tie-beam level symbol drops by the level difference times 1000. Abs makes the
            ' order of the two levels irrelevant, and the string levels are converted only for
            ' this subtraction.
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdx - 500 - 50, tdy - daimong - 2000 - Abs(cotnennha - cotmatgiang) * 1000, 0), "TT-Level Symbol-L", 25, La_Block)
            ReDim BangTitlems(1)

            '_______________________________________vẽ các nét thay đổi____________________________________________
            SetLayer(La_NetThay, La_NetThay_mau, True)
            ' Footing outline in plan, running clockwise from the picked corner; its id is kept as
            ' one hatch boundary.
            matbang.Add(New Point2d(tdx, tdy))
            matbang.Add(New Point2d(tdx + bmong, tdy))
            matbang.Add(New Point2d(tdx + bmong, tdy - daimong))
            matbang.Add(New Point2d(tdx, tdy - daimong))
            Dim dapo As ObjectId = AddPolyLine(blkTbl, matbang, True)
            matbang.Clear()

            SetLayer(La_Hatch, La_Hatch_mau, True)
            ' A second outline 100 outside the footing on every side; both ids go to AddHatchNew
            ' together, with the BT-LOT pattern at scale 20.
            matbang.Add(New Point2d(tdx - 100, tdy + 100))
            matbang.Add(New Point2d(tdx + bmong + 100, tdy + 100))
            matbang.Add(New Point2d(tdx + bmong + 100, tdy - daimong - 100))
            matbang.Add(New Point2d(tdx - 100, tdy - daimong - 100))
            Dim dapo5 As ObjectId = AddPolyLine(blkTbl, matbang, True)
            matbang.Clear()
            Dim idrang As New ObjectIdCollection()
            idrang.Add(dapo)
            idrang.Add(dapo5)
            AddHatchNew(blkTbl, idrang, "BT-LOT", 20)

            SetLayer(La_NetThay, La_NetThay_mau, True)
            ' Column section in plan, hatched on its own with BETONG.
            matbang.Add(New Point2d(xthepDtren, ythepDcot))
            matbang.Add(New Point2d(xthepDtren + bcot, ythepDcot))
            matbang.Add(New Point2d(xthepDtren + bcot, ythepDcot + hcot))
            matbang.Add(New Point2d(xthepDtren, ythepDcot + hcot))
            dapo = AddPolyLine(blkTbl, matbang, True)
            matbang.Clear()
            SetLayer(La_Hatch, La_Hatch_mau, True)
            Dim hatt_cot(0) As ObjectId
            hatt_cot(0) = dapo
            Dim Id_hatt_cot As New ObjectIdCollection(hatt_cot)
            AddHatch(blkTbl, Id_hatt_cot, "BETONG", 20)

            SetLayer(La_NetThay, La_NetThay_mau, True)
            ' Outline 50 outside the column. The 50 offset matches the shoulder beside the column
            ' at the top of the sloped part in section 1-1.
            matbang.Add(New Point2d(xthepDtren - 50, ythepDcot - 50))
            matbang.Add(New Point2d(xthepDtren + bcot + 50, ythepDcot - 50))
            matbang.Add(New Point2d(xthepDtren + bcot + 50, ythepDcot + hcot + 50))
            matbang.Add(New Point2d(xthepDtren - 50, ythepDcot + hcot + 50))
            dapo = AddPolyLine(blkTbl, matbang, True)
            matbang.Clear()
            ' Lines from each footing corner to the matching corner of that outline show the
            ' sloped top in plan.
            AddLine(blkTbl, New Point3d(tdx, tdy, 0), New Point3d(xthepDtren - 50, ythepDcot + hcot + 50, 0))
            AddLine(blkTbl, New Point3d(tdx + bmong, tdy, 0), New Point3d(xthepDtren + bcot + 50, ythepDcot + hcot + 50, 0))
            AddLine(blkTbl, New Point3d(tdx + bmong, tdy - daimong, 0), New Point3d(xthepDtren + bcot + 50, ythepDcot - 50, 0))
            AddLine(blkTbl, New Point3d(tdx, tdy - daimong, 0), New Point3d(xthepDtren - 50, ythepDcot - 50, 0))

            '_______________________________________THÉP CHỜ CỘT____________________________________________
            SetLayer3(La_ThepChu, La_ThepChu_mau, True)
            ' The combo text must match exactly; any other value, including empty, takes the
            ' straight-bar branch.
            If CB_Thepmong.Text = "Uốn móc" Then
                ' Hooked bar 1 in plan runs along x at lopbv + 100 above the footing's bottom
                ' edge. Both ends turn up by h1 and finish in 20×40 hooks, with the legs drawn
                ' folded into the plan.
                matbang.Add(New Point2d(tdx + lopbv + 20, tdy - daimong + h1 + lopbv + 100 - 40))
                matbang.Add(New Point2d(tdx + lopbv, tdy - daimong + h1 + lopbv + 100))
                matbang.Add(New Point2d(tdx + lopbv, tdy - daimong + lopbv + 100 + 20))
                matbang.Add(New Point2d(tdx + lopbv + 20, tdy - daimong + lopbv + 100))
                matbang.Add(New Point2d(tdx - lopbv + bmong - 20, tdy - daimong + lopbv + 100))
                matbang.Add(New Point2d(tdx - lopbv + bmong, tdy - daimong + lopbv + 100 + 20))
                matbang.Add(New Point2d(tdx - lopbv + bmong, tdy - daimong + lopbv + 100 + h1))
                matbang.Add(New Point2d(tdx - lopbv + bmong - 20, tdy - daimong + lopbv + 100 + h1 - 40))
                ' t lists zero-based vertices 2 and 4, which start the two short 20-unit bends at
                ' the lower corners of the list above.
                Dim t(1) As Integer
                t(0) = 2
                t(1) = 4
                AddPolyLinearcN(blkTbl, matbang, t, 1, False)
                matbang.Clear()

                ' Bar 2 runs along y at lopbv + 100 from the footing's left edge, with its legs
                ' laid to the right by h1; vertices 2 and 4 again start its bends.
                matbang.Add(New Point2d(tdx + lopbv + 100 + h1 - 40, tdy - lopbv - 20))
                matbang.Add(New Point2d(tdx + lopbv + 100 + h1, tdy - lopbv))
                matbang.Add(New Point2d(tdx + lopbv + 100 + 20, tdy - lopbv))
                matbang.Add(New Point2d(tdx + lopbv + 100, tdy - lopbv - 20))
                matbang.Add(New Point2d(tdx + lopbv + 100, tdy - daimong + lopbv + 20))
                matbang.Add(New Point2d(tdx + lopbv + 100 + 20, tdy - daimong + lopbv))
                matbang.Add(New Point2d(tdx + lopbv + 100 + h1, tdy - daimong + lopbv))
                matbang.Add(New Point2d(tdx + lopbv + 100 + h1 - 40, tdy - daimong + lopbv + 20))
                ReDim t(1)
                t(0) = 2
                t(1) = 4
                AddPolyLinearcN(blkTbl, matbang, t, 1, False)
                matbang.Clear()
            Else
                ' Straight bars keep the same lines but end in 40×20 ticks instead of legs.
                matbang.Add(New Point2d(tdx + lopbv + 40, tdy - daimong + lopbv + 100 + 20))
                matbang.Add(New Point2d(tdx + lopbv, tdy - daimong + lopbv + 100))
                matbang.Add(New Point2d(tdx - lopbv + bmong, tdy - daimong + lopbv + 100))
                matbang.Add(New Point2d(tdx - lopbv + bmong - 40, tdy - daimong + lopbv + 100 + 20))
                AddPolyLine(blkTbl, matbang, False)
                matbang.Clear()

                matbang.Add(New Point2d(tdx + lopbv + 100 + 20, tdy - lopbv - 40))
                matbang.Add(New Point2d(tdx + lopbv + 100, tdy - lopbv))
                matbang.Add(New Point2d(tdx + lopbv + 100, tdy - daimong + lopbv))
                matbang.Add(New Point2d(tdx + lopbv + 100 + 20, tdy - daimong + lopbv + 40))
                AddPolyLine(blkTbl, matbang, False)
                matbang.Clear()
            End If


            '________________________________db thep mong
            SetLayer3(La_dim, La_dim_mau, True)
            ' The dimension style is made current before any leader or dimension in this part is
            ' created.
            MyDimStyle.SetActive("TT 1-1-25")
            ' Bubble for bar 1: the mark, %%c (the diameter symbol) with dkx, and "a" with the
            ' spacing. Its leader starts on the bar 200 in from the right edge.
            ReDim BangTitlems(2)
            BangTitlems(0) = "1"
            BangTitlems(1) = "%%c" & dkx
            BangTitlems(2) = "a" & kctx
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdx + bmong, tdy - daimong - 200, 0), "BELVATRO-KHT", 25, La_Block)
            Dim Vtris1 As New Point3d(tdx + bmong - 200, tdy - daimong + 100 + lopbv, 0)
            Dim Vtris2 As New Point3d(tdx + bmong - 200, tdy - daimong - 200, 0)
            Dim Vtris3 As New Point3d(tdx + bmong, tdy - daimong - 200, 0)
            ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_ARCHTICK", 25)

            ReDim BangTitlems(2)
            BangTitlems(0) = "2"
            BangTitlems(1) = "%%c" & dky
            BangTitlems(2) = "a" & kcty
            ' The bar 2 bubble sits near the top-left, 250 right of that bar, with its leader
            ' added just below.
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdx + lopbv + 100 + 250, tdy - 200, 0), "BELVATRO-KHT", 25, La_Block)
            ' Only the first entry changes, so the two section markers carry "1" plus the bar 2
            ' diameter and spacing still held in entries 1 and 2.
            BangTitlems(0) = "1"
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdx - 250, tdy - daimong / 2, 0), "BELVATRO-Section-Up", 25, La_Block)
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdx + bmong + 250, tdy - daimong / 2, 0), "BELVATRO-Section-Up", 25, La_Block)

            'chen leader db ho
            Vtris1 = New Point3d(tdx + lopbv + 100, tdy - 200, 0)
            Vtris2 = New Point3d(tdx + lopbv + 100 + 150, tdy - 200, 0)
            Vtris3 = New Point3d(tdx + lopbv + 100 + 250, tdy - 200, 0)
            ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_ARCHTICK", 25)

            '_______________________________________vẽ mặt cắt móng____________________________________________
            Dim tdxkep As Double = tdx
            ' Section origin is the footing bottom, placed below the floor-level symbol by the
            ' floor-to-bottom depth. The box is read again here and holds the same text as
            ' cotdaymong. Example: floor 0.000, bottom -1.500 and daimong 1600 give tdy - 5100.
            Dim tdykep As Double = tdy - daimong - 2000 - Abs(cotnennha - TB_COTDAYMONG.Text) * 1000

            SetLayer(La_Hatch, La_Hatch_mau, True)
            ' Lean layer under the section: a band 100 thick and 100 wider than the footing on
            ' each side, hatched BT-LOT.
            matbang.Add(New Point2d(tdxkep - 100, tdykep))
            matbang.Add(New Point2d(tdxkep + bmong + 100, tdykep))
            matbang.Add(New Point2d(tdxkep + bmong + 100, tdykep - 100))
            matbang.Add(New Point2d(tdxkep - 100, tdykep - 100))
            dapo5 = AddPolyLine(blkTbl, matbang, True)
            idrang = New ObjectIdCollection()
            idrang.Add(dapo5)
            AddHatchNew(blkTbl, idrang, "BT-LOT", 20)
            matbang.Clear()

            SetLayer(La_NetThay, La_NetThay_mau, True)
            ' Closed outline traced clockwise from the bottom-left corner. It rises h1 up the left
            ' edge, slopes up to a 50 shoulder beside the column at h1 + h2, and follows the
            ' column faces up to floor level. It then mirrors that path down to the bottom-right
            ' corner.
            matbang.Add(New Point2d(tdxkep, tdykep))
            matbang.Add(New Point2d(tdxkep, tdykep + h1))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 - 50, tdykep + h1 + h2))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2, tdykep + h1 + h2))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000))
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000))
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2, tdykep + h1 + h2))
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 + 50, tdykep + h1 + h2))

            matbang.Add(New Point2d(tdxkep + bmong, tdykep + h1))
            matbang.Add(New Point2d(tdxkep + bmong, tdykep))
            AddPolyLine(blkTbl, matbang, True)
            matbang.Clear()

            '_______________________________________vẽ thép chờ____________________________________________
            SetLayer3(La_ThepChu, La_ThepChu_mau, True)
            If CB_Thepmong.Text = "Uốn móc" Then
                ' This box decides which layer lies lower. With X, the bent bar lies at lopbv and
                ' the dot row sits 20 above it; any other text raises the bar by 20 and drops the
                ' dots to lopbv.
                If CB_PHUONGCHIULUC.Text = "X" Then
                    ' Bar 1 in section: legs rise to h1 - lopbv above the bottom, giving equal top
                    ' and bottom cover, and are closed by 20×40 hooks.
                    matbang.Add(New Point2d(tdxkep + lopbv + 20, tdykep + lopbv + h1 - 2 * lopbv - 40))
                    matbang.Add(New Point2d(tdxkep + lopbv, tdykep + lopbv + h1 - 2 * lopbv))
                    matbang.Add(New Point2d(tdxkep + lopbv, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + lopbv + 20, tdykep + lopbv))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv - 20, tdykep + lopbv))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv, tdykep + lopbv + h1 - 2 * lopbv))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv - 20, tdykep + lopbv + h1 - 2 * lopbv - 40))
                    Dim t(1) As Integer
                    t(0) = 2
                    t(1) = 4
                    AddPolyLinearcN(blkTbl, matbang, t, 1, False)
                    matbang.Clear()

                    've thep doc1
                    ReDim TDD(0)
                    ReDim Preserve TDD(TDD.Length)
                    TDD(1).X = tdxkep + lopbv + 20 ' bat dau ve
                    TDD(1).Y = tdykep + lopbv + 20

                    ' Last dot position, 20 inside the cover at the right edge, matching the 20
                    ' inset of the first dot.
                    Dim tdxdauo As Double
                    tdxdauo = tdxkep + bmong - lopbv - 20

                    Dim khoangcachthepdau1 As Double
                    Dim socotdauc1 As Double
                    ' The bar count across the span is Int(span / kctx) + 1, and the pitch is then
                    ' span / count, so the dots stay evenly spaced and the last one lands exactly
                    ' on tdxdauo. Example: span 1460 with kcty 200 gives Int(7.3) + 1 = 8 and a
                    ' pitch of 182.5. kcty must be greater than zero.
                    socotdauc1 = Int(Abs(TDD(1).X - tdxdauo) / kcty) + 1
                    khoangcachthepdau1 = Abs(TDD(1).X - tdxdauo) / socotdauc1

                    Dim stt As Double
                    ' Indices 2 through socotdauc1 + 1 are filled, so the row holds socotdauc1 + 1
                    ' dots: 9 in the 1460 example, ending 1460 past the first. Since socotdauc1 is
                    ' at least 1, index 2 always exists, and the leaders further down rely on it.
                    For stt = 2 To socotdauc1 + 1 Step 1
                        ReDim Preserve TDD(stt)
                        TDD(stt).X = TDD(stt - 1).X + khoangcachthepdau1
                        TDD(stt).Y = TDD(1).Y
                    Next

                    Dim sttve As Integer
                    For sttve = 1 To UBound(TDD, 1) Step 1
                        ' Each dot is a block insert scaled by dky × 1.5 on the main-bar layer;
                        ' BangTitlems still holds the bar 2 bubble entries when passed here.
                        Call ChenBL(blkTbl, False, BangTitlems, New Point3d(TDD(sttve).X, TDD(sttve).Y, 0), "BELVATRO-Thepchu", dky * 1.5, La_ThepChu)
                    Next
                Else
                    ' Same hooked bar raised by 20, with its lower bends starting 40 above the
                    ' bottom.
                    matbang.Add(New Point2d(tdxkep + lopbv + 20, tdykep + lopbv + h1 - 2 * lopbv - 40))
                    matbang.Add(New Point2d(tdxkep + lopbv, tdykep + lopbv + h1 - 2 * lopbv))
                    matbang.Add(New Point2d(tdxkep + lopbv, tdykep + lopbv + 20 + 20))
                    matbang.Add(New Point2d(tdxkep + lopbv + 20, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv - 20, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv, tdykep + lopbv + 20 + 20))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv, tdykep + lopbv + h1 - 2 * lopbv))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv - 20, tdykep + lopbv + h1 - 2 * lopbv - 40))
                    Dim t(1) As Integer
                    t(0) = 2
                    t(1) = 4
                    AddPolyLinearcN(blkTbl, matbang, t, 1, False)
                    matbang.Clear()

                    've thep doc 2-yx
                    ReDim TDD(0)
                    ReDim Preserve TDD(TDD.Length)
                    TDD(1).X = tdxkep + lopbv + 20 ' bat dau ve
                    TDD(1).Y = tdykep + lopbv
                    Dim tdxdauo As Double
                    tdxdauo = tdxkep + bmong - lopbv - 20
                    Dim khoangcachthepdau1 As Double
                    Dim socotdauc1 As Double
                    socotdauc1 = Int(Abs(TDD(1).X - tdxdauo) / kcty) + 1
                    khoangcachthepdau1 = Abs(TDD(1).X - tdxdauo) / socotdauc1
                    Dim stt As Double
                    For stt = 2 To socotdauc1 + 1 Step 1
                        ReDim Preserve TDD(stt)
                        TDD(stt).X = TDD(stt - 1).X + khoangcachthepdau1
                        TDD(stt).Y = TDD(1).Y
                    Next
                    Dim sttve As Integer
                    For sttve = 1 To UBound(TDD, 1) Step 1
                        Call ChenBL(blkTbl, False, BangTitlems, New Point3d(TDD(sttve).X, TDD(sttve).Y, 0), "BELVATRO-Thepchu", dky * 1.5, La_ThepChu)
                    Next
                End If
            Else
                If CB_PHUONGCHIULUC.Text = "X" Then
                    ' Straight bar at lopbv with 40×20 end ticks; the dots sit 20 above it, as in
                    ' the hooked X case.
                    matbang.Add(New Point2d(tdxkep + lopbv + 40, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + lopbv, tdykep + lopbv))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv, tdykep + lopbv))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv - 40, tdykep + lopbv + 20))
                    AddPolyLine(blkTbl, matbang, False)
                    matbang.Clear()

                    've thep doc3-xy1
                    ReDim TDD(0)
                    ReDim Preserve TDD(TDD.Length)
                    TDD(1).X = tdxkep + lopbv + 20 ' bat dau ve
                    TDD(1).Y = tdykep + lopbv + 20
                    Dim tdxdauo As Double
                    tdxdauo = tdxkep + bmong - lopbv - 20
                    Dim khoangcachthepdau1 As Double
                    Dim socotdauc1 As Double
                    socotdauc1 = Int(Abs(TDD(1).X - tdxdauo) / kcty) + 1
                    khoangcachthepdau1 = Abs(TDD(1).X - tdxdauo) / socotdauc1
                    Dim stt As Double
                    For stt = 2 To socotdauc1 + 1 Step 1
                        ReDim Preserve TDD(stt)
                        TDD(stt).X = TDD(stt - 1).X + khoangcachthepdau1
                        TDD(stt).Y = TDD(1).Y
                    Next
                    Dim sttve As Integer
                    For sttve = 1 To UBound(TDD, 1) Step 1
                        Call ChenBL(blkTbl, False, BangTitlems, New Point3d(TDD(sttve).X, TDD(sttve).Y, 0), "BELVATRO-Thepchu", dky * 1.5, La_ThepChu)
                    Next
                Else
                    ' Straight bar raised to lopbv + 20, with the dot row at lopbv beneath it.
                    matbang.Add(New Point2d(tdxkep + lopbv + 40, tdykep + lopbv + 20 + 20))
                    matbang.Add(New Point2d(tdxkep + lopbv, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv, tdykep + lopbv + 20))
                    matbang.Add(New Point2d(tdxkep + bmong - lopbv - 40, tdykep + lopbv + 20 + 20))
                    AddPolyLine(blkTbl, matbang, False)
                    matbang.Clear()

                    've thep doc2-yx
                    ReDim TDD(0)
                    ReDim Preserve TDD(TDD.Length)
                    TDD(1).X = tdxkep + lopbv + 20 ' bat dau ve
                    TDD(1).Y = tdykep + lopbv
                    Dim tdxdauo As Double
                    tdxdauo = tdxkep + bmong - lopbv - 20
                    Dim khoangcachthepdau1 As Double
                    Dim socotdauc1 As Double
                    socotdauc1 = Int(Abs(TDD(1).X - tdxdauo) / kcty) + 1
                    khoangcachthepdau1 = Abs(TDD(1).X - tdxdauo) / socotdauc1
                    Dim stt As Double
                    For stt = 2 To socotdauc1 + 1 Step 1
                        ReDim Preserve TDD(stt)
                        TDD(stt).X = TDD(stt - 1).X + khoangcachthepdau1
                        TDD(stt).Y = TDD(1).Y
                    Next
                    Dim sttve As Integer
                    For sttve = 1 To UBound(TDD, 1) Step 1
                        Call ChenBL(blkTbl, False, BangTitlems, New Point3d(TDD(sttve).X, TDD(sttve).Y, 0), "BELVATRO-Thepchu", dky * 1.5, La_ThepChu)
                    Next
                End If
            End If

            ' Left starter bar: a foot turned 300 outward at 80 above the footing bottom, a 20
            ' bend, and an upright at the column face plus cover. The upright runs to 600 above
            ' floor level and ends in a 20×60 segment.
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 + lopbv - 300 + 40, tdykep + 80 + 20))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 + lopbv - 300, tdykep + 80))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 + lopbv - 20, tdykep + 80))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 + lopbv, tdykep + 80 + 20))

            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 + lopbv, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 600))
            matbang.Add(New Point2d(tdxkep + kcx - bcot / 2 + lopbv - 20, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 600 - 60))

            ' Vertex 2 starts the bend between foot and upright; this bar passes 1 with it and the
            ' right bar passes 2.
            Dim t1(0) As Integer
            t1(0) = 2
            AddPolyLinearcN(blkTbl, matbang, t1, 1, False)
            matbang.Clear()

            ' Right starter bar, mirrored about the column centre.
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv + 300 - 40, tdykep + 80 + 20))
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv + 300, tdykep + 80))
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv + 20, tdykep + 80))
            matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + 80 + 20))
            ' With Sole, the right bar stops 1000 above floor level instead of 600, so the two
            ' starter bars end 400 apart; any other text gives equal heights.
            If CB_Chocot.Text = "Sole" Then
                matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 1000))
                matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv + 20, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 1000 - 60))
            Else
                matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 600))
                matbang.Add(New Point2d(tdxkep + kcx + bcot / 2 - lopbv + 20, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 600 - 60))
            End If

            Dim t2(0) As Integer
            t2(0) = 2
            AddPolyLinearcN(blkTbl, matbang, t2, 2, False)
            matbang.Clear()

            'Ghi chu thép chờ
            Dim dt As DBText = AddText(blkTbl, New Point3d(tdxkep + kcx + bcot / 2 + 500, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0), "XEM CHI TIẾT THÉP CHỜ CỘT", 62.5)
            dt.Layer = La_Hatch
            Dim id As ObjectId = GetId("0. TT-Arial-B")
            dt.TextStyle = id
            dt.WidthFactor = 0.7
            dt.ColorIndex = 3
            dt.VerticalMode = TextVerticalMode.TextBottom
            ' For centred DBText, AutoCAD places the text from AlignmentPoint, so it is set to the
            ' same point as the insert position.
            dt.HorizontalMode = TextHorizontalMode.TextCenter
            dt.AlignmentPoint = New Point3d(tdxkep + kcx + bcot / 2 + 500, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            '_______________________________________vẽ legend mặt cắt móng cột____________________________________________
            'legend mong cot
            Vtris1 = New Point3d(tdxkep + kcx - bcot / 2 + lopbv, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            Vtris2 = New Point3d(tdxkep + kcx + bcot / 2 + 500, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            Vtris3 = New Point3d(tdxkep + kcx + bcot / 2 + 900, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_ARCHTICK", 25)

            Vtris1 = New Point3d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            Vtris2 = New Point3d(tdxkep + kcx + bcot / 2 + 500, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            Vtris3 = New Point3d(tdxkep + kcx + bcot / 2 + 900, tdykep + Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 + 300, 0)
            ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_ARCHTICK", 25)

            SetLayer3(La_ThepDai, La_ThepDai_mau, True)
            ' Two fixed ties across the column bars: one 100 above the footing bottom and one 50
            ' below the top of the sloped part.
            AddLine(blkTbl, New Point3d(tdxkep + kcx - bcot / 2 + lopbv, tdykep + 100, 0), New Point3d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + 100, 0))
            AddLine(blkTbl, New Point3d(tdxkep + kcx - bcot / 2 + lopbv, tdykep + h1 + h2 - 50, 0), New Point3d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + h1 + h2 - 50, 0))

            ' goi cot
            Dim n As Double = Abs(cotnennha - TB_COTDAYMONG.Text) * 1000 - h1 - h2
            Dim n3 As Double = Int(n / 100) 'so cot don
            Dim tdxcot As Double = tdxkep + kcx - bcot / 2 + lopbv
            Dim tdycot As Double = tdykep + h1 + h2 - 50
            Dim sttcot As Double
            For sttcot = 0 To n3 - 1 Step 1
                AddLine(blkTbl, New Point3d(tdxcot, tdycot + 100, 0), New Point3d(tdxkep + kcx + bcot / 2 - lopbv, tdycot + 100, 0))
                If sttcot = n3 - 1 Then
                    AddLine(blkTbl, New Point3d(tdxcot, tdykep + n + h1 + h2 - 50, 0), New Point3d(tdxkep + kcx + bcot / 2 - lopbv, tdykep + n + h1 + h2 - 50, 0))
                End If
                tdycot = tdycot + 100
            Next

            've ruot neo coc

            Dim tdxcoc As Double = tdx
            ' tdycoc is the tie-beam top in section, raised from the footing bottom by the
            ' tie-beam-to-bottom depth; each stub hangs hgiang below it.
            Dim tdycoc As Double = tdykep + Abs(cotmatgiang - TB_COTDAYMONG.Text) * 1000
            ' The left stub runs from the footing's left edge to the column's left face, and
            ' venetcat marks its cut end at the edge.
            If CHB_TRAI.Checked = True Then
                SetLayer(La_NetThay, La_NetThay_mau, True)
                matbang.Add(New Point2d(tdxcoc, tdycoc))
                matbang.Add(New Point2d(tdxcoc + kcx - bcot / 2, tdycoc))
                matbang.Add(New Point2d(tdxcoc + kcx - bcot / 2, tdycoc - hgiang))
                matbang.Add(New Point2d(tdxcoc, tdycoc - hgiang))
                AddPolyLine(blkTbl, matbang, False)
                venetcat(blkTbl, tdxcoc, tdycoc, tdxcoc, tdycoc - hgiang)
                matbang.Clear()
            End If


            ' The right stub mirrors it, from the column's right face to the footing's right edge.
            If CHB_PHAI.Checked = True Then
                SetLayer(La_NetThay, La_NetThay_mau, True)
                matbang.Add(New Point2d(tdxcoc + bmong, tdycoc))
                matbang.Add(New Point2d(tdxcoc + kcx + bcot / 2, tdycoc))
                matbang.Add(New Point2d(tdxcoc + kcx + bcot / 2, tdycoc - hgiang))
                matbang.Add(New Point2d(tdxcoc + bmong, tdycoc - hgiang))
                AddPolyLine(blkTbl, matbang, False)
                venetcat(blkTbl, tdxcoc + bmong, tdycoc, tdxcoc + bmong, tdycoc - hgiang)
                matbang.Clear()
            End If

            'Ghi chu thép ngang của Móng
            ReDim BangTitlems(2)
            BangTitlems(0) = "1"
            BangTitlems(1) = "%%c" & dkx
            BangTitlems(2) = "a" & kctx
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdxkep + 800, tdykep - 250, 0), "BELVATRO-KHT", 25, La_Block)
            ReDim BangTitlems(2)
            BangTitlems(0) = "2"
            BangTitlems(1) = "%%c" & dky
            BangTitlems(2) = "a" & kcty
            Call ChenBL(blkTbl, True, BangTitlems, New Point3d(tdxkep + 350, tdykep - 250, 0), "BELVATRO-KHT", 25, La_Block)

            'chen leader db ho
            If CB_PHUONGCHIULUC.Text = "X" Then
                Vtris1 = New Point3d(tdxkep + 600, tdykep + lopbv, 0)
                Vtris2 = New Point3d(tdxkep + 600, tdykep - 250, 0)
                Vtris3 = New Point3d(tdxkep + 800, tdykep - 250, 0)
                ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_ARCHTICK", 25)
                Vtris1 = New Point3d(tdxkep + lopbv + 20, tdykep + lopbv + 20, 0)
                Vtris2 = New Point3d(tdxkep + 150, tdykep - 250, 0)
                Vtris3 = New Point3d(tdxkep + 350, tdykep - 250, 0)
                ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_Origin", 0.04)
                Vtris1 = New Point3d(TDD(2).X, tdykep + lopbv + 20, 0)
                Vtris2 = New Point3d(tdxkep + 150, tdykep - 250, 0)
                Vtris3 = New Point3d(tdxkep + 350, tdykep - 250, 0)
                ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_Origin", 0.04)
            Else
                Vtris1 = New Point3d(tdxkep + 600, tdykep + lopbv + 20, 0)
                Vtris2 = New Point3d(tdxkep + 600, tdykep - 250, 0)
                Vtris3 = New Point3d(tdxkep + 800, tdykep - 250, 0)
                ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_ARCHTICK", 25)
                Vtris1 = New Point3d(tdxkep + lopbv + 20, tdykep + lopbv, 0)
                Vtris2 = New Point3d(tdxkep + 150, tdykep - 250, 0)
                Vtris3 = New Point3d(tdxkep + 350, tdykep - 250, 0)
                ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_Origin", 0.04)
                Vtris1 = New Point3d(TDD(2).X, tdykep + lopbv, 0)
                Vtris2 = New Point3d(tdxkep + 150, tdykep - 250, 0)
                Vtris3 = New Point3d(tdxkep + 350, tdykep - 250, 0)
                ChenLeader(blkTbl, Vtris1, Vtris2, Vtris3, "_Origin", 0.04)
            End If

            '_______________________________________vẽ dim mặt bằng móng  ____________________________________________
            SetLayer3(La_dim, La_dim_mau, True)
            MyDimStyle.SetActive("TT 1-1-25")

            'Móng
            Vtris1 = New Point3d(tdx - 250, tdy + 100, 0)
            Vtris2 = New Point3d(tdx - 250, tdy, 0)
            Vtris3 = New Point3d(tdx - 250, tdy - daimong, 0)
            Dim Vtris4 As New Point3d(tdx - 250, tdy - daimong - 100, 0)
            AddDimRotated(blkTbl, Vtris2, Vtris1, Ehuong.Trai, 150, Nothing)
            AddDimRotated(blkTbl, Vtris2, Vtris3, Ehuong.Trai, 150, Nothing)
            AddDimRotated(blkTbl, Vtris3, Vtris4, Ehuong.Trai, 150, Nothing)

            ' Bottom chain for the width, 250 below the plan: overhang, bmong, overhang.
            Vtris1 = New Point3d(tdx - 100, tdy - daimong - 250, 0)
            Vtris2 = New Point3d(tdx, tdy - daimong - 250, 0)
            Vtris3 = New Point3d(tdx + bmong, tdy - daimong - 250, 0)
            Vtris4 = New Point3d(tdx + bmong + 100, tdy - daimong - 250, 0)
            AddDimRotated(blkTbl, Vtris2, Vtris1, Ehuong.Duoi, 150, Nothing)
            AddDimRotated(blkTbl, Vtris2, Vtris3, Ehuong.Duoi, 150, Nothing)
            AddDimRotated(blkTbl, Vtris3, Vtris4, Ehuong.Duoi, 150, Nothing)

            'ho mong
            Vtris1 = New Point3d(tdx - 200, tdy - daimong - 2000, 0)
            Vtris2 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotmatgiang - cotnennha) * 1000, 0)
            Vtris3 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000, 0)
            AddDimRotated(blkTbl, Vtris1, Vtris2, Ehuong.Trai, 300, Nothing)
            AddDimRotated(blkTbl, Vtris2, Vtris3, Ehuong.Trai, 300, Nothing)

            'ho cot
            Vtris1 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotmatgiang - cotnennha) * 1000, 0)
            Vtris2 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 + h1 + h2, 0)
            Vtris3 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 + h1, 0)
            Vtris4 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000, 0)
            Dim Vtris5 As New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 - 100, 0)

            AddDimRotated(blkTbl, Vtris1, Vtris2, Ehuong.Trai, 150, Nothing)
            AddDimRotated(blkTbl, Vtris2, Vtris3, Ehuong.Trai, 150, Nothing)
            AddDimRotated(blkTbl, Vtris3, Vtris4, Ehuong.Trai, 150, Nothing)
            AddDimRotated(blkTbl, Vtris4, Vtris5, Ehuong.Trai, 150, Nothing)

            'Chi so truc duoi
            Vtris1 = New Point3d(tdx - 100, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 - 350, 0)
            Vtris2 = New Point3d(tdx, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 - 350, 0)
            Vtris3 = New Point3d(tdx + bmong, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 - 350, 0)
            Vtris4 = New Point3d(tdx + bmong + 100, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 - 350, 0)

            AddDimRotated(blkTbl, Vtris2, Vtris1, Ehuong.Duoi, 150, Nothing)
            AddDimRotated(blkTbl, Vtris2, Vtris3, Ehuong.Duoi, 150, Nothing)
            AddDimRotated(blkTbl, Vtris3, Vtris4, Ehuong.Duoi, 150, Nothing)

            ' Two 50-wide dimensions for the shoulders beside the column, 50 above the footing
            ' top.
            Vtris1 = New Point3d(tdx + kcx - bcot / 2, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 + h1 + h2 + 50, 0)
            Vtris2 = New Point3d(tdx + kcx - bcot / 2 - 50, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 + h1 + h2 + 50, 0)
            AddDimRotated(blkTbl, Vtris1, Vtris2, Ehuong.Tren, 50, Nothing)

            Vtris1 = New Point3d(tdx + kcx + bcot / 2, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 + h1 + h2 + 50, 0)
            Vtris2 = New Point3d(tdx + kcx + bcot / 2 + 50, tdy - daimong - 2000 - Abs(cotdaymong - cotnennha) * 1000 + h1 + h2 + 50, 0)
            AddDimRotated(blkTbl, Vtris1, Vtris2, Ehuong.Tren, 50, Nothing)

            ' The first space is passed to acTrans_close and reopened as blkTbl2. Everything after
            ' this goes through blkTbl2, and the Finally block calls acTrans_close again at the
            ' end.
            acTrans_close()
            Dim blkTbl2 As BlockTableRecord = BlockTable_open()
            ' The grid serves as a scratch table: cleared, filled with the two bar rows, then read
            ' back to draw the schedule.
            DataGridView2.Rows.Clear()

            Vtris1 = New Point3d(tdx - 200, tdy - daimong - 2000, 0)
            Vtris2 = New Point3d(tdx + bmong, tdy - daimong - 2000, 0)
            ' CENTER-linetype lines across the section at floor level and at tie-beam level, on
            ' the layer named from La_Netmanh plus "-Hidden".
            MyEntity.AddLineWithlayer(blkTbl2, Vtris1, Vtris2, La_Netmanh & "-Hidden", 67, "CENTER", 5)
            Vtris1 = New Point3d(tdx - 200, tdy - daimong - 2000 - Abs(cotmatgiang - cotnennha) * 1000, 0)
            Vtris2 = New Point3d(tdx + bmong, tdy - daimong - 2000 - Abs(cotmatgiang - cotnennha) * 1000, 0)
            MyEntity.AddLineWithlayer(blkTbl2, Vtris1, Vtris2, La_Netmanh & "-Hidden", 67, "CENTER", 5)

            '___________________________CHI TIET MONG DOC _______________________
            '____________________________________________________________________
            MyLayer.SetLayer(La_Block, La_Block_mau, True)
            '-------------------------TABLE THEP MONG-------------------
            If CB_Thepmong.Text = "Uốn móc" Then
                ' Row layout: mark, straight length (side minus two covers), two leg lengths h1 -
                ' 2·lopbv, 0, diameter, bar count, footing quantity, and then 2 for hooked or 1
                ' for straight. Count example: daimong 1600, lopbv 50 and kctx 200 give Int(1500 /
                ' 200) + 1 = 8.
                DataGridView2.Rows.Add("1", bmong - lopbv * 2, h1 - 2 * lopbv, h1 - 2 * lopbv, 0, dkx, Int((daimong - 2 * lopbv) / kctx) + 1, slmong, 2)
                DataGridView2.Rows.Add("2", daimong - lopbv * 2, h1 - 2 * lopbv, h1 - 2 * lopbv, 0, dky, Int((bmong - 2 * lopbv) / kcty) + 1, slmong, 2)
            Else
                DataGridView2.Rows.Add("1", bmong - lopbv * 2, h1 - 2 * lopbv, h1 - 2 * lopbv, 0, dkx, Int((daimong - 2 * lopbv) / kctx) + 1, slmong, 1)
                DataGridView2.Rows.Add("2", daimong - lopbv * 2, h1 - 2 * lopbv, h1 - 2 * lopbv, 0, dky, Int((bmong - 2 * lopbv) / kcty) + 1, slmong, 1)
            End If

            '_____TABLE THEP MONG____________________
            Dim tdxtt As Double = tdxkep + bmong / 2 - 2125
            Dim tdytt As Double = tdykep - 1500
            BangTitlems(0) = "%%UBẢNG THỐNG KÊ CỐT THÉP"
            Call ChenBL(blkTbl2, True, BangTitlems, New Point3d(tdxtt, tdytt, 0), "TKT_TD", 25, La_Block)
            tdytt = tdytt - 500
            Dim mat As Integer
            ' The bound RowCount - 2 leaves out the grid's last row. Cell 6 (bar count) goes to
            ' so_tt, cell 7 (footing quantity) to soluongsi and cell 8 (the 2 or 1) to Sothanh, in
            ' the argument order Function_SUATK receives them.
            For mat = 0 To DataGridView2.RowCount - 2 Step 1
                Dim DiemChenTKTmat As New Point3d(tdxtt, tdytt, 0)
                Dim I_thep As Double = DataGridView2.Rows(mat).Cells(1).Value 'chieu dai thanh thep
                Dim D1_thep As Double = DataGridView2.Rows(mat).Cells(2).Value
                Dim D2_thep As Double = DataGridView2.Rows(mat).Cells(3).Value
                Dim S_thep As Double = DataGridView2.Rows(mat).Cells(4).Value
                Dim GhichuS As Double = 0
                Dim Sothanh As Integer = DataGridView2.Rows(mat).Cells(8).Value
                Dim so_tt As Integer = DataGridView2.Rows(mat).Cells(6).Value
                Dim soluongsi As Integer = DataGridView2.Rows(mat).Cells(7).Value
                Dim duongkinh As Double = DataGridView2.Rows(mat).Cells(5).Value
                Function_SUATK(blkTbl2, Sothanh, DataGridView2.Rows(mat).Cells(0).Value, I_thep, D1_thep, D2_thep, duongkinh, so_tt, soluongsi, S_thep, GhichuS, DiemChenTKTmat, 25)
                tdytt = tdytt - 250
            Next
            ' After the loop, tdytt is one step below the last row. A 250 line is drawn there, and
            ' the footing name is centred (RowCount - 1) × 125 above it, which is 250 when
            ' RowCount is 3.
            AddlineN(New Point3d(tdxtt, tdytt, 0), New Point3d(tdxtt + 250, tdytt, 0))
            dt = AddText(blkTbl2, New Point3d(tdxtt + 200, tdytt + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0), tenmong, 75)
            dt.Layer = "0"
            ' If looking up the bold text style throws, the text falls back to the style named 0.
            Try
                Dim idtext As ObjectId = GetId("0. TT-Arial-B")
                dt.TextStyle = idtext
            Catch ex As System.Exception
                Dim k As ObjectId = GetId("0")
                dt.TextStyle = k
            End Try

            dt.WidthFactor = 0.8
            dt.ColorIndex = 3
            ' 1.570796 radians is about 90°, so the name reads upward along the schedule's side.
            dt.Rotation = 1.570796
            dt.VerticalMode = TextVerticalMode.TextVerticalMid
            dt.HorizontalMode = TextHorizontalMode.TextCenter
            dt.AlignmentPoint = New Point3d(tdxtt + 125, tdytt + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0)

        End Using

        ' Reached only when all of the drawing succeeded; any exception skips this line, and its
        ' message is printed instead.
        acEd.WriteMessage(vbLf & "BELVATRO-Tran Minh Khoa: Thanks for using ^^" & vbLf)
        Catch ex As System.Exception
            acEd.WriteMessage(vbLf & ex.Message & vbLf)
        Finally
        ' Runs on every exit from the Try, including the early Exit Sub and after an exception.
        acTrans_close()
        End Try
    End Sub
End Class
