Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports _3T_Soft

''' <summary>
''' IClassFixture shares one NewsSite, with one server process and one folder, across every test in
''' the class, while this constructor runs again before each test.
''' </summary>
Public Class SoftTests
    Implements IClassFixture(Of NewsSite), IDisposable
    Private ReadOnly site As NewsSite
    Private ReadOnly f As New Form1
    ''' <summary>
    ''' The default settings object belongs to the whole process, so values written by one test
    ''' remain for later tests unless those tests set them again.
    ''' </summary>
    Private ReadOnly settings As Global._3T_Soft.My.MySettings = Global._3T_Soft.My.MySettings.Default

    Public Sub New(site As NewsSite)
        Me.site = site
        site.Posts(5)
        site.Newest("0.1")
        ' Deleting opened.txt makes Opened report only what the current test started; File.Delete
        ' does not throw when the file is missing.
        File.Delete(Path.Combine(site.Dir, "opened.txt"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToArray copies the list first because closing a form removes it from
        ' Application.OpenForms during the loop.
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray()
            o.Close()
        Next
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Runs a step that may end in a modal dialog (a message box, the licence form), closes the dialog as
    ''' a user would and gives back what it said; Nothing when no dialog showed.
    ''' </summary>
    Private Function Answer(stepTaken As Action) As String
        Dim said As String = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Each tick closes every modal form that is open, so stacked
                               ' dialogs are all closed; said keeps the text of the last one
                               ' closed.
                               For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal).ToArray()
                                   Dim text = d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   ' Forms without msgbox_text, such as the licence form, are
                                   ' described by joining the texts of their top-level controls.
                                   said = If(text Is Nothing, String.Join(" ", d.Controls.Cast(Of Control).Select(Function(c) c.Text)), CStr(text.GetValue(d)))
                                   d.Close()
                               Next
                           End Sub
        t.Start()
        stepTaken()
        t.Stop()
        t.Dispose()
        Return said
    End Function

    ''' <summary>Starts the window; the licence stand-in refuses, so its form shows and is closed.</summary>
    Private Sub Start()
        Assert.Contains("licence is not valid", Answer(AddressOf f.Show))
    End Sub

    Private Function Press(b As Button) As String
        ' Button.PerformClick raises Click only when the button can be selected, so its tab page
        ' is brought forward first; the cast throws for a button that is not directly on a
        ' TabPage.
        f.TabControl1.SelectedTab = CType(b.Parent, TabPage)
        Return Answer(AddressOf b.PerformClick)
    End Function

    Private Shared Sub Click(news As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(news, {New LinkLabelLinkClickedEventArgs(news.Links(0))})
    End Sub

    ''' <summary>Running programs this test process started, each as (pid, command line).</summary>
    Private Shared Function Children() As List(Of KeyValuePair(Of Integer, String))
        Dim found As New List(Of KeyValuePair(Of Integer, String))
        For Each d As String In Directory.GetDirectories("/proc").Where(Function(p) Path.GetFileName(p).All(AddressOf Char.IsDigit))
            Try
                ' /proc/<pid>/stat reads "pid (name) state ppid …"; splitting after the last ")"
                ' keeps spaces in the name from shifting the fields, so stat(0) is the state and
                ' stat(1) is the parent pid.
                Dim stat As String() = File.ReadAllText(d & "/stat").Split(")"c).Last().Trim().Split(" "c)
                ' Zombie entries are skipped; an IOException, raised when a process exits between
                ' the listing and the read, just leaves it out.
                If stat(0) <> "Z" AndAlso CInt(stat(1)) = Process.GetCurrentProcess().Id Then
                    found.Add(New KeyValuePair(Of Integer, String)(CInt(Path.GetFileName(d)), File.ReadAllText(d & "/cmdline")))
                End If
            Catch ex As IOException
            End Try
        Next
        Return found
    End Function

    <Fact>
    Public Sub StartShowsTheNewestThreeTitlesAtTheBottomRight()
        Start()
        Assert.Equal({"Bài 5", "Bài 4", "Bài 3"}, {f.New1.Text, f.New2.Text, f.New3.Text})
        Assert.Equal({"Bài 5", "Bài 4", "Bài 3"}, {settings.Tintuc1, settings.Tintuc2, settings.Tintuc3})
        Assert.Equal("http://news.example/Site/bai-3.html", settings.Link3)
        Dim area = Screen.PrimaryScreen.WorkingArea
        ' The window is expected 305 by 290 pixels in from the bottom-right corner of the working
        ' area.
        Assert.Equal(New Point(area.Width - 305, area.Height - 290), f.Location)
        Assert.False(f.Khoidong.Checked)
    End Sub

    <Fact>
    Public Sub FewerThanThreePostsKeepTheSavedTitles()
        settings.Tintuc1 = "cũ 1"
        settings.Tintuc2 = "cũ 2"
        settings.Tintuc3 = "cũ 3"
        site.Posts(2)
        Start()
        Assert.Equal({"cũ 1", "cũ 2", "cũ 3"}, {f.New1.Text, f.New2.Text, f.New3.Text})
        Assert.Equal(3, f.DG1.RowCount)
    End Sub

    <Fact>
    Public Sub NewsTitleOpensItsPostAndShowListsEveryPost()
        ' The news stand-in's posts: their addresses open through the web stand-in (stubs/bin/web), which hands them to xdg-open.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/News/data/Site/Baiviet.txt"), Path.Combine(site.Dir, "Site", "Baiviet.txt"), True)
        ' With an executable named xdg-open on PATH, the launch is written to opened.txt as
        ' "xdg-open <address>".
        site.Openable("xdg-open")
        Start()
        Click(f.New2)
        Assert.Equal("xdg-open http://news.example/Site/tai-trong-gio.html", site.Opened())
        f.ShowToolStripMenuItem1.PerformClick()
        Dim list As Frm_Post = Application.OpenForms.OfType(Of Frm_Post).Single()
        Assert.Equal(5, list.DG2.RowCount)
        Assert.Equal({5, "Thiết kế dầm theo TCVN 5574-2018", "http://news.example/Site/dam-5574-2018.html"}, list.DG2.Rows(4).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))
    End Sub

    <Fact>
    Public Sub NewsLinkThatIsNoWebAddressIsNotStarted()
        site.Openable("run-me")
        site.Posts(3, "run-me")
        Start()
        Click(f.New1)
        Click(f.New3)
        ' Although a run-me executable exists on PATH, nothing is recorded, so a link that is not
        ' a web address is never started.
        Assert.Equal("", site.Opened())
    End Sub

    <Fact>
    Public Sub ButtonsAndMenuItemsStartTheSuitesPrograms()
        Start()
        ' The pids recorded beforehand keep older child processes out of the comparison.
        Dim before = Children().Select(Function(c) c.Key).ToList()
        For Each b As Button In {f.Button2, f.Bolts, f.Button6, f.QiuckCal, f.Button9, f.Button7}
            Assert.Null(Press(b))
        Next
        For Each m As ToolStripMenuItem In {f.BoltToolStripMenuItem, f.ToolStripMenuItem4, f.ToolStripMenuItem3, f.WinloadToolStripMenuItem, f.ProkonWallToolStripMenuItem}
            Assert.Null(Answer(AddressOf m.PerformClick))
        Next
        ' The pause gives the launched programs time to appear under /proc before the list is
        ' read.
        Threading.Thread.Sleep(3000)
        Dim started = Children().Where(Function(c) Not before.Contains(c.Key)).ToList()
        For Each c In started
            Process.GetProcessById(c.Key).Kill()
        Next
        Assert.Equal({"BELVATRO-BEAM 5574-2018", "BELVATRO-Bolts", "BELVATRO-Bolts", "BELVATRO-Prokoncolumns", "BELVATRO-Prokoncolumns",
                      "BELVATRO-ProkonWall", "BELVATRO-ProkonWall", "BELVATRO-QuickCal", "BELVATRO-QuickCal", "BELVATRO-WindLoad", "BELVATRO-WindLoad"},
                     started.Select(Function(c) c.Value.Split(ChrW(0))(1).Replace("C:\BELVATRO-Soft\", "").Replace(".exe", "")).OrderBy(Function(p) p.ToUpperInvariant()))
    End Sub

    <Fact>
    Public Sub ProgramNotInTheSuiteAsksForAnUpdate()
        Start()
        ' Button10 and the SlabsSAFE item point to programs that are missing from the suite
        ' folder, so each shows the not-found message.
        Assert.Contains("Không tìm thấy file chạy", Press(f.Button10))
        Assert.Contains("Không tìm thấy file chạy", Answer(AddressOf f.SlabsSAFEToolStripMenuItem.PerformClick))
    End Sub

    <Fact>
    Public Sub RebarButtonShowsBarAreas()
        Start()
        Press(f.Button1)
        Dim table As TraDientich = Application.OpenForms.OfType(Of TraDientich).Single()
        Assert.Equal("Ø20", table.DG.Rows(7).HeaderCell.Value)
        Assert.Equal(6.28, table.DG.Rows(7).Cells(1).Value)
        Assert.Equal(0.28, table.DG.Rows(0).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub UpdateMenuNamesTheNewerVersion()
        site.Newest("99.0")
        Start()
        Assert.Contains("99.0", Answer(AddressOf f.UpdateToolStripMenuItem.PerformClick))
    End Sub

    <Fact>
    Public Sub UpdateCheckAnswersEitherWayAndTheNoticeOnlyForANewerVersion()
        ' Laythongtinupdate answers even when the site's version is not newer, while
        ' Laythongtinupdate2 stays silent until a newer version appears.
        Assert.Contains("mới nhất", Answer(AddressOf Mod_1.Laythongtinupdate))
        Assert.Null(Answer(AddressOf Mod_1.Laythongtinupdate2))
        site.Newest("99.0")
        Assert.Contains("99.0", Answer(AddressOf Mod_1.Laythongtinupdate2))
    End Sub

    ''' <summary>The Run value as the registry holds it once it reads as expected (Mono writes a key out a moment after a change).</summary>
    Private Shared Function RunValue(expected As String) As String
        ' The loop polls for up to 100 × 100 ms; if no read ever matches, it returns the last
        ' value read, so the assert shows what the registry actually holds.
        For i As Integer = 1 To 100
            Using run As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
                RunValue = CStr(run.GetValue("My App Soft"))
            End Using
            If RunValue = expected Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Function

    <Fact>
    Public Sub OptionsSetTheRunValueAndTheUpdateNotice()
        Start()
        f.Khoidong.PerformClick()
        ' Checking the box is expected to store the path of the running executable, which under
        ' test is the host process's main module.
        Dim exe As String = Process.GetCurrentProcess().MainModule.FileName
        Assert.Equal(exe, RunValue(exe))
        Dim again As New Form1
        ' A second Form1 loaded now reads the Run value and shows the box as checked.
        Answer(AddressOf again.Show)
        Assert.True(again.Khoidong.Checked)
        again.Dispose()
        f.Khoidong.PerformClick()
        Assert.Null(RunValue(Nothing))
        Dim notice As Boolean = settings.THONGBAOUPDATE
        ' Setting Checked to the saved value first means the click flips it, and Reload proves the
        ' new value was saved, not just held in memory.
        f.THONGBAO.Checked = notice
        f.THONGBAO.PerformClick()
        settings.Reload()
        Assert.Equal(Not notice, settings.THONGBAOUPDATE)
    End Sub

    <Fact>
    Public Sub TrayMenuShowsTheHiddenWindowAndExitCloses()
        Start()
        f.Hide()
        f.ShowToolStripMenuItem.PerformClick()
        Assert.True(f.Visible)
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        ' Exit must dispose the main window, not only hide it.
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
