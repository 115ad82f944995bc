Imports System.IO
Imports System.Reflection
Imports NPOI.HSSF.UserModel
Imports _3T_BEAM_5574_2018

''' <summary>
''' Each test gets its own window, dialog answerer and temporary folder, all made by the field
''' initializers and the constructor, and Dispose undoes them in reverse.
''' </summary>
Public Class BeamTests
    Implements IDisposable

    ''' <summary>
    ''' Created before the window so that its timer is already answering any modal dialog; a dialog
    ''' with nothing queued is answered Cancel.
    ''' </summary>
    Private ReadOnly D As New Dialogs
    Private ReadOnly F As New Form1
    Private ReadOnly Before As String = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' A fresh folder per instance under the temp path, so Save As and export files from different
    ''' tests never meet; Dispose removes it with its contents.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "beam" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        ' The runner starts in bin/Debug; the program's C:\ paths open from the repo root.
        Directory.SetCurrentDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        ' Show comes after the directory change, so whatever the form's Load reads opens from the
        ' repo root.
        F.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' No is queued before Close because the close question answered Cancel keeps the window
        ' open, as the last file test shows.
        D.Answer(DialogResult.No)
        F.Close()
        D.Dispose()
        Directory.Delete(Dir, True)
        Directory.SetCurrentDirectory(Before)
    End Sub

    ''' <summary>
    ''' One grid row as text; an empty cell becomes "" through CStr.
    ''' </summary>
    Private Function Row(i As Integer) As String()
        Return F.DataGridView1.Rows(i).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    <Fact>
    Public Sub MaterialsLoadB30AndCB500VAndShowOnTab2()
        Assert.Equal({"17", "435"}, {F.Rb.Text, F.RS.Text})
        F.TabControl1.SelectedIndex = 1
        Assert.Equal({"B30", "CB-500V", "0.1", "17", "435"}, {F.BT2.Text, F.CT2.Text, F.Muy2.Text, F.RB2.Text, F.Rs2.Text})
    End Sub

    <Fact>
    Public Sub SteelProvidedGivesAreaAndRatioFromDigitsOnly()
        ' 3 bars of 20 mm give 9.42 cm² and 2 of 18 mm give 5.09 cm², so the area is 14.51.
        F.n1.Text = "3" : F.d1.Text = "20" : F.n2.Text = "2" : F.d2.Text = "18"
        Assert.Equal({"14.51", "0.86"}, {F.Atk.Text, F.la_utk.Text})
        ' OnKeyPress is protected, so reflection raises KeyPress as typing would; a letter comes
        ' back Handled (refused), a digit does not.
        Dim press = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim letter As New KeyPressEventArgs("x"c), digit As New KeyPressEventArgs("5"c)
        press.Invoke(F.n1, {letter}) : press.Invoke(F.n1, {digit})
        Assert.True(letter.Handled)
        Assert.False(digit.Handled)
    End Sub

    <Fact>
    Public Sub CalculateShowsTheExample()
        F.ToolStripButton2.PerformClick()
        Assert.Equal({"200", "30", "56", "0.125", "0.484", "0.367", "8.8", "Đạt"},
                     {F.la_M1.Text, F.la_b1.Text, F.La_h01.Text, F.la_am1.Text, F.La_xim1.Text, F.la_ar.Text, F.La_Asyc1.Text, F.la_KL.Text})
        Assert.Equal({"0.52", "1.73"}, {F.la_uyc.Text, F.la_hsat.Text})
    End Sub

    <Fact>
    Public Sub SaveBeamAddsOrOverwritesAndLoadCopiesItBack()
        ' The first Save needs only OK; the second meets the beam name already in the grid and is
        ' answered Yes, so row 0 takes the moment 150.
        D.Answer(DialogResult.OK)
        F.Save.PerformClick()
        Assert.Equal({"1", "D2-1", "Trên", "30", "60", "4", "56", "200", "0.125", "8.8", "0.52", "3d18", "3d18", "15.26", "0.91", "Đạt", "1.73"}, Row(0))
        F.M.Text = "150"
        D.Answer(DialogResult.Yes)
        F.Save.PerformClick()
        Assert.Equal(2, F.DataGridView1.RowCount)
        Assert.Equal("150", Row(0)(7))
        Assert.Equal({"Đã lưu xong dầm D2-1", "Dầm D2-1 đã có !!!" & vbCrLf & "Bạn có muốn ghi đè không ???"}, D.Messages)
        F.M.Text = "1" : F.n1.Text = "9" : F.d2.Text = "25"
        F.TabControl1.SelectedIndex = 1
        F.DataGridView1.CurrentCell = F.DataGridView1.Rows(0).Cells(0)
        ' Load copies the chosen row back over the changed fields and returns to the first tab.
        F.Load.PerformClick()
        Assert.Equal({"150", "3", "18", "0"}, {F.M.Text, F.n1.Text, F.d2.Text, CStr(F.TabControl1.SelectedIndex)})
    End Sub

    <Fact>
    Public Sub BeamFilesSaveAsSaveOpenAndTheCloseQuestion()
        Dim file = Path.Combine(Dir, "a.Beam")
        D.Answer(DialogResult.OK)
        F.Save.PerformClick()
        D.Answer(file, DialogResult.OK)
        F.SaveAsToolStripMenuItem.PerformClick()
        Assert.Equal("BELVATRO-Beam| " & file, F.Text)
        ' The title names the file that Save then writes, with no dialog.
        F.Tendam.Text = "D3" : F.Vitri.Text = "Dưới"
        D.Answer(DialogResult.OK)
        F.Save.PerformClick()
        ' After this the file holds one line per saved beam, D2-1 and D3.
        F.ToolStripButton5.PerformClick()
        Assert.Equal(2, IO.File.ReadAllLines(file).Length)

        Dim g As New Form1
        g.Show()
        D.Answer(file)
        g.ToolStripButton1.PerformClick()
        Assert.Equal(3, g.DataGridView1.RowCount)
        For i = 0 To 1
            Assert.Equal(Row(i), g.DataGridView1.Rows(i).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
        Next
        ' A cancelled Open keeps the title, and opening the file again replaces the rows.
        D.Answer(DialogResult.Cancel)
        g.ToolStripButton1.PerformClick()
        Assert.Equal("BELVATRO-Beam| " & file, g.Text)
        D.Answer(file)
        g.ToolStripButton1.PerformClick()
        Assert.Equal(3, g.DataGridView1.RowCount)
        ' Cancel to the close question leaves the window shown; No lets it close.
        D.Answer(DialogResult.Cancel)
        g.Close()
        Assert.True(g.Visible)
        D.Answer(DialogResult.No)
        g.Close()
        Assert.False(g.Visible)
    End Sub

    <Fact>
    Public Sub ReportStopsAtTheLicenceAndTheExportWritesTheCells()
        ' The report stops at the licence window; Dialogs records it by its type name and Cancel
        ' dismisses it.
        D.Answer(DialogResult.Cancel)
        F.ToolStripButton3.PerformClick()
        Assert.Equal({"frmk"}, D.Messages)

        Dim file = Path.Combine(Dir, "r.xls")
        D.Answer(DialogResult.OK)
        F.Save.PerformClick()
        ' The file name goes to the save dialog, then OK to the finishing message box.
        D.Answer(file, DialogResult.OK)
        F.EXportEXEL()
        Assert.Equal("Đã xuất xong dữ liệu !", D.Messages.Last)
        Dim sh = New HSSFWorkbook(IO.File.OpenRead(file)).GetSheetAt(0)
        Dim cell = Function(a As String) sh.GetRow(New NPOI.SS.Util.CellReference(a).Row).GetCell(New NPOI.SS.Util.CellReference(a).Col).ToString()
        Assert.Equal({"B30", "CB-500V", "17", "435", "0.1"}, {cell("D9"), cell("D10"), cell("G9"), cell("G10"), cell("D12")})
        ' The 17 letters B to R match the 17 grid columns, and row 16 holds the grid's first beam.
        Assert.Equal(Row(0), "BCDEFGHIJKLMNOPQR".Select(Function(c) cell(c & "16")).ToArray())
    End Sub

    <Fact>
    Public Sub MaterialTablesGiveRbAndRs()
        ' Index 4 gives 17, the Rb shown for the default B30.
        Dim rb = {8.5, 11.5, 13, 14.5, 17, 19.5, 22, 25, 27.5, 30, 33}
        For i = 0 To rb.Length - 1
            F.Betong.SelectedIndex = i
            Assert.Equal(rb(i).ToString, F.Rb.Text)
        Next
        ' Index 3 gives 435, the Rs of the default CB-500V.
        Dim rs = {210, 260, 350, 435}
        For i = 0 To rs.Length - 1
            F.Cotthep.SelectedIndex = i
            Assert.Equal(rs(i).ToString, F.RS.Text)
        Next
    End Sub

    <Fact>
    Public Sub MomentAboveAlphaRNeedsCompressionSteel()
        ' The example's 0.125 at 200 scales to 0.125 × 800 / 200 = 0.5, past the limit, so the
        ' steel area and ratio show T.T.D and the result fails.
        F.M.Text = "800"
        F.ToolStripButton2.PerformClick()
        Assert.Equal({"0.5", "T.T.D", "T.T.D", "K. Đạt"}, {F.la_am1.Text, F.La_Asyc1.Text, F.la_uyc.Text, F.la_KL.Text})
    End Sub
End Class
