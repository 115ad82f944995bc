' Loads four named tables from an analysis output database (.mdb or .accdb) into the grids DG1 to
' DG4, in three variants that differ in table names, connection routine, unit check and combo-box
' helpers. Each variant asks before discarding grid data that is already shown, takes a file from
' an open dialog, connects, reads the tables in a fixed order, and rejects the file unless the
' fourth table reports the expected units. After that it closes the connection and runs loc_alone
' and the combo-box fill routines. The variants share the form's grids, the section and story
' combo boxes, the conn object and the Truonghop label. A key override maps the numeric keypad
' plus key to the third toolbar button's click handler.
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Set to 1, 2 or 3 according to which of the three import routines last completed a load.
    ''' </summary>
    Friend WithEvents Truonghop As System.Windows.Forms.Label
    Friend WithEvents Loadcase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Designation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents P As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MXTOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mytop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mxbot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mybot As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Variant for 32-bit .mdb output: the fourth table is "Control Parameters", the connection
    ''' comes from connectx86, and the unit text is read from column index 2.
    ''' </summary>
    Sub Open_mdb()
        ' Open_mdb phiên bản 32 bit
        ' Open_mdb version x86 
        ToolStripProgressBar1.Value = 0
        ToolStripLabel1.Text = 0 & "%"
        Tab1.SelectedIndex = 0
        Dim f As New Form1
        Dim msg As String
        Dim Response As Integer
        Dim bang As String()
        ' ReDim bang(7) gives indices 0 to 7, and the names start at index 1, so the loop counter
        ' i doubles as the table number and as the Select Case key.
        ReDim bang(7)
        bang(1) = "Pier Forces"
        bang(2) = "Pier Section Properties"
        bang(3) = "Story Data"
        bang(4) = "Control Parameters"
        bang(5) = "Temp"
        Dim objCmd As OleDbDataAdapter
        Dim objDS As DataTable
        Dim i As Integer
        Dim k As Integer
        Dim errorflag As Boolean
        ' The user is asked only when DG1 already has rows; answering No returns before anything
        ' is cleared or read.
        If DG1.Rows.Count > 0 Then
            Response = MsgBox("Bạn có muốn xóa hết dữ liệu cũ ?", vbYesNo + vbQuestion, "BELVATRO-PROKON")
            If Response = vbNo Then    ' User wants to exit.
                Exit Sub
            Else
                ' Khai báo hàm để xóa hết dữ liệu 
                Del_all()
                section.Items.Clear()
                BeginStory.Items.Clear()
                Endstory.Items.Clear()
            End If
        End If
        Dim sDialog As New OpenFileDialog
        sDialog.Filter = "Etabs Output (*.mdb)|*.mdb| All Files|*.*"
        ' The dialog result is not checked; a cancelled dialog leaves FileName empty, which the
        ' test below treats as no file.
        sDialog.ShowDialog()
        Dim myFile As String = sDialog.FileName
        If myFile <> "" Then
            ' Nothing is read when this returns False, but the window title below is still set to
            ' the chosen path.
            errorflag = connectx86(myFile)
            If errorflag = True Then
                Dim tab As String
                Try
                    i = 1
                    Do While i <= 4
                        tab = bang(i)
                        ' truyền bảng vào chuỗi TAB và k ghi lại giá trị j
                        k = i
                        ' Square brackets are needed because the table names contain spaces.
                        objCmd = New OleDbDataAdapter("SELECT * FROM [" & tab & "]", conn)
                        objDS = New DataTable(tab)
                        ' A failure here jumps straight to the Catch, with k still holding this
                        ' table's index, so the tables after it are never read.
                        objCmd.Fill(objDS)
                        ' mở bảng tương ứng và chép vào đúng vị trí 
                        'vị trí đưa vào DG1,DG2,DG3,DG4,DG5,DG6
                        Select Case i
                            Case 1
                                DG1.DataSource = objDS
                            Case 2
                                DG2.DataSource = objDS
                            Case 3
                                DG3.DataSource = objDS
                            Case 4
                                DG4.DataSource = objDS
                            Case 5
                                DG5.DataSource = objDS
                            Case 6
                                DG6.DataSource = objDS
                        End Select
                        i = i + 1
                    Loop
                    ' The fourth table's first row must hold exactly "KN-m" in column index 2; any
                    ' other value clears the data and stops. An exception from this access is
                    ' handled by the Catch like a failed read.
                    If DG4.Rows(0).Cells(2).Value <> "KN-m" Then
                        Del_all()
                        MsgBox("Kiểm tra lại đơn vị (Đổi về KN-m) !", MsgBoxStyle.Critical, "BELVATRO-PROKON")
                        ' Return leaves before the window title is updated.
                        Return
                    End If
                    MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-PROKON")
                    conn.Close()
                    ' loc dữ liệu và xử lý tại đây 
                    ' và sau khi loc xứ lý xong thìmới sổ ra ComboBox nha : Loc section,beginstory,end,Angle
                    loc_alone(DG1, 1, 0)
                    loc_alone(DG3, 0, 1)
                    loc_alone(DG1, 2, 2)
                    loc_alone(DG6, 4, 4)

                    ' The combo boxes are filled before their selections are set below;
                    ' SelectedIndex 0 on an empty Endstory throws and lands in the Catch, while
                    ' Count - 1 on an empty BeginStory gives -1, which clears the selection.
                    loc_combobox("section")
                    loc_combobox("BeginStory")
                    loc_combobox("Endstory")
                    loc_combobox("Angle")
                    ' BeginStory starts at its last item and Endstory at its first; with five
                    ' items BeginStory gets index 4 and Endstory index 0.
                    BeginStory.SelectedIndex = BeginStory.Items.Count - 1
                    Endstory.SelectedIndex = 0
                    ' The integer 1 is converted to the text "1".
                    Truonghop.Text = 1
                Catch ex As Exception
                    ' set the error message
                    msg = " Thiếu bảng " & Chr(34) & " " & bang(k) & " " & Chr(34) & " , kiểm tra lại nhé ! "
                    MsgBox(msg, MsgBoxStyle.Critical, "BELVATRO-Prokon")
                    conn.Close()
                    ' Del_all is the same call used when old data is replaced, so a failed read
                    ' ends with the same clearing step.
                    Del_all()
                End Try
            End If
            ' Reached after a successful import, a failed connection or a caught error, so the
            ' title shows the chosen path even when nothing was loaded.
            Me.Text = "BELVATRO-Soft| Prokon Importer Wall - [" & myFile & "]"
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Variant for 64-bit .mdb output; the steps match Open_mdb except that the fourth table is
    ''' "Program Control", the connection comes from connectx64, and the unit text is read from
    ''' column index 4.
    ''' </summary>
    Sub Open_mdb2016()
        ' Open_mdb 2013-2017 phiên bản 64 bit
        ' Open_mdb 2013-2017 version x64 
        ToolStripProgressBar1.Value = 0
        ToolStripLabel1.Text = 0 & "%"
        Tab1.SelectedIndex = 0
        Dim f As New Form1
        Dim msg As String
        Dim Response As Integer
        Dim bang As String()
        ReDim bang(7)
        bang(1) = "Pier Forces"
        bang(2) = "Pier Section Properties"
        bang(3) = "Story Data"
        bang(4) = "Program Control"
        bang(5) = "Temp"
        Dim objCmd As OleDbDataAdapter
        Dim objDS As DataTable
        Dim i As Integer
        Dim k As Integer
        Dim errorflag As Boolean
        If DG1.Rows.Count > 0 Then
            Response = MsgBox("Bạn có muốn xóa hết dữ liệu cũ ?", vbYesNo + vbQuestion, "BELVATRO-PROKON")
            If Response = vbNo Then    ' User wants to exit.
                Exit Sub
            Else
                ' Khai báo hàm để xóa hết dữ liệu 
                Del_all()
                section.Items.Clear()
                BeginStory.Items.Clear()
                Endstory.Items.Clear()
            End If
        End If
        Dim sDialog As New OpenFileDialog
        sDialog.Filter = "Etabs 2013-2017 Output (*.mdb)|*.mdb| All Files|*.*"
        sDialog.ShowDialog()
        Dim myFile As String = sDialog.FileName
        If myFile <> "" Then
            ' connectx64 serves both this routine and Open_mdb2018, and only a True result leads
            ' to reading.
            errorflag = connectx64(myFile)
            If errorflag = True Then
                Dim tab As String
                Try
                    i = 1
                    Do While i <= 4
                        tab = bang(i)
                        k = i
                        ' truyền bảng vào chuỗi TAB
                        objCmd = New OleDbDataAdapter("SELECT * FROM [" & tab & "]", conn)
                        objDS = New DataTable(tab)
                        objCmd.Fill(objDS)
                        ' mở bảng tương ứng và chép vào đúng vị trí 
                        'vị trí đưa vào DG1,DG2,DG3,DG4
                        Select Case i
                            Case 1
                                DG1.DataSource = objDS
                            Case 2
                                DG2.DataSource = objDS
                            Case 3
                                DG3.DataSource = objDS
                            Case 4
                                DG4.DataSource = objDS
                        End Select
                        i = i + 1
                    Loop
                    ' The text must match "kN, m, C" exactly, spaces and commas included, or the
                    ' data is cleared and the routine returns before the title is set.
                    If DG4.Rows(0).Cells(4).Value <> "kN, m, C" Then
                        Del_all()
                        MsgBox("Kiểm tra lại đơn vị (Đổi về kN, m, C) !", MsgBoxStyle.Critical, "BELVATRO-PROKON")
                        Return
                    End If
                    MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-PROKON")
                    conn.Close()
                    ' loc dữ liệu và xử lý tại đây 
                    ' và sau khi loc xứ lý xong thìmới sổ ra ComboBox nha : Loc section,beginstory,end,Angle
                    loc_alone(DG1, 1, 0)
                    loc_alone(DG3, 0, 1)
                    loc_alone(DG1, 2, 2)
                    loc_alone(DG6, 4, 4)

                    loc_combobox("section")
                    loc_combobox("BeginStory")
                    loc_combobox("Endstory")
                    loc_combobox("Angle")
                    BeginStory.SelectedIndex = BeginStory.Items.Count - 1
                    Endstory.SelectedIndex = 0
                    ' Marks this routine as the one that loaded the data, in place of 1 from the
                    ' 32-bit variant.
                    Truonghop.Text = 2
                Catch ex As Exception
                    ' set the error message
                    msg = " Thiếu bảng " & Chr(34) & " " & bang(k) & " " & Chr(34) & " , kiểm tra lại nhé ! "
                    MsgBox(msg, MsgBoxStyle.Critical, "BELVATRO-Prokon")
                    conn.Close()
                    Del_all()
                End Try
            End If
            Me.Text = "BELVATRO-Soft| Prokon Importer Wall - [" & myFile & "]"
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Variant for .accdb output: the story table is "Story Definitions" instead of "Story Data",
    ''' the story and angle lists use loc_combobox2018, and Congchieucaotang runs last; Truonghop
    ''' becomes 3.
    ''' </summary>
    Sub Open_mdb2018()
        ' Open_mdb từ v2018 phiên bản 64 bit
        ' Open_mdb 2018 version x64 trở về sau
        ToolStripProgressBar1.Value = 0
        ToolStripLabel1.Text = 0 & "%"
        Tab1.SelectedIndex = 0
        Dim f As New Form1
        Dim msg As String
        Dim Response As Integer
        Dim bang As String()
        ReDim bang(7)
        bang(1) = "Pier Forces"
        bang(2) = "Pier Section Properties"
        bang(3) = "Story Definitions"
        bang(4) = "Program Control"
        bang(5) = "Temp"
        Dim objCmd As OleDbDataAdapter
        Dim objDS As DataTable
        Dim i As Integer
        Dim k As Integer
        Dim errorflag As Boolean
        If DG1.Rows.Count > 0 Then
            Response = MsgBox("Bạn có muốn xóa hết dữ liệu cũ ?", vbYesNo + vbQuestion, "BELVATRO-PROKON")
            If Response = vbNo Then    ' User wants to exit.
                Exit Sub
            Else
                ' Khai báo hàm để xóa hết dữ liệu 
                Del_all()
                section.Items.Clear()
                BeginStory.Items.Clear()
                Endstory.Items.Clear()
            End If
        End If
        Dim sDialog As New OpenFileDialog
        ' Only the file filter changes to .accdb; the same connectx64 routine opens it.
        sDialog.Filter = "Etabs 2018-202X Output (*.accdb)|*.accdb| All Files|*.*"
        sDialog.ShowDialog()
        Dim myFile As String = sDialog.FileName
        If myFile <> "" Then
            errorflag = connectx64(myFile)
            If errorflag = True Then
                Dim tab As String
                Try
                    i = 1
                    Do While i <= 4
                        tab = bang(i)
                        k = i
                        ' truyền bảng vào chuỗi TAB
                        objCmd = New OleDbDataAdapter("SELECT * FROM [" & tab & "]", conn)
                        objDS = New DataTable(tab)
                        objCmd.Fill(objDS)
                        ' mở bảng tương ứng và chép vào đúng vị trí 
                        'vị trí đưa vào DG1,DG2,DG3,DG4
                        Select Case i
                            Case 1
                                DG1.DataSource = objDS
                            Case 2
                                DG2.DataSource = objDS
                            Case 3
                                DG3.DataSource = objDS
                            Case 4
                                DG4.DataSource = objDS
                        End Select
                        i = i + 1
                    Loop
                    ' The unit check is the same as in Open_mdb2016, column index 4 expecting "kN,
                    ' m, C".
                    If DG4.Rows(0).Cells(4).Value <> "kN, m, C" Then
                        Del_all()
                        MsgBox("Kiểm tra lại đơn vị (Đổi về kN, m, C) !", MsgBoxStyle.Critical, "BELVATRO-PROKON")
                        Return
                    End If
                    MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-PROKON")
                    conn.Close()
                    ' loc dữ liệu và xử lý tại đây 
                    ' và sau khi loc xứ lý xong thìmới sổ ra ComboBox nha : Loc section,beginstory,end,Angle
                    loc_alone(DG1, 1, 0)
                    loc_alone(DG3, 0, 1)
                    loc_alone(DG1, 2, 2)
                    loc_alone(DG6, 4, 4)

                    loc_combobox("section")
                    ' Only the story and angle lists switch to the 2018 helper; the section list
                    ' is still filled by loc_combobox, as in the other variants.
                    loc_combobox2018("BeginStory")
                    loc_combobox2018("Endstory")
                    loc_combobox2018("Angle")
                    BeginStory.SelectedIndex = BeginStory.Items.Count - 1
                    Endstory.SelectedIndex = 0
                    ' The Congchieucaotang call after this runs inside the Try, so an error from
                    ' it also produces the missing-table message naming the fourth table.
                    Truonghop.Text = 3
                    ' nó bị mất đó cần khai báo lại chỗ này
                    Congchieucaotang()
                Catch ex As Exception
                    ' set the error message
                    msg = " Thiếu bảng " & Chr(34) & " " & bang(k) & " " & Chr(34) & " , kiểm tra lại nhé ! "
                    MsgBox(msg, MsgBoxStyle.Critical, "BELVATRO-Prokon")
                    conn.Close()
                    Del_all()
                    ' Unlike the other two variants, a caught error here shows a second message
                    ' after the missing-table one.
                    MsgBox("Thiếu dữ liệu rồi, kiểm tra lại nhé! ", MsgBoxStyle.Critical, "BELVATRO-PROKON")
                End Try
            End If
            Me.Text = "BELVATRO-Soft| Prokon Importer Wall - [" & myFile & "]"
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Runs before the focused control receives the key. Only the keypad plus key with no modifier
    ''' matches, because keydata carries modifier bits as well. It calls the third button's click
    ''' handler with Nothing as sender and arguments, and returning True marks the key as handled.
    ''' Any other key returns False without calling the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keydata As Keys) As Boolean
        ' su dung phim tat de Edit2 sua
        If keydata = Keys.Add Then
            ToolStripButton3_Click(Nothing, Nothing)
            Return True
        Else
            Return False
        End If
    End Function
End Class
