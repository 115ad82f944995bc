Imports System.IO
Imports System.Reflection
Imports _3T_Bulong
Imports NPOI.HSSF.UserModel

Public Class BoltsTests
    ' The window as the program opens it, shown so that Form1_Load fills the materials.
    Private ReadOnly f As New Form1

    Public Sub New()
        f.Show()
        Application.DoEvents()
    End Sub

    ' M20 bolts of grade 8.8 (Rc 3200, Rk 4000) on a 16 mm CCT34 plate of the finished kind
    ' (Rem 4350): [Nk] = 2.45 × 4000 / 100 = 98, [Nc] = 3.14 × 3200 / 100 = 100.48,
    ' bearing 20 × 16 × 4350 / 10000 = 139.2. Four bolts at (0, 0), (100, 0), (0, 200), (100, 200).
    Private Sub FourBolts()
        f.cuongdoBL.SelectedItem = "8.8"
        f.DKBL.SelectedItem = "20"
        For Each b In {({0, 0}), ({100, 0}), ({0, 200}), ({100, 200})}
            f.DG1.Rows.Add(Nothing, b(0), b(1))
        Next
    End Sub

    Private Shared Function Cells(g As DataGridView, row As Integer) As String
        Return String.Join(" ", g.Rows(row).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
    End Function

    ' Where the panel shows magenta on screen (the bolt circles): the smallest rectangle round it.
    Private Function Magenta() As Rectangle
        Dim p = f.Panel1
        Dim r = Rectangle.Empty
        Using bmp As New Bitmap(p.Width, p.Height), g = Graphics.FromImage(bmp)
            g.CopyFromScreen(p.PointToScreen(Point.Empty), Point.Empty, p.Size)
            For x = 0 To bmp.Width - 1
                For y = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = Color.Magenta.ToArgb() Then r = If(r.IsEmpty, New Rectangle(x, y, 1, 1), Rectangle.Union(r, New Rectangle(x, y, 1, 1)))
                Next
            Next
        End Using
        Return r
    End Function

    <Fact>
    Public Sub MaterialsFollowTheSelections()
        f.LoaiBL.SelectedItem = "Thô"
        f.Banma.SelectedItem = "CCT38"
        f.cuongdoBL.SelectedItem = "8.8"
        f.DKBL.SelectedItem = "20"
        Assert.Equal({"4650", "3200", "4000", "3.14", "2.45", "98", "100.48"},
                     {f.RM.Text, f.RC.Text, f.RK.Text, f.abl.Text, f.athbl.Text, f.NK.Text, f.NC.Text})
    End Sub

    <Fact>
    Public Sub BoltTypeChangesTheBearingTable()
        f.Banma.SelectedItem = "CCT42"
        f.LoaiBL.SelectedItem = "Thô"
        Assert.Equal("5400", f.RM.Text)
        f.LoaiBL.SelectedItem = "Cường độ cao"
        Assert.Equal("6000", f.RM.Text)
    End Sub

    <Fact>
    Public Sub TypedBoltsAreNumberedAndDrawnAgainOnPanelClick()
        FourBolts()
        f.DG1.Rows(3).Cells(0).Value = "9"
        Assert.Equal({"1", "2", "3", "4"}, Enumerable.Range(0, 4).Select(Function(i) CStr(f.DG1.Rows(i).Cells(0).Value)))
        Dim drawn = Magenta()
        Assert.False(drawn.IsEmpty)
        f.Panel1.Refresh()
        Assert.True(Magenta().IsEmpty)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Panel1, {EventArgs.Empty})
        Assert.Equal(drawn, Magenta())
    End Sub

    ' A plate wider than high: 200 + 50 + 50 mm fill the 300 px panel, so bolt 1 stands 50 px
    ' from the left edge and 10 px above the bottom edge, which lies 10 px below the centre line,
    ' with a radius of 20 / 2 × 1.2 = 12 px: circles round (52, 148) and (252, 148), drawn with a
    ' 2 px pen, cover x 39 to 264 and y 135 to 160.
    <Fact>
    Public Sub WidePlateDrawsBoltsAtTheirEdgeDistances()
        f.DKBL.SelectedItem = "20"
        f.XX1.Text = "50"
        f.XX2.Text = "50"
        f.YY1.Text = "10"
        f.YY2.Text = "10"
        f.DG1.Rows.Add(Nothing, 0, 0)
        f.DG1.Rows.Add(Nothing, 200, 0)
        Assert.Equal(New Rectangle(39, 135, 226, 26), Magenta())
    End Sub

    ' N = 40, Mx = 20, My = 10: each bolt -40 / 4 + 20 / 80000 × y × 1000 + 10 / 20000 × x × 1000.
    <Fact>
    Public Sub TensionCheckWorkedByHand()
        FourBolts()
        f.NN.Text = "40"
        f.MXX.Text = "20"
        f.MYY.Text = "10"
        f.ToolStripButton1.PerformClick()
        Assert.Equal("4 100 200 10 50 50 90", Cells(f.DG2, 3))
        Assert.Equal("1 0 0 10 0 0 -10", Cells(f.DG2, 0))
        Assert.Equal({"90", "98", "≤", "1.09"}, {f.Nmax.Text, f.NKCheck.Text, f.SS1.Text, f.HSAT1.Text})
    End Sub

    ' Qx = 20, Qy = 40, Mz = 10 about the centre (50, 100), Σ(Lx² + Ly²) = 50000: bolt 2 at
    ' Lx = 50, Ly = -100 takes (5 + 20, 10 + 10), √(25² + 20²) = 32.02 against [Nc] = 100.48.
    <Fact>
    Public Sub ShearCheckWorkedByHand()
        FourBolts()
        f.QX.Text = "20"
        f.QY.Text = "40"
        f.MZZ.Text = "10"
        f.XửLýToolStripMenuItem.PerformClick()
        Assert.Equal("2 100 0 5 10 20 10 32.02", Cells(f.DG3, 1))
        Assert.Equal("4 100 200 5 10 -20 10 25", Cells(f.DG3, 3))
        Assert.Equal("2 100 0 50 2500 -100 10000", Cells(f.DG4, 1))
        Assert.Equal({"32.02", "139.2", "139.2", "100.48", "≤", "3.14"},
                     {f.Qmax.Text, f.NBLX.Text, f.NBLY.Text, f.Qcheck.Text, f.SS2.Text, f.HSAT2.Text})
    End Sub

    ' A 2 mm plate bears 20 × 2 × 4350 / 10000 = 17.4 kN, less than [Nc], and fails under 32.02.
    <Fact>
    Public Sub ThinPlateBearingGovernsAndFails()
        FourBolts()
        f.BM1.Text = "2"
        f.QX.Text = "20"
        f.QY.Text = "40"
        f.MZZ.Text = "10"
        f.ToolStripButton1.PerformClick()
        Assert.Equal({"17.4", ">", "0.54"}, {f.Qcheck.Text, f.SS2.Text, f.HSAT2.Text})
        Assert.Equal(Color.Red, f.HSAT2.ForeColor)
    End Sub

    <Fact>
    Public Sub EmptyGridGivesNoBolts()
        f.ToolStripButton1.PerformClick()
        Assert.Equal({1, 1, "0", "0"}, {f.DG2.RowCount, f.DG3.RowCount, f.Nmax.Text, f.Qmax.Text})
    End Sub

    <Fact>
    Public Sub ReportWritesInputsResultsAndBolts()
        FourBolts()
        f.NN.Text = "40"
        f.MXX.Text = "20"
        f.MYY.Text = "10"
        f.ToolStripButton1.PerformClick()
        Dim file = Path.GetTempFileName()
        ' C:\BELVATRO-Soft is the repo's folder through the link C: in the repo root.
        Directory.SetCurrentDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        f.XuatExcel(file)
        Using s = IO.File.OpenRead(file)
            Dim sh = New HSSFWorkbook(s).GetSheetAt(0)
            Assert.Equal("Đường kính bulông (mm)", sh.GetRow(4).GetCell(1).StringCellValue)
            Assert.Equal(20, sh.GetRow(4).GetCell(3).NumericCellValue)
            Assert.Equal(90, sh.GetRow(24).GetCell(3).NumericCellValue)
            Assert.Equal(90, sh.GetRow(39).GetCell(7).NumericCellValue)
            Assert.Equal(0, sh.GetRow(39).GetCell(16).NumericCellValue)
        End Using
    End Sub
End Class
