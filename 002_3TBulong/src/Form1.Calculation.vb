' Bolt-group calculations on a form. Picking items in the combo boxes fills lookup values into
' text boxes and recomputes NK and NC from them. Edits to DG1 renumber its rows and redraw a
' scaled plate with its bolts through Dohoa. TinhBLkeo and TinhBLcat read bolt coordinates from
' columns 1 and 2 of DG1, fill the per-bolt tables DG2, DG3 and DG4, and compare the largest bolt
' force with NK or with the smaller of NC and the bearing value. Most state lives in the controls'
' Text properties, which are converted implicitly wherever arithmetic is done, and XuatExcel
' copies a template workbook and writes those values and the DG2 and DG3 rows into it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scales the largest coordinates and the edge offsets into a 300 by 300 pixel box centred at
    ''' (150, 150), works out four rectangle corners, then passes each bolt's scaled position to
    ''' Veduongtron and Tenbulong. Any exception ends the drawing silently, after whatever calls
    ''' were already made.
    ''' </summary>
    Sub Dohoa()

        Try

            Dim BRx As Integer = 150
            Dim BRy As Integer = 150
            Dim XMax As Integer = 0
            Dim YMax As Integer = 0
            ' Each loop over DG1 in this file stops at RowCount - 2, so the grid's last row is
            ' never read, and the bolt count used elsewhere is RowCount - 1.
            For i As Integer = 0 To DG1.RowCount - 2
                XMax = Math.Max(XMax, SOnguyen(DG1.Rows(i).Cells(1).Value)) 'Đổi kiểu dữ liệu từ kiểu string sang kiểu int
                YMax = Math.Max(YMax, SOnguyen(DG1.Rows(i).Cells(2).Value))
            Next

            Dim TiLe As Double
            Dim XMin As Integer, YMin As Integer

            ' TiLe fits the longer side, offsets included, into 300 pixels: XMax 200, YMax 300,
            ' YY1 50 and YY2 50 give 300 / 400 = 0.75 pixels per unit. XMin only records which
            ' side was fitted, with 0 meaning the y side.
            If XMax <= YMax Then
                TiLe = BRy * 2 / (YMax + YY1.Text + YY2.Text)
                XMin = 0
            Else
                TiLe = BRx * 2 / (XMax + XX1.Text + XX2.Text)
                XMin = 1
            End If

            Dim Xbar_1 As Integer '- Tim tọa độ 4 đỉnh của chữ nhật
            Dim Ybar_1 As Integer
            Dim Xbar_2 As Integer
            Dim Ybar_2 As Integer
            Dim Xbar_3 As Integer
            Dim Ybar_3 As Integer
            Dim Xbar_4 As Integer
            Dim Ybar_4 As Integer
            Dim Xbar, Ybar As Integer

            ' When y was fitted, the rectangle spans the full height from 2 to 298 and is centred
            ' across, with XX1 widening the left half and XX2 the right. With TiLe 0.75, XMax 200
            ' and XX1 40, corner 1 has x = 150 - Round(75 + 30) + 2 = 47; the 2-pixel insets pull
            ' each corner in from the 0 to 300 range.
            If XMin = 0 Then
                Xbar_1 = BRx - Math.Round(XMax / 2 * TiLe + XX1.Text * TiLe, 0) + 2
                Ybar_1 = 2
                Xbar_2 = BRx + Math.Round(XMax / 2 * TiLe + XX2.Text * TiLe, 0) - 2
                Ybar_2 = 2
                Xbar_3 = BRx - Math.Round(XMax / 2 * TiLe + XX1.Text * TiLe, 0) + 2
                Ybar_3 = 2 * BRy - 2
                Xbar_4 = BRx + Math.Round(XMax / 2 * TiLe + XX2.Text * TiLe, 0) - 2
                Ybar_4 = 2 * BRy - 2
            Else
                ' When x was fitted, the same layout is turned: full width from 2 to 298, height
                ' centred on 150, with YY1 above and YY2 below.
                Xbar_1 = 2
                Ybar_1 = BRy - Math.Round(YMax / 2 * TiLe + YY1.Text * TiLe, 0) + 2
                Xbar_2 = 2
                Ybar_2 = BRy + Math.Round(YMax / 2 * TiLe + YY2.Text * TiLe, 0) - 2
                Xbar_3 = 2 * BRx - 2
                Ybar_3 = BRy - Math.Round(YMax / 2 * TiLe + YY1.Text * TiLe, 0) + 2
                Xbar_4 = 2 * BRx - 2
                Ybar_4 = BRy + Math.Round(YMax / 2 * TiLe + YY2.Text * TiLe, 0) - 2

            End If

            ' Corners 1 and 2 share the top edge and 3 and 4 the bottom, so the four calls go 1,
            ' 2, 4, 3 and back to 1 to close the outline; only the first call passes True.
            Veline(Color.Red, 3, Xbar_1, Ybar_1, Xbar_2, Ybar_2, True)
            Veline(Color.Red, 3, Xbar_2, Ybar_2, Xbar_4, Ybar_4, False)
            Veline(Color.Red, 3, Xbar_4, Ybar_4, Xbar_3, Ybar_3, False)
            Veline(Color.Red, 3, Xbar_3, Ybar_3, Xbar_1, Ybar_1, False)

            ' DKBL 20 with TiLe 0.75 gives 20 / 2 × 0.75 × 1.2 = 9 before the outer SOnguyen.
            Dim bk As Integer = SOnguyen(SOnguyen(DKBL.Text) / 2 * TiLe * 1.2) 'Tính bán kính bulong Độ tự do giả sử là 20px

            ' Bolt positions start from corner 3, the lower-left one, plus the scaled XX1 and YY1
            ' offsets. y is subtracted because screen y grows downward, so larger coordinates sit
            ' higher on the plate.
            If XMin = 0 Then
                'BL 1
                Xbar = Xbar_3 + SOnguyen(SOnguyen(XX1.Text) * TiLe) + SOnguyen(DG1.Rows(0).Cells(1).Value * TiLe)
                Ybar = Ybar_3 - SOnguyen(SOnguyen(YY1.Text) * TiLe) - SOnguyen(DG1.Rows(0).Cells(2).Value * TiLe)
                Veduongtron(Color.Magenta, 2, Xbar, Ybar, bk) 'Vẽ hình tròn đánh dấu BL hàng 1
                Tenbulong(Color.Magenta, 2, Xbar, Ybar, (1), TiLe) 'Vẽ vòng tròn đánh dấu vị trí bulong và chú thích số trong vòng tròn 
                'BL khác
                For i As Integer = 1 To DG1.RowCount - 2
                    Xbar = Xbar_3 + SOnguyen(SOnguyen(XX1.Text) * TiLe) + SOnguyen(DG1.Rows(i).Cells(1).Value * TiLe)
                    Ybar = Ybar_3 - SOnguyen(SOnguyen(YY1.Text) * TiLe) - SOnguyen(DG1.Rows(i).Cells(2).Value * TiLe)
                    Veduongtron(Color.Magenta, 2, Xbar, Ybar, bk) 'Vẽ hình tròn đánh dấu vị trí bulong
                    Tenbulong(Color.Magenta, 2, Xbar, Ybar, (i + 1), TiLe) 'Vẽ vòng tròn đánh dấu vị trí bulong và chú thích số trong vòng tròn 
                Next i
            Else
                'BL 1
                Xbar = Xbar_2 + SOnguyen(SOnguyen(XX1.Text) * TiLe) + SOnguyen(DG1.Rows(0).Cells(1).Value * TiLe)
                ' Here the origin is corner 2, taken from Xbar_2 and Ybar_2, with the same offsets
                ' and signs as above.
                Ybar = Ybar_2 - SOnguyen(SOnguyen(YY1.Text) * TiLe) - SOnguyen(DG1.Rows(0).Cells(2).Value * TiLe)
                Veduongtron(Color.Magenta, 2, Xbar, Ybar, bk) 'Vẽ hình tròn đánh dấu BL hàng 1
                Tenbulong(Color.Magenta, 2, Xbar, Ybar, (1), TiLe) 'Vẽ vòng tròn đánh dấu vị trí bulong và chú thích số trong vòng tròn 
                'BL khác
                For i As Integer = 1 To DG1.RowCount - 2
                    Xbar = Xbar_2 + SOnguyen(SOnguyen(XX1.Text) * TiLe) + SOnguyen(DG1.Rows(i).Cells(1).Value * TiLe)
                    Ybar = Ybar_2 - SOnguyen(SOnguyen(YY1.Text) * TiLe) - SOnguyen(DG1.Rows(i).Cells(2).Value * TiLe)
                    Veduongtron(Color.Magenta, 2, Xbar, Ybar, bk) 'Vẽ hình tròn đánh dấu vị trí bulong
                    Tenbulong(Color.Magenta, 2, Xbar, Ybar, (i + 1), TiLe) 'Vẽ vòng tròn đánh dấu vị trí bulong và chú thích số trong vòng tròn 
                Next i
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets RM from the Banma text through one of two tables, chosen by whether LoaiBL reads "Thô".
    ''' Both tables give 4350 for CCT34, and any other Banma text leaves RM unchanged.
    ''' </summary>
    Sub XDREM()
        If LoaiBL.Text = "Thô" Then
            Select Case Banma.Text
                Case "CCT34"
                    RM.Text = 4350
                Case "CCT38"
                    RM.Text = 4650
                Case "CCT42"
                    RM.Text = 5400
            End Select
        Else
            Select Case Banma.Text
                Case "CCT34"
                    RM.Text = 4350
                Case "CCT38"
                    RM.Text = 5150
                Case "CCT42"
                    RM.Text = 6000
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Renumbers column 0 as 1, 2, 3 and redraws. Writing a cell raises this event again; the
    ''' Equals test skips rows already numbered, so the nested call writes nothing and the recursion
    ''' stops. Only an Integer equal to i + 1 passes that test, so a number held as text is
    ''' rewritten.
    ''' </summary>
    Private Sub DG1_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellValueChanged
        Try
            For i As Integer = 0 To DG1.RowCount - 2
                If Not Equals(DG1.Rows(i).Cells(0).Value, i + 1) Then DG1.Rows(i).Cells(0).Value = i + 1
            Next

            Call Dohoa()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Looks up RC and RK for the chosen text, then computes NK = athbl × RK / 100 and NC = abl ×
    ''' RC / 100, rounded to three places. "4.6" with DKBL "20" gives 2.45 × 1750 / 100 = 42.875 and
    ''' 3.14 × 1500 / 100 = 47.1. The Try absorbs the failed conversion while abl or athbl is still
    ''' empty.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cuongdoBL.SelectedIndexChanged
        Select Case cuongdoBL.Text
            Case "4.6"
                RC.Text = 1500
                RK.Text = 1750
            Case "4.8"
                RC.Text = 1600
                RK.Text = 1600
            Case "5.6"
                RC.Text = 1900
                RK.Text = 2100
            Case "5.8"
                RC.Text = 2000
                RK.Text = 2000
            Case "6.6"
                RC.Text = 2300
                RK.Text = 2500
            Case "8.8"
                RC.Text = 3200
                RK.Text = 4000
            Case "10.9"
                RC.Text = 4000
                RK.Text = 5000
        End Select
        Try
            NK.Text = Math.Round(athbl.Text * RK.Text / 100, 3)
            NC.Text = Math.Round(abl.Text * RC.Text / 100, 3)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills abl and athbl for the chosen DKBL text and repeats the same NK and NC formulas, so
    ''' whichever combo changes last, both values match the current pair.
    ''' </summary>
    Private Sub DKBL_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DKBL.SelectedIndexChanged
        Select Case DKBL.Text
            Case "16"
                abl.Text = 2.01 'cm2 --> mm2 * 100
                athbl.Text = 1.57 'cm2
            Case "18"
                abl.Text = 2.54
                athbl.Text = 1.92
            Case "20"
                abl.Text = 3.14
                athbl.Text = 2.45
            Case "22"
                abl.Text = 3.8
                athbl.Text = 3.03
            Case "24"
                abl.Text = 4.52
                athbl.Text = 3.52
            Case "27"
                abl.Text = 5.72
                athbl.Text = 4.59
            Case "30"
                abl.Text = 7.06
                athbl.Text = 5.6
            Case "36"
                abl.Text = 10.2
                athbl.Text = 8.2
            Case "42"
                abl.Text = 13.8
                athbl.Text = 11.3
            Case "48"
                abl.Text = 18.1
                athbl.Text = 14.8
            Case "56"
                abl.Text = 24.6
                athbl.Text = 20.5
            Case "64"
                abl.Text = 32.2
                athbl.Text = 26.9
            Case "72"
                abl.Text = 40.7
                athbl.Text = 34.7
            Case "80"
                abl.Text = 50.3
                athbl.Text = 43.5
            Case "90"
                abl.Text = 63.6
                athbl.Text = 56
            Case "100"
                abl.Text = 78.5
                athbl.Text = 70.2
        End Select
        Try
            NK.Text = Math.Round(athbl.Text * RK.Text / 100, 3)
            NC.Text = Math.Round(abl.Text * RC.Text / 100, 3)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Either combo change reruns XDREM, since RM depends on both LoaiBL and Banma.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LoaiBL.SelectedIndexChanged
        Try
            Call XDREM()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Banma_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Banma.SelectedIndexChanged
        Try
            Call XDREM()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks before every close; answering No sets e.Cancel, which keeps the form open.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim response As Integer
        response = MsgBox(" Bạn thực sự muốn thoát !!! ", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "BELVATRO-Bulong| Tính toán bulong")
        If response = MsgBoxResult.No Then
            e.Cancel = True
        Else

        End If
    End Sub

    ''' <summary>
    ''' Setting each SelectedIndex raises the handlers above, which fills RM, RC, RK, abl, athbl, NK
    ''' and NC at start. The order matters: cuongdoBL fires while abl is empty, so its NK and NC
    ''' step fails quietly, and DKBL then computes them. Likewise, XDREM first runs with no Banma
    ''' text and only sets RM once Banma is set.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoaiBL.SelectedIndex = 1
        cuongdoBL.SelectedIndex = 4
        DKBL.SelectedIndex = 1
        Banma.SelectedIndex = 0


    End Sub


    ''' <summary>
    ''' Splits NN evenly over the bolts and adds a share of MXX in proportion to y / Σy² and of MYY
    ''' in proportion to x / Σx², both taken about the coordinate origin. It writes one DG2 row per
    ''' bolt and keeps the largest result.
    ''' </summary>
    Sub TinhBLkeo()
        DG2.Rows.Clear()
        Dim Ntb, Nmax, Khoangcachx, Khoangcachy, Ix, Iy, X, Y As Double
        ' Ntb is rounded before use: NN 20 over 3 bolts gives 6.67.
        Ntb = Math.Round(CDbl(NN.Text) / (DG1.RowCount - 1), 2)
        Ix = 0
        Iy = 0
        For i As Integer = 0 To DG1.RowCount - 2
            Ix += Math.Pow(DG1.Rows(i).Cells(1).Value, 2) 'Mat do kiem tra theo phuong x
            Iy += Math.Pow(DG1.Rows(i).Cells(2).Value, 2) 'Mat do kiem tra theo phuong y
        Next
        For i As Integer = 0 To DG1.RowCount - 2
            X = DG1.Rows(i).Cells(1).Value
            Y = DG1.Rows(i).Cells(2).Value
            ' A zero sum of squares means every coordinate on that axis is 0, so that moment adds
            ' nothing rather than dividing by zero.
            If Iy = 0 Then
                Khoangcachx = 0
            Else
                Khoangcachx = Math.Round(CDbl(MXX.Text) / Iy * DG1.Rows(i).Cells(2).Value * 1000, 2) 'Dor dong1 luc do tru dong ngang
            End If
            If Ix = 0 Then
                Khoangcachy = 0
            Else
                Khoangcachy = Math.Round(CDbl(MYY.Text) / Ix * DG1.Rows(i).Cells(1).Value * 1000, 2) 'Dor dong1 luc do tru dong ngang
            End If
            ' For the last column, two bolts at y = ±100 and x = 0 with NN 20 and MXX 10 give Ntb
            ' 10, Iy 20000 and 10 / 20000 × 100 × 1000 = 50. That makes -10 + 50 = 40 for one bolt
            ' and -10 - 50 = -60 for the other.
            DG2.Rows.Add(i + 1, X, Y, Ntb, Khoangcachx, Khoangcachy, -Ntb + Khoangcachx + Khoangcachy)

        Next
        ''''' Tính Nmax
        Nmax = 0
        ' Nmax starts at 0, so only positive results can raise it; the loop bound mirrors the one
        ' used for DG1.
        For i As Integer = 0 To DG2.RowCount - 2
            If Nmax < CDbl(DG2.Rows(i).Cells(6).Value) Then
                Nmax = DG2.Rows(i).Cells(6).Value
            End If
        Next
        ' The local Nmax shadows the control of the same name, which is why the control is reached
        ' through Me.
        Me.Nmax.Text = Nmax
        NKCheck.Text = NK.Text
        ' NK.Text is converted to a number for the comparison; HSAT1 is NK / Nmax, so 80 against
        ' 40 shows 2 in green.
        If Nmax < NK.Text Then
            SS1.Text = "≤"
            SS1.ForeColor = Color.Green
            HSAT1.Text = Math.Round(NK.Text / Nmax, 2)
            HSAT1.ForeColor = Color.Green
        Else
            SS1.Text = ">"
            SS1.ForeColor = Color.Red
            HSAT1.Text = Math.Round(NK.Text / Nmax, 2)
            HSAT1.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Shares QX and QY evenly, then adds the part of MZZ that each bolt takes about the group's
    ''' centroid. DG4 holds the lever arms and their squares, and DG3 holds the force components and
    ''' their resultant.
    ''' </summary>
    Sub TinhBLcat()
        DG3.Rows.Clear()
        DG4.Rows.Clear()
        Dim n, Qxi, Qyi, Xc, Yc, Lx, Ly, Ip, QxM, QyM, Qmax As Double
        ' n counts the bolts as RowCount - 1, matching the loop bounds.
        n = DG1.RowCount - 1
        Qxi = Math.Round(CDbl(QX.Text) / n, 2)
        Qyi = Math.Round(CDbl(QY.Text) / n, 2)
        ' Lxi and Lyi are measured from the centre of the bolt group.
        Xc = 0
        Yc = 0
        For i As Integer = 0 To DG1.RowCount - 2
            Xc += DG1.Rows(i).Cells(1).Value / n
            Yc += DG1.Rows(i).Cells(2).Value / n
        Next
        Ip = 0
        For i As Integer = 0 To DG1.RowCount - 2
            Lx = DG1.Rows(i).Cells(1).Value - Xc
            Ly = DG1.Rows(i).Cells(2).Value - Yc
            Ip += Lx * Lx + Ly * Ly
            DG4.Rows.Add(i + 1, DG1.Rows(i).Cells(1).Value, DG1.Rows(i).Cells(2).Value, Lx, Lx * Lx, Ly, Ly * Ly)
        Next
        For i As Integer = 0 To DG1.RowCount - 2
            ' Lx and Ly are read back from DG4, so DG4 must have been cleared and refilled in
            ' DG1's row order just above.
            Lx = DG4.Rows(i).Cells(3).Value
            Ly = DG4.Rows(i).Cells(5).Value
            ' MZZ turns every bolt about the centre, shared by Lxi² + Lyi²: two bolts at x = ±100
            ' with MZZ = 10 give 10 / 20000 × 100 × 1000 = 50 across the line of bolts.
            If Ip = 0 Then
                QxM = 0
                QyM = 0
            Else
                ' The moment part follows (-Ly, Lx), a quarter turn from the lever arm, so it acts
                ' perpendicular to the line from the centroid.
                QxM = Math.Round(-CDbl(MZZ.Text) / Ip * Ly * 1000, 2)
                QyM = Math.Round(CDbl(MZZ.Text) / Ip * Lx * 1000, 2)
            End If
            ' The resultant adds the shares before squaring: Qxi 5, QxM -1, Qyi 0 and QyM 3 give
            ' √(4² + 3²) = 5.
            DG3.Rows.Add(i + 1, DG1.Rows(i).Cells(1).Value, DG1.Rows(i).Cells(2).Value, Qxi, Qyi, QxM, QyM, Math.Round(Math.Sqrt((Qxi + QxM) ^ 2 + (Qyi + QyM) ^ 2), 2))
        Next
        ''''' Tính Qmax
        Qmax = 0
        For i As Integer = 0 To DG3.RowCount - 2
            If Qmax < CDbl(DG3.Rows(i).Cells(7).Value) Then
                Qmax = DG3.Rows(i).Cells(7).Value
            End If
        Next
        ' Bearing of a bolt on the plate, the same in x and y: d (mm) × t (mm) × Rem (daN/cm2)
        ' / 10000 in kN. The bolt's capacity is the smaller of bearing and shear [Nc].
        NBLX.Text = Math.Round(DKBL.Text * BM1.Text * RM.Text / 10000, 3)
        NBLY.Text = NBLX.Text
        Qcheck.Text = Math.Min(CDbl(NC.Text), CDbl(NBLX.Text))
        Me.Qmax.Text = Qmax
        ' Same pass/fail display as the tension check, with HSAT2 = Qcheck / Qmax.
        If Qmax < Qcheck.Text Then
            SS2.Text = "≤"
            SS2.ForeColor = Color.Green
            HSAT2.Text = Math.Round(Qcheck.Text / Qmax, 2)
            HSAT2.ForeColor = Color.Green
        Else
            SS2.Text = ">"
            SS2.ForeColor = Color.Red
            HSAT2.Text = Math.Round(Qcheck.Text / Qmax, 2)
            HSAT2.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves FileName empty, which returns before any file is written. Any
    ''' exception from the export shows the one generic message.
    ''' </summary>
    Sub Exel_Click()
        Try
            Dim saveFile As New SaveFileDialog
            saveFile.Filter = "Bolts (*.xls)|*.xls| All Files|*.*"
            saveFile.ShowDialog()
            Dim filename As String = saveFile.FileName
            If filename = "" Then
                Return
            End If
            XuatExcel(filename)
            MsgBox("Đã xuất xong dữ liệu !", vbInformation, "BELVATRO-Bulong")
            ' Opens the saved workbook by handing its path to explorer.exe.
            Process.Start("explorer.exe", filename)
        Catch ex As Exception
            MsgBox("Vui lòng kiểm tra lại !", vbInformation, "BELVATRO-Bulong")
        End Try
    End Sub

    ' Copies the template to strFileSaveAs and writes the inputs and both checks into the copy.
    Sub XuatExcel(strFileSaveAs As String)
        ' The template is copied over any existing file of that name, and the copy is then opened
        ' and edited in place.
        IO.File.Copy("C:\BELVATRO-Soft\EXEL\Bulong.xls", strFileSaveAs, True)
        Dim cifile As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is switched to en-US for the Excel calls and set back at the end.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        ' Excel is reached through late-bound COM, so it must be installed, and every member call
        ' is resolved at run time.
        Dim objApp As Object = CreateObject("Excel.Application")
        Dim objBook As Object = objApp.Workbooks.Open(strFileSaveAs)
        Dim objSheet As Object = objBook.Worksheets(1)

        'INPUT INFOR and results: column D from row 3, in the order of the template's labels
        Dim o() As Object = {LoaiBL.Text, cuongdoBL.Text, DKBL.Text, Banma.Text, BM1.Text, RM.Text, RC.Text, RK.Text, abl.Text, athbl.Text, NK.Text, NC.Text,
                             NN.Text, MXX.Text, MYY.Text, MZZ.Text, QX.Text, QY.Text, XX1.Text, XX2.Text, YY1.Text, YY2.Text,
                             Nmax.Text, SS1.Text, NKCheck.Text, HSAT1.Text, Qmax.Text, SS2.Text, Qcheck.Text, HSAT2.Text, NBLX.Text, NBLY.Text}
        ' The 32 values land in D3 to D34. Their order must match the template's labels, so
        ' inserting one shifts every later cell.
        For i As Integer = 0 To o.Length - 1
            objSheet.Range("D" & 3 + i).Value = o(i)
        Next
        ' Bolt tables from row 37: DG2 (tension) in columns B to H, DG3 (shear) in columns J to Q
        For i As Integer = 0 To DG2.RowCount - 2
            For j As Integer = 0 To 6
                ' Cells takes row and column numbers, so column 2 is B and column 10 is J; row i
                ' of each grid goes to sheet row 37 + i.
                objSheet.Cells(37 + i, 2 + j).Value = DG2.Rows(i).Cells(j).Value
            Next
        Next
        For i As Integer = 0 To DG3.RowCount - 2
            For j As Integer = 0 To 7
                objSheet.Cells(37 + i, 10 + j).Value = DG3.Rows(i).Cells(j).Value
            Next
        Next

        ' Save writes into the copied file before Close, and Quit asks the Excel instance to exit.
        objBook.Save()
        objBook.Close()
        objApp.Quit()
        Threading.Thread.CurrentThread.CurrentCulture = cifile
    End Sub
End Class
