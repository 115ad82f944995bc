' Fills lookup grids and combo boxes from other grids on the same form, copies grid contents to
' the clipboard, and dispatches the processing routine. loc_alone and loc_alone_temp gather the
' distinct values of one grid column into the shared array giatri, starting at index 1, and then
' append them to a target grid. The loc_combobox routines fill the section, story and angle
' pickers from those grids. The story pickers and Button3 then build up DataGridView1 one pier per
' row. The toolbar and menu handlers run an update check first and then pick a processing routine
' from Truonghop.
Imports System.Runtime.InteropServices '** Khai bao thu vien
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared buffer rebuilt from scratch by both loc_alone routines; slot 0 is never filled, so
    ''' readers loop from 1 to UBound.
    ''' </summary>
    Public giatri() As DLTHONGKE
    ''' <summary>
    ''' Scans DG3 column 0 for tentang, stopping before the grid's last row, and returns column 2 of
    ''' the first match. With no match the function ends without a Return and yields Double's
    ''' default of 0, the same value the Catch returns.
    ''' </summary>
    Public Function Tim_Hstory(ByVal tentang As String) As Double
        Try
            Dim i = 0
            For i = 0 To DG3.RowCount - 2
                If DG3.Rows(i).Cells(0).Value = tentang Then
                    Return DG3.Rows(i).Cells(2).Value
                End If
            Next
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as Tim_Hstory, but it matches on column 1 and returns column 3, the story column
    ''' used by loc_combobox2018.
    ''' </summary>
    Public Function Tim_Hstory2018(ByVal tentang As String) As Double
        Try
            Dim i = 0
            For i = 0 To DG3.RowCount - 2 'supp la Hst, story ;
                If DG3.Rows(i).Cells(1).Value = tentang Then 'so tang bt ve gdi sau
                    Return DG3.Rows(i).Cells(3).Value
                End If
            Next
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Collects the distinct non-Nothing values of column Cotvao in first-seen order, then appends
    ''' them to the grid picked by the (Cotvao, Cotra) pair: (1,0) to DG7, (0,1) to DG8, (2,2) to
    ''' DG9, (4,4) to DG10. Any other pair fills giatri but adds no rows.
    ''' </summary>
    Public Sub loc_alone(ByRef DG As DataGridView, ByRef Cotvao As Integer, ByRef Cotra As Integer)

        Dim adding As String
        Dim floorTextSize As Integer
        Dim j, i, iLoopCounter As Integer
        Dim ktra As Boolean

        floorTextSize = DG.Rows.Count
        ReDim giatri(0)
        i = 0

        ' Starts at row 0 and runs to the grid's last row.
        For iLoopCounter = 0 To floorTextSize - 1
            If DG.Rows(iLoopCounter).Cells(Cotvao).Value IsNot Nothing Then
                ' For the first value UBound is 0, so this loop is skipped and ktra keeps its
                ' initial False, which adds the value. After that each pass sets ktra. Example:
                ' column values A, B, A, Nothing give giatri = (unused, A, B).
                For j = 1 To UBound(giatri)
                    adding = DG.Rows(iLoopCounter).Cells(Cotvao).Value
                    If adding = giatri(j).Ten Then
                        ktra = True
                        Exit For
                    Else
                        ktra = False
                    End If
                Next

                If ktra = False Then
                    ' The array grows by one slot for each new value, so i always equals
                    ' UBound(giatri).
                    ReDim Preserve giatri(i + 1)
                    giatri(i + 1).Ten = DG.Rows(iLoopCounter).Cells(Cotvao).Value
                    i = i + 1
                End If
            End If
        Next iLoopCounter

        ' Starts at 1 to skip the empty slot 0.
        For iLoopCounter = 1 To UBound(giatri)
            If Cotvao = 1 And Cotra = 0 Then
                DG7.Rows().Add(giatri(iLoopCounter).Ten)
            ElseIf Cotvao = 0 And Cotra = 1 Then
                DG8.Rows().Add(giatri(iLoopCounter).Ten)
            ElseIf Cotvao = 2 And Cotra = 2 Then
                DG9.Rows().Add(giatri(iLoopCounter).Ten)
            ElseIf Cotvao = 4 And Cotra = 4 Then
                DG10.Rows().Add(giatri(iLoopCounter).Ten)
            End If
        Next

    End Sub
    ''' <summary>
    ''' The string picks which picker to fill: DG7 feeds section, DG3 column 0 feeds both story
    ''' pickers, and DG10 feeds Angle. Items are appended without clearing, so a repeat call lists
    ''' entries twice. An unknown name does nothing.
    ''' </summary>
    Public Sub loc_combobox(ByRef combobox As String)
        Dim myArray() As String
        Dim i, sodong As Integer
        If combobox = "section" Then
            sodong = DG7.RowCount - 2
            ReDim myArray(0)
            For i = 0 To sodong
                section.Items.Add(DG7.Rows(i).Cells(0).Value)
            Next

        ElseIf combobox = "BeginStory" Then
            sodong = DG3.RowCount - 2
            ReDim myArray(0)
            For i = 0 To sodong
                BeginStory.Items.Add(DG3.Rows(i).Cells(0).Value)
                Endstory.Items.Add(DG3.Rows(i).Cells(0).Value)
            Next
        ElseIf combobox = "Angle" Then
            sodong = DG10.RowCount - 2
            ReDim myArray(0)
            For i = 0 To sodong
                Angle.Items.Add(DG10.Rows(i).Cells(0).Value)
            Next
        End If
    End Sub
    ''' <summary>
    ''' 2018 variant: section comes from DG2, and the stories come from DG3 column 1, matching the
    ''' column that Tim_Hstory2018 searches.
    ''' </summary>
    Public Sub loc_combobox2018(ByRef combobox As String)
        Dim myArray() As String
        Dim i, sodong As Integer
        If combobox = "section" Then
            sodong = DG2.RowCount - 2
            ReDim myArray(0)
            For i = 0 To sodong
                section.Items.Add(DG2.Rows(i).Cells(0).Value)
            Next
        ElseIf combobox = "BeginStory" Then
            sodong = DG3.RowCount - 2
            ReDim myArray(0)
            For i = 0 To sodong
                BeginStory.Items.Add(DG3.Rows(i).Cells(1).Value)
                Endstory.Items.Add(DG3.Rows(i).Cells(1).Value)
            Next
        ElseIf combobox = "Angle" Then
            sodong = DG10.RowCount - 2
            ReDim myArray(0)
            For i = 0 To sodong
                Angle.Items.Add(DG10.Rows(i).Cells(0).Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Keeps the DG6 rows whose column 6 equals the selected section and adds the distinct column 1
    ''' values of those rows to DataGridView1. It uses the same duplicate check as loc_alone, and
    ''' DG6's last row is left out.
    ''' </summary>
    Public Sub loc_alone_temp()

        Dim adding As String
        Dim rowTextSize As Integer
        Dim j, i, iLoopCounter As Integer
        Dim ktra As Boolean

        rowTextSize = DG6.Rows.Count
        ReDim giatri(0)
        i = 0

        For iLoopCounter = 0 To rowTextSize - 2
            ' The DBNull test comes first, so the text comparison on the next branch never
            ' receives a DBNull value.
            If IsDBNull(DG6.Rows(iLoopCounter).Cells(6).Value) Then
                Continue For
            ElseIf section.Text <> DG6.Rows(iLoopCounter).Cells(6).Value Then
                Continue For
            End If
            For j = 1 To UBound(giatri)
                adding = DG6.Rows(iLoopCounter).Cells(1).Value
                If adding = giatri(j).Ten Then
                    ktra = True
                    Exit For
                Else
                    ktra = False
                End If
            Next

            If ktra = False Then
                ReDim Preserve giatri(i + 1)
                giatri(i + 1).Ten = DG6.Rows(iLoopCounter).Cells(1).Value
                i = i + 1
            End If
        Next iLoopCounter

        For iLoopCounter = 1 To UBound(giatri)
            DataGridView1.Rows().Add(giatri(iLoopCounter).Ten)
        Next

    End Sub
    Private Sub section_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles section.SelectedIndexChanged
    End Sub

    Private Sub Endstory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Endstory.SelectedIndexChanged
        ' Writes the chosen end story into column 2 of every DataGridView1 row except the last
        ' one.
        For i = 0 To DataGridView1.RowCount - 2
            DataGridView1.Rows(i).Cells(2).Value = ""
            DataGridView1.Rows(i).Cells(2).Value = Endstory.Text 'so tang bt ve gdi sau
        Next
    End Sub

    Private Sub BeginStory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeginStory.SelectedIndexChanged
        ' Writes the chosen begin story into column 1 of every DataGridView1 row except the last
        ' one.
        For i = 0 To DataGridView1.RowCount - 2
            DataGridView1.Rows(i).Cells(1).Value = ""
            DataGridView1.Rows(i).Cells(1).Value = BeginStory.Text 'so tang bt ve gdi sau
        Next
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CopyDataGridViewToClipboard(DGEX)
    End Sub
    ''' <summary>
    ''' Builds tab-separated text that starts with a blank line. For each row it takes the visible
    ''' columns in DisplayIndex order and writes Nothing cells as empty fields. Example: cells "A"
    ''' and Nothing give "A&lt;tab&gt;&lt;tab&gt;", and the trailing tab is cut to leave
    ''' "A&lt;tab&gt;".
    ''' </summary>
    Public Sub CopyDataGridViewToClipboard(ByRef dgv As DataGridView)
        Dim resultString As String = ""
        resultString = resultString & Environment.NewLine

        For Each dataGridRow As DataGridViewRow In dgv.Rows
            ' Visible columns in display order, walked directly: Mono's GetFirstColumn/GetNextColumn return Nothing.
            For Each dataGridCell As DataGridViewColumn In dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)
                If dataGridRow.Cells.Item(dataGridCell.Index).Value IsNot Nothing Then
                    resultString = resultString + dataGridRow.Cells.Item(dataGridCell.Index).Value.ToString
                End If
                resultString = resultString + ("" & ChrW(9))
            Next
            ' Removes the tab added after the row's last column.
            resultString = resultString.Substring(0, resultString.Length - 1)
            resultString = resultString & Environment.NewLine
        Next

        Dim d As New DataObject
        d.SetText(resultString)
        ' Passing True keeps the text on the clipboard after the application exits.
        Clipboard.SetDataObject(d, True)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("www.softwarevendor.example")
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Adds the selected pier as a new DataGridView1 row. It refuses an empty selection or a name
    ''' already in column 0, and the duplicate check stops before the grid's last row.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If section.Text = "" Then
            MsgBox("Chưa chọn Pier để thêm, vui lòng kiểm tra lại!", MsgBoxStyle.Critical, "BELVATRO-PROKON")
            Exit Sub
        End If
        For i = 0 To DataGridView1.RowCount - 2
            If DataGridView1.Rows(i).Cells(0).Value = section.Text Then
                MsgBox("Đã có Pier " & section.Text & ", vui lòng kiểm tra lại!", MsgBoxStyle.Critical, "BELVATRO-PROKON")
                Exit Sub
            End If
        Next
        DataGridView1.Rows.Add(section.Text)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Starts an external program at a fixed path through the shell.
        System.Diagnostics.Process.Start("C:\Prokon\bin\GenCol.exe")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        ' Opens the dialog modally, so this handler waits until the dialog closes.
        Dim frm_hd As New Frm_HD1
        frm_hd.ShowDialog()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        '--Mở file mdb
        Open_mdb()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' When KTKO is True the update check is skipped. Otherwise, a False result from
        ' KIEMTRAUPDATE shows frmk and stops before any processing.
        If _3T_Sec.Updatenew.KTKO Then
            GoTo ketiep
        End If
        If _3T_Sec.Updatenew.KIEMTRAUPDATE = False Then

            Dim FUD As New _3T_Sec.frmk
            FUD.ShowDialog()
            Exit Sub
        End If
ketiep:
        ' Truonghop's text is compared numerically: 1 runs xulyetab974, 2 runs xulyetab2016, and
        ' any other number runs xulyetab2018.
        If Me.Truonghop.Text = 1 Then

            xulyetab974()
        ElseIf Me.Truonghop.Text = 2 Then
            xulyetab2016()
        Else
            xulyetab2018()
        End If

    End Sub

    Private Sub XửLýToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XửLýToolStripMenuItem.Click
        ' Same update gate and dispatch as ToolStripButton3_Click, reached from the menu instead.
        If _3T_Sec.Updatenew.KTKO Then
            GoTo ketiep
        End If
        If _3T_Sec.Updatenew.KIEMTRAUPDATE = False Then

            Dim FUD As New _3T_Sec.frmk
            FUD.ShowDialog()
            Exit Sub
        End If
ketiep:
        If Me.Truonghop.Text = 1 Then

            xulyetab974()
        ElseIf Me.Truonghop.Text = 2 Then
            xulyetab2016()
        Else
            xulyetab2018()

        End If

    End Sub

    Private Sub ThôngTinToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThôngTinToolStripMenuItem1.Click
    End Sub

    ' Thông báo xác nhận trước khi thoát form
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The MsgBoxResult is compared with DialogResult.No, which has the same numeric value for
        ' No.
        Dim result As Integer = MsgBox(" Bạn thực sự muốn thoát !!! ", MsgBoxStyle.Information + MsgBoxStyle.YesNo, " BELVATRO-Soft| Prokon Importer Walls")
        If (result = DialogResult.No) Then
            ' Setting Cancel keeps the form open. A Yes answer lets the close go ahead.
            e.Cancel = True
        Else
        End If
    End Sub


End Class
