' Draws a scaled preview of a pile-cap footing on Panel1 and fills size fields from distances
' picked in the AutoCAD editor. DoHoa reads outline vertices from DG2, pile centres from DG1 and
' column positions from DG3. It scales the larger outline extent to 300 pixels, flips Y so it
' grows upward, and centres the shorter extent in that square. The load handler seeds the grids
' with one column and four piles before the first draw, and the Shown handler draws again once the
' form is on screen. Three buttons each measure a picked two-point distance, rounded to a multiple
' of 10, into a different text box.
Imports System.Math
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    'VE MONG COC
    '================'================'================
    Sub DoHoa()

        ' Every error in the drawing lands in the Catch below, including text that will not
        ' convert to Double, so bad input stops the preview partway and leaves whatever was
        ' already drawn.
        Try
            Dim DK2a, DK1XFKc, DK1YFKc, DK2XFKc, DK2YFKc As Double
            Dim Brong, CHcao, Dkcoc As Double
            Dim Bcot, Hcot As Double

            '=====> TAO DOI TUONG DO HOA 
            Dim g As Graphics = Panel1.CreateGraphics
            g.TranslateTransform(100, 100)

            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            'XOA DOI TUONG O "PANEL1"
            g.Clear(Panel1.BackColor)
            ' The panel is only cleared here; the shapes come from the helper calls further down
            ' (Veline, Vecoc and the others), each given pixel coordinates computed in this
            ' method.
            g.Dispose()
            '=====> TINH TI LE DE VE 
            Dim i As Integer
            Dim X1max, Y1max As Integer
            X1max = 0
            Y1max = 0
            ' Only rows 0 to RowCount - 2 are read, leaving out the grid's last row; every grid
            ' loop below stops at that same last row.
            For i = 0 To DG2.RowCount - 2
                X1max = Max(X1max, SoNguyen(DG2.Rows(i).Cells(0).Value))
                Y1max = Max(Y1max, SoNguyen(DG2.Rows(i).Cells(1).Value))
            Next
            Dim TLe As Double
            Dim Nup As Integer
            ' Scale so the larger extent fills 300 px. For example, X1max 2000 and Y1max 1000 give
            ' TLe 0.15 and Nup 1. With both maxima 0 the scale is infinite, and any exception that
            ' follows is reported on the command line by the Catch.
            If X1max <= Y1max Then
                TLe = 300 / Y1max
                Nup = 0
            Else
                TLe = 300 / X1max
                Nup = 1
            End If
            ' These assignments convert the text implicitly to Double, so empty or non-numeric
            ' text throws and ends the drawing.
            Brong = Te_Brong.Text       'chieu dai canh mong
            CHcao = Te_CHcao.Text        'Cao rong
            Dkcoc = TeDkcoc.Text           'Duong kinh coc
            ' Closes the outline: if the last listed vertex differs from the first in X or Y, a
            ' copy of the first is appended so the edge loop also draws the closing side. An
            ' already closed list is left unchanged, so repeated redraws add nothing. The extents
            ' above stay valid because the appended row repeats an existing vertex.
            If DG2.Rows(0).Cells(0).Value <> DG2.Rows(DG2.RowCount - 2).Cells(0).Value Or DG2.Rows(0).Cells(1).Value <> DG2.Rows(DG2.RowCount - 2).Cells(1).Value Then
                DG2.Rows.Add(DG2.Rows(0).Cells(0).Value, DG2.Rows(0).Cells(1).Value)
            End If
            '=====> VE CAC CANH

            For i = 0 To DG2.RowCount - 3
                ' Each pass joins row i to row i + 1. When X is the larger extent, DK2a is half
                ' the extent difference in model units and its scaled value is added to Y to
                ' centre the outline vertically; X1max 2000 and Y1max 1000 give an offset of 75
                ' px, so vertex (0,0) maps to (0,225) and (2000,1000) to (300,75).
                If Nup = 1 Then
                    DK2a = (X1max - Y1max) / 2
                    ' CInt rounds each cell to a whole number before scaling, and Math.Round
                    ' without a mode rounds halves to even, so 12.5 px becomes 12.
                    DK1XFKc = Round(CInt(DG2.Rows(i).Cells(0).Value) * TLe, 0)
                    DK1YFKc = 300 - (Round(CInt(DG2.Rows(i).Cells(1).Value) * TLe, 0) + Round(DK2a * TLe, 0))
                    DK2XFKc = Round(CInt(DG2.Rows(i + 1).Cells(0).Value) * TLe, 0)
                    DK2YFKc = 300 - (Round(CInt(DG2.Rows(i + 1).Cells(1).Value) * TLe, 0) + Round(DK2a * TLe, 0))
                    Veline(Color.Yellow, 2, DK1XFKc, DK1YFKc, DK2XFKc, DK2YFKc)
                Else
                    ' Here Y is the larger extent, so the offset shifts X instead and Y maps
                    ' straight to 300 - y * TLe.
                    DK2a = (Y1max - X1max) / 2
                    DK1XFKc = Round(CInt(DG2.Rows(i).Cells(0).Value) * TLe, 0) + Round(DK2a * TLe, 0)
                    DK1YFKc = 300 - Round(CInt(DG2.Rows(i).Cells(1).Value) * TLe, 0)
                    DK2XFKc = Round(CInt(DG2.Rows(i + 1).Cells(0).Value) * TLe, 0) + Round(DK2a * TLe, 0)
                    DK2YFKc = 300 - Round(CInt(DG2.Rows(i + 1).Cells(1).Value) * TLe, 0)
                    Veline(Color.Yellow, 2, DK1XFKc, DK1YFKc, DK2XFKc, DK2YFKc)
                End If
            Next
            '=====> VE COC
            If Nup = 1 Then
                DK2a = (X1max - Y1max) / 2
                Dim X, Yoc1 As Integer
                X = 0
                ' Yoc1 is the pixel row of model Y = 0 with the vertical offset included. It
                ' equals 300 minus the offset, up to rounding, so piles line up with the edges;
                ' with the numbers above it is 150 + 75 = 225.
                Yoc1 = Round(Y1max * TLe, 0) + Round(DK2a * TLe, 0)

                ' Combococ picks the pile symbol: index 0 uses Vecoc, 1 uses Vecocnhoi, and any
                ' other index uses Vecoclytam, which also receives the scale. Pile X and Y come
                ' from DG1 columns 1 and 2, while column 0 holds the pile number seeded in the
                ' load handler. The diameter from TeDkcoc is scaled like the positions.
                If Combococ.SelectedIndex = 0 Then
                    For i = 0 To DG1.RowCount - 2
                        DK1XFKc = X + Round(CDbl(DG1.Rows(i).Cells(1).Value) * TLe, 0)
                        DK1YFKc = Yoc1 - Round(CDbl(DG1.Rows(i).Cells(2).Value) * TLe, 0)
                        Vecoc(Color.Green, 2, DK1XFKc, DK1YFKc, Round(Dkcoc * TLe, 0))
                    Next
                ElseIf Combococ.SelectedIndex = 1 Then
                    For i = 0 To DG1.RowCount - 2
                        DK1XFKc = X + Round(CDbl(DG1.Rows(i).Cells(1).Value) * TLe, 0)
                        DK1YFKc = Yoc1 - Round(CDbl(DG1.Rows(i).Cells(2).Value) * TLe, 0)
                        Vecocnhoi(Color.Green, 2, DK1XFKc, DK1YFKc, Round(Dkcoc * TLe, 0))
                    Next
                Else
                    For i = 0 To DG1.RowCount - 2
                        DK1XFKc = X + Round(CDbl(DG1.Rows(i).Cells(1).Value) * TLe, 0)
                        DK1YFKc = Yoc1 - Round(CDbl(DG1.Rows(i).Cells(2).Value) * TLe, 0)
                        Vecoclytam(Color.Green, 2, DK1XFKc, DK1YFKc, Round(Dkcoc * TLe, 0), TLe)
                    Next
                End If
            Else
                DK2a = (Y1max - X1max) / 2
                ' Here the horizontal offset moves every pile right. Model Y = 0 sits at pixel row
                ' Round(Y1max * TLe), which is 300 because Y1max sets the scale.
                Dim Xoc0 As Integer = Round(DK2a * TLe, 0)
                Dim Yoc0 As Integer = Round(Y1max * TLe, 0)
                If Combococ.SelectedIndex = 0 Then
                    For i = 0 To DG1.RowCount - 2
                        DK1XFKc = Xoc0 + Round(CDbl(DG1.Rows(i).Cells(1).Value) * TLe, 0)
                        DK1YFKc = Yoc0 - Round(CDbl(DG1.Rows(i).Cells(2).Value) * TLe, 0)
                        Vecoc(Color.Green, 2, DK1XFKc, DK1YFKc, Round(Dkcoc * TLe, 0))
                    Next
                ElseIf Combococ.SelectedIndex = 1 Then
                    For i = 0 To DG1.RowCount - 2
                        DK1XFKc = Xoc0 + Round(CDbl(DG1.Rows(i).Cells(1).Value) * TLe, 0)
                        DK1YFKc = Yoc0 - Round(CDbl(DG1.Rows(i).Cells(2).Value) * TLe, 0)
                        Vecocnhoi(Color.Green, 2, DK1XFKc, DK1YFKc, Round(Dkcoc * TLe, 0))
                    Next
                Else
                    For i = 0 To DG1.RowCount - 2
                        DK1XFKc = Xoc0 + Round(CDbl(DG1.Rows(i).Cells(1).Value) * TLe, 0)
                        DK1YFKc = Yoc0 - Round(CDbl(DG1.Rows(i).Cells(2).Value) * TLe, 0)
                        Vecoclytam(Color.Green, 2, DK1XFKc, DK1YFKc, Round(Dkcoc * TLe, 0), TLe)
                    Next
                End If
            End If

            '=====> VE COT THEP
            If CheckBox_cottron.Checked = False Then
                If Nup = 1 Then
                    Dim Xot0 As Double
                    Dim Yot0 As Double
                    DK2a = (X1max - Y1max) / 2
                    Bcot = Te_Bcot.Text
                    Hcot = Te_Hcot.Text
                    Dim Xot01 As Integer = 0
                    Dim Yot01 As Integer = Round(Y1max * TLe, 0) + Round(DK2a * TLe, 0)
                    For i = 0 To DG3.RowCount - 2
                        Xot0 = Xot01 + Round(CDbl(DG3.Rows(i).Cells(0).Value) * TLe, 0)
                        Yot0 = Yot01 - Round(CDbl(DG3.Rows(i).Cells(1).Value) * TLe, 0)
                        Vecot(Color.Red, 2, Xot0, Yot0, Round(Bcot * TLe, 0), Round(Hcot * TLe, 0))
                    Next
                Else
                    Dim Xot0 As Double
                    Dim Yot0 As Double
                    DK2a = (Y1max - X1max) / 2
                    Bcot = Te_Bcot.Text
                    Hcot = Te_Hcot.Text
                    Dim Xot01 As Integer = Round(DK2a * TLe, 0)
                    Dim Yot01 As Integer = Round(Y1max * TLe, 0)
                    For i = 0 To DG3.RowCount - 2
                        Xot0 = Xot01 + Round(CDbl(DG3.Rows(i).Cells(0).Value) * TLe, 0)
                        Yot0 = Yot01 - Round(CDbl(DG3.Rows(i).Cells(1).Value) * TLe, 0)
                        Vecot(Color.Red, 2, Xot0, Yot0, Round(Bcot * TLe, 0), Round(Hcot * TLe, 0))
                    Next
                End If
            Else
                If Nup = 1 Then
                    Dim Xot0 As Double
                    Dim Yot0 As Double
                    DK2a = (X1max - Y1max) / 2
                    Bcot = Te_Bcot.Text
                    Hcot = Te_Hcot.Text
                    Dim Xot01 As Integer = 0
                    Dim Yot01 As Integer = Round(Y1max * TLe, 0) + Round(DK2a * TLe, 0)
                    For i = 0 To DG3.RowCount - 2
                        Xot0 = Xot01 + Round(CDbl(DG3.Rows(i).Cells(0).Value) * TLe, 0)
                        Yot0 = Yot01 - Round(CDbl(DG3.Rows(i).Cells(1).Value) * TLe, 0)
                        Vecottron(Color.Red, 2, Xot0, Yot0, Round(Bcot * TLe, 0))
                    Next
                Else
                    Dim Xot0 As Double
                    Dim Yot0 As Double
                    DK2a = (Y1max - X1max) / 2
                    Bcot = Te_Bcot.Text
                    Hcot = Te_Hcot.Text
                    Dim Xot01 As Integer = Round(DK2a * TLe, 0)
                    Dim Yot01 As Integer = Round(Y1max * TLe, 0)
                    For i = 0 To DG3.RowCount - 2
                        Xot0 = Xot01 + Round(CDbl(DG3.Rows(i).Cells(0).Value) * TLe, 0)
                        Yot0 = Yot01 - Round(CDbl(DG3.Rows(i).Cells(1).Value) * TLe, 0)
                        Vecottron(Color.Red, 2, Xot0, Yot0, Round(Bcot * TLe, 0))
                    Next
                End If
            End If

        Catch ex As Exception
            ' Messages are sent only while the form is visible.
            If Me.Visible Then SentMessage(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Huy.Click
        Me.Close()
    End Sub


    Private Sub Frm_mongcoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default selections are set before Toadodiem and the first draw; Combococ index 0 makes
        ' the preview use Vecoc for piles.
        Com_DK1x.SelectedIndex = 4
        Com_DK1Y.SelectedIndex = 4
        Com_DK2x.SelectedIndex = 3
        Com_DK2y.SelectedIndex = 3
        ComDKG.SelectedIndex = 3
        ComDKCT.SelectedIndex = 3
        Com_XY.SelectedIndex = 0
        Combococ.SelectedIndex = 0
        Toadodiem()
        ' Seeds one column at (550, 550) and four piles, numbered 1 to 4, at the corners of the
        ' square spanning 250 to 850, so the preview has content on first open.
        DG3.Rows.Add(550, 550)
        DG1.Rows.Add(1, 250, 250)
        DG1.Rows.Add(2, 250, 850)
        DG1.Rows.Add(3, 850, 850)
        DG1.Rows.Add(4, 850, 250)
        ' Any exception escaping DoHoa here is ignored so the form still opens.
        Try
            DoHoa()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_mongcoc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Update paints any pending invalidated area of the panel first, so that paint does not
        ' overwrite the preview DoHoa draws right after.
        Panel1.Update()
        DoHoa()
    End Sub
    '===============V====================
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' BlockTable_open is paired with acTrans_close in the Finally, which runs on every
            ' path out of the Try, including each Exit Sub below.
            Dim _Blktbl As BlockTableRecord = BlockTable_open()
            Dim strPos11 As String
            'chon khung nhin
            Dim p(3) As Double
            '==================CHIEU DAI===========================
            Dim p5x1 As Point3d
            Dim p5 As Double
            Dim p3 As PromptPointResult
            Dim p32 As PromptPointResult
            Dim p2x As Point3d
            Dim p1x As Point3d
            '=======================================
            Dim p21 As PromptPointOptions = New PromptPointOptions(vbCrLf & "Chọn điểm thứ 1")
            p21.AllowNone = True
            p3 = acED.GetPoint(p21)
            ' Any status other than OK ends the method here, covering Cancel and also the None
            ' that AllowNone permits when the user just presses Enter.
            If p3.Status <> PromptStatus.OK Then Exit Sub
            p1x = p3.Value
            If p3.Status = PromptStatus.Cancel Then Exit Sub
            Dim p22 As PromptPointOptions = New PromptPointOptions(vbCrLf & "Chọn điểm thứ 2")
            ' The second prompt draws a rubber-band line from the first point; after it, only
            ' Cancel ends the method.
            p22.UseBasePoint = True
            p22.BasePoint = p1x
            p32 = acED.GetPoint(p22)
            p2x = p32.Value
            If p32.Status = PromptStatus.Cancel Then Exit Sub
            Dim p2y, p1y As Double
            Dim p3y, p4y As Double
            p1y = p1x(0) : p2y = p2x(0)
            p3y = p1x(1) : p4y = p2x(1)

            ' The distance uses X and Y only and is rounded to the nearest multiple of 10: points
            ' (0,0) and (1234,567) are about 1358.03 apart, giving 135.8, rounded to 136, then
            ' 1360.
            p5 = Round(Sqrt((p2y - p1y) ^ 2 + (p4y - p3y) ^ 2) / 10, 0) * 10
            p5x1 = New Point3d(p(0), p(1), p(2))

            'Label TB - CD
            Te_Brong.Text = p5
        Catch ex As Exception
            SentMessage(ex.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' Same two-point measurement as Button4_Click, with the result written to Te_CHcao.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Dim _Blktbl As BlockTableRecord = BlockTable_open()
            Dim strPos11 As String
            'chon khung nhin
            Dim p(3) As Double
            '==================CHIEU DAI===========================
            Dim p5x1 As Point3d
            Dim p5 As Double
            Dim p3 As PromptPointResult
            Dim p32 As PromptPointResult
            Dim p2x As Point3d
            Dim p1x As Point3d
            '=======================================
            Dim p21 As PromptPointOptions = New PromptPointOptions(vbCrLf & "Chọn điểm thứ 1")
            p21.AllowNone = True
            p3 = acED.GetPoint(p21)
            If p3.Status <> PromptStatus.OK Then Exit Sub
            p1x = p3.Value
            If p3.Status = PromptStatus.Cancel Then Exit Sub
            Dim p22 As PromptPointOptions = New PromptPointOptions(vbCrLf & "Chọn điểm thứ 2")
            p22.UseBasePoint = True
            p22.BasePoint = p1x
            p32 = acED.GetPoint(p22)
            p2x = p32.Value
            If p32.Status = PromptStatus.Cancel Then Exit Sub
            Dim p2y, p1y As Double
            Dim p3y, p4y As Double
            p1y = p1x(0) : p2y = p2x(0)
            p3y = p1x(1) : p4y = p2x(1)

            ' Math.Round without a mode sends a tenth ending in .5 to the even integer, so a
            ' distance of 1325 becomes 1320 while 1335 becomes 1340.
            p5 = Math.Round(Math.Sqrt((p2y - p1y) ^ 2 + (p4y - p3y) ^ 2) / 10, 0) * 10
            p5x1 = New Point3d(p(0), p(1), p(2))

            'Label TB - CD
            Te_CHcao.Text = p5
        Catch ex As Exception
            SentMessage(ex.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' Same two-point measurement again, with the result written to Te_Hd.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Dim _Blktbl As BlockTableRecord = BlockTable_open()
            Dim strPos11 As String
            'chon khung nhin
            Dim p(3) As Double
            '==================CHIEU DAI===========================
            Dim p5x1 As Point3d
            Dim p5 As Double
            Dim p3 As PromptPointResult
            Dim p32 As PromptPointResult
            Dim p2x As Point3d
            Dim p1x As Point3d
            '=======================================
            Dim p21 As PromptPointOptions = New PromptPointOptions(vbCrLf & "Chọn điểm thứ 1")
            p21.AllowNone = True
            p3 = acED.GetPoint(p21)
            If p3.Status <> PromptStatus.OK Then Exit Sub
            p1x = p3.Value
            If p3.Status = PromptStatus.Cancel Then Exit Sub
            Dim p22 As PromptPointOptions = New PromptPointOptions(vbCrLf & "Chọn điểm thứ 2")
            p22.UseBasePoint = True
            p22.BasePoint = p1x
            p32 = acED.GetPoint(p22)
            p2x = p32.Value
            If p32.Status = PromptStatus.Cancel Then Exit Sub
            Dim p2y, p1y As Double
            Dim p3y, p4y As Double
            p1y = p1x(0) : p2y = p2x(0)
            p3y = p1x(1) : p4y = p2x(1)

            p5 = Math.Round(Math.Sqrt((p2y - p1y) ^ 2 + (p4y - p3y) ^ 2) / 10, 0) * 10
            p5x1 = New Point3d(p(0), p(1), p(2))

            'Label TB - CD
            Te_Hd.Text = p5
        Catch ex As Exception
            SentMessage(ex.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
End Class
