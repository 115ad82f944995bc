' Takes footing and column-neck sizes plus a grid of neck sections, previews the current grid row
' on Panel2, and on request draws into the active AutoCAD drawing an elevation with starter bars,
' one plan section per grid row, and a bar schedule. VE_CO_COT reads the text boxes and combos,
' asks for an insertion point, and draws the elevation around it. It then walks DataGridView1,
' placing each section 1500 plus its width further right, and finally writes each row's bars into
' DataGridView2 and passes each schedule line to MyTKT.Function_SUATK. Grid clicks and edits, the
' round-section checkbox and form paints all copy column 4 into columns 6 and 8 and then call
' DOHOACOCOTBNEW. The preview and the drawing share the TDT array, but each ReDims and fills it
' before reading it.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports System.Uri
Public Class Frm_CoCot
    Dim ee As Integer
    Dim cc As Integer
    ''' <summary>
    ''' Bar centers for the section being drawn or previewed. They are filled from index 1 upward
    ''' and index 0 is left unused. VE_CO_COT and DOHOACOCOTBNEW each ReDim it before writing, so
    ''' neither reads the other's data.
    ''' </summary>
    Public TDT() As Toadothep
    Public TDD() As Toadothep
    ''' <summary>
    ''' One bar: its center, in drawing units or panel pixels, and DKTHEP, the size passed as the
    ''' bar block's scale in the drawing or as the dot size in the preview.
    ''' </summary>
    Structure Toadothep
        Dim X As Double
        Dim Y As Double
        Dim DKTHEP As Double
    End Structure
    Public DH1() As Dohoa
    Public DH2() As Dohoa
    ''' <summary>
    ''' Two end points of a segment. DH1 uses only X1/Y1, as the vertices of a closed outline.
    ''' </summary>
    Structure Dohoa
        Dim X1 As Single
        Dim Y1 As Single
        Dim X2 As Single
        Dim Y2 As Single
    End Structure
    Public XGmax As Single = 400
    ''' <summary>
    ''' Panel height used by Point2DN to turn upward Y into screen Y. With the preview centered at
    ''' OY = 200, half of 400, a shape symmetric about that center maps onto itself.
    ''' </summary>
    Public YGmax As Single = 400
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The drawing goes ahead when either check returns True. When both return False, the
        ' dialog is shown modally and the method returns without drawing.
        If _3T_Sec.Updatenew.KTKO() = False Then
            If _3T_Sec.Updatenew.KIEMTRAUPDATE() = False Then
                Dim hieu As New _3T_Sec.frmk
                hieu.ShowDialog()
                Exit Sub
            End If
        End If
        VE_CO_COT()
    End Sub
    ''' <summary>
    ''' Draws the elevation, then the sections, then the schedule, all from one picked point. Every
    ''' vertical offset in the elevation is measured from the picked y, with h1 as the base height,
    ''' CL as the neck height and m as the starter length above the neck.
    ''' </summary>
    Public Sub VE_CO_COT()
        Dim name() As String
        Dim n As Double
        Dim X1 As Double
        Dim A As Double
        Dim B As Double
        Dim L1 As Double
        Dim sodoan1 As Integer
        Dim sodoan2 As Integer
        Dim pcot As New Point2dCollection
        Dim pt1 As Point3d = Nothing
        Dim pt2 As Point3d = Nothing
        Dim pt3 As Point3d = Nothing
        Dim pt4 As Point3d = Nothing
        Dim soC1 As Double = 0
        Dim soC2 As Double = 0
        ' These text-to-Double conversions throw on text that is not a number, so a blank box
        ' stops the run before anything is drawn. The KeyPress filters below let only digits in,
        ' so these values are whole numbers.
        Dim abv As Double = TB_abv.Text
        Dim CTC As String = TE_CAOTRINHCOCOT.Text
        Dim CL As Double = TE_CHIEUSAUMONG.Text
        Dim h1 As Double = TE_CHIEUCAODAICOC.Text
        Dim m As Double = TE_CDAINEO.Text
        Dim d As Double = TE_DKCOCOT.Text
        Dim kcdai As Double = KC_DAICOCOT.Text
        ' Scale used for every annotation block and leader that follows.
        Dim thanl As Double = 25
        Dim tenco As String
        Dim dthep As Double
        Dim dthep_dai As Double
        Dim dkx As Double
        Dim kc As Double
        Dim dky As Double
        Dim sothanh As Double
        Dim sole As Boolean
        Dim i1 As Integer
        Dim kc1 As Double
        Dim CCB1 As Double
        Dim CCB12 As Double
        Dim Yt As Double
        Dim AA, AB, AC, CA, BB, CB, BA, CD As Double
        Dim chitietdai, goc, R, gocB, BB1 As Double
        Dim lx, ly As Double
        ' The document stays locked through the section and schedule parts as well. The Using
        ' block releases the lock even if a later step throws.
        Using acDoc.LockDocument()
            Dim tt As BlockTableRecord = BlockTable_open()

            MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")

            Dim pt As Point3d = MyInput.GetPoint3d("Hãy chọn điểm vẽ thép chờ cổ cột....")
            ' The point's components are Doubles, so comparing them with Nothing compares them
            ' with 0. The run ends here whenever both picked coordinates are 0.
            If pt.X = Nothing And pt.Y = Nothing Then Exit Sub

            Dim x As Double = pt.X
            Dim y As Double = pt.Y

            Dim I_POLY1 As ObjectId
            Dim I_POLY2 As ObjectId

            'Vẽ côt chờ cột
            MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)

            '---------------- chi tiết

            If CB_LoaiMong.SelectedIndex = 0 Then
                pcot.Add(New Point2d(x, y))
                pcot.Add(New Point2d(x + 1000, y))
                pcot.Add(New Point2d(x + 1000, y + h1))
                pcot.Add(New Point2d(x + 1000 - 390, y + h1))
                pcot.Add(New Point2d(x + 1000 - 390, y + h1 + CL))
                pcot.Add(New Point2d(x + 390, y + h1 + CL))
                pcot.Add(New Point2d(x + 390, y + h1))
                pcot.Add(New Point2d(x, y + h1))

                ReDim name(0)

                ' Only the rectangular base gets the TT-SS-PIPE block, placed at its bottom middle
                ' and stretched 1.1 in X.
                MyEntity.ChenBLScaleXYZ(tt, False, name, New Point3d(x + 500, y, 0), "TT-SS-PIPE", 1.1, 1, 1)
            Else
                pcot.Add(New Point2d(x, y))
                pcot.Add(New Point2d(x + 1000, y))
                pcot.Add(New Point2d(x + 1000, y + 200))
                pcot.Add(New Point2d(x + 1000 - 340, y + h1))
                pcot.Add(New Point2d(x + 1000 - 390, y + h1))
                pcot.Add(New Point2d(x + 1000 - 390, y + h1 + CL))
                pcot.Add(New Point2d(x + 390, y + h1 + CL))
                pcot.Add(New Point2d(x + 390, y + h1))
                pcot.Add(New Point2d(x + 340, y + h1))
                pcot.Add(New Point2d(x, y + 200))
            End If

            ' The closed outline is added, and pcot is emptied so it can be reused for the next
            ' shape.
            I_POLY1 = MyEntity.AddPolyLine(tt, pcot, True)
            pcot.Clear()
            MyLayer.SetLayer(La_Hatch, La_Hatch_mau, True)
            ' A strip 1200 by 100 sits under the base and reaches 100 past each side. Its outline
            ' is the only boundary passed to the BT-LOT hatch at scale 20.
            pcot.Add(New Point2d(x - 100, y))
            pcot.Add(New Point2d(x + 1100, y))
            pcot.Add(New Point2d(x + 1100, y - 100))
            pcot.Add(New Point2d(x - 100, y - 100))
            I_POLY2 = MyEntity.AddPolyLine(tt, pcot, True)
            pcot.Clear()
            'Add Hatch
            Dim objidcol As New ObjectIdCollection
            objidcol.Add(I_POLY2)

            MyEntity.AddHatch(tt, objidcol, "BT-LOT", 20)
            MyLayer.SetLayer3(La_ThepChu, La_ThepChu_mau, True)

            ' Starter bar 1 runs in the neck at x+420, 30 inside the neck face at x+390. It starts
            ' with a slanted end at height h1+CL+m and runs down to 150 above the base bottom
            ' (rectangular base) or 50 (sloped base). It then turns into a 300 leg back to x+100
            ' that ends in an upturned tip.
            If CB_LoaiMong.SelectedIndex = 0 Then
                pcot.Add(New Point2d(x + 420 + 20, y + h1 + CL + m - 70))
                pcot.Add(New Point2d(x + 420, y + h1 + CL + m))
                pcot.Add(New Point2d(x + 420, y + 30 + 20 + 100))
                pcot.Add(New Point2d(x + 400, y + 30 + 100))
                pcot.Add(New Point2d(x + 100, y + 30 + 100))
                pcot.Add(New Point2d(x + 100 + 70, y + 100 + 30 + 20))

                Dim I_nhom(0) As Integer
                I_nhom(0) = 2
                MyEntity.AddPolyLinearcN(tt, pcot, I_nhom, 2, False)

                pcot.Clear()
            Else
                pcot.Add(New Point2d(x + 420 + 20, y + h1 + CL + m - 70))
                pcot.Add(New Point2d(x + 420, y + h1 + CL + m))
                pcot.Add(New Point2d(x + 420, y + 50 + 20))
                pcot.Add(New Point2d(x + 400, y + 50))
                pcot.Add(New Point2d(x + 100, y + 50))
                pcot.Add(New Point2d(x + 100 + 70, y + 70))

                Dim I_nhom(0) As Integer
                I_nhom(0) = 2
                MyEntity.AddPolyLinearcN(tt, pcot, I_nhom, 2, False)

                pcot.Clear()
            End If

            ' Bar 2 mirrors bar 1 at x+580, 30 inside the far neck face at x+610. Its leg runs
            ' right to x+880. With CB_Chocot index 1 its top rises to 2m above the neck instead of
            ' m.
            If CB_Chocot.SelectedIndex = 0 Then
                If CB_LoaiMong.SelectedIndex = 0 Then
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 20, y + h1 + CL + m - 70))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + h1 + CL + m))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + 30 + 20 + 100))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60, y + 30 + 100))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280, y + 30 + 100))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280 - 70, y + 100 + 50))

                    Dim I_nhom(0) As Integer
                    I_nhom(0) = 2
                    MyEntity.AddPolyLinearcN(tt, pcot, I_nhom, 1, False)

                    pcot.Clear()
                Else
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 20, y + h1 + CL + m - 70))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + h1 + CL + m))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + 50 + 20))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60, y + 50))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280, y + 50))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280 - 70, y + 70))

                    Dim I_nhom(0) As Integer
                    I_nhom(0) = 2
                    MyEntity.AddPolyLinearcN(tt, pcot, I_nhom, 1, False)

                    pcot.Clear()
                End If
            Else
                If CB_LoaiMong.SelectedIndex = 0 Then
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 20, y + h1 + CL + 2 * m - 70))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + h1 + CL + 2 * m))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + 30 + 20 + 100))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60, y + 30 + 100))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280, y + 30 + 100))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280 - 70, y + 100 + 50))

                    Dim I_nhom(0) As Integer
                    I_nhom(0) = 2
                    MyEntity.AddPolyLinearcN(tt, pcot, I_nhom, 1, False)

                    pcot.Clear()
                Else
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 20, y + h1 + CL + 2 * m - 70))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + h1 + CL + 2 * m))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 40, y + 50 + 20))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60, y + 50))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280, y + 50))
                    pcot.Add(New Point2d(x + 420 + 20 + 100 + 60 + 280 - 70, y + 70))

                    Dim I_nhom(0) As Integer
                    I_nhom(0) = 2
                    MyEntity.AddPolyLinearcN(tt, pcot, I_nhom, 1, False)

                    pcot.Clear()
                End If
            End If

            ' Vẽ mặt cắt A-A
            MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)
            ' Ties are drawn 160 wide across the bars. One sits near the bottom (170 above base
            ' bottom, or 70 for the sloped base) and one sits 50 below the base top. After that
            ' one is drawn every kcdai while below h1-50+CL, which is the neck top minus 50.
            If CB_LoaiMong.SelectedIndex = 0 Then
                MyEntity.AddLine(tt, New Point3d(x + 420, y + 70 + 100, 0), New Point3d(x + 580, y + 70 + 100, 0))
                MyEntity.AddLine(tt, New Point3d(x + 420, y + h1 - 50, 0), New Point3d(x + 580, y + h1 - 50, 0))
                lx = x + 420
                ly = y + h1 - 50
                Dim dai As Double = 160
                For i As Integer = 0 To 100
                    ly = ly + kcdai
                    If ly < y + h1 - 50 + CL Then
                        MyEntity.AddLine(tt, New Point3d(lx, ly, 0), New Point3d(lx + dai, ly, 0))
                    Else
                        ' X1 counts the ties: the loop's ties plus the two fixed ones. Example:
                        ' kcdai 100 and CL 500 draw loop ties at +100 to +400, the loop breaks at
                        ' i = 4, and X1 = 6. If 101 steps never reach the top, X1 stays 0.
                        X1 = i + 2
                        Exit For
                    End If
                Next
            Else
                MyEntity.AddLine(tt, New Point3d(x + 420, y + 70, 0), New Point3d(x + 580, y + 70, 0))
                MyEntity.AddLine(tt, New Point3d(x + 420, y + h1 - 50, 0), New Point3d(x + 580, y + h1 - 50, 0))
                lx = x + 420
                ly = y + h1 - 50
                Dim dai As Double = 160
                For i As Integer = 0 To 100
                    ly = ly + kcdai
                    If ly < y + h1 - 50 + CL Then
                        MyEntity.AddLine(tt, New Point3d(lx, ly, 0), New Point3d(lx + dai, ly, 0))
                    Else
                        X1 = i + 2
                        Exit For
                    End If
                Next
            End If

            ' On the sloped-base path name was never allocated, so it gets one slot here.
            If name Is Nothing Then ReDim name(0)
            name(0) = "A"
            pcot.Add(New Point2d(x + 610, y + h1 + CL))
            pcot.Add(New Point2d(x + 390, y + h1 + CL))
            ' Section mark A is inserted on both sides of the neck at its mid-height, at x+195 and
            ' x+805.
            MyEntity.ChenBL(tt, True, name, New Point3d(x + 195, y + h1 + CL / 2, 0), "BELVATRO-Section-Up", 25, La_Block)
            MyEntity.ChenBL(tt, True, name, New Point3d(x + 390 + 390 + 25, y + h1 + CL / 2, 0), "BELVATRO-Section-Up", 25, La_Block)


            'Vẽ đai
            MyLayer.SetLayer3(La_Netmanh, La_Netmanh_mau, True)
            MyDimStyle.SetActive("TT 1-1-25")

            ' After the loop, ly is the first step at or past the limit, so ly-kcdai is the last
            ' tie drawn. This short line at x+500 joins that tie to the one below it, and mark 2
            ' labels that gap with diameter d and spacing kcdai.
            MyEntity.AddLine(tt, New Point3d(lx + 80, ly - kcdai, 0), New Point3d(lx + 80, ly - 2 * kcdai, 0))

            ReDim name(2)
            name(0) = "2"
            name(1) = "%%c" & d
            name(2) = "a" & kcdai
            MyEntity.ChenBL(tt, True, name, New Point3d(x + 120, ly - kcdai / 2 - kcdai, 0), "BELVATRO-KHT-L", thanl, La_Block)
            pt1 = New Point3d(x + 500, ly - kcdai / 2 - kcdai, 0)
            pt2 = New Point3d(x + 200, ly - kcdai / 2 - kcdai, 0)
            pt3 = New Point3d(x + 120, ly - kcdai / 2 - kcdai, 0)
            MyEntity.ChenLeader(tt, pt1, pt2, pt3, "_ARCHTICK", 25)


            ReDim name(2)
            name(0) = "1"
            name(1) = "THÉP CỔ CỘT"
            name(2) = ""
            ' Mark 1 sits 200 above the neck top, with a leader to bar 1 at x+420.
            MyEntity.ChenBL(tt, True, name, New Point3d(x - 100, y + h1 + CL + 200, 0), "BELVATRO-KHT-L", thanl, La_Block)
            pt1 = New Point3d(x + 420, y + h1 + CL + 200, 0)
            pt2 = New Point3d(x + 200, y + h1 + CL + 200, 0)
            pt3 = New Point3d(x - 100, y + h1 + CL + 200, 0)
            MyEntity.ChenLeader(tt, pt1, pt2, pt3, "_ARCHTICK", 25)
            ' Index 1 labels bar 2 separately as 1a, 200 higher. Otherwise a second leader from
            ' the same mark 1 label point reaches bar 2 at x+580.
            If CB_Chocot.SelectedIndex = 1 Then
                ReDim name(2)
                name(0) = "1a"
                name(1) = "THÉP CỔ CỘT"
                name(2) = ""
                MyEntity.ChenBL(tt, True, name, New Point3d(x - 100, y + h1 + CL + 400, 0), "BELVATRO-KHT-L", thanl, La_Block)
                pt1 = New Point3d(x + 580, y + h1 + CL + 400, 0)
                pt2 = New Point3d(x + 200, y + h1 + CL + 400, 0)
                pt3 = New Point3d(x - 100, y + h1 + CL + 400, 0)
                MyEntity.ChenLeader(tt, pt1, pt2, pt3, "_ARCHTICK", 25)
            Else
                pt1 = New Point3d(x + 580, y + h1 + CL + 200, 0)
                pt2 = New Point3d(x + 200, y + h1 + CL + 200, 0)
                pt3 = New Point3d(x - 100, y + h1 + CL + 200, 0)
                MyEntity.ChenLeader(tt, pt1, pt2, pt3, "_ARCHTICK", 25)
            End If


            ' The level symbol sits at the neck top, on the left, and shows the elevation text
            ' exactly as typed.
            ReDim name(1)
            name(0) = TE_CAOTRINHCOCOT.Text
            MyEntity.ChenBL(tt, True, name, New Point3d(x - 410, y + h1 + CL, 0), "TT-Level Symbol-L", thanl, La_Block)
            'Vẽ Tên 
            ReDim name(1)
            name(0) = "%%UTHÉP CHỜ CỔ CỘT"
            Dim toadoY As Double
            ' The title is placed 300 above the highest bar top, which is m above the neck or 2m
            ' with index 1.
            If CB_Chocot.SelectedIndex = 1 Then
                toadoY = y + h1 + CL + 2 * m + 300
            Else
                toadoY = y + h1 + CL + m + 300
            End If
            MyEntity.ChenBL(tt, True, name, New Point3d(x + 500, toadoY, 0), "00.TT-Title", thanl, La_Block)


            'Vẽ dim
            MyLayer.SetLayer(La_dim, La_dim_mau, True)
            ' Stacked dimensions at x-200 give CL (neck), m (starter above the neck) and, for
            ' index 1 only, the second m.
            pt1 = New Point3d(x - 200, y + h1, 0)
            pt2 = New Point3d(x - 200, y + h1 + CL, 0)
            pt3 = New Point3d(x - 200, y + h1 + CL + m, 0)
            pt4 = New Point3d(x - 200, y + h1 + CL + 2 * m, 0)
            MyEntity.AddDimRotated(tt, pt2, pt1, MyFunction.Ehuong.Trai, 150, Nothing)
            MyEntity.AddDimRotated(tt, pt2, pt3, MyFunction.Ehuong.Trai, 150, Nothing)
            If CB_Chocot.SelectedIndex = 1 Then
                MyEntity.AddDimRotated(tt, pt3, pt4, MyFunction.Ehuong.Trai, 150, Nothing)
            Else
            End If
            ' Center-pattern lines mark the base top and the neck top from x-200 across to x+1000.
            MyEntity.AddLineWithlayer(tt, New Point3d(x - 200, y + h1, 0), New Point3d(x + 1000, y + h1, 0), La_Netmanh & "-Hidden", 67, "CENTER", 5)
            MyEntity.AddLineWithlayer(tt, New Point3d(x - 200, y + h1 + CL, 0), New Point3d(x + 1000, y + h1 + CL, 0), La_Netmanh & "-Hidden", 67, "CENTER", 5)

            acTrans_close()

            '----------------  PHẦN THỐNG KÊ TIẾT DIỆN 
            Dim Ubtk As BlockTableRecord = BlockTable_open()

            ' Using Rows.Count - 2 as the upper bound skips the grid's last row. Each row becomes
            ' one section whose top-left corner is (fx, fy), with A along X and B downward.
            Dim sodong As Integer = DataGridView1.Rows.Count - 2
            Dim fx As Double = x + 2000
            Dim fy As Double = y + 1000
            '-------------------------------------- Vẽ cắt cán dọc 1 (chủ yếu)
            For i As Integer = 0 To sodong
                ' Columns are used as follows: 0 name, 1 member count, 2 width A, 3 depth B, 4 bar
                ' size, 5 extras per X face (bar count for round sections), and 7 extras per Y
                ' face. Columns 6 and 8 are read, but every bar here is drawn with the column-4
                ' size.
                tenco = DataGridView1.Rows(i).Cells(0).Value
                L1 = DataGridView1.Rows(i).Cells(1).Value
                A = DataGridView1.Rows(i).Cells(2).Value
                B = DataGridView1.Rows(i).Cells(3).Value
                dthep = DataGridView1.Rows(i).Cells(4).Value
                dthep_dai = DataGridView1.Rows(i).Cells(5).Value
                dkx = DataGridView1.Rows(i).Cells(6).Value
                kc = DataGridView1.Rows(i).Cells(7).Value
                dky = DataGridView1.Rows(i).Cells(8).Value
                ' ghi hình ảnh
                ReDim name(1)
                name(0) = "%%UMẶT CẮT A-A"
                ' The title shows the upper-cased name and the member count.
                name(1) = UCase(tenco) & " (SL=" & L1 & ")"
                MyEntity.ChenBL(tt, True, name, New Point3d(fx + A / 2, fy + 600, 0), "00.TT-Title", thanl, La_Block)

                If CheckBox_cotcot.Checked = False Then
                    MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)
                    MyEntity.VEHINHCHUNHAT(tt, fx, fy, A, B, abv, "")
                    'VẼ ĐAI
                    MyEntity.VedaiKin(tt, fx, fy, fx + A, fy - B, abv, "", 20)

                    MyEntity.ChenLeader(tt, New Point3d(fx + A - abv, fy - B / 2, 0), New Point3d(fx + A + 50, fy - B / 2, 0), New Point3d(fx + A + 200, fy - B / 2, 0), "_ARCHTICK", thanl)

                    MyLayer.SetLayer(La_dim, La_dim_mau, True)
                    ' The left dimension moves from 100 to 300 out when a Y face carries 4 or more
                    ' extra bars.
                    If kc < 4 Then
                        MyEntity.AddDimRotated(tt, New Point3d(fx - 100, fy, 0), New Point3d(fx - 100, fy - B, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    Else
                        MyEntity.AddDimRotated(tt, New Point3d(fx - 300, fy, 0), New Point3d(fx - 300, fy - B, 0), MyFunction.Ehuong.Trai, 150, Nothing)
                    End If

                    MyEntity.AddDimRotated(tt, New Point3d(fx, fy - B - 100, 0), New Point3d(fx + A, fy - B - 100, 0), MyFunction.Ehuong.Duoi, 150, Nothing)

                    'Vẽ thép chủ 
                    n = 4 + dthep_dai * 2 + kc * 2
                    sodoan1 = Int(dthep_dai) : sodoan2 = Int(kc) : soC1 = 0 : soC2 = 0
                    ' Bar centers are inset abv+20 from each face. AA/AC bound the top row and
                    ' CA/CB bound the right column, and only these four feed the spacing below.
                    AA = fx + abv + 20
                    AB = fy - abv - 20

                    AC = fx + A - abv - 20
                    CA = fy - abv - 20

                    BB = fx + A - abv - 20
                    CB = fy - B + abv + 20

                    BA = fx + abv + 20
                    CD = fy - B + abv + 20
                    ' ReDim gives indices 0..n. The four edges below fill exactly 1..n clockwise
                    ' from the top-left corner. Example for 2 and 1: 1 is a corner, 2–3 are top
                    ' extras, 4 a corner, 5 a right extra, 6 a corner, 7–8 bottom extras, 9 a
                    ' corner and 10 a left extra.
                    ReDim TDT(n)
                    '--------A1B1-----------------
                    TDT(1).X = fx + abv + 20
                    TDT(1).Y = fy - abv - 20
                    TDT(1).DKTHEP = dthep

                    i1 = 2
                    ' A count of 0 equals Nothing for a Double, so only the top-right corner is
                    ' added. Otherwise the extras split the row evenly at (AC-AA)/(count+1).
                    ' Example: A 300, abv 30 and 3 extras give 200/4 = 50.
                    If dthep_dai = Nothing Or dthep_dai.ToString = Nothing Then
                        TDT(i1).X = fx + A - abv - 20
                        TDT(i1).Y = fy - abv - 20
                        TDT(i1).DKTHEP = dthep
                        i1 += 1
                    Else
                        sodoan1 = Int(dthep_dai)
                        kc1 = (AC - AA) / (sodoan1 + 1)
                        CCB1 = fx + abv + 20 + kc1
                        For j As Integer = 1 To sodoan1
                            TDT(i1).X = CCB1
                            TDT(i1).Y = fy - abv - 20
                            TDT(i1).DKTHEP = dthep
                            i1 += 1
                            CCB1 = CCB1 + kc1
                        Next
                        TDT(i1).X = fx + A - abv - 20
                        TDT(i1).Y = fy - abv - 20
                        TDT(i1).DKTHEP = dthep
                        i1 += 1
                    End If
                    '------------------B2A2
                    If kc = Nothing Or kc.ToString = Nothing Then
                        TDT(i1).X = fx + A - abv - 20
                        TDT(i1).Y = fy - B + abv + 20
                        TDT(i1).DKTHEP = dthep
                        i1 += 1
                    Else
                        ' The right face is filled downward from one spacing below the top bar
                        ' row, ending with the bottom-right corner.
                        sodoan2 = Int(kc)
                        kc1 = (CA - CB) / (sodoan2 + 1)
                        CCB12 = fy - abv - 20 - kc1
                        For j As Integer = 1 To sodoan2
                            TDT(i1).X = fx + A - abv - 20
                            TDT(i1).Y = CCB12
                            TDT(i1).DKTHEP = dthep
                            i1 += 1
                            CCB12 = CCB12 - kc1
                        Next
                        TDT(i1).X = fx + A - abv - 20
                        TDT(i1).Y = fy - B + abv + 20
                        TDT(i1).DKTHEP = dthep

                        i1 += 1
                    End If
                    '------------------BA

                    If dthep_dai = Nothing Or dthep_dai.ToString = Nothing Then
                        TDT(i1).X = fx + abv + 20
                        TDT(i1).Y = fy - B + abv + 20
                        TDT(i1).DKTHEP = dthep
                        i1 += 1
                    Else
                        ' The bottom row runs right to left, mirroring the top, and ends with the
                        ' bottom-left corner.
                        sodoan1 = Int(dthep_dai)
                        kc1 = (AC - AA) / (sodoan1 + 1)
                        CCB1 = fx + A - abv - 20 - kc1
                        For j As Integer = 1 To sodoan1
                            TDT(i1).X = CCB1
                            TDT(i1).Y = fy - B + abv + 20
                            TDT(i1).DKTHEP = dthep
                            i1 += 1
                            CCB1 = CCB1 - kc1
                        Next
                        TDT(i1).X = fx + abv + 20
                        TDT(i1).Y = fy - B + abv + 20
                        TDT(i1).DKTHEP = dthep
                        i1 += 1
                    End If
                    '------------------AD
                    If kc = Nothing Or kc.ToString = Nothing Then
                    Else
                        sodoan2 = Int(kc)
                        kc1 = (CA - CB) / (sodoan2 + 1)
                        CCB12 = fy + abv + 20 - B + kc1
                        For j As Integer = 1 To sodoan2
                            TDT(i1).X = fx + abv + 20
                            TDT(i1).Y = CCB12
                            TDT(i1).DKTHEP = dthep
                            i1 += 1
                            CCB12 = CCB12 + kc1
                        Next
                    End If

                    ' DKTHEP scales each bar block. In "Sole" mode even indices use the -2 block,
                    ' so the two bar marks alternate around the section.
                    For j As Integer = 1 To UBound(TDT)

                        If CB_Chocot.Text = "Sole" Then
                            If j Mod 2 = 0 Then
                                MyEntity.ChenBL(tt, False, name, New Point3d(TDT(j).X, TDT(j).Y, 0), "BELVATRO-Thepchu-2", TDT(j).DKTHEP, La_ThepChu)
                            Else
                                MyEntity.ChenBL(tt, False, name, New Point3d(TDT(j).X, TDT(j).Y, 0), "BELVATRO-Thepchu", TDT(j).DKTHEP, La_ThepChu)
                            End If
                        Else
                            MyEntity.ChenBL(tt, False, name, New Point3d(TDT(j).X, TDT(j).Y, 0), "BELVATRO-Thepchu", TDT(j).DKTHEP, La_ThepChu)
                        End If
                    Next

                    'Vẽ cạnh X
                    MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                    ' Yt is the index of the top-right corner: the top-left corner, the top
                    ' extras, then this corner.
                    Yt = dthep_dai + 2
                    ' Odd indices strictly between 2 and sodoan1+2 are the 2nd, 4th and so on of
                    ' the top extras, starting at index 3. Each gets a tie straight down to the
                    ' bottom bar row, and soC1 counts them. Example: 3 top extras at indices 2–4
                    ' give a tie at index 3 only.
                    For j As Integer = 1 To UBound(TDT)
                        If j Mod 2 = 1 Then
                            If (2 < j) Then
                                If (j < sodoan1 + 2) Then
                                    EntityBeam.DaiCDung(tt, New Point3d(TDT(j).X, TDT(j).Y, 0), New Point3d(TDT(j).X, fy + abv + 20 - B, 0), "")
                                    soC1 += 1
                                End If
                            End If
                        End If
                    Next
                    ' Right-face extras run from Yt+1 to Yt+kc. Those at even offsets from Yt
                    ' (Yt+2, Yt+4 and so on) get a tie from the left bar line across to that bar,
                    ' counted in soC2. Example: kc = 3 ties only Yt+2.
                    For i2 As Double = Yt + 1 To UBound(TDT)
                        If ((i2 - Yt) Mod 2) = 0 Then
                            If (i2 < sodoan1 + sodoan2 + 3) Then
                                EntityBeam.DaiCngang(tt, New Point3d(fx + abv + 20, TDT(i2).Y, 0), New Point3d(TDT(i2).X, TDT(i2).Y, 0), "")
                                soC2 += 1
                            End If
                        End If
                    Next

                    If CB_Chocot.Text = "Sole" Then
                        sole = True
                    Else
                        sole = False
                    End If
                    ' Labels sit 300 right of the top-right corner: mark 1 is 200 above it, and in
                    ' Sole mode mark 1a is 400 above, led from the bar just before the corner.
                    If sole Then
                        MyEntity.ChenLeader(tt, New Point3d(TDT(Yt - 1).X, TDT(Yt - 1).Y, 0), New Point3d(TDT(Yt - 1).X, TDT(Yt - 1).Y + 400, 0), New Point3d(TDT(Yt).X + 300, TDT(Yt).Y + 400, 0), "_Origin", 0.04)
                    End If
                    MyEntity.ChenLeader(tt, New Point3d(TDT(Yt).X, TDT(Yt).Y, 0), New Point3d(TDT(Yt).X, TDT(Yt).Y + 200, 0), New Point3d(TDT(Yt).X + 300, TDT(Yt).Y + 200, 0), "_Origin", 0.04)
                    'ghi ki hiệu thép
                    If sole Then
                        ReDim name(2)
                        name(0) = "1"
                        name(1) = n / 2 & "%%C" & dthep
                        name(2) = ""
                        MyEntity.ChenBL(tt, True, name, New Point3d(TDT(Yt).X + 300, TDT(Yt).Y + 200, 0), "BELVATRO-KHT", thanl, La_Block)

                        ReDim name(2)
                        name(0) = "1a"
                        name(1) = n / 2 & "%%C" & dthep
                        name(2) = ""
                        MyEntity.ChenBL(tt, True, name, New Point3d(TDT(Yt).X + 300, TDT(Yt).Y + 400, 0), "BELVATRO-KHT", thanl, La_Block)
                    Else
                        ReDim name(2)
                        name(0) = "1"
                        name(1) = n & "%%C" & dthep
                        name(2) = ""
                        MyEntity.ChenBL(tt, True, name, New Point3d(TDT(Yt).X + 300, TDT(Yt).Y + 200, 0), "BELVATRO-KHT", thanl, La_Block)
                    End If

                    ' KY HIÊU THÉP ĐAI
                    MyEntity.ChenLeader(tt, New Point3d(fx + A - abv, fy - B / 2, 0), New Point3d(fx + A - abv + 250, fy - B / 2, 0), New Point3d(fx + A - abv + 280, fy - B / 2, 0), "_ARCHTICK", thanl)
                    'Ghi kí hiệu thép
                    ReDim name(2)
                    name(0) = "D"
                    name(1) = "%%C" & TE_DKCOCOT.Text
                    name(2) = "a" & KC_DAICOCOT.Text
                    MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 280, fy - B / 2, 0), "BELVATRO-KHT", thanl, La_Block)

                    'VẼ DỌC 
                    'VẼ ĐỌC VẼ NGANG BỔ SUNG
                    Dim vtcotcot As Double
                    ' The C1 leader starts on the tie at TDT(3), the first one the vertical loop
                    ' draws. It starts 200 below the top face when B is at least 250, otherwise at
                    ' mid-depth.
                    If soC1 > 0 And soC2 = 0 Then
                        If B >= 250 Then
                            vtcotcot = fy - 200
                        Else
                            vtcotcot = fy - B / 2
                        End If
                        MyEntity.ChenLeader(tt, New Point3d(TDT(3).X + 20, vtcotcot, 0), New Point3d(TDT(3).X - 200, TDT(3).Y + 200, 0), New Point3d(TDT(3).X - 400, TDT(3).Y + 200, 0), "_ARCHTICK", thanl)
                        'Ghi kí hiệu thép
                        ReDim name(2)
                        name(0) = "C1"
                        name(1) = "%%C" & TE_DKCOCOT.Text
                        name(2) = "a" & KC_DAICOCOT.Text
                        MyEntity.ChenBL(tt, True, name, New Point3d(TDT(3).X - 400, TDT(3).Y + 200, 0), "BELVATRO-KHT-L", thanl, La_Block)
                    End If
                    ' TDT(Yt+2) is the first bar the horizontal loop ties, so the C2 leader starts
                    ' just above it.
                    If soC1 = 0 And soC2 > 0 Then
                        MyEntity.ChenLeader(tt, New Point3d(fx + A / 2, TDT(Yt + 2).Y + 20, 0), New Point3d(fx + A / 2, fy - B / 2 - 250, 0), New Point3d(fx + A - abv + 280, fy - B / 2 - 250, 0), "_ARCHTICK", thanl)
                        'Ghi kí hiệu thép
                        ReDim name(2)
                        name(0) = "C2"
                        name(1) = "%%C" & TE_DKCOCOT.Text
                        name(2) = "a" & KC_DAICOCOT.Text
                        MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 280, fy - B / 2 - 250, 0), "BELVATRO-KHT", thanl, La_Block)

                    End If
                    If soC1 > 0 And soC2 > 0 Then
                        MyEntity.ChenLeader(tt, New Point3d(TDT(3).X + 20, fy - 200, 0), New Point3d(TDT(3).X - 200, TDT(3).Y + 200, 0), New Point3d(TDT(3).X - 400, TDT(3).Y + 200, 0), "_ARCHTICK", 25)
                        'Ghi kí hiệu thép
                        ReDim name(2)
                        name(0) = "C1"
                        name(1) = "%%C" & TE_DKCOCOT.Text
                        name(2) = "a" & KC_DAICOCOT.Text
                        MyEntity.ChenBL(tt, True, name, New Point3d(TDT(3).X - 400, TDT(3).Y + 200, 0), "BELVATRO-KHT-L", thanl, La_Block)
                        MyEntity.ChenLeader(tt, New Point3d(fx + A - 200, TDT(Yt + 2).Y + 20, 0), New Point3d(fx + A - 200, fy - B / 2 - 250, 0), New Point3d(fx + A - abv + 280, fy - B / 2 - 250, 0), "_ARCHTICK", 25)
                        'Ghi kí hiệu thép
                        ReDim name(2)
                        name(0) = "C2"
                        name(1) = "%%C" & TE_DKCOCOT.Text
                        name(2) = "a" & KC_DAICOCOT.Text
                        MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 280, fy - B / 2 - 250, 0), "BELVATRO-KHT", thanl, La_Block)

                    End If
                    acTrans_close()
                    ' The next section starts 1500 right of this one's right edge.
                    fx = fx + 1500 + A
                Else
                    ' For a round section, A is the diameter. The outline is centered at (fx+A/2,
                    ' fy-A/2) and the tie circle lies abv inside it.
                    MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)
                    MyEntity.Addcicle(tt, New Point3d(fx + A / 2, fy - A / 2, 0), A / 2)
                    MyLayer.SetLayer(La_ThepDai, La_ThepDai_mau, True)
                    MyEntity.Addcicle(tt, New Point3d(fx + A / 2, fy - A / 2, 0), A / 2 - abv)

                    MyLayer.SetLayer(La_dim, La_dim_mau, True)
                    MyEntity.AddDimRotated(tt, New Point3d(fx - 100, fy, 0), New Point3d(fx - 100, fy - A, 0), MyFunction.Ehuong.Trai, 150, Nothing)

                    MyEntity.AddDimRotated(tt, New Point3d(fx, fy - A - 100, 0), New Point3d(fx + A, fy - A - 100, 0), MyFunction.Ehuong.Duoi, 150, Nothing)
                    ' In round mode column 5 is the number of bars and column 4 is their size.
                    n = DataGridView1.Rows(i).Cells(5).Value
                    ReDim TDT(n)
                    chitietdai = DataGridView1.Rows(i).Cells(4).Value
                    TDT(1).X = fx + A - abv - 20
                    TDT(1).Y = fy - A / 2
                    TDT(1).DKTHEP = chitietdai

                    ' Bars sit on a ring of radius A/2-abv-20. Bar 1 is at angle 0 (the rightmost
                    ' point) and the others follow every 2π/n. Example: n = 8 gives 45° steps.
                    goc = 2 * PI / n
                    R = A / 2 - abv - 20
                    gocB = goc
                    For i3 As Double = 2 To n
                        If gocB <= (PI / 2) Then
                            TDT(i3).X = fx + A / 2 + Math.Cos(gocB) * R
                            TDT(i3).Y = fy - A / 2 + Math.Sin(gocB) * R
                            TDT(i3).DKTHEP = chitietdai
                        ElseIf (PI / 2) < gocB <= PI Then
                            BB1 = PI - gocB
                            TDT(i3).X = fx + A / 2 - Math.Cos(BB1) * R
                            TDT(i3).Y = fy - A / 2 + Math.Sin(BB1) * R
                            TDT(i3).DKTHEP = chitietdai
                        ElseIf PI < gocB < 3 * PI / 4 Then
                            BB1 = gocB - PI
                            TDT(i3).X = fx + A / 2 - Math.Cos(BB1) * R
                            TDT(i3).Y = fy - A / 2 - Math.Sin(BB1) * R
                            TDT(i3).DKTHEP = chitietdai
                        ElseIf gocB >= 3 * PI / 4 Then
                            BB1 = 2 * PI - gocB
                            TDT(i3).X = fx + A / 2 + Math.Cos(BB1) * R
                            TDT(i3).Y = fy - A / 2 - Math.Sin(BB1) * R
                            TDT(i3).DKTHEP = chitietdai
                        End If
                        gocB += goc
                    Next
                    For j As Integer = 1 To UBound(TDT)

                        If CB_Chocot.Text = "Sole" Then
                            If j Mod 2 = 0 Then
                                MyEntity.ChenBL(tt, False, name, New Point3d(TDT(j).X, TDT(j).Y, 0), "BELVATRO-Thepchu-2", TDT(j).DKTHEP, La_ThepChu)
                            Else
                                MyEntity.ChenBL(tt, False, name, New Point3d(TDT(j).X, TDT(j).Y, 0), "BELVATRO-Thepchu", TDT(j).DKTHEP, La_ThepChu)
                            End If
                        Else
                            MyEntity.ChenBL(tt, False, name, New Point3d(TDT(j).X, TDT(j).Y, 0), "BELVATRO-Thepchu", TDT(j).DKTHEP, La_ThepChu)
                        End If


                    Next

                    ' The leaders go from bars 2 and 3 to labels 300 right of the tie circle, at
                    ' 200 and 400 above those bars.
                    If CB_Chocot.Text = "Sole" Then
                        MyEntity.ChenLeader(tt, New Point3d(TDT(3).X, TDT(3).Y, 0), New Point3d(TDT(3).X, TDT(3).Y + 400, 0), New Point3d(fx + A - abv + 300, TDT(3).Y + 400, 0), "_Origin", 0.04)
                    End If
                    MyEntity.ChenLeader(tt, New Point3d(TDT(2).X, TDT(2).Y, 0), New Point3d(TDT(2).X, TDT(2).Y + 200, 0), New Point3d(fx + A - abv + 300, TDT(2).Y + 200, 0), "_Origin", 0.04)


                    'ghi ki hiệu thép
                    If CB_Chocot.Text = "Sole" Then
                        ReDim name(2)
                        name(0) = "1"
                        name(1) = n / 2 & "%%C" & chitietdai
                        name(2) = ""
                        MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 300, TDT(2).Y + 200, 0), "BELVATRO-KHT", thanl, La_Block)
                        ReDim name(2)
                        name(0) = "1a"
                        name(1) = n / 2 & "%%C" & chitietdai
                        name(2) = ""
                        MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 300, TDT(3).Y + 400, 0), "BELVATRO-KHT", thanl, La_Block)
                    Else
                        ReDim name(2)
                        name(0) = "1"
                        name(1) = n & "%%C" & chitietdai
                        name(2) = ""
                        MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 300, TDT(2).Y + 200, 0), "BELVATRO-KHT", thanl, La_Block)

                    End If

                    ' KY HIÊU THÉP ĐAI
                    MyEntity.ChenLeader(tt, New Point3d(fx + A - abv, fy - A / 2, 0), New Point3d(fx + A - abv + 250, fy - A / 2, 0), New Point3d(fx + A - abv + 300, fy - A / 2, 0), "_ARCHTICK", 25)
                    'Ghi kí hiệu thép
                    ReDim name(2)
                    name(0) = "D"
                    name(1) = "%%C" & TE_DKCOCOT.Text
                    name(2) = "a" & KC_DAICOCOT.Text
                    MyEntity.ChenBL(tt, True, name, New Point3d(fx + A - abv + 300, fy - A / 2, 0), "BELVATRO-KHT", thanl, La_Block)
                    soC1 = 0
                    soC2 = 0
                    acTrans_close()
                    fx = fx + 1500 + A
                End If
            Next

            MyLayer.SetLayer(La_Block, La_Block_mau, True)

            'THỐNG KÊ THÔNG TIN
            Dim gg As Double
            Dim mm As Double

            gg = fx
            mm = y + 1500
            ' By this point name already holds at least two slots, and only the first is replaced.
            name(0) = "%%UBẢNG THỐNG KÊ CỐT THÉP"
            MyEntity.ChenBL(Ubtk, True, name, New Point3d(gg, mm, 0), "TKT_TD", 25, La_Block)

            mm = mm - 500

            For i As Integer = 0 To DataGridView1.RowCount - 2
                ' sothanh repeats the section's bar count n: 4 corners plus two faces of each kind
                ' of extra.
                sothanh = 4 + CDbl(DataGridView1.Rows(i).Cells(5).Value) * 2 + CDbl(DataGridView1.Rows(i).Cells(7).Value) * 2

                dthep = DataGridView1.Rows(i).Cells(4).Value
                L1 = DataGridView1.Rows(i).Cells(1).Value : A = DataGridView1.Rows(i).Cells(2).Value : B = DataGridView1.Rows(i).Cells(3).Value : n = DataGridView1.Rows(i).Cells(5).Value
                ' The section ties every other extra bar on a face: one C1 per two extras on X, one C2 per two on Y.
                soC1 = Int(CDbl(DataGridView1.Rows(i).Cells(5).Value) / 2) : soC2 = Int(CDbl(DataGridView1.Rows(i).Cells(7).Value) / 2)
                'Tạo mảng đổ dữ liệu
                If CheckBox_cotcot.Checked = False Then
                    ' DataGridView2 is cleared and refilled for each member. Its columns are mark,
                    ' lengths 1–4, bar size, bar count, member count and shape code, matching the
                    ' reads in the loop below.
                    DataGridView2.Rows.Clear()
                    If CB_LoaiMong.SelectedIndex = 0 Then
                        If CB_Chocot.Text = "Sole" Then
                            ' The bar is h1+CL+m less 150 long, matching its bottom 150 above the
                            ' base, and has a 300 leg (x+100 to x+400 in the elevation). Mark 1a
                            ' is m longer because its top is drawn at 2m. Example: h1 800, CL 500,
                            ' m 600 give 1750.
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 150, 300, 0, 0, dthep, sothanh / 2, L1, 3)
                            Me.DataGridView2.Rows.Add("1a", CL + m + h1 - 150 + m, 300, 0, 0, dthep, sothanh / 2, L1, 3)

                        Else
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 150, 300, 0, 0, dthep, sothanh, L1, 3)
                        End If
                    Else
                        If CB_Chocot.Text = "Sole" Then
                            ' For the sloped base the vertical length drops by 100 instead of 150.
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 100, 300, 0, 0, dthep, sothanh / 2, L1, 3)
                            Me.DataGridView2.Rows.Add("1a", CL + m + h1 - 100 + m, 300, 0, 0, dthep, sothanh / 2, L1, 3)
                        Else
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 100, 300, 0, 0, dthep, sothanh, L1, 3)
                        End If
                    End If

                    ' The outer tie is the section less cover on each side. Its count X1 comes
                    ' from the elevation's tie loop, so every member's D, C1 and C2 counts share
                    ' it.
                    Me.DataGridView2.Rows.Add("D", A - 2 * abv, B - 2 * abv, 0, 0, TE_DKCOCOT.Text, X1, L1, 5)

                    ' Cross-ties are listed per direction: C1 spans the depth B and C2 the width
                    ' A, each with soC tie legs per tie level, which gives X1 times soC pieces.
                    If soC1 > 0 And soC2 = 0 Then
                        Me.DataGridView2.Rows.Add("C1", B - 2 * abv, 0, 0, 0, TE_DKCOCOT.Text, X1 * soC1, L1, "4")
                    End If
                    If soC2 > 0 And soC1 = 0 Then
                        Me.DataGridView2.Rows.Add("C2", A - 2 * abv, 0, 0, 0, TE_DKCOCOT.Text, X1 * soC2, L1, "4")
                    End If
                    If soC1 > 0 And soC2 > 0 Then
                        Me.DataGridView2.Rows.Add("C1", B - 2 * abv, 0, 0, 0, TE_DKCOCOT.Text, X1 * soC1, L1, "4")
                        Me.DataGridView2.Rows.Add("C2", A - 2 * abv, 0, 0, 0, TE_DKCOCOT.Text, X1 * soC2, L1, "4")
                    End If
                Else
                    ' Round rows take the bar count straight from column 5, and their D line uses
                    ' shape 6 instead of 5.
                    DataGridView2.Rows.Clear()
                    If CB_LoaiMong.SelectedIndex = 0 Then
                        If CB_Chocot.Text = "Sole" Then
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 150, 300, 0, 0, dthep, n / 2, L1, 3)
                            Me.DataGridView2.Rows.Add("1a", CL + m + h1 - 150 + m, 300, 0, 0, dthep, n / 2, L1, 3)

                        Else
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 150, 300, 0, 0, dthep, n, L1, 3)
                        End If
                    Else
                        If CB_Chocot.Text = "Sole" Then
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 100, 300, 0, 0, dthep, n / 2, L1, 3)
                            Me.DataGridView2.Rows.Add("1a", CL + m + h1 - 100 + m, 300, 0, 0, dthep, n / 2, L1, 3)
                        Else
                            Me.DataGridView2.Rows.Add("1", CL + m + h1 - 100, 300, 0, 0, dthep, n, L1, 3)
                        End If
                    End If

                    Me.DataGridView2.Rows.Add("D", A - 2 * abv, B - 2 * abv, 0, 0, TE_DKCOCOT.Text, X1, L1, 6)

                End If

                ' Every DataGridView2 row except its last becomes one schedule line, and each line
                ' sits 250 lower than the previous one.
                For k As Integer = 0 To DataGridView2.RowCount - 2
                    Dim P2 As New Point3d(gg, mm, 0)
                    Dim vL1 As Double = DataGridView2.Rows(k).Cells(1).Value
                    Dim vL2 As Double = DataGridView2.Rows(k).Cells(2).Value
                    Dim vL3 As Double = DataGridView2.Rows(k).Cells(3).Value
                    Dim vL4 As Double = DataGridView2.Rows(k).Cells(4).Value
                    Dim vGoc As Double = 0
                    Dim vShape As Integer = DataGridView2.Rows(k).Cells(8).Value
                    Dim vSL As Integer = DataGridView2.Rows(k).Cells(6).Value
                    Dim vSCK As Integer = DataGridView2.Rows(k).Cells(7).Value
                    Dim vDK As Double = DataGridView2.Rows(k).Cells(5).Value

                    MyTKT.Function_SUATK(Ubtk, vShape, DataGridView2.Rows(k).Cells(0).Value, vL1, vL2, vL3, vDK, vSL, vSCK, vL4, vGoc, P2, 25)
                    mm = mm - 250
                Next

                ' A 250-long line closes the member's group of schedule lines.
                MyEntity.AddlineN(New Point3d(gg, mm, 0), New Point3d(gg + 250, mm, 0))
                ' The member name is written turned 90° (1.570796 rad) beside the group and
                ' centered on the group's height, which is RowCount-1 lines of 250. Example: 3
                ' lines center it 375 above mm.
                Dim Arial As DBText = MyEntity.AddText(Ubtk, New Point3d(gg + 200, mm + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0), "%%U" & UCase(DataGridView1.Rows(i).Cells(0).Value), 75)

                ' Style, width, color and justification are set after the text is created. With
                ' centered justification the text is placed by AlignmentPoint, so that point is
                ' set last.
                Arial.Layer = "0"
                Dim id As ObjectId = MyTextStyle.GetId("0. TT-Arial-B")
                DirectCast(Arial, DBText).TextStyle = id
                DirectCast(Arial, DBText).WidthFactor = 0.8
                Arial.ColorIndex = 3
                DirectCast(Arial, DBText).Rotation = 1.570796
                DirectCast(Arial, DBText).VerticalMode = TextVerticalMode.TextVerticalMid
                DirectCast(Arial, DBText).HorizontalMode = TextHorizontalMode.TextCenter
                DirectCast(Arial, DBText).AlignmentPoint = New Point3d(gg + 125, mm + (DataGridView2.RowCount - 1) * 10 * 25 / 2, 0)
            Next
        End Using
        acEd.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thanks for using ^^" & vbLf)

        acTrans_close()
    End Sub

    ''' <summary>
    ''' Both combos share this handler, so changing either one swaps the picture.
    ''' </summary>
    Private Sub CB_Chocot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Chocot.SelectedIndexChanged, CB_LoaiMong.SelectedIndexChanged
        Picturecocot()
    End Sub

    ''' <summary>
    ''' Shows one of four images, chosen by the base type and the CB_Chocot index.
    ''' </summary>
    Function Picturecocot()
        If CB_LoaiMong.SelectedIndex = 0 Then
            If CB_Chocot.SelectedIndex = 0 Then
                PictureBox1.Image() = My.Resources.Resources.E1
            Else
                PictureBox1.Image() = My.Resources.Resources.E2
            End If
        Else
            If CB_Chocot.SelectedIndex = 0 Then
                PictureBox1.Image() = My.Resources.Resources.E3
            Else
                PictureBox1.Image() = My.Resources.Resources.E4
            End If
        End If
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Try
            ' The current row, not the clicked cell's row, has its column 4 copied into columns 6
            ' and 8 and is previewed. On the grid's last row the row above is previewed as well,
            ' so it is drawn last. Any exception, for example when there is no current row, is
            ' dropped.
            Dim HH As Integer = DataGridView1.CurrentRow.Index
            DataGridView1.Rows(HH).Cells(6).Value = DataGridView1.Rows(HH).Cells(4).Value
            DataGridView1.Rows(HH).Cells(8).Value = DataGridView1.Rows(HH).Cells(4).Value
            DOHOACOCOTBNEW(HH)
            If HH = DataGridView1.Rows.Count - 1 Then
                DOHOACOCOTBNEW(HH - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' Columns 6 and 8 are written below; Mono raises this event for an unchanged value too.
        If e.ColumnIndex = 6 Or e.ColumnIndex = 8 Then Exit Sub
        Try
            ' Uses CurrentRow rather than e.RowIndex, so a change to another row refreshes the row
            ' that has focus.
            Dim HH As Integer = DataGridView1.CurrentRow.Index
            DataGridView1.Rows(HH).Cells(6).Value = DataGridView1.Rows(HH).Cells(4).Value
            DataGridView1.Rows(HH).Cells(8).Value = DataGridView1.Rows(HH).Cells(4).Value
            DOHOACOCOTBNEW(HH)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every cell click resyncs columns 6 and 8 with column 4 and redraws the preview. Exceptions
    ''' are dropped.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim HH As Integer = DataGridView1.CurrentRow.Index
            DataGridView1.Rows(HH).Cells(6).Value = DataGridView1.Rows(HH).Cells(4).Value
            DataGridView1.Rows(HH).Cells(8).Value = DataGridView1.Rows(HH).Cells(4).Value
            DOHOACOCOTBNEW(HH)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws a scaled plan of row HANG on Panel2 around (200, 200): the outline, the tie and dots
    ''' for the bars. The rectangle uses the Y-flip of Point2DN, and the round section uses raw
    ''' panel coordinates.
    ''' </summary>
    Sub DOHOACOCOTBNEW(ByVal HANG As Integer)
        Try
            Dim OX As Double = 200
            Dim OY As Double = 200
            Dim Pens As New Pen(Color.Green, 2)
            Dim G As Graphics = Panel2.CreateGraphics
            ' Refresh repaints the panel first. If the drawing came before it, the repaint would
            ' wipe it.
            Panel2.Refresh()
            Dim A As Single = DataGridView1.Rows(HANG).Cells(2).Value
            Dim B As Single = DataGridView1.Rows(HANG).Cells(3).Value

            'Tính tỷ lệ - Kích thước chuẩn là 300
            Dim maxkc As Integer
            Dim TL As Double
            ' The larger side maps to 300 pixels. Example: A 440 and B 220 give a half-width of
            ' about 150 and a half-height of about 75.
            If A <= B Then
                TL = 300 / B
                maxkc = 0
            Else
                TL = 300 / A
                maxkc = 1
            End If
            Dim chan As Single = Int(A)
            Dim chaM As Single = Int(B)
            If Not CheckBox_cotcot.Checked Then
                ' DH1(4) repeats DH1(0), so the four segments drawn next close the outline.
                ReDim DH1(4)
                '------------ Vẽ mặt bằng cổ cột
                DH1(0).X1 = OX - Int(chan / 2 * TL)
                DH1(0).Y1 = OY + Int(chaM / 2 * TL)

                DH1(1).X1 = OX + Int(chan / 2 * TL)
                DH1(1).Y1 = OY + Int(chaM / 2 * TL)

                DH1(2).X1 = OX + Int(chan / 2 * TL)
                DH1(2).Y1 = OY - Int(chaM / 2 * TL)

                DH1(3).X1 = OX - Int(chan / 2 * TL)
                DH1(3).Y1 = OY - Int(chaM / 2 * TL)

                DH1(4).X1 = OX - Int(chan / 2 * TL)
                DH1(4).Y1 = OY + Int(chaM / 2 * TL)

                For sin As Integer = 1 To 4
                    G.DrawLine(Pens, Point2DN(DH1(sin - 1).X1, DH1(sin - 1).Y1), Point2DN(DH1(sin).X1, DH1(sin).Y1))
                Next

                ' The tie is inset 25*TL on every side and has corners of diameter 30*TL. Its raw
                ' coordinates match the flipped outline because both are symmetric about y = 200.
                DrawRoundedRectangle(G, DH1(3).X1 + Int(25 * TL), DH1(3).Y1 + Int(25 * TL), DH1(2).X1 - DH1(3).X1 - Int(50 * TL), DH1(1).Y1 - DH1(2).Y1 - Int(50 * TL), Int(30 * TL))
                'Day thep
                Dim cc As Integer = DH1(3).X1 + Int(25 * TL + 15 * TL)
                Dim dd As Integer = DH1(2).X1 - Int(25 * TL + 15 * TL)

                Dim ee As Integer = DH1(3).X1 + Int(25 * TL + 15 * TL)
                Dim ff As Integer = DH1(2).X1 - Int(25 * TL + 15 * TL)

                Dim ZZ1 As Integer = DH1(3).Y1 + Int(25 * TL + 15 * TL)
                Dim ZZ2 As Integer = DH1(3).Y1 + Int(25 * TL + 15 * TL)

                Dim ZZ3 As Integer = DH1(1).Y1 - Int(25 * TL + 15 * TL)
                Dim ZZ4 As Integer = DH1(1).Y1 - Int(25 * TL + 15 * TL)

                Dim TDuong As Double
                Dim Tnhay As Double
                Dim DoanN As Double
                Dim DoanX As Double
                Dim Xnao As Integer

                ' The corner dots use the column-4 size scaled by TL.
                Tnhay = DataGridView1.Rows(HANG).Cells(4).Value
                Tnhay = Int(Tnhay * TL)
                Vecocnhoi(Color.Red, Tnhay, cc, ZZ1, Tnhay, Panel2)
                Vecocnhoi(Color.Red, Tnhay, dd, ZZ2, Tnhay, Panel2)
                Vecocnhoi(Color.Red, Tnhay, ee, ZZ3, Tnhay, Panel2)
                Vecocnhoi(Color.Red, Tnhay, ff, ZZ4, Tnhay, Panel2)

                'Cổ cột
                TDuong = DataGridView1.Rows(HANG).Cells(6).Value
                TDuong = Int(TDuong * TL)
                DoanN = Int(DataGridView1.Rows(HANG).Cells(5).Value)
                DoanX = Int((dd - cc) / (DoanN + 1))

                Xnao = cc
                For TruongXu As Double = 1 To DoanN
                    Xnao = Xnao + DoanX
                    Vecocnhoi(Color.Red, TDuong, Xnao, ZZ1, TDuong, Panel2)
                    Vecocnhoi(Color.Red, TDuong, Xnao, ZZ4, TDuong, Panel2)
                Next
                ' Extras along Y use the column-8 size and the column-7 count, spaced the same way
                ' between ZZ1 and ZZ3 on both side columns.
                TDuong = DataGridView1.Rows(HANG).Cells(8).Value
                TDuong = Int(TDuong * TL)
                DoanN = Int(DataGridView1.Rows(HANG).Cells(7).Value)
                DoanX = Int((ZZ3 - ZZ1) / (DoanN + 1))
                Xnao = ZZ1
                For TruongXu As Double = 1 To DoanN
                    Xnao = Xnao + DoanX
                    Vecocnhoi(Color.Red, TDuong, cc, Xnao, TDuong, Panel2)
                    Vecocnhoi(Color.Red, TDuong, dd, Xnao, TDuong, Panel2)
                Next

            Else
                '---TRON
                Vecottron(Color.Green, 2, OX, OY, Int(chan * TL), Panel2)

                Vecottron(Color.Cyan, 2, OX, OY, Int((chan - 25) * TL), Panel2)

                ReDim DH1(4)
                ' The first bar dot is drawn at the ring's rightmost point, 25*TL inside the
                ' outline, which matches bar 1 at angle 0 in the drawing.
                Dim CaoX As Integer = OX + Int(chan / 2 * TL) - Int(25 * TL)
                Dim CaoY As Integer = OY

                Dim Tnhaycotngang As Double = DataGridView1.Rows(HANG).Cells(4).Value
                Tnhaycotngang = Int(Tnhaycotngang * TL)
                Vecocnhoi(Color.Red, Tnhaycotngang, CaoX, CaoY, Tnhaycotngang, Panel2)

                ' The remaining dots follow every 2π/count. TDT is reused here in panel pixels,
                ' with DKTHEP holding the scaled dot size.
                Dim DoanN As Double = DataGridView1.Rows(HANG).Cells(5).Value
                Dim Z As Double = 2 * PI / DoanN
                Dim RR As Double = Int(chan / 2 * TL) - Int(25 * TL)
                Dim gocB As Double = Z
                Dim BB As Double
                ReDim TDT(DoanN)

                For i1 As Double = 2 To DoanN
                    If gocB <= (PI / 2) Then
                        TDT(i1).X = OX + Math.Cos(gocB) * RR
                        TDT(i1).Y = OY - Math.Sin(gocB) * RR
                        TDT(i1).DKTHEP = Tnhaycotngang
                    ElseIf (PI / 2) < gocB <= PI Then
                        BB = PI - gocB
                        TDT(i1).X = OX - Math.Cos(BB) * RR
                        TDT(i1).Y = OY - Math.Sin(BB) * RR
                        TDT(i1).DKTHEP = Tnhaycotngang
                    ElseIf PI < gocB < 3 * PI / 4 Then
                        BB = gocB - PI
                        TDT(i1).X = OX - Math.Cos(BB) * RR
                        TDT(i1).Y = OY + Math.Sin(BB) * RR
                        TDT(i1).DKTHEP = Tnhaycotngang
                    ElseIf gocB >= 3 * PI / 4 Then
                        BB = 2 * PI - gocB
                        TDT(i1).X = OX + Math.Cos(BB) * RR
                        TDT(i1).Y = OY + Math.Sin(BB) * RR
                        TDT(i1).DKTHEP = Tnhaycotngang
                    End If
                    gocB = gocB + Z
                Next
                For i1 As Integer = 2 To UBound(TDT)
                    Vecocnhoi(Color.Red, Tnhaycotngang, TDT(i1).X, TDT(i1).Y, Tnhaycotngang, Panel2)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws four quarter-arcs of diameter m_diameter at the corners, joined by straight sides. It
    ''' always uses the cyan pen. Arc angles are GDI+ degrees measured clockwise from +X, so 180–270
    ''' is the top-left corner on screen.
    ''' </summary>
    Sub DrawRoundedRectangle(ByVal objGraphics As Graphics, ByVal m_intxAxis As Integer, ByVal m_intyAxis As Integer, ByVal m_intWidth As Integer, ByVal m_intHeight As Integer, ByVal m_diameter As Integer)
        Dim m_rectangle As RectangleF = New RectangleF(m_intxAxis, m_intyAxis, m_intWidth, m_intHeight)

        Dim m_arcRectangle As RectangleF = New RectangleF(m_rectangle.Location, New SizeF(m_diameter, m_diameter))
        ' Top left corner
        objGraphics.DrawArc(Pens.Cyan, m_arcRectangle, 180, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + CInt(m_diameter / 2), m_intyAxis, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis)

        ' Top right corner
        m_arcRectangle.X = m_rectangle.Right - m_diameter
        objGraphics.DrawArc(Pens.Cyan, m_arcRectangle, 270, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + m_intWidth, m_intyAxis + CInt(m_diameter / 2), m_intxAxis + m_intWidth, m_intyAxis + m_intHeight - CInt(m_diameter / 2))

        ' Bottom right corner
        m_arcRectangle.Y = m_rectangle.Bottom - m_diameter
        objGraphics.DrawArc(Pens.Cyan, m_arcRectangle, 0, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + CInt(m_diameter / 2), m_intyAxis + m_intHeight, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis + m_intHeight)

        ' Bottom left corner
        m_arcRectangle.X = m_rectangle.Left
        objGraphics.DrawArc(Pens.Cyan, m_arcRectangle, 90, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis, m_intyAxis + CInt(m_diameter / 2), m_intxAxis, m_intyAxis + m_intHeight - CInt(m_diameter / 2))
    End Sub

    ''' <summary>
    ''' Converts upward Y to screen Y against YGmax. Example: y 150 becomes 250.
    ''' </summary>
    Private Function Point2DN(ByVal X As Single, ByVal Y As Single) As PointF
        Point2DN.X = X
        Point2DN.Y = YGmax - Y
    End Function

    Private Sub Frm_CoCot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The starting row is CC1, count 1, 220 by 220, bar size 18, with no extras on either
        ' face.
        Me.DataGridView1.Rows.Add("CC1", 1, 220, 220, 18, 0, 0)

        Picturecocot()

    End Sub

    Private Sub Frm_CoCot_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move

    End Sub

    Private Sub Frm_CoCot_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    ''' <summary>
    ''' Drawing made through CreateGraphics is not kept by the panel, so each form paint resyncs the
    ''' current row and draws the preview again.
    ''' </summary>
    Private Sub Frm_CoCot_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            Dim HH As Integer = DataGridView1.CurrentRow.Index
            DataGridView1.Rows(HH).Cells(6).Value = DataGridView1.Rows(HH).Cells(4).Value
            DataGridView1.Rows(HH).Cells(8).Value = DataGridView1.Rows(HH).Cells(4).Value
            DOHOACOCOTBNEW(HH)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only digits and Backspace get through, and every other control key is blocked too. Values
    ''' typed here therefore have no decimal point or sign.
    ''' </summary>
    Private Sub TE_CDAINEO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TE_CDAINEO.KeyPress
        If Not (Char.IsDigit(e.KeyChar) AndAlso
                            Not Char.IsControl(e.KeyChar)) Then
            ' Bằng cách đặt e.Handled = True, KeyChar sẽ
            ' không xuất hiện trong TextBox
            e.Handled = True
        End If

        ' Cho phép hoặc dùng phím Backspace (ASCII code = 8)
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub TE_CDAINEO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_CDAINEO.TextChanged

    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the TE_CDAINEO box.
    ''' </summary>
    Private Sub TE_CHIEUSAUMONG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TE_CHIEUSAUMONG.KeyPress
        If Not (Char.IsDigit(e.KeyChar) AndAlso
                            Not Char.IsControl(e.KeyChar)) Then
            ' Bằng cách đặt e.Handled = True, KeyChar sẽ
            ' không xuất hiện trong TextBox
            e.Handled = True
        End If

        ' Cho phép hoặc dùng phím Backspace (ASCII code = 8)
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub TE_CHIEUSAUMONG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_CHIEUSAUMONG.TextChanged

    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the TE_CDAINEO box.
    ''' </summary>
    Private Sub TE_CHIEUCAODAICOC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TE_CHIEUCAODAICOC.KeyPress
        If Not (Char.IsDigit(e.KeyChar) AndAlso
                            Not Char.IsControl(e.KeyChar)) Then
            ' Bằng cách đặt e.Handled = True, KeyChar sẽ
            ' không xuất hiện trong TextBox
            e.Handled = True
        End If

        ' Cho phép hoặc dùng phím Backspace (ASCII code = 8)
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub TE_CHIEUCAODAICOC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_CHIEUCAODAICOC.TextChanged

    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the TE_CDAINEO box.
    ''' </summary>
    Private Sub TE_DKCOCOT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TE_DKCOCOT.KeyPress
        If Not (Char.IsDigit(e.KeyChar) AndAlso
                            Not Char.IsControl(e.KeyChar)) Then
            ' Bằng cách đặt e.Handled = True, KeyChar sẽ
            ' không xuất hiện trong TextBox
            e.Handled = True
        End If

        ' Cho phép hoặc dùng phím Backspace (ASCII code = 8)
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub TE_DKCOCOT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_DKCOCOT.TextChanged

    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the TE_CDAINEO box.
    ''' </summary>
    Private Sub KC_DAICOCOT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KC_DAICOCOT.KeyPress
        If Not (Char.IsDigit(e.KeyChar) AndAlso
                           Not Char.IsControl(e.KeyChar)) Then
            ' Bằng cách đặt e.Handled = True, KeyChar sẽ
            ' không xuất hiện trong TextBox
            e.Handled = True
        End If

        ' Cho phép hoặc dùng phím Backspace (ASCII code = 8)
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub KC_DAICOCOT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KC_DAICOCOT.TextChanged

    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the TE_CDAINEO box.
    ''' </summary>
    Private Sub TB_abv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_abv.KeyPress
        If Not (Char.IsDigit(e.KeyChar) AndAlso
                          Not Char.IsControl(e.KeyChar)) Then
            ' Bằng cách đặt e.Handled = True, KeyChar sẽ
            ' không xuất hiện trong TextBox
            e.Handled = True
        End If

        ' Cho phép hoặc dùng phím Backspace (ASCII code = 8)
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub TB_abv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_abv.TextChanged

    End Sub

    ''' <summary>
    ''' Only the displayed text is upper-cased. The stored cell value is unchanged, so VE_CO_COT
    ''' upper-cases the name itself with UCase.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If e.Value Is Nothing Then
            Exit Sub
        Else
            e.Value = e.Value.ToString.ToUpper()
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>
    ''' Round mode reuses column 2 as the diameter and column 5 as the bar count, and hides columns
    ''' 3 and 7, which only the rectangle uses. It then resyncs and previews the current row, using
    ''' the same last-row rule as CellContentClick.
    ''' </summary>
    Private Sub CheckBox_cotcot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_cotcot.CheckedChanged
        If CheckBox_cotcot.Checked Then
            DataGridView1.Columns(2).HeaderText = "Đường kính cổ cột (mm)"
            DataGridView1.Columns(4).HeaderText = "Đường kính thép chủ"
            DataGridView1.Columns(5).HeaderText = "Số lượng thép chủ"
            DataGridView1.Columns(7).Visible = False
            DataGridView1.Columns(3).Visible = False
        Else
            DataGridView1.Columns(2).HeaderText = "B cổ cột X (mm)"
            DataGridView1.Columns(4).HeaderText = "ĐK thép góc"
            DataGridView1.Columns(5).HeaderText = "Số thanh bổ sung cạnh X"
            DataGridView1.Columns(7).Visible = True
            DataGridView1.Columns(3).Visible = True
        End If

        Try
            Dim HH As Integer = DataGridView1.CurrentRow.Index
            DataGridView1.Rows(HH).Cells(6).Value = DataGridView1.Rows(HH).Cells(4).Value
            DataGridView1.Rows(HH).Cells(8).Value = DataGridView1.Rows(HH).Cells(4).Value
            DOHOACOCOTBNEW(HH)
            If HH = DataGridView1.Rows.Count - 1 Then
                DOHOACOCOTBNEW(HH - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
