Imports System.Drawing.Drawing2D
Imports System.Math

Public Class Module_DoHoa
    ''' <summary>
    ''' Holds one line segment as a start point (X1, Y1) and an end point (X2, Y2).
    ''' </summary>
    Public Structure Dohoa
        Dim X1 As Single
        Dim Y1 As Single
        Dim X2 As Single
        Dim Y2 As Single

    End Structure
    ''' <summary>
    ''' Instance array of segments; it is Nothing until a caller sizes it with ReDim.
    ''' </summary>
    Public DH1() As Dohoa

    ''' <summary>
    ''' Every routine here paints straight onto the panel through CreateGraphics, so nothing is kept
    ''' and the drawing disappears when the panel repaints, for example after it is covered or
    ''' resized. The ByRef parameters are only read.
    ''' </summary>
    Public Shared Sub Veline(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer, ByVal xoa As Boolean, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        ' Moves the origin 100 pixels right and down, so a caller's (0, 0) lands at panel point
        ' (100, 100); Veline2, Veline3, Vecot, Vecocnhoi and Vecottron do not do this and use raw
        ' panel coordinates.
        graphic.TranslateTransform(100, 100)
        graphic.SmoothingMode = SmoothingMode.HighQuality
        ' Clearing comes before drawing, so with xoa True the panel shows only this line; with
        ' False the line is added to what is already there.
        If xoa = True Then graphic.Clear(Panel1.BackColor)
        graphic.DrawLine(pen, X1, Y1, X2, Y2)

        graphic.Dispose()
        pen.Dispose()

    End Sub
    ''' <summary>
    ''' Works like Veline but takes Point arguments, does not move the origin and has no clearing
    ''' option.
    ''' </summary>
    Public Shared Sub Veline2(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef pt1 As Point, ByRef pt2 As Point, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        graphic.SmoothingMode = SmoothingMode.HighQuality
        graphic.DrawLine(pen, pt1, pt2)
        graphic.Dispose()
        pen.Dispose()

    End Sub
    Public Shared Sub Veline3(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        ' With a custom dash style, the pattern values are multiples of the pen width: dashes 3
        ' widths long with gaps 1 width long, so beday = 2 gives 6 px dashes and 2 px gaps.
        pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Custom
        pen.DashPattern = New Single() {3, 1}
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        graphic.SmoothingMode = SmoothingMode.HighQuality
        graphic.DrawLine(pen, X1, Y1, X2, Y2)
        graphic.Dispose()
        pen.Dispose()

    End Sub
    ''' <summary>
    ''' Draws the outline of a rectangle berong wide and chieudai tall, centred on (250, 250) in
    ''' shifted coordinates, which is panel point (350, 350).
    ''' </summary>
    Public Shared Sub Verectange(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef berong As Double, ByRef chieudai As Double, ByVal xoa As Boolean, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        graphic.TranslateTransform(100, 100)
        graphic.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then graphic.Clear(Panel1.BackColor)
        ' Example: berong = 100 and chieudai = 60 give a top-left corner of (200, 220), which is
        ' (300, 320) on the panel; CInt rounds halves to even, so a width of 101 gives 250 - 50.5
        ' = 199.5, which becomes 200.
        Dim top_left As New Point(CInt(250 - berong / 2), CInt(250 - chieudai / 2))
        Dim size As New Size(CInt(berong), CInt(chieudai))
        Dim create_rect As New Rectangle(top_left, size)
        graphic.DrawRectangle(pen, create_rect)
        graphic.Dispose()
        pen.Dispose()

    End Sub
    ''' <summary>
    ''' Fills a DK by DK square centred on (X1, Y1) in shifted coordinates, in colour mau.
    ''' </summary>
    Public Shared Sub Vecoc(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef DK As Double, ByVal xoa As Boolean, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim brush As New System.Drawing.SolidBrush(mau)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        graphic.TranslateTransform(100, 100)
        graphic.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then graphic.Clear(Panel1.BackColor)
        ' Example: X1 = 50, Y1 = 40 and DK = 20 give a top-left corner of (40, 30), shown at panel
        ' point (140, 130).
        Dim top_left As New Point(CInt(X1 - DK / 2), CInt(Y1 - DK / 2))
        Dim size As New Size(CInt(DK), CInt(DK))
        Dim create_rect As New Rectangle(top_left, size)
        graphic.FillRectangle(brush, create_rect)
        graphic.Dispose()
        brush.Dispose()
        pen.Dispose()

    End Sub
    ''' <summary>
    ''' Fills a B by H rectangle whose top-left corner is (X1, Y1) in raw panel coordinates.
    ''' </summary>
    Public Shared Sub Vecot(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef B As Double, ByRef H As Double, ByVal xoa As Boolean, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim brush As New System.Drawing.SolidBrush(mau)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        graphic.SmoothingMode = SmoothingMode.HighQuality
        If xoa = True Then graphic.Clear(Panel1.BackColor)
        Dim top_left As New Point(CInt(X1), CInt(Y1))
        Dim size As New Size(CInt(B), CInt(H))
        Dim create_rect As New Rectangle(top_left, size)
        graphic.FillRectangle(brush, create_rect)
        graphic.Dispose()
        brush.Dispose()

    End Sub
    ''' <summary>
    ''' Fills a circle centred on (X1, Y1) in raw panel coordinates; radius is the full width and
    ''' height of its bounding square, so radius = 20 gives a circle 20 pixels across.
    ''' </summary>
    Public Shared Sub Vecocnhoi(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Integer, _
                         ByRef Y1 As Integer, ByVal radius As Integer, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim brush As New System.Drawing.SolidBrush(mau)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        ' radius / 2 is floating-point division; with an odd radius such as 15 and X1 = 100, the
        ' left edge is 92.5, which CInt rounds to 92.
        Dim create_rect As New Rectangle(CInt(X1 - radius / 2), CInt(Y1 - radius / 2), radius, radius)
        graphic.FillEllipse(brush, create_rect)
        graphic.Dispose()
        brush.Dispose()
        pen.Dispose()
    End Sub
    ''' <summary>
    ''' Draws two concentric outline circles centred on (X1, Y1) in shifted coordinates: the outer
    ''' one is radius across and the inner one is smaller by SOnguyen(60 * Tle), so Tle sets the
    ''' width of the ring.
    ''' </summary>
    Public Shared Sub Vecoclytam(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Integer, _
                         ByRef Y1 As Integer, ByVal radius As Integer, ByVal Tle As Double, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        graphic.TranslateTransform(100, 100)
        Dim create_rect As New Rectangle(CInt(X1 - radius / 2), CInt(Y1 - radius / 2), radius, radius)
        ' Example: radius = 200 and Tle = 0.5 give SOnguyen(30) = 30, so the inner circle is 170
        ' across and its box starts at X1 - 85.
        Dim create_rect2 As New Rectangle(CInt(X1 - (radius - SOnguyen(60 * Tle)) / 2), CInt(Y1 - (radius - SOnguyen(60 * Tle)) / 2), radius - SOnguyen(60 * Tle), radius - SOnguyen(60 * Tle))
        graphic.DrawEllipse(pen, create_rect)
        graphic.DrawEllipse(pen, create_rect2)
        graphic.Dispose()
        pen.Dispose()
    End Sub
    ''' <summary>
    ''' Converts any value to an Integer through Double. Math.Round with no mode rounds halves to
    ''' even, so 2.5 gives 2 and 3.5 gives 4. A value CDbl cannot convert, or one outside Integer
    ''' range, gives 0.
    ''' </summary>
    Public Shared Function SOnguyen(X As Object) As Integer
        Try
            SOnguyen = CInt(Math.Round(CDbl(X), 0))
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Draws a cyan rounded-rectangle outline on a Graphics that the caller owns and disposes;
    ''' m_diameter is the diameter of each corner arc. It is an instance method and does not move
    ''' the origin.
    ''' </summary>
    Public Sub DrawRoundedRectangle(ByVal objGraphics As System.Drawing.Graphics, ByVal m_intxAxis As Integer, ByVal m_intyAxis As Integer, ByVal m_intWidth As Integer, ByVal m_intHeight As Integer, ByVal m_diameter As Integer)

        'Create a RectangleF
        Dim objRectF As New RectangleF(m_intxAxis, m_intyAxis, m_intWidth, m_intHeight)

        'Create a RectF for the arc
        Dim objArc As New RectangleF(objRectF.Location, New SizeF(m_diameter, m_diameter))

        'Draw the corner and top line
        objGraphics.DrawArc(Pens.Cyan, objArc, 180, 90)
        ' GDI+ measures arc angles clockwise from the positive x-axis, so 180 to 270 is the
        ' top-left quarter; each straight edge runs between the ends of neighbouring arcs, half a
        ' diameter in from each corner.
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + (CInt(m_diameter / 2)), m_intyAxis, m_intxAxis + m_intWidth - (CInt(m_diameter / 2)), m_intyAxis)

        'Draw the top right corner
        objArc.X = objRectF.Right - m_diameter
        ' objArc changes one coordinate at a time (X, then Y, then X back), moving the arc box
        ' clockwise through the corners; 270 to 360 is the top-right quarter.
        objGraphics.DrawArc(Pens.Cyan, objArc, 270, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + m_intWidth, m_intyAxis + (CInt(m_diameter / 2)), m_intxAxis + m_intWidth, m_intyAxis + m_intHeight - (CInt(m_diameter / 2)))

        'Draw the lower right corner
        objArc.Y = objRectF.Bottom - m_diameter
        ' 0 to 90 is the lower-right quarter, and 90 to 180, drawn next, is the lower-left.
        objGraphics.DrawArc(Pens.Cyan, objArc, 0, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis + (CInt(m_diameter / 2)), m_intyAxis + m_intHeight, m_intxAxis + m_intWidth - (CInt(m_diameter / 2)), m_intyAxis + m_intHeight)

        'Draw the lower left corner
        objArc.X = objRectF.Left
        objGraphics.DrawArc(Pens.Cyan, objArc, 90, 90)
        objGraphics.DrawLine(Pens.Cyan, m_intxAxis, m_intyAxis + (CInt(m_diameter / 2)), m_intxAxis, m_intyAxis + m_intHeight - (CInt(m_diameter / 2)))
    End Sub
    ''' <summary>
    ''' Outline version of Vecocnhoi: it uses the same centred box in raw panel coordinates and
    ''' draws it with the pen.
    ''' </summary>
    Public Shared Sub Vecottron(ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByVal radius As Integer, ByVal Panel1 As System.Windows.Forms.Panel)
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim brush As New System.Drawing.SolidBrush(mau)
        Dim graphic As System.Drawing.Graphics
        graphic = Panel1.CreateGraphics()
        Dim create_rect As New Rectangle(CInt(X1 - radius / 2), CInt(Y1 - radius / 2), radius, radius)
        graphic.DrawEllipse(pen, create_rect)
        graphic.Dispose()
        brush.Dispose()
        pen.Dispose()
    End Sub
    ''' <summary>
    ''' Draws an outline circle whose bounding box has its top-left corner, not its centre, at (X1,
    ''' Y1) in shifted coordinates; no return value is assigned, so callers get Nothing.
    ''' </summary>
    Public Shared Function Vedohoacottron(ByVal panel1 As System.Windows.Forms.Panel, ByRef mau As System.Drawing.Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, _
                                   ByVal radius As Integer) As Object
        Dim pen As New System.Drawing.Pen(mau, beday)
        Dim brush As New System.Drawing.SolidBrush(mau)
        Dim graphic As System.Drawing.Graphics
        graphic = panel1.CreateGraphics()
        graphic.TranslateTransform(100, 100)
        Dim create_rect As New Rectangle(X1, Y1, radius, radius)
        graphic.DrawEllipse(pen, create_rect)
        graphic.Dispose()
        brush.Dispose()
        pen.Dispose()
    End Function

End Class
