' Builds the output grid DGEX from the force table in DG1, for the column names listed in
' DataGridView1 and the stories between BeginStory and EndStory. Header texts of DG1 give the
' positions of the Story, Column, CaseCombo, Station, P, M2 and M3 fields. Each data row is
' matched against the listed names, and a station-0 row followed by two rows with nonzero stations
' yields one output line drawn from the first and third of those rows. Values are rounded to three
' places, and some moments have their sign reversed before the results tab is shown.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DGEX is cleared before the input checks, so an early exit leaves it empty, and each call
    ''' rebuilds it from scratch.
    ''' </summary>
    Sub xulyetabs2016()
        DGEX.Rows.Clear()
        Dim So_Hang As Integer, So_Hang_All As Integer, Tongsotang As String, Tongsotangall As Double, sotang As Double
        Dim So_Cot As Integer, So_Cot_all As Integer
        Dim SOSTORY As String, SOSTORY_all As String, SOSTORY1 As String
        Dim Story_Column As Integer, Column_Column As Integer, Caseorcombo As Integer, Station As Integer, P_Column As Integer, M2_Column As Integer, M3_Column As Integer
        Dim MS, M_H, MT1, TS1 As String
        Dim SODONG_ALL As Integer
        Dim A As Double, B As Double, C As Double, D As Double
        Dim IIII As Integer
        Dim SP1, SP2, SP3, SP4 As String
        ' A DataGridView1 with one row is treated as having no column names to process.
        If DataGridView1.RowCount = 1 Then
            MessageBox.Show("Vui lòng kiểm tra lại tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The inner loop runs from 0 to RowCount-1, so every row of DataGridView1 is compared,
        ' including the last one.
        So_Cot_all = (DataGridView1.RowCount) - 1
        ' Subtracting 2 keeps the outer loop's look-ahead to row IIII+2 inside DG1's row range.
        So_Hang_All = (DG1.RowCount) - 2
        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = Math.Max(0, (DG1.RowCount) - 2)
        ToolStripLabel1.Text = 0

        ' C and D bound the story filter. A row is kept when its Tim_Hstory value is at least D
        ' (BeginStory) and at most C (EndStory).
        SOSTORY = Endstory.Text
        C = Tim_Hstory(SOSTORY)
        SOSTORY1 = BeginStory.Text
        D = Tim_Hstory(SOSTORY1)
        ' Tongsotang counts output rows. It is held as a string but converted for arithmetic, so
        ' "0"+1 becomes 1.
        Tongsotang = 0
        If section.Text = "" Then
            MessageBox.Show("Vui lòng chọn tiết diện cần tính toán!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim RESULT As Integer
        ' Any header that is not found leaves its index at 0, which then points at DG1's first
        ' column.
        For RESULT = 0 To DG1.Columns.Count - 1
            If DG1.Columns(RESULT).HeaderText = "Story" Then
                Story_Column = RESULT
            ElseIf DG1.Columns(RESULT).HeaderText = "Column" Then
                Column_Column = RESULT
            ElseIf DG1.Columns(RESULT).HeaderText = "CaseCombo" Then
                Caseorcombo = RESULT
            ElseIf DG1.Columns(RESULT).HeaderText = "Station" Then
                Station = RESULT
            ElseIf DG1.Columns(RESULT).HeaderText = "P" Then
                P_Column = RESULT
            ElseIf DG1.Columns(RESULT).HeaderText = "M2" Then
                M2_Column = RESULT
            ElseIf DG1.Columns(RESULT).HeaderText = "M3" Then
                M3_Column = RESULT
            End If
        Next

        For IIII = 0 To So_Hang_All
            ToolStripProgressBar1.Value = IIII
            ' For example, with So_Hang_All = 200 and IIII = 50, the label shows 25%.
            ToolStripLabel1.Text = Math.Round(IIII / So_Hang_All * 100, 0) & "%"
            MS = DG1.Rows.Item(IIII).Cells(Story_Column).Value
            A = Tim_Hstory(MS)
            If A <= C And A >= D Then
                ' The loop stops at the first listed name equal to this row's column name, so each
                ' DG1 row adds at most one line.
                For SODONG_ALL = 0 To So_Cot_all

                    SP3 = DG1.Rows.Item(IIII).Cells(Column_Column).Value 'CỘT MỚI TÌM
                    SP4 = DataGridView1.Rows.Item(SODONG_ALL).Cells(0).Value 'CỘT CÓ TRONG DANH SÁCH
                    SP1 = DG1.Rows.Item(IIII).Cells(Station).Value
                    SP2 = DG1.Rows.Item(IIII + 1).Cells(Station).Value
                    ' The station pattern is only tested while row IIII+2 lies before the last
                    ' index checked by the outer loop.
                    If IIII + 2 < So_Hang_All Then
                        Dim SP5 As String = DG1.Rows.Item(IIII + 2).Cells(Station).Value
                        ' A row qualifies when its name matches, its own station is 0, and both
                        ' following stations are nonzero.
                        If SP3 = SP4 And SP1 = 0 And SP2 <> 0 And SP5 <> 0 Then

                            Tongsotang = Tongsotang + 1
                            ' The new row's first cell holds the running count, and index
                            ' Tongsotang-1 addresses that same row because DGEX was cleared at the
                            ' start.
                            DGEX.Rows.Add(Tongsotang)
                            DGEX.Rows(Tongsotang - 1).Cells(1).Value = "[" & DG1.Rows.Item(IIII).Cells(Story_Column).Value & "]-[" & DG1.Rows.Item(IIII).Cells(Column_Column).Value & "]-[" & DG1.Rows.Item(IIII).Cells(Caseorcombo).Value & "]"
                            DGEX.Rows(Tongsotang - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows.Item(IIII).Cells(P_Column).Value, 3))
                            ' The cell 3 and 4 values come from the third row of the group
                            ' (IIII+2), and the cell 5 and 6 values come from the first row.
                            DGEX.Rows(Tongsotang - 1).Cells(3).Value = Math.Round(DG1.Rows.Item(IIII + 2).Cells(M2_Column).Value, 3)
                            ' A positive value is written with a leading "-", and anything else is
                            ' written as its absolute value. For example, 12.3456 becomes
                            ' "-12.346" and -5.2 becomes 5.2.
                            If Math.Round(DG1.Rows.Item(IIII + 2).Cells(M3_Column).Value, 3) > 0 Then
                                DGEX.Rows(Tongsotang - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows.Item(IIII + 2).Cells(M3_Column).Value, 3)
                            Else
                                DGEX.Rows(Tongsotang - 1).Cells(4).Value = Math.Abs(Math.Round(DG1.Rows.Item(IIII + 2).Cells(M3_Column).Value, 3))
                            End If
                            If Math.Round(DG1.Rows.Item(IIII).Cells(M2_Column).Value, 3) > 0 Then
                                DGEX.Rows(Tongsotang - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows.Item(IIII).Cells(M2_Column).Value, 3)
                            Else
                                DGEX.Rows(Tongsotang - 1).Cells(5).Value = Math.Abs(Math.Round(DG1.Rows.Item(IIII).Cells(M2_Column).Value, 3))
                            End If
                            DGEX.Rows(Tongsotang - 1).Cells(6).Value = Math.Round(DG1.Rows.Item(IIII).Cells(M3_Column).Value, 3)
                            Exit For
                        End If
                    End If
                    ' When row IIII+2 is the last index, a matching name alone produces a line,
                    ' with no station test.
                    If (IIII + 2) = So_Hang_All Then
                        If SP3 = SP4 Then
                            Tongsotang = Tongsotang + 1
                            DGEX.Rows.Add(Tongsotang)
                            DGEX.Rows(Tongsotang - 1).Cells(1).Value = "[" & DG1.Rows.Item(IIII).Cells(Story_Column).Value & "]-[" & DG1.Rows.Item(IIII).Cells(Column_Column).Value & "]-[" & DG1.Rows.Item(IIII).Cells(Caseorcombo).Value & "]"
                            DGEX.Rows(Tongsotang - 1).Cells(2).Value = Math.Abs(Math.Round(DG1.Rows.Item(IIII).Cells(P_Column).Value, 3))
                            DGEX.Rows(Tongsotang - 1).Cells(3).Value = Math.Round(DG1.Rows.Item(IIII + 2).Cells(M2_Column).Value, 3)
                            If Math.Round(DG1.Rows.Item(IIII + 2).Cells(M3_Column).Value, 3) > 0 Then
                                DGEX.Rows(Tongsotang - 1).Cells(4).Value = "-" & Math.Round(DG1.Rows.Item(IIII + 2).Cells(M3_Column).Value, 3)
                            Else
                                DGEX.Rows(Tongsotang - 1).Cells(4).Value = Math.Abs(Math.Round(DG1.Rows.Item(IIII + 2).Cells(M3_Column).Value, 3))
                            End If
                            If Math.Round(DG1.Rows.Item(IIII).Cells(M2_Column).Value, 3) > 0 Then
                                DGEX.Rows(Tongsotang - 1).Cells(5).Value = "-" & Math.Round(DG1.Rows.Item(IIII).Cells(M2_Column).Value, 3)
                            Else
                                DGEX.Rows(Tongsotang - 1).Cells(5).Value = Math.Abs(Math.Round(DG1.Rows.Item(IIII).Cells(M2_Column).Value, 3))
                            End If
                            DGEX.Rows(Tongsotang - 1).Cells(6).Value = Math.Round(DG1.Rows.Item(IIII).Cells(M3_Column).Value, 3)

                            Exit For
                        End If
                    End If
                Next SODONG_ALL
            End If

        Next IIII
        ' Switches to the second tab, where the results are shown.
        Tab1.SelectedIndex = 1
    End Sub
End Class
