' Holds the add-in's startup and utility routines for AutoCAD. It builds the top-level command
' menu, and it loads layer names, colors and command aliases from fixed text files into shared
' fields and a layer dialog. It shows one-time font and help prompts, with flags kept in
' application settings, and it has test commands that draw sample geometry. Most drawing routines
' call acTrans_open, get a target record from BlockTable_open, append entities, send AutoCAD
' exceptions to SentMessage and call acTrans_close in Finally. The last two routines run their own
' transactions through the document's transaction manager instead of the shared helpers.
Imports acAp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Microsoft.Win32
Imports MyCAD.MyCAD
Imports MyCAD.Frm_font
Imports Autodesk.AutoCAD.EditorInput
Imports System.IO
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Public Module Module_System

    Public Sub subTestMS()
        ' The trailing space acts as Enter when the text reaches the command line, so the command
        ' runs without further input.
        MyCAD.SentCommand("AddEntity ")
    End Sub
    ''' <summary>
    ''' Both subtatbatdiem and subbatbatdiem pass this one module-level field, so they work on the
    ''' same value. It starts at 0.
    ''' </summary>
    Private osm As Int16 = 0
    Public Sub subtatbatdiem()
        Tatbatdiem(osm)
    End Sub
    Public Sub subbatbatdiem()
        Batbatdiem(osm)
    End Sub
    Sub subTestGiao()
        Try
            acTrans_open()
            ' The first line runs along the X axis from 0 to 200. The second is vertical at X =
            ' 100 from Y = 10 to Y = 50, so the two segments do not touch as drawn.
            Dim acPoint1 As New Point3d(0.0, 0.0, 0.0), acPoint2 As New Point3d(200.0, 0.0, 0.0)
            Dim acLine1 As New Line(acPoint1, acPoint2)
            acPoint1 = New Point3d(100.0, 10.0, 0.0)
            acPoint2 = New Point3d(100.0, 50.0, 0.0)
            Dim acLine2 As New Line(acPoint1, acPoint2)


            BlockTable_open.AppendEntity(acLine1)
            acTrans.AddNewlyCreatedDBObject(acLine1, True)

            BlockTable_open.AppendEntity(acLine2)
            acTrans.AddNewlyCreatedDBObject(acLine2, True)


            ' The segments only meet if the vertical line is extended down to (100, 0), so the
            ' ExtendBoth option is what makes a point possible here.
            Dim acInterSectPoint As Point3dCollection = Entity_Entity(acLine1, acLine2, Intersect.ExtendBoth)
            ' An empty or missing result skips the circle, and the two lines stay in the drawing
            ' either way.
            If acInterSectPoint IsNot Nothing AndAlso acInterSectPoint.Count > 0 Then
                Dim acCircle As New Circle()

                ' Only the first point is used. For these two lines it is (100, 0), which becomes
                ' the centre of a circle of radius 10.
                acCircle.Center = acInterSectPoint.Item(0)
                acCircle.Radius = 10


                BlockTable_open.AppendEntity(acCircle)
                acTrans.AddNewlyCreatedDBObject(acCircle, True)


            End If

        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            ' Finally runs even after an exception. Only AutoCAD runtime exceptions are reported;
            ' other exception types still propagate, but only after acTrans_close has run.
            acTrans_close()
        End Try
    End Sub
    Public Sub subTestTextSt()
        Try
            acTrans_open()
            Dim acBlkTblRec As BlockTableRecord
            Dim acText As DBText
            ' The style is chosen before the text object is created and appended, so the text is
            ' added after the style call has finished.
            MyTextStyle.SetActive("textstylemoi")
            acText = New DBText

            With acText
                .Position = New Point3d(0, 0, 0)
                .TextString = "Nội dung mới"
            End With
            ' The record is fetched only after the text is configured. The text sits at the origin
            ' with default height.
            acBlkTblRec = BlockTable_open()
            acBlkTblRec.AppendEntity(acText)
            acTrans.AddNewlyCreatedDBObject(acText, True)
        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            acTrans_close()
        End Try

    End Sub

    Public Sub subAddMenu()
        Try

            ' Every item and submenu below hangs off this top-level menu, A. The second argument
            ' is the position passed for the menu itself.
            Dim A = AddMainMenu("[BELVATRO-Soft]", 0)
            ' Each item pairs a visible label with the command string it sends.
            AddMenuItem(A, "BELVATRO-Setup", "BELVATRO-SETUP")

            Dim In3t = AddSubMenu(A, "In ấn")
            AddMenuItem(In3t, "Plotter", "BELVATRO-IN")
            AddMenuItem(In3t, "Nét Bo khung tên", "3t-Netbo")
            AddMenuItem(A, "Thống kê cấu kiện", "BELVATRO-THONGKECAUKIEN")
            AddMenuItem(A, "Thống kê danh mục", "BELVATRO-THONGKEDANHMUC")
            Dim Lanhto = AddSubMenu(A, "Lanh tô")
            AddMenuItem(Lanhto, "Vẽ lanh tô", "BELVATRO-VELANHTO")
            AddMenuItem(Lanhto, "Thống kê lanh tô", "BELVATRO-THONGKELANHTO")


            Dim THEPTHANH = AddSubMenu(A, "Thống kê thép thanh")
            AddMenuItem(THEPTHANH, "Xác lập thống kê", "BELVATRO-XACLAPTHONGKE")
            AddMenuItem(THEPTHANH, "Chỉnh sửa thép thanh", "BELVATRO-SUATHEP")
            AddMenuItem(THEPTHANH, "Thay thế thanh thép", "BELVATRO-SUATHEPTHANH")
            AddMenuItem(THEPTHANH, "Tính tổng thép", "BELVATRO-TINHTONGTHEP")
            AddMenuItem(THEPTHANH, "Tổng hợp thép", "BELVATRO-TONGHOPTHEP")
            AddMenuItem(THEPTHANH, "Tổng hợp thép 2", "BELVATRO-TONGHOPTHEP2")

            Dim thephinh = AddSubMenu(A, "Thống kê thép hình")
            ' This submenu reuses the edit, total and summary commands from the bar-steel submenu,
            ' so both menus run the same commands.
            AddMenuItem(thephinh, "Chỉnh sửa thép hình", "BELVATRO-SUATHEP")
            AddMenuItem(thephinh, "Thay thế thép hình", "BELVATRO-SUATHEPHINH")
            AddMenuItem(thephinh, "Tính tổng thép", "BELVATRO-TINHTONGTHEP")
            AddMenuItem(thephinh, "Tổng hợp thép 1", "BELVATRO-TONGHOPTHEP")
            AddMenuItem(thephinh, "Tổng hợp thép 2", "BELVATRO-TONGHOPTHEP2")

            AddMenuItem(A, "Định vị Prokon", "BELVATRO-DinhViprokon")
            AddMenuItem(A, "Thống kê thép sàn", "BELVATRO-THONGKESAN")
            Dim Coc = AddSubMenu(A, "Cọc")
            AddMenuItem(Coc, "Đánh số hiệu cọc", "BELVATRO-DANHSOCOC")
            AddMenuItem(Coc, "Định vị cọc", "BELVATRO-DINHVICOC")
            Dim GIANGMONG = AddSubMenu(A, "Giằng móng")
            AddMenuItem(GIANGMONG, "Vẽ giằng móng", "BELVATRO-VEGIANGMONG")
            AddMenuItem(GIANGMONG, "Thống kê giằng móng", "BELVATRO-THONGKEGIANGMONG")
            AddMenuItem(GIANGMONG, "Sửa thông tin giằng", "BELVATRO-SUABLOCKGIANG")
            AddMenuItem(GIANGMONG, "Link thép MC giằng", "BELVATRO-LINKTHEPCOT")
            AddMenuItem(GIANGMONG, "Vẽ giằng móng loại 2", "BELVATRO-VEGIANGMONG2")
            Dim VEMONG = AddSubMenu(A, "Vẽ móng")
            AddMenuItem(VEMONG, "Vẽ móng cọc", "BELVATRO-VEDAICOC")
            AddMenuItem(VEMONG, "Vẽ Móng Đơn", "BELVATRO-VEMONGDON")
            AddMenuItem(VEMONG, "Vẽ Móng Băng", "BELVATRO-VEMONGBANG")
            Dim VECOT = AddSubMenu(A, "Vẽ Cột")
            AddMenuItem(VECOT, "Vẽ Cột", "BELVATRO-VECOT")
            AddMenuItem(VECOT, "Vẽ Cổ Cột", "BELVATRO-VECOCOT")
            Dim VEDAM = AddSubMenu(A, "Vẽ Dầm")
            AddMenuItem(VEDAM, "Vẽ Dầm mặt cắt", "BELVATRO-VDMC")


            AddMenuItem(A, "Vẽ Vách Bể", "BELVATRO-VEVACH")

            AddMenuItem(A, "Hướng dẫn", "BELVATRO-HDSD")

            ' These fixed numbers are divider positions in the top-level menu. Adding, removing or
            ' reordering a top-level item shifts which entries they fall between, so they must be
            ' revised with any menu change.
            Dim B = 1
            Dim C = 3
            Dim D = 6
            Dim E = 8
            Dim F = 11
            Dim G = 13
            Dim h1 = 15
            Dim i1 = 17
            Dim j1 = 19
            Dim k1 = 21
            Dim l1 = 23
            Dim m1 = 25
            Dim n1 = 27

            ' The dividers are added one at a time in ascending order of position.
            AddChia(A, B)
            AddChia(A, C)
            AddChia(A, D)
            AddChia(A, E)
            AddChia(A, F)
            AddChia(A, G)
            AddChia(A, h1)
            AddChia(A, i1)
            AddChia(A, j1)
            AddChia(A, k1)
            AddChia(A, l1)
            AddChia(A, m1)
            AddChia(A, n1)
        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' The fields come in pairs: a layer name and a color number for one drawing role. Loadlayer
    ''' fills them, and they stay in shared module state for the rest of the add-in.
    ''' </summary>
    Public La_dim As String
    Public La_dim_mau As Double
    Public La_NetThay As String
    Public La_NetThay_mau As Double
    Public La_NetKhuat As String
    Public La_NetKhuat_mau As Double
    Public La_NetTruc As String
    Public La_NetTruc_mau As Double
    Public La_ThepChu As String
    Public La_ThepChu_mau As Double
    Public La_ThepChu_hiden As String
    Public La_ThepChu_mau_hiden As Double
    Public La_ThepDai As String
    Public La_ThepDai_mau As Double
    Public La_Text As String
    Public La_Text_mau As Double
    Public La_Block As String
    Public La_Block_mau As Double
    Public La_Hatch As String
    Public La_Hatch_mau As Double
    Public La_Khongin As String
    Public La_Khongin_mau As Double
    Public La_Netmanh As String
    Public La_Netmanh_mau As Double
    ''' <summary>
    ''' Reads the layer setup file if it exists and assigns each recognised role's layer name and
    ''' color to the fields above. Without the file, it applies default names and opens the layer
    ''' dialog pre-filled, so the user can save a setup.
    ''' </summary>
    Public Sub Loadlayer()
        Dim La As New Frm_Layer

        Dim Tenla As String
        Dim tenlathu As String
        Dim mau As String

        ' The existence check is done first because ReadAllLines throws when the file is missing.
        If Module_layer.Kiemtratxt("C:\BELVATRO-soft\", "Autocad_Layer.txt") = True Then
            Dim lines() As String = IO.File.ReadAllLines("C:\BELVATRO-soft\Autocad_Layer.txt")
            For i = 0 To UBound(lines) - 1
                ' The chain below compares Tenla with fixed display names. A line whose name
                ' matches none of them leaves every field unchanged, and a later line for the same
                ' role overwrites an earlier one.
                Module_layer.locgtrilayer(lines(i), Tenla, tenlathu, mau)
                If Tenla = "Layer Dim" Then
                    La_dim = tenlathu
                    ' mau is text but is assigned to a Double, so VB converts it implicitly. A
                    ' color entry that is not numeric throws an InvalidCastException here.
                    La_dim_mau = mau
                ElseIf Tenla = "Layer Nét Thấy" Then
                    La_NetThay = tenlathu

                    La_NetThay_mau = mau
                ElseIf Tenla = "Layer Nét Khuất" Then
                    La_NetKhuat = tenlathu
                    La_NetKhuat_mau = mau
                ElseIf Tenla = "Layer Lưới Trục" Then
                    La_NetTruc = tenlathu
                    La_NetTruc_mau = mau
                ElseIf Tenla = "Layer Thép Chủ" Then
                    La_ThepChu = tenlathu
                    La_ThepChu_mau = mau
                ElseIf Tenla = "Layer Thép Đai" Then
                    La_ThepDai = tenlathu
                    La_ThepDai_mau = mau
                ElseIf Tenla = "Layer Text" Then
                    La_Text = tenlathu
                    La_Text_mau = mau
                ElseIf Tenla = "Layer Block Bảng" Then

                    La_Block = tenlathu
                    La_Block_mau = mau

                ElseIf Tenla = "Layer Hatch" Then
                    La_Hatch = tenlathu
                    La_Hatch_mau = mau
                ElseIf Tenla = "Layer Không In" Then
                    La_Khongin = tenlathu
                    La_Khongin_mau = mau
                ElseIf Tenla = "Layer Nét Mảnh" Then
                    La_Netmanh = tenlathu
                    La_Netmanh_mau = mau
                End If
            Next i
        Else
            ' Only the layer names are set in this branch. The color fields keep whatever values
            ' they already had, which is 0 on first load.
            La_dim = "TT-Dim"
            La_NetThay = "TT-NetThay"

            La_NetKhuat = "TT-NetKhuat"
            La_Netmanh = "TT-NetManh"
            La_NetTruc = "TT-NetTruc"
            La_ThepChu = "TT-ThepChu"

            La_ThepDai = "TT-ThepDai"
            La_Text = "TT-Text"
            La_Block = "TT-BlockKhung"
            La_Hatch = "TT-Hatch"
            La_Khongin = "TT-NotPrint"

            ' This message tells the user the layer file was not found and asks them to set the
            ' layers up again.
            Dim aa As String = "Không tìm thấy file Layer, vui lòng Setup lại layer! "
            MsgBox(aa, MsgBoxStyle.Information, "BELVATRO-Soft")


            ' The grid is seeded with the same default names shown above, plus a color number for
            ' each role, so the dialog starts from the defaults.
            La.DGV_LAYER.Rows.Add("Layer Dim", "TT-Dim", 8)
            La.DGV_LAYER.Rows.Add("Layer Nét Thấy", "TT-NetThay", 2)
            La.DGV_LAYER.Rows.Add("Layer Nét Khuất", "TT-NetKhuat", 8)
            La.DGV_LAYER.Rows.Add("Layer Nét Mảnh", "TT-NetManh", 8)

            La.DGV_LAYER.Rows.Add("Layer Lưới Trục", "TT-NetTruc", 67)
            La.DGV_LAYER.Rows.Add("Layer Thép Chủ", "TT-ThepChu", 1)
            La.DGV_LAYER.Rows.Add("Layer Thép Đai", "TT-ThepDai", 3)
            La.DGV_LAYER.Rows.Add("Layer Text", "TT-Text", 90)
            La.DGV_LAYER.Rows.Add("Layer Block Bảng", "TT-BlockKhung", 7)
            La.DGV_LAYER.Rows.Add("Layer Hatch", "TT-Hatch", 8)
            La.DGV_LAYER.Rows.Add("Layer Không In", "TT-NotPrint", 7)
            ' The dialog is modeless, so Loadlayer returns right away and the user edits the
            ' layers while AutoCAD stays usable.
            acAp.ShowModelessDialog(La)
        End If
    End Sub

    ''' <summary>
    ''' Fills the layer dialog's alias boxes from the command definition file, one box per command,
    ''' and shows the dialog only when that file exists.
    ''' </summary>
    Public Sub Loadlenhtat()
        Dim La As New Frm_Layer

        If Module_layer.Kiemtratxt("C:\BELVATRO-soft\", "BELVATRO-soft.lsp") = True Then
            ' Windows paths ignore case, so this reads the same folder that was checked above as
            ' "BELVATRO-soft".
            Dim lines() As String = IO.File.ReadAllLines("C:\BELVATRO-Soft\BELVATRO-soft.lsp")
            ' Unlike Loadlayer, this loop covers every line, including the last.
            For i = 0 To UBound(lines)
                ' The order of these tests matters because Contains matches substrings. The
                ' SUATHEPTHANH and SUATHEPHINH tests must come before SUATHEP, and TONGHOPTHEP2
                ' before TONGHOPTHEP. Otherwise the longer command lines would land in the shorter
                ' command's box.
                If lines(i).Contains("BELVATRO-VECOCOT") Then
                    La.VCC.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-VECOT") Then
                    La.VC.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-VEDAICOC") Then
                    La.VMC.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-VEGIANGMONG") Then
                    ' This test also matches a line for BELVATRO-VEGIANGMONG2, which has no field
                    ' of its own.
                    La.VG.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-SUABLOCKGIANG") Then

                    La.SG.Text = Module_layer.loclenhtat(lines(i))


                ElseIf lines(i).Contains("BELVATRO-THONGKEGIANGMONG") Then

                    La.TKG.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-LINKTHEPCOT") Then

                    La.LMC.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-VEMONGBANG") Then

                    La.VMB.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-VEMONGDON") Then

                    La.VMD.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-IN") Then

                    La.INAN.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-NETBO") Then

                    La.NETBO.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-SUATHEPTHANH") Then

                    La.QD.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-SUATHEPHINH") Then

                    La.QG.Text = Module_layer.loclenhtat(lines(i))


                ElseIf lines(i).Contains("BELVATRO-SUATHEP") Then

                    ' This branch is reached only by lines that failed both longer SUATHEP tests
                    ' above.
                    La.QE.Text = Module_layer.loclenhtat(lines(i))


                ElseIf lines(i).Contains("BELVATRO-TINHTONGTHEP") Then

                    La.QF.Text = Module_layer.loclenhtat(lines(i))


                ElseIf lines(i).Contains("BELVATRO-TONGHOPTHEP2") Then

                    ' If this were checked after TONGHOPTHEP, a TONGHOPTHEP2 line would fill THT1
                    ' instead of THT2.
                    La.THT2.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-TONGHOPTHEP") Then

                    La.THT1.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-XACLAPTHONGKE") Then

                    La.XLTK.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-VEVACH") Then

                    La.VV.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-DANHSOCOC") Then

                    La.DSC.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-DINHVICOC") Then

                    La.DVC.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-VELANHTO") Then

                    La.VLT.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-THONGKELANHTO") Then

                    La.TKLT.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-DinhViprokon") Then

                    ' Contains is case-sensitive, so the mixed-case command text here must appear
                    ' in the file exactly as written.
                    La.DVPROKON.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-THONGKESAN") Then
                    La.TKS.Text = Module_layer.loclenhtat(lines(i))
                ElseIf lines(i).Contains("BELVATRO-THONGKECAUKIEN") Then
                    La.TKCK.Text = Module_layer.loclenhtat(lines(i))

                ElseIf lines(i).Contains("BELVATRO-THONGKEDANHMUC") Then
                    La.TKDM.Text = Module_layer.loclenhtat(lines(i))
                End If
            Next i
            ' The dialog is shown only when the file exists; otherwise nothing visible happens.
            acAp.ShowModelessDialog(La)

        End If

    End Sub
    ''' <summary>
    ''' Shows the font dialog once per user settings profile. ShowDialog is modal, so the flag is
    ''' set only after the user closes the dialog.
    ''' </summary>
    Public Sub Kiemtrafont()
        If Not My.Settings.Ktrafont Then

            Dim frm As New Frm_font
            frm.ShowDialog()
            ' The flag is saved right away so the dialog does not appear again on the next load.
            My.Settings.Ktrafont = True
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Opens the help document on first use and records that it was shown.
    ''' </summary>
    Public Sub ChenduongdanOP()
        Try
            If My.Settings.optruefalse = False Then
                Dim des As String = "Lần đầu tiên, bạn vui lòng xem hướng dẫn sử dụng tại đây!" & vbNewLine & vbNewLine
                MsgBox(des, MsgBoxStyle.Information, "BELVATRO-Soft")
                ' Process.Start opens the PDF with its associated program. If that throws, the
                ' Catch swallows it before the flag is set, so the prompt appears again on the
                ' next run.
                System.Diagnostics.Process.Start("C:\BELVATRO-Soft\HDSD\HDSD_3T_CAD.pdf")
                My.Settings.optruefalse = True
                My.Settings.Save()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Draws a test profile: a vertical centre line with a stepped shape on each side.
    ''' </summary>
    Public Sub subTestMatcat()
        Try
            acTrans_open()
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            Dim ThangGoc As Point3d = New Point3d(0, 0, 0)
            ' The centre line rises 200 units from the origin.
            Dim ThangNgon As Point3d = New Point3d(ThangGoc.X, ThangGoc.Y + 200, 0)
            MyLayer.SetActive("layertim")
            MyEntity.AddLine(acBlkTblRec, ThangGoc, ThangNgon)
            MyLayer.SetActive("layerbentrai")
            ' Left side: (0,0) to (-250,0), up to (-550,200), then left to (-1050,200).
            Dim BenTraiNgang1 As Point3d = New Point3d(ThangGoc.X - 250, ThangGoc.Y, 0)
            MyEntity.AddLine(acBlkTblRec, ThangGoc, BenTraiNgang1)
            Dim BenTraiNgon As Point3d = New Point3d(BenTraiNgang1.X - 300, BenTraiNgang1.Y + 200, 0)
            MyEntity.AddLine(acBlkTblRec, BenTraiNgang1, BenTraiNgon)
            Dim BenTraiNgang2 As Point3d = New Point3d(BenTraiNgon.X - 500, BenTraiNgon.Y, 0)
            MyEntity.AddLine(acBlkTblRec, BenTraiNgon, BenTraiNgang2)
            ' Right side: it mirrors the left, but the top run is 1000 long and ends at
            ' (1550,200). A different layer call precedes this group than precedes the left group.
            MyLayer.SetLayer("layerbenphai", 2, True)
            Dim BenPhaiNgang1 As Point3d = New Point3d(ThangGoc.X + 250, ThangGoc.Y, 0)
            MyEntity.AddLine(acBlkTblRec, ThangGoc, BenPhaiNgang1)
            Dim BenPhaiNgon As Point3d = New Point3d(BenPhaiNgang1.X + 300, BenPhaiNgang1.Y + 200, 0)
            MyEntity.AddLine(acBlkTblRec, BenPhaiNgang1, BenPhaiNgon)
            Dim BenPhaiNgang2 As Point3d = New Point3d(BenPhaiNgon.X + 1000, BenPhaiNgon.Y, 0)
            MyEntity.AddLine(acBlkTblRec, BenPhaiNgon, BenPhaiNgang2)


        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws a triangle with corners (0,0), (100,0) and (50,50), then adds a rotated dimension on
    ''' one edge.
    ''' </summary>
    Public Sub subTestdimrt()
        Try
            acTrans_open()
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            Dim Start As Point3d = New Point3d(0, 0, 0)
            Dim Start1 As Point3d = New Point3d(Start.X + 100, Start.Y, 0)
            Dim Start2 As Point3d = New Point3d(Start.X + 50, Start.Y + 50, 0)

            MyEntity.AddLine(acBlkTblRec, Start, Start1)
            MyEntity.AddLine(acBlkTblRec, Start1, Start2)
            MyEntity.AddLine(acBlkTblRec, Start2, Start)
            ' The dimension measures between the apex (50,50) and (100,0), with the Trai direction
            ' and an offset of 20.
            MyEntity.AddDimRotated(acBlkTblRec, Start2, Start1, MyFunction.Ehuong.Trai, 20, Nothing)
        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' Same triangle as subTestdimrt, but with an aligned dimension.
    ''' </summary>
    Public Sub subTestdimali()
        Try
            acTrans_open()
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            Dim Start As Point3d = New Point3d(0, 0, 0)
            Dim Start1 As Point3d = New Point3d(Start.X + 100, Start.Y, 0)
            Dim Start2 As Point3d = New Point3d(Start.X + 50, Start.Y + 50, 0)

            MyEntity.AddLine(acBlkTblRec, Start, Start1)
            MyEntity.AddLine(acBlkTblRec, Start1, Start2)
            MyEntity.AddLine(acBlkTblRec, Start2, Start)
            ' An aligned dimension follows the slanted edge from (100,0) to (50,50), whose true
            ' length is sqrt(50² + 50²) ≈ 70.71.
            MyEntity.AddDimAligned(acBlkTblRec, Start1, Start2, MyFunction.Ehuong.DuoiTrai, 10, Nothing)
        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            acTrans_close()
        End Try
    End Sub

    'Test hatch 
    Sub subTestHatch()

        Try
            acTrans_open()

            ' Create a rectangular polyline.
            Dim pts As New Point2dCollection()
            pts.Add(New Point2d(0, 0))
            pts.Add(New Point2d(0, 50))
            pts.Add(New Point2d(50, 50))
            pts.Add(New Point2d(50, 0))

            ' Add the new polyline to the current database.
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            ' The last argument requests a closed polyline, so the four points form a 50 by 50
            ' square boundary.
            Dim plId As ObjectId = MyEntity.AddPolyLine(acBlkTblRec, pts, True)

            ' Create the new hatch and add it to the same container
            ' as the polyline.
            Dim objIds As New ObjectIdCollection()
            objIds.Add(plId)
            ' The hatch boundary is given by the polyline's ObjectId, so the polyline must be
            ' added before the hatch.
            Dim hatchObj As Hatch = MyEntity.AddHatch(acBlkTblRec, objIds, "ANSI31", 0)

            ' A bit larger pattern scale makes it easier to see
            ' after the operation.
            If Not hatchObj Is Nothing Then
                hatchObj.PatternScale = 15
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(ex.Message)
        Finally
            acTrans_close()
        End Try

    End Sub
    ''' <summary>
    ''' Asks for a point and fills the picked area with a SOLID hatch.
    ''' </summary>
    Sub subTestcmHatch()
        Dim vitri As Point3d
        Dim state As PromptStatus
        vitri = GetPoint3d("Chọn vùng hatch", state)
        ' state is read after GetPoint3d returns. Only OK proceeds, so a cancel or other non-OK
        ' status draws nothing.
        If state = PromptStatus.OK Then
            Dim acHatch = MyEntity.AddHatch2(vitri, "SOLID", 0)
        End If

    End Sub
    ''' <summary>
    ''' Draws two lines and then deletes one. This routine does not call acTrans_open, but it still
    ''' closes in Finally.
    ''' </summary>
    Sub subTestTaodoituong()
        Try
            Dim Start As Point3d = New Point3d(0, 0, 0)
            Dim End1 As Point3d = New Point3d(100, 0, 0)
            Dim End2 As Point3d = New Point3d(100, 100, 0)
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            Dim Idline As ObjectId

            Idline = MyEntity.AddLine(acBlkTblRec, Start, End1)
            Idline = MyEntity.AddLine(acBlkTblRec, End1, End2)
            ' Idline was overwritten by the second AddLine, so only the line from (100,0) to
            ' (100,100) is deleted. The first line stays.
            MyEntity.Delete(Idline)

        Catch oEx As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(oEx.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' Asks the user to pick a block reference and prints its insertion point, rotation and scale,
    ''' all taken from its BlockTransform matrix.
    ''' </summary>
    Sub FindInsertTransformationInfo_Method()

        Dim acDB As Database = HostApplicationServices.WorkingDatabase
        Dim acCurEd As Editor = acAp.DocumentManager.MdiActiveDocument.Editor
        Dim acPrrs As PromptEntityResult
        Try
            ' Any status other than OK, such as a cancel, skips the transaction and prints nothing
            ' further.
            acPrrs = acCurEd.GetEntity("Select the transformed INSERT: ")
            If acPrrs.Status = PromptStatus.OK Then

                ' The transaction is used only for reading. Commit ends it normally, and Finally
                ' disposes it even when a step throws.
                Dim acTrans As Transaction = acDB.TransactionManager.StartTransaction
                Try

                    Dim acRef As BlockReference = acTrans.GetObject(acPrrs.ObjectId, OpenMode.ForRead)
                    Dim matrix As Autodesk.AutoCAD.Geometry.Matrix3d = acRef.BlockTransform
                    acCurEd.WriteMessage("BlockTransform matrix: " & vbLf & matrix.ToString() & vbLf)
                    ' Convert to array of double values.
                    ' There should be 16 values.
                    Dim values() As Double = matrix.ToArray()
                    ' Get XAxis, YAxis & ZAxis
                    Dim XAxis() As Double = {values(0), values(1), values(2), values(3)}
                    ' ToArray lists the matrix by rows, so each of these arrays is one row. The
                    ' fourth element of each of the first three rows is the translation, which is
                    ' read below as the insertion point.
                    Dim YAxis() As Double = {values(4), values(5), values(6), values(7)}
                    Dim ZAxis() As Double = {values(8), values(9), values(10), values(11)}
                    Dim Origin() As Double = {values(12), values(13), values(14), values(15)}
                    ' Get insertion point
                    Dim insertionPoint As Point3d = New Autodesk.AutoCAD.Geometry.Point3d(XAxis(3), YAxis(3), ZAxis(3))
                    'Get insertion angle
                    Dim insertionAngle As Double = Math.Atan2(YAxis(0), XAxis(0))
                    'Get insertion Scale
                    Dim insertionScaleX As Double = (XAxis(0) / Math.Cos(insertionAngle))
                    ' For a block rotated 30 degrees with scale 2, row 0 starts with 2cos30 =
                    ' 1.732 and row 1 with 2sin30 = 1. Atan2(1, 1.732) gives 30 degrees and
                    ' 1.732/cos30 gives an X scale of 2. YAxis(1) is also 2cos30, so the Y scale
                    ' divides by the same cosine. Math.Atan2 uses both signs, so it returns
                    ' angles over the full circle.
                    Dim insertionScaleY As Double = (YAxis(1) / Math.Cos(insertionAngle))
                    ' The Z scale is read straight from the diagonal, with no rotation correction.
                    ' This relies on the rotation being about Z only, as the in-plane angle
                    ' calculation above also assumes.
                    Dim insertionScaleZ As Double = ZAxis(2)
                    'Write infomation
                    acCurEd.WriteMessage(String.Format("Insertion: {0}" & vbLf, insertionPoint))
                    'convertion radian to degree
                    acCurEd.WriteMessage(String.Format("Rotation: {0}" & vbLf, (insertionAngle * 180.0 / Math.PI)))

                    acCurEd.WriteMessage(String.Format("Scale: ({0},{1},{2})" & vbLf, insertionScaleX, insertionScaleY, insertionScaleZ))

                    ' Rotation is printed in degrees by multiplying radians by 180/π, so 0.5236
                    ' rad prints as about 30.
                    acTrans.Commit()
                Finally
                    If acTrans IsNot Nothing Then
                        acTrans.Dispose()
                    End If
                End Try
            End If
        Catch ex As System.Exception
            ' Any .NET exception, including AutoCAD ones, is printed in full to the command line.
            acCurEd.WriteMessage(ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Lists each object in the pickfirst set, meaning whatever was selected before the command
    ''' started.
    ''' </summary>
    Sub ListPreSelected()

        Dim prompt As PromptSelectionResult
        Dim doc As Document

        doc = acAp.DocumentManager.MdiActiveDocument

        ' SelectImplied returns the existing pickfirst set without prompting. The status is not OK
        ' when nothing is preselected.
        prompt = doc.Editor.SelectImplied()

        If prompt.Status = PromptStatus.OK Then

            Dim tr As Transaction
            tr = doc.Database.TransactionManager.StartTransaction()

            ' The Using block disposes the transaction without a commit. That is enough here
            ' because objects are only opened for read.
            Using tr
                Dim acSSet As SelectionSet = prompt.Value

                Dim ids() As ObjectId = acSSet.GetObjectIds()

                For Each id As ObjectId In ids
                    ' TryCast gives Nothing for an object that is not an Entity.
                    Dim ent As Entity = TryCast(tr.GetObject(id, OpenMode.ForRead), Entity)
                    doc.Editor.WriteMessage(ControlChars.Lf & "..." + ent.ToString())
                Next
            End Using
        Else
            doc.Editor.WriteMessage(ControlChars.Lf & "...SelectionResult.Status=")
        End If
    End Sub

End Module
