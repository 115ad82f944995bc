Imports System.IO
Imports System.Reflection
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Util
Imports _3T_WindCheck

' The main window as the program opens it, shown so that Form1_Load builds the site table; the modal
' windows it opens are answered by Dialogs.
Public Class WindLoadTests
    Implements IDisposable

    Private Shared ReadOnly Fixtures As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../fixtures")) & "/"
    Private ReadOnly f As New Form1
    Private ReadOnly d As New Dialogs

    Public Sub New()
        ' The repo root, where C: links to and the programs find C:\BELVATRO-Soft.
        Directory.SetCurrentDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        Global._3T_WindCheck.My.MySettings.Default.FullTang1 = False
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        d.Dispose()
    End Sub

    Private Shared Function Column(g As DataGridView, c As Integer) As String()
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(c).Value)).ToArray()
    End Function

    ' Button4 with the 9.7.4 fixture, its success message answered.
    Private Sub Import974()
        d.Answer(Fixtures & "Etabs974.mdb", DialogResult.OK)
        f.Button4.PerformClick()
    End Sub

    ' Direction X, then the first mode below fL: the whole dynamic calculation.
    Private Sub DynamicX()
        Import974()
        f.Phuong.SelectedIndex = 0
        f.DangDD.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub ProvinceListsItsDistrictsAndTheDistrictGivesZoneAndW0()
        Assert.Equal(63, f.ComboBox1.Items.Count)
        Assert.Equal({"Thủ đô Hà Nội", "Quận Ba Đình", "II.B", "95", "B"}, {f.ComboBox1.Text, f.ComboBox2.Text, f.vunggio.Text, f.aplucgio.Text, f.Diahinh.Text})
        f.ComboBox1.SelectedItem = "TP Hải Phòng"
        Assert.Equal(15, f.ComboBox2.Items.Count)
        Assert.Equal("IV.B", f.vunggio.Text)
        f.ComboBox2.SelectedItem = "Huyện Bạch Long Vĩ"
        Assert.Equal({"V.B", "185"}, {f.vunggio.Text, f.aplucgio.Text})
    End Sub

    ' TCVN 2737-1995 table 4: W0 of each zone, reached through a district that lies in it.
    <Fact>
    Public Sub EveryZoneGivesItsW0()
        Dim w0 As New Dictionary(Of String, String) From {{"I.A", "55"}, {"II.A", "83"}, {"II.B", "95"}, {"III.A", "110"}, {"III.B", "125"}, {"IV.B", "155"}, {"V.B", "185"}}
        For Each z In w0.Keys
            Dim row = f.TKW.First(Function(t) t.vunggio = z)
            f.ComboBox1.SelectedItem = row.thanhpho
            f.ComboBox2.SelectedItem = row.huyen
            Assert.Equal({z, w0(z)}, {f.vunggio.Text, f.aplucgio.Text})
        Next
    End Sub

    ' Each version's button (and the menu, which reads 9.7.4) fills the storeys with their plan widths
    ' (TIML: Lx is the Y extent 8 m, Ly the X extent 12 m) and labels the modes (TTdaodong); the
    ' version's tables then give every storey its dynamic load.
    <Theory>
    <InlineData("Button4", "Etabs974.mdb", "9.7.4")>
    <InlineData("Menu", "Etabs974.mdb", "9.7.4")>
    <InlineData("Button2", "Etabs2016.mdb", "2016")>
    <InlineData("Button3", "Etabs2018.accdb", "2018")>
    Public Sub EachImportFillsStoreysWidthsAndModes(control As String, file As String, version As String)
        d.Answer(Fixtures & file, DialogResult.OK)
        If control = "Menu" Then f.OpenmdbToolStripMenuItem.PerformClick() Else CType(f.Controls.Find(control, True).Single(), Button).PerformClick()
        Assert.Equal({"Open", "Import dữ liệu thành công !"}, d.Captions)
        Assert.Equal(version, f.ETABS.Text)
        Assert.Equal({"STORY3", "STORY2", "STORY1"}, Column(f.DG_Start, 0))
        Assert.Equal({"3", "3.5", "4"}, Column(f.DG_Start, 1))
        Assert.Equal({"8", "8", "8"}, Column(f.DG_Start, 2))
        Assert.Equal({"12", "12", "12"}, Column(f.DG_Start, 3))
        Assert.Equal({"X1", "Y1", Nothing}, Column(f.DGDD, 6))
        f.Phuong.SelectedIndex = 0
        f.DangDD.SelectedIndex = 0
        Assert.Equal({"STORY3", "STORY2", "STORY1"}, Column(f.DGGD, 1))
        Assert.All(Column(f.DGGD, 10), Sub(v) Assert.True(CDbl(v) > 0))
    End Sub

    ' A mode with no Y participation at all is still named, and so are the modes after it.
    <Fact>
    Public Sub APureTranslationModeIsStillLabelled()
        f.ETABS.Text = "9.7.4"
        Dim t As New DataTable
        For Each c In {"Mode", "Period", "UX", "UY"}
            t.Columns.Add(c, GetType(Double))
        Next
        t.Rows.Add(1, 0.9, 70, 0)
        t.Rows.Add(2, 0.6, 0.1, 60)
        t.Rows.Add(3, 0.4, 5, 5)
        f.DGMoldal.DataSource = t
        f.TTdaodong()
        Assert.Equal({"X1", "Y1", Nothing}, Column(f.DGDD, 6))
    End Sub

    ' Mode values that are not numbers end the labelling with a message.
    <Fact>
    Public Sub AModeTableThatIsNotNumbersIsReported()
        f.ETABS.Text = "9.7.4"
        Dim t As New DataTable
        For Each c In {"Mode", "Period", "UX", "UY"}
            t.Columns.Add(c)
        Next
        t.Rows.Add(1, "x", 70, 0)
        t.Rows.Add(2, 0.6, 0.1, 60)
        f.DGMoldal.DataSource = t
        f.TTdaodong()
        Assert.Equal({" Vui lòng kiểm tra lại !"}, d.Captions)
    End Sub

    ' A dynamic run whose input is not a number (the ground offset) ends with a message after the
    ' static step's own.
    <Fact>
    Public Sub ADynamicRunThatFailsIsReported()
        Import974()
        f.Goctoado.Text = "x"
        f.Phuong.SelectedIndex = 0
        f.DangDD.SelectedIndex = 0
        Assert.Equal({"Open", "Import dữ liệu thành công !", "Vui lòng kiểm tra lại dữ liệu đầu vào", " Vui lòng kiểm tra lại !"}, d.Captions)
    End Sub

    ' A file without 007's tables fails with Jet and again with ACE: the retry's own handler ends it
    ' with one message, not an exception.
    <Fact>
    Public Sub Import974OfAFileWithoutItsTablesEndsInOneMessage()
        d.Answer(Fixtures & "EtabsKipIn.mdb")
        f.Button4.PerformClick()
        Assert.Equal("Kiểm tra lại dữ liệu đầu vào !", d.Captions.Last())
        Assert.Empty(Column(f.DG_Start, 0))
    End Sub

    <Fact>
    Public Sub StoreysAreAddedChangedAndDeletedByHand()
        f.Story_Te.Text = "T1" : f.H_te.Text = "3.6"
        f.But1.PerformClick()
        f.Story_Te.Text = "T2"
        f.But1.PerformClick()
        Dim click = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        click.Invoke(f.DG_Start, {New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal({"T1", "3.6"}, {f.Story_Te.Text, f.H_te.Text})
        f.H_te.Text = "4.2"
        f.Sua.PerformClick()
        Assert.Equal({"4.2", "3.6"}, Column(f.DG_Start, 1))
        f.Xoa.PerformClick()
        Assert.Equal({"T2"}, Column(f.DG_Start, 0))
    End Sub

    ' Storeys of 3, 3.5 and 4 m in zone II.B (95 daN/m²), terrain B: z 10.5, 7.5 and 4 m.
    <Fact>
    Public Sub TinhtoanGivesTheStaticWindPerHeightAndPerDiaphragm()
        f.DG_Start.Rows.Add("STORY3", 3, 8, 12)
        f.DG_Start.Rows.Add("STORY2", 3.5, 8, 12)
        f.DG_Start.Rows.Add("STORY1", 4, 8, 12)
        f.Tinhtoan.PerformClick()
        Assert.Equal(1, f.TabControl1.SelectedIndex)
        Assert.Equal({"10.5", "7.5", "4"}, Column(f.DG3, 3))
        Assert.Equal({"1.008", "0.94", "0.84"}, Column(f.DG3, 4))
        Assert.Equal({"1.15", "2.32", "2.39"}, Column(f.DG3, 5))
        Assert.Equal({"0.86", "1.74", "1.8"}, Column(f.DG3, 6))
        f.RadioButton2.Checked = True
        f.Tinhtoan.PerformClick()
        Assert.True(f.DG2.Visible)
        Assert.Equal({"16.08", "32.48", "33.52"}, Column(f.DG2, 9))
        Assert.Equal({"24.12", "48.72", "50.28"}, Column(f.DG2, 10))
        Assert.Empty(d.Captions)
    End Sub

    ' With FullTang1 the first storey carries its whole height and the whole base offset, per height
    ' and per diaphragm alike: (3.5 / 2 + 4 + 1) m at z = 5 m, k = 0.88.
    <Fact>
    Public Sub FullTang1TakesTheWholeFirstStoreyInBothGrids()
        Global._3T_WindCheck.My.MySettings.Default.FullTang1 = True
        f.Goctoado.Text = "1"
        f.DG_Start.Rows.Add("STORY2", 3.5, 8, 12)
        f.DG_Start.Rows.Add("STORY1", 4, 8, 12)
        f.Tinhtoan.PerformClick()
        f.RadioButton2.Checked = True
        f.Tinhgiotinh()
        Assert.Equal("4.51", Column(f.DG3, 5).Last())
        Assert.Equal("4.51", Column(f.DG2, 5).Last())
    End Sub

    ' Zone II.B: fL = 1.3 Hz keeps mode 1 (0.9 s) in X. ε = √(1.2·95·9.81)/(940·1.11) = 0.032,
    ' ξ = 1.44, ν = 0.827 (H 10.5 m, ρ 12 m), ψ = 11.45, Wp = M·ξ·ψ·y.
    <Fact>
    Public Sub DirectionAndModeGiveTheDynamicWind()
        Import974()
        f.Phuong.SelectedIndex = 0
        Assert.Equal({"Dạng 1"}, f.DangDD.Items.Cast(Of String))
        f.DangDD.SelectedIndex = 0
        Assert.Equal(2, f.TabControl1.SelectedIndex)
        Assert.Equal({"1", "0.9", "1.11", "0.032", "1.44", "11.45"}, {f.Mode.Text, f.chuky.Text, f.tanso.Text, f.Epxi.Text, f.dongluc.Text, f.phiy1.Text})
        Assert.Equal({"12", "26", "30"}, Column(f.DGGD, 5))
        Assert.Equal({"0.827", "0.827", "0.827"}, Column(f.DGPHIY, 2))
        Assert.Equal({"19.79", "11.54", "4.95"}, Column(f.DGGD, 10))
    End Sub

    ' In zone V (fL = 1.9 Hz) mode 2 (0.6 s) counts in Y; its areas are storey heights times Ly 12 m:
    ' (3 / 2) · 12, (3 / 2 + 3.5 / 2) · 12 and (3.5 / 2 + 4 / 2) · 12.
    <Fact>
    Public Sub DirectionYTakesHeightsTimesLy()
        f.ComboBox1.SelectedItem = "TP Hải Phòng"
        f.ComboBox2.SelectedItem = "Huyện Bạch Long Vĩ"
        Import974()
        f.Phuong.SelectedIndex = 1
        f.DangDD.SelectedIndex = 0
        Assert.Equal("2", f.Mode.Text)
        Assert.Equal({"18", "39", "45"}, Column(f.DGGD, 5))
        Assert.All(Column(f.DGGD, 11), Sub(v) Assert.True(CDbl(v) > 0))
    End Sub

    ' Button1 lists the X and Y modes (Form2), ButGT shows the width diagram (Form3).
    <Fact>
    Public Sub ModeListAndWidthDiagramOpen()
        Import974()
        Dim x As String() = Nothing, y As String() = Nothing
        d.Answer(New Action(Of Form)(Sub(w)
                                         x = Column(CType(w, Form2).DDX, 0)
                                         y = Column(CType(w, Form2).DDY, 0)
                                         w.Close()
                                     End Sub))
        f.TabControl1.SelectedIndex = 2
        f.Button1.PerformClick()
        f.ButGT.PerformClick()
        Assert.Equal({"X1"}, x)
        Assert.Equal({"Y1"}, y)
        Assert.Equal({"Thông tin dao động", "Bề rộng đón gió"}, d.Captions.Skip(2))
    End Sub

    ' The first-storey setting opens on the saved choice and saves the one ticked.
    <Fact>
    Public Sub FirstStoreySettingIsSaved()
        Dim half As Boolean
        d.Answer(New Action(Of Form)(Sub(w)
                                         Dim s = CType(w, fwintang1)
                                         half = s.CheckBox2.Checked
                                         s.CheckBox1.Checked = True
                                         s.Button1.PerformClick()
                                     End Sub))
        f.DiệnTruyềnTảiGióTầng1ToolStripMenuItem.PerformClick()
        Assert.True(half)
        Assert.True(Global._3T_WindCheck.My.MySettings.Default.FullTang1)
    End Sub

    ' Each export copies its template from BELVATRO-Soft/EXEL, fills it and keeps the last data row;
    ' the open tab (and the radio button on tab 1) picks the template.
    <Theory>
    <InlineData(1, False, "C29", "STORY1", "B30")>
    <InlineData(1, True, "K29", "33.52", "B30")>
    <InlineData(0, False, "D43", "X1", "H43")>
    <InlineData(2, True, "K14", "19.79", "K16")>
    Public Sub ExelWritesTheOpenTabsSheet(tab As Integer, perDiaphragm As Boolean, cell As String, value As String, other As String)
        DynamicX()
        f.RadioButton2.Checked = perDiaphragm
        f.TabControl1.SelectedIndex = tab
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xls")
        d.Answer(file, DialogResult.OK)
        f.Exel.PerformClick()
        Assert.Equal(" Đã xuất xong dữ liệu !", d.Captions.Last())
        Using s = IO.File.OpenRead(file)
            Dim sheet = New HSSFWorkbook(s).GetSheetAt(0)
            Dim text = Function(a As String)
                           Dim c = New CellReference(a)
                           Return sheet.GetRow(c.Row)?.GetCell(c.Col)?.ToString()
                       End Function
            Assert.Equal(value, text(cell))
            Assert.NotEmpty(text(other))
        End Using
        IO.File.Delete(file)
    End Sub

    ' About, the export guide, and closing, which asks first.
    <Fact>
    Public Sub AboutHelpAndCloseWithConfirmation()
        f.ThôngTinToolStripMenuItem.PerformClick()
        f.Etabs974ToolStripMenuItem.PerformClick()
        ' The video link reaches the browser stand-in (stubs/bin/web).
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.LinkLabel1, {New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0))})
        d.Answer(DialogResult.No)
        f.CloseToolStripMenuItem.PerformClick()
        Assert.False(f.IsDisposed)
        d.Answer(DialogResult.Yes)
        f.CloseToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal({"Thông tin", "Hướng dẫn lấy dữ liệu ETABS 9.7.4", " Bạn thực sự muốn thoát !!! ", " Bạn thực sự muốn thoát !!! "}, d.Captions)
    End Sub

    ' TCVN 2737-1995 table 5, read linearly between rows and at the end rows outside them.
    <Theory>
    <InlineData("B", 10, 1.0)>
    <InlineData("A", 12.5, 1.21)>
    <InlineData("C", 2, 0.47)>
    <InlineData("B", 500, 1.84)>
    Public Sub KzFollowsTable5(terrain As String, z As Double, k As Double)
        Assert.Equal(k, Funcition_Wind.hesok(terrain, z), 6)
    End Sub

    ' ξ of ε (δ = 0.3): the first value at ε = 0, interpolated, and the last value beyond ε = 0.2.
    <Theory>
    <InlineData(0.0, 1.2)>
    <InlineData(0.05, 1.575)>
    <InlineData(0.3, 2.15)>
    Public Sub XiFollowsTheCurve(eps As Double, xi As Double)
        Assert.Equal(xi, Funcition_Wind.HesoDL(eps), 6)
    End Sub

    ' ν of the first mode from the correlation table (ρ the mean width, χ the height): in the
    ' χ = 80 column, and between χ = 160 and 350.
    <Theory>
    <InlineData(80, 20, "0.68")>
    <InlineData(180, 20, "0.599")>
    Public Sub NuFollowsTheCorrelationTable(height As Double, rho As Double, nu As String)
        f.Phuong.SelectedIndex = 0
        f.DangDD.Text = "Dạng 1"
        f.DG_Start.Rows.Add("S", height, 0, rho)
        f.DGPHIY.Rows.Add("S")
        f.HSKKG()
        Assert.Equal(nu, CStr(f.DGPHIY.Rows(0).Cells(2).Value))
    End Sub

    ' A building taller than the table's 350 m has no ν: a message, not loads of 0 in silence.
    <Fact>
    Public Sub NuOutsideTheCorrelationTableIsReported()
        f.Phuong.SelectedIndex = 0
        f.DangDD.Text = "Dạng 1"
        f.DG_Start.Rows.Add("S", 400, 0, 20)
        f.DGPHIY.Rows.Add("S")
        f.HSKKG()
        Assert.Equal({" Vui lòng kiểm tra lại !"}, d.Captions)
    End Sub
End Class
