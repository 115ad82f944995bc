Imports System.Reflection
Imports _3T_PROKON_V2

' 009 through its window: the loaders read the Access fixtures of tests/fixtures through stubs/OleDb, and the
' modal windows they open (file dialog, message boxes, help) are answered as a user would.
Public Class ProkonWallTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh window, shown by the
    ''' constructor.
    ''' </summary>
    Private ReadOnly f As New Form1

    Public Sub New()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the window asks for confirmation, so Yes is given to let the form go.
        Answer(Sub() f.Dispose(), "Yes")
    End Sub

    ' Runs act and answers each modal window it opens with the next reply: a fixture file for the file dialog,
    ' Yes/No/OK for a message box, anything else closes the window. Returns each window's message or caption.
    Private Shared Function Answer(act As Action, ParamArray replies() As String) As List(Of String)
        ' answered keeps handled windows, so a window that is still closing is not answered again
        ' on the next tick.
        Dim seen As New List(Of String), answered As New HashSet(Of Form)
        ' A Windows Forms timer ticks only while messages are pumped, which the modal loop inside
        ' act does, so each modal window is handled from within that loop.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The last modal window not yet answered is the newest one.
                               Dim w = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso Not answered.Contains(o))
                               If w Is Nothing Then Return
                               answered.Add(w)
                               ' The replies are used in the order the windows appear; any window
                               ' beyond them gets "", which means OK or close.
                               Dim reply = If(seen.Count < replies.Length, replies(seen.Count), "")
                               ' A message box is recognised by a private msgbox_text field on its
                               ' type, and its text is recorded.
                               Dim text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                               If text IsNot Nothing Then
                                   seen.Add(text.GetValue(w))
                                   ' Any reply other than Yes or No gives OK.
                                   w.DialogResult = If(reply = "No", DialogResult.No, If(reply = "Yes", DialogResult.Yes, DialogResult.OK))
                               ElseIf w.GetType().Name = "DialogForm" Then
                                   seen.Add(w.Text)
                                   ' The editable combo box of the file dialog gets the fixture's
                                   ' full path. Open is queued with BeginInvoke, so it is clicked
                                   ' after this tick returns.
                                   w.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Fixture(reply)
                                   w.BeginInvoke(New Action(AddressOf w.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick))
                               Else
                                   seen.Add(w.Text)
                                   w.Close()
                               End If
                           End Sub
        t.Start()
        act()
        ' The timer stops once act returns, so a window opened later is not answered.
        t.Dispose()
        Return seen
    End Function

    ' tests/fixtures, seen from this assembly's folder (the runner's current folder).
    Private Shared Function Fixture(file As String) As String
        ' The path goes three folders up from the assembly folder, then into fixtures.
        Return IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../fixtures", file))
    End Function

    Private Function Load(button As ToolStripItem, file As String) As List(Of String)
        ' The file dialog gets the fixture, and the message that follows gets OK.
        Return Answer(Sub() button.PerformClick(), file, "OK")
    End Function

    Private Sub AddPier(name As String)
        f.section.Text = name
        f.Button3.PerformClick()
    End Sub

    Private Shared Sub Click(link As LinkLabel)
        ' OnLinkClicked is protected, so it is invoked by reflection with the label's first link.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Private Function Row(i As Integer) As String
        Return String.Join(" ", f.DGEX.Rows(i).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
    End Function

    <Fact>
    Public Sub Open974LoadsTheFourTablesListsPiersAndStoriesAndComputesTheRotatedForces()
        ' Two windows are answered: the file dialog captioned "Open" and the result message.
        Assert.Equal({"Open", "Import dữ liệu thành công !"}, Load(f.ToolStripButton1, "Etabs974.mdb"))
        Dim forces = CType(f.DG1.DataSource, DataTable)
        Assert.Equal("Story Pier Load Loc P V2 V3 T M2 M3", String.Join(" ", forces.Columns.Cast(Of DataColumn)))
        Assert.Equal(GetType(Double), forces.Columns("P").DataType)
        Assert.Equal(24, forces.Rows.Count)
        Assert.Equal({"P1", "P2"}, f.section.Items.Cast(Of String))
        ' The stories are listed top-down; BeginStory starts at the bottom and Endstory at the
        ' top.
        Assert.Equal({"STORY3", "STORY2", "STORY1", "BASE"}, f.BeginStory.Items.Cast(Of String))
        Assert.Equal("BASE", f.BeginStory.Text)
        Assert.Equal("STORY3", f.Endstory.Text)
        ' Truonghop marks the loader: "1" here, "2" and "3" for the later loaders.
        Assert.Equal("1", f.Truonghop.Text)
        Assert.EndsWith("Etabs974.mdb]", f.Text)

        AddPier("P1")
        AddPier("P2")
        f.xulyetab974()
        ' Per story, pier and load: |P| of the Bottom row, the Top and Bottom moments turned by the pier's axis angle.
        Assert.Equal(12, f.DGEX.RowCount - 1)
        Assert.Equal("1 [STORY3]-[P1]-[DEAD] 316 31.1 -61.1 32.1 -62.1", Row(0))
        Assert.Equal("3 [STORY3]-[P2]-[DEAD] 326 62.1 32.1 63.1 33.1", Row(2))
        Assert.Equal("12 [STORY1]-[P2]-[LIVE] 127 22.2 12.2 23.2 13.2", Row(11))
    End Sub

    <Fact>
    Public Sub Open2016TakesTheStoryRangeChosen()
        Answer(Sub() f.Etabs20132016ToolStripMenuItem.PerformClick(), "Etabs2016.mdb", "OK")
        Assert.Equal("2", f.Truonghop.Text)
        AddPier("P2")
        ' With Endstory still at the top, STORY2 as the start keeps only STORY3 and STORY2.
        f.BeginStory.Text = "STORY2"
        f.xulyetab2016()
        Assert.Equal({"1 [STORY3]-[P2]-[DEAD] 326 62.1 32.1 63.1 33.1", "2 [STORY3]-[P2]-[LIVE] 327 62.2 32.2 63.2 33.2",
                      "3 [STORY2]-[P2]-[DEAD] 226 42.1 22.1 43.1 23.1", "4 [STORY2]-[P2]-[LIVE] 227 42.2 22.2 43.2 23.2"},
                     Enumerable.Range(0, f.DGEX.RowCount - 1).Select(AddressOf Row))
    End Sub

    <Fact>
    Public Sub Open2018AddsUpStoryHeightsAndReadsTheLocationLayout()
        Load(f.ToolStripButton5, "Etabs2018.accdb")
        Assert.Equal("3", f.Truonghop.Text)
        Assert.Equal({"STORY3", "STORY2", "STORY1"}, f.Endstory.Items.Cast(Of String))
        ' The elevations add up from the bottom: 4.0, then 4.0 + 3.5 = 7.5, then 7.5 + 3.0 = 10.5.
        Assert.Equal({10.5, 7.5, 4.0}, Enumerable.Range(0, 3).Select(Function(i) CDbl(f.DG3.Rows(i).Cells(3).Value)))
        AddPier("P1")
        f.BeginStory.Text = "STORY1"
        f.Endstory.Text = "STORY2"
        f.xulyetab2018()
        Assert.Equal({"1 [STORY2]-[P1]-[DEAD] 216 21.1 -41.1 22.1 -42.1", "2 [STORY2]-[P1]-[LIVE] 217 21.2 -41.2 22.2 -42.2",
                      "3 [STORY1]-[P1]-[DEAD] 116 11.1 -21.1 12.1 -22.1", "4 [STORY1]-[P1]-[LIVE] 117 11.2 -21.2 12.2 -22.2"},
                     Enumerable.Range(0, f.DGEX.RowCount - 1).Select(AddressOf Row))
        ' An empty force table gives no rows, not an error.
        CType(f.DG1.DataSource, DataTable).Rows.Clear()
        f.xulyetab2018()
        ' Only the empty new row remains.
        Assert.Equal(1, f.DGEX.RowCount)
    End Sub

    <Fact>
    Public Sub UnitsOtherThanKNmClearTheGrids()
        Assert.Equal({"Open", "Kiểm tra lại đơn vị (Đổi về KN-m) !"}, Load(f.Etabs974ToolStripMenuItem, "EtabsKipIn.mdb"))
        ' The loader clears the grids instead of keeping data in other units.
        Assert.Null(f.DG1.DataSource)
        Assert.Empty(f.section.Items)
    End Sub

    <Fact>
    Public Sub AMissingTableIsNamedAndTheGridsCleared()
        ' A 9.7.4 file has no "Program Control", which the 2013-2017 loader reads fourth.
        Assert.Equal({"Open", " Thiếu bảng "" Program Control "" , kiểm tra lại nhé ! "}, Load(f.ToolStripButton2, "Etabs974.mdb"))
        Assert.Null(f.DG1.DataSource)
    End Sub

    <Fact>
    Public Sub AFileTheEngineCannotOpenShowsTheImportHelp()
        ' A file that is not a database makes the open fail; the help window's caption is what
        ' gets recorded.
        Assert.Equal({"Open", "Hướng dẫn fix lỗi import"}, Answer(Sub() f.ToolStripButton5.PerformClick(), "../fixtures/JetWriter.vb"))
        Assert.Null(f.DG1.DataSource)
    End Sub

    <Fact>
    Public Sub OpeningAgainAsksFirstAndNoKeepsTheData()
        Load(f.ToolStripButton1, "Etabs974.mdb")
        ' No keeps all 24 force rows; Yes in the next call goes on to the file dialog.
        Assert.Equal({"Bạn có muốn xóa hết dữ liệu cũ ?"}, Answer(Sub() f.ToolStripButton1.PerformClick(), "No"))
        Assert.Equal(24, CType(f.DG1.DataSource, DataTable).Rows.Count)
        Assert.Equal({"Bạn có muốn xóa hết dữ liệu cũ ?", "Open", "Import dữ liệu thành công !"},
                     Answer(Sub() f.ToolStripButton2.PerformClick(), "Yes", "Etabs2016.mdb", "OK"))
        Assert.Equal({"P1", "P2"}, f.section.Items.Cast(Of String))
        Assert.Equal("2", f.Truonghop.Text)
    End Sub

    <Fact>
    Public Sub Button3AddsTheChosenPierOnceAndStoriesFollowTheChoice()
        Load(f.ToolStripButton1, "Etabs974.mdb")
        AddPier("P1")
        ' Answer with no replies gives the message box OK.
        Assert.Equal({"Đã có Pier P1, vui lòng kiểm tra lại!"}, Answer(Sub() AddPier("P1")))
        f.section.Text = ""
        Assert.Equal({"Chưa chọn Pier để thêm, vui lòng kiểm tra lại!"}, Answer(Sub() f.Button3.PerformClick()))
        ' In STORY3, STORY2, STORY1, BASE, index 2 is STORY1 and index 1 is STORY2; the pier's
        ' grid row follows both choices.
        f.BeginStory.SelectedIndex = 2
        f.Endstory.SelectedIndex = 1
        Assert.Equal("P1 STORY1 STORY2", String.Join(" ", f.DataGridView1.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
        Assert.Equal(2, f.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub ComputeIsBehindTheLicence()
        Load(f.ToolStripButton1, "Etabs974.mdb")
        AddPier("P1")
        ' Without the licence, both compute entries show only this window and DGEX keeps just its
        ' new row.
        Assert.Equal({"BELVATRO-Soft"}, Answer(Sub() f.ToolStripButton3.PerformClick()))
        Assert.Equal({"BELVATRO-Soft"}, Answer(Sub() f.XửLýToolStripMenuItem.PerformClick()))
        Assert.Equal(1, f.DGEX.RowCount)
    End Sub

    <Fact>
    Public Sub CopyPutsDgexOnTheClipboardTabSeparated()
        Load(f.ToolStripButton1, "Etabs974.mdb")
        AddPier("P1")
        f.xulyetab974()
        f.ToolStripButton4.PerformClick()
        Dim lines = Clipboard.GetText().Split({Environment.NewLine}, StringSplitOptions.None)
        ' The copied text starts with an empty line, then the rows with tab-separated cells.
        Assert.Equal("", lines(0))
        Assert.Equal("1" & vbTab & "[STORY3]-[P1]-[DEAD]" & vbTab & "316" & vbTab & "31.1" & vbTab & "-61.1" & vbTab & "32.1" & vbTab & "-62.1", lines(1))
        Assert.Equal(9, lines.Length)
    End Sub

    <Fact>
    Public Sub HelpWindowsOpenAndClosingAsksToConfirm()
        f.Etabs974ToolStripMenuItem1.PerformClick()
        f.Etabs20132016ToolStripMenuItem1.PerformClick()
        f.Etabs2018ToolStripMenuItem1.PerformClick()
        Dim guides = Application.OpenForms.OfType(Of Form).Where(Function(w) w.Text.StartsWith("Hướng dẫn lấy dữ liệu ETABS")).ToList()
        Assert.Equal({"Hướng dẫn lấy dữ liệu ETABS 9.7.4", "Hướng dẫn lấy dữ liệu ETABS 2013-2017", "Hướng dẫn lấy dữ liệu ETABS 2018"}, guides.Select(Function(w) w.Text))
        guides.ForEach(Sub(w) w.Close())
        ' LinkLabel3 opens the 9.7.4 guide as a modal window, which Answer closes.
        Assert.Equal({"Hướng dẫn lấy dữ liệu ETABS 9.7.4"}, Answer(Sub() Click(f.LinkLabel3)))
        ' The web links reach the browser stand-in (stubs/bin/web) and the window stays.
        Click(f.LinkLabel1)
        Click(New Frm_huongdan().LinkLabel1)
        ' No cancels the close, so the window stays visible.
        Assert.Equal({" Bạn thực sự muốn thoát !!! "}, Answer(Sub() f.Close(), "No"))
        Assert.True(f.Visible)
        Assert.Equal({" Bạn thực sự muốn thoát !!! "}, Answer(Sub() f.Close(), "Yes"))
        Assert.False(f.Visible)
    End Sub
End Class
