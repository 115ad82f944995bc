' The setup command fills a layer-settings dialog and a set of shortcut text boxes, then shows it.
' Layer rows come from a text file in which each line holds three "$"-separated fields, split by
' locgtrilayer. If that file is absent, or yields fewer than eleven rows, eleven built-in rows are
' added. Shortcut names come from a Lisp file: each line naming a known command is passed to
' loclenhtat, which cuts out the name between "c:" and "()". Kiemtratxt gates both reads by
' checking the folder for a matching file, and the form is shown only after every field is filled.
Imports System.Windows.Forms
Imports System.IO

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.EditorInput
Imports System.Runtime.InteropServices
Public Module Module_layer

    <CommandMethod("BELVATRO-SETUP")> _
    Public Sub Setuplayer()
        ' These three are filled by locgtrilayer on each pass and then copied into a grid row, so
        ' they are overwritten line by line.
        Dim dbname, laycolor, mota As String
        Dim frm As New Frm_Layer

        ' True only when the folder exists and some file path in it contains the given name.
        Dim Kiemtra As Boolean = Kiemtratxt("C:\BELVATRO-soft", "Autocad_Layer.txt")
        If Kiemtra = True Then
            Dim File As String() = IO.File.ReadAllLines("C:\BELVATRO-soft\Autocad_Layer.txt") 'Đọc dữ liệu
            Dim Ngay As Date = DateAndTime.Today
            For i As Integer = 0 To UBound(File) - 1 'Đọc theo hàng
                ' The fields land in the same column order as the default rows: label, layer name,
                ' color index.
                locgtrilayer(File(i), dbname, laycolor, mota)
                frm.DGV_LAYER.Rows.Add(dbname, laycolor, mota)
            Next
            ' The default rows are appended after whatever was read, so a file giving 3 rows ends
            ' with 14 rows in the grid.
            If frm.DGV_LAYER.Rows.Count < 11 Then
                MsgBox("Cần Setup đủ layer", MsgBoxStyle.Information, "BELVATRO-Soft")
                frm.DGV_LAYER.Rows.Add("Layer Dim", "TT-Dim", 8)
                frm.DGV_LAYER.Rows.Add("Layer Nét Thấy", "TT-NetThay", 2)
                frm.DGV_LAYER.Rows.Add("Layer Nét Khuất", "TT-NetKhuat", 8)
                frm.DGV_LAYER.Rows.Add("Layer Nét Mảnh", "TT-NetManh", 8)
                frm.DGV_LAYER.Rows.Add("Layer Lưới Trục", "TT-NetTruc", 67)
                frm.DGV_LAYER.Rows.Add("Layer Thép Chủ", "TT-ThepChu", 1)
                frm.DGV_LAYER.Rows.Add("Layer Thép Đai", "TT-ThepDai", 3)
                frm.DGV_LAYER.Rows.Add("Layer Text", "TT-Text", 90)
                frm.DGV_LAYER.Rows.Add("Layer Block Bảng", "TT-BlockKhung", 7)
                frm.DGV_LAYER.Rows.Add("Layer Hatch", "TT-Hatch", 8)
                frm.DGV_LAYER.Rows.Add("Layer Không In", "TT-NotPrint", 7)
            End If
        Else
            ' With no layer file the same eleven defaults are used, without the message.
            frm.DGV_LAYER.Rows.Add("Layer Dim", "TT-Dim", 8)
            frm.DGV_LAYER.Rows.Add("Layer Nét Thấy", "TT-NetThay", 2)
            frm.DGV_LAYER.Rows.Add("Layer Nét Khuất", "TT-NetKhuat", 8)
            frm.DGV_LAYER.Rows.Add("Layer Nét Mảnh", "TT-NetManh", 8)
            frm.DGV_LAYER.Rows.Add("Layer Lưới Trục", "TT-NetTruc", 67)
            frm.DGV_LAYER.Rows.Add("Layer Thép Chủ", "TT-ThepChu", 1)
            frm.DGV_LAYER.Rows.Add("Layer Thép Đai", "TT-ThepDai", 3)
            frm.DGV_LAYER.Rows.Add("Layer Text", "TT-Text", 90)
            frm.DGV_LAYER.Rows.Add("Layer Block Bảng", "TT-BlockKhung", 7)
            frm.DGV_LAYER.Rows.Add("Layer Hatch", "TT-Hatch", 8)
            frm.DGV_LAYER.Rows.Add("Layer Không In", "TT-NotPrint", 7)
        End If

        Dim Kiemtratxt2 As Boolean = Kiemtratxt("C:\BELVATRO-soft\", "BELVATRO-soft.lsp")
        If Kiemtratxt2 = True Then
            Dim File1 As String() = IO.File.ReadAllLines("C:\BELVATRO-Soft\BELVATRO-soft.lsp") 'Đọc dữ liệu
            ' Every line is scanned, and a later line for the same command overwrites the text
            ' box.
            For j As Integer = 0 To UBound(File1) 'Đọc theo hàng
                ' Only the first branch whose text the line contains is applied, so branch order
                ' decides which box a line fills.
                If File1(j).Contains("BELVATRO-VECOCOT") = True Then
                    frm.VCC.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VECOT") = True Then
                    frm.VC.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VEDAICOC") = True Then
                    frm.VMC.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VEGIANGMONG") = True Then
                    frm.VG.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-SUABLOCKGIANG") = True Then
                    frm.SG.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-THONGKEGIANGMONG") = True Then
                    frm.TKG.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-LINKTHEPCOT") = True Then
                    frm.LMC.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VEMONGBANG") = True Then
                    frm.VMB.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VEMONGDON") = True Then
                    frm.VMD.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-IN") = True Then
                    frm.INAN.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-NETBO") = True Then
                    frm.NETBO.Text = loclenhtat(File1(j))

                ElseIf File1(j).Contains("BELVATRO-SUATHEPTHANH") = True Then
                    frm.QD.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-SUATHEPHINH") = True Then
                    frm.QG.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-SUATHEP") = True Then
                    frm.QE.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-TINHTONGTHEP") = True Then
                    frm.QF.Text = loclenhtat(File1(j))

                ElseIf File1(j).Contains("""BELVATRO-TONGHOPTHEP""") = True Then
                    frm.THT1.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("""BELVATRO-TONGHOPTHEP2""") = True Then
                    frm.THT2.Text = loclenhtat(File1(j))

                ElseIf File1(j).Contains("BELVATRO-XACLAPTHONGKE") = True Then
                    frm.XLTK.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VEVACH") = True Then
                    frm.VV.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-DANHSOCOC") = True Then
                    frm.DSC.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-DINHVICOC") = True Then
                    frm.DVC.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-VELANHTO") = True Then
                    frm.VLT.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-THONGKELANHTO") = True Then
                    frm.TKLT.Text = loclenhtat(File1(j))


                ElseIf File1(j).Contains("BELVATRO-DinhViprokon") = True Then
                    frm.DVPROKON.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-THONGKESAN") = True Then
                    frm.TKS.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-THONGKECAUKIEN") = True Then
                    frm.TKCK.Text = loclenhtat(File1(j))
                ElseIf File1(j).Contains("BELVATRO-THONGKEDANHMUC") = True Then
                    frm.TKDM.Text = loclenhtat(File1(j))
                End If
            Next

        End If
        ' Modeless, so the call returns at once and the dialog stays open while the user keeps
        ' working in the drawing.
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm)
    End Sub
    ''' <summary>
    ''' Returns False when the folder is missing or holds no files, since the result is never set in
    ''' that case.
    ''' </summary>
    Public Function Kiemtratxt(ByVal duongdan As String, ByVal tenfile As String) As Boolean
        Dim dsfile() As String
        Dim fileline As String
        Dim ten As String
        If Not System.IO.Directory.Exists(duongdan) Then Return False
        dsfile = System.IO.Directory.GetFiles(duongdan)
        ten = tenfile
        For Each fileline In dsfile
            ' The match is a substring test on the full path, so a name such as
            ' "Autocad_Layer.txt.bak" also counts as found.
            If fileline.Contains(ten) Then
                Kiemtratxt = True
                Exit For
            Else
                Kiemtratxt = False
            End If
        Next
    End Function
    ''' <summary>
    ''' For "Layer Dim$TT-Dim$8", a becomes "Layer Dim", b becomes "TT-Dim" and c becomes "8"; chuoi
    ''' is cut down in place, so the caller's string ends holding only the last field.
    ''' </summary>
    Sub locgtrilayer(ByRef chuoi As String, ByRef a As String, ByRef b As String, ByRef c As String)

        Dim soluong As Integer
        ' InStr is 1-based and gives 0 when "$" is absent, making Left receive -1 and raise an
        ' exception that nothing here catches.
        soluong = InStr(chuoi, "$", CompareMethod.Binary)
        a = Left(chuoi, soluong - 1)
        chuoi = Right(chuoi, Len(chuoi) - soluong)
        soluong = InStr(chuoi, "$", CompareMethod.Binary)
        b = Left(chuoi, soluong - 1)
        chuoi = Right(chuoi, Len(chuoi) - soluong)
        c = chuoi   'cat lay gia tri sau cung
    End Sub
    ''' <summary>
    ''' For "(defun c:VC () ...", "c:" is at 8 and "()" at 13, so Mid starts at 10 and takes 3
    ''' characters, giving "VC ".
    ''' </summary>
    Function loclenhtat(ByRef chuoi As String) As String

        ' When Mid raises, the exception is dropped and the function returns Nothing.
        Try
            Dim vt1 As Integer
            Dim vt2 As Integer
            vt1 = InStr(chuoi, "()", CompareMethod.Binary)
            vt2 = InStr(chuoi, "c:", CompareMethod.Binary)
            ' The line must hold "c:" before the first "()", or the name is left empty. A space
            ' before "()" stays in the name.
            Return Mid(chuoi, vt2 + 2, vt1 - vt2 - 2)
        Catch ex As System.Exception

        End Try
    End Function

End Module
