' Shared helpers that draw beam reinforcement into an AutoCAD block table record using the shared
' transaction acTrans. The Dai* functions each turn two points into a six-vertex stirrup polyline
' with fixed offsets and return its ObjectId. VEDAMMC draws a full beam cross-section: outline,
' cut lines, title block, dimensions, a closed stirrup, block inserts for the top and bottom bars,
' and label blocks. Every helper makes its layer current through MyLayer before adding geometry.
' The helpers share acTrans, and VEDAMMC ends by calling acTrans_close, so the transaction must be
' open before any call.
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

Public Class EntityBeam
    ''' <summary>
    ''' Bar-centre coordinates for the top row, filled by VEDAMMC. The field is Shared, so each call
    ''' overwrites the previous call's values.
    ''' </summary>
    Private Shared TDT1() As Toadothep
    ''' <summary>
    ''' Bar-centre coordinates for the bottom row, filled by VEDAMMC in the same way as TDT1.
    ''' </summary>
    Private Shared TDD1() As Toadothep
    Private Shared TDT2() As Toadothep
    Private Shared TDD2() As Toadothep

    ''' <summary>
    ''' Plain X/Y pair in drawing units, used to hold bar centres before they are turned into
    ''' Point3d inserts.
    ''' </summary>
    Public Structure Toadothep
        Public X As Double
        Public Y As Double
    End Structure

    ''' <summary>
    ''' Adds a single straight line from diem1 to diem2 on the stirrup layer and returns its
    ''' ObjectId; rec may be Nothing, in which case BlockTable_open supplies the record.
    ''' </summary>
    Public Shared Function Daikin(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d) As ObjectId
        ' This call sits outside the Try, so an exception from MyLayer.SetLayer3 reaches the
        ' caller instead of producing a null result.
        MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)

        Try
            If IsNothing(rec) Then
                rec = BlockTable_open()
            End If
            Dim Line1 As DatabaseServices.Line = New DatabaseServices.Line(diem1, diem2)
            Dim obje As ObjectId = rec.AppendEntity(Line1)
            ' The new line must be registered with the shared acTrans; the entity is committed or
            ' discarded along with that transaction.
            acTrans.AddNewlyCreatedDBObject(Line1, True)
            Return obje
        Catch ex As Exception
            ' ObjectId is a structure, so Nothing returns its default value (the null id); callers
            ' should test IsNull rather than compare with Nothing.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds a vertical stirrup using only diem1.X for both legs and diem1.Y/diem2.Y for the ends.
    ''' For diem1=(100,500) and diem2=(100,200), the vertices are
    ''' (80,470),(80,500),(120,500),(120,200),(80,200),(80,230), a 40-wide loop whose two free ends
    ''' overlap the left leg by 30.
    ''' </summary>
    Public Shared Function DaiCDung(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d, ByVal Xdata As String) As ObjectId
        If IsNothing(rec) Then
            rec = BlockTable_open()
        End If
        Try
            MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            ' The document lock is released by Using on every exit path, including the Return
            ' inside the block.
            Using acDocLock As DocumentLock = acDoc.LockDocument
                Dim x As Double = diem1.X - 20
                Dim y As Double = diem1.Y - 30
                Dim kq As ObjectId
                Dim pList As Geometry.Point2dCollection = New Geometry.Point2dCollection()
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y += 30
                pList.Add(New Geometry.Point2d(x, y))
                x += 40
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y = diem2.Y
                pList.Add(New Geometry.Point2d(x, y))
                x -= 40
                y = diem2.Y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y = diem2.Y + 30
                pList.Add(New Geometry.Point2d(x, y))
                ' The indices 1 and 3 and the following value 3 are passed unchanged to
                ' MyEntity.AddPolyLinearcN, which decides how they shape the six vertices.
                Dim ss(1) As Integer
                ss(0) = 1
                ss(1) = 3
                kq = MyEntity.AddPolyLinearcN(rec, pList, ss, 3, False)
                Return kq
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same vertex pattern as DaiCDung with smaller offsets: a 30-wide loop whose free ends overlap
    ''' by 20. For diem1=(100,500) and diem2=(100,200), the vertices are
    ''' (85,480),(85,500),(115,500),(115,200),(85,200),(85,220).
    ''' </summary>
    Public Shared Function DaiCDunglanhto(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d, ByVal Xdata As String) As ObjectId
        If IsNothing(rec) Then
            rec = BlockTable_open()
        End If
        Try
            MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            Using acDocLock As DocumentLock = acDoc.LockDocument
                Dim x As Double = diem1.X - 15
                Dim y As Double = diem1.Y - 20
                Dim kq As ObjectId
                Dim pList As Geometry.Point2dCollection = New Geometry.Point2dCollection()
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y += 20
                pList.Add(New Geometry.Point2d(x, y))
                x += 30
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y = diem2.Y
                pList.Add(New Geometry.Point2d(x, y))
                x -= 30
                y = diem2.Y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y = diem2.Y + 20
                pList.Add(New Geometry.Point2d(x, y))
                Dim ss(1) As Integer
                ss(0) = 1
                ss(1) = 3
                kq = MyEntity.AddPolyLinearcN(rec, pList, ss, 3, False)
                Return kq
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same vertex pattern as DaiCDung with every offset doubled: an 80-wide loop whose free ends
    ''' overlap by 60, starting at (diem1.X-40, diem1.Y-60).
    ''' </summary>
    Public Shared Function DaiCDungx2(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d, ByVal Xdata As String) As ObjectId
        If IsNothing(rec) Then
            rec = BlockTable_open()
        End If
        Try
            MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            Using acDocLock As DocumentLock = acDoc.LockDocument
                Dim x As Double = diem1.X - 40
                Dim y As Double = diem1.Y - 60
                Dim kq As ObjectId
                Dim pList As Geometry.Point2dCollection = New Geometry.Point2dCollection()
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y += 60
                pList.Add(New Geometry.Point2d(x, y))
                x += 80
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y = diem2.Y
                pList.Add(New Geometry.Point2d(x, y))
                x -= 80
                y = diem2.Y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y = diem2.Y + 60
                pList.Add(New Geometry.Point2d(x, y))
                Dim ss(1) As Integer
                ss(0) = 1
                ss(1) = 3
                kq = MyEntity.AddPolyLinearcN(rec, pList, ss, 3, False)
                Return kq
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Horizontal stirrup that uses diem1.Y for the whole shape and diem2.X only for the far end.
    ''' For diem1=(0,100) and diem2=(500,100), the vertices are
    ''' (30,80),(0,80),(0,120),(500,120),(500,80),(470,80), a 40-high loop with 30-long free ends
    ''' along the bottom edge.
    ''' </summary>
    Public Shared Function DaiCngang(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d, ByVal Xdata As String) As ObjectId
        If IsNothing(rec) Then
            rec = BlockTable_open()
        End If
        Try
            MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            Using acDocLock As DocumentLock = acDoc.LockDocument
                Dim x As Double = diem1.X + 30
                Dim y As Double = diem1.Y - 20
                Dim kq As ObjectId
                Dim pList As Geometry.Point2dCollection = New Geometry.Point2dCollection()
                pList.Add(New Geometry.Point2d(x, y))
                x -= 30
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y += 40
                pList.Add(New Geometry.Point2d(x, y))
                x = diem2.X
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y -= 40
                pList.Add(New Geometry.Point2d(x, y))
                x -= 30
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                Dim ss(1) As Integer
                ss(0) = 1
                ss(1) = 3
                kq = MyEntity.AddPolyLinearcN(rec, pList, ss, 3, False)
                ' Extended data is attached through MyProperty.SetXDataLINE only when a non-empty
                ' Xdata string is supplied.
                If Xdata = "" Then
                Else
                    MyProperty.SetXDataLINE(rec, kq, Xdata)
                End If
                Return kq
            End Using

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Vertical mirror of DaiCngang: the free ends lie along the top edge at diem1.Y+20, and the
    ''' loop closes along diem1.Y-20. For diem1=(0,100) and diem2=(500,100), the vertices are
    ''' (30,120),(0,120),(0,80),(500,80),(500,120),(470,120).
    ''' </summary>
    Public Shared Function DaiCngang_DOWN(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d, ByVal Xdata As String) As ObjectId
        If IsNothing(rec) Then
            rec = BlockTable_open()
        End If
        Try
            MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            Using acDocLock As DocumentLock = acDoc.LockDocument
                Dim x As Double = diem1.X + 30
                Dim y As Double = diem1.Y + 20
                Dim kq As ObjectId
                Dim pList As Geometry.Point2dCollection = New Geometry.Point2dCollection()
                pList.Add(New Geometry.Point2d(x, y))
                x -= 30
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y -= 40
                pList.Add(New Geometry.Point2d(x, y))
                x = diem2.X
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y += 40
                pList.Add(New Geometry.Point2d(x, y))
                x -= 30
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                Dim ss(1) As Integer
                ss(0) = 1
                ss(1) = 3
                ' Unlike the other stirrup helpers, this one passes 4 instead of 3 as the fourth
                ' argument to MyEntity.AddPolyLinearcN.
                kq = MyEntity.AddPolyLinearcN(rec, pList, ss, 4, False)
                If Xdata = "" Then
                Else
                    MyProperty.SetXDataLINE(rec, kq, Xdata)
                End If
                Return kq
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' DaiCngang with doubled offsets: an 80-high loop whose 60-long free ends start at
    ''' (diem1.X+60, diem1.Y-40) and end at (diem2.X-60, diem1.Y-40).
    ''' </summary>
    Public Shared Function DaiCngangx2(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal diem1 As Geometry.Point3d, ByVal diem2 As Geometry.Point3d, ByVal Xdata As String) As ObjectId
        If IsNothing(rec) Then
            rec = BlockTable_open()
        End If
        Try
            MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            Using acDocLock As DocumentLock = acDoc.LockDocument
                Dim x As Double = diem1.X + 60
                Dim y As Double = diem1.Y - 40
                Dim kq As ObjectId
                Dim pList As Geometry.Point2dCollection = New Geometry.Point2dCollection()
                pList.Add(New Geometry.Point2d(x, y))
                x -= 60
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y += 80
                pList.Add(New Geometry.Point2d(x, y))
                x = diem2.X
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                x = x
                y -= 80
                pList.Add(New Geometry.Point2d(x, y))
                x -= 60
                y = y
                pList.Add(New Geometry.Point2d(x, y))
                Dim ss(1) As Integer
                ss(0) = 1
                ss(1) = 3
                kq = MyEntity.AddPolyLinearcN(rec, pList, ss, 3, False)
                If Xdata = "" Then
                Else
                    MyProperty.SetXDataLINE(rec, kq, Xdata)
                End If
                Return kq
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Draws a beam section with its top-left reference at (X, y). The section has width B and
    ''' depth H, with 120-wide slab wings of thickness HS on each side, and TEBV is used as the
    ''' cover on all sides. rec is used directly with no fallback, and the shared transaction is
    ''' closed by acTrans_close just before the document lock is released.
    ''' </summary>
    Public Shared Function VEDAMMC(ByVal rec As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord, ByVal X As Double, ByVal y As Double, ByVal B As Double, ByVal H As Double, ByVal HS As Double, ByVal THEPTREN As String, ByVal THEPDUOI As String, ByVal THEPDAI As String, ByVal THEPTREN2 As String, ByVal THEPDUOI2 As String, ByVal THEPDAI2 As String, ByVal TEN_MC As String, ByVal TEBV As Double) As ObjectId
        Using acDocLock As DocumentLock = acDoc.LockDocument
            Dim Sothan_tren, Sothan_duoi, Sothan_tren2, Sothan_duoi2 As Double
            Dim Duongkinh_tren, Duongkinh_duoi, Duongkinh_tren2, Duongkinh_duoi2, chieudais, Duongkinhs As Double
            ' MyTKT.LocChuoiVanBan splits each reinforcement text into two numbers. For the main
            ' bars these are the count and diameter used for spacing and block scale; for THEPDAI
            ' they are the two values shown on the D1 label.
            Call MyTKT.LocChuoiVanBan(THEPTREN, Sothan_tren, Duongkinh_tren, 0, 0, 0)
            Call MyTKT.LocChuoiVanBan(THEPTREN2, Sothan_tren2, Duongkinh_tren2, 0, 0, 0)
            Call MyTKT.LocChuoiVanBan(THEPDUOI, Sothan_duoi, Duongkinh_duoi, 0, 0, 0)
            Call MyTKT.LocChuoiVanBan(THEPDUOI2, Sothan_duoi2, Duongkinh_duoi2, 0, 0, 0)
            Call MyTKT.LocChuoiVanBan(THEPDAI, chieudais, Duongkinhs, 0, 0, 0)
            Dim KCx As Double
            Dim KCy As Double
            KCx = X
            KCy = y
            Dim Kx As Double
            Dim Ky As Double
            Kx = X
            Ky = y
            'vẽ net chính
            'net xà
            Call MyLayer.SetLayer(La_NetThay, CShort(La_NetThay_mau), True)
            Dim gtlist As Geometry.Point2dCollection
            gtlist = New Geometry.Point2dCollection()
            ' The top edge is one straight run along Ky from Kx+300 to Kx+540+B; the repeated
            ' corner points keep the vertex layout parallel to the lower outline.
            gtlist.Add(New Geometry.Point2d(Kx + 300, Ky))
            gtlist.Add(New Geometry.Point2d((Kx + 300) + 120, Ky))
            gtlist.Add(New Geometry.Point2d((Kx + 300) + 120, Ky))
            gtlist.Add(New Geometry.Point2d(((Kx + 300) + 120) + B, Ky))
            gtlist.Add(New Geometry.Point2d(((Kx + 300) + 120) + B, Ky))
            gtlist.Add(New Geometry.Point2d((((Kx + 300) + 120) + B) + 120, Ky))
            Call MyEntity.AddPolyLine(rec, gtlist, False)
            gtlist.Clear()
            'net xà 2
            gtlist = New Geometry.Point2dCollection()
            ' The lower outline runs along the wing underside at Ky-HS, drops to the beam soffit
            ' Ky-H across the web width B, and rises back to Ky-HS.
            gtlist.Add(New Geometry.Point2d(Kx + 300, Ky - HS))
            gtlist.Add(New Geometry.Point2d((Kx + 300) + 120, Ky - HS))
            gtlist.Add(New Geometry.Point2d((Kx + 300) + 120, Ky - H))
            gtlist.Add(New Geometry.Point2d(((Kx + 300) + 120) + B, Ky - H))
            gtlist.Add(New Geometry.Point2d(((Kx + 300) + 120) + B, Ky - HS))
            gtlist.Add(New Geometry.Point2d((((Kx + 300) + 120) + B) + 120, Ky - HS))
            Call MyEntity.AddPolyLine(rec, gtlist, False)
            gtlist.Clear()
            'net manh
            Call MyLayer.SetLayer3(La_Netmanh, CShort(La_Netmanh_mau), True)
            ' The cut lines close the two outer wing ends between Ky and Ky-HS.
            Call MyEntity.venetcat(rec, Kx + 300, Ky - 0, Kx + 300, Ky - HS)
            Call MyEntity.venetcat(rec, (Kx + 300) + 120 + B + 120, Ky - 0, (Kx + 300) + 120 + B + 120, Ky - HS)
            'Block_tieumuc-------------------------------------------
            Call MyLayer.SetLayer3(La_Block, CShort(La_Block_mau), True)
            Dim vv() As String
            Dim p As Geometry.Point3d
            ' The title is centred on the web, 650 below the soffit.
            Dim xp As Double = Kx + 300 + 120 + B / 2
            Dim yp As Double = Ky - H - 200 - 150 - 300
            ' Builds the title text, for example TEN_MC "A" gives "%%UA-A", where %%U is the
            ' AutoCAD underline control code.
            Dim ten As String = "%%U" + TEN_MC + "-" + TEN_MC
            Dim ma As String = ""
            ReDim vv(1)
            vv(0) = ten
            vv(1) = ma
            p = New Geometry.Point3d(xp, yp, 0)
            Call MyEntity.ChenBL(rec, True, vv, p, "00.TT-Title", 25, La_Block)
            ' vẽ kích thước  ---------------------------------
            Call MyLayer.SetLayer3(La_dim, CShort(La_dim_mau), True)
            Dim pp1 As Geometry.Point3d
            Dim pp2 As Geometry.Point3d
            ' The depth dimension is placed at Kx+160, left of the section, and spans Ky down to
            ' Ky-H.
            pp1 = New Geometry.Point3d((Kx + 300) - 100 - 40, Ky - 0, 0)
            pp2 = New Geometry.Point3d((Kx + 300) - 100 - 40, Ky - H, 0)
            Call MyEntity.AddDimRotated(rec, pp1, pp2, MyFunction.Ehuong.Trai, 150, Nothing)
            Dim DKx As Double = Kx + 300 + 120
            Dim DKy As Double = Ky - 0 - H
            '------------------
            Dim pp3 As Geometry.Point3d
            Dim pp4 As Geometry.Point3d
            pp3 = New Geometry.Point3d(((Kx + 300) + 120), (Ky - 0 - H) - 200, 0)
            pp4 = New Geometry.Point3d(((Kx + 300) + 120) + B, (Ky - 0 - H) - 200, 0)
            Call MyEntity.AddDimRotated(rec, pp3, pp4, MyFunction.Ehuong.Duoi, 150, Nothing)
            '-------------------------------------------------------
            Call MyLayer.SetLayer3(La_ThepDai, CShort(La_ThepDai_mau), True)
            ' Sets the stirrup start point. With Kx=0, Ky=0, B=200, H=400 and TEBV=25, DKx=465 and
            ' DKy=-375, giving a stirrup spanning x 445 to 595 and y -375 to -25, which is exactly
            ' TEBV inside each face.
            DKx = DKx + TEBV + 20
            DKy = DKy + TEBV
            Dim dt_thepChuXdaiduoi As Double
            Dim dt_thepChuYdaiduoi As Double
            Dim dt_thepChuXxaavao As Double
            Dim dt_thepChuYxaavao As Double
            Dim dt_thepChuXtrenvao As Double
            Dim dt_thepChuYtrenvao As Double
            Dim dt_thepChuXxaphai As Double
            Dim dt_thepChuYxaphai As Double
            Dim GhepdoanThepChu_id As ObjectId
            Dim GhepdoanThepChu_plc As Geometry.Point2dCollection
            Dim GhepdoanThepChu_ss() As Integer

            'thép đai
            GhepdoanThepChu_plc = New Geometry.Point2dCollection()
            ' Eight vertices form a rectangle with 20-unit chamfered corners; segments 0, 2, 4 and
            ' 6 are the chamfers.
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx, DKy))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx - 20, DKy + 20))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx - 20, DKy + H - 20 - 2 * TEBV))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx, DKy + H - 2 * TEBV))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx + B - 2 * TEBV - 40, DKy + H - 2 * TEBV))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx + B - 2 * TEBV - 20, DKy + H - 20 - 2 * TEBV))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx + B - 2 * TEBV - 20, DKy + 20))
            GhepdoanThepChu_plc.Add(New Geometry.Point2d(DKx + B - 2 * TEBV - 40, DKy))
            ' The indices 0, 2, 4 and 6 and the value 2 go to MyEntity.AddPolyLinearcN, and the
            ' final True argument is passed as well.
            ReDim GhepdoanThepChu_ss(3)
            GhepdoanThepChu_ss(0) = 0
            GhepdoanThepChu_ss(1) = 2
            GhepdoanThepChu_ss(2) = 4
            GhepdoanThepChu_ss(3) = 6
            GhepdoanThepChu_id = MyEntity.AddPolyLinearcN(rec, GhepdoanThepChu_plc, GhepdoanThepChu_ss, 2, True)

            'thép phía trên
            dt_thepChuXxaavao = Kx + 300 + 120 + TEBV + 20
            dt_thepChuYxaavao = Ky - TEBV - 20
            ' Despite its name, this variable holds the x of the last bar in each row, the mirror
            ' of the first bar across the web.
            dt_thepChuYdaiduoi = Kx + 300 + 120 + B - TEBV - 20
            dt_thepChuXdaiduoi = dt_thepChuYxaavao
            Dim caylenh As Double

            ' Spacing is the span divided by count minus 1. With the example above, the span is
            ' 575-465=110, so 3 bars are spaced 55 apart at 465, 520 and 575. With 1 bar the
            ' division yields Infinity, but the loop below does not run.
            caylenh = Math.Abs(dt_thepChuYdaiduoi - dt_thepChuXxaavao) / (Sothan_tren - 1)
            ' The bar count must be at least 1, because element 0 is always written.
            ReDim TDT1(Sothan_tren - 1)
            TDT1(0).X = dt_thepChuXxaavao
            TDT1(0).Y = dt_thepChuYxaavao
            ' Each bar is offset by one spacing from the previous one at the same height, so the
            ' last bar lands on the mirrored x.
            For j As Double = 1 To Sothan_tren - 1
                ReDim Preserve TDT1(j)
                TDT1(j).X = TDT1(j - 1).X + caylenh
                TDT1(j).Y = dt_thepChuYxaavao
            Next
            Dim p1 As Geometry.Point3d
            For i As Integer = 0 To UBound(TDT1)
                p1 = New Geometry.Point3d(TDT1(i).X, TDT1(i).Y, 0)
                ' Each bar centre becomes a BELVATRO-Thepchu block insert scaled by the parsed top
                ' diameter on La_ThepChu.
                Call MyEntity.ChenBL(rec, False, vv, p1, "BELVATRO-Thepchu", Duongkinh_tren, La_ThepChu)
            Next
            '---------------------------
            'thép phía dưới
            caylenh = Math.Abs(dt_thepChuYdaiduoi - dt_thepChuXxaavao) / (Sothan_duoi - 1)
            ReDim TDD1(Sothan_duoi - 1)
            TDD1(0).X = dt_thepChuXxaavao
            ' The bottom row sits at the soffit plus TEBV plus 20, mirroring the top row's offset
            ' from Ky.
            TDD1(0).Y = (Ky - H) + TEBV + 20
            For j As Double = 1 To Sothan_duoi - 1
                ReDim Preserve TDD1(j)
                TDD1(j).X = TDD1(j - 1).X + caylenh
                TDD1(j).Y = TDD1(j - 1).Y
            Next
            Dim p2 As Geometry.Point3d
            For j As Integer = 0 To UBound(TDD1)
                p2 = New Geometry.Point3d(TDD1(j).X, TDD1(j).Y, 0)
                Call MyEntity.ChenBL(rec, False, vv, p2, "BELVATRO-Thepchu", Duongkinh_duoi, La_ThepChu)
            Next
            ' -------------------------------------------------------
            ' bản kê thép chủ
            Dim p3, p4, p5 As Geometry.Point3d
            ' Label 1, for the top bars, goes 300 right of the section and 100 above Ky.
            p3 = New Geometry.Point3d(Kx + 300 + 120 + B + 300, Ky + 100, 0)
            ReDim vv(2)
            vv(0) = "1"
            ' For example, 3 bars of diameter 16 give "3%%c16", which AutoCAD renders with the
            ' diameter symbol.
            vv(1) = Sothan_tren & "%%c" & Duongkinh_tren
            Call MyEntity.ChenBL(rec, True, vv, p3, "BELVATRO-KHT", 25, La_Block)

            ' Label 2, for the bottom bars, goes at the same x, 100 below the soffit.
            p4 = New Geometry.Point3d(Kx + 300 + 120 + B + 300, Ky - H - 100, 0)
            ReDim vv(2)
            vv(0) = "2"
            vv(1) = Sothan_duoi & "%%c" & Duongkinh_duoi
            Call MyEntity.ChenBL(rec, True, vv, p4, "BELVATRO-KHT", 25, La_Block)

            ' The stirrup label D1 goes left of the section, 60 above mid-depth, and shows the two
            ' values parsed from THEPDAI.
            p5 = New Geometry.Point3d(Kx + 170, Ky - H / 2 + 60, 0)
            ReDim vv(2)
            vv(0) = "D1"
            vv(1) = "%%c" & chieudais
            vv(2) = "a" & Duongkinhs
            Call MyEntity.ChenBL(rec, True, vv, p5, "BELVATRO-KHT", 25, La_Block)
            '---------------------------------------------------------------
            Call acTrans_close()
        End Using
    End Function

End Class
