' Registers two AutoCAD commands that open modeless input forms, and provides a routine that draws
' column starter bars for a footing. vethepcocot takes a reference point (XG, YG), heights, a bar
' projection LNEO and a cover abv. It adds two hooked vertical bars, horizontal stirrup lines, a
' caption and two leaders to the record returned by BlockTable_open. SetLayer3 is called before
' each group, so that group is drawn after switching to its layer and colour pair.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports Microsoft.VisualBasic.Strings


Public Module Module_daicoc
    <CommandMethod("BELVATRO-VEDAICOC")> _
    Public Sub SUB_vedaicoc()
        Dim Giao_dien = New Frm_mongcoc
        Application.ShowModelessDialog(Giao_dien)
    End Sub
    <CommandMethod("BELVATRO-VECOCOT")> _
    Public Sub SUB_vecocot()
        Application.ShowModelessDialog(New Frm_CoCot)
    End Sub
    Public Sub vethepcocot(ByVal XG As Double, ByVal YG As Double, ByVal TongHmong As Double, ByVal Hcocot As Double, ByVal BCOT As Double, ByVal LNEO As Double, ByVal sole As Boolean, ByVal kcdai As Double, ByVal abv As Double)
        Dim d As Integer
        Dim vitridauleader1, vitridauleader2, vitridauleader3, vitri1, vitri2, vitri3, Diemchen As Point3d
        Dim Ban_ve As BlockTableRecord
        Dim pt1, pt2 As Point3d
        Dim a As Point2dCollection = New Point2dCollection
        Dim array1() As Integer
        Ban_ve = BlockTable_open()
        ' Lowers the bar foot by 170 from the passed depth. For example, TongHmong 1000 puts the
        ' foot at YG - 830, and the stirrup below uses this reduced value too.
        TongHmong = TongHmong - 100 - 70
        SetLayer3(La_ThepChu, La_ThepChu_mau, True)
        ' The six vertices make a 20 by 70 hook at the top and a vertical run inset abv from XG.
        ' Below that come a 20-unit chamfer, a foot reaching 300 outward to the left, and a 70 by
        ' 20 return.
        a.Add(New Point2d(XG + abv + 20, YG + LNEO - 70))
        a.Add(New Point2d(XG + abv, YG + LNEO))
        a.Add(New Point2d(XG + abv, YG - TongHmong + 20))
        a.Add(New Point2d(XG + abv - 20, YG - TongHmong))
        a.Add(New Point2d(XG + abv - 300, YG - TongHmong))
        a.Add(New Point2d(XG + abv - 300 + 70, YG - TongHmong + 20))
        array1 = {2}
        AddPolyLinearcN(Ban_ve, a, array1, 2, False)
        a.Clear()
        ' When sole is True, the right bar rises 2*LNEO above YG instead of LNEO, which staggers
        ' the two bar tops. Otherwise the right bar mirrors the left one at equal height.
        If sole = True Then
            a.Add(New Point2d(XG + BCOT - abv - 20, YG + 2 * LNEO - 70))
            a.Add(New Point2d(XG + BCOT - abv, YG + 2 * LNEO))
            a.Add(New Point2d(XG + BCOT - abv, YG - TongHmong + 20))
            a.Add(New Point2d(XG + BCOT - abv + 20, YG - TongHmong))
            a.Add(New Point2d(XG + BCOT - abv + 300, YG - TongHmong))
            a.Add(New Point2d(XG + BCOT - abv + 300 - 70, YG - TongHmong + 20))
            array1 = {2}
            AddPolyLinearcN(Ban_ve, a, array1, 1, False)
            a.Clear()
        Else
            a.Add(New Point2d(XG + BCOT - abv - 20, YG + LNEO - 70))
            a.Add(New Point2d(XG + BCOT - abv, YG + LNEO))
            a.Add(New Point2d(XG + BCOT - abv, YG - TongHmong + 20))
            a.Add(New Point2d(XG + BCOT - abv + 20, YG - TongHmong))
            a.Add(New Point2d(XG + BCOT - abv + 300, YG - TongHmong))
            a.Add(New Point2d(XG + BCOT - abv + 300 - 70, YG - TongHmong + 20))
            array1 = {2}
            AddPolyLinearcN(Ban_ve, a, array1, 1, False)
            a.Clear()
        End If
        SetLayer3(La_ThepDai, La_ThepDai_mau, True)
        ' This stirrup sits 50 above the reduced foot level.
        AddLine(Ban_ve, _
                New Point3d(XG + abv, YG - TongHmong + 50, 0), _
                New Point3d(XG + BCOT - abv, YG - TongHmong + 50, 0))
        ' These two stirrups sit 100 apart, straddling YG - Hcocot.
        AddLine(Ban_ve, _
                New Point3d(XG + abv, YG - Hcocot - 50, 0), _
                New Point3d(XG + BCOT - abv, YG - Hcocot - 50, 0))

        AddLine(Ban_ve, _
                New Point3d(XG + abv, YG - Hcocot + 50, 0), _
                New Point3d(XG + BCOT - abv, YG - Hcocot + 50, 0))
        ' Starting from the upper stirrup of that pair, the loop adds a line every 150 while
        ' strictly below YG, for at most 101 lines. For example, Hcocot 500 gives lines at YG -
        ' 300 and YG - 150, and YG itself gets none.
        pt1 = New Point3d(XG + abv, YG - Hcocot + 50, 0)
        pt2 = New Point3d(XG + BCOT - abv, YG - Hcocot + 50, 0)
        For d = 0 To 100 Step 1
            pt1 = New Point3d(XG + abv, pt1.Y + 150, 0)
            pt2 = New Point3d(XG + abv + BCOT - 2 * abv, pt2.Y + 150, 0)
            If pt1.Y < YG Then
                AddLine(Ban_ve, pt1, pt2)
            Else
                Exit For
            End If

        Next
        SetLayer3(La_Text, La_Text_mau, True)
        ' The caption sits 10 above the horizontal level shared by both leaders, centred at BCOT +
        ' 500.
        Dim TextCot As DBText = AddText(Ban_ve, New Point3d(XG + BCOT + 500, YG + LNEO / 2 + 10, 0), "XEM CHI TIẾT THÉP CHỜ CỘT", 62.5)
        TextCot.TextStyle = MyTextStyle.GetId("0. TT-Arial-B")
        TextCot.WidthFactor = 0.7
        TextCot.ColorIndex = 3
        ' With centre and bottom alignment, AutoCAD places the text from AlignmentPoint, so
        ' AlignmentPoint is set to the insertion point.
        TextCot.VerticalMode = TextVerticalMode.TextBottom
        TextCot.HorizontalMode = TextHorizontalMode.TextCenter
        TextCot.AlignmentPoint = New Point3d(XG + BCOT + 500, YG + LNEO / 2 + 10, 0)

        SetLayer3(La_Netmanh, La_Netmanh_mau, True)
        ' Both leaders start on a bar at half the projection height. They share the points at BCOT
        ' + 200 and BCOT + 1000, so they meet under the caption.
        vitridauleader1 = New Point3d(XG + abv, YG + LNEO / 2, 0)
        vitridauleader2 = New Point3d(XG + BCOT + 200, YG + LNEO / 2, 0)
        vitridauleader3 = New Point3d(XG + BCOT + 1000, YG + LNEO / 2, 0)
        ChenLeader(Ban_ve, vitridauleader1, vitridauleader2, vitridauleader3, "_ARCHTICK", 25)

        vitridauleader1 = New Point3d(XG + BCOT - abv, YG + LNEO / 2, 0)
        vitridauleader2 = New Point3d(XG + BCOT + 200, YG + LNEO / 2, 0)
        vitridauleader3 = New Point3d(XG + BCOT + 1000, YG + LNEO / 2, 0)
        ChenLeader(Ban_ve, vitridauleader1, vitridauleader2, vitridauleader3, "_ARCHTICK", 25)
    End Sub
End Module
