' Drawing and conversion helpers for Form1. Each drawing routine opens a fresh Graphics on Panel1
' with CreateGraphics, draws one line, circle or text label, and disposes the Graphics and the pen
' or brush before returning, so no drawing state is kept between calls. Because this drawing is
' not done in a Paint handler, anything it draws is lost when Panel1 next repaints. A caller
' building a picture calls these routines in sequence. SOnguyen turns loosely typed input into an
' Integer and falls back to 0.
Imports System.Math
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents HSAT1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents NBLY As System.Windows.Forms.Label
    Friend WithEvents NBLX As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents HSAT2 As System.Windows.Forms.Label
    Friend WithEvents Qmax As System.Windows.Forms.Label
    Friend WithEvents NKCheck As System.Windows.Forms.Label
    Friend WithEvents SS1 As System.Windows.Forms.Label
    Friend WithEvents Qcheck As System.Windows.Forms.Label
    Friend WithEvents SS2 As System.Windows.Forms.Label
    Friend WithEvents Nmax As System.Windows.Forms.Label
    Friend WithEvents BM1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CôngCụToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XửLýToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HướngDẫnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThôngTinToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThôngTinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents XuấtThuyếtMinhToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


#Region "Ve LD thang"
    ''' <summary>
    ''' Draws one straight segment from (X1, Y1) to (X2, Y2) in panel pixel coordinates. The Double
    ''' width is narrowed to the Single that Pen takes, and the ByRef arguments are only read.
    ''' </summary>
    Public Sub Veline(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer, ByVal xoa As Boolean)
        Dim hinhvuong As System.Drawing.Pen
        Dim vehinh As Graphics

        hinhvuong = New System.Drawing.Pen(mau, beday)
        vehinh = Panel1.CreateGraphics()
        vehinh.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality 'Lam min dường thẳng
        ' Passing xoa = True wipes everything already drawn on the panel before this line is
        ' drawn, so in a sequence of calls only the first one should set it.
        If xoa = True Then
            vehinh.Clear(Panel1.BackColor)  ' xoa mau nen truoc debug cac diem khi may chạy
        End If

        vehinh.DrawLine(hinhvuong, X1, Y1, X2, Y2)
        ' The Graphics and Pen hold GDI handles, so each is disposed here rather than left for the
        ' garbage collector.
        vehinh.Dispose()
        hinhvuong.Dispose()
        ' giải phóng bộ nhớ card đồ họa

    End Sub

    ''' <summary>
    ''' Takes the same arguments as Veline and, as written, also draws a single segment between the
    ''' two points, not a closed rectangle.
    ''' </summary>
    Public Sub Verectange(ByRef mau As Color, ByRef beday As Double, ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer, ByVal xoa As Boolean)
        Dim hinhvuong As System.Drawing.Pen
        Dim vehinh As Graphics
        hinhvuong = New System.Drawing.Pen(mau, beday)

        vehinh = Panel1.CreateGraphics()
        vehinh.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality 'Lam min dường thẳng

        If xoa = True Then
            vehinh.Clear(Panel1.BackColor)  ' xoa mau nen truoc debug cac diem khi may chạy
        End If
        vehinh.DrawLine(hinhvuong, X1, Y1, X2, Y2)
        vehinh.Dispose()
        hinhvuong.Dispose()
        ' giải phóng bộ nhớ card đồ họa

    End Sub


#End Region


#Region "ve hinh chu nhat"
    Public Sub Veduongtron(ByRef mau As Color, ByRef beday As Double, _
                           ByRef X1 As Integer, ByRef Y1 As Integer, ByVal radius As Integer)
        Dim hinhvuong As System.Drawing.Pen
        Dim vehinh As Graphics
        Dim rect As Rectangle

        hinhvuong = New System.Drawing.Pen(mau, beday)
        vehinh = Panel1.CreateGraphics()
        ' The bounding square is centred on (X1, Y1). For X1 = 100, Y1 = 50 and radius = 10, its
        ' corner is (90, 40) and its side is 20. Unlike the line routines, no smoothing mode is
        ' set and the panel is never cleared here.
        rect = New Rectangle(X1 - radius, Y1 - radius, 2 * radius, 2 * radius)
        ' draw the ellipse
        vehinh.DrawEllipse(hinhvuong, rect)
        vehinh.Dispose()
        hinhvuong.Dispose()
        ' giải phóng bộ nhớ card đồ họa

    End Sub
#End Region

#Region "Ghi chu danh hieu"
    Public Sub Tenbulong(ByRef mau As Color, ByRef beday As Double, _
                         ByRef X1 As Integer, ByRef Y1 As Integer, _
                         ByRef TenBL As String, ByRef Tle As Double)
        Dim a As Integer
        Dim fo As Font
        Dim br As Brush
        Dim g As Graphics

        ' Font size is 20 points per unit of Tle, rounded with Math.Round's default round-to-even
        ' rule: Tle = 0.6 gives 12, and Tle = 0.125 gives 2.5, which rounds to 2. A Tle small
        ' enough that Tle * 20 rounds to 0, such as 0.02, makes the Font constructor raise
        ' ArgumentException.
        a = Round(Tle * 20, 0)
        br = New SolidBrush(Color.DarkOrchid)
        fo = New Font("Verdana", a, FontStyle.Underline)
        g = Panel1.CreateGraphics()
        ' The text's top-left corner sits at (X1, Y1), and the brush colour is fixed to
        ' DarkOrchid.
        g.DrawString(TenBL, fo, br, X1, Y1)
        g.Dispose()
        fo.Dispose()
        br.Dispose()


    End Sub
#End Region

    ''' <summary>
    ''' Converts any value to a rounded Integer. CDbl parses strings using the current culture, and
    ''' Round rounds to even, so "12.5" gives 12 and "13.5" gives 14, while Nothing gives 0. Any
    ''' failure, such as a non-numeric string or a value outside the Integer range raising
    ''' OverflowException, is swallowed and returns 0, so callers cannot tell a bad entry from a
    ''' real zero.
    ''' </summary>
    Public Function SOnguyen(ByVal X As Object) As Integer
        ' hàm chuyển đổi sang số nguyên
        Try : Return Round(CDbl(X), 0) : Catch ex As Exception : Return 0 : End Try
    End Function


End Class
