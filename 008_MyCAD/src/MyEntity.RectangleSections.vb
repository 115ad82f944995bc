' Three shared routines each draw the cross-section of a rectangle B wide and H high whose
' top-left corner is (x1, y1), into the given block table record or the one BlockTable_open
' returns. Each draws the outline and a stirrup, then a width and a height dimension. Each then
' fills the shared TDT array from index 1 with bar centres and diameters and inserts a bar block
' at each one. Leaders and label blocks placed 300 to the right follow. The variants differ in
' stirrup shape and bar layout, and every call resets TDT.
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors
Imports System.Math
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.Interop
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.Windows
Imports Microsoft.VisualBasic

Partial Public Class MyEntity
  ''' <summary>
  ''' Draws a closed-stirrup rectangular section with y1 as the top edge, then places the top and
  ''' bottom bars, dimensions, leaders and labels. Any error is passed on to the caller; on success
  ''' the default ObjectId is returned.
  ''' </summary>
  Shared Function VEMC_HCN_DaiKin(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal B As Double, ByVal H As Double, ByVal abv As Double, _
                      ByVal SL_theptren As Double, ByVal DK_theptren As Double, ByVal SL_thepduoi As Double, ByVal DK_thepduoi As Double, ByVal DK_thepdai As Double, ByVal kc_thepdai As Double) As ObjectId
    ' The catch only rethrows with Throw, so the caller gets the original exception and stack
    ' trace; entities added before the failure stay in the record.
    Try

      Dim pBL1 As New Point3d
      Dim pBL2 As New Point3d
      Dim pBL3 As New Point3d
      Dim p1 As New Point3d
      Dim p2 As New Point3d

      If rec Is Nothing Then rec = BlockTable_open()
      SetLayer(La_NetThay, La_NetThay_mau, True)
      VEHINHCHUNHAT(rec, x1, y1, B, H, abv, "")
      ' The stirrup spans (x1, y1) to (x1 + B, y1 - H), so y grows upward and the section hangs
      ' down from y1.
      VedaiKin(rec, x1, y1, x1 + B, y1 - H, abv, "", 20)

      ' Layer and style are set first because the AddDimRotated calls below take no layer or style
      ' argument.
      SetLayer3(La_dim, La_dim_mau, True)
      MyDimStyle.SetActive("TT 1-1-25")

      ' The width dimension sits 120 below the bottom edge and the height dimension 100 left of
      ' the left edge.
      pBL1 = New Point3d(x1, y1 - H - 120, 0)
      pBL2 = New Point3d(x1 + B, y1 - H - 120, 0)
      AddDimRotated(rec, pBL1, pBL2, Ehuong.Duoi, 100, Nothing)

      pBL1 = New Point3d(x1 - 100, y1, 0)
      pBL2 = New Point3d(x1 - 100, y1 - H, 0)
      AddDimRotated(rec, pBL1, pBL2, Ehuong.Trai, 100, Nothing)
      'Phan 2 : Chuan bi tren, duoi
      Dim SL, dx1, dy1, dx2, dy2 As Double
      Dim idx, i As Double
      SL = SL_theptren + SL_thepduoi
      ' Corner bar centres are inset abv + 20 from each edge; with x1 = 0, B = 300, abv = 25 the
      ' top corners are at x = 45 and x = 255.
      dx1 = x1 + abv + 20
      dy1 = y1 - abv - 20
      dx2 = x1 + B - abv - 20
      dy2 = y1 - abv - 20
      Dim dx3, dy3, dx4, dy4 As Double
      dx3 = x1 + B - abv - 20
      dy3 = y1 - H + abv + 20
      dx4 = x1 + abv + 20
      dy4 = y1 - H + abv + 20

      Dim idi As Integer
      ' ReDim to 0 first drops whatever TDT held from an earlier call; Preserve then only keeps
      ' that empty slot while growing to SL.
      ReDim TDT(0)
      ReDim Preserve TDT(SL)

      idi = 5
      ' Slots 1-4 hold the corners clockwise from top-left, and intermediate bars start at slot 5.
      ' With 3 top and 4 bottom bars, slot 5 is the top middle and slots 6-7 are bottom middles,
      ' for 7 = SL slots in all.
      TDT(1).X = dx1 : TDT(1).Y = dy1 : TDT(1).DKTHEP = DK_theptren
      TDT(2).X = dx2 : TDT(2).Y = dy2 : TDT(2).DKTHEP = DK_theptren
      TDT(3).X = dx3 : TDT(3).Y = dy3 : TDT(3).DKTHEP = DK_thepduoi
      TDT(4).X = dx4 : TDT(4).Y = dy4 : TDT(4).DKTHEP = DK_thepduoi

      If SL_theptren > 2 Then

        ' The corner-to-corner distance splits into n - 1 equal gaps; for 45 to 255 with 3 bars
        ' the gap is 105, putting the single middle bar at 150.
        idx = (dx2 - dx1) / (SL_theptren - 1)
        dx1 += idx
        For i = 1 To SL_theptren - 2 Step 1
          TDT(idi).X = dx1
          TDT(idi).Y = dy1
          TDT(idi).DKTHEP = DK_theptren
          idi += 1
          dx1 += idx
        Next

      End If

      If SL_thepduoi > 2 Then

        ' Bottom bars are spaced from the bottom-left corner (dx4) toward the bottom-right one,
        ' reusing dx1 as the running x.
        idx = (dx3 - dx4) / (SL_thepduoi - 1)
        dx1 = dx4 + idx
        For i = 1 To SL_thepduoi - 2 Step 1
          TDT(idi).X = dx1
          TDT(idi).Y = dy3
          TDT(idi).DKTHEP = DK_thepduoi
          idi += 1
          dx1 += idx
        Next

      End If

      Dim dayso(0) As String
      ' Slot 0 is never filled, so the loop starts at 1.
      For i = 1 To UBound(TDT)
        ChenBL(rec, False, dayso, New Point3d(TDT(i).X, TDT(i).Y, 0), "BELVATRO-Thepchu", TDT(i).DKTHEP, La_ThepChu)
      Next
      'mui ten
      ChenLeader(rec, New Point3d(TDT(2).X, TDT(2).Y, 0), New Point3d(TDT(2).X, TDT(2).Y + 145, 0), New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "_Origin", 0.03)
      ChenLeader(rec, New Point3d(TDT(3).X, TDT(3).Y, 0), New Point3d(TDT(3).X, TDT(3).Y - 145, 0), New Point3d(TDT(3).X + 300, TDT(3).Y - 145, 0), "_Origin", 0.03)
      ' TDT(3).Y + H/2 - 20 - abv works out to y1 - H/2, so the stirrup leader points at
      ' mid-height of the right side.
      ChenLeader(rec, New Point3d(TDT(3).X + 20, TDT(3).Y + H / 2 - 20 - abv, 0), New Point3d(TDT(3).X + 150, TDT(3).Y + H / 2 - 20 - abv, 0), New Point3d(TDT(3).X + 300, TDT(3).Y + H / 2 - 20 - abv, 0), "_ARCHTICK", 25)

      ' The label block gets three values; for the numbered bar labels dayso(2) is left unset.
      dayso = New String(2) {}
      ' %%c is the AutoCAD text code for the diameter sign, so this reads as count, sign,
      ' diameter.
      dayso(0) = "1" : dayso(1) = SL_theptren & "%%c" & DK_theptren
      ChenBL(rec, True, dayso, New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "BELVATRO-KHT", 25, La_Block)

      dayso = New String(2) {}
      dayso(0) = "2" : dayso(1) = SL_thepduoi & "%%c" & DK_thepduoi
      ChenBL(rec, True, dayso, New Point3d(TDT(3).X + 300, TDT(3).Y - 145, 0), "BELVATRO-KHT", 25, La_Block)

      dayso = New String(2) {}
      ' The stirrup label combines the diameter with the spacing prefixed by a.
      dayso(0) = "D" : dayso(1) = "%%c" & DK_thepdai : dayso(2) = "a" & kc_thepdai
      ChenBL(rec, True, dayso, New Point3d(TDT(3).X + 300, TDT(3).Y + H / 2 - 20 - abv, 0), "BELVATRO-KHT", 25, La_Block)
    Catch ex As System.Exception
      Throw
    End Try
  End Function

  ''' <summary>
  ''' Draws a section with one row of bars along the bottom and a horizontal stirrup line. There is
  ''' no Try block, and the function returns the default ObjectId.
  ''' </summary>
  Shared Function VEMC_HCN_DaiC_Ngang(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal B As Double, ByVal H As Double, _
                                  ByVal abv As Double, ByVal SL_thepchu As Double, ByVal DK_thepchu As Double, ByVal DK_thepdai As Double, ByVal kc_thepdai As Double) As ObjectId
    Dim pBL1 As New Point3d
    Dim pBL2 As New Point3d
    Dim pBL3 As New Point3d
    Dim p1 As New Point3d
    Dim p2 As New Point3d

    If rec Is Nothing Then rec = BlockTable_open()
    SetLayer(La_NetThay, La_NetThay_mau, True)
    VEHINHCHUNHAT(rec, x1, y1, B, H, abv, "")

    ' From here y1 is the bottom edge, so every offset below is measured upward from it.
    y1 = y1 - H
    ' Both stirrup points lie 45 above the bottom edge, across the full width.
    VedaiC_Down(rec, x1, y1 + 45, x1 + B, y1 + 45, abv, "", True)

    SetLayer3(La_dim, La_dim_mau, True)
    MyDimStyle.SetActive("TT 1-1-25")

    pBL1 = New Point3d(x1, y1 - 120, 0)
    pBL2 = New Point3d(x1 + B, y1 - 120, 0)
    AddDimRotated(rec, pBL1, pBL2, Ehuong.Duoi, 100, Nothing)

    pBL1 = New Point3d(x1 - 100, y1, 0)
    pBL2 = New Point3d(x1 - 100, y1 + H, 0)
    AddDimRotated(rec, pBL1, pBL2, Ehuong.Trai, 100, Nothing)
    'Phan 2 : Chuan bi tren, duoi
    Dim SL, dx1, dy1, dx2, dy2 As Double
    Dim idx, i As Double
    SL = SL_thepchu
    ' The single bar row sits abv + 20 above the bottom edge; slots 1 and 2 are its ends, and
    ' intermediates start at slot 3.
    dx1 = x1 + abv + 20
    dy1 = y1 + abv + 20
    dx2 = x1 + B - abv - 20
    dy2 = y1 + abv + 20

    Dim idi As Integer
    ReDim TDT(0)
    ReDim Preserve TDT(SL)

    idi = 3
    TDT(1).X = dx1 : TDT(1).Y = dy1 : TDT(1).DKTHEP = DK_thepchu
    TDT(2).X = dx2 : TDT(2).Y = dy2 : TDT(2).DKTHEP = DK_thepchu

    If SL_thepchu > 2 Then

      idx = (dx2 - dx1) / (SL_thepchu - 1)
      dx1 += idx
      For i = 1 To SL_thepchu - 2 Step 1
        TDT(idi).X = dx1
        TDT(idi).Y = dy1
        TDT(idi).DKTHEP = DK_thepchu
        idi += 1
        dx1 += idx
      Next

    End If

    Dim dayso(0) As String
    For i = 1 To UBound(TDT)
      ' The bar block scale is 1.5 times the diameter here, whereas VEMC_HCN_DaiKin passes the
      ' diameter unscaled.
      ChenBL(rec, False, dayso, New Point3d(TDT(i).X, TDT(i).Y, 0), "BELVATRO-Thepchu", TDT(i).DKTHEP * 1.5, La_ThepChu)
    Next

    ChenLeader(rec, New Point3d(TDT(2).X, TDT(2).Y, 0), New Point3d(TDT(2).X, TDT(2).Y + 145, 0), New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "_Origin", 0.03)

    ' TDT(1).X - 20 + B/2 equals x1 + abv + B/2. The stirrup leader starts just right of centre,
    ' 15 below the bar row, and drops 145.
    ChenLeader(rec, New Point3d(TDT(1).X - 20 + B / 2, TDT(1).Y - 15, 0), New Point3d(TDT(1).X - 20 + B / 2, TDT(1).Y - 145, 0), New Point3d(TDT(2).X + 300, TDT(1).Y - 145, 0), "_ARCHTICK", 25)

    dayso = New String(2) {}
    dayso(0) = "1" : dayso(1) = SL_thepchu & "%%c" & DK_thepchu
    ChenBL(rec, True, dayso, New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "BELVATRO-KHT", 25, La_Block)

    dayso = New String(2) {}
    dayso(0) = "D" : dayso(1) = "%%c" & DK_thepdai : dayso(2) = "a" & kc_thepdai
    ChenBL(rec, True, dayso, New Point3d(TDT(2).X + 300, TDT(1).Y - 145, 0), "BELVATRO-KHT", 25, La_Block)
  End Function

  ''' <summary>
  ''' Draws a section with one bottom bar and one top bar on the vertical centre line, joined by a
  ''' vertical stirrup drawn by EntityBeam.DaiCDunglanhto. The function returns the default
  ''' ObjectId.
  ''' </summary>
  Shared Function VEMC_HCN_DaiC_Dung(ByVal rec As BlockTableRecord, ByVal x1 As Double, ByVal y1 As Double, ByVal B As Double, ByVal H As Double, _
                                   ByVal abv As Double, ByVal SL_theptren As Double, ByVal DK_theptren As Double, ByVal SL_thepduoi As Double, ByVal DK_thepduoi As Double, _
                                   ByVal DK_thepdai As Double, ByVal kc_thepdai As Double) As ObjectId
    Dim pBL1 As New Point3d
    Dim pBL2 As New Point3d
    Dim pBL3 As New Point3d
    Dim p1 As New Point3d
    Dim p2 As New Point3d


    If rec Is Nothing Then rec = BlockTable_open()

    'Phan 1: ve mat cat
    SetLayer(La_NetThay, La_NetThay_mau, True)
    VEHINHCHUNHAT(rec, x1, y1, B, H, abv, "")

    y1 = y1 - H

    ' The stirrup runs down the centre line from abv + 10 below the top edge to abv + 10 above the
    ' bottom edge.
    EntityBeam.DaiCDunglanhto(rec, New Point3d(x1 + B / 2, y1 + H - 10 - abv, 0), New Point3d(x1 + B / 2, y1 + 10 + abv, 0), "")

    SetLayer3(La_dim, La_dim_mau, True)
    MyDimStyle.SetActive("TT 1-1-25")

    pBL1 = New Point3d(x1, y1 - 120, 0)
    pBL2 = New Point3d(x1 + B, y1 - 120, 0)
    AddDimRotated(rec, pBL1, pBL2, Ehuong.Duoi, 100, Nothing)

    pBL1 = New Point3d(x1 - 100, y1, 0)
    pBL2 = New Point3d(x1 - 100, y1 + H, 0)
    AddDimRotated(rec, pBL1, pBL2, Ehuong.Trai, 100, Nothing)

    'Phan 2 : Chuan bi tren, duoi
    Dim SL, dx1, dy1, dx2, dy2 As Double
    Dim i As Integer
    SL = SL_thepduoi
    dx1 = x1 + B / 2
    dy1 = y1 + abv + 10
    dx2 = x1 + B / 2
    dy2 = y1 + H - abv - 10

    ' Only two slots are used: slot 1 is the bottom bar and slot 2 the top bar, each abv + 10 from
    ' its edge.
    ReDim TDT(2)

    TDT(1).X = dx1 : TDT(1).Y = dy1 : TDT(1).DKTHEP = DK_thepduoi
    TDT(2).X = dx2 : TDT(2).Y = dy2 : TDT(2).DKTHEP = DK_theptren

    Dim dayso(0) As String
    For i = 1 To UBound(TDT)
      ChenBL(rec, False, dayso, New Point3d(TDT(i).X, TDT(i).Y, 0), "BELVATRO-Thepchu", TDT(i).DKTHEP * 1.5, La_ThepChu)
    Next
    'mui ten
    ChenLeader(rec, New Point3d(TDT(2).X, TDT(2).Y, 0), New Point3d(TDT(2).X, TDT(2).Y + 145, 0), New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "_Origin", 0.03)
    ChenLeader(rec, New Point3d(TDT(1).X, TDT(1).Y, 0), New Point3d(TDT(1).X, TDT(1).Y - 145, 0), New Point3d(TDT(1).X + 300, TDT(1).Y - 145, 0), "_Origin", 0.03)
    ' TDT(1).Y + H/2 - 10 - abv equals y1 + H/2, the mid-height of the section, where the stirrup
    ' leader starts.
    ChenLeader(rec, New Point3d(TDT(1).X + 15, TDT(1).Y + H / 2 - 10 - abv, 0), New Point3d(TDT(1).X + 150, TDT(1).Y + H / 2 - 10 - abv, 0), New Point3d(TDT(1).X + 300, TDT(1).Y + H / 2 - 10 - abv, 0), "_ARCHTICK", 25)

    dayso = New String(2) {}
    ' The labels show the full top and bottom counts even though only one bar per row is drawn.
    dayso(0) = "1" : dayso(1) = SL_theptren & "%%c" & DK_theptren
    ChenBL(rec, True, dayso, New Point3d(TDT(2).X + 300, TDT(2).Y + 145, 0), "BELVATRO-KHT", 25, La_Block)

    dayso = New String(2) {}
    dayso(0) = "2" : dayso(1) = SL_thepduoi & "%%c" & DK_thepduoi
    ChenBL(rec, True, dayso, New Point3d(TDT(1).X + 300, TDT(1).Y - 145, 0), "BELVATRO-KHT", 25, La_Block)

    dayso = New String(2) {}
    dayso(0) = "D" : dayso(1) = "%%c" & DK_thepdai : dayso(2) = "a" & kc_thepdai
    ChenBL(rec, True, dayso, New Point3d(TDT(1).X + 300, TDT(1).Y + H / 2 - 10 - abv, 0), "BELVATRO-KHT", 25, La_Block)
  End Function



End Class
