' Runs the main launcher window. On load it places itself near the lower-right corner of the
' screen and ticks Khoidong when a per-user Run registry entry exists. It then downloads a list of
' posts into the grid DG1 and caches three of them as link labels in My.Settings, and runs the
' update checks. GETLINKPOST fills DG1, and the link handlers and the post list window all count
' rows from RowCount - 2 downward. Minimizing moves the form to the tray icon, and most buttons
' and menu items start a separate program from a fixed folder and warn when it cannot be started.
Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Public Class Form1
    Public usrnameFriend As String
    Public MsgSubject As String = String.Empty
    ''' <summary>
    ''' Opened writable once for the form's lifetime, because both the load check and Khoidong_Click
    ''' read and write the value named My App Soft through this key.
    ''' </summary>
    Private rk As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run\", True)
    ''' <summary>
    ''' Full path of the running executable's main module, written as the Run value so this same
    ''' file starts at logon.
    ''' </summary>
    Private path As String = Process.GetCurrentProcess.MainModule.FileName

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripTextBox1.Click
        ' Each click creates a new TraDientich and shows it without blocking, so several instances
        ' can be open at once.
        Dim f As New TraDientich
        f.Show()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Subtracting 305 and 290 from the working area size puts the top-left corner that far
        ' from the right and bottom edges, which keeps the window above the taskbar; StartPosition
        ' is set to Manual so this explicit Location is used.
        Dim sw As Integer = (Screen.PrimaryScreen.WorkingArea.Width - 305)
        Dim sh As Integer = (Screen.PrimaryScreen.WorkingArea.Height - 290)
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(sw, sh)

        ' The checkbox only reflects whether the value exists; its stored path is not compared
        ' with path.
        If rk.GetValue("My App Soft") Is Nothing Then
            Khoidong.Checked = False
        Else
            Khoidong.Checked = True
        End If

        ' Called before the labels are filled so a successful download refreshes Tintuc1 to
        ' Tintuc3 first; if it fails, the labels show the values saved by an earlier run.
        GETLINKPOST()
        New1.Text = My.Settings.Tintuc1
        New2.Text = My.Settings.Tintuc2
        New3.Text = My.Settings.Tintuc3
        ' Only when both checks return False is frmk shown modally and Load left early, which also
        ' skips reading THONGBAOUPDATE, so THONGBAO keeps its designer state.
        If _3T_Sec.Updatenew.KTKO() = False Then
            If _3T_Sec.Updatenew.KIEMTRAUPDATE() = False Then
                Dim frm As New _3T_Sec.frmk
                frm.ShowDialog()
                Exit Sub
            End If
        End If
        ' Laythongtinupdate2 runs at each start only while THONGBAO was left ticked.
        If My.Settings.THONGBAOUPDATE = True Then
            Mod_1.Laythongtinupdate2()
            THONGBAO.Checked = True
        Else
            THONGBAO.Checked = False
        End If
    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Hiding removes the window from view, and the tray icon becomes the way back through the
        ' double-click handlers or the Show menu item.
        If Me.WindowState = FormWindowState.Minimized Then
            hide()
            NotifyIcon1.BalloonTipText = "Click here to show BELVATRO-Soft"
            NotifyIcon1.BalloonTipTitle = "BELVATRO-Soft"
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(0)
        End If
    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        ' Show comes first and Normal second because after Form1_Resize the form is both hidden
        ' and minimized.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ShowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowToolStripMenuItem.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub Khoidong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Khoidong.Checked = True Then
            rk.SetValue("My App Soft", path)
        Else
            rk.DeleteValue("My App Soft", False)
        End If
    End Sub
    ''' <summary>
    ''' Reads the remote text file line by line, passes each line to Postname, and adds link2 and
    ''' link1 as the first and second cells of a new DG1 row. It then copies three rows into the
    ''' labels and My.Settings. Both stages swallow every exception, so network or indexing errors
    ''' leave the stored settings as they were.
    ''' </summary>
    Public Sub GETLINKPOST()
        Dim link As String
        Dim link1 As String
        Dim link2 As String
        Try
            Dim client As WebClient = New WebClient
            Const URL As String = "http://news.example/Site/Baiviet.txt"
            Dim stream As Stream = client.OpenRead(URL)
            Using reader As StreamReader = New StreamReader(stream)
                Do While reader.EndOfStream <> True
                    link = reader.ReadLine().ToString()
                    Call Postname(link, link2, link1)
                    DG1.Rows.Add(link2, link1)
                Loop
            End Using
        Catch ex As Exception
        End Try
        Try
            ' With RowCount 6, ck is 4, so New1, New2 and New3 take rows 4, 3 and 2 and row 5 is
            ' not read. With too few rows an index goes negative and the Catch runs before Save,
            ' though labels already assigned keep their new text.
            Dim ck = DG1.RowCount - 2
            New1.Text = DG1.Rows(ck).Cells(0).Value
            New2.Text = DG1.Rows(ck - 1).Cells(0).Value
            New3.Text = DG1.Rows(ck - 2).Cells(0).Value
            My.Settings.Tintuc1 = New1.Text
            My.Settings.Tintuc2 = New2.Text
            My.Settings.Tintuc3 = New3.Text
            My.Settings.Link1 = DG1.Rows(ck).Cells(1).Value
            My.Settings.Link2 = DG1.Rows(ck - 1).Cells(1).Value
            My.Settings.Link3 = DG1.Rows(ck - 2).Cells(1).Value
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub New1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles New1.LinkClicked
        ' Uses the grid row that GETLINKPOST put in New1, or Link1 from settings when d is below
        ' zero because the grid holds fewer than two rows.
        Try
            Dim d As Integer = DG1.RowCount - 2
            Dim str As String
            If d < 0 Then
                str = My.Settings.Link1
            Else
                str = DG1.Rows(d).Cells(1).Value
            End If
            If str.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse str.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                Process.Start(str)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub New2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles New2.LinkClicked
        Try
            Dim d As Integer = DG1.RowCount - 2
            Dim str As String
            If d < 0 Then
                str = My.Settings.Link2
            Else
                ' d - 1 matches the row used for New2; when d is 0 the index is -1, the lookup
                ' throws and the click does nothing.
                str = DG1.Rows(d - 1).Cells(1).Value
            End If
            If str.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse str.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                Process.Start(str)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub New3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles New3.LinkClicked
        Try
            Dim d As Integer = DG1.RowCount - 2
            Dim str As String
            If d < 0 Then
                str = My.Settings.Link3
            Else
                ' d - 2 matches the row used for New3; for d of 0 or 1 the index is negative and
                ' the Catch makes the click do nothing.
                str = DG1.Rows(d - 2).Cells(1).Value
            End If
            If str.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse str.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                Process.Start(str)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShowToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem1.Click
        Dim Frmpost As New Frm_Post
        ' The loop runs from 0 to RowCount - 2, so every row except the last is copied with a
        ' 1-based number in front. With RowCount 0 or 1 the upper bound is below zero and the list
        ' stays empty.
        Dim mydurtation As Integer = (DG1.RowCount - 2)
        For i As Integer = 0 To mydurtation
            Frmpost.DG2.Rows.Add((i + 1), DG1.Rows(i).Cells(0).Value, DG1.Rows(i).Cells(1).Value)
        Next
        Frmpost.Show()
    End Sub

    Private Sub BotlsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BotlsToolStripMenuItem.Click, BoltToolStripMenuItem.Click

        ' Starts a program from a fixed folder; any failure to start it, such as a missing file,
        ' shows the same warning used by the other launchers.
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-Bolts.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Quick", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub UpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateToolStripMenuItem.Click
        ' Runs Laythongtinupdate on demand, whatever THONGBAOUPDATE holds.
        Call Laythongtinupdate
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click, WinloadToolStripMenuItem.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-WindLoad.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click, EQLoadToolStripMenuItem.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-EQLoad.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click, ToolStripMenuItem4.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-Prokoncolumns.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click, ProkonWallToolStripMenuItem.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-ProkonWall.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click, SlabsSAFEToolStripMenuItem.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-Slabs.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the same program as BotlsToolStripMenuItem_Click; only the warning box caption
    ''' differs.
    ''' </summary>
    Private Sub Bolts_Click(sender As Object, e As EventArgs) Handles Bolts.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-Bolts.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub QiuckCal_Click(sender As Object, e As EventArgs) Handles QiuckCal.Click, ToolStripMenuItem3.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-QuickCal.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Process.Start("C:\BELVATRO-Soft\BELVATRO-BEAM 5574-2018.exe")
        Catch ex As Exception
            MessageBox.Show("Không tìm thấy file chạy, vui lòng Update bản mới nhất !", "BELVATRO-Soft", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Khoidong_Click(sender As Object, e As EventArgs) Handles Khoidong.Click
        ' SetValue creates or overwrites the value with path, and passing False to DeleteValue
        ' keeps a missing value from raising an error.
        If Khoidong.Checked = True Then
            rk.SetValue("My App Soft", path)
        Else
            rk.DeleteValue("My App Soft", False)
        End If
    End Sub

    Private Sub THONGBAO_Click(sender As Object, e As EventArgs) Handles THONGBAO.Click
        ' Saves the checkbox state right away, so Form1_Load reads the new choice at the next
        ' start.
        If THONGBAO.Checked = True Then
            My.Settings.THONGBAOUPDATE = True
            My.Settings.Save()
        Else
            My.Settings.THONGBAOUPDATE = False
            My.Settings.Save()
        End If
    End Sub
End Class
