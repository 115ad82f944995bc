' Edits the text record attached to a block. Clicking the picture opens a Frm_Dangthep dialog, and
' that dialog sends back a value and an image through the myF and myF2 delegates. Button4 rebuilds
' the record text using Kthep and SoTang, then writes it back while the document is locked.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Public Class Frm_EditCol

    Public Function myF(ByVal s As String) As String
        ' The chosen value is delivered only through Kthep; the returned empty string carries
        ' nothing.
        Kthep.Text = s
        Return ""
    End Function

    Public Function myF2(ByVal s As Image) As Image
        PictureBox1.Image = s
        Return s
    End Function

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Using vFrmColor As New Frm_Dangthep
            vFrmColor.mD = AddressOf myF
            vFrmColor.mD2 = AddressOf myF2
            vFrmColor.ShowDialog()
        End Using
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Using acLockDoc As DocumentLock = acDoc.LockDocument
                Dim acBlkTbl As BlockTableRecord = BlockTable_open()

                'doc va ghi du lieu xdata
                Dim sChuoiXdata As String = ChuoiXdata.Text
                ' Empty lines are dropped. At least three lines must remain, or the indexing below
                ' throws and is caught below.
                Dim strArray() As String = sChuoiXdata.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)

                Dim staKetQua As String
                Dim fontt As Double
                Call MyTKT.LocChuoiVanBan(strArray(1).ToString(), fontt, 0, 0, 0, 0)
                ' A count of 1 replaces only the first occurrence of CStr(fontt). For example, a
                ' line containing "12" with Kthep "16" now contains "16".
                staKetQua = Replace(strArray(1).ToString(), CStr(fontt), Kthep.Text, 1)

                ' The fourth line is always rewritten as "SoTang:" plus SoTang, and any further
                ' original lines are discarded.
                Dim fullChuoiXdata As String = strArray(0).ToString() & vbCrLf & _
                                                staKetQua & vbCrLf & _
                                                strArray(2).ToString() & vbCrLf & _
                                                "SoTang:" & SoTang.Text
                Call MyProperty.SetXData(acBlkTbl, Handle.Text, fullChuoiXdata)

            End Using
            Me.Close()
            acEd.WriteMessage(vbLf & "BELVATRO-Nguyễn Văn An: Đã Sửa xong thuộc tính ^^" & vbLf)


        Catch ex As Exception
            MyCAD.SentMessage(ex.Message)
        Finally
            ' The transaction is closed on both success and failure.
            Call MyCAD.acTrans_close()
        End Try
    End Sub
End Class
