' Fills lookup lists and combo boxes from hidden grids, refills DataGridView1 and the Area label
' when a combo box changes, and handles closing, shortcut keys and clipboard copy. The loc_alone
' methods share the form-level array giatri. Each call resets it, gathers distinct cell values
' into slots 1 upward, then writes them as rows into a target grid. section_SelectedIndexChanged
' reads Truonghop.Text to pick which loc_alone_temp variant and which area column to use, so the
' column layouts of DG6 and DG2 must match that case. CopyDataGridViewToClipboard turns a grid
' into tab-separated text and puts it on the clipboard.
Imports _3T_Update

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects the distinct non-Nothing values of column Cotvao and adds them to one grid chosen
    ''' by the (Cotvao, Cotra) pair. It starts at row 1, so row 0 is never read. Any other pair
    ''' gathers values but adds no rows. Example: column values A, B, A give giatri(1)=A and
    ''' giatri(2)=B, so two rows are added.
    ''' </summary>
    Public Sub loc_alone(ByRef DG As DataGridView, ByRef Cotvao As Integer, ByRef Cotra As Integer)
        Dim i, j, K, u As Integer
        Dim X As Boolean
        Dim Y As String
        u = DG.Rows.Count
        ' Slot 0 is never filled. K counts the stored values and UBound(giatri) always equals K,
        ' which is why the scans below start at 1.
        ReDim giatri(0)
        K = 0
        For i = 1 To u - 1
            If Not (DG.Rows(i).Cells(Cotvao).Value Is Nothing) Then
                ' Linear search over the values stored so far. For the first value found, UBound
                ' is 0, so the loop does not run and X keeps its initial False, which stores the
                ' value.
                For j = 1 To UBound(giatri)
                    Y = DG.Rows(i).Cells(Cotvao).Value
                    If Y = giatri(j).Ten Then
                        X = True
                        Exit For
                    Else
                        X = False
                    End If
                Next
                If X = False Then
                    ' Grows the array by one while keeping earlier values, so giatri(K + 1) exists
                    ' before it is written.
                    ReDim Preserve giatri(0 To K + 1)
                    giatri(K + 1).Ten = DG.Rows(i).Cells(Cotvao).Value
                    K = K + 1
                End If
            End If
        Next i
        For j = 1 To UBound(giatri)
            ' Each accepted (Cotvao, Cotra) pair sends the list to its own grid: (1,0) to DG7,
            ' (0,1) to DG8, (2,2) to DG9 and (4,4) to DG10.
            If Cotvao = 1 And Cotra = 0 Then
                DG7.Rows.Add(giatri(j).Ten)
            ElseIf Cotvao = 0 And Cotra = 1 Then
                DG8.Rows.Add(giatri(j).Ten)
            ElseIf Cotvao = 2 And Cotra = 2 Then
                DG9.Rows.Add(giatri(j).Ten)
            ElseIf Cotvao = 4 And Cotra = 4 Then
                DG10.Rows.Add(giatri(j).Ten)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds column 0 of every row except the last to the combo box named by the string argument.
    ''' BeginStory and Endstory receive the same list from DG3. Any other string does nothing.
    ''' Existing items are not cleared, so items from repeated calls accumulate.
    ''' </summary>
    Public Sub loc_combobox(ByRef combobox As String)
        Dim i, j, k, t As Integer
        Dim section1() As String
        If combobox = "section" Then
            ' RowCount - 2 is the last index read. With zero or one row it is negative and nothing
            ' is added.
            j = DG2.RowCount - 2
            ReDim section1(0)
            For i = 0 To j
                section.Items.Add(DG2.Rows(i).Cells(0).Value)

            Next
        ElseIf combobox = "BeginStory" Then
            j = DG3.RowCount - 2
            ReDim section1(0)
            For i = 0 To j
                BeginStory.Items.Add(DG3.Rows(i).Cells(0).Value)
                Endstory.Items.Add(DG3.Rows(i).Cells(0).Value)

            Next
        ElseIf combobox = "Angle" Then
            j = DG10.RowCount - 2
            ReDim section1(0)
            For i = 0 To j
                Angle.Items.Add(DG10.Rows(i).Cells(0).Value)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same as loc_combobox, except that the story lists are taken from column 1 of DG3.
    ''' </summary>
    Public Sub loc_combobox2018(ByRef combobox As String)
        Dim i, j, k, t As Integer
        Dim section1() As String
        If combobox = "section" Then
            j = DG2.RowCount - 2
            ReDim section1(0)
            For i = 0 To j
                section.Items.Add(DG2.Rows(i).Cells(0).Value)

            Next
        ElseIf combobox = "BeginStory" Then
            j = DG3.RowCount - 2
            ReDim section1(0)
            For i = 0 To j
                BeginStory.Items.Add(DG3.Rows(i).Cells(1).Value)
                Endstory.Items.Add(DG3.Rows(i).Cells(1).Value)

            Next
        ElseIf combobox = "Angle" Then
            j = DG10.RowCount - 2
            ReDim section1(0)
            For i = 0 To j
                Angle.Items.Add(DG10.Rows(i).Cells(0).Value)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Keeps the DG6 rows whose column 6 equals section.Text and lists the distinct column 1 values
    ''' of those rows in DataGridView1, using the same giatri scan as loc_alone. Rows holding DBNull
    ''' in column 6 are skipped before the comparison.
    ''' </summary>
    Public Sub loc_alone_temp()
        Dim i, j, K, u As Integer
        Dim X As Boolean
        Dim Y As String
        u = DG6.Rows.Count
        ReDim giatri(0)
        K = 0
        ' Stops at u - 2, so the last row of DG6 is never read.
        For i = 0 To u - 2
            If IsDBNull(DG6.Rows(i).Cells(6).Value) Then
                Continue For
            End If
            If section.Text = DG6.Rows(i).Cells(6).Value Then
                For j = 1 To UBound(giatri)
                    Y = DG6.Rows(i).Cells(1).Value
                    If Y = giatri(j).Ten Then
                        X = True
                        Exit For
                    Else
                        X = False
                    End If
                Next
                If X = False Then
                    ReDim Preserve giatri(0 To K + 1)
                    giatri(K + 1).Ten = DG6.Rows(i).Cells(1).Value
                    K = K + 1
                End If

            End If

        Next i
        For j = 1 To UBound(giatri)
            DataGridView1.Rows.Add(giatri(j).Ten)
        Next
    End Sub
    ''' <summary>
    ''' Differs from loc_alone_temp only in matching section.Text against column 5 and in having no
    ''' DBNull check.
    ''' </summary>
    Public Sub loc_alone_temp2016()
        Dim i, j, K, u As Integer
        Dim X As Boolean
        Dim Y As String
        u = DG6.Rows.Count
        ReDim giatri(0)
        K = 0
        For i = 0 To u - 2
            If section.Text = DG6.Rows(i).Cells(5).Value Then
                For j = 1 To UBound(giatri)
                    Y = DG6.Rows(i).Cells(1).Value
                    If Y = giatri(j).Ten Then
                        X = True
                        Exit For
                    Else
                        X = False
                    End If
                Next
                If X = False Then
                    ReDim Preserve giatri(0 To K + 1)
                    giatri(K + 1).Ten = DG6.Rows(i).Cells(1).Value
                    K = K + 1
                End If

            End If

        Next i
        For j = 1 To UBound(giatri)
            DataGridView1.Rows.Add(giatri(j).Ten)
        Next
    End Sub
    ''' <summary>
    ''' Matches on column 6 like loc_alone_temp, but without the DBNull check.
    ''' </summary>
    Public Sub loc_alone_temp2018()
        Dim i, j, K, u As Integer
        Dim X As Boolean
        Dim Y As String
        u = DG6.Rows.Count
        ReDim giatri(0)
        K = 0
        For i = 0 To u - 2
            If section.Text = DG6.Rows(i).Cells(6).Value Then
                For j = 1 To UBound(giatri)
                    Y = DG6.Rows(i).Cells(1).Value
                    If Y = giatri(j).Ten Then
                        X = True
                        Exit For
                    Else
                        X = False
                    End If
                Next
                If X = False Then
                    ReDim Preserve giatri(0 To K + 1)
                    giatri(K + 1).Ten = DG6.Rows(i).Cells(1).Value
                    K = K + 1
                End If

            End If

        Next i
        For j = 1 To UBound(giatri)
            DataGridView1.Rows.Add(giatri(j).Ten)
        Next
    End Sub
    ''' <summary>
    ''' Truonghop.Text 1 uses loc_alone_temp and area column 12. A value of 2 uses
    ''' loc_alone_temp2016 and column 12. Any other value uses loc_alone_temp2018 and column 4.
    ''' </summary>
    Private Sub section_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles section.SelectedIndexChanged 'Bắt sự kiện khi combobox thay đổi giá trị
        If Truonghop.Text = 1 Then
            Tab1.SelectedIndex = 0
            ' Clearing comes first because the loc_alone_temp methods only append rows.
            DataGridView1.Rows.Clear()
            loc_alone_temp()
            Dim u As Integer
            u = DG2.RowCount
            For i = 0 To (u - 2)
                If Not IsDBNull(DG2.Rows(i).Cells(12).Value) Then
                    If DG2.Rows(i).Cells(0).Value = Me.section.Text Then
                        ' The first DG2 row whose column 0 matches the section sets the label,
                        ' with the area rounded to four decimals. For example, 12.345678 becomes
                        ' "12.3457 m2". If no row matches, Area keeps its old text.
                        Area.Text = Math.Round(DG2.Rows(i).Cells(12).Value, 4) & " m2"
                        Exit For
                    End If
                End If
            Next
            ' The progress display is reset only in this first case.
            ToolStripProgressBar1.Value = 0
            ToolStripLabel1.Text = 0 & "%"
        ElseIf Truonghop.Text = 2 Then
            Tab1.SelectedIndex = 0
            DataGridView1.Rows.Clear()
            loc_alone_temp2016()
            Dim u As Integer
            u = DG2.RowCount
            For i = 0 To (u - 2)
                If Not IsDBNull(DG2.Rows(i).Cells(12).Value) Then
                    If DG2.Rows(i).Cells(0).Value = Me.section.Text Then
                        Area.Text = Math.Round(DG2.Rows(i).Cells(12).Value, 4) & " m2"
                        Exit For
                    End If
                End If
            Next
        Else
            Tab1.SelectedIndex = 0
            DataGridView1.Rows.Clear()
            loc_alone_temp2018()
            Dim u As Integer
            u = DG2.RowCount

            For i = 0 To (u - 2)
                If Not IsDBNull(DG2.Rows(i).Cells(4).Value) Then
                    If DG2.Rows(i).Cells(0).Value = Me.section.Text Then
                        Area.Text = Math.Round(DG2.Rows(i).Cells(4).Value, 4) & " m2"
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen end story into column 2 of every DataGridView1 row except the last,
    ''' replacing any per-row value, then resets the progress display.
    ''' </summary>
    Private Sub Endstory_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Endstory.SelectedIndexChanged 'Bắt sự kiện khi combobox thay đổi giá trị
        For i = 0 To (DataGridView1.RowCount - 2)

            DataGridView1.Rows(i).Cells(2).Value = ""
            DataGridView1.Rows(i).Cells(2).Value = Me.Endstory.Text
        Next
        ToolStripProgressBar1.Value = 0
        ToolStripLabel1.Text = 0 & "%"
    End Sub

    ''' <summary>
    ''' Writes the chosen begin story into column 1 of every DataGridView1 row except the last, then
    ''' resets the progress display.
    ''' </summary>
    Private Sub BeginStory_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles BeginStory.SelectedIndexChanged 'Bắt sự kiện khi combobox thay đổi giá trị
        For i = 0 To (DataGridView1.RowCount - 2)

            DataGridView1.Rows(i).Cells(1).Value = ""
            DataGridView1.Rows(i).Cells(1).Value = Me.BeginStory.Text
        Next
        ToolStripProgressBar1.Value = 0
        ToolStripLabel1.Text = 0 & "%"
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Shows a Yes/No prompt. Answering No sets e.Cancel, so the form stays open, while Yes
        ' lets closing go ahead.
        Dim result As Integer = MsgBox(" Bạn thực sự muốn thoát !!! ", MsgBoxStyle.YesNo + MsgBoxStyle.Information, " BELVATRO-Soft| Prokon Importer Columns")
        If result = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+C runs the ToolStripButton4 handler, passing Nothing for both sender and e.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then

            If e.KeyCode.Equals(Keys.C) Then
                ToolStripButton4_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keydata As System.Windows.Forms.Keys) As Boolean
        ' keydata includes modifier bits, so only the keypad plus key pressed alone matches.
        ' Returning True marks that key as handled, and every other key returns False.
        If (keydata = Keys.Add) Then ToolStripButton3_Click(Nothing, Nothing) : Return True
        Return False
    End Function

    ''' <summary>
    ''' Each listed DG grid is hidden at start. DG3 is not in the list.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DG1.Visible = False
        DG2.Visible = False
        DG4.Visible = False
        DG5.Visible = False
        DG6.Visible = False
        DG7.Visible = False
        DG8.Visible = False
        DG9.Visible = False
        DG10.Visible = False
    End Sub

    Private Sub Copy_Click(sender As System.Object, e As System.EventArgs)
        CopyDataGridViewToClipboard(Me.DGEX)
    End Sub
    ''' <summary>
    ''' Each row becomes one line of visible cell values in display order, joined by tabs, with
    ''' Nothing cells giving empty fields. The text begins with an extra line break. Example: a row
    ''' holding A, Nothing, C yields A, tab, tab, C.
    ''' </summary>
    Public Sub CopyDataGridViewToClipboard(ByRef dgv As DataGridView)

        Dim content As String = ""

        content &= Environment.NewLine
        Dim col As DataGridViewColumn
        For Each row As DataGridViewRow In dgv.Rows

            ' Visible columns in display order, walked directly: Mono's GetFirstColumn/GetNextColumn return Nothing.
            For Each col In dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)

                If row.Cells(col.Index).Value IsNot Nothing Then
                    content &= row.Cells(col.Index).Value.ToString
                End If
                content &= vbTab

            Next

            ' Removes the tab added after the last column of the row.
            content = content.Substring(0, content.Length - 1)

            content &= Environment.NewLine

        Next

        Dim DG As New DataObject
        DG.SetText(content)
        ' Passing True keeps the data on the clipboard after the application exits.
        Clipboard.SetDataObject(DG, True)

    End Sub
End Class
