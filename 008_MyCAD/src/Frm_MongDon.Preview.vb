' Builds a plan-view preview of a single footing and its column on Panel1, and lets the user pick
' the footing width from two points in the AutoCAD drawing. Button4 measures a distance through
' the AutoCAD editor, writes it into TB_BMONG and then calls DOhoaMD. DOhoaMD reads the dimension
' boxes, scales the longer footing side to 300 pixels around the point (200, 200), and draws the
' footing outline, the column, a margin rectangle around the column and the lines joining the two.
' Point2DN mirrors each Y through YGmax so that larger Y values sit higher on screen. The form's
' Paint event reruns DOhoaMD, Load refills the boxes from saved settings, and each GotFocus
' handler forwards its control to ChonDL or ChonDL2.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common

Partial Public Class Frm_MongDon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The measurement finishes before DOhoaMD runs, so the preview is drawn with the new width; if
    ''' the pick is cancelled the box keeps its old text and the preview is still redrawn.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        KhoangcachTB(TB_BMONG)
        DOhoaMD()
    End Sub
    ''' <summary>
    ''' Asks for two points in the AutoCAD editor and writes their plan distance, rounded to a
    ''' multiple of 10, into Tb; Z coordinates are ignored. Any exception is swallowed. Finally runs
    ''' on every exit from the Try block, including an early Exit Sub after a cancelled prompt, so
    ''' acTrans_close always follows the BlockTable_open call.
    ''' </summary>
    Public Sub KhoangcachTB(ByVal Tb As TextBox)
        Try
            Dim m_Trung As Double
            Dim pt1 As Point3d
            Dim x1, y1, x2, y2 As Double
            Dim pt2 As Point3d
            Dim m_Ketqua1 As PromptPointResult
            Dim m_Ketqua2 As PromptPointResult
            Dim acBlkTbl As BlockTableRecord
            acBlkTbl = BlockTable_open()
            Dim m_Duongtron(3) As Double
            Dim Opt_1 As PromptPointOptions = New PromptPointOptions(vbLf & "Chọn điểm thứ 1")
            m_Ketqua1 = acEd.GetPoint(Opt_1)
            If m_Ketqua1.Status <> PromptStatus.OK Then Exit Sub
            pt1 = m_Ketqua1.Value
            If m_Ketqua1.Status = PromptStatus.Cancel Then Exit Sub

            Dim Opt_2 As PromptPointOptions = New PromptPointOptions(vbLf & "Chọn điểm thứ 2")
            ' With UseBasePoint set to pt1, the editor draws a rubber-band line from the first
            ' point while the second point is picked.
            Opt_2.UseBasePoint = True
            Opt_2.BasePoint = pt1
            m_Ketqua2 = acEd.GetPoint(Opt_2)
            pt2 = m_Ketqua2.Value
            If m_Ketqua2.Status <> PromptStatus.OK Then Exit Sub
            x1 = pt1.Coordinate(0)
            y1 = pt1.Coordinate(1)
            x2 = pt2.Coordinate(0)
            y2 = pt2.Coordinate(1)
            ' The distance is divided by 10, rounded and multiplied back. Example: picking (0,0)
            ' and then (1234,0) gives 123.4, which rounds to 123, so 1230. Math.Round without a
            ' mode rounds halves to even, so 1235 gives 1240 and 1245 also gives 1240.
            m_Trung = Math.Round(((((x2 - x1) ^ 2) + ((y2 - y1) ^ 2)) ^ 0.5) / 10, 0) * 10
            Tb.Text = m_Trung
        Catch exception As System.Exception
        Finally
            acTrans_close()
        End Try

    End Sub

    ''' <summary>
    ''' Redraws the footing preview on Panel1 from the current box values. The drawing uses a
    ''' Graphics from CreateGraphics, so it is not retained by the control and must be repeated on
    ''' each paint. Kch and Kcy0 are the preview centre in pixels, in a frame where Y grows upward.
    ''' </summary>
    Public Sub DOhoaMD()

        Dim Kch As Double = 200
        Dim Kcy0 As Double = 200
        Dim BmongC, HmongC, BcotC, HcotC, H1C, H2C, KCX As Double
        Dim KCY, DKX, DKY, KCTX, KCTY, ABVC As Double
        Dim DayKC As Double
        Dim DayRong As Integer
        Dim PENSTART As New Pen(Color.Green, 2)
        Dim GraphicsArea As Graphics = Panel1.CreateGraphics()

        Dim m_Tenmong, m_Cotoc, m_Cotmatgiang, m_Cotdaymong As String
        Dim m_SLmong As Double
        m_Tenmong = TB_Tenmong.Text
        Double.TryParse(TB_SLMONG.Text, m_SLmong)
        m_Cotoc = TB_COTNENNHA.Text
        m_Cotmatgiang = TB_COTMATGIANG.Text
        m_Cotdaymong = TB_COTDAYMONG.Text

        Dim Tiet_dienBX, Tiet_dienBY As Single
        Dim Tiet_dienHX, Tiet_dienHY As Single
        Dim TgiacX, TgiacY As Single
        ' An empty box becomes 0. Any other non-numeric text makes Convert.ToSingle throw, and
        ' this method has no handler for that.
        If TB_BMONG.Text = "" Then
            Tiet_dienBX = 0
        Else
            Tiet_dienBX = Convert.ToSingle(TB_BMONG.Text)
        End If
        If TB_DAIMONG.Text = "" Then
            Tiet_dienBY = 0
        Else
            Tiet_dienBY = Convert.ToSingle(TB_DAIMONG.Text)

        End If
        ' Assigning Nothing to a Double stores 0, so an empty box means a zero dimension.
        ' Non-empty text is converted implicitly from String and throws if it is not a number.
        If TB_H1.Text = "" Then H1C = Nothing Else H1C = TB_H1.Text
        If TB_H2.Text = "" Then H2C = Nothing Else H2C = TB_H2.Text
        If TB_BCOT.Text = "" Then BcotC = Nothing Else BcotC = TB_BCOT.Text
        If TB_HCOT.Text = "" Then HcotC = Nothing Else HcotC = TB_HCOT.Text
        If TB_KCX.Text = "" Then KCX = Nothing Else KCX = TB_KCX.Text
        If TB_KCY.Text = "" Then KCY = Nothing Else KCY = TB_KCY.Text
        If TB_BGIANG.Text = "" Then BmongC = Nothing Else BmongC = TB_BGIANG.Text
        If TB_HGIANG.Text = "" Then HmongC = Nothing Else HmongC = TB_HGIANG.Text
        If TB_DKX.Text = "" Then DKX = Nothing Else DKX = TB_DKX.Text
        If TB_KCTX.Text = "" Then KCTX = Nothing Else KCTX = TB_KCTX.Text
        If TB_DKY.Text = "" Then DKY = Nothing Else DKY = TB_DKY.Text
        If TB_KCTY.Text = "" Then KCTY = Nothing Else KCTY = TB_KCTY.Text
        If TB_abv.Text = "" Then ABVC = Nothing Else ABVC = TB_abv.Text
        ' Refresh repaints the panel first, which clears the lines of the previous preview before
        ' the new ones are drawn.
        Panel1.Refresh()
        ' Đoạn vẽ cấp nền đáy móng mới
        If TB_BMONG.Text = "" Then
            TgiacX = 0
        Else
            TgiacX = Int(TB_BMONG.Text)
        End If
        If TB_DAIMONG.Text = "" Then
            TgiacY = 0
        Else
            TgiacY = Int(TB_DAIMONG.Text)
        End If

        ' DayKC is the pixels-per-unit scale that fits the longer footing side into 300 pixels.
        ' Example: BMONG 2000 and DAIMONG 1500 give DayKC = 300 / 2000 = 0.15 and DayRong = 1. A
        ' square footing takes the first branch. Int drops the fraction of a positive value, so
        ' 1500.7 is read as 1500.
        If TgiacX <= TgiacY Then
            DayKC = 300 / TgiacY
            DayRong = 0
        Else
            DayKC = 300 / TgiacX
            DayRong = 1
        End If
        ' The sizes are read again with Int and replace the Convert.ToSingle values above, so the
        ' outline uses the same whole-number sizes that set the scale.
        If TB_BMONG.Text = "" Then
            Tiet_dienBX = 0
        Else
            Tiet_dienBX = Int(TB_BMONG.Text)
        End If
        If TB_DAIMONG.Text = "" Then
            Tiet_dienBY = 0
        Else
            Tiet_dienBY = Int(TB_DAIMONG.Text)

        End If
        ' DH1 holds the footing outline as five points; the last one repeats the first, so four
        ' lines close the shape. The corners run upper-left, upper-right, lower-right, lower-left
        ' around (Kch, Kcy0). With the example sizes the half sizes are 150 and Int(112.5) = 112,
        ' which gives (50,312), (350,312), (350,88), (50,88).
        ReDim DH1(4)
        DH1(0).X1 = Kch - Int(Tiet_dienBX / 2 * DayKC)
        DH1(0).Y1 = Kcy0 + Int(Tiet_dienBY / 2 * DayKC)


        DH1(1).X1 = Kch + Int(Tiet_dienBX / 2 * DayKC)
        DH1(1).Y1 = Kcy0 + Int(Tiet_dienBY / 2 * DayKC)


        DH1(2).X1 = Kch + Int(Tiet_dienBX / 2 * DayKC)
        DH1(2).Y1 = Kcy0 - Int(Tiet_dienBY / 2 * DayKC)


        DH1(3).X1 = Kch - Int(Tiet_dienBX / 2 * DayKC)
        DH1(3).Y1 = Kcy0 - Int(Tiet_dienBY / 2 * DayKC)


        DH1(4).X1 = Kch - Int(Tiet_dienBX / 2 * DayKC)
        DH1(4).Y1 = Kcy0 + Int(Tiet_dienBY / 2 * DayKC)

        ' Each pass joins point T-1 to point T. Point2DN mirrors the Y-up coordinates into panel
        ' positions.
        For T = 1 To 4
            GraphicsArea.DrawLine(PENSTART, Point2DN(DH1(T - 1).X1, DH1(T - 1).Y1), Point2DN(DH1(T).X1, DH1(T).Y1))
        Next

        ' ve moi chi Cot
        Dim X0C, Y0C As Single
        ' X0C is the column's left edge: the footing's left edge plus (KCX - BcotC/2) scaled, so
        ' KCX is taken as the distance from the footing's left edge to the column centre. Y0C is
        ' the column's upper edge, reached from the footing's upper edge by subtracting KCY and
        ' then half the column height. Example: BcotC 400 and KCX 200 put the column face on the
        ' footing edge, giving X0C = 50.
        X0C = Kch - Int(Tiet_dienBX / 2 * DayKC) + Int((KCX - BcotC / 2) * DayKC)
        Y0C = Kcy0 + Int(Tiet_dienBY / 2 * DayKC) - Int(KCY * DayKC) - Int(HcotC / 2 * DayKC)
        ' Vecot receives the column's corner and its scaled width and height, Int(BcotC * DayKC)
        ' by Int(HcotC * DayKC), which is 60 by 60 for a 400 column at scale 0.15.
        Vecot(Color.Cyan, 2, X0C, Y0C, Int(BcotC * DayKC), Int(HcotC * DayKC), False, Panel1)

        ' From here Y0C holds YGmax - Y0C. The DH2 points below are built from this value and are
        ' mirrored again by Point2DN when drawn.
        Y0C = YGmax - Y0C

        ' DH2 is a rectangle around the column, widened by a margin of 50 units on each side that
        ' is not flush with a footing edge; at scale 0.15 that is Int(7.5) = 7 pixels. In X,
        ' BcotC/2 = KCX means the column touches the left edge, so the margin goes on the right
        ' only. BcotC/2 = Tiet_dienBX - KCX means it touches the right edge, so the margin goes on
        ' the left only. Otherwise both sides get it. The Y tests on KCY and Tiet_dienBY - KCY
        ' choose between the Y0C-plus side and the minus side the same way. All tests are exact
        ' Double equality.
        ReDim DH2(4)
        Dim ChietdoiCos As Boolean = False
        If BcotC / 2 = KCX Then
            If HcotC / 2 = KCY Then
                DH2(0).X1 = X0C
                DH2(0).Y1 = Y0C + Int(50 * DayKC)
                DH2(1).X1 = X0C + Int(50 * DayKC) + Int(BcotC * DayKC)
                DH2(1).Y1 = Y0C + Int(50 * DayKC)
                DH2(2).X1 = X0C + Int(50 * DayKC) + Int(BcotC * DayKC)
                DH2(2).Y1 = Y0C - Int(HcotC * DayKC)
                DH2(3).X1 = X0C
                DH2(3).Y1 = Y0C - Int(HcotC * DayKC)
                ' Point 4 repeats point 0 so that the four-line loop closes the rectangle.
                DH2(4).X1 = DH2(0).X1
                DH2(4).Y1 = DH2(0).Y1


                ChietdoiCos = True
            ElseIf HcotC / 2 = Tiet_dienBY - KCY Then
                DH2(0).X1 = X0C
                DH2(0).Y1 = Y0C
                DH2(1).X1 = X0C + Int(50 * DayKC) + Int(BcotC * DayKC)
                DH2(1).Y1 = Y0C
                DH2(2).X1 = X0C + Int(50 * DayKC) + Int(BcotC * DayKC)
                DH2(2).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(3).X1 = X0C
                DH2(3).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(4).X1 = DH2(0).X1
                DH2(4).Y1 = DH2(0).Y1
                ChietdoiCos = True

            Else
                ' The column is flush in X on the left only, so the margin goes on the right and
                ' on both Y sides.
                DH2(0).X1 = X0C
                DH2(0).Y1 = Y0C + Int(50 * DayKC)
                DH2(1).X1 = X0C + Int(50 * DayKC) + Int(BcotC * DayKC)
                DH2(1).Y1 = Y0C + Int(50 * DayKC)
                DH2(2).X1 = X0C + Int(50 * DayKC) + Int(BcotC * DayKC)
                DH2(2).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(3).X1 = X0C
                DH2(3).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(4).X1 = DH2(0).X1
                DH2(4).Y1 = DH2(0).Y1
                ChietdoiCos = True
            End If
        ElseIf BcotC / 2 = Tiet_dienBX - KCX Then
            If HcotC / 2 = KCY Then
                ' The column is flush on the right and on the KCY side, so the margin goes on the
                ' left and on the Y0C-plus side only.
                DH2(0).X1 = X0C - Int(50 * DayKC)
                DH2(0).Y1 = Y0C + Int(50 * DayKC)
                DH2(1).X1 = X0C + Int(BcotC * DayKC)
                DH2(1).Y1 = Y0C + Int(50 * DayKC)
                DH2(2).X1 = X0C + Int(BcotC * DayKC)
                DH2(2).Y1 = Y0C - Int(HcotC * DayKC)
                DH2(3).X1 = X0C - Int(50 * DayKC)
                DH2(3).Y1 = Y0C - Int(HcotC * DayKC)
                DH2(4).X1 = DH2(0).X1
                DH2(4).Y1 = DH2(0).Y1
                ChietdoiCos = True
            ElseIf HcotC / 2 = Tiet_dienBY - KCY Then
                DH2(0).X1 = X0C - Int(50 * DayKC)
                DH2(0).Y1 = Y0C
                DH2(1).X1 = X0C + Int(BcotC * DayKC)
                DH2(1).Y1 = Y0C
                DH2(2).X1 = X0C + Int(BcotC * DayKC)
                DH2(2).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(3).X1 = X0C - Int(50 * DayKC)
                DH2(3).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(4).X1 = DH2(0).X1
                DH2(4).Y1 = DH2(0).Y1
                ChietdoiCos = True
            Else
                ' The column is flush on the right only, so the margin goes on the left and on
                ' both Y sides.
                DH2(0).X1 = X0C - Int(50 * DayKC)
                DH2(0).Y1 = Y0C + Int(50 * DayKC)
                DH2(1).X1 = X0C + Int(BcotC * DayKC)
                DH2(1).Y1 = Y0C + Int(50 * DayKC)
                DH2(2).X1 = X0C + Int(BcotC * DayKC)
                DH2(2).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(3).X1 = X0C - Int(50 * DayKC)
                DH2(3).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
                DH2(4).X1 = DH2(0).X1
                DH2(4).Y1 = DH2(0).Y1
                ChietdoiCos = True
            End If
        ElseIf HcotC / 2 = KCY Then
            ' Neither X edge is flush, so the margin goes on both X sides; the Y side is chosen by
            ' the same three cases as above.
            DH2(0).X1 = X0C - Int(50 * DayKC)
            DH2(0).Y1 = Y0C + Int(50 * DayKC)
            DH2(1).X1 = X0C + Int(BcotC * DayKC) + Int(50 * DayKC)
            DH2(1).Y1 = Y0C + Int(50 * DayKC)
            DH2(2).X1 = X0C + Int(BcotC * DayKC) + Int(50 * DayKC)
            DH2(2).Y1 = Y0C - Int(HcotC * DayKC)
            DH2(3).X1 = X0C - Int(50 * DayKC)
            DH2(3).Y1 = Y0C - Int(HcotC * DayKC)
            DH2(4).X1 = DH2(0).X1
            DH2(4).Y1 = DH2(0).Y1
            ChietdoiCos = True
        ElseIf HcotC / 2 = Tiet_dienBY - KCY Then
            DH2(0).X1 = X0C - Int(50 * DayKC)
            DH2(0).Y1 = Y0C
            DH2(1).X1 = X0C + Int(BcotC * DayKC) + Int(50 * DayKC)
            DH2(1).Y1 = Y0C
            DH2(2).X1 = X0C + Int(BcotC * DayKC) + Int(50 * DayKC)
            DH2(2).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
            DH2(3).X1 = X0C - Int(50 * DayKC)
            DH2(3).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
            DH2(4).X1 = DH2(0).X1
            DH2(4).Y1 = DH2(0).Y1
            ChietdoiCos = True
        Else
            ' The column is clear of every edge, so the margin goes on all four sides. Example:
            ' BcotC 400 with KCX 600 gives X from X0C - 7 to X0C + 60 + 7.
            DH2(0).X1 = X0C - Int(50 * DayKC)
            DH2(0).Y1 = Y0C + Int(50 * DayKC)
            DH2(1).X1 = X0C + Int(BcotC * DayKC) + Int(50 * DayKC)
            DH2(1).Y1 = Y0C + Int(50 * DayKC)
            DH2(2).X1 = X0C + Int(BcotC * DayKC) + Int(50 * DayKC)
            DH2(2).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
            DH2(3).X1 = X0C - Int(50 * DayKC)
            DH2(3).Y1 = Y0C - Int(50 * DayKC) - Int(HcotC * DayKC)
            DH2(4).X1 = DH2(0).X1
            DH2(4).Y1 = DH2(0).Y1
            ChietdoiCos = True
        End If

        For T = 1 To 4
            GraphicsArea.DrawLine(PENSTART, Point2DN(DH2(T - 1).X1, DH2(T - 1).Y1), Point2DN(DH2(T).X1, DH2(T).Y1))
        Next


        ' Đường nối trang giác tiết diện
        For T = 1 To 4
            ' Joins corner i of the footing to corner i of the column rectangle. This pairing is
            ' only correct because DH1 and DH2 list their corners in the same order.
            GraphicsArea.DrawLine(PENSTART, Point2DN(DH1(T - 1).X1, DH1(T - 1).Y1), Point2DN(DH2(T - 1).X1, DH2(T - 1).Y1))
        Next
        PENSTART.Dispose()
        GraphicsArea.Dispose()

    End Sub
    ''' <summary>
    ''' Draws a cyan rectangle with rounded corners at the given position and size, where m_diameter
    ''' is the diameter of each corner arc. Each arc uses an m_diameter square that starts at the
    ''' top-left and is then moved right, down and left in turn, so the order of the moves matters.
    ''' GDI+ angles run clockwise from the positive X axis: 180-270 is top-left, 270-360 top-right,
    ''' 0-90 bottom-right and 90-180 bottom-left.
    ''' </summary>
    Public Sub DrawRoundedRectangle(ByVal objGraphics As Graphics, _
    ByVal m_intxAxis As Integer, ByVal m_intyAxis As Integer, _
    ByVal m_intWidth As Integer, ByVal m_intHeight As Integer, _
    ByVal m_diameter As Integer)

        Dim objRectangleD As RectangleF
        Dim objRectangleF As New RectangleF(m_intxAxis, m_intyAxis, m_intWidth, m_intHeight)
        Dim objPointF As PointF
        Dim objSizeF As SizeF

        objPointF = objRectangleF.Location
        objSizeF = New SizeF(m_diameter, m_diameter)
        objRectangleD = New RectangleF(objPointF, objSizeF)

        ' The straight sides are inset by CInt(m_diameter / 2) at each end, so for width 100 and
        ' diameter 20 the top line runs from x+10 to x+90. CInt rounds halves to even, so a
        ' diameter of 5 gives an inset of 2.
        objGraphics.DrawArc(Pens.Cyan, objRectangleD, 180, 90)
        'Top line.
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + CInt(m_diameter / 2), _
        m_intyAxis, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis)
        'Top right corner.
        objRectangleD.X = objRectangleF.Right - m_diameter
        objGraphics.DrawArc(Pens.Cyan, objRectangleD, 270, 90)
        'Right line.
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + m_intWidth, _
            m_intyAxis + CInt(m_diameter / 2), _
            m_intxAxis + m_intWidth, m_intyAxis + m_intHeight - CInt(m_diameter / 2))
        'Bottom right corner.
        objRectangleD.Y = objRectangleF.Bottom - m_diameter
        objGraphics.DrawArc(Pens.Cyan, objRectangleD, 0, 90)
        'Bottom line.
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + CInt(m_diameter / 2), _
        m_intyAxis + m_intHeight, m_intxAxis + m_intWidth - CInt(m_diameter / 2), m_intyAxis + m_intHeight)
        'Bottom left corner.
        objRectangleD.X = objRectangleF.Left
        objGraphics.DrawArc(Pens.Cyan, objRectangleD, 90, 90)
        'Left line.
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis, _
        m_intyAxis + CInt(m_diameter / 2), m_intxAxis, m_intyAxis + m_intHeight - CInt(m_diameter / 2))


    End Sub

    ''' <summary>
    ''' Converts a Y-up preview coordinate to a panel position by mirroring it about YGmax; X is
    ''' unchanged. A point at Y = 312 lands at YGmax - 312, so larger Y values appear higher on the
    ''' panel.
    ''' </summary>
    Private Function Point2DN(ByVal X As Single, ByVal Y As Single) As PointF
        ' Hiêu chỉnh tọa độ cho bản vẽ
        Dim Point As New PointF
        Point.X = X
        Point.Y = YGmax - Y

        Return Point
    End Function

    ''' <summary>
    ''' Rebuilds the preview on each form paint, because lines drawn through CreateGraphics are lost
    ''' when the window repaints.
    ''' </summary>
    Private Sub Frm_MongDon_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        DOhoaMD()
    End Sub

    ''' <summary>
    ''' Restores the last saved inputs only when a footing name was saved; otherwise the boxes keep
    ''' their current contents. MD_LX fills the width box TB_BMONG and MD_LY fills the length box
    ''' TB_DAIMONG. The values are written as text, so DOhoaMD parses them again.
    ''' </summary>
    Private Sub Frm_MongDon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.MD_TENMONG <> "" Then
            TB_Tenmong.Text = My.Settings.MD_TENMONG
            TB_SLMONG.Text = My.Settings.MD_SOLUONG
            TB_COTNENNHA.Text = My.Settings.MD_COTNENNHA
            TB_COTMATGIANG.Text = My.Settings.MD_COTGIANG
            TB_COTDAYMONG.Text = My.Settings.MD_COTDAYMONG
            TB_BMONG.Text = My.Settings.MD_LX
            TB_DAIMONG.Text = My.Settings.MD_LY

            TB_H1.Text = My.Settings.MD_H1
            TB_H2.Text = My.Settings.MD_H2
            TB_abv.Text = My.Settings.MD_ABV
            TB_BCOT.Text = My.Settings.MD_BCOT
            TB_HCOT.Text = My.Settings.MD_HCOT
            TB_KCX.Text = My.Settings.MD_KCX
            TB_KCY.Text = My.Settings.MD_KCY
            TB_BGIANG.Text = My.Settings.MD_BGIANG
            TB_HGIANG.Text = My.Settings.MD_HGIANG
            TB_DKX.Text = My.Settings.MD_DKX
            TB_DKY.Text = My.Settings.MD_DKY
            TB_KCTX.Text = My.Settings.MD_KCTX
            TB_KCTY.Text = My.Settings.MD_KCTY
            CB_PHUONGCHIULUC.Text = My.Settings.MD_PHUONGCHIULUC
            CB_Chocot.Text = My.Settings.MD_NOITHEP

        End If

    End Sub


    ' Đoạn dónh chọn đày đủ dữ liệu trên các ô của Tab Đầu vào
    Private Sub TB_Tenmong_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Tenmong.GotFocus
        ChonDL(TB_Tenmong)
    End Sub

    ''' <summary>
    ''' Each handler passes the control that raised the event. A new input box needs its own handler
    ''' here to get the same behaviour when it gains focus.
    ''' </summary>
    Private Sub TB_SLMONG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_SLMONG.GotFocus
        ChonDL(TB_SLMONG)
    End Sub

    Private Sub TB_COTNENNHA_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_COTNENNHA.GotFocus
        ChonDL(TB_COTNENNHA)
    End Sub

    Private Sub TB_COTMATGIANG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_COTMATGIANG.GotFocus
        ChonDL(TB_COTMATGIANG)
    End Sub

    Private Sub TB_COTDAYMONG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_COTDAYMONG.GotFocus
        ChonDL(TB_COTDAYMONG)
    End Sub

    Private Sub TB_BMONG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_BMONG.GotFocus
        ChonDL(TB_BMONG)
    End Sub

    Private Sub TB_DAIMONG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DAIMONG.GotFocus
        ChonDL(TB_DAIMONG)
    End Sub

    Private Sub TB_H1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_H1.GotFocus
        ChonDL(TB_H1)
    End Sub

    Private Sub TB_H2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_H2.GotFocus
        ChonDL(TB_H2)
    End Sub

    Private Sub TB_abv_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_abv.GotFocus
        ChonDL(TB_abv)
    End Sub

    Private Sub TB_BCOT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_BCOT.GotFocus
        ChonDL(TB_BCOT)
    End Sub

    ''' <summary>
    ''' ComboBoxes are sent to ChonDL2 instead of ChonDL, as CB_PHUONGCHIULUC is below.
    ''' </summary>
    Private Sub CB_Thepmong_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Thepmong.GotFocus
        ChonDL2(CB_Thepmong)
    End Sub

    Private Sub TB_HCOT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_HCOT.GotFocus
        ChonDL(TB_HCOT)
    End Sub

    Private Sub TB_KCY_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_KCY.GotFocus
        ChonDL(TB_KCY)
    End Sub

    Private Sub TB_BGIANG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_BGIANG.GotFocus
        ChonDL(TB_BGIANG)
    End Sub

    Private Sub TB_HGIANG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_HGIANG.GotFocus
        ChonDL(TB_HGIANG)
    End Sub

    Private Sub TB_DKX_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DKX.GotFocus
        ChonDL(TB_DKX)
    End Sub

    Private Sub TB_KCTX_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_KCTX.GotFocus
        ChonDL(TB_KCTX)
    End Sub

    Private Sub TB_DKY_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DKY.GotFocus
        ChonDL(TB_DKY)
    End Sub

    Private Sub TB_KCTY_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_KCTY.GotFocus
        ChonDL(TB_KCTY)
    End Sub

    Private Sub CB_PHUONGCHIULUC_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_PHUONGCHIULUC.GotFocus
        ChonDL2(CB_PHUONGCHIULUC)
    End Sub

    Private Sub TB_KCX_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_KCX.GotFocus
        ChonDL(TB_KCX)
    End Sub

    ''' <summary>
    ''' Boxes with the TE_ and KC_ prefixes go to ChonDL in the same way as the TB_ boxes.
    ''' </summary>
    Private Sub TE_CDAINEO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_CDAINEO.GotFocus
        ChonDL(TE_CDAINEO)
    End Sub

    Private Sub TE_CHIEUSAUMONG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_CHIEUSAUMONG.GotFocus
        ChonDL(TE_CHIEUSAUMONG)
    End Sub

    Private Sub TE_DKCOCOT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TE_DKCOCOT.GotFocus
        ChonDL(TE_DKCOCOT)
    End Sub

    Private Sub KC_DAICOCOT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KC_DAICOCOT.GotFocus
        ChonDL(KC_DAICOCOT)
    End Sub

End Class
