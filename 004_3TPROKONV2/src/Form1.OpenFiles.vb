Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub Open_mdb()
        ' Open_mdb phiên bản 32 bit
        Nap_mdb("Etabs Output (*.mdb)|*.mdb| All Files|*.*", True, "Story Data", "Control Parameters", 2, "KN-m", 1)
    End Sub
    Sub Open_mdb2016()
        ' Open_mdb 2013-2017 phiên bản 64 bit
        Nap_mdb("Etabs 2013-2017 Output (*.mdb)|*.mdb| All Files|*.*", False, "Story Data", "Program Control", 4, "kN, m, C", 2)
    End Sub
    Sub Open_mdb2018()
        ' Open_mdb từ v2018 phiên bản 64 bit
        Nap_mdb("Etabs 2018-202X Output (*.accdb)|*.accdb| All Files|*.*", False, "Story Definitions", "Program Control", 4, "kN, m, C", 3)
    End Sub
    ''' <summary>
    ''' Loads the column forces (DG1), frame sections (DG2), stories (DG3), units (DG4) and the section of
    ''' each column (DG6) of one ETABS version, checks the units in DG4 row 0, column cot, fills the section
    ''' and story combos and sets Truonghop (1 = 9.7.4, 2 = 2013-2017, 3 = 2018 on).
    ''' </summary>
    Sub Nap_mdb(loc As String, x86 As Boolean, tang As String, thongso As String, cot As Integer, donvi As String, truong As Integer)
        ToolStripProgressBar1.Value = 0
        ToolStripLabel1.Text = 0 & "%"
        Tab1.SelectedIndex = 0
        Dim bang() As String = {"Column Forces", "Frame Section Properties", tang, thongso, "Frame Assignments - Summary"}
        Dim luoi() As DataGridView = {DG1, DG2, DG3, DG4, DG6}
        Dim k As Integer
        If DG1.Rows.Count > 0 Then
            If MsgBox("Bạn có muốn xóa hết dữ liệu cũ ?", vbYesNo + vbQuestion, "BELVATRO-PROKON") = vbNo Then Exit Sub
            Del_all()
            section.Items.Clear()
            BeginStory.Items.Clear()
            Endstory.Items.Clear()
        End If
        Dim sDialog As New OpenFileDialog
        sDialog.Filter = loc
        sDialog.ShowDialog()
        Dim myFile As String = sDialog.FileName
        If myFile = "" Then Exit Sub
        If If(x86, connectx86(myFile), connectx64(myFile)) Then
            Try
                For i = 0 To 4
                    k = i
                    Dim objDS As New DataTable(bang(i))
                    Dim objCmd As New OleDbDataAdapter("SELECT * FROM [" & bang(i) & "]", conn)
                    objCmd.Fill(objDS)
                    luoi(i).DataSource = objDS
                Next
                If DG4.Rows(0).Cells(cot).Value <> donvi Then
                    Del_all()
                    MsgBox("Kiểm tra lại đơn vị (Đổi về " & donvi & ") !", MsgBoxStyle.Critical, "BELVATRO-PROKON")
                    Return
                End If
                MsgBox("Import dữ liệu thành công !", MsgBoxStyle.Information, "BELVATRO-PROKON")
                conn.Close()
                loc_combobox("section")
                If truong = 3 Then loc_combobox2018("BeginStory") Else loc_combobox("BeginStory")
                BeginStory.SelectedIndex = BeginStory.Items.Count - 1
                Endstory.SelectedIndex = 0
                Truonghop.Text = truong
                ' 2018 on: the story levels that Tim_Hstory reads (column 3) are summed from the heights.
                If truong = 3 Then Congchieucaotang()
            Catch ex As Exception
                MsgBox(" Thiếu bảng " & Chr(34) & " " & bang(k) & " " & Chr(34) & " , kiểm tra lại nhé ! ", MsgBoxStyle.Critical, "BELVATRO-Prokon")
                conn.Close()
                Del_all()
            End Try
        End If
        Me.Text = "BELVATRO-Soft| Prokon Importer Columns - [" & myFile & "]"
    End Sub

    ''' <summary>
    ''' Compute: 1 runs the 9.7.4 rules, 2 the 2013-2017 rules, any other value the 2018 rules.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click, XửLýToolStripMenuItem.Click
        If Truonghop.Text = 1 Then
            Xulyetabs974()
        ElseIf Truonghop.Text = 2 Then
            xulyetabs2016()
        Else
            xulyetabs2018()
        End If
    End Sub
End Class
