Imports System.IO
Imports System.Reflection
Imports _3T_PROKON_V2

' The main window as the program opens it (shown, so that its toolbar clicks and Form1_Load run), reading
' the ETABS fixtures of tests/fixtures; the modal windows it opens are answered by Dialogs.
Public Class ProkoncolumnsTests
    Implements IDisposable

    Private Shared ReadOnly Fixtures As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../fixtures")) & "/"
    Private ReadOnly f As New Form1
    Private ReadOnly d As New Dialogs

    Public Sub New()
        f.Show()
    End Sub

    ' Disposed here, not left to the finalizer, where Mono's progress bar host throws.
    Public Sub Dispose() Implements IDisposable.Dispose
        d.Dispose()
        f.Dispose()
    End Sub

    Private Shared Function Column(g As DataGridView, c As Integer) As String()
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(c).Value)).ToArray()
    End Function

    Private Shared Function Row(g As DataGridView, r As Integer) As String()
        Return g.Rows(r).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    ' The toolbar button of a version with its fixture, the success message answered.
    Private Sub Open(button As ToolStripItem, file As String)
        d.Answer(Fixtures & file, DialogResult.OK)
        button.PerformClick()
    End Sub

    Private Function Version(v As String) As ToolStripButton
        Return If(v = "974", f.ToolStripButton1, If(v = "2016", f.ToolStripButton2, f.ToolStripButton5))
    End Function

    Private Shared Function File(v As String) As String
        Return If(v = "974", "Etabs974.mdb", If(v = "2016", "Etabs2016.mdb", "Etabs2018.accdb"))
    End Function

    ' a. Each version's button loads its export: the sections and stories in the combos, the case in Truonghop.
    <Theory>
    <InlineData("974", "1", "BASE")>
    <InlineData("2016", "2", "Base")>
    <InlineData("2018", "3", "STORY1")>
    Public Sub EachVersionLoadsItsExport(v As String, truonghop As String, bottom As String)
        Open(Version(v), File(v))
        Assert.Equal({"DialogForm", "Import dữ liệu thành công !"}, d.Messages)
        Assert.Equal({"C40X40", "C30X60"}, f.section.Items.Cast(Of String))
        Assert.Equal({"STORY3", "STORY2", "STORY1"}, f.BeginStory.Items.Cast(Of String).Take(3))
        Assert.Equal({bottom, "STORY3"}, {f.BeginStory.Text, f.Endstory.Text})
        Assert.Equal(truonghop, f.Truonghop.Text)
        Assert.Equal("BELVATRO-Soft| Prokon Importer Columns - [" & Fixtures & File(v) & "]", f.Text)
    End Sub

    ' A file of another version lacks a table: its name is shown and the grids are left empty.
    <Fact>
    Public Sub MissingTableIsNamedAndNothingLoads()
        Open(f.ToolStripButton2, "Etabs974.mdb")
        Assert.Equal({"DialogForm", " Thiếu bảng "" Program Control "" , kiểm tra lại nhé ! "}, d.Messages)
        Assert.Null(f.DG1.DataSource)
        Assert.Empty(f.section.Items)
    End Sub

    ' The units must be KN-m (9.7.4): a file in other units is refused and cleared (here from the menu).
    <Fact>
    Public Sub OtherUnitsAreRefused()
        Open(f.Etabs974ToolStripMenuItem, "EtabsKipInColumns.mdb")
        Assert.Equal({"DialogForm", "Kiểm tra lại đơn vị (Đổi về KN-m) !"}, d.Messages)
        Assert.Null(f.DG1.DataSource)
        Assert.Empty(f.section.Items)
    End Sub

    ' A second export asks first: No keeps the loaded one, Yes clears it and the combos for the new one.
    <Fact>
    Public Sub SecondOpenAsksBeforeClearing()
        Open(f.ToolStripButton1, "Etabs974.mdb")
        d.Answer(DialogResult.No)
        f.ToolStripButton5.PerformClick()
        Assert.Equal("1", f.Truonghop.Text)
        d.Answer(DialogResult.Yes)
        Open(f.ToolStripButton5, "Etabs2018.accdb")
        Assert.Equal({"Bạn có muốn xóa hết dữ liệu cũ ?", "Bạn có muốn xóa hết dữ liệu cũ ?", "DialogForm"}, d.Messages.Skip(2).Take(3))
        Assert.Equal({"C40X40", "C30X60"}, f.section.Items.Cast(Of String))
        Assert.Equal(3, f.BeginStory.Items.Count)
        Assert.Equal("3", f.Truonghop.Text)
    End Sub

    ' b. Choosing a section lists its columns and shows its area (column 12, or 4 from 2018 on, where an
    ' empty column 12 must not hide it).
    <Theory>
    <InlineData("974")>
    <InlineData("2016")>
    <InlineData("2018")>
    Public Sub SectionListsItsColumnsAndArea(v As String)
        Open(Version(v), File(v))
        If v = "2018" Then CType(f.DG2.DataSource, DataTable).Rows(1)(12) = DBNull.Value
        f.section.SelectedItem = "C30X60"
        Assert.Equal({"C2"}, Column(f.DataGridView1, 0))
        Assert.Equal("0.18 m2", f.Area.Text)
    End Sub

    ' c. Compute (toolbar, menu or keypad +): one DGEX row per story and load of the listed column from
    ' its station triple, the last triple of the table included.
    <Theory>
    <InlineData("974")>
    <InlineData("2016")>
    <InlineData("2018")>
    Public Sub ComputeWritesTheLoadCases(v As String)
        Open(Version(v), File(v))
        f.section.SelectedItem = "C30X60"
        f.ToolStripButton3.PerformClick()
        Assert.Equal(6, Column(f.DGEX, 0).Length)
        Assert.Equal({"1", "[STORY3]-[C2]-[DEAD]", "621", "-17", "-23", "-17", "-23"}, Row(f.DGEX, 0))
        Assert.Equal({"6", "[STORY1]-[C2]-[LIVE]", "222", "-7", "-9", "-7", "-9"}, Row(f.DGEX, 5))
        Assert.Equal(1, f.Tab1.SelectedIndex)
        ' An empty force table gives an empty result, not an error.
        CType(f.DG1.DataSource, DataTable).Rows.Clear()
        f.ToolStripButton3.PerformClick()
        Assert.Empty(Column(f.DGEX, 0))
    End Sub

    ' The story range keeps the stories from BeginStory up to Endstory (9.7.4: Story Data's elevations; 2018 on:
    ' levels summed from the heights).
    <Theory>
    <InlineData("974")>
    <InlineData("2018")>
    Public Sub ComputeKeepsTheStoryRange(v As String)
        Open(Version(v), File(v))
        f.section.SelectedItem = "C30X60"
        f.BeginStory.SelectedItem = "STORY2"
        f.ToolStripButton3.PerformClick()
        Assert.Equal({"[STORY3]-[C2]-[DEAD]", "[STORY3]-[C2]-[LIVE]", "[STORY2]-[C2]-[DEAD]", "[STORY2]-[C2]-[LIVE]"}, Column(f.DGEX, 1))
    End Sub

    ' 2013-2017: the moments are found by their headers, also where a Step Type column moves M3 off column 10.
    <Fact>
    Public Sub Compute2016FindsM3ByItsHeader()
        Open(f.ToolStripButton2, "Etabs2016.mdb")
        Dim t = CType(f.DG1.DataSource, DataTable)
        f.DG1.DataSource = Nothing
        t.Columns.Add("Step Type").SetOrdinal(5)
        f.DG1.DataSource = t
        f.section.SelectedItem = "C30X60"
        f.XửLýToolStripMenuItem.PerformClick()
        Assert.Equal({"1", "[STORY3]-[C2]-[DEAD]", "621", "-17", "-23", "-17", "-23"}, Row(f.DGEX, 0))
    End Sub

    ' d. Copy: DGEX as tab-separated lines, from the toolbar and from Ctrl+C.
    <Fact>
    Public Sub CopyPutsDgexOnTheClipboard()
        Open(f.ToolStripButton1, "Etabs974.mdb")
        f.section.SelectedItem = "C30X60"
        f.ToolStripButton3.PerformClick()
        f.ToolStripButton4.PerformClick()
        Dim copied = Clipboard.GetText()
        Assert.StartsWith(vbCrLf & "1" & vbTab & "[STORY3]-[C2]-[DEAD]" & vbTab & "621" & vbTab & "-17" & vbTab & "-23" & vbTab & "-17" & vbTab & "-23" & vbCrLf & "2" & vbTab, copied.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
        Clipboard.SetText("-")
        GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Control Or Keys.C)})
        Assert.Equal(copied, Clipboard.GetText())
    End Sub

    ' e. Help: each version's export guide opens.
    <Fact>
    Public Sub HelpMenuOpensTheGuides()
        f.Etabs974ToolStripMenuItem1.PerformClick()
        f.Etabs20132016ToolStripMenuItem1.PerformClick()
        f.Etabs2018ToolStripMenuItem1.PerformClick()
        Assert.Equal({"Frm_HD1", "Frm_HD2", "Frm_HD3"}, Application.OpenForms.Cast(Of Form).Select(Function(w) w.Name).Where(Function(n) n.StartsWith("Frm_HD")).ToArray())
        ' The web link reaches the browser stand-in (stubs/bin/web).
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.LinkLabel1, {New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0))})
    End Sub
End Class
