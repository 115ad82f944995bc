' Rounds pile coordinates to a chosen number of decimal places and draws them in the drawing as a
' table of blocks. The decimal count, kept in My.Settings.CocSoTP, goes into T_Thapphan on load.
' Changing T_Thapphan or CheckBox1 rebuilds DG_coc, either from DG_TOADOGOC or from DG_TG, which
' holds those rows with the two coordinate columns swapped. Button1 saves the count, runs the
' _3T_Sec checks and then calls VEBANGTOADO. VEBANGTOADO inserts one header block and then one
' block per DG_coc row below a picked point.
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Public Class Frm_dinhvicoc

    Private Sub Frm_dinhvicoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        T_Thapphan.Text = My.Settings.CocSoTP.ToString
    End Sub

    Private Sub T_Thapphan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Thapphan.TextChanged
        Try
            If T_Thapphan.Text = "" Then Exit Sub


            Dim i As Integer
            Dim Sothapphan As String
            Dim songuyen As Integer

            ' Counts above 10 are refused before any grid is touched, and the message box explains
            ' why.
            If CDbl(T_Thapphan.Text) > 10 Then
                MsgBox(" Không nhập quá 10 đơn vị !!.", vbInformation, "BELVATRO-Soft")
                T_đổiTP.Text = "NOT"
                Exit Sub
            End If
            If CDbl(T_Thapphan.Text) < 0 Then
                MsgBox(" Không được nhập số <0", vbInformation, "BELVATRO-Soft")
                T_đổiTP.Text = "NOT"
            End If

            DG_coc.Rows.Clear()

            ' The count becomes a string of that many zeros for the Format mask. For example, 3
            ' gives "0.000", so 12.3456 shows as 12.346.
            songuyen = CInt(T_Thapphan.Text)
            For i = 1 To songuyen
                Sothapphan = Sothapphan + "0"
            Next


            If CheckBox1.Checked = True Then
                ' The loop stops at RowCount - 2, so the grid's last row is always left out. The
                ' same bound is used in every loop in this form.
                For i = 0 To DG_TG.RowCount - 2

                    DG_coc.Rows.Add(DG_TG.Rows(i).Cells(0).Value, DG_TG.Rows(i).Cells(1).Value, Format((DG_TG.Rows(i).Cells(2).Value), "0." & Sothapphan), Format((DG_TG.Rows(i).Cells(3).Value), "0." & Sothapphan))

                Next
            Else

                For i = 0 To DG_TOADOGOC.RowCount - 2

                    DG_coc.Rows.Add(DG_TOADOGOC.Rows(i).Cells(0).Value, DG_TOADOGOC.Rows(i).Cells(1).Value, Format((DG_TOADOGOC.Rows(i).Cells(2).Value), "0." & Sothapphan), Format((DG_TOADOGOC.Rows(i).Cells(3).Value), "0." & Sothapphan))

                Next
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

        End Try
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The count is saved only when it is non-empty and no more than 10, matching the limit
        ' that T_Thapphan_TextChanged enforces.
        If T_Thapphan.Text <> "" AndAlso CDbl(T_Thapphan.Text) <= 10 Then
            My.Settings.CocSoTP = CInt(T_Thapphan.Text)
            My.Settings.Save()
        End If
        ' The drawing is skipped only when both _3T_Sec checks return False. In that case the
        ' _3T_Sec.frmk dialog is shown instead.
        If _3T_Sec.Updatenew.KTKO() = False Then
            If _3T_Sec.Updatenew.KIEMTRAUPDATE() = False Then
                Dim frmKiemTra As New _3T_Sec.frmk
                frmKiemTra.ShowDialog()
                Exit Sub
            End If
        End If
        VEBANGTOADO()
    End Sub
    Friend Sub VEBANGTOADO()
        Try

            Dim i As Integer
            Dim ptChen As Point3d
1:
            LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            ' The form is hidden so the user can pick a point in the drawing.
            Me.Hide()
            Dim strchen(6) As String
            Dim width As Double = 6
            Dim acBlkTbl As BlockTableRecord = BlockTable_open()


            'cursor vẽ bảng
            Dim ptS As Point3d
            ptS = GetPoint3d("Hãy chọn điểm vẽ bảng")
            ' A pick at the origin is treated as no pick. Exit Sub still runs the Finally block,
            ' so the transaction is closed.
            If ptS.X = 0 And ptS.Y = 0 Then Exit Sub
            ' The DVC_TD header block is inserted at the picked point with False and a still-empty
            ' strchen. Each row then goes in as a DVC_B block with True and filled slots.
            ChenBL(acBlkTbl, False, strchen, ptS, "DVC_TD", width, La_Block)
            For i = 0 To DG_coc.RowCount - 2

                strchen(0) = DG_coc.Rows(i).Cells(0).Value
                ' Slot 1 is left blank, so the grid's second column is not drawn.
                strchen(1) = ""
                strchen(2) = DG_coc.Rows(i).Cells(2).Value
                strchen(3) = DG_coc.Rows(i).Cells(3).Value

                ' With width 6, row i sits 1200 + 600·i units below the header. For example, row 0
                ' is at Y−1200 and row 1 is at Y−1800.
                ptChen = New Point3d(ptS.X, ptS.Y - 200 * width - i * 100 * width, 0)
                ChenBL(acBlkTbl, True, strchen, ptChen, "DVC_B", width, La_Block)


            Next
            Me.Close()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(ex.Message)
        Finally
            acEd.WriteMessage(vbLf & "BELVATRO-Trần Minh Khoa: Thanks for using ^^")
            acTrans_close()
        End Try
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If T_Thapphan.Text = "" Then Exit Sub
        Dim i As Integer
        Dim Sothapphan As String
        Dim songuyen As Integer

        If Val(T_Thapphan.Text) <= 10 Then
            songuyen = Int(T_Thapphan.Text)
        End If

        For i = 1 To songuyen
            Sothapphan = Sothapphan + "0"
        Next


        ' When checked, DG_TG is refilled from DG_TOADOGOC with cells 2 and 3 swapped. For
        ' example, (P1, a, 100.5, 200.25) becomes (P1, a, 200.25, 100.5). Unchecking swaps DG_TG
        ' back, so DG_coc shows the original order again.
        If CheckBox1.Checked = True Then

            DG_TG.Rows.Clear()
            For i = 0 To DG_TOADOGOC.RowCount - 2

                DG_TG.Rows.Add(DG_TOADOGOC.Rows(i).Cells(0).Value, DG_TOADOGOC.Rows(i).Cells(1).Value, DG_TOADOGOC.Rows(i).Cells(3).Value, DG_TOADOGOC.Rows(i).Cells(2).Value)

            Next
            DG_coc.Rows.Clear()
            For i = 0 To DG_TG.RowCount - 2

                DG_coc.Rows.Add(DG_TG.Rows(i).Cells(0).Value, DG_TG.Rows(i).Cells(1).Value, Format((DG_TG.Rows(i).Cells(2).Value), "0." & Sothapphan), Format((DG_TG.Rows(i).Cells(3).Value), "0." & Sothapphan))

            Next
        Else
            DG_coc.Rows.Clear()
            For i = 0 To DG_TG.RowCount - 2

                DG_coc.Rows.Add(DG_TG.Rows(i).Cells(0).Value, DG_TG.Rows(i).Cells(1).Value, Format((DG_TG.Rows(i).Cells(3).Value), "0." & Sothapphan), Format((DG_TG.Rows(i).Cells(2).Value), "0." & Sothapphan))

            Next
        End If

    End Sub


    Private Sub T_Thapphan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_Thapphan.KeyPress

        ' Only digits and Backspace (code 8) reach the box. This keeps the text a non-negative
        ' whole number for CInt and Int.
        If Not (Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)) Then e.Handled = True

        ' Only allow digits plus the Backspace character   

        If Asc(e.KeyChar) = 8 Then e.Handled = False   ' Allows Backspace  
    End Sub

End Class
