' Form1's pieces that 004_3TPROKONV2 (the columns version, with the same RootNamespace and controls) compiles too.
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Structure DLTHONGKE
        Public Ten As String
    End Structure
    ''' <summary>
    ''' Shared by every Form1; Nap_mdb runs its table queries over it once connectx86 or connectx64
    ''' succeeds, and closes it after a load or a failed one.
    ''' </summary>
    Public Shared conn As New OleDbConnection
    ''' <summary>
    ''' Bound grids only lose their DataSource, since clearing the rows of a data-bound grid throws,
    ''' while DG7, DGEX and DataGridView1 have their rows cleared. Any exception ends the clearing
    ''' without a message.
    ''' </summary>
    Sub Del_all()
        Try
            DG1.DataSource = Nothing
            DG2.DataSource = Nothing
            DG3.DataSource = Nothing
            DG4.DataSource = Nothing
            DG5.DataSource = Nothing
            DG6.DataSource = Nothing
            DG7.Rows.Clear()
            DGEX.Rows.Clear()
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Nap_mdb asks before wiping any data already loaded.
    ''' </summary>
    Private Sub Etabs974ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etabs974ToolStripMenuItem.Click
        '--Mở file mdb
        Open_mdb()
    End Sub

    Private Sub Etabs974ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etabs974ToolStripMenuItem1.Click
        Dim frm_hd As New Frm_HD1
        frm_hd.Show()

    End Sub

    Private Sub Etabs20132016ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etabs20132016ToolStripMenuItem1.Click
        Dim frm_hd As New Frm_HD2
        frm_hd.Show()

    End Sub

    Private Sub Etabs2018ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etabs2018ToolStripMenuItem1.Click
        Dim frm_hd As New Frm_HD3
        frm_hd.Show()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        CopyDataGridViewToClipboard(DGEX)
    End Sub

    Private Sub Etabs20132016ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etabs20132016ToolStripMenuItem.Click
        Open_mdb2016()
    End Sub

    Private Sub Etabs2018ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etabs2018ToolStripMenuItem.Click
        Open_mdb2018()
    End Sub

    Private Sub CloseToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar buttons repeat the menu's 2013-2017 and 2018 imports and its copy of DGEX.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Open_mdb2016()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Open_mdb2018()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        CopyDataGridViewToClipboard(DGEX)

    End Sub

    ''' <summary>
    ''' Turns the story heights in column 2 of DG3 into levels in column 3, working upward from row
    ''' RowCount-2 to row 0, so rows listed first end up highest. Example: RowCount 4 and heights 3,
    ''' 3, 4 in rows 0 to 2 give i = 1, so row 2 gets 4, row 1 gets 3+4 = 7 and row 0 gets 3+7 = 10.
    ''' It needs a RowCount of at least 2.
    ''' </summary>
    Public Sub Congchieucaotang()
        Dim i As Integer
        i = DG3.RowCount - 3
        DG3.Rows(i + 1).Cells(3).Value = DG3.Rows(i + 1).Cells(2).Value

        For i = i To 0 Step -1
            DG3.Rows(i).Cells(3).Value = DG3.Rows(i).Cells(2).Value + DG3.Rows(i + 1).Cells(3).Value
        Next
    End Sub
End Class
