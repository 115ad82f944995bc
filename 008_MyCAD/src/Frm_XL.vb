''' <summary>
''' Lets the user edit two values on the first tab and a table of per-diameter lengths on the
''' second, and keeps both in My.Settings. On load, the text boxes are filled from saved settings,
''' or from 30 and 40 if either saved value is empty. The grid is filled with thirteen rows read
''' from settings, and a defaults button can refill it with fixed values. The save button writes
''' only the values of the selected tab, saves settings and closes the form. Saving reads grid rows
''' by position, so it relies on the row order both fill routines use.
''' </summary>
Public Class Frm_XL

    Private Sub Xaclap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_xaclap.Click

        Try
            If TabControl1.SelectedIndex = 0 Then
                My.Settings.n1d = Text1.Text 'can chinh
                My.Settings.n2d = Text2.Text 'can chinh

            Else
                ' Each row index maps to one setting in the order Load_Cdaimoc and
                ' Btn_Macdinh_Click add rows. Reordering rows in either routine would store values
                ' under the wrong key. If the grid has fewer than thirteen rows, the index throws
                ' and the catch shows the message.
                My.Settings.Lmoc_d6 = DataGridView1.Rows(0).Cells(1).Value
                My.Settings.Lmoc_d8 = DataGridView1.Rows(1).Cells(1).Value
                My.Settings.Lmoc_d10 = DataGridView1.Rows(2).Cells(1).Value
                My.Settings.Lmoc_d12 = DataGridView1.Rows(3).Cells(1).Value
                My.Settings.Lmoc_d14 = DataGridView1.Rows(4).Cells(1).Value
                My.Settings.Lmoc_d16 = DataGridView1.Rows(5).Cells(1).Value
                My.Settings.Lmoc_d18 = DataGridView1.Rows(6).Cells(1).Value
                My.Settings.Lmoc_d20 = DataGridView1.Rows(7).Cells(1).Value
                My.Settings.Lmoc_d22 = DataGridView1.Rows(8).Cells(1).Value
                My.Settings.Lmoc_d25 = DataGridView1.Rows(9).Cells(1).Value
                My.Settings.Lmoc_d28 = DataGridView1.Rows(10).Cells(1).Value
                My.Settings.Lmoc_d32 = DataGridView1.Rows(11).Cells(1).Value
                My.Settings.Lmoc_dconlai = DataGridView1.Rows(12).Cells(1).Value
            End If

            ' This is reached only when every assignment above succeeded. If any assignment
            ' throws, Save and Close are skipped and the form stays open for correction.
            My.Settings.Save()
            Me.Close()
        Catch ex As Exception
            MsgBox(" Hãy kiểm tra thông số đầu vào !!!", MsgBoxStyle.Information, "BELVATRO-Soft")
        End Try
        
    End Sub

    Private Sub Frm_XL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The saved pair is used only when both values are non-empty. Otherwise both boxes reset
        ' together to 30 and 40.
        If My.Settings.n1d <> "" And My.Settings.n2d <> "" Then
            Text1.Text = My.Settings.n1d
            Text2.Text = My.Settings.n2d
        Else

            Text1.Text = 30
            Text2.Text = 40
        End If
        ' Rows are appended without clearing, so this relies on the grid being empty when the form
        ' first loads.
        Load_Cdaimoc()
    End Sub

    Sub Load_Cdaimoc()
        DataGridView1.Rows.Add("d6", My.Settings.Lmoc_d6)
        DataGridView1.Rows.Add("d8", My.Settings.Lmoc_d8)
        DataGridView1.Rows.Add("d10", My.Settings.Lmoc_d10)
        DataGridView1.Rows.Add("d12", My.Settings.Lmoc_d12)
        DataGridView1.Rows.Add("d14", My.Settings.Lmoc_d14)
        DataGridView1.Rows.Add("d16", My.Settings.Lmoc_d16)
        DataGridView1.Rows.Add("d18", My.Settings.Lmoc_d18)
        DataGridView1.Rows.Add("d20", My.Settings.Lmoc_d20)
        DataGridView1.Rows.Add("d22", My.Settings.Lmoc_d22)
        DataGridView1.Rows.Add("d25", My.Settings.Lmoc_d25)
        DataGridView1.Rows.Add("d28", My.Settings.Lmoc_d28)
        DataGridView1.Rows.Add("d32", My.Settings.Lmoc_d32)
        DataGridView1.Rows.Add("Các loại đk còn lại", My.Settings.Lmoc_dconlai)
    End Sub

    Private Sub Btn_Macdinh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Macdinh.Click
        ' Clearing first keeps exactly thirteen rows in the order the save code indexes. The last
        ' default, "10*d", is plain text stored as it is.
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add("d6", "50")
        DataGridView1.Rows.Add("d8", "60")
        DataGridView1.Rows.Add("d10", "80")
        DataGridView1.Rows.Add("d12", "100")
        DataGridView1.Rows.Add("d14", "110")
        DataGridView1.Rows.Add("d16", "130")
        DataGridView1.Rows.Add("d18", "140")
        DataGridView1.Rows.Add("d20", "150")
        DataGridView1.Rows.Add("d22", "170")
        DataGridView1.Rows.Add("d25", "250")
        DataGridView1.Rows.Add("d28", "280")
        DataGridView1.Rows.Add("d32", "320")
        DataGridView1.Rows.Add("Các loại đk còn lại", "10*d")

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The defaults button is shown only on tab index 1, the tab whose grid values the save
        ' button writes.
        If TabControl1.SelectedIndex = 1 Then
            Btn_Macdinh.Visible = True
        Else
            Btn_Macdinh.Visible = False

        End If
    End Sub
End Class
