''' <summary>
''' Saves one of two settings, depending on the selected tab of TabControl1. On the first tab,
''' Button1 writes each grid row of DGV_LAYER as three "$"-separated cells to Autocad_Layer.txt
''' under C:\BELVATRO-Soft\. Setlayerhienhanh then copies rows 0 to 10 into the La_ variables, using
''' a fixed default for any row it cannot read. On any other tab, Button1 rewrites BELVATRO-soft.lsp
''' so that each line naming a known BELVATRO command becomes a LISP defun whose command name comes
''' from the matching text box. Button2 only hides the form and keeps its state, while a Button1
''' layer save ends with Close.
''' </summary>
Public Class Frm_Layer

    ''' <summary>
    ''' Load does nothing, so this class never fills the grid or the text boxes from
    ''' Autocad_Layer.txt or from the LISP file.
    ''' </summary>
    Private Sub Frm_Layer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Hide keeps the form instance with its grid and text box contents, so it can be shown
        ' again unchanged; nothing is saved.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The branch depends only on whether tab 0 is selected, and every other tab index takes the
    ''' LISP branch. Each branch catches its own errors and reports them in a message box.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        'kiem tra
        If Me.TabControl1.SelectedIndex = 0 Then
            Try
                ' The text is built row by row, and each row ends with vbNewLine, so the written
                ' text ends with a line break.
                Dim string_karout As String = ""
                ' The loop stops at RowCount - 2, so the grid's last row is never written. With 12
                ' rows, rows 0 to 10 are saved, which are the same 11 rows Setlayerhienhanh reads.
                ' With one row or none, the body does not run and an empty string is written.
                For dem As Integer = 0 To Me.DGV_LAYER.RowCount - 2
                    ' Each line joins columns 0, 1 and 2 with "$", so cells A, B and 7 give A$B$7.
                    ' An empty cell adds nothing between the separators, and a "$" typed into a
                    ' cell is written as is, which shifts the fields of that line.
                    string_karout = string_karout & Me.DGV_LAYER.Rows(dem).Cells(0).Value & "$" & Me.DGV_LAYER.Rows(dem).Cells(1).Value & "$" & Me.DGV_LAYER.Rows(dem).Cells(2).Value & vbNewLine
                Next
                ' GhiFile takes the file name first, then the folder, then the text.
                Sercurity.GhiFile("Autocad_Layer.txt", "C:\BELVATRO-Soft\", string_karout)
                MsgBox("Lưu thành công file Layer !", vbInformation, "BELVATRO-Soft")
                ' This runs only after the write and the message succeed; if GhiFile throws, the
                ' catch skips it and the La_ variables keep their earlier values.
                Call Setlayerhienhanh()
            Catch ex As Exception
                MsgBox("Có lỗi xảy ra, vui lòng kiểm tra lại !", vbInformation, "BELVATRO-Soft")
            End Try
            ' Close sits after the Try block, so the form closes after a failed save as well as a
            ' successful one, unlike Button2, which only hides it.
            Me.Close()
        Else
            Try
                ' The whole file is read into an array with one element per line, without line
                ' endings; if the file is missing, ReadAllLines throws and the catch below handles
                ' it.
                Dim MauLspMoi() As String = System.IO.File.ReadAllLines("C:\BELVATRO-Soft\BELVATRO-soft.lsp") ' Đọc file Lsp
                ' Each loop below scans every line and replaces any line holding its quoted
                ' command name with a one-line defun, so every matching line is replaced and
                ' anything else on it is lost. For example, with VCC holding CC, a line containing
                ' "BELVATRO-VECOCOT" becomes (defun c:CC() (command "BELVATRO-VECOCOT")).
                For I = 0 To UBound(MauLspMoi)
                    ' The search includes the surrounding quotes, so "BELVATRO-SUATHEP" does not
                    ' also match "BELVATRO-SUATHEPTHANH" or "BELVATRO-SUATHEPHINH". Binary compare
                    ' makes the match case-sensitive. InStr returns 0 when there is no match and a
                    ' 1-based position otherwise.
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VECOCOT""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        ' The text box value goes in unchanged as the LISP function name after c:,
                        ' so whatever is typed there appears in the defun exactly as typed.
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VCC.Text & "() (command ""BELVATRO-VECOCOT""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                ' The order of the loops does not matter: a replaced line holds only its own
                ' quoted name, and no quoted name is a substring of another, so a later loop
                ' cannot match a line an earlier loop wrote.
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VECOT""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VC.Text & "() (command ""BELVATRO-VECOT""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VEDAICOC""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VMC.Text & "() (command ""BELVATRO-VEDAICOC""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VEGIANGMONG""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VG.Text & "() (command ""BELVATRO-VEGIANGMONG""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-SUABLOCKGIANG""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.SG.Text & "() (command ""BELVATRO-SUABLOCKGIANG""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-THONGKEGIANGMONG""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.TKG.Text & "() (command ""BELVATRO-THONGKEGIANGMONG""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-LINKTHEPCOT""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.LMC.Text & "() (command ""BELVATRO-LINKTHEPCOT""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)

                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VEMONGBANG""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VMB.Text & "() (command ""BELVATRO-VEMONGBANG""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VEMONGDON""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VMD.Text & "() (command ""BELVATRO-VEMONGDON""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-IN""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.INAN.Text & "() (command ""BELVATRO-IN""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-NETBO""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.NETBO.Text & "() (command ""BELVATRO-NETBO""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-SUATHEPTHANH""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.QD.Text & "() (command ""BELVATRO-SUATHEPTHANH""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-SUATHEP""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.QE.Text & "() (command ""BELVATRO-SUATHEP""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-SUATHEPHINH""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.QG.Text & "() (command ""BELVATRO-SUATHEPHINH""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-TINHTONGTHEP""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.QF.Text & "() (command ""BELVATRO-TINHTONGTHEP""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    ' "BELVATRO-TONGHOPTHEP" with its closing quote does not match lines for
                    ' "BELVATRO-TONGHOPTHEP2", so the two loops never overwrite each other's line.
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-TONGHOPTHEP""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.THT1.Text & "() (command ""BELVATRO-TONGHOPTHEP""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-TONGHOPTHEP2""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.THT2.Text & "() (command ""BELVATRO-TONGHOPTHEP2""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-XACLAPTHONGKE""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.XLTK.Text & "() (command ""BELVATRO-XACLAPTHONGKE""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VEVACH""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VV.Text & "() (command ""BELVATRO-VEVACH""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-DANHSOCOC""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.DSC.Text & "() (command ""BELVATRO-DANHSOCOC""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-DINHVICOC""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.DVC.Text & "() (command ""BELVATRO-DINHVICOC""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-VELANHTO""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.VLT.Text & "() (command ""BELVATRO-VELANHTO""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-THONGKELANHTO""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.TKLT.Text & "() (command ""BELVATRO-THONGKELANHTO""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    ' Because the compare is binary, this name must appear in the file with
                    ' exactly this mixed casing.
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-DinhViprokon""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.DVPROKON.Text & "() (command ""BELVATRO-DinhViprokon""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-THONGKESAN""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.TKS.Text & "() (command ""BELVATRO-THONGKESAN""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-THONGKECAUKIEN""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.TKCK.Text & "() (command ""BELVATRO-THONGKECAUKIEN""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                For I = 0 To UBound(MauLspMoi)
                    Dim chuoi As Double = InStr(MauLspMoi(I), """BELVATRO-THONGKEDANHMUC""", vbBinaryCompare) 'Tìm châu có trên file lsp k
                    If chuoi <> 0 Then
                        Dim ChuoiMoiThay As String = "(defun c:" & Me.TKDM.Text & "() (command ""BELVATRO-THONGKEDANHMUC""))"
                        MauLspMoi(I) = ChuoiMoiThay
                    End If
                Next
                ' Every line is followed by vbNewLine, so the rewritten file ends with a line
                ' break and uses that line ending even if the source file used another.
                Dim ketquatrave As String = ""
                For i = 0 To UBound(MauLspMoi)
                    ketquatrave = ketquatrave & MauLspMoi(i) & vbNewLine
                Next

                ' The file is written back in one call after all the loops, so an error while
                ' reading or replacing leaves the file on disk as it was.
                Sercurity.GhiFile("BELVATRO-soft.lsp", "C:\BELVATRO-Soft\", ketquatrave)
                MsgBox("Lưu thành công file lệnh tắt, vui lòng khởi động lại AUTOCAD để update lệnh !", vbInformation, "BELVATRO-Soft")

            Catch ex As Exception
                MsgBox("Rất tiếc đã có lỗi xảy ra, vui lòng đổi lệnh thủ công file dưới đây và khởi động lại AUTOCAD !", vbInformation, "BELVATRO-Soft")
                ' This opens the LISP file with its associated program so the commands can be
                ' edited by hand; it sits inside the catch, so if it throws as well, that
                ' exception leaves the handler.
                Process.Start("C:\BELVATRO-Soft\BELVATRO-soft.lsp")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies rows 0 to 10 of DGV_LAYER into the La_ variables, putting column 1 into each name and
    ''' column 2 into the matching _mau value; column 0 is not read. Row position fixes the meaning,
    ''' so reordering the grid rows changes which variable each row sets. Each row has its own Try,
    ''' so one failing row falls back to its default without affecting the others.
    ''' </summary>
    Public Sub Setlayerhienhanh()
        Try
            ' A row index past the grid's end throws, and the catch assigns the defaults. An empty
            ' cell does not throw, so the variable gets Nothing converted to its type rather than
            ' the default.
            La_dim = Me.DGV_LAYER.Rows(0).Cells(1).Value
            La_dim_mau = Me.DGV_LAYER.Rows(0).Cells(2).Value
        Catch ex As Exception
            ' These defaults apply when row 0 cannot be read, and each later row has its own
            ' defaults in the same pattern.
            La_dim = "TT-Dim"
            La_dim_mau = 8
        End Try
        Try
            La_NetThay = Me.DGV_LAYER.Rows(1).Cells(1).Value
            La_NetThay_mau = Me.DGV_LAYER.Rows(1).Cells(2).Value
        Catch ex As Exception
            La_NetThay = "TT-NetThay"
            La_NetThay_mau = 2
        End Try
        Try
            La_NetKhuat = Me.DGV_LAYER.Rows(2).Cells(1).Value
            La_NetKhuat_mau = Me.DGV_LAYER.Rows(2).Cells(2).Value
        Catch ex As Exception
            La_NetKhuat = "TT-NetKhuat"
            La_NetKhuat_mau = 8
        End Try
        Try
            La_Netmanh = Me.DGV_LAYER.Rows(3).Cells(1).Value
            La_Netmanh_mau = Me.DGV_LAYER.Rows(3).Cells(2).Value
        Catch ex As Exception
            La_Netmanh = "TT-NetManh"
            La_Netmanh_mau = 8
        End Try
        Try
            La_NetTruc = Me.DGV_LAYER.Rows(4).Cells(1).Value
            La_NetTruc_mau = Me.DGV_LAYER.Rows(4).Cells(2).Value
        Catch ex As Exception
            La_NetTruc = "TT-NetTruc"
            La_NetTruc_mau = 67
        End Try
        Try
            La_ThepChu = Me.DGV_LAYER.Rows(5).Cells(1).Value
            La_ThepChu_mau = Me.DGV_LAYER.Rows(5).Cells(2).Value
        Catch ex As Exception
            La_ThepChu = "TT-ThepChu"
            La_ThepChu_mau = 1
        End Try
        Try
            La_ThepDai = Me.DGV_LAYER.Rows(6).Cells(1).Value
            La_ThepDai_mau = Me.DGV_LAYER.Rows(6).Cells(2).Value
        Catch ex As Exception
            La_ThepDai = "TT-ThepDai"
            La_ThepDai_mau = 3
        End Try
        Try
            La_Text = Me.DGV_LAYER.Rows(7).Cells(1).Value
            La_Text_mau = Me.DGV_LAYER.Rows(7).Cells(2).Value
        Catch ex As Exception
            La_Text = "TT-Text"
            La_Text_mau = 90
        End Try
        Try
            La_Block = Me.DGV_LAYER.Rows(8).Cells(1).Value
            La_Block_mau = Me.DGV_LAYER.Rows(8).Cells(2).Value
        Catch ex As Exception
            La_Block = "TT-BlockKhung"
            La_Block_mau = 7
        End Try
        Try
            La_Hatch = Me.DGV_LAYER.Rows(9).Cells(1).Value
            La_Hatch_mau = Me.DGV_LAYER.Rows(9).Cells(2).Value
        Catch ex As Exception
            La_Hatch = "TT-Hatch"
            La_Hatch_mau = 8
        End Try
        Try
            ' Row 10 is the last row read; any later rows are saved to the file but set no
            ' variable here.
            La_Khongin = Me.DGV_LAYER.Rows(10).Cells(1).Value
            La_Khongin_mau = Me.DGV_LAYER.Rows(10).Cells(2).Value
        Catch ex As Exception
            La_Khongin = "TT-NotPrint"
            La_Khongin_mau = 7
        End Try
    End Sub

End Class
