' Builds a reinforced-beam elevation drawing in AutoCAD from the "Beams" sheet of a running Excel
' instance. Modulvedam reads the beam data from fixed cells, then walks row 12 column by column.
' Odd columns get axis lines, break lines and axis dimensions; even columns get stirrup zones, bar
' labels and section marks. All geometry goes into the block table record opened at the start,
' under a document lock, and the command ends with a cross-section drawn through
' EntityBeam.VEDAMMC. ExcelConnect supplies the shared excelApp object, and two small commands
' open a dialog and clear the pick-first selection.
Imports System
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports System.Data.OleDb
Imports System.Math
Public Module Module_VD
#Region "Vẽ dầm"
    ''' <summary>
    ''' Late-bound Excel application set by ExcelConnect; Modulvedam reads the active sheet only
    ''' after ExcelConnect has returned True.
    ''' </summary>
    Public excelApp As Object
    ''' <summary>
    ''' Beam data loaded from column B of the sheet by Modulvedam; the cross-section call at the end
    ''' of the command reuses it.
    ''' </summary>
    Dim Tendam As String, SoCkdam As Double, Berongdam As Double
    Dim Chieucaodam As Double, chieudaysan As Double, Caotrinh As String
    Dim Theptren1 As String, Thepduoi1 As String
    Dim TLBVDam As Double = 25
    Dim TLBVMatcat As Double = 25
    ''' <summary>
    ''' Shows the beam-section form modelessly, so the user can keep working in the drawing while it
    ''' is open.
    ''' </summary>
    <CommandMethod("BELVATRO-VDMC")>
    Sub ModulVDMC()
        Dim frm As New Frm_DamMC
        Call Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm)
    End Sub
    ''' <summary>
    ''' UsePickSet lets SelectImplied see entities that were selected before the command started.
    ''' </summary>
    <CommandMethod("ClearPickFirst", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Sub ClearPickFirst()
        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor : Try
            Dim selectionResult2 As PromptSelectionResult
            selectionResult2 = ed.SelectImplied()
            ' Nothing is reported when no pick-first set exists.
            If selectionResult2.Status <> PromptStatus.OK Then Return
            Dim selectionSet As SelectionSet = selectionResult2.Value
            Dim entityIds() As ObjectId = selectionSet.GetObjectIds()
            ed.WriteMessage("Pick first has " + entityIds.Length.ToString() + " entities")
            ' Upper bound -1 gives a zero-length array, so SetImpliedSelection below empties the
            ' pick-first set.
            Dim newEntityIds(-1) As ObjectId
            ed.SetImpliedSelection(newEntityIds)
        Catch ex As System.Exception
            ed.WriteMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the beam from Excel and draws the elevation: outline, axes, dimensions, main bars,
    ''' stirrups, bar labels and section marks. Row 12 from column 3 onward holds alternating
    ''' widths, with odd columns as supports and even columns as spans. Xdim, Xdau, Ydau, Ytruc and
    ''' Ymc are never assigned, so they keep zero and every position is measured from the origin.
    ''' </summary>
    <CommandMethod("BELVATRO-Vedam")>
    Sub Modulvedam()
        '___________________________________________________________________________
        'tham chiếu Excel
        Dim DkTren As Double, DkDuoi As Double, BuocDai1 As Double, BuocDai2 As Double
        Dim SoThanhTren As Double, SoThanhDuoi As Double, TongChieuDai As Double
        Dim Xdim As Double, Xdau As Double, Xtruc As Double, Ymc As Double, Ydau As Double, Ytruc As Double
        Dim aDau As Double, aBV As Double
        Dim cot26 As Integer
        Dim DkDai As Double
        Dim ThuocTinh() As String
        Dim Hduoi As Double, Htren As Double
        Dim CotCuoi As Integer, cot As Integer
        Dim aThep As Double
        ' Reusable point buffer: each polyline or dimension chain fills it, draws it, then clears
        ' it.
        Dim MangTP As New Point2dCollection
        ' Second buffer, used only for the support-face dimension chain built alongside the axis
        ' chain in MangTP.
        Dim MangBT As New Point2dCollection
        Dim Xchay As Double, Xtruoc As Double
        Dim Xve As Double = 0
        Dim Xcat As Double
        Dim cao As Double = Xdau = Ydau = Xdim = Ymc = 0

        'Vẽ block khung tên
        Call MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
        Dim Ycat As Double
        Dim btr As BlockTableRecord
        Dim L4 As Double
        Dim plId As ObjectId
        Dim dX As Double
        Dim ArcIdx() As Integer
        Dim ViTri As Integer
        Dim Xl1 As Double, Xl2 As Double, Xl3 As Double, SoMC1 As Double, SoMC2 As Double, Xdim2 As Double
        Dim DiemChen As Point3d
        'Khoa tai lieu
        Using docL As DocumentLock = acDoc.LockDocument
            ' Opened inside the lock and released by acTrans_close after the Using block ends.
            btr = BlockTable_open()
            '________________________________Kết nối
            If ExcelConnect() AndAlso excelApp.ActiveSheet.name = "Beams" Then
                With excelApp.ActiveSheet
                    ' Cell A1 acts as a marker that the sheet has the expected layout.
                    If .Cells(1, 1).value = "TÊN CÔNG TRÌNH" Then
                        Tendam = .Cells(4, 2).value
                        SoCkdam = .Cells(5, 2).value
                        Chieucaodam = .Cells(6, 2).value
                        Berongdam = .Cells(7, 2).value
                        chieudaysan = .Cells(8, 2).value
                        Caotrinh = .Cells(11, 2).value
                        Theptren1 = .Cells(12, 2).value
                        Thepduoi1 = .Cells(13, 2).value
                        Hduoi = Chieucaodam
                        Htren = 0
                        ' Cell (10,10) holds two numbers separated by "/". For example "30/25"
                        ' gives aDau = 30, the end offset of the main bars, and aBV = 25, the
                        ' cover.
                        ViTri = InStr(.Cells(10, 10).value, "/")
                        aDau = Left(.Cells(10, 10).value, ViTri - 1)
                        aBV = Replace(.Cells(10, 10).value, aDau & "/", "")
                        DkDai = .Cells(7, 7).value
                        ' LocChuoiVanBan pulls numbers out of the text cells: stirrup spacings
                        ' from G8 and G9, and bar count and diameter from B12 and B13.
                        MyTKT.LocChuoiVanBan(.Cells(8, 7).value, BuocDai1, 0, 0, 0, 0)
                        MyTKT.LocChuoiVanBan(.Cells(9, 7).value, BuocDai2, 0, 0, 0, 0)
                        MyTKT.LocChuoiVanBan(.Cells(12, 2).value, SoThanhTren, DkTren, 0, 0, 0)
                        MyTKT.LocChuoiVanBan(.Cells(13, 2).value, SoThanhDuoi, DkDuoi, 0, 0, 0)
                        ' Clear distance from the beam face to the main bars, used as cover plus
                        ' stirrup diameter. For example DkDai 8 and aBV 25 give aThep 33.
                        aThep = DkDai + aBV
                        ' Finds the last filled column of row 12 and sums the widths into the
                        ' total beam length. For example C=400, D=6000, E=400 with F empty gives
                        ' CotCuoi = 5 and TongChieuDai = 6800.
                        For CotCuoi = 3 To 100
                            If .Cells(12, CotCuoi).value Is Nothing Then
                                CotCuoi = CotCuoi - 1
                                Exit For
                            End If
                            TongChieuDai = TongChieuDai + CDbl(.Cells(12, CotCuoi).value)
                        Next
                        ' Over the even columns only, Hduoi shrinks by row 22 and Htren grows by
                        ' row 20. For example, a depth of 500 and a D22 value of 100 give Hduoi =
                        ' 400. These heights extend the outline, axis and label positions above
                        ' and below the beam.
                        For cot = 3 To CotCuoi
                            If cot Mod 2 = 0 Then
                                Hduoi = Hduoi - CDbl(.Cells(22, cot).value)
                                Htren = Htren + CDbl(.Cells(20, cot).value)
                            End If
                        Next
                        MyLayer.SetLayer(Module_System.La_NetThay, CShort(Module_System.La_NetThay_mau), True)
                        ' A non-zero first width closes the left end with a vertical line running
                        ' past the top and bottom.
                        If CDbl(.Cells(12, 3).value) <> 0 Then
                            MangTP.Add(New Point2d(Xve, cao + 150 + Htren))
                            MangTP.Add(New Point2d(Xve, cao))
                            MangTP.Add(New Point2d(Xve, cao - Chieucaodam))
                            MangTP.Add(New Point2d(Xve, cao - Hduoi - 150))
                            MyEntity.AddPolyLine(btr, MangTP, False)
                            MangTP.Clear()
                        End If
                        ' Xve advances so that, at an odd column, it sits on the right face of
                        ' that support. Shapes drawn there span the following column. For example,
                        ' with widths 400, 6000, 400, at cot = 5 Xve is 6800 and Xcat is 6400.
                        For cot = 3 To CotCuoi
                            ' The layer is reset on every pass because venetcat switches the
                            ' current layer to La_Netmanh.
                            MyLayer.SetLayer(Module_System.La_NetThay, CShort(Module_System.La_NetThay_mau), True)
                            ' Chosen when the support two columns ahead is the last column and has
                            ' zero width. The loop draws one closing outline and leaves early, so
                            ' the final break-line step below is skipped.
                            If CDbl(.Cells(12, cot + 2).value) = 0 And cot + 2 = CotCuoi Then
                                ' A zero width in column 5 means the sheet has only one span
                                ' before the end. The outline is built from columns 3 and 4
                                ' directly, and the break lines run across column 3.
                                If CDbl(.Cells(12, 5).value) = 0 Then
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, 3).value), cao + 150))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, 3).value), cao))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, 3).value) + CDbl(.Cells(12, 4).value), cao))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, 3).value) + CDbl(.Cells(12, 4).value), cao - Hduoi))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, 3).value), cao - Hduoi))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, 3).value), cao - Hduoi - 150))
                                    MyEntity.AddPolyLine(btr, MangTP, False)
                                    Xcat = Xve
                                    Ycat = cao + 150
                                    MyLayer.SetLayer3(Module_System.La_Netmanh, CShort(Module_System.La_Netmanh_mau), True)
                                    MyEntity.venetcat(btr, Xcat, Ycat, Xcat + CDbl(.Cells(12, 3).value), Ycat)
                                    MyEntity.venetcat(btr, Xcat, Ycat - 300 - Hduoi, Xcat + CDbl(.Cells(12, 3).value), Ycat - 300 - Hduoi)
                                    MangTP.Clear()
                                    Exit For
                                Else
                                    MangTP.Add(New Point2d(Xve, cao + 150 + Htren))
                                    MangTP.Add(New Point2d(Xve, cao))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao - Hduoi))
                                    MangTP.Add(New Point2d(Xve, cao - Hduoi))
                                    MangTP.Add(New Point2d(Xve, cao - Hduoi - 150))
                                    MyEntity.AddPolyLine(btr, MangTP, False)
                                    Xcat = Xve - CDbl(.Cells(12, cot).value)
                                    Ycat = cao
                                    MyLayer.SetLayer3(Module_System.La_Netmanh, CShort(Module_System.La_Netmanh_mau), True)
                                    MyEntity.venetcat(btr, Xcat, Ycat + 150 + Htren, Xcat + CDbl(.Cells(12, cot).value), Ycat + 150)
                                    MyEntity.venetcat(btr, Xcat, Ycat - 150 - Hduoi, Xcat + CDbl(.Cells(12, cot).value), Ycat - 150 - Hduoi)
                                    MangTP.Clear()
                                    Exit For
                                End If
                            End If
                            ' The last column closes the elevation with a vertical line at the
                            ' current right edge.
                            If cot = CotCuoi Then
                                MangTP.Add(New Point2d(Xve, cao + 150 + Htren))
                                MangTP.Add(New Point2d(Xve, cao))
                                MangTP.Add(New Point2d(Xve, cao - Hduoi))
                                MangTP.Add(New Point2d(Xve, cao - Hduoi - 150))
                                MyEntity.AddPolyLine(btr, MangTP, False)
                                MangTP.Clear()
                                Exit For
                            End If
                            ' The first support width is added before drawing, so at cot = 3 Xve
                            ' already sits on that support's right face.
                            If cot = 3 Then
                                Xve = Xve + CDbl(.Cells(12, cot).value)
                            End If
                            If cot Mod 2 = 1 Then
                                ' With no first support, the beam end is drawn as an outline
                                ' stepped to the span width instead of the notches and break
                                ' lines.
                                If CDbl(.Cells(12, cot).value) = 0 And cot = 3 Then
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao + 150 + Htren))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao))
                                    MangTP.Add(New Point2d(Xve, cao))
                                    MangTP.Add(New Point2d(Xve, cao - Hduoi))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao - Hduoi))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao - Hduoi - 150))
                                    MyEntity.AddPolyLine(btr, MangTP, False)
                                    MangTP.Clear()
                                Else
                                    ' Two open polylines above and below the following span
                                    ' outline it. Their depths come from rows 20 and 22 of that
                                    ' column, measured from the top and from the beam bottom.
                                    MangTP.Add(New Point2d(Xve, cao + 150 + Htren))
                                    MangTP.Add(New Point2d(Xve, cao + CDbl(.Cells(20, cot + 1).value)))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao + CDbl(.Cells(20, cot + 1).value)))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao + 150 + Htren))
                                    MyEntity.AddPolyLine(btr, MangTP, False)
                                    MangTP.Clear()
                                    MangTP.Add(New Point2d(Xve, cao - 150 - Hduoi))
                                    MangTP.Add(New Point2d(Xve, cao - Chieucaodam + CDbl(.Cells(22, cot + 1).value)))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao - Chieucaodam + CDbl(.Cells(22, cot + 1).value)))
                                    MangTP.Add(New Point2d(Xve + CDbl(.Cells(12, cot + 1).value), cao - 150 - Hduoi))
                                    MyEntity.AddPolyLine(btr, MangTP, False)
                                    MangTP.Clear()
                                    ' Break lines are drawn across the support that ends at Xve,
                                    ' starting from its left face.
                                    Xcat = Xve - CDbl(.Cells(12, cot).value)
                                    Ycat = cao
                                    MyLayer.SetLayer3(Module_System.La_Netmanh, CShort(Module_System.La_Netmanh_mau), True)
                                    MyEntity.venetcat(btr, Xcat, Ycat + 150 + Htren, Xcat + CDbl(.Cells(12, cot).value), Ycat + 150)
                                    MyEntity.venetcat(btr, Xcat, Ycat - 150 - Hduoi, Xcat + CDbl(.Cells(12, cot).value), Ycat - 150 - Hduoi)
                                End If
                            End If
                            Xve = Xve + CDbl(.Cells(12, cot + 1).value)
                        Next
                        ' cot equals CotCuoi here only when the loop left through the last-column
                        ' branch. The early exits at 122 leave a smaller cot, so the end break
                        ' lines are not drawn then.
                        If cot = CotCuoi Then
                            Xcat = Xve - CDbl(.Cells(12, cot).value)
                            Ycat = cao
                            MyLayer.SetLayer3(Module_System.La_Netmanh, CShort(Module_System.La_Netmanh_mau), True)
                            MyEntity.venetcat(btr, Xcat, Ycat + 150 + Htren, Xcat + CDbl(.Cells(12, cot).value), Ycat + 150 + Htren)
                            MyEntity.venetcat(btr, Xcat, Ycat - 150 - Hduoi, Xcat + CDbl(.Cells(12, cot).value), Ycat - 150 - Hduoi)
                        End If
                        For cot26 = 3 To 100
                            If .Cells(26, cot26).value Is Nothing Then
                                cot26 = cot26 - 1
                                Exit For
                            End If
                        Next
                        ' Places an axis line and a labelled axis symbol at each odd column. The
                        ' label comes from row 23, and row 24 shifts the axis off the support
                        ' centre. The axis points also go into MangTP for the axis dimension
                        ' chain.
                        For cot = 3 To CotCuoi
                            If cot Mod 2 = 1 Then
                                MyLayer.SetLayer3(Module_System.La_NetTruc, CShort(Module_System.La_NetTruc_mau), True)
                                If cot = 3 Then
                                    Xtruc = Xtruc + CDbl(.Cells(12, cot).value) / 2 + CDbl(.Cells(24, cot).value)
                                    MyEntity.AddlineN(New Point3d(Xtruc, Ytruc + Htren + 250, 0), New Point3d(Xtruc, Ytruc - Hduoi - 650, 0))
                                    MangTP.Add(New Point2d(Xtruc, Ytruc - Hduoi - 250))
                                Else
                                    ' Removes the previous offset, moves from the previous centre
                                    ' to the current one, then adds the new offset. For example,
                                    ' 400, 6000, 400 with offsets 0 and 50 gives 200, then 200 +
                                    ' 200 + 6000 + 200 + 50 = 6650.
                                    Xtruc = Xtruc - CDbl(.Cells(24, cot - 2).value) + CDbl(.Cells(12, cot - 2).value) / 2 + CDbl(.Cells(12, cot - 1).value) + CDbl(.Cells(12, cot).value) / 2 + CDbl(.Cells(24, cot).value)
                                    MyEntity.AddlineN(New Point3d(Xtruc, Ytruc + Htren + 250, 0), New Point3d(Xtruc, Ytruc - Hduoi - 650, 0))
                                    MangTP.Add(New Point2d(Xtruc, Ytruc - Hduoi - 250))
                                End If
                                ReDim ThuocTinh(0)
                                ThuocTinh(0) = .Cells(23, cot).value
                                DiemChen = New Point3d(Xtruc, Ytruc - Hduoi - 650, 0)
                                MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "TT-Axis symbol", 25, Module_System.La_NetTruc)
                            End If
                        Next
                        ' Builds the face chain. Each support adds its axis point and its right
                        ' face, and each span adds its far end. For example, width 400 with offset
                        ' 0 gives points 0, 200, 400. A zero step adds no point, so no zero-length
                        ' dimension is made.
                        Xchay = Xdim
                        MangBT.Add(New Point2d(Xdim, Ytruc - Hduoi - 250))
                        For cot = 3 To CotCuoi
                            If cot Mod 2 = 1 Then
                                Xtruoc = Xchay
                                Xchay = Xchay + CDbl(.Cells(12, cot).value) / 2 + CDbl(.Cells(24, cot).value)
                                If Xtruoc - Xchay = 0 Then
                                Else
                                    MangBT.Add(New Point2d(Xchay, Ytruc - Hduoi - 250))
                                End If
                                Xtruoc = Xchay
                                Xchay = Xchay + CDbl(.Cells(12, cot).value) / 2 - CDbl(.Cells(24, cot).value)
                                If Xtruoc - Xchay = 0 Then
                                Else
                                    MangBT.Add(New Point2d(Xchay, Ytruc - Hduoi - 250))
                                End If
                            Else
                                Xchay = Xchay + CDbl(.Cells(12, cot).value)
                                MangBT.Add(New Point2d(Xchay, Ytruc - Hduoi - 250))
                            End If
                        Next
                        MyLayer.SetLayer3(Module_System.La_dim, CShort(Module_System.La_dim_mau), True)
                        MyDimStyle.SetActive("TT 1-1-25")
                        ' The axis chain is placed 400 below the outline, and the face chain 200
                        ' below it, so the two rows do not overlap.
                        MyEntity.AddDimRotatedLi(btr, MangTP, MyFunction.Ehuong.Duoi, 400)
                        MyEntity.AddDimRotatedLi(btr, MangBT, MyFunction.Ehuong.Duoi, 200)
                        MangTP.Clear()
                        MangBT.Clear()
                        ' Splits each span into L4, L − 2·L4 and L4, where L4 is Lam_tron of a
                        ' quarter span; supports are one segment. This chain matches the stirrup
                        ' zones drawn further down.
                        Xdim2 = Xdim
                        MangTP.Add(New Point2d(Xdim2, Ytruc + Htren + 200))
                        For cot = 3 To CotCuoi
                            If cot Mod 2 = 0 Then
                                L4 = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 4)
                                Xdim2 = Xdim2 + L4
                                MangTP.Add(New Point2d(Xdim2, Ytruc + Htren + 200))
                                Xdim2 = Xdim2 + CDbl(.Cells(12, cot).value) - 2 * L4
                                MangTP.Add(New Point2d(Xdim2, Ytruc + Htren + 200))
                                Xdim2 = Xdim2 + L4
                                MangTP.Add(New Point2d(Xdim2, Ytruc + Htren + 200))
                            Else
                                Xdim2 = Xdim2 + CDbl(.Cells(12, cot).value)
                                MangTP.Add(New Point2d(Xdim2, Ytruc + Htren + 200))
                            End If
                        Next
                        MyEntity.AddDimRotatedLi(btr, MangTP, MyFunction.Ehuong.Tren, 150)
                        MangTP.Clear()
                        MyLayer.SetLayer3(Module_System.La_ThepChu, CShort(Module_System.La_ThepChu_mau), True)
                        ' The top bar runs down the ends to 75 above the beam bottom and along the
                        ' top at aThep below it. Vertices 1 and 3 are listed in ArcIdx as the bent
                        ' corners, and the 20 offsets on each side leave room for the bends. It is
                        ' placed aDau in from each end of TongChieuDai.
                        MangTP.Add(New Point2d(Xdau + aDau, Ydau - Chieucaodam + 75))
                        MangTP.Add(New Point2d(Xdau + aDau, Ydau - aThep - 20))
                        MangTP.Add(New Point2d(Xdau + aDau + 20, Ydau - aThep))
                        MangTP.Add(New Point2d(Xdau + TongChieuDai - aDau - 20, Ydau - aThep))
                        MangTP.Add(New Point2d(Xdau + TongChieuDai - aDau, Ydau - aThep - 20))
                        MangTP.Add(New Point2d(Xdau + TongChieuDai - aDau, Ydau - Chieucaodam + 75))
                        ArcIdx = New Integer() {1, 3}
                        plId = MyEntity.AddPolyLinearcN(btr, MangTP, ArcIdx, 2, False)
                        MangTP.Clear()
                        ' The bottom bar is a two-point straight line at aThep above the bottom,
                        ' over the same length as the top bar.
                        MangTP.Add(New Point2d(Xdau + aDau, Ydau - Chieucaodam + aThep))
                        MangTP.Add(New Point2d(Xdau + TongChieuDai - aDau, Ydau - Chieucaodam + aThep))
                        plId = MyEntity.AddPolyLinearcN(btr, MangTP, ArcIdx, 2, False)
                        MangTP.Clear()
                        MyLayer.SetLayer3(Module_System.La_ThepDai, CShort(Module_System.La_ThepDai_mau), True)
                        ' For each span, stirrup lines are drawn at start + 50, start + L4, end −
                        ' L4 and end − 50, before Xchay moves to the span end. The end zones are
                        ' labelled with spacing BuocDai1 and the middle zone with BuocDai2, each
                        ' label centred over its zone.
                        Xchay = Xdim
                        For cot = 3 To CotCuoi
                            If cot Mod 2 = 0 Then
                                Xchay = Xchay + 50
                                MyEntity.AddlineN(New Point3d(Xchay, Ydau - aThep, 0), New Point3d(Xchay, Ydau - Chieucaodam + aThep, 0))
                                L4 = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 4)
                                Xchay = Xchay - 50 + L4
                                MyEntity.AddlineN(New Point3d(Xchay, Ydau - aThep, 0), New Point3d(Xchay, Ydau - Chieucaodam + aThep, 0))
                                ReDim ThuocTinh(1)
                                ThuocTinh(0) = "D"
                                ThuocTinh(1) = "%%c" & DkDai & "a" & BuocDai1
                                DiemChen = New Point3d(Xchay - L4 / 2, Ydau + Htren + 280, 0)
                                MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "00-BELVATRO-Thepdai", 25, Module_System.La_ThepDai)
                                Xchay = Xchay + CDbl(.Cells(12, cot).value) - 2 * L4
                                MyEntity.AddlineN(New Point3d(Xchay, Ydau - aThep, 0), New Point3d(Xchay, Ydau - Chieucaodam + aThep, 0))
                                ReDim ThuocTinh(1)
                                ThuocTinh(0) = "D"
                                ThuocTinh(1) = "%%c" & DkDai & "a" & BuocDai2
                                DiemChen = New Point3d(Xchay - (CDbl(.Cells(12, cot).value) - 2 * L4) / 2, Ydau + Htren + 280, 0)
                                MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "00-BELVATRO-Thepdai", 25, Module_System.La_ThepDai)
                                Xchay = Xchay + L4 - 50
                                MyEntity.AddlineN(New Point3d(Xchay, Ydau - aThep, 0), New Point3d(Xchay, Ydau - Chieucaodam + aThep, 0))
                                ReDim ThuocTinh(1)
                                ThuocTinh(0) = "D"
                                ThuocTinh(1) = "%%c" & DkDai & "a" & BuocDai1
                                DiemChen = New Point3d(Xchay + 50 - L4 / 2, Ydau + Htren + 280, 0)
                                MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "00-BELVATRO-Thepdai", 25, Module_System.La_ThepDai)
                                Xchay = Xchay + 50
                            Else
                                Xchay = Xchay + CDbl(.Cells(12, cot).value)
                            End If
                        Next
                        Xchay = Xdim
                        ' Bar labels sit at mid-span for spans up to 1500, otherwise at Lam_tron
                        ' of L/6 from the span start. Each has a leader starting 200 to the left
                        ' at the bar line, with the top label above the beam and the bottom label
                        ' below it.
                        For cot = 3 To CotCuoi
                            If cot Mod 2 = 0 Then
                                If CDbl(.Cells(12, cot).value) <= 1500 Then
                                    dX = CDbl(.Cells(12, cot).value) / 2
                                Else
                                    dX = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 6)
                                End If
                                ReDim ThuocTinh(2)
                                ThuocTinh(0) = "1"
                                ThuocTinh(1) = SoThanhTren & "%%c" & DkTren
                                DiemChen = New Point3d(Xchay + dX, Ydau + 100, 0)
                                MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-KHT", 25, Module_System.La_Block)
                                Xl1 = Xchay + dX - 200
                                Xl2 = Xchay + dX - 200
                                Xl3 = Xchay + dX
                                MyEntity.ChenLeader(btr, New Point3d(Xl1, Ydau - aThep, 0), New Point3d(Xl2, Ydau + 100, 0), New Point3d(Xl3, Ydau + 100, 0), "_ARCHTICK", 25)
                                ReDim ThuocTinh(2)
                                ThuocTinh(0) = "1"
                                ThuocTinh(1) = SoThanhDuoi & "%%c" & DkDuoi
                                DiemChen = New Point3d(Xchay + dX, Ydau - Chieucaodam - 140, 0)
                                MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-KHT", 25, Module_System.La_Block)
                                Xl1 = Xchay + dX - 200
                                Xl2 = Xchay + dX - 200
                                Xl3 = Xchay + dX
                                MyEntity.ChenLeader(btr, New Point3d(Xl1, Ydau - Chieucaodam + aThep, 0), New Point3d(Xl2, Ydau - Chieucaodam - 140, 0), New Point3d(Xl3, Ydau - Chieucaodam - 140, 0), "_ARCHTICK", 25)
                                Xchay = Xchay + CDbl(.Cells(12, cot).value)
                            Else
                                Xchay = Xchay + CDbl(.Cells(12, cot).value)
                            End If
                        Next
                        ' SoMC1 numbers the end sections and SoMC2 the mid-span sections. Xchay
                        ' first adds the previous column, so it holds the start of span cot. Each
                        ' span gets three marks, above and below: left end, middle and right end.
                        SoMC1 = 1
                        SoMC2 = 2
                        Xchay = Xdim
                        For cot = 4 To CotCuoi
                            Xchay = Xchay + CDbl(.Cells(12, cot - 1).value)
                            If cot Mod 2 = 0 Then
                                If cot = 4 Then
                                    dX = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 6) / 2
                                    ReDim ThuocTinh(0)
                                    ThuocTinh(0) = SoMC1.ToString()
                                    DiemChen = New Point3d(Xchay + dX, Ydau - Hduoi - 800, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    DiemChen = New Point3d(Xchay + dX, Ydau + Htren + 550, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    dX = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 2)
                                    ReDim ThuocTinh(0)
                                    ThuocTinh(0) = SoMC2.ToString()
                                    DiemChen = New Point3d(Xchay + dX, Ydau - Hduoi - 800, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    DiemChen = New Point3d(Xchay + dX, Ydau + Htren + 550, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    ' The right-end mark keeps the left-end number when rows 14
                                    ' and 15 of the next support are both empty; otherwise it
                                    ' takes the number after SoMC2. For example, the first span
                                    ' gives 1, 2, 1 or 1, 2, 3.
                                    If .Cells(14, cot + 1).value Is Nothing And .Cells(15, cot + 1).value Is Nothing Then SoMC1 = SoMC1 Else SoMC1 = SoMC2 + 1
                                    dX = CDbl(.Cells(12, cot).value) - Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 6) / 2
                                    ReDim ThuocTinh(0)
                                    ThuocTinh(0) = SoMC1.ToString()
                                    DiemChen = New Point3d(Xchay + dX, Ydau - Hduoi - 800, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    DiemChen = New Point3d(Xchay + dX, Ydau + Htren + 550, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                Else
                                    dX = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 6) / 2
                                    ReDim ThuocTinh(0)
                                    ThuocTinh(0) = SoMC1.ToString()
                                    DiemChen = New Point3d(Xchay + dX, Ydau - Hduoi - 800, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    DiemChen = New Point3d(Xchay + dX, Ydau + Htren + 550, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    ' A new mid-span number is given only when row 18 or row 19
                                    ' differs from the previous span. It is kept above SoMC1 so
                                    ' the two series do not collide.
                                    If .Cells(18, cot).value <> .Cells(18, cot - 2).value Or .Cells(19, cot).value <> .Cells(19, cot - 2).value Then
                                        If SoMC1 > SoMC2 Then SoMC2 = SoMC1 + 1 Else SoMC2 += 1
                                    Else
                                        SoMC2 = SoMC2
                                    End If
                                    dX = Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 2)
                                    ReDim ThuocTinh(0)
                                    ThuocTinh(0) = SoMC2.ToString()
                                    DiemChen = New Point3d(Xchay + dX, Ydau - Hduoi - 800, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    DiemChen = New Point3d(Xchay + dX, Ydau + Htren + 550, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    ' As for the first span, a new right-end number is made only
                                    ' when rows 14 or 15 of the next support hold data. It is
                                    ' placed above both counters so numbers are not reused.
                                    If .Cells(14, cot + 1).value Is Nothing And .Cells(15, cot + 1).value Is Nothing Then
                                        SoMC1 = SoMC1
                                    Else
                                        If SoMC1 > SoMC2 Then SoMC1 += 1 Else SoMC1 = SoMC2 + 1
                                    End If
                                    dX = CDbl(.Cells(12, cot).value) - Module_TKS.Lam_tron(CDbl(.Cells(12, cot).value) / 6) / 2
                                    ReDim ThuocTinh(0)
                                    ThuocTinh(0) = SoMC1.ToString()
                                    DiemChen = New Point3d(Xchay + dX, Ydau - Hduoi - 800, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                    DiemChen = New Point3d(Xchay + dX, Ydau + Htren + 550, 0)
                                    MyEntity.ChenBL(btr, True, ThuocTinh, DiemChen, "BELVATRO-Section-Right", 25, Module_System.La_Block)
                                End If
                            End If
                        Next
                        ' The cross-section is drawn 1600 below the elevation from the bar texts
                        ' in B12 and B13 and the end-zone stirrup spacing. SoMC1 is passed as the
                        ' last section number used.
                        EntityBeam.VEDAMMC(btr, Xdim, Ymc - 1600, Berongdam, Chieucaodam, chieudaysan, .Cells(12, 2).value, .Cells(13, 2).value, "%%c" & DkDai & "a" & BuocDai1, "", "", "", SoMC1, aBV)
                    Else
                        MsgBox("Mở Sheet Dầm lên nào!")
                    End If
                End With
            Else
                MsgBox("Bạn hãy bật exel lên đi nhé")
            End If
        End Using
        ' Called after the lock is released, pairing with BlockTable_open at the start of the
        ' command.
        acTrans_close()
    End Sub
#End Region

    ''' <summary>
    ''' Attaches to an already running Excel through GetObject. With On Error Resume Next, a failed
    ''' attach sets Err.Number instead of throwing, and the function then returns False.
    ''' </summary>
    Function ExcelConnect() As Boolean
        On Error Resume Next
        excelApp = Nothing : excelApp = GetObject(, "Excel.Application")
        If Err.Number <> 0 Then Return False Else Return True
    End Function
End Module
