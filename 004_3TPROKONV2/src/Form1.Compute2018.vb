' Builds a per-member summary table from a grid of column force results. xulyetabs2018 reads the
' story range from the form and finds DG1's Story, Column, Output Case, Station, P, M2 and M3
' columns by header text. It then scans DG1 row by row and writes a summary row for each match
' into DGEX. DG1 and DataGridView1 must already be filled, since both grids are read in place. The
' other handlers start external targets, show a dialog, or return to the first tab and call
' Open_mdb.
Imports System.IO
Imports System.Data.OleDb
Imports Update

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DGEX from DG1 in one pass. For each DG1 row i whose story lies in the chosen range, it
    ''' finds the first DataGridView1 entry whose cell 0 equals that row's column name. When the
    ''' station pattern fits, it copies P from row i and the moments from rows i and i+2 into a new
    ''' DGEX row, and Exit For stops the inner loop there.
    ''' </summary>
    Public Sub xulyetabs2018()
        Try
            DGEX.Rows.Clear()
            ' A RowCount of 1 counts as an empty member list, so the method stops here with DGEX
            ' already cleared.
            If DataGridView1.RowCount = 1 Then
                MessageBox.Show("Vui lòng kiểm tra lại tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim k1, k2 As New Integer
            ' k1 is the last DataGridView1 index scanned, and k2 ends the DG1 scan two rows before
            ' RowCount. The progress maximum equals k2 whenever k2 is not negative, so Value = i
            ' stays in range.
            k1 = DataGridView1.RowCount - 1
            k2 = DG1.RowCount - 2
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Maximum = Math.Max(0, DG1.RowCount - 2)
            ToolStripLabel1.Text = 0

            Dim Endst, Begint, stations, dem As String
            Dim station, hstory, Hstoryt As Double
            Endst = Endstory.Text
            ' Both story bounds go through Tim_Hstory so that each DG1 row's story can be compared
            ' with them as numbers below.
            Hstoryt = Tim_Hstory(Endst)
            Begint = BeginStory.Text
            hstory = Tim_Hstory(Begint)
            ' dem counts the rows written to DGEX; since DGEX was cleared, the row just added sits
            ' at index dem - 1.
            dem = 0
            Dim colName, col, row, row1, rowt2 As String
            If section.Text = "" Then
                MessageBox.Show("Vui lòng chọn tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Col_Story, Col_Station, Col_Column, Col_Output, Col_P, Col_M2, Col_M3 As Integer
            ' A header that is not found leaves its index at the Integer default 0, so the first
            ' DG1 column is read in its place.
            For jjj As Integer = 0 To DG1.Columns.Count - 1
                If DG1.Columns(jjj).HeaderText = "Story" Then
                    Col_Story = jjj
                ElseIf DG1.Columns(jjj).HeaderText = "Column" Then
                    Col_Column = jjj
                ElseIf DG1.Columns(jjj).HeaderText = "Output Case" Then
                    Col_Output = jjj
                ElseIf DG1.Columns(jjj).HeaderText = "Station" Then

                    Col_Station = jjj
                ElseIf DG1.Columns(jjj).HeaderText = "P" Then

                    Col_P = jjj
                ElseIf DG1.Columns(jjj).HeaderText = "M2" Then

                    Col_M2 = jjj
                ElseIf DG1.Columns(jjj).HeaderText = "M3" Then
                    Col_M3 = jjj
                End If
            Next
            For i As Integer = 0 To k2
                ToolStripProgressBar1.Value = i
                ' For example, i = 5 and k2 = 20 show 25%.
                ToolStripLabel1.Text = Math.Round((i / k2) * 100, 0) & "%"

                stations = DG1.Rows(i).Cells(Col_Story).Value
                station = Tim_Hstory(stations)

                ' Both bounds are inclusive, so rows on the begin and end stories are processed.
                If station <= Hstoryt And station >= hstory Then
                    For j As Integer = 0 To k1
                        colName = DG1.Rows(i).Cells(Col_Column).Value
                        col = DataGridView1.Rows(j).Cells(0).Value
                        ' Station values are held as strings and compared with 0 through Visual
                        ' Basic conversion, so non-numeric text raises an exception and ends the
                        ' run in the Catch block.
                        row = DG1.Rows(i).Cells(Col_Station).Value
                        row1 = DG1.Rows(i + 1).Cells(Col_Station).Value
                        ' A record needs row i at station 0 and the next two rows not at 0. This
                        ' branch runs only while i + 2 is below k2, so row k2 is read only through
                        ' the branch further down.
                        If i + 2 < k2 Then
                            rowt2 = DG1.Rows(i + 2).Cells(Col_Station).Value
                            If colName = col And row = 0 And row1 <> 0 And rowt2 <> 0 Then
                                dem = dem + 1
                                DGEX.Rows.Add(dem)
                                ' The label joins story, column and output case, e.g.
                                ' "[Story3]-[C1]-[COMB1]".
                                DGEX.Rows(dem - 1).Cells(1).Value = "[" & DG1.Rows(i).Cells(Col_Story).Value & "]" + "-" + "[" & DG1.Rows(i).Cells(Col_Column).Value & "]" + "-" + "[" & DG1.Rows(i).Cells(Col_Output).Value & "]"
                                ' P is stored as its rounded absolute value, so its sign is not
                                ' kept.
                                DGEX.Rows(dem - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i).Cells(Col_P).Value, 3))
                                DGEX.Rows(dem - 1).Cells(3).Value = Math.Round(DG1.Rows(i + 2).Cells(Col_M2).Value, 3)
                                ' M3 from row i+2 and M2 from row i are written with their sign
                                ' reversed. For example, 12.3456 rounds to 12.346 and is stored as
                                ' the text "-12.346", while -4.2 becomes 4.2 and 0 stays 0.
                                If Math.Round(DG1.Rows(i + 2).Cells(Col_M3).Value, 3) > 0 Then
                                    DGEX.Rows(dem - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows(i + 2).Cells(Col_M3).Value, 3)
                                Else
                                    DGEX.Rows(dem - 1).Cells(4).Value = Math.Abs(Math.Round(DG1.Rows(i + 2).Cells(Col_M3).Value, 3))
                                End If
                                If Math.Round(DG1.Rows(i).Cells(Col_M2).Value, 3) > 0 Then
                                    DGEX.Rows(dem - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows(i).Cells(Col_M2).Value, 3)
                                Else
                                    DGEX.Rows(dem - 1).Cells(5).Value = Math.Abs(Math.Round(DG1.Rows(i).Cells(Col_M2).Value, 3))
                                End If
                                ' M2 from row i+2 and M3 from row i keep their rounded sign.
                                DGEX.Rows(dem - 1).Cells(6).Value = Math.Round(DG1.Rows(i).Cells(Col_M3).Value, 3)
                                Exit For
                            End If
                        End If
                        ' When i + 2 lands exactly on k2, the matching member is written with no
                        ' station test, using the same cells and sign rules as above.
                        If i + 2 = k2 Then
                            If colName = col Then
                                dem = dem + 1
                                DGEX.Rows.Add(dem)
                                DGEX.Rows(dem - 1).Cells(1).Value = "[" & DG1.Rows(i).Cells(Col_Story).Value & "]" + "-" + "[" & DG1.Rows(i).Cells(Col_Column).Value & "]" + "-" + "[" & DG1.Rows(i).Cells(Col_Output).Value & "]"
                                DGEX.Rows(dem - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i).Cells(Col_P).Value, 3))
                                DGEX.Rows(dem - 1).Cells(3).Value = Math.Round(DG1.Rows(i + 2).Cells(Col_M2).Value, 3)
                                If Math.Round(DG1.Rows(i + 2).Cells(Col_M3).Value, 3) > 0 Then
                                    DGEX.Rows(dem - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows(i + 2).Cells(Col_M3).Value, 3)
                                Else
                                    DGEX.Rows(dem - 1).Cells(4).Value = Math.Abs(Math.Round(DG1.Rows(i + 2).Cells(Col_M3).Value, 3))
                                End If
                                If Math.Round(DG1.Rows(i).Cells(Col_M2).Value, 3) > 0 Then
                                    DGEX.Rows(dem - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows(i).Cells(Col_M2).Value, 3)
                                Else
                                    DGEX.Rows(dem - 1).Cells(5).Value = Math.Abs(Math.Round(DG1.Rows(i).Cells(Col_M2).Value, 3))
                                End If
                                DGEX.Rows(dem - 1).Cells(6).Value = Math.Round(DG1.Rows(i).Cells(Col_M3).Value, 3)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
            ' The switch to the second tab happens only when the scan finishes without an
            ' exception.
            Tab1.SelectedIndex = 1

        Catch ex As Exception
            ' Any exception ends the method after a message. DGEX keeps the rows added so far,
            ' and the progress bar stays visible.
            MessageBox.Show("Vui lòng kiểm tra lại tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' The string is handed to the shell, which opens it with the default handler for that kind
        ' of target.
        Process.Start("www.vendor-site.example")

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The path is fixed. If the file is missing, Process.Start throws, and nothing in this
        ' handler catches it.
        Dim path As String = "C:\Prokon\bin\GenCol.exe"
        Process.Start(path)
    End Sub


    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        ' ShowDialog blocks this handler until Frm_HD1 is closed.
        Dim newHD As New Frm_HD1
        newHD.ShowDialog()
    End Sub

    Private Sub MenuToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The first tab is selected before Open_mdb runs.
        Tab1.SelectedIndex = 0
        Open_mdb()
    End Sub
End Class
