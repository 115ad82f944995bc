' Fills copies of spreadsheet templates from the form's grids and boxes, and wires the main
' window's buttons, menus, tabs and storey editor. Each export copies a fixed template over the
' path the user picks, opens the copy through late-bound Excel COM, writes cells through
' Set_Range_Value, saves and quits. If anything fails, it restores the thread culture and closes
' the workbook without saving. The import buttons load tables into the grids and set the shared
' Thieu flag, and TIML and TTdaodong only run when that flag stays False. ComboBox1 and ComboBox2
' chain province to district to zone to pressure, and Selectedrow links the storey grid to its
' edit buttons.
Imports System.Globalization
Imports System.IO
Imports System.Data.OleDb
Imports System.Threading
Imports Microsoft
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

#Region "Khai báo hệ thống"

    ''' <summary>
    ''' Four Double fields. No member of this file reads or writes it.
    ''' </summary>
    Public Structure DLPOINT
        Dim XA As Double
        Dim XD As Double
        Dim YA As Double
        Dim YD As Double
    End Structure
    ''' <summary>
    ''' All fields are strings. The combo handlers below read entries of TKW through the same names
    ''' thanhpho, huyen and vunggio.
    ''' </summary>
    Public Structure DLTHONGKE
        Dim thanhpho As String
        Dim huyen As String
        Dim vunggio As String
        Dim Rong As String
        Dim Cao As String
        Dim SL1 As String
        Dim SLTB As String
        Dim GhiChu As String
        Dim Handle As String
    End Structure

#End Region

#Region "Xuat bang tinh"

    ''' <summary>
    ''' Writes the site data and the X and Y lists of DGDD into the copied template. A cancelled
    ''' dialog returns an empty name and leaves before the culture is changed or Excel is started.
    ''' </summary>
    Public Sub ExportTMC()
        Dim cultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Declared outside the Try so the Catch can close whatever was opened before the failure.
        Dim EApp As Object = Nothing, WB As Object = Nothing
        Try
            Dim Excelfile1 As String
            Excelfile1 = "C:\BELVATRO-Soft\EXEL\Gio_dong_TMC.xls"
            Dim saveFileDialog1 As New SaveFileDialog
            saveFileDialog1.Filter = "Winload (*.xls)|*.xls| All Files|*.*"
            saveFileDialog1.ShowDialog()
            Dim path As String
            path = saveFileDialog1.FileName
            If path = "" Then Exit Sub

            Dim abc As String
            abc = path
            ' The True argument overwrites an existing file at the chosen path, so the workbook
            ' that gets opened is always a fresh copy of the template.
            File.Copy(Excelfile1, abc, True)
            ' Switched before any cell is written or converted, so text values in the grids turn
            ' into numbers with "." as the decimal separator whatever the user's regional settings
            ' are. It is put back on the success path and in the Catch.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Dim WBselected
            EApp = CreateObject("Excel.Application")
            WB = EApp.Workbooks.Open(abc)
            WBselected = WB.Worksheets(1)

            ' Header cells H10 to H16 take the province, district, zone, terrain, origin, pressure
            ' and GtriH, one per row.
            Set_Range_Value(WBselected, "H", 10, ComboBox1.Text)
            Set_Range_Value(WBselected, "H", 11, ComboBox2.Text)
            Set_Range_Value(WBselected, "H", 12, vunggio.Text)
            Set_Range_Value(WBselected, "H", 13, Diahinh.Text)
            Set_Range_Value(WBselected, "H", 14, Goctoado.Text)
            Set_Range_Value(WBselected, "H", 15, aplucgio.Text)
            Set_Range_Value(WBselected, "H", 16, GtriH)

            ' This Form2 is never shown. Its DDX and DDY grids only sort the DGDD rows before they
            ' are written.
            Dim Form2 As New Form2
            Dim i, j, k, l, m As Integer
            For i = 0 To DGDD.RowCount - 1
                ' The first character of column 6 picks the list. Rows starting with "X" go to
                ' DDX, rows starting with "Y" go to DDY, and any other row is skipped.
                If Microsoft.VisualBasic.Left(DGDD.Rows(i).Cells(6).Value, 1) = "X" Then
                    Form2.DDX.Rows.Add(DGDD.Rows(i).Cells(6).Value)
                    ' The row index is taken as RowCount - 1 right after the add, and cells 1 to 3
                    ' of that row are filled.
                    j = Form2.DDX.RowCount - 1
                    Form2.DDX.Rows(j).Cells(1).Value = DGDD.Rows(i).Cells(0).Value
                    Form2.DDX.Rows(j).Cells(2).Value = DGDD.Rows(i).Cells(1).Value
                    ' Column 3 holds the reciprocal of column 2, rounded to three decimals. For
                    ' example, 2.5 gives 0.4 and 3 gives 0.333.
                    Form2.DDX.Rows(j).Cells(3).Value = Math.Round(1 / Form2.DDX.Rows(j).Cells(2).Value, 3)

                End If
                If Microsoft.VisualBasic.Left(DGDD.Rows(i).Cells(6).Value, 1) = "Y" Then
                    Form2.DDY.Rows.Add(DGDD.Rows(i).Cells(6).Value)
                    k = Form2.DDY.RowCount - 1
                    Form2.DDY.Rows(k).Cells(1).Value = DGDD.Rows(i).Cells(0).Value
                    Form2.DDY.Rows(k).Cells(2).Value = DGDD.Rows(i).Cells(1).Value
                    Form2.DDY.Rows(k).Cells(3).Value = Math.Round(1 / Form2.DDY.Rows(k).Cells(2).Value, 3)
                End If
            Next

            'Xuất dữ liệu

            For m = 0 To Form2.DDX.RowCount - 1
                ' The X list fills columns D to F and the Y list fills H to J. Both start at row
                ' 43, so the two lists may have different lengths side by side.
                Set_Range_Value(WBselected, "D", 43 + m, Form2.DDX.Rows(m).Cells(0).Value)
                Set_Range_Value(WBselected, "E", 43 + m, Form2.DDX.Rows(m).Cells(1).Value)
                Set_Range_Value(WBselected, "F", 43 + m, Form2.DDX.Rows(m).Cells(2).Value)
            Next
            For l = 0 To Form2.DDY.RowCount - 1
                Set_Range_Value(WBselected, "H", 43 + l, Form2.DDY.Rows(l).Cells(0).Value)
                Set_Range_Value(WBselected, "I", 43 + l, Form2.DDY.Rows(l).Cells(1).Value)
                Set_Range_Value(WBselected, "J", 43 + l, Form2.DDY.Rows(l).Cells(2).Value)
            Next
            ' The workbook is saved and Excel quits before the culture is restored and the success
            ' message is shown.
            WB.Save()
            WB.Close()
            EApp.Quit()

            System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            MsgBox(" Đã xuất xong dữ liệu !", MsgBoxStyle.Information, "BELVATRO-Winload")
            ' explorer.exe is given the saved file's path, so it opens the workbook the user just
            ' wrote.
            Process.Start("explorer.exe", abc)

        Catch ex As Exception
            System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            Try
                ' The workbook is closed without saving, then Excel quits. Errors during this
                ' cleanup are swallowed so the message below is still shown.
                If WB IsNot Nothing Then WB.Close(False)
                If EApp IsNot Nothing Then EApp.Quit()
            Catch
            End Try
            MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")
        End Try
    End Sub
    ''' <summary>
    ''' Same template, COM and culture handling as ExportTMC, but it writes the direction, the
    ''' dynamic parameters and the DGGD table.
    ''' </summary>
    Public Sub ExportGD()
        Dim cultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim EApp As Object = Nothing, WB As Object = Nothing

        Try
            Dim Excelfile1 As String
            Excelfile1 = "C:\BELVATRO-Soft\EXEL\Gio_dong_XY.xls"
            Dim saveFileDialog5 As New SaveFileDialog
            saveFileDialog5.Filter = "Winload (*.xls)|*.xls| All Files|*.*"
            saveFileDialog5.ShowDialog()
            Dim path As String
            path = saveFileDialog5.FileName
            If path = "" Then Exit Sub
            Dim abc As String
            abc = path
            File.Copy(Excelfile1, abc, True)
            ' Same switch to en-US number formatting as in ExportTMC. It is undone on both the
            ' success path and the failure path.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Dim WBselected
            EApp = CreateObject("Excel.Application")
            WB = EApp.Workbooks.Open(abc)
            WBselected = WB.Worksheets(1)

            'PHƯƠNG

            Set_Range_Value(WBselected, "E", 8, Microsoft.VisualBasic.Right(Phuong.Text, 1))
            ' E8 receives only the last character of Phuong.Text.
            Set_Range_Value(WBselected, "E", 9, DangDD.Text)
            'ĐỘNG LỰC
            Set_Range_Value(WBselected, "H", 8, Mode.Text)
            Set_Range_Value(WBselected, "H", 9, chuky.Text)
            Set_Range_Value(WBselected, "H", 10, tanso.Text)
            Set_Range_Value(WBselected, "L", 8, dongluc.Text)
            Set_Range_Value(WBselected, "L", 9, Epxi.Text)
            Set_Range_Value(WBselected, "L", 10, phiy1.Text)

            Dim i, j As Integer
            ' Grid columns 1 to 11 map to sheet columns B to L, starting at row 14. Column 0 is
            ' not written.
            For i = 0 To DGGD.RowCount - 1
                Set_Range_Value(WBselected, "B", 14 + i, DGGD.Rows(i).Cells(1).Value)
                Set_Range_Value(WBselected, "C", 14 + i, DGGD.Rows(i).Cells(2).Value)
                Set_Range_Value(WBselected, "D", 14 + i, DGGD.Rows(i).Cells(3).Value)
                Set_Range_Value(WBselected, "E", 14 + i, DGGD.Rows(i).Cells(4).Value)
                Set_Range_Value(WBselected, "F", 14 + i, DGGD.Rows(i).Cells(5).Value)
                Set_Range_Value(WBselected, "G", 14 + i, DGGD.Rows(i).Cells(6).Value)
                Set_Range_Value(WBselected, "H", 14 + i, DGGD.Rows(i).Cells(7).Value)
                Set_Range_Value(WBselected, "I", 14 + i, DGGD.Rows(i).Cells(8).Value)
                Set_Range_Value(WBselected, "J", 14 + i, DGGD.Rows(i).Cells(9).Value)
                Set_Range_Value(WBselected, "K", 14 + i, DGGD.Rows(i).Cells(10).Value)
                Set_Range_Value(WBselected, "L", 14 + i, DGGD.Rows(i).Cells(11).Value)
                ' j ends as the last sheet row written. With 5 grid rows it is 18, and with no
                ' rows it stays 0.
                j = i + 14
            Next

            'Xóa dữ liệu thừa
            Delete_Row(WBselected, j, 73)
            ' Delete_Row has already received j and 73 by this point, so the save includes its
            ' changes.
            WB.Save()
            WB.Close()
            EApp.Quit()
            System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            MsgBox(" Đã xuất xong dữ liệu !", MsgBoxStyle.Information, "BELVATRO-Winload")
            Process.Start("explorer.exe", abc)
        Catch ex As Exception
            System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            Try
                If WB IsNot Nothing Then WB.Close(False)
                If EApp IsNot Nothing Then EApp.Quit()
            Catch
            End Try
            MsgBox(" Vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Winload")
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Opens Form3 modally. Form1 waits until it closes.
    ''' </summary>
    Private Sub ButGT_Click(sender As Object, e As EventArgs) Handles ButGT.Click

        Dim frm As New Form3
        frm.ShowDialog()
    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the link with the system's default handler for web addresses.
        Process.Start("https://videos.example/huong-dan-su-dung")
    End Sub

    Private Sub DiệnTruyềnTảiGióTầng1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiệnTruyềnTảiGióTầng1ToolStripMenuItem.Click
        Dim frm As New fwintang1
        ' Exactly one of the two checkboxes ends up checked, chosen by the stored FullTang1
        ' setting, before the dialog opens.
        If My.Settings.FullTang1 = False Then
            frm.CheckBox1.Checked = False
            frm.CheckBox2.Checked = True
        Else
            frm.CheckBox1.Checked = True
            frm.CheckBox2.Checked = False
        End If

        frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Unlike the other import buttons, this one never checks Thieu. The two calculations always
    ''' run after import974.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        import974()
        TIML()
        TTdaodong()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        import2016()
        ' Thieu is already True if the user kept the old data, cancelled the file dialog, had
        ' wrong units or a table failed to load.
        If Thieu = True Then
            Exit Sub
        Else
            ' A RowCount of 1 leaves only the grid's new-entry row, so the table came back empty.
            ' Every check runs, so all empty tables are reported in one pass before the final
            ' test.
            If DGStory.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Story Data"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If
            If DGDV.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Program Control"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If

            If DGPOINTC.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Joint Coordinates"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If

            If DGPONTS.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Joint Assignments - Summary"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If
            If DGBuild.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Diaphragm Center of Mass Displacements"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If

            If DGCentermass.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Centers of Mass and Rigidity"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If
            If DGMoldal.RowCount = 1 Then
                MsgBox(" Thiếu bảng ""Modal Participation Factors"" " & vbCrLf & " Vui lòng kiểm tra lại!!! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
                Thieu = True
            End If
            ' TIML and TTdaodong only run when all seven grids hold data.
            If Thieu = True Then
                Exit Sub
            Else
                TIML()
                TTdaodong()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the calculations only when import2018 leaves Thieu False.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        import2018()
        If Thieu = True Then Exit Sub
        TIML()
        TTdaodong()
    End Sub

    ''' <summary>
    ''' Loads the seven tables of an Etabs 2013-2017 .mdb into their grids as import2018 does, checks
    ''' the units and fills DG_Start with the storeys above the base. Thieu ends True when no file
    ''' was chosen, the units are wrong or a table failed to load.
    ''' </summary>
    Sub import2016()
        ' Reset first, so a flag left over from an earlier import cannot block this one.
        Thieu = False
        ETABS.Text = "2016"
        ' Old grids are cleared only after the user agrees. Answering No stops the import and
        ' keeps the old data.
        If DGStory.Rows.Count > 0 Then
            If MsgBox(" Bạn có muốn xóa hết dữ liệu cũ ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BELVATRO-Windload") = vbNo Then
                Thieu = True
                Exit Sub
            End If
            Del_all()
        End If
        Dim OpenFile As New OpenFileDialog()
        OpenFile.Filter = " Etabs 2013-2017 Output (*.mdb)|*.mdb| All Files|*.*"
        OpenFile.ShowDialog()
        If OpenFile.FileName = "" Then
            Thieu = True
            Exit Sub
        End If
        ' Slot 0 is left empty so that indices 1 to 7 line up between the table names, the grids
        ' and the counter in T_count.
        Dim Table_array() As String = {"", "Story Data", "Program Control", "Joint Coordinates", "Joint Assignments - Summary", "Diaphragm Center of Mass Displacements", "Centers of Mass and Rigidity", "Modal Participation Factors"}
        Dim Grid_array() As DataGridView = {Nothing, DGStory, DGDV, DGPOINTC, DGPONTS, DGBuild, DGCentermass, DGMoldal}
        Try
            conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenFile.FileName & ";")
            conn.Open()
            For i = 1 To 7
                ' T_count shows the index of the table being loaded, so the Catch can name the
                ' table whose query failed.
                T_count.Text = i
                Dim da As New OleDbDataAdapter("SELECT * FROM [" + Table_array(i) + "]", conn)
                Dim dt As New DataTable(Table_array(i))
                da.Fill(dt)
                Grid_array(i).DataSource = dt
            Next
            conn.Close()
            ' Only the fourth cell of the first row of Program Control is checked. Any unit text
            ' other than "kN, m, C" clears everything and stops.
            If DGDV.Rows(0).Cells(4).Value <> "kN, m, C" Then
                Del_all()
                MsgBox("Kiểm tra lại đơn vị (Đổi về KN-m) !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
                Thieu = True
                Exit Sub
            End If
            MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-WindLoad")
            ' The last story row is the base, and the grid's new-entry row follows it.
            For j = 0 To DGStory.RowCount - 3
                ' With 10 storeys plus the base, DGStory has 12 rows, so j runs from 0 to 9 and
                ' the base is not added. Columns 0 and 1 give the name and the height.
                DG_Start.Rows.Add(DGStory.Rows(j).Cells(0).Value, DGStory.Rows(j).Cells(1).Value)
            Next
        Catch ex As Exception
            ' The failing table is looked up from the index still held in T_count. All grids are
            ' then cleared and Thieu is set.
            MsgBox(" Thiếu bảng "" " + Table_array(Int(T_count.Text)) + " "" , kiểm tra lại nhé! ", MsgBoxStyle.Critical, "BELVATRO-WindLoad")
            conn.Close()
            Del_all()
            Thieu = True
            Exit Sub
        End Try
        ' The window title only shows the file name after a successful load.
        Me.Text = "BELVATRO-Soft| WindLoad - [" & OpenFile.FileName & "]"
    End Sub

    ''' <summary>
    ''' Province: ComboBox2 lists its districts from TKW, and the first one is chosen.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Setting SelectedIndex to 0 below raises ComboBox2's change event, so picking a province
        ' also fills in the zone and the pressure.
        ComboBox2.Items.Clear()
        ' TKW is scanned from index 1, so element 0 is never read.
        For i = 1 To UBound(TKW)
            If TKW(i).thanhpho = ComboBox1.Text Then ComboBox2.Items.Add(TKW(i).huyen)
        Next
        ComboBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' District: its zone from TKW, and W0 (daN/m²) of that zone, TCVN 2737-1995 table 4.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The loop has no early exit, so if several entries match, the last one sets the zone.
        For i = 1 To UBound(TKW)
            If TKW(i).thanhpho = ComboBox1.Text And TKW(i).huyen = ComboBox2.Text Then vunggio.Text = TKW(i).vunggio
        Next
        ' A zone not listed here leaves aplucgio with its previous value. For example, "II.B" sets
        ' 95.
        Select Case vunggio.Text
            Case "I.A" : aplucgio.Text = 55
            Case "II.A" : aplucgio.Text = 83
            Case "II.B" : aplucgio.Text = 95
            Case "III.A" : aplucgio.Text = 110
            Case "III.B" : aplucgio.Text = 125
            Case "IV.B" : aplucgio.Text = 155
            Case "V.B" : aplucgio.Text = 185
        End Select
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged only fires when the index actually changes, so Tinhgiotinh is called
    ''' directly when tab 1 is already open.
    ''' </summary>
    Private Sub Tinhtoan_Click(sender As Object, e As EventArgs) Handles Tinhtoan.Click
        ' Selecting tab 1 runs Tinhgiotinh through TabControl1_SelectedIndexChanged.
        If TabControl1.SelectedIndex = 1 Then Tinhgiotinh() Else TabControl1.SelectedIndex = 1
    End Sub

    Private Sub Exel_Click(sender As Object, e As EventArgs) Handles Exel.Click
        ' The open tab picks the sheet: the site and modes, the static wind (per height or per
        ' diaphragm), or the dynamic wind.
        Select Case TabControl1.SelectedIndex
            Case 0
                ExportTMC()
            Case 1
                If RadioButton1.Checked Then ExportGT1() Else ExportGT2()
            Case 2
                ExportGD()
        End Select
    End Sub

    ''' <summary>
    ''' A click on a storey row puts its name and height into Story_Te and H_te for Sua and Xoa.
    ''' </summary>
    Private Sub DG_Start_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Start.CellClick
        ' A click on the column header arrives with RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Selectedrow is the form-level field that Sua and Xoa act on. It keeps its value until
        ' another row is clicked.
        Selectedrow = e.RowIndex
        Story_Te.Text = DG_Start.Rows(Selectedrow).Cells(0).Value
        H_te.Text = DG_Start.Rows(Selectedrow).Cells(1).Value
    End Sub

    Private Sub But1_Click(sender As Object, e As EventArgs) Handles But1.Click
        ' Adds a new row from the two text boxes, without any check on their contents.
        DG_Start.Rows.Add(Story_Te.Text, H_te.Text)
    End Sub

    Private Sub Sua_Click(sender As Object, e As EventArgs) Handles Sua.Click
        ' Overwrites the row last clicked with the current text box values.
        DG_Start.Rows(Selectedrow).Cells(0).Value = Story_Te.Text
        DG_Start.Rows(Selectedrow).Cells(1).Value = H_te.Text
    End Sub

    Private Sub Xoa_Click(sender As Object, e As EventArgs) Handles Xoa.Click
        ' The grid's last row is its new-entry row, which cannot be removed.
        If Selectedrow < DG_Start.RowCount - 1 Then DG_Start.Rows.RemoveAt(Selectedrow)
    End Sub

    ''' <summary>
    ''' Opening the static wind tab always recalculates it.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            Tinhgiotinh()
        End If
    End Sub

    Private Sub Etabs974ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Etabs974ToolStripMenuItem.Click
        ' Opens Frm_HD1 modally.
        Dim frm As New Frm_HD1
        frm.ShowDialog()
    End Sub

    Private Sub Etabs20132017ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Etabs20132017ToolStripMenuItem.Click
        ' Opens Frm_HD2 modally.
        Dim frm As New Frm_HD2
        frm.ShowDialog()
    End Sub

    Private Sub Etabs2018202xToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Etabs2018202xToolStripMenuItem.Click
        ' Opens Frm_HD3 modally.
        Dim frm As New Frm_HD3
        frm.ShowDialog()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close and keeps the window open. Yes lets the close go ahead.
        Dim tl = MsgBox(" Bạn thực sự muốn thoát !!! ", MsgBoxStyle.YesNo + MsgBoxStyle.Information, " BELVATRO-Windload| Tính toán tải trọng gió")
        If tl = MsgBoxResult.No Then
            e.Cancel = True
        Else
        End If
    End Sub
End Class
