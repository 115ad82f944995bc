' Handles the beam table in DataGridView1 as rows of 17 columns: it saves them to a tab-separated
' file, loads them back with row colouring, and exports them into a copy of an Excel template
' through late-bound COM. The rest of the file wires toolbar, menu, key and text-box events to
' calculation routines in other parts of Form1, such as Dientichbotri, tinhtoan, sumarife and
' betongcothep. Text-box key handlers filter typing to digits; some also allow a decimal point or
' comma. Save, open and export each start with a file dialog and stop with no side effects when it
' returns an empty name.
Imports System.IO
Imports _3T_Sec
Imports System.Globalization

Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Save As System.Windows.Forms.Button
    ''' <summary>
    ''' RB2 and Rs2 are labels whose Text goes to cells G9 and G10 of the exported sheet.
    ''' </summary>
    Friend WithEvents RB2 As System.Windows.Forms.Label
    Friend WithEvents Rs2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Builds one line per grid row, with cells 0 to 16 joined by tabs and rows joined by
    ''' vbNewLine. There is no trailing newline, which matches how OpenBeam splits the file back
    ''' with ReadAllLines.
    ''' </summary>
    Public Sub SAVEASfile()
        Try
            Dim s As String = ""
            With DataGridView1
                ' Stops at RowCount - 2, so the grid's last row is never written. Most cells are
                ' joined with + on Object values, but Cells(6).Value.ToString throws on an empty
                ' cell. That exception is caught below and only the generic message is shown, with
                ' nothing saved.
                For i As Integer = 0 To DataGridView1.RowCount - 2

                    ' An empty s marks the first row, so that row gets no leading newline.
                    If Not s = "" Then
                        s = s + vbNewLine + .Rows(i).Cells(0).Value + vbTab +
                        .Rows(i).Cells(1).Value + vbTab _
                            + .Rows(i).Cells(2).Value + vbTab +
                            .Rows(i).Cells(3).Value + vbTab +
                            .Rows(i).Cells(4).Value + vbTab +
                            .Rows(i).Cells(5).Value + vbTab +
                            .Rows(i).Cells(6).Value.ToString + vbTab +
                            .Rows(i).Cells(7).Value + vbTab +
                            .Rows(i).Cells(8).Value + vbTab +
                            .Rows(i).Cells(9).Value + vbTab +
                            .Rows(i).Cells(10).Value + vbTab +
                            .Rows(i).Cells(11).Value + vbTab +
                            .Rows(i).Cells(12).Value + vbTab +
                            .Rows(i).Cells(13).Value + vbTab +
                             .Rows(i).Cells(14).Value + vbTab +
                              .Rows(i).Cells(15).Value + vbTab +
                              .Rows(i).Cells(16).Value
                    Else

                        s = .Rows(i).Cells(0).Value + vbTab +
                       .Rows(i).Cells(1).Value + vbTab _
                            + .Rows(i).Cells(2).Value + vbTab +
                            .Rows(i).Cells(3).Value + vbTab +
                            .Rows(i).Cells(4).Value + vbTab +
                            .Rows(i).Cells(5).Value + vbTab +
                            .Rows(i).Cells(6).Value.ToString + vbTab +
                            .Rows(i).Cells(7).Value + vbTab +
                            .Rows(i).Cells(8).Value + vbTab +
                            .Rows(i).Cells(9).Value + vbTab +
                            .Rows(i).Cells(10).Value + vbTab +
                            .Rows(i).Cells(11).Value + vbTab +
                            .Rows(i).Cells(12).Value + vbTab +
                            .Rows(i).Cells(13).Value + vbTab +
                             .Rows(i).Cells(14).Value + vbTab +
                              .Rows(i).Cells(15).Value + vbTab +
                              .Rows(i).Cells(16).Value
                    End If
                Next
            End With


            ' The text is built before the dialog opens, so a failure while reading the grid
            ' happens before the user picks a file.
            Dim saveFile As New SaveFileDialog
            saveFile.Filter = "Beam Save (*.Beam)|*.Beam| All Files|*.*"
            saveFile.ShowDialog()
            Dim filename As String = saveFile.FileName


            ' Cancelling the dialog leaves FileName empty, so nothing is written and the title
            ' stays the same.
            If filename = "" Then
                Return
            End If

            ' StreamWriter creates or overwrites the file with the whole text in one write.
            Dim twrite As TextWriter = New StreamWriter(filename)
            twrite.Write(s)
            twrite.Close()
            MsgBox("Đã lưu xong file !", vbInformation, "BELVATRO-Soft")
            ' The title changes only after the write succeeds. Any exception above is reported
            ' with a message.
            Me.Text = "BELVATRO-Beam| " & filename
        Catch ex As Exception
            MsgBox("Vui lòng kiểm tra lại !", vbInformation, "BELVATRO-Soft")
        End Try

    End Sub
    ''' <summary>
    ''' Replaces every grid row with the lines of a chosen file and then recolours the grid. All
    ''' exceptions are swallowed silently.
    ''' </summary>
    Public Sub OpenBeam()
        Try

            Dim openfile As New OpenFileDialog
            openfile.Filter = "Beam Save (*.Beam)|*.Beam| All Files|*.*"
            openfile.ShowDialog()
            Dim Tenfile As String = openfile.FileName
            ' The title is set only after the empty-name check, so cancelling the dialog keeps
            ' it.
            If Not Tenfile = "" Then
                Me.Text = "BELVATRO-Beam| " & Tenfile
                Dim s As String
                Dim pos As Integer
                Dim Arr() As String = System.IO.File.ReadAllLines(Tenfile)
                ' Clearing first lets row j be addressed by the same index as line j of the file.
                DataGridView1.Rows.Clear()
                Dim tach As String
                For j = 0 To UBound(Arr)
                    s = Arr(j)
                    ' Row j is then written by index; the grid was cleared of data rows before
                    ' loading.
                    DataGridView1.Rows.Add("")
                    ' Peels one tab-delimited field off s on each of 17 passes. For the line
                    ' "a<TAB>b<TAB>c", pass 0 puts "a" in cell 0 and leaves "b<TAB>c". Pass 1 puts
                    ' "b" in cell 1 and leaves "c". From pass 2 on no tab is found, so "c" is
                    ' written to cell 16 on every remaining pass, and cells 2 to 15 stay empty.
                    For n = 0 To 16
                        pos = InStr(s, vbTab)
                        ' With no tab left, the remainder is the last field and always goes to
                        ' column 16, whatever n is.
                        If pos = 0 Then
                            DataGridView1.Rows(j).Cells(16).Value = s

                        Else
                            tach = Microsoft.VisualBasic.Left(s, pos - 1)
                            DataGridView1.Rows(j).Cells(n).Value = tach
                        End If

                        ' When pos is 0, Right keeps all of s, so the same final field stays there
                        ' for later passes. When a line has more than 17 fields, anything after
                        ' the seventeenth is dropped.
                        s = Microsoft.VisualBasic.Right(s, Len(s) - pos)
                    Next
                Next
            End If

            'DECOLOR
            For ko = 0 To DataGridView1.RowCount - 2
                ' Rows whose third column reads "Trên" get an Azure background on all 17 cells. An
                ' empty cell compares as not equal, so that row keeps its background.
                If DataGridView1.Rows(ko).Cells(2).Value = "Trên" Then
                    DataGridView1.Rows(ko).Cells(0).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(1).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(2).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(3).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(4).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(5).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(6).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(7).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(8).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(9).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(10).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(11).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(12).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(13).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(14).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(15).Style.BackColor = Color.Azure
                    DataGridView1.Rows(ko).Cells(16).Style.BackColor = Color.Azure
                End If

                'Check mut do an toan
                If IsNumeric(DataGridView1.Rows(ko).Cells(16).Value) AndAlso CDbl(DataGridView1.Rows(ko).Cells(16).Value) >= 1 Then
                    DataGridView1.Rows(ko).Cells(15).Style.ForeColor = Color.Green
                Else
                    DataGridView1.Rows(ko).Cells(15).Style.ForeColor = Color.Red
                End If

            Next
            ' Switching to tab 1 fires TabControl1_SelectedIndexChanged, which calls betongcothep.
            TabControl1.SelectedIndex = 1
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies a fixed template workbook to the chosen path, fills it through Excel and then opens
    ''' it. If the template is missing, File.Copy throws and the user only sees the generic message.
    ''' </summary>
    Public Sub EXportEXEL()
        'Setup file path  
        Try
            Dim FilePathname As String = "C:\BELVATRO-Soft\EXEL\Beam_5574_2018.xls"

            Dim saveFile As New SaveFileDialog
            saveFile.Filter = "Beam (*.xls)|*.xls| All Files|*.*"
            saveFile.ShowDialog()
            Dim filename As String = saveFile.FileName
            If filename = "" Then
                Return
            End If

            Dim strFileSaveAs As String = filename

            ' 3. Lưu lại tên file vừa đặt, sẽ dùng đến ở cuối  
            File.Copy(FilePathname, strFileSaveAs, True)
            ' The current culture is saved so the Finally block can put it back, even when Excel
            ' fails.
            Dim cifile As CultureInfo = Thread.CurrentThread.CurrentCulture
            ' Late-bound Excel COM calls can fail under a non en-US thread culture, so the culture
            ' is switched here. It is restored when the export ends.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")


            ' 4. Khởi đồng đối tượng Microsoft Excel  
            Dim objApp As Object = Nothing
            ' Both handles start as Nothing. The Finally block can then tell whether Excel or the
            ' workbook was ever opened.
            Dim objBook As Object = Nothing
            Try
            objApp = CreateObject("Excel.Application")

            objBook = objApp.Workbooks.Open(strFileSaveAs)

            ' 6. Tạo worksheet mới  
            Dim objSheet As Object = objBook.Worksheets(1)

            'INPUT INFOR  
            Funcition.Set_Range_Value(objSheet, "D", 9, Betong.Text)
            Funcition.Set_Range_Value(objSheet, "D", 10, Cotthep.Text)
            Funcition.Set_Range_Value(objSheet, "G", 9, RB2.Text)
            Funcition.Set_Range_Value(objSheet, "G", 10, Rs2.Text)
            Funcition.Set_Range_Value(objSheet, "D", 12, Hamluong.Text)

            ' Grid row i goes to sheet row 16 + i, with cells 0 to 16 mapped to columns B to R.
            ' Grid row 0 lands on row 16 and grid row 3 on row 19. Like saving, this loop leaves
            ' out the grid's last row.
            For i As Integer = 0 To DataGridView1.RowCount - 2
                Funcition.Set_Range_Value(objSheet, "B", 16 + i, DataGridView1.Rows(i).Cells(0).Value)
                Funcition.Set_Range_Value(objSheet, "C", 16 + i, DataGridView1.Rows(i).Cells(1).Value)
                Funcition.Set_Range_Value(objSheet, "D", 16 + i, DataGridView1.Rows(i).Cells(2).Value)
                Funcition.Set_Range_Value(objSheet, "E", 16 + i, DataGridView1.Rows(i).Cells(3).Value)
                Funcition.Set_Range_Value(objSheet, "F", 16 + i, DataGridView1.Rows(i).Cells(4).Value)
                Funcition.Set_Range_Value(objSheet, "G", 16 + i, DataGridView1.Rows(i).Cells(5).Value)
                Funcition.Set_Range_Value(objSheet, "H", 16 + i, DataGridView1.Rows(i).Cells(6).Value)
                Funcition.Set_Range_Value(objSheet, "I", 16 + i, DataGridView1.Rows(i).Cells(7).Value)
                Funcition.Set_Range_Value(objSheet, "J", 16 + i, DataGridView1.Rows(i).Cells(8).Value)
                Funcition.Set_Range_Value(objSheet, "K", 16 + i, DataGridView1.Rows(i).Cells(9).Value)
                Funcition.Set_Range_Value(objSheet, "L", 16 + i, DataGridView1.Rows(i).Cells(10).Value)
                Funcition.Set_Range_Value(objSheet, "M", 16 + i, DataGridView1.Rows(i).Cells(11).Value)
                Funcition.Set_Range_Value(objSheet, "N", 16 + i, DataGridView1.Rows(i).Cells(12).Value)
                Funcition.Set_Range_Value(objSheet, "O", 16 + i, DataGridView1.Rows(i).Cells(13).Value)
                Funcition.Set_Range_Value(objSheet, "P", 16 + i, DataGridView1.Rows(i).Cells(14).Value)
                Funcition.Set_Range_Value(objSheet, "Q", 16 + i, DataGridView1.Rows(i).Cells(15).Value)
                Funcition.Set_Range_Value(objSheet, "R", 16 + i, DataGridView1.Rows(i).Cells(16).Value)
            Next

            ' After a normal save, both handles are set to Nothing so the Finally block does not
            ' close or quit a second time.
            objBook.Save()
            objBook.Close()
            objBook = Nothing
            objApp.Quit()
            objApp = Nothing

            Finally
                Thread.CurrentThread.CurrentCulture = cifile
                ' On failure the workbook is closed without saving. Its own error is ignored so
                ' that Excel can still be quit next.
                If objBook IsNot Nothing Then
                    Try
                        objBook.Close(False)
                    Catch
                    End Try
                End If
                If objApp IsNot Nothing Then objApp.Quit()
            End Try
            ' 10. Thông báo cho người dùng và mở file vừa lưu  
            MsgBox("Đã xuất xong dữ liệu !", vbInformation, "BELVATRO-Beam")
            ' Hands the exported path to explorer.exe so the new workbook opens for the user.
            Process.Start("explorer.exe", strFileSaveAs)
        Catch ex As Exception
            MsgBox("Vui lòng kiểm tra lại !", vbInformation, "BELVATRO-Beam")
        End Try

    End Sub

    ''' <summary>
    ''' Runs tinhtoan before sumarife, so the summary step comes after the calculation.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        tinhtoan()
        sumarife()
    End Sub

    Private Sub n1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n1.KeyPress
        ' Every non-digit, including control keys, is blocked first. Backspace (code 8) is then
        ' let through, so the box accepts only digits and deletion.
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Then
            e.Handled = False
        End If
    End Sub


    ''' <summary>
    ''' Each text change recomputes through Dientichbotri, and the same is true for d1, n2, d2, B
    ''' and H.
    ''' </summary>
    Private Sub n1_TextChanged(sender As Object, e As EventArgs) Handles n1.TextChanged
        Dientichbotri()
    End Sub

    Private Sub d1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles d1.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Then
            e.Handled = False
        End If
    End Sub

    Private Sub d1_TextChanged(sender As Object, e As EventArgs) Handles d1.TextChanged
        Dientichbotri()
    End Sub

    Private Sub n2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles n2.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Then
            e.Handled = False
        End If
    End Sub

    Private Sub n2_TextChanged(sender As Object, e As EventArgs) Handles n2.TextChanged
        Dientichbotri()
    End Sub

    Private Sub d2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles d2.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Then
            e.Handled = False
        End If
    End Sub

    Private Sub d2_TextChanged(sender As Object, e As EventArgs) Handles d2.TextChanged
        Dientichbotri()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Each branch tests a different MsgBoxResult. Yes saves before closing, No returns so the
        ' close goes ahead, and Cancel sets e.Cancel to keep the form open. Any other result lets
        ' the form close without saving.
        Dim t As Object = MsgBox("Bạn có muốn lưu lại không ???", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "BELVATRO-Soft")
        If t = MsgBoxResult.Yes Then
            SAVEFILE()
        ElseIf t = MsgBoxResult.No Then
            Return
        ElseIf t = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' The keypad plus key runs the same calculation as ToolStripButton2. Returning True consumes
    ''' the key so the focused control never receives it. Every other key goes on to normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keydata As System.Windows.Forms.Keys) As Boolean
        If keydata = Keys.Add Then
            ToolStripButton2_Click(Nothing, Nothing)
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Shift+S is tested first, because the plain Ctrl branch would otherwise also match S
        ' and run the ordinary save.
        If e.Control And e.Shift And e.KeyCode = Keys.S Then
            SaveAsToolStripMenuItem_Click(Nothing, Nothing)
        ElseIf e.Control Then
            If e.KeyCode = Keys.S Then
                ToolStripButton5_Click(Nothing, Nothing)
            End If

            If e.KeyCode = Keys.O Then
                ToolStripButton1_Click(Nothing, Nothing)
            End If
        End If
    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets default selections in both combo boxes before the first calculation, so the
        ' calculations run on selected values.
        Betong.SelectedIndex = 4
        Cotthep.SelectedIndex = 3
        Dientichbotri()
        betongcothep()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        OpenBeam()
    End Sub

    Private Sub B_KeyPress(sender As Object, e As KeyPressEventArgs) Handles B.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        ' Unlike n1, this box also accepts 46 (period) and 44 (comma), so decimal values can be
        ' typed with either separator. M, abv and Hamluong use the same filter.
        If k = 8 Or k = 46 Or k = 44 Then
            e.Handled = False
        End If
    End Sub


    Private Sub B_TextChanged(sender As Object, e As EventArgs) Handles B.TextChanged
        Dientichbotri()

    End Sub

    Private Sub H_KeyPress(sender As Object, e As KeyPressEventArgs) Handles H.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)


        If k = 8 Or k = 46 Or k = 44 Then
            e.Handled = False
        End If
    End Sub

    Private Sub H_TextChanged(sender As Object, e As EventArgs) Handles H.TextChanged
        Dientichbotri()
    End Sub

    Private Sub Load_Click(sender As Object, e As EventArgs) Handles Load.Click
        loadbeam()
    End Sub

    ''' <summary>
    ''' Entering tab 1 refreshes its data through betongcothep. OpenBeam relies on this when it
    ''' switches to that tab.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            betongcothep()
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        SAVEFILE()
    End Sub

    ''' <summary>
    ''' Dientichbotri runs before tinhtoan. The keypad plus shortcut and XửLýToolStripMenuItem use
    ''' the same pair in the same order.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Dientichbotri()
        tinhtoan()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        SAVEFILE()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        SAVEASfile()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        OpenBeam()
    End Sub

    Private Sub CloseToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub XửLýToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XửLýToolStripMenuItem.Click
        Dientichbotri()
        tinhtoan()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Export goes ahead when Updatenew.KTKO or Updatenew.KIEMTRAUPDATE is True. When both are
        ' False, the frmk dialog is shown modally and nothing is exported.
        If Updatenew.KTKO = False Then
            If Updatenew.KIEMTRAUPDATE = False Then
                Dim Fpdate As New frmk
                Fpdate.ShowDialog()

                Exit Sub
            End If
        End If

        EXportEXEL()
    End Sub


    Private Sub M_KeyPress(sender As Object, e As KeyPressEventArgs) Handles M.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Or k = 46 Or k = 44 Then
            e.Handled = False
        End If
    End Sub


    Private Sub abv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles abv.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Or k = 46 Or k = 44 Then
            e.Handled = False
        End If
    End Sub

    Private Sub Hamluong_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Hamluong.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim k As Integer = Asc(e.KeyChar)
        If k = 8 Or k = 46 Or k = 44 Then
            e.Handled = False
        End If
    End Sub

    Private Sub XuấtThuyếtMinhToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XuấtThuyếtMinhToolStripMenuItem.Click
        ' Same checks as ToolStripButton3_Click, so both export entry points share one condition.
        If Updatenew.KTKO = False Then
            If Updatenew.KIEMTRAUPDATE = False Then
                Dim Fpdate As New frmk
                Fpdate.ShowDialog()

                Exit Sub
            End If
        End If

        EXportEXEL()
    End Sub
End Class
