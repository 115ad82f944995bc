' Computes a structure coefficient by two-way interpolation in the DGTuongquan table, fills the
' static and dynamic area columns of DGPHIY, and writes their ratio to phiy1. TinhWindloaddong
' then reads phiy1 and dongluc to fill the dynamic load column of DGGD for the chosen direction,
' so HSKKG must run first. GtriH, GTTBX and GTTBY are form-level fields shared between these
' steps. The two export routines copy a workbook template to a user-chosen path and fill a header
' block and one sheet row per grid row through late-bound Excel automation.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The coefficient is taken from DGTuongquan only when DangDD's text ends in "1"; any other
    ''' text gives 1. Row 0 of DGTuongquan holds the height values across columns, and column 0
    ''' holds the width values down the rows.
    ''' </summary>
    Public Sub HSKKG()
        'Tính phần hệ số kẽ kết cấu
        Dim HSK As Double
        'Tính toán các thành phần trung gian
        Dim Y1 As Double = 0
        Dim X1 As Double = 0
        ' GtriH becomes the sum of column 1, not an average, and is used as the height key for the
        ' table lookup.
        GtriH = 0
        '-------------Tính Giá trị trung bình GTTBY,GTTBX Và GtriH---------------
        If Microsoft.VisualBasic.Right(DangDD.Text, 1) = "1" Then
            ' The loop stops at RowCount - 2 and the averages divide by RowCount - 1, so the
            ' grid's last row is left out of both. With one row the division is 0/0, which gives
            ' NaN for Double.
            For i = 0 To DG_Start.RowCount - 2
                Y1 = Y1 + CDbl(DG_Start.Rows(i).Cells(2).Value)
                X1 = X1 + CDbl(DG_Start.Rows(i).Cells(3).Value)
                GtriH = GtriH + CDbl(DG_Start.Rows(i).Cells(1).Value)
            Next
            ' Example: two data rows with X values 10 and 14 give RowCount 3 and GTTBX = 24 / 2 =
            ' 12.
            GTTBY = Math.Round(Y1 / (DG_Start.RowCount - 1), 2)
            GTTBX = Math.Round(X1 / (DG_Start.RowCount - 1), 2)
            '--------------Tính hệ số khí động KKG---------------------------
            If Phuong.Text = "Phương X" Then
                For j = 0 To 6
                    ' A product ≤ 0 means GtriH lies between two neighbouring header values, ends
                    ' included. For headers 10 and 20 and GtriH 15, it is 5 × -5 = -25. The first
                    ' matching pair wins, and columns 0 to 7 are read.
                    If (GtriH - CDbl(DGTuongquan.Rows(0).Cells(j).Value)) * (GtriH - CDbl(DGTuongquan.Rows(0).Cells(j + 1).Value)) <= 0 Then
                        For i = 0 To 6
                            ' This is the same bracket test applied down column 0, rows 0 to 7,
                            ' using the mean width.
                            If (GTTBX - CDbl(DGTuongquan.Rows(i).Cells(0).Value)) * (GTTBX - CDbl(DGTuongquan.Rows(i + 1).Cells(0).Value)) <= 0 Then
                                'Dòng trên
                                Dim z1 As Double = CDbl(DGTuongquan.Rows(0).Cells(j).Value)
                                Dim z2 As Double = CDbl(DGTuongquan.Rows(0).Cells(j + 1).Value)
                                Dim x1_a As Double = CDbl(DGTuongquan.Rows(i).Cells(0).Value)
                                Dim x2_a As Double = CDbl(DGTuongquan.Rows(i + 1).Cells(0).Value)
                                'Giá trị hệ số 1
                                Dim a11 As Double = CDbl(DGTuongquan.Rows(i).Cells(j).Value)
                                Dim a12 As Double = CDbl(DGTuongquan.Rows(i).Cells(j + 1).Value)
                                Dim a21 As Double = CDbl(DGTuongquan.Rows(i + 1).Cells(j).Value)
                                Dim a22 As Double = CDbl(DGTuongquan.Rows(i + 1).Cells(j + 1).Value)
                                'giá trị a1 và a2
                                Dim a1 As Double = a11 - (a11 - a12) / (z2 - z1) * (GtriH - z1)
                                Dim a2 As Double = a21 - (a21 - a22) / (z2 - z1) * (GtriH - z1)
                                HSK = Math.Round(a1 - (a1 - a2) / (x2_a - x1_a) * (GTTBX - x1_a), 3)
                                Exit For
                            End If
                        Next
                        ' The outer loop ends once a height bracket is found, even if no width
                        ' bracket matched, so HSK can stay 0.
                        Exit For
                    End If
                Next
            Else
                ' Any Phuong text other than "Phương X" takes this branch, which keys the table on
                ' GTTBY.
                For j = 0 To 6
                    If (GtriH - CDbl(DGTuongquan.Rows(0).Cells(j).Value)) * (GtriH - CDbl(DGTuongquan.Rows(0).Cells(j + 1).Value)) <= 0 Then
                        For i = 0 To 6
                            If (GTTBY - CDbl(DGTuongquan.Rows(i).Cells(0).Value)) * (GTTBY - CDbl(DGTuongquan.Rows(i + 1).Cells(0).Value)) <= 0 Then
                                'Dòng trên
                                Dim z1 As Double = CDbl(DGTuongquan.Rows(0).Cells(j).Value)
                                Dim z2 As Double = CDbl(DGTuongquan.Rows(0).Cells(j + 1).Value)
                                Dim x1_a As Double = CDbl(DGTuongquan.Rows(i).Cells(0).Value)
                                Dim x2_a As Double = CDbl(DGTuongquan.Rows(i + 1).Cells(0).Value)
                                'Giá trị hệ số 1
                                Dim a11 As Double = CDbl(DGTuongquan.Rows(i).Cells(j).Value)
                                Dim a12 As Double = CDbl(DGTuongquan.Rows(i).Cells(j + 1).Value)
                                Dim a21 As Double = CDbl(DGTuongquan.Rows(i + 1).Cells(j).Value)
                                Dim a22 As Double = CDbl(DGTuongquan.Rows(i + 1).Cells(j + 1).Value)
                                'giá trị a1 và a2
                                Dim a1 As Double = a11 - (a11 - a12) / (z2 - z1) * (GtriH - z1)
                                Dim a2 As Double = a21 - (a21 - a22) / (z2 - z1) * (GtriH - z1)
                                HSK = Math.Round(a1 - (a1 - a2) / (x2_a - x1_a) * (GTTBY - x1_a), 3)
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            End If
        Else
            ' On this path GtriH stays 0 and GTTBX and GTTBY keep their earlier values.
            HSK = 1
        End If
        ' A height or mean width outside the table leaves HSK at 0, and the loads below come out 0.
        If HSK = 0 Then MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")

        ' Ghi giá trị hệ số KẾT CẤU.
        For i = 0 To DGPHIY.RowCount - 1
            ' Columns 6 and 7 are HSK × column 3 × column 4 or 5. Columns 8 and 9 scale these by
            ' DGGD's columns 6 and 7 at the same row index, so DGGD needs at least as many rows as
            ' DGPHIY. Example: HSK 1.18, 2 and 3 give 7.08.
            DGPHIY.Rows(i).Cells(2).Value = HSK
            'TÍNH DIỆN TÍCH DIỆN TÍCH CHỊU LỰC PHẦN GIÓ TĨNH
            DGPHIY.Rows(i).Cells(6).Value = Math.Round(HSK * DGPHIY.Rows(i).Cells(3).Value * DGPHIY.Rows(i).Cells(4).Value, 3)
            DGPHIY.Rows(i).Cells(7).Value = Math.Round(HSK * DGPHIY.Rows(i).Cells(3).Value * DGPHIY.Rows(i).Cells(5).Value, 3)
            'TÍNH PHẦN DIỆN TÍCH CHỊU LỰC CỦA GIÓ ĐỘNG 
            DGPHIY.Rows(i).Cells(8).Value = Math.Round(DGPHIY.Rows(i).Cells(6).Value * DGGD.Rows(i).Cells(6).Value, 3)
            DGPHIY.Rows(i).Cells(9).Value = Math.Round(DGPHIY.Rows(i).Cells(7).Value * DGGD.Rows(i).Cells(7).Value, 3)
        Next
        'Tính giá trị phi y1
        Dim ply, mangkh As Double
        ply = 0
        mangkh = 0
        ' This loop includes the last row. phiy1 is overwritten on each pass, so it ends as sum of
        ' DGPHIY column 8 (or 9) divided by sum of DGGD column 8 (or 9). Example: 7.08 + 3 over 4
        ' + 6 gives 1.01. A zero denominator sum gives NaN or Infinity.
        For i = 0 To DGPHIY.RowCount - 1
            If Phuong.Text = "Phương X" Then
                ply = ply + DGGD.Rows(i).Cells(8).Value
                mangkh = mangkh + DGPHIY.Rows(i).Cells(8).Value
                phiy1.Text = Math.Round((mangkh / ply), 2)
            Else
                ply = ply + DGGD.Rows(i).Cells(9).Value
                mangkh = mangkh + DGPHIY.Rows(i).Cells(9).Value
                phiy1.Text = Math.Round((mangkh / ply), 2)
            End If
        Next
    End Sub

    ''' <summary>
    ''' phiy1 and dongluc text are converted to numbers implicitly here. Example: column 4 = 2,
    ''' column 6 = 1.5, phiy1 1.01, dongluc 1.2 give 3.636, rounded to 3.64. The other direction's
    ''' column is set to 0, so only one column carries load.
    ''' </summary>
    Public Sub TinhWindloaddong()
        'BẮT ĐẦU TÍNH TOÁN GIÓ ĐỘNG 
        For i = 0 To DGGD.RowCount - 2
            If Phuong.Text = "Phương X" Then
                DGGD.Rows(i).Cells(10).Value = Math.Round(DGGD.Rows(i).Cells(4).Value * DGGD.Rows(i).Cells(6).Value * phiy1.Text * dongluc.Text, 2)
                DGGD.Rows(i).Cells(11).Value = 0
            Else
                DGGD.Rows(i).Cells(11).Value = Math.Round(DGGD.Rows(i).Cells(4).Value * DGGD.Rows(i).Cells(7).Value * phiy1.Text * dongluc.Text, 2)
                DGGD.Rows(i).Cells(10).Value = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' The dialog is shown modally, so the form waits until it closes.
    ''' </summary>
    Private Sub ThôngTinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThôngTinToolStripMenuItem.Click
        Dim frmtg As New Frm_Tacgia
        frmtg.ShowDialog()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub OpenmdbToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenmdbToolStripMenuItem.Click
        Del_all()
        import974()
        TIML()
        TTdaodong()
    End Sub
    ''' <summary>
    ''' The template is copied first and only the copy is opened and written. Any exception,
    ''' including a missing template, reaches the outer Catch and its message box.
    ''' </summary>
    Public Sub ExportGT1()
        Try
            Dim wb As Object
            Dim ws As Object
            Dim dg As Integer
            Dim filnameout As String
            Dim dem, duongdan As String
            'Mở File d·
            duongdan = "C:\BELVATRO-Soft\EXEL\Gio_tinh.xls"
            Dim df As New SaveFileDialog
            df.Filter = "Winload (*.xls)|*.xls| All Files|*.*"
            df.ShowDialog()
            dem = df.FileName
            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, and the
            ' routine leaves before any file is touched.
            If dem = "" Then Exit Sub
            filnameout = dem
            ' Passing True overwrites a file already at the chosen path.
            File.Copy(duongdan, filnameout, True)
            '---------------------------------------------------
            Dim culture = System.Threading.Thread.CurrentThread.CurrentCulture
            ' The culture stays en-US until the export ends. The Text / 100 conversion below is
            ' also parsed under en-US.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Dim objXL As Object = CreateObject("Excel.Application")
            Try
            wb = objXL.Workbooks.Open(filnameout)
            ws = wb.Worksheets(1)
            '--------------------------------------Điền giá trị---------------------------------
            Funcition_Wind.Set_Range_Value(ws, "F", 10, ComboBox1.Text)
            Funcition_Wind.Set_Range_Value(ws, "F", 11, ComboBox2.Text)
            Funcition_Wind.Set_Range_Value(ws, "F", 12, vunggio.Text)
            Funcition_Wind.Set_Range_Value(ws, "F", 13, Diahinh.Text)
            Funcition_Wind.Set_Range_Value(ws, "F", 14, Goctoado.Text)
            ' A text of 95 writes 0.95.
            Funcition_Wind.Set_Range_Value(ws, "F", 15, aplucgio.Text / 100)
            'BẮT ĐẦU NHẬP TẢI TRỌNG GIÓ 
            For i = 0 To DG3.RowCount - 2
                'Cột 1
                Funcition_Wind.Set_Range_Value(ws, "B", 27 + i, DG3.Rows(i).Cells(0).Value)
                Funcition_Wind.Set_Range_Value(ws, "C", 27 + i, DG3.Rows(i).Cells(1).Value)
                Funcition_Wind.Set_Range_Value(ws, "E", 27 + i, DG3.Rows(i).Cells(2).Value)
                Funcition_Wind.Set_Range_Value(ws, "F", 27 + i, DG3.Rows(i).Cells(3).Value)
                Funcition_Wind.Set_Range_Value(ws, "G", 27 + i, DG3.Rows(i).Cells(4).Value)
                Funcition_Wind.Set_Range_Value(ws, "H", 27 + i, DG3.Rows(i).Cells(5).Value)
                Funcition_Wind.Set_Range_Value(ws, "I", 27 + i, DG3.Rows(i).Cells(6).Value)
                ' After the loop, dg is the last sheet row written, e.g. three rows give 29. Rows
                ' from dg + 1 up to 79 are then passed to Delete_Row.
                dg = i + 27
            Next
            Funcition_Wind.Delete_Row(ws, dg + 1, 79)
            '----------------------------------------------------------------------------
            wb.Save()
            wb.Close()
            wb = Nothing
            Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = culture
            If wb IsNot Nothing Then wb.Close(False)
            objXL.Quit()
            End Try
            MsgBox(" Đã xuất xong dữ liệu !", MsgBoxStyle.Information, "BELVATRO-Winload")
            ' Explorer is started with the output path as its argument.
            System.Diagnostics.Process.Start("explorer.exe", filnameout)
        Catch ex As Exception
            MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")
        End Try
    End Sub
    ''' <summary>
    ''' Works like ExportGT1 with another template. The header values go to column G, except row 14
    ''' in F, and the eleven DG2 columns go to B through L from row 27.
    ''' </summary>
    Public Sub ExportGT2()
        Try
            Dim wb As Object
            Dim ws As Object
            Dim dg As Integer
            Dim filnameout As String
            Dim dem, duongdan As String
            'Mở File d·
            duongdan = "C:\BELVATRO-Soft\EXEL\Gio_tinh _diaphragm.xls"
            Dim df As New SaveFileDialog
            df.Filter = "Winload (*.xls)|*.xls| All Files|*.*"
            df.ShowDialog()
            dem = df.FileName
            If dem = "" Then Exit Sub
            filnameout = dem
            File.Copy(duongdan, filnameout, True)
            '---------------------------------------------------
            Dim culture = System.Threading.Thread.CurrentThread.CurrentCulture
            ' The culture stays en-US until Finally, so the Text / 100 conversion below is parsed
            ' under en-US too.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Dim objXL As Object = CreateObject("Excel.Application")
            Try
            wb = objXL.Workbooks.Open(filnameout)
            ws = wb.Worksheets(1)
            '--------------------------------------Điền giá trị---------------------------------
            Funcition_Wind.Set_Range_Value(ws, "G", 10, ComboBox1.Text)
            Funcition_Wind.Set_Range_Value(ws, "G", 11, ComboBox2.Text)
            Funcition_Wind.Set_Range_Value(ws, "G", 12, vunggio.Text)
            Funcition_Wind.Set_Range_Value(ws, "G", 13, Diahinh.Text)
            Funcition_Wind.Set_Range_Value(ws, "F", 14, Goctoado.Text)
            Funcition_Wind.Set_Range_Value(ws, "G", 15, aplucgio.Text / 100)
            'BẮT ĐẦU NHẬP TẢI TRỌNG GIÓ 

            For i = 0 To DG2.RowCount - 2
                'Cột 1
                Funcition_Wind.Set_Range_Value(ws, "B", 27 + i, DG2.Rows(i).Cells(0).Value)
                Funcition_Wind.Set_Range_Value(ws, "C", 27 + i, DG2.Rows(i).Cells(1).Value)
                Funcition_Wind.Set_Range_Value(ws, "D", 27 + i, DG2.Rows(i).Cells(2).Value)
                Funcition_Wind.Set_Range_Value(ws, "E", 27 + i, DG2.Rows(i).Cells(3).Value)
                Funcition_Wind.Set_Range_Value(ws, "F", 27 + i, DG2.Rows(i).Cells(4).Value)
                Funcition_Wind.Set_Range_Value(ws, "G", 27 + i, DG2.Rows(i).Cells(5).Value)
                Funcition_Wind.Set_Range_Value(ws, "H", 27 + i, DG2.Rows(i).Cells(6).Value)
                Funcition_Wind.Set_Range_Value(ws, "I", 27 + i, DG2.Rows(i).Cells(7).Value)
                Funcition_Wind.Set_Range_Value(ws, "J", 27 + i, DG2.Rows(i).Cells(8).Value)
                Funcition_Wind.Set_Range_Value(ws, "K", 27 + i, DG2.Rows(i).Cells(9).Value)
                Funcition_Wind.Set_Range_Value(ws, "L", 27 + i, DG2.Rows(i).Cells(10).Value)
                dg = i + 27
            Next
            Funcition_Wind.Delete_Row(ws, dg + 1, 79)
            '----------------------------------------------------------------------------
            wb.Save()
            wb.Close()
            wb = Nothing
            Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = culture
            If wb IsNot Nothing Then wb.Close(False)
            objXL.Quit()
            End Try
            MsgBox(" Đã xuất xong dữ liệu !", MsgBoxStyle.Information, "BELVATRO-Winload")
            System.Diagnostics.Process.Start("explorer.exe", filnameout)
        Catch ex As Exception
            MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")
        End Try
    End Sub
End Class
