' Fills the DGEX grid from the DG1 rows whose story lies between the begin and end stories chosen
' on the form, keeping only rows whose name in column 1 appears in DataGridView1. For each match
' it looks up an angle in degrees from DG2 by that name and rotates the cell 8 and 9 values of the
' row and of the next row through it. DG1 is read as consecutive pairs, a Top row followed by a
' Bottom row, and story heights come from Tim_Hstory.
Imports _3T_Update

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Nhóm các hàm xử lý tiết diện cột gr12mm"

    Public Sub xulyetab974()
        ' Clearing first makes each run rebuild DGEX from scratch rather than append to it.
        DGEX.Rows.Clear()

        ' A row count of 1 is treated as no pier entered, so nothing is computed.
        If DataGridView1.RowCount = 1 Then
            MessageBox.Show("Vui lòng kiểm tra lại Pier cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim NumRowCD As Integer = DataGridView1.RowCount - 1
            Dim NumRowdnCD As Integer = DG1.RowCount - 2
            Dim Vtt As Double
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Maximum = Math.Max(0, DG1.RowCount - 2)
            ToolStripLabel1.Text = 0
            Dim i As Integer
            Dim BS As String = Endstory.Text
            Dim Tstory As Double = Tim_Hstory(BS)
            Dim BSX As String = BeginStory.Text
            Dim BSd As Double = Tim_Hstory(BSX)
            ' stt is held as a String starting at 0 and converted on each increment; it is the
            ' 1-based number in the first column, and stt - 1 is the index of the row just added.
            Dim stt As String = 0
            Dim BD As String
            Dim Vcos As Double
            Dim A, B, d, e As String

            For i = 0 To NumRowdnCD
                ToolStripProgressBar1.Value = i
                ToolStripLabel1.Text = Math.Round(i / NumRowdnCD * 100, 0) & "%"
                BD = DG1.Rows(i).Cells(0).Value
                Vtt = Tim_Hstory(BD)

                ' The story range is inclusive at both ends; with begin 3.0 and end 12.0, a row at
                ' 12.0 is kept and one at 15.0 is skipped.
                If Vtt <= Tstory And Vtt >= BSd Then
                    For j As Integer = 0 To NumRowCD
                        B = DG1.Rows(i).Cells(1).Value
                        A = DataGridView1.Rows(j).Cells(0).Value
                        d = DG1.Rows(i).Cells(3).Value
                        e = DG1.Rows(i + 1).Cells(3).Value

                        ' The first name match in DG2 wins; with no match Vcos stays 0, so the
                        ' values are not rotated, only sign-flipped below.
                        For k As Integer = 0 To DG2.RowCount - 2
                            If A = DG2.Rows(k).Cells(1).Value Then
                                Vcos = DG2.Rows(k).Cells(2).Value
                                Exit For
                            Else
                                Vcos = 0
                            End If
                        Next

                        If i + 1 < NumRowdnCD Then
                            ' The Top/Bottom test keeps row i and row i + 1 as one pair, so a
                            ' Bottom row followed by the next Top row is not exported.
                            If B = A And d = "Top" And e = "Bottom" Then
                                stt = stt + 1
                                DGEX.Rows.Add(stt)
                                DGEX.Rows(stt - 1).Cells(1).Value = "[" & DG1.Rows(i).Cells(0).Value & "]-[" & DG1.Rows(i).Cells(1).Value & "]-[" & DG1.Rows(i).Cells(2).Value & "]"
                                DGEX.Rows(stt - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i + 1).Cells(4).Value, 3))
                                ' At 90 degrees cos is 0 and sin is 1, so column 3 gets cell 9 and
                                ' column 4 gets -(-cell 8), which is cell 8.
                                DGEX.Rows(stt - 1).Cells(3).Value = Math.Round(DG1.Rows(i).Cells(8).Value * Math.Cos(Vcos / 180 * Math.PI) + DG1.Rows(i).Cells(9).Value * Math.Sin(Vcos / 180 * Math.PI), 3)
                                DGEX.Rows(stt - 1).Cells(4).Value = -Math.Round(-DG1.Rows(i).Cells(8).Value * Math.Sin(Vcos / 180 * Math.PI) + DG1.Rows(i).Cells(9).Value * Math.Cos(Vcos / 180 * Math.PI), 3)
                                ' For row i + 1 the sign pattern is reversed: the first rotated
                                ' component is negated and the second kept.
                                DGEX.Rows(stt - 1).Cells(5).Value = -Math.Round(DG1.Rows(i + 1).Cells(8).Value * Math.Cos(Vcos / 180 * Math.PI) + DG1.Rows(i + 1).Cells(9).Value * Math.Sin(Vcos / 180 * Math.PI), 3)
                                DGEX.Rows(stt - 1).Cells(6).Value = Math.Round(-DG1.Rows(i + 1).Cells(8).Value * Math.Sin(Vcos / 180 * Math.PI) + DG1.Rows(i + 1).Cells(9).Value * Math.Cos(Vcos / 180 * Math.PI), 3)
                            End If
                        End If

                        ' The last pair skips the Top/Bottom test and stops at the first matching
                        ' pier, whereas inner pairs add one row per duplicate name in
                        ' DataGridView1.
                        If i + 1 = NumRowdnCD Then
                            If B = A Then
                                stt = stt + 1
                                DGEX.Rows.Add(stt)
                                DGEX.Rows(stt - 1).Cells(1).Value = "[" & DG1.Rows(i).Cells(0).Value & "]-[" & DG1.Rows(i).Cells(1).Value & "]-[" & DG1.Rows(i).Cells(2).Value & "]"
                                DGEX.Rows(stt - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows(i + 1).Cells(4).Value, 3))
                                DGEX.Rows(stt - 1).Cells(3).Value = Math.Round(DG1.Rows(i).Cells(8).Value * Math.Cos(Vcos / 180 * Math.PI) + DG1.Rows(i).Cells(9).Value * Math.Sin(Vcos / 180 * Math.PI), 3)
                                DGEX.Rows(stt - 1).Cells(4).Value = -Math.Round(-DG1.Rows(i).Cells(8).Value * Math.Sin(Vcos / 180 * Math.PI) + DG1.Rows(i).Cells(9).Value * Math.Cos(Vcos / 180 * Math.PI), 3)
                                DGEX.Rows(stt - 1).Cells(5).Value = -Math.Round(DG1.Rows(i + 1).Cells(8).Value * Math.Cos(Vcos / 180 * Math.PI) + DG1.Rows(i + 1).Cells(9).Value * Math.Sin(Vcos / 180 * Math.PI), 3)
                                DGEX.Rows(stt - 1).Cells(6).Value = Math.Round(-DG1.Rows(i + 1).Cells(8).Value * Math.Sin(Vcos / 180 * Math.PI) + DG1.Rows(i + 1).Cells(9).Value * Math.Cos(Vcos / 180 * Math.PI), 3)
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next

            ' Switches to the second tab once DGEX is filled.
            Tab1.SelectedIndex = 1
        End If

    End Sub


#End Region


End Class
