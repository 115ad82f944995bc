Imports System
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Public Class Frm_TKCK
    Private Sub Frm_TKCK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.TLTKCK = "" Then
            TLBV.Text = 100
        Else
            TLBV.Text = My.Settings.TLTKCK

        End If
    End Sub

    Private Sub Thoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Thoat.Click
        acEd.WriteMessage(vbLf & "BELVATRO-Pham Minh Duc: Thanks for using ^^")
    End Sub
    Private Sub VBTK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VBTK.Click
        Try
            MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            ' The scale is saved before drawing, so it is kept even if no point is picked.
            My.Settings.TLTKCK = TLBV.Text
            My.Settings.Save()
            Me.Hide()
            Dim i As Integer
            Dim DatBang As Point3d
            Dim MTu(6) As String
            Dim Ty_Le As Double = TLBV.Text
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            DatBang = MyInput.GetPoint3d("Hãy chọn điểm vẽ bảng")
            ' A pick at the origin ends without drawing; Finally still closes the transaction.
            If DatBang.X = 0 And DatBang.Y = 0 Then
                Exit Sub
            End If
            MyEntity.ChenBL(acBlkTblRec, False, MTu, DatBang, "TKCK_DM1", Ty_Le, La_Block)

            ' Stops at RowCount - 2 to skip the grid's trailing empty row for new entries.
            For i = 0 To DGTKCK.RowCount - 2
                MTu(0) = DGTKCK.Rows.Item(i).Cells(0).Value
                MTu(1) = UCase(DGTKCK.Rows.Item(i).Cells(1).Value)
                MTu(2) = DGTKCK.Rows.Item(i).Cells(2).Value
                MTu(3) = DGTKCK.Rows.Item(i).Cells(3).Value
                ' Rows start 20 units below the title, then step down 10 units, both times the
                ' scale. At scale 100, row 0 sits at Y - 2000 and row 1 at Y - 3000.
                Dim DatBang1 As New Point3d(DatBang.X, DatBang.Y - 20 * Ty_Le - i * 10 * Ty_Le, 0) ' toạ độ x,y,z
                MyEntity.ChenBL(acBlkTblRec, True, MTu, DatBang1, "TKCK_B1", Ty_Le, La_Block)
            Next
            Me.Close()
        Catch ex As System.Exception
        Finally
            acEd.WriteMessage(vbLf & "BELVATRO-Pham Minh Duc: Thanks for using ^^")
            acTrans_close()
        End Try
    End Sub
    Private Sub SapXep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SapXep.Click
        Try
            Dim ClipbdTxt = System.Windows.Forms.Clipboard.GetText 'LẤY DÒNG DỮ LIỆU COPY TỪ EXCEL
            Dim t8 As String = ClipbdTxt.Replace(vbLf, "") 'XÓA KÝ TỰ XUỐNG DÒNG TRONG DOAN VAN BẢN

            ' Spreadsheet copies end with a line break, so the last element is empty and Length -
            ' 1 rows hold the data.
            Dim GTTT() As String = t8.Split(vbCr) ' CẮT ĐOẠN VĂN BẢN THÀNH DÃY CÁC DÒNG VĂN BẢN.
            DGTKCK.Rows.Add(GTTT.Length - 1) 'DÒNG
            ' Writing starts at the first added row, below the rows already in the grid.
            Dim i As Integer = 0, j As Integer = DGTKCK.RowCount - GTTT.Length
            For Each line1 As String In GTTT ' DUYỆT TỪNG DÒNG
                Dim line As String = line1
                For Each cell As String In line.Split(vbTab) ' CẮT NHỎ VÀ DUYỆT TỪNG Ô TRONG DÒNG
                    Console.WriteLine(cell)
                    ' The grid indexer takes column first and row second, so i counts cells within
                    ' a line and j counts lines.
                    DGTKCK(i, j).Value = cell 'GÁN VÀO GIÁ TRỊ CÁC Ô GRID VIEW THEO DÒNG Ô
                    i += 1
                Next
                j += 1
                i = 0
            Next
        Catch ex As System.Exception
        End Try
    End Sub

End Class
