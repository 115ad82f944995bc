' Draws two mirrored L-shaped section outlines into a block table record, each with chained
' dimensions, blocks inserted at points inside the outline, and leaders with tag blocks that print
' counts, diameters and spacings. Both functions follow the same order: draw a closed six-vertex
' polyline on the outline layer, switch to the dimension layer and style, compute inset points
' into the shared TDT array, insert a block at each point, then draw leaders and place tags at the
' leader ends. VEMC_OVANG_1 puts the B1-wide part at the top of the section and VEMC_OVANG_2 puts
' it at the bottom; the rest of their arithmetic matches. TDT is rebuilt on each call, so after a
' call it holds only the points of the last section drawn.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports _3T_Update

Partial Public Class MyEntity
    ' ----- Nha Okhung
    Public Shared Function VEMC_OVANG_1(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal B As Double, ByVal H As Double, _
                                     ByVal B1 As Double, ByVal H1 As Double, ByVal abv As Double, ByVal SL_thepchu As Double, ByVal DK_thepchu As Double, _
                                     ByVal SL_thepchu2 As Double, ByVal DK_thepchu2 As Double, ByVal DK_thepdai As Double, ByVal kc_thepdai As Double) As ObjectId

        Dim pt1 As New Point3d, pt2 As New Point3d, pt3 As New Point3d, dim1 As RotatedDimension, dim2 As RotatedDimension

        Dim src As String(), PtGhi As Point3d, Dis_goc_x As Double, m1 As Point2dCollection

        ' Callers may pass Nothing; a record is then taken from MyCAD.BlockTable_open so every
        ' later drawing call has a target.
        If rec Is Nothing Then rec = MyCAD.BlockTable_open()
        MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)

        ' The outline starts at the top-left: the top edge spans B1 + B, the B-wide right part
        ' runs the full depth H + H1, and the B1-wide left part stops at depth H. For example,
        ' x1=0, y1=0, B1=400, B=300, H=200, H1=500 gives
        ' (0,0),(700,0),(700,-700),(400,-700),(400,-200),(0,-200).
        m1 = New Point2dCollection
        m1.Add(New Point2d(x1, y1))
        m1.Add(New Point2d(x1 + B1 + B, y1))
        m1.Add(New Point2d(x1 + B1 + B, y1 - H - H1))
        m1.Add(New Point2d(x1 + B1, y1 - H - H1))
        m1.Add(New Point2d(x1 + B1, y1 - H))
        m1.Add(New Point2d(x1, y1 - H))

        AddPolyLine(rec, m1, True)

        '--------------------DIM
        MyLayer.SetLayer3(La_dim, La_dim_mau, True)
        MyDimStyle.SetActive("TT 1-1-25")

        ' This horizontal chain sits 120 below the lowest edge. The first dimension measures B1,
        ' and the second, given dim1, continues from the shared point pt2 to measure B.
        pt1 = New Point3d(x1, y1 - H - H1 - 120, 0)
        pt2 = New Point3d(x1 + B1, y1 - H - H1 - 120, 0)
        pt3 = New Point3d(x1 + B1 + B, y1 - H - H1 - 120, 0)
        dim1 = AddDimRotated(rec, pt2, pt1, MyFunction.Ehuong.Duoi, 100, Nothing)
        AddDimRotated(rec, pt2, pt3, MyFunction.Ehuong.Duoi, 100, dim1)

        ' This vertical chain sits 100 left of x1 and splits at y1 - H, where the left part ends,
        ' so it reads H and then H1.
        pt1 = New Point3d(x1 - 100, y1, 0)
        pt2 = New Point3d(x1 - 100, y1 - H, 0)
        pt3 = New Point3d(x1 - 100, y1 - H - H1, 0)
        dim2 = AddDimRotated(rec, pt2, pt1, MyFunction.Ehuong.Trai, 100, Nothing)
        AddDimRotated(rec, pt2, pt3, MyFunction.Ehuong.Trai, 100, dim2)
        '--------------------THEP
        '---Thep chu---
        Dim x1_1 As Double, x1_2 As Double, x1_3 As Double, x1_4 As Double, x1_5 As Double, y1_1 As Double, y1_2 As Double, y1_3 As Double, y1_4 As Double, y1_5 As Double
        Dim sattha As Double, kc As Double, i As Double, n As Integer

        ' Points sit abv + 20 inside the outline. Points 1 to 4 are the top-left, top-right,
        ' bottom-right and bottom-left corners of the B-wide part, and point 5 is the far-left
        ' point on the top row of the left part.
        x1_1 = x1 + B1 + abv + 20
        y1_1 = y1 - abv - 20
        x1_2 = x1 + B1 + B - abv - 20
        y1_2 = y1 - abv - 20
        x1_3 = x1 + B1 + B - abv - 20
        y1_3 = y1 - H - H1 + abv + 20
        x1_4 = x1 + B1 + abv + 20
        y1_4 = y1 - H - H1 + abv + 20
        x1_5 = x1 + abv + 20
        y1_5 = y1 - abv - 20

        sattha = SL_thepchu2 + 4
        ' TDT is not declared here, so it lives beyond the call. Shrinking it to one slot drops an
        ' earlier call's points before Preserve grows it. Slots 1 to 5 take the fixed points and
        ' slots 6 to SL_thepchu2 + 4 take the intermediate ones, so the size fits exactly. Slot 0
        ' is never used.
        ReDim TDT(0)
        ReDim Preserve TDT(sattha)
        n = 6
        '---------------DIEM CHINH------------------
        TDT(1).X = x1_1 : TDT(1).Y = y1_1 : TDT(1).DKTHEP = DK_thepchu
        TDT(2).X = x1_2 : TDT(2).Y = y1_2 : TDT(2).DKTHEP = DK_thepchu
        TDT(3).X = x1_3 : TDT(3).Y = y1_3 : TDT(3).DKTHEP = DK_thepchu
        TDT(4).X = x1_4 : TDT(4).Y = y1_4 : TDT(4).DKTHEP = DK_thepchu

        TDT(5).X = x1_5 : TDT(5).Y = y1_5 : TDT(5).DKTHEP = DK_thepchu2

        If SL_thepchu2 > 1 Then
            ' Splits the span from point 5 to point 1 into SL_thepchu2 equal gaps and fills the
            ' inner positions, so the row has SL_thepchu2 points tagged DK_thepchu2, with point 1
            ' closing it. For example, x1=0, B1=400, abv=25, SL_thepchu2=4 gives x1_5=45, x1_1=445
            ' and kc=100, with points at 145, 245 and 345 in slots 6 to 8.
            kc = (x1_1 - x1_5) / SL_thepchu2
            i = x1_5 + kc
            For n1 As Double = 1 To SL_thepchu2 - 1
                TDT(n).X = i : TDT(n).Y = y1_1 : TDT(n).DKTHEP = DK_thepchu2
                n = n + 1
                i = i + kc
            Next
        End If
        '-----------------------------------------------------------------------
        'Ghi chu theo leader
        ReDim src(0)
        ' Inserts one block per slot from 1 to UBound on La_ThepChu, passing each point's DKTHEP
        ' value. src holds a single empty slot here, paired with the False flag.
        For k As Integer = 1 To UBound(TDT)
            ChenBL(rec, False, src, New Point3d(TDT(k).X, TDT(k).Y, 0), "BELVATRO-Thepchu", TDT(k).DKTHEP, La_ThepChu)
        Next

        '----VE VAT CAM BIEN
        VedaiKin(rec, x1 + B1, y1, x1 + B1 + B, y1 - H - H1, abv, "", 20)

        '----VE DAI C NGANG
        EntityBeam.DaiCngang(rec, New Point3d(x1_5, y1_5, 0), New Point3d(x1_2, y1_2, 0), "")

        ' This leader rises 145 from point 2 and turns right 300, and the first tag goes at its
        ' end. The next leader mirrors it to the left from point 5; it ends at TDT(2).Y + 145,
        ' which equals TDT(5).Y + 145 here because both points lie on the top row.
        ChenLeader(rec, New Point3d(TDT(2).X, TDT(2).Y, 0), New Point3d(TDT(2).X, TDT(2).Y + 145, 0), New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "_Origin", 0.03)
        ChenLeader(rec, New Point3d(TDT(5).X, TDT(5).Y, 0), New Point3d(TDT(5).X, TDT(5).Y + 145, 0), New Point3d(TDT(5).X - 300, TDT(2).Y + 145, 0), "_Origin", 0.03)
        ' TDT(3).Y + (H + H1)/2 - 20 - abv reduces to y1 - (H + H1)/2, the vertical middle of the
        ' outline, and this leader runs right from beside point 3 at that height.
        ChenLeader(rec, New Point3d(TDT(3).X + 20, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), New Point3d(TDT(3).X + 150, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), New Point3d(TDT(3).X + 300, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), "_ARCHTICK", 25)
        ' Starts mid-width of the left part, 20 above point 5 (that is, y1 - abv), rises 345 and
        ' turns left to end 300 left of point 5, where the fourth tag is placed.
        ChenLeader(rec, New Point3d(x1 + B1 / 2, TDT(5).Y + 20, 0), New Point3d(x1 + B1 / 2, TDT(5).Y + 345, 0), New Point3d(TDT(5).X - 300, TDT(5).Y + 345, 0), "_ARCHTICK", 25)

        'VAT CAM BIEN
        ReDim src(2)
        ' %%c is the AutoCAD diameter symbol code, so the text reads as the count, the symbol,
        ' then the diameter.
        src(0) = "1" : src(1) = SL_thepchu & "%%c" & DK_thepchu
        ChenBL(rec, True, src, New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "BELVATRO-KHT", 25, La_Block)
        ReDim src(2)
        src(0) = "D" : src(1) = "%%c" & DK_thepdai : src(2) = "a" & kc_thepdai
        ChenBL(rec, True, src, New Point3d(TDT(3).X + 300, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), "BELVATRO-KHT", 25, La_Block)

        ReDim src(2)
        src(0) = "2" : src(1) = SL_thepchu2 & "%%c" & DK_thepchu2
        ' Leaders that end to the left get the -L variant of the tag block, placed at the leader
        ' ends computed above.
        ChenBL(rec, True, src, New Point3d(TDT(5).X - 300, TDT(2).Y + 145, 0), "BELVATRO-KHT-L", 25, La_Block)
        ReDim src(2)
        src(0) = "C" : src(1) = "%%c" & DK_thepdai : src(2) = "a" & kc_thepdai
        ChenBL(rec, True, src, New Point3d(TDT(5).X - 300, TDT(5).Y + 345, 0), "BELVATRO-KHT-L", 25, La_Block)

    End Function
    '-----NHA OVANG 2

    Public Shared Function VEMC_OVANG_2(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal B As Double, ByVal H As Double, _
                                    ByVal B1 As Double, ByVal H1 As Double, ByVal abv As Double, ByVal SL_thepchu As Double, ByVal DK_thepchu As Double, _
                                    ByVal SL_thepchu2 As Double, ByVal DK_thepchu2 As Double, ByVal DK_thepdai As Double, ByVal kc_thepdai As Double) As ObjectId

        Dim pt1 As New Point3d, pt2 As New Point3d, pt3 As New Point3d, dim1 As RotatedDimension, dim2 As RotatedDimension

        Dim src As String(), PtGhi As Point3d, Dis_goc_x As Double, m1 As Point2dCollection

        If rec Is Nothing Then rec = MyCAD.BlockTable_open()
        MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)

        ' The same L flipped vertically: the B1-wide part now fills the bottom H, from y1 - H1
        ' down, and the right part keeps the full depth.
        m1 = New Point2dCollection
        m1.Add(New Point2d(x1 + B1, y1))
        m1.Add(New Point2d(x1 + B1 + B, y1))
        m1.Add(New Point2d(x1 + B1 + B, y1 - H - H1))
        m1.Add(New Point2d(x1, y1 - H - H1))
        m1.Add(New Point2d(x1, y1 - H1))
        m1.Add(New Point2d(x1 + B1, y1 - H1))

        AddPolyLine(rec, m1, True)

        '--------------------DIM
        MyLayer.SetLayer3(La_dim, La_dim_mau, True)
        MyDimStyle.SetActive("TT 1-1-25")

        pt1 = New Point3d(x1, y1 - H - H1 - 120, 0)
        pt2 = New Point3d(x1 + B1, y1 - H - H1 - 120, 0)
        pt3 = New Point3d(x1 + B1 + B, y1 - H - H1 - 120, 0)
        dim1 = AddDimRotated(rec, pt2, pt1, MyFunction.Ehuong.Duoi, 100, Nothing)
        AddDimRotated(rec, pt2, pt3, MyFunction.Ehuong.Duoi, 100, dim1)

        pt1 = New Point3d(x1 - 100, y1, 0)
        ' The split moves to y1 - H1, so the vertical chain reads H1 on top and then H.
        pt2 = New Point3d(x1 - 100, y1 - H1, 0)
        pt3 = New Point3d(x1 - 100, y1 - H - H1, 0)
        dim2 = AddDimRotated(rec, pt2, pt1, MyFunction.Ehuong.Trai, 100, Nothing)
        AddDimRotated(rec, pt2, pt3, MyFunction.Ehuong.Trai, 100, dim2)
        '--------------------THEP
        '---Thep chu---
        Dim x1_1 As Double, x1_2 As Double, x1_3 As Double, x1_4 As Double, x1_5 As Double, y1_1 As Double, y1_2 As Double, y1_3 As Double, y1_4 As Double, y1_5 As Double
        Dim sattha As Double, kc As Double, i As Double, n As Integer

        x1_1 = x1 + B1 + abv + 20
        y1_1 = y1 - abv - 20
        x1_2 = x1 + B1 + B - abv - 20
        y1_2 = y1 - abv - 20
        x1_3 = x1 + B1 + B - abv - 20
        y1_3 = y1 - H - H1 + abv + 20
        x1_4 = x1 + B1 + abv + 20
        y1_4 = y1 - H - H1 + abv + 20
        x1_5 = x1 + abv + 20
        ' Only point 5 differs from the first function: it sits on the bottom row, abv + 20 above
        ' the lowest edge.
        y1_5 = y1 - H - H1 + abv + 20

        sattha = SL_thepchu2 + 4 '-----phuc vu ben duoi
        ReDim TDT(0)
        ReDim Preserve TDT(sattha)
        n = 6
        '---------------DIEM CHINH------------------
        TDT(1).X = x1_1 : TDT(1).Y = y1_1 : TDT(1).DKTHEP = DK_thepchu
        TDT(2).X = x1_2 : TDT(2).Y = y1_2 : TDT(2).DKTHEP = DK_thepchu
        TDT(3).X = x1_3 : TDT(3).Y = y1_3 : TDT(3).DKTHEP = DK_thepchu
        TDT(4).X = x1_4 : TDT(4).Y = y1_4 : TDT(4).DKTHEP = DK_thepchu

        TDT(5).X = x1_5 : TDT(5).Y = y1_5 : TDT(5).DKTHEP = DK_thepchu2

        If SL_thepchu2 > 1 Then
            kc = (x1_1 - x1_5) / SL_thepchu2
            i = x1_5 + kc
            For n1 As Double = 1 To SL_thepchu2 - 1
                ' Intermediate points share point 5's bottom row, so on that row point 4, which
                ' has the same x as point 1, closes the row.
                TDT(n).X = i : TDT(n).Y = y1_5 : TDT(n).DKTHEP = DK_thepchu2
                n = n + 1
                i = i + kc
            Next
        End If
        '-----------------------------------------------------------------------
        'Ghi chu theo leader
        ReDim src(0)
        For k As Integer = 1 To UBound(TDT)
            ChenBL(rec, False, src, New Point3d(TDT(k).X, TDT(k).Y, 0), "BELVATRO-Thepchu", TDT(k).DKTHEP, La_ThepChu)
        Next

        '----VE VAT CAM BIEN
        VedaiKin(rec, x1 + B1, y1, x1 + B1 + B, y1 - H - H1, abv, "", 20)

        '----VE DAI C NGANG
        EntityBeam.DaiCngang_DOWN(rec, New Point3d(x1_5, y1_5, 0), New Point3d(x1_2, y1_2, 0), "")

        ChenLeader(rec, New Point3d(TDT(2).X, TDT(2).Y, 0), New Point3d(TDT(2).X, TDT(2).Y + 145, 0), New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "_Origin", 0.03)
        ' Unlike the first function, this leader climbs from point 5 at the bottom to TDT(2).Y +
        ' 145, above the top, so both upper tags stay level.
        ChenLeader(rec, New Point3d(TDT(5).X, TDT(5).Y, 0), New Point3d(TDT(5).X, TDT(2).Y + 145, 0), New Point3d(TDT(5).X - 300, TDT(2).Y + 145, 0), "_Origin", 0.03)
        ChenLeader(rec, New Point3d(TDT(3).X + 20, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), New Point3d(TDT(3).X + 150, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), New Point3d(TDT(3).X + 300, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), "_ARCHTICK", 25)
        ' Starts 20 below point 5 (that is, y1 - H - H1 + abv) and runs to 345 above point 2,
        ' crossing the full height. The last tag goes at its end.
        ChenLeader(rec, New Point3d(x1 + B1 / 2, TDT(5).Y - 20, 0), New Point3d(x1 + B1 / 2, TDT(2).Y + 345, 0), New Point3d(TDT(5).X - 300, TDT(2).Y + 345, 0), "_ARCHTICK", 25)

        'VAT CAM BIEN
        ReDim src(2)
        src(0) = "1" : src(1) = SL_thepchu & "%%c" & DK_thepchu
        ChenBL(rec, True, src, New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "BELVATRO-KHT", 25, La_Block)
        ReDim src(2)
        src(0) = "D" : src(1) = "%%c" & DK_thepdai : src(2) = "a" & kc_thepdai
        ChenBL(rec, True, src, New Point3d(TDT(3).X + 300, TDT(3).Y + (H + H1) / 2 - 20 - abv, 0), "BELVATRO-KHT", 25, La_Block)

        ReDim src(2)
        src(0) = "2" : src(1) = SL_thepchu2 & "%%c" & DK_thepchu2
        ChenBL(rec, True, src, New Point3d(TDT(5).X - 300, TDT(2).Y + 145, 0), "BELVATRO-KHT-L", 25, La_Block)
        ReDim src(2)
        src(0) = "C" : src(1) = "%%c" & DK_thepdai : src(2) = "a" & kc_thepdai
        ' The tag is placed at TDT(2).Y + 345 to match where the leader above ends.
        ChenBL(rec, True, src, New Point3d(TDT(5).X - 300, TDT(2).Y + 345, 0), "BELVATRO-KHT-L", 25, La_Block)

    End Function
End Class
