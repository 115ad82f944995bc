' Draws preview shapes of a foundation, its piles and its columns straight onto Panel1, maps data
' coordinates into a plot rectangle, and rebuilds two coordinate grids whenever the width or
' height box changes. Each drawing routine makes its own Graphics from Panel1, draws once and
' disposes it, so nothing is kept and a later repaint or clear wipes the shapes. Most routines
' move the origin to panel pixel (100,100), but Veline2, Veline3 and Tenbulong do not. The two
' TextChanged handlers first refill the grids through Toadodiem and then call DoHoa.
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    ' x values
    'y values

#Region "Chuyen he to a do"
    ''' <summary>
    ''' Linear map from data range to PlotArea, with Y flipped because screen Y grows downward; with
    ''' X 0..10 mapped onto Width 100 at X=0, ptf.X=5 gives 50; with Y 0..10, Bottom 200 and Height
    ''' 100, ptf.Y=2 gives 180. xMax must differ from xMin and yMax from yMin.
    ''' </summary>
    Private Function Point2D(ByVal ptf As PointF) As PointF
        Dim pt As New PointF
        pt.X = PlotArea.X + (ptf.X - xMin) * PlotArea.Width / (xMax - xMin)
        pt.Y = PlotArea.Bottom - (ptf.Y - yMin) * PlotArea.Height / (yMax - yMin)
        Return pt
    End Function
#End Region
#Region "cac ham ve"
    ''' <summary>
    ''' Coordinates are relative to panel pixel (100,100) because of the translation; when xoa is
    ''' True, the whole panel is cleared first, which erases every shape drawn earlier.
    ''' </summary>
    Sub Veline(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer, Optional ByVal xoa As Boolean = False) 'X1, Y1 to X2, Y2 
        Dim pen1 As New Pen(mau, beday)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        bm.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then bm.Clear(Panel1.BackColor)
        bm.DrawLine(pen1, X1, Y1, X2, Y2)
        bm.Dispose()
        pen1.Dispose()
    End Sub
    ''' <summary>
    ''' No translation here, so pt1 and pt2 are raw panel pixels, unlike in Veline.
    ''' </summary>
    Sub Veline2(ByRef mau As Color, ByRef beday As Double, ByRef pt1 As Point, ByRef pt2 As Point) 'pt1 to pt2 
        Dim pen1 As New Pen(mau, beday)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.SmoothingMode = SmoothingMode.HighQuality
        bm.DrawLine(pen1, pt1, pt2)
        bm.Dispose()
        pen1.Dispose()
    End Sub
    ''' <summary>
    ''' Dashed line with no translation; the pattern 3 on, 1 off is scaled by the pen width.
    ''' </summary>
    Sub Veline3(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer) 'X1, Y1 to X2, Y2 duong net dut
        Dim pen1 As New Pen(mau, beday)
        pen1.DashStyle = Drawing2D.DashStyle.Custom
        pen1.DashPattern = New Single() {3.0F, 1.0F}
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.SmoothingMode = SmoothingMode.HighQuality
        bm.DrawLine(pen1, X1, Y1, X2, Y2)
        bm.Dispose()
        pen1.Dispose()
    End Sub
    ''' <summary>
    ''' Rectangle centred at (250,250) in translated space, which is panel pixel (350,350); for
    ''' example, berong 100 and chieudai 60 give a top-left of (200,220) and a size of 100x60. The
    ''' Double values are rounded to Integer when the Point and Size are built.
    ''' </summary>
    Sub Verectange(ByRef mau As Color, ByRef beday As Double, ByRef berong As Double, ByRef chieudai As Double, ByVal xoa As Boolean) 'hinh chu nhat
        Dim pen1 As New Pen(mau, beday)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        bm.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then bm.Clear(Panel1.BackColor)
        Dim point = New Point(250 - berong / 2, 250 - chieudai / 2)
        Dim size = New Size(berong, chieudai)
        Dim rectangle = New Rectangle(point, size)
        bm.DrawRectangle(pen1, rectangle)
        bm.Dispose()
    End Sub
    ''' <summary>
    ''' Pile symbol: a square of side DK centred on X1,Y1, crossed by blue axis lines.
    ''' </summary>
    Sub Vecoc(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef DK As Double, Optional ByVal xoa As Boolean = False) 'coc tron co dau tru
        Dim pen1 As New Pen(mau, beday)
        Dim brush1 As Brush = New System.Drawing.SolidBrush(mau)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        bm.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then bm.Clear(Panel1.BackColor)
        Dim point1 = New Point(X1 - DK / 2, Y1 - DK / 2)
        Dim size1 = New Size(DK, DK)
        Dim rectangle1 = New Rectangle(point1, size1)
        bm.DrawRectangle(pen1, rectangle1)
        ' Each axis line overshoots the square by 20% of DK on both sides; for example, DK 50
        ' gives kz 10, so the horizontal line runs from X1-35 to X1+35.
        Dim kz = Round(0.2 * DK, 0)
        Dim point2 = New Point(X1 - kz - DK / 2, Y1)
        Dim point3 = New Point(X1 + kz + DK / 2, Y1)
        bm.DrawLine(Pens.Blue, point2, point3)

        Dim point4 = New Point(X1, Y1 - kz - DK / 2)
        Dim point5 = New Point(X1, Y1 + kz + DK / 2)
        bm.DrawLine(Pens.Blue, point4, point5)
        bm.Dispose()
        pen1.Dispose()
        brush1.Dispose()
    End Sub
    ''' <summary>
    ''' Filled rectangle B wide and H tall, centred on X1,Y1; it has no outline.
    ''' </summary>
    Sub Vecot(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef B As Double, ByRef H As Double, Optional ByVal xoa As Boolean = False) 'hinh chu nhat
        Dim brush1 As Brush = New System.Drawing.SolidBrush(mau)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        bm.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then bm.Clear(Panel1.BackColor)
        Dim point = New Point(X1 - B / 2, Y1 - H / 2)
        Dim size = New Size(B, H)
        Dim rectangle = New Rectangle(point, size)
        bm.FillRectangle(brush1, rectangle)
        bm.Dispose()
        brush1.Dispose()
    End Sub
    ''' <summary>
    ''' The bounding square is radius wide, so the value acts as the diameter; for example, radius
    ''' 40 draws a disc 40 pixels across, centred on X1,Y1.
    ''' </summary>
    Sub Vecottron(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByVal radius As Integer) 'cot tron(o giua cot)
        Dim pen1 As New Pen(mau, beday)
        Dim brush1 As Brush = New System.Drawing.SolidBrush(mau)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        Dim rect = New Rectangle(X1 - radius / 2, Y1 - radius / 2, radius, radius)
        bm.FillEllipse(brush1, rect)
        bm.Dispose()
        pen1.Dispose()
        brush1.Dispose()
    End Sub
    ''' <summary>
    ''' Outlined circle, with radius again used as the diameter, plus the same blue cross as Vecoc,
    ''' overshooting by 20% of radius.
    ''' </summary>
    Sub Vecocnhoi(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByVal radius As Integer) 'cot tron(o giua cot) co nhoi
        Dim pen1 As New Pen(mau, beday)
        Dim brush1 As Brush = New System.Drawing.SolidBrush(mau)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        Dim rect = New Rectangle(X1 - radius / 2, Y1 - radius / 2, radius, radius)
        bm.DrawEllipse(pen1, rect)

        Dim kz = Round(0.2 * radius, 0)
        Dim point2 = New Point(X1 - kz - radius / 2, Y1)
        Dim point3 = New Point(X1 + kz + radius / 2, Y1)
        bm.DrawLine(Pens.Blue, point2, point3)

        Dim point4 = New Point(X1, Y1 - kz - radius / 2)
        Dim point5 = New Point(X1, Y1 + kz + radius / 2)
        bm.DrawLine(Pens.Blue, point4, point5)

        bm.Dispose()
        pen1.Dispose()
        brush1.Dispose()
    End Sub
    ''' <summary>
    ''' Two concentric circles; the inner one is smaller by SOnguyen(60*Tle); for example, radius
    ''' 100 with Tle 0.5 gives an inner diameter of 70, offset by 35 from the centre.
    ''' </summary>
    Sub Vecoclytam(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByVal radius As Integer, ByVal Tle As Double) 'Coc ly tam
        Dim pen1 As New Pen(mau, beday)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)
        Dim rect1 = New Rectangle(X1 - radius / 2, Y1 - radius / 2, radius, radius)
        Dim rect2 = New Rectangle(X1 - (radius - SOnguyen(60 * Tle)) / 2, Y1 - (radius - SOnguyen(60 * Tle)) / 2, radius - SOnguyen(60 * Tle), radius - SOnguyen(60 * Tle))
        bm.DrawEllipse(pen1, rect1)
        bm.DrawEllipse(pen1, rect2)

        Dim kz = Round(0.2 * radius, 0)
        Dim point2 = New Point(X1 - kz - radius / 2, Y1)
        Dim point3 = New Point(X1 + kz + radius / 2, Y1)
        bm.DrawLine(Pens.Blue, point2, point3)

        Dim point4 = New Point(X1, Y1 - kz - radius / 2)
        Dim point5 = New Point(X1, Y1 + kz + radius / 2)
        bm.DrawLine(Pens.Blue, point4, point5)

        bm.Dispose()
        pen1.Dispose()
    End Sub
    ''' <summary>
    ''' Here radius is a true radius: the bounding box is twice as wide, unlike in Vecottron.
    ''' </summary>
    Sub DrawCircle(ByRef mau As Color, ByRef beday As Double, ByVal centerX As Single, ByVal centerY As Single, _
                   ByVal radius As Single)
        Dim pen1 As New Pen(mau, beday)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)

        bm.DrawEllipse(pen1, centerX - radius, centerY - radius, _
            radius + radius, radius + radius)
        bm.Dispose()
    End Sub
    ''' <summary>
    ''' Filled version of DrawCircle, with the same true-radius bounding box.
    ''' </summary>
    Sub FillCircle(ByRef mau As Color, ByRef beday As Double, ByVal centerX As Single, ByVal centerY As Single, _
               ByVal radius As Single)
        Dim pen1 As New Pen(mau, beday)
        Dim brush1 As Brush = New System.Drawing.SolidBrush(mau)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.TranslateTransform(100, 100)

        bm.FillEllipse(brush1, centerX - radius, centerY - radius, _
            radius + radius, radius + radius)
        bm.Dispose()
    End Sub
    ''' <summary>
    ''' Text is drawn at raw panel pixels with no translation; the font size is Tle*20 rounded, so
    ''' Tle 0.6 gives size 12, and a size of 0 makes the Font constructor throw.
    ''' </summary>
    Sub Tenbulong(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef TenBL As String, ByRef Tle As Double)
        Dim ntxt As Integer
        ntxt = Round(Tle * 20, 0)
        Dim brush1 As Brush = New System.Drawing.SolidBrush(Color.DarkOrchid)
        Dim drawFont1 As Font = New Font("Verdana", ntxt, FontStyle.Underline)
        Dim bm As Graphics = Panel1.CreateGraphics
        bm.DrawString(TenBL, _
             drawFont1, brush1, X1, Y1)
        bm.Dispose()
        drawFont1.Dispose()
        brush1.Dispose()
    End Sub
    ''' <summary>
    ''' Returns 0 for any value CDbl cannot convert or that overflows Integer. Round uses banker's
    ''' rounding, so 2.5 becomes 2.
    ''' </summary>
    Public Function SOnguyen(ByVal X As Object) As Integer
        Try
            SOnguyen = Round(CDbl(X), 0)
        Catch ex As Exception
            SOnguyen = 0
        End Try
    End Function
#End Region
#Region "toa do diem tronh FORM2"
    ''' <summary>
    ''' Writes the rectangle's corners as a closed polygon of five rows, (0,0), (B,0), (B,H), (0,H),
    ''' (0,0); the last row repeats the first to close the outline. Any exception is swallowed, and
    ''' the grids are left as far as they got.
    ''' </summary>
    Sub Toadodiem()
        Dim ex As Exception
        Try
            'xuat ra toa do diem
            'THAY DOI SO HINH.PLUS
            TH_MBMONG.Text = "1"

            DG2.Rows.Clear()
            DG2.Rows.Add(0, 0)
            DG2.Rows.Add(Te_Brong.Text, 0)
            DG2.Rows.Add(Te_Brong.Text, Te_CHcao.Text)
            DG2.Rows.Add(0, Te_CHcao.Text)
            DG2.Rows.Add(0, 0)

            DGPhu.Rows.Clear()
            ' DGPhu holds the same corners, but every value is a string.
            DGPhu.Rows.Add(CStr(0), CStr(0))
            DGPhu.Rows.Add(Te_Brong.Text, CStr(0))
            DGPhu.Rows.Add(Te_Brong.Text, Te_CHcao.Text)
            DGPhu.Rows.Add(CStr(0), Te_CHcao.Text)
            DGPhu.Rows.Add(CStr(0), CStr(0))

        Catch ex

        End Try
    End Sub
#End Region
#Region "Key press"
    Private Sub Te_Brong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_Brong.KeyPress
        ' Rejects everything that is not a digit, control keys included, so only non-negative
        ' whole numbers can be typed; the Select below then allows backspace again.
        If Not (Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
        Select Case (Asc(e.KeyChar))
            Case 8
                e.Handled = False
        End Select
    End Sub
    Private Sub Te_Brong_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Te_Brong.TextChanged
        ' Every change, including clearing the box to empty text, rebuilds the grid rows before
        ' DoHoa is called.
        Toadodiem()
        DoHoa()
    End Sub
    Private Sub Te_CHcao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_CHcao.KeyPress
        ' Same digit-only filter as the width box, with backspace allowed again below.
        If Not (Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
        Select Case (Asc(e.KeyChar))
            Case 8
                e.Handled = False
        End Select
    End Sub
    Private Sub Te_CHcao_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Te_CHcao.TextChanged
        ' Same order as the width handler: the grids are refilled first, then DoHoa is called.
        Toadodiem()
        DoHoa()
    End Sub
#End Region
End Class
