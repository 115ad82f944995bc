' Summarises the bar rows of the DG_1 grid in the form's text boxes and lets the user copy the
' grid or change bar diameters. Fill_Value rebuilds every total from the grid, both when the form
' loads and after each diameter change. The copy button first passes a check in _3T_Sec.Updatenew
' and only then puts the grid on the clipboard as tab-separated text.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports System
Imports System.Math
Imports Autodesk.AutoCAD.Runtime
Imports System.Windows.Forms


Public Class Frm_Prokon
    ''' <summary>
    ''' Counters are set to zero first because the loop adds to the current text box values, so
    ''' without this a second call would double every total.
    ''' </summary>
    Sub Fill_Value()
        'Fill 0 on Table

        F10.Text = 0
        F12.Text = 0
        F14.Text = 0
        F16.Text = 0
        F18.Text = 0
        F20.Text = 0

        F22.Text = 0
        F25.Text = 0
        F28.Text = 0
        F32.Text = 0
        F_TONG.Text = 0

        A_s.Text = 0
        H_Luong.Text = 0
        '-------------------------------
        Dim Dk_thep As Double

        ' Only rows whose first cell is "b" count, and column 1 holds the diameter. For example, a
        ' row with 20 adds Round(3.14 × 400 / 4 / 100, 2) = 3.14 to A_s. A diameter outside the
        ' listed sizes still adds its area and counts in F_TONG, but it goes to no size counter.
        For i As Integer = 0 To DG_1.RowCount - 1
            If DG_1.Item(0, i).Value = "b" Then
                Dk_thep = DG_1.Item(1, i).Value
                A_s.Text = CDbl(A_s.Text) + Math.Round(3.14 * (Dk_thep) ^ 2 / 4 / 100, 2)
                F_TONG.Text = CDbl(F_TONG.Text) + 1
                If Dk_thep = 10 Then F10.Text = CDbl(F10.Text) + 1
                If Dk_thep = 12 Then F12.Text = CDbl(F12.Text) + 1
                If Dk_thep = 14 Then F14.Text = CDbl(F14.Text) + 1
                If Dk_thep = 16 Then F16.Text = CDbl(F16.Text) + 1
                If Dk_thep = 18 Then F18.Text = CDbl(F18.Text) + 1
                If Dk_thep = 20 Then F20.Text = CDbl(F20.Text) + 1
                If Dk_thep = 22 Then F22.Text = CDbl(F22.Text) + 1
                If Dk_thep = 25 Then F25.Text = CDbl(F25.Text) + 1
                If Dk_thep = 28 Then F28.Text = CDbl(F28.Text) + 1
                If Dk_thep = 32 Then F32.Text = CDbl(F32.Text) + 1
                ' The ratio is worked out again after each bar, so it ends as the full A_s over
                ' A_Con. With no "b" rows it stays 0.
                H_Luong.Text = Math.Round(CDbl(A_s.Text) / CDbl(A_Con.Text) * 100, 2) & "%"
            End If
        Next
    End Sub
    
    Sub CopyDataGridViewToClipboard(ByRef dgv As DataGridView)
        'Header Text
        Dim dataString As String = ""
        ' The text starts with an empty line, then one line per row with tab-separated cells. An
        ' empty cell leaves nothing between its tabs.
        dataString += Environment.NewLine

        For Each dgvr As DataGridViewRow In dgv.Rows
            ' Visible columns in display order, walked directly: Mono's GetFirstColumn/GetNextColumn return Nothing.
            For Each column As DataGridViewColumn In dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)
                'Append Value from current cell.
                If dgvr.Cells(column.Index).Value IsNot Nothing Then
                    dataString += dgvr.Cells(column.Index).Value.ToString()
                End If

                'Append tab
                dataString += vbTab
            Next

            'Remove extra tab
            dataString = dataString.Substring(0, dataString.Length - 1)

            'New line
            dataString += Environment.NewLine
        Next

        Dim dataObj As New DataObject()
        dataObj.SetText(dataString)
        ' True keeps the text on the clipboard after the program exits.
        System.Windows.Forms.Clipboard.SetDataObject(dataObj, True)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Copying goes ahead only when KTKO or KIEMTRAUPDATE is true. Otherwise the frmk dialog is
        ' shown and the method returns without copying.
        If _3T_Sec.Updatenew.KTKO Then

        Else

            If _3T_Sec.Updatenew.KIEMTRAUPDATE Then
            Else
                Dim abc As New _3T_Sec.frmk
                abc.ShowDialog()

                Exit Sub
            End If

        End If

        Call CopyDataGridViewToClipboard(DG_1)
    End Sub

    Private Sub Frm_Prokon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Fill_Value()

    End Sub

    Private Sub But_change_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_change.Click

        ' Nothing changes unless TextBox2 holds a number. An empty TextBox1 sets the diameter of
        ' every "b" row; otherwise only rows whose diameter equals TextBox1's text are changed.
        If TextBox2.Text = "" OrElse Not IsNumeric(TextBox2.Text) Then Exit Sub
        If TextBox1.Text = "" Then
            For i As Integer = 0 To DG_1.RowCount - 1
                If DG_1.Item(0, i).Value = "b" Then
                    DG_1.Item(1, i).Value = TextBox2.Text
                End If
            Next
        Else
            For i As Integer = 0 To DG_1.RowCount - 1
                If DG_1.Item(0, i).Value = "b" And DG_1.Item(1, i).Value = TextBox1.Text Then
                    DG_1.Item(1, i).Value = TextBox2.Text
                End If
            Next
        End If
        ' The totals are worked out again so the text boxes match the edited grid.
        Call Fill_Value()
    End Sub
End Class
