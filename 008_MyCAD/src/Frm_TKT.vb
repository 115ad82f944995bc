' Reads a rebar schedule from the grid, works out each row's cut length, piece count, total length
' and weight, and hands the results to F_sua_TKT. The OK handler locks the active document and
' opens a transaction through acTrans_open. For each grid row it picks a shape formula by the code
' in column 9 and adds lap allowances to long bars. It then files the weight under one of three
' diameter classes and passes a 17-slot string array, plus the handle text from column 7, to
' F_sua_TKT. Edited cells are evaluated as arithmetic and stored back as text, and a menu item
' copies one cell down the rest of its column.
Imports System.Math
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

Public Class Frm_TKT
    ''' <summary>
    ''' Row and column of the cell whose value just changed. Only the CellValueChanged handler sets
    ''' and reads them.
    ''' </summary>
    Dim ee, cc As Integer
    Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sorting by column 8 descending happens once, when the form loads, so the rows are processed
    ''' in that order when OK is pressed.
    ''' </summary>
    Private Sub Frm_XLTK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGTHEPTHANH.Sort(DGTHEPTHANH.Columns(8), System.ComponentModel.ListSortDirection.Descending)
        But_OK.Focus()
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click
        Try
            ' The document lock is held while every row is written through F_sua_TKT. End Using
            ' releases it even when a row throws, before the Catch and Finally run.
            Using Doclock As DocumentLock = acDoc.LockDocument
                acTrans_open()
                Dim objtb As BlockTableRecord = BlockTable_open()
                With DGTHEPTHANH
                    Dim n1, n2 As Long
                    ' Both settings must be non-empty, otherwise both fall back to 30 and 40.
                    ' Non-numeric text makes CLng fail, which ends the run with the Catch's
                    ' message. n1 applies from 10 mm up to under 18 mm, n2 from 18 mm up.
                    If Not My.Settings.n1d = "" And Not My.Settings.n2d = "" Then
                        n1 = CLng(My.Settings.n1d)
                        n2 = CLng(My.Settings.n2d)
                    Else
                        n1 = 30
                        n2 = 40
                    End If
                    Dim n_Den_100_tinh_tien As Integer
                    ' l, n_thep and SD_thep are declared outside the loop. A row whose shape code
                    ' matches no Case is skipped, so it is not written with the previous row's
                    ' values.
                    Dim l As Double
                    Dim n_thep As Integer
                    Dim SD_thep As String
                    Dim i As Integer
                    For i = 0 To .RowCount - 1
                        ' CInt of an empty cell (Nothing) gives 0, which is the straight-bar case.
                        ' Non-numeric text raises a cast error, which the Catch sees as Err 13 and
                        ' reports, and every remaining row is skipped.
                        n_Den_100_tinh_tien = CInt(.Rows(i).Cells(9).Value)

                        ' Declared inside the loop with bounds, so each row gets a new 17-slot
                        ' array. Slots a shape never assigns, usually 14 to 16, start as Nothing
                        ' rather than carrying text from the previous row.
                        Dim RowData(16) As String
                        ' Every Case fills the same layout. Slot 0 comes from column 0, slots 1 to
                        ' 3 from columns 1 to 3, slot 4 is the diameter from column 4 and slot 6
                        ' comes from column 5. n_thep comes from column 6, and slots 12 to 16 come
                        ' from columns 10 to 14 where a shape uses them. l is the cut length
                        ' summed from those segments, and slots a shape does not show are set to
                        ' empty strings.
                        Select Case n_Den_100_tinh_tien
                            ' Straight bar: the cut length is column 1 as is, and slot 1 stays
                            ' blank.
                            Case 0
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                l = .Rows(i).Cells(1).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                SD_thep = "TKT_B0"

                                RowData(1) = ""
                                RowData(2) = ""
                                RowData(3) = ""
                                RowData(12) = ""
                                RowData(13) = ""
                            ' Same length as case 0, but slot 1 also carries the length so it is
                            ' shown.
                            Case 1
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                l = .Rows(i).Cells(1).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = l
                                SD_thep = "TKT_B1"
                                RowData(2) = ""
                                RowData(3) = ""
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 2
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                ' Val turns a blank or non-numeric segment into 0 instead of
                                ' failing. For example, 2000, 300 and an empty cell give l = 2300.
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3))
                                SD_thep = "TKT_B2"
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 3
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                l = Val(RowData(1)) + Val(RowData(2))
                                SD_thep = "TKT_B3"
                                RowData(3) = ""
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 4
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = CDMoc(Val(RowData(4)))
                                RowData(3) = CDMoc(Val(RowData(4)))
                                l = Val(RowData(1)) + RowData(2) + RowData(3)
                                SD_thep = "TKT_B4"
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 5
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = CDMoc(Val(RowData(4)))
                                ' Closed loop: twice the sum of both sides and one end allowance.
                                ' For example, 400 and 200 with an end of x give l = 1200 + 2x.
                                l = 2 * (Val(RowData(1)) + Val(RowData(2)) + RowData(3))
                                SD_thep = "TKT_B5"
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 6
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                ' Atan(1) * 4 is π, so this is the circumference of diameter D.
                                ' Format with no decimals rounds it, and the text converts back to
                                ' a whole-number Double: D = 300 gives 942.48, stored as l = 942.
                                l = Format(Atan(1) * 4 * Val(RowData(1)), "###0.")
                                RowData(2) = ""
                                RowData(3) = ""
                                SD_thep = "TKT_B6"
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 61
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                ' Circumference times the count in column 3. D = 300 and 3 turns
                                ' give 2827.43, so l = 2827.
                                l = Format(Atan(1) * 4 * Val(RowData(3)) * Val(RowData(1)), "###0.")
                                SD_thep = "TKT_B61"
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 62
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = CDMoc(Val(RowData(4)))
                                RowData(12) = CDMoc(Val(RowData(4)))
                                RowData(13) = ""
                                ' The rounded circumference is text, and adding Val results to it
                                ' gives a numeric sum. D = 300, b = 200 and two end allowances x
                                ' give l = 942 + 200 + 2x.
                                l = Format(Atan(1) * 4 * Val(RowData(1)), "###0.") + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12))
                                SD_thep = "TKT_B62"
                            Case 7
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                ' Columns 11 and 2 count twice. For example, 100, 200, 300, 400
                                ' and 500 in columns 10, 11, 1, 2 and 3 give 100 + 400 + 300 + 800
                                ' + 500 = 2100.
                                l = Val(RowData(12)) + 2 * Val(RowData(13)) + Val(RowData(1)) + 2 * Val(RowData(2)) + Val(RowData(3))
                                SD_thep = "TKT_B7"
                            Case 8
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                ' The circumference is rounded to the nearest 10 before the
                                ' straight legs are added. D = 300 gives 94.25, rounded to 94 and
                                ' then 940; b = 100 and c = 150 add 500, so l = 1440.
                                l = Math.Round(Val(RowData(1)) * 3.14159265358979 / 10, 0) * 10 + Val(RowData(2)) * 2 + Val(RowData(3)) * 2
                                SD_thep = "TKT_B8"
                                RowData(12) = ""
                                RowData(13) = ""
                            Case 9
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                l = Val(RowData(1)) + 2 * Val(RowData(2)) + 2 * Val(RowData(3)) + Val(RowData(12)) + 2 * Val(RowData(13))
                                SD_thep = "TKT_B9"
                            Case 10
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                ' The slots hold strings, and VB adds them as numbers here because
                                ' one operand is a Double. Columns 10 and 11 are shown in slots 12
                                ' and 13 but do not enter the length.
                                l = RowData(1) + 2 * RowData(2) + 2 * RowData(3)
                                SD_thep = "TKT_B10"
                            Case 23
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = ""
                                RowData(13) = ""
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3))
                                SD_thep = "TKT_B23"
                            Case 24
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = ""
                                RowData(13) = ""
                                l = Val(RowData(1)) + 2 * Val(RowData(2)) + 2 * Val(RowData(3))
                                SD_thep = "TKT_B24"
                            Case 25
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = ""
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12))
                                SD_thep = "TKT_B25"
                            Case 26
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                ' Slots 12 and 13 repeat the two doubled legs, so the row shows
                                ' each of them twice while l counts each twice once.
                                RowData(12) = RowData(2)
                                RowData(13) = RowData(3)
                                l = Val(RowData(1)) + Val(RowData(2)) * 2 + Val(RowData(3)) * 2
                                SD_thep = "TKT_B26"
                            Case 27
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = ""
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12))
                                SD_thep = "TKT_B27"
                            Case 28
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13))
                                SD_thep = "TKT_B28"
                            Case 29
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'

                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = ""
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                ' Sloped leg: half the difference of columns 2 and 1 across, and
                                ' the difference of columns 3 and 10 up, floored to a multiple of
                                ' 10. For example, 200, 600, 500 and 200 give √(200² + 300²) =
                                ' 360.55, stored as 360, and l = 200 + 2 × (200 + 360) = 1320.
                                RowData(14) = Int(Sqrt(((RowData(2) - RowData(1)) / 2) ^ 2 + (RowData(3) - RowData(12)) ^ 2) / 10) * 10
                                ' Both sloped legs are equal, so slot 15 repeats slot 14.
                                RowData(15) = RowData(14)
                                l = Val(RowData(1)) + 2 * (Val(RowData(12)) + Val(RowData(14)))
                                SD_thep = "TKT_B29"
                            Case 30 'đai soc tet
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = ""
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12))
                                SD_thep = "TKT_B30"
                            Case 31
                                RowData(0) = .Rows(i).Cells(0).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                ' Unlike case 29, the full width difference is used, and only one
                                ' sloped leg is counted in l. For example, 200, 500, 600 and 200
                                ' give √(300² + 400²) = 500 and l = 200 + 600 + 200 + 500 = 1500.
                                RowData(14) = Int(Sqrt((RowData(2) - RowData(1)) ^ 2 + (RowData(3) - RowData(12)) ^ 2) / 10) * 10
                                RowData(13) = ""
                                RowData(15) = ""
                                l = Val(RowData(1)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(14))
                                SD_thep = "TKT_B31"
                            Case 32
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13))
                                SD_thep = "TKT_B32"
                            Case 322
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                ' Both hook slots take CDMoc of the diameter, and each is added
                                ' once to the three measured segments.
                                RowData(12) = CDMoc(Val(RowData(4)))
                                RowData(13) = CDMoc(Val(RowData(4)))
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13))
                                SD_thep = "TKT_B322"
                            Case 33
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                ' The diagonal of columns 2 and 3, truncated to whole units. 300
                                ' and 400 give 500, so l = column 1 + 500 + column 10.
                                RowData(13) = Int(Sqrt(Val(RowData(2)) ^ 2 + Val(RowData(3)) ^ 2))
                                l = Val(RowData(1)) + Int(Sqrt(Val(RowData(2)) ^ 2 + Val(RowData(3)) ^ 2)) + Val(RowData(12))
                                SD_thep = "TKT_B33"
                            Case 34
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = CDMoc(Val(RowData(4)))
                                RowData(13) = ""
                                l = Val(RowData(1)) * 2 + Val(RowData(2)) * 2 + Val(RowData(3)) + Val(RowData(12))
                                SD_thep = "TKT_B34"
                            Case 51 ' xuyen cheo
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = ""
                                RowData(13) = ""
                                ' The first segment counts three times and the next two count
                                ' twice. For example, 500, 200 and 100 give l = 1500 + 400 + 200 =
                                ' 2100.
                                l = 3 * Val(RowData(1)) + 2 * Val(RowData(2)) + 2 * Val(RowData(3))
                                SD_thep = "TKT_B51"
                            Case 55 ' xuyen cheo
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = CDMoc(Val(RowData(4)))
                                RowData(13) = ""
                                l = 3 * Val(RowData(1)) + 2 * Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12))
                                SD_thep = "TKT_B51"
                            Case 56 ' xuyen cheo
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = CDMoc(Val(RowData(4)))
                                RowData(12) = CDMoc(Val(RowData(4)))
                                RowData(13) = .Rows(i).Cells(11).Value
                                ' Columns 1 and 2 count twice. Slots 3 and 12 are end allowances
                                ' from CDMoc, and slot 13 comes from column 11.
                                l = Val(RowData(1)) * 2 + Val(RowData(2)) * 2 + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13))
                                SD_thep = "TKT_B56"
                            Case 66
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                RowData(14) = .Rows(i).Cells(12).Value
                                ' Plain sum of six segments, from columns 1 to 3 and 10 to 12.
                                ' Cases 77 and 88 extend this to seven and eight segments,
                                ' reaching column 14.
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13)) + Val(RowData(14))
                                SD_thep = "TKT_B66"
                            Case 77
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                RowData(14) = .Rows(i).Cells(12).Value
                                RowData(15) = .Rows(i).Cells(13).Value
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13)) _
                                + Val(RowData(14)) + Val(RowData(15))
                                SD_thep = "TKT_B77"
                            Case 88
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                RowData(3) = .Rows(i).Cells(3).Value
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = .Rows(i).Cells(11).Value
                                RowData(14) = .Rows(i).Cells(12).Value
                                RowData(15) = .Rows(i).Cells(13).Value
                                RowData(16) = .Rows(i).Cells(14).Value
                                l = Val(RowData(1)) + Val(RowData(2)) + Val(RowData(3)) + Val(RowData(12)) + Val(RowData(13)) _
                                + Val(RowData(14)) + Val(RowData(15)) + Val(RowData(16))
                                SD_thep = "TKT_B88"
                            Case 99 ' xuyen cheo
                                RowData(0) = .Rows(i).Cells(0).Value 'kieu'
                                RowData(4) = .Rows(i).Cells(4).Value
                                RowData(6) = .Rows(i).Cells(5).Value
                                n_thep = .Rows(i).Cells(6).Value
                                RowData(1) = .Rows(i).Cells(1).Value
                                RowData(2) = .Rows(i).Cells(2).Value
                                ' Half of column 1 and all of column 2 form a right triangle. 600
                                ' and 400 give √(300² + 400²) = 500 as the diagonal leg.
                                RowData(3) = Int(Sqrt((RowData(1) / 2) ^ 2 + RowData(2) ^ 2))
                                SD_thep = "TKT_B99"
                                RowData(12) = .Rows(i).Cells(10).Value
                                RowData(13) = CDMoc(Val(RowData(4)))
                                RowData(14) = ""
                                ' Column 10 times two diagonals plus two end allowances,
                                ' truncated. With column 10 = 3 and an end allowance x, l = 3 × 2
                                ' × 500 + 2x = 3000 + 2x.
                                l = Int(RowData(12) * 2 * RowData(3) + 2 * RowData(13))
                            Case Else
                                ' An unknown shape code skips the row, so F_sua_TKT is not called
                                ' for it.
                                Continue For
                        End Select
                        ' Pieces in total: column 5 times the multiplier from column 6. For
                        ' example, 4 × 10 gives 40.
                        RowData(7) = Val(RowData(6)) * n_thep
                        Dim d_thep As Integer
                        ' Assigning to an Integer rounds the diameter, so 12.7 becomes 13. That is
                        ' why the 12.7 checks below test Val(RowData(4)) and not d_thep.
                        d_thep = Val(RowData(4))
                        RowData(5) = l
                        ' Lap allowances apply only to bars of 10 and above, excluding 12.7. For
                        ' those, slot 5 keeps the plain length l unless l exceeds 11700.
                        If d_thep >= 10 And Not Val(RowData(4)) = 12.7 Then
                            If l > 11700 Then
                                If 10 <= d_thep And d_thep < 18 Then
                                    ' CInt(l / 11700 - 0.499) gives the number of laps, and each
                                    ' lap is n1 diameters long, rounded to a multiple of 10. For l
                                    ' = 13000, d = 12 and n1 = 30: 1.111 - 0.499 rounds to 1, and
                                    ' 1 × 30 × 12 / 10 = 36, which becomes 360. So slot 5 is
                                    ' 13360.
                                    RowData(5) = l + CLng(CInt(l / 11700 - 0.499) * n1 * d_thep / 10) * 10
                                ElseIf d_thep >= 18 Then
                                    ' The same rule with n2 from 18 mm up. For l = 25000, d = 20
                                    ' and n2 = 40: 2.137 - 0.499 rounds to 2, and 2 × 40 × 20 / 10
                                    ' = 160, which becomes 1600. So slot 5 is 26600.
                                    RowData(5) = l + CLng(CInt(l / 11700 - 0.499) * n2 * d_thep / 10) * 10
                                End If
                            End If
                        ElseIf (d_thep = 5 And n_Den_100_tinh_tien = 1) = True Or d_thep = 7 Or Val(RowData(4)) = 12.7 Then
                            ' n2 is multiplied by 0, so these bars keep exactly the length l.
                            RowData(5) = l + n2 * 0
                        Else
                            RowData(5) = l
                        End If
                        ' Total length in metres, to two decimals. For example, 40 pieces × 2500
                        ' mm / 1000 gives "100.00".
                        RowData(8) = Format(Val(RowData(7)) * Val(RowData(5)) / 1000, "###0.00")
                        Dim kqid_tkt_tl As Double
                        If Not Val(RowData(4)) = 12.7 Then
                            ' Atan(1) is π/4, so this is the length in metres times the bar's
                            ' cross-section in mm² times 7850, divided by 10⁶. For 10 m of 20 mm
                            ' bar, 10 × 314.16 × 7850 / 10⁶ gives 24.66.
                            kqid_tkt_tl = Format((RowData(8) * Atan(1) * Val(RowData(4)) * Val(RowData(4)) * 7850) / 1000000, "###0.00")
                        Else
                            ' The 12.7 size uses a fixed factor of 0.785 per metre instead of the
                            ' cross-section formula.
                            kqid_tkt_tl = Format((RowData(8) * 0.785), "###0.00")
                            ' Slot 2 is overwritten with a label only after l has been computed,
                            ' so the label does not change the length. The T5 and T7 labels below
                            ' work the same way.
                            RowData(2) = "T12.7"
                        End If
                        ' The T5 label also needs the text in slot 0 to start with "1". The no-lap
                        ' branch above tests only the diameter and shape code.
                        If Val(RowData(4)) = 5 And n_Den_100_tinh_tien = 1 And Strings.Left(RowData(0), 1) = "1" Then
                            RowData(2) = "T5"
                        End If
                        If Val(RowData(4)) = 7 Then
                            RowData(2) = "T7"
                        End If
                        ' The weight goes to exactly one of slots 9 to 11, and the other two get a
                        ' single space. Diameters above 18 go to slot 11, above 10 up to 18 to
                        ' slot 10, and 10 or less to slot 9. So an 18 mm bar takes n2 laps but is
                        ' weighed in slot 10.
                        If Val(RowData(4)) > 18 Then
                            RowData(9) = " "
                            RowData(10) = " "
                            RowData(11) = kqid_tkt_tl
                        Else
                            If Val(RowData(4)) > 10 Then
                                RowData(9) = " "
                                RowData(10) = kqid_tkt_tl
                                RowData(11) = " "
                            Else
                                RowData(9) = kqid_tkt_tl
                                RowData(10) = " "
                                RowData(11) = " "
                            End If
                        End If

                        ' Called once per matched row, inside the open transaction. It receives
                        ' the filled array and the column-7 handle text that the CellValueChanged
                        ' handler leaves unevaluated.
                        F_sua_TKT(RowData, .Rows(i).Cells(7).Value)
                    Next
                End With
            End Using
        Catch ex As Exception
            ' VB fills Err from the caught exception. This code gets the first message,
            ' -2147467259 is dropped with no message, and any other code, such as 13 for text that
            ' is not a number, asks the user to check the schedule block.
            If Err.Number = -2145386476 Then
                MsgBox(" Hãy Xác Lập Đầy Đủ!", MsgBoxStyle.Information, "BELVATRO-Soft")
            ElseIf Err.Number = -2147467259 Then

            Else
                MsgBox(" Hãy kiểm tra lại block thống kê thép !!!", MsgBoxStyle.Information, "BELVATRO-Soft")
            End If
        Finally
            ' Finally runs after a full pass and after any caught error. So the transaction is
            ' closed and the form dismissed on every OK press, even if only some rows were
            ' written.
            acEd.WriteMessage(vbLf & "BELVATRO-Phạm Minh Khoa: Thanks for using ^^")
            acTrans_close()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Cancel never opens a transaction, so there is nothing to close before the form goes away.
    ''' </summary>
    Private Sub But_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_can.Click
        acEd.WriteMessage(vbLf & "BELVATRO-Phạm Minh Khoa: Thanks for using ^^")
        Me.Close()
    End Sub
    Private Sub DGTHEPTHANH_CellValueChanged_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGTHEPTHANH.CellValueChanged
        ' A header edit can report a row index of -1. Reading that row then throws, and the outer
        ' Catch ignores the event.
        ee = e.RowIndex
        cc = e.ColumnIndex
        Dim engine As New CalcEngine.CalcEngine
        Try
            ' Implicit conversion makes an empty cell (Nothing) an empty string before it is
            ' evaluated.
            Dim SS As String = DGTHEPTHANH.Rows(ee).Cells(cc).Value
            ' An expression the engine cannot evaluate raises an error that is swallowed, so the
            ' cell keeps the text as typed.
            Try
                ' The result is stored back as text, so the row loop always reads strings. The
                ' handle (column 7) is hex, not arithmetic: "4E8" stays a handle.
                If cc <> 7 Then SS = engine.Evaluate(SS)
            Catch ex As Exception
            End Try
            ' Written back only when changed: Mono raises CellValueChanged again for an equal value.
            If SS <> DGTHEPTHANH.Rows(ee).Cells(cc).Value Then DGTHEPTHANH.Rows(ee).Cells(cc).Value = SS
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current cell's value into the same column of its row and every row below. With 10
    ''' rows and the cursor on row 3, rows 3 to 9 receive it. Each changed cell fires
    ''' CellValueChanged, so a copied expression is evaluated again per row. Having no current cell
    ''' throws, which is ignored.
    ''' </summary>
    Private Sub ÁpDụngChoCácDòngDướiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÁpDụngChoCácDòngDướiToolStripMenuItem.Click
        Try
            Dim c As Integer = DGTHEPTHANH.CurrentCell.ColumnIndex
            Dim a As Integer = DGTHEPTHANH.CurrentCell.RowIndex
            Dim b As Object = DGTHEPTHANH.Rows(a).Cells(c).Value
            Dim i As Integer
            For i = a To DGTHEPTHANH.RowCount - 1
                DGTHEPTHANH.Rows(i).Cells(c).Value = b
            Next
        Catch exx As Exception

        End Try
    End Sub
End Class
