' Numbers the pile blocks picked in the active AutoCAD drawing and writes a text label at each
' one. The load handler restores the prefix, start number, suffix, text height and sort choice
' from user settings. The Enter key moves focus along the boxes toward the run button, and the
' button handler runs DANHSOCOC after checks on _3T_Sec.Updatenew. DANHSOCOC collects block
' positions into grid TDC_DG1 and orders them row by row or column by column, using TDC_mangphu as
' a scratch grid for each group. It then builds the labels, inserts the text and saves the inputs
' back to settings, so the next run continues the numbering.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class Frm_TDC

    ''' <summary>
    ''' An empty setting falls back to start number 1 and text height 220. A stored sort code of "A"
    ''' selects the first sort option and any other value selects the second, matching how DANHSOCOC
    ''' saves it.
    ''' </summary>
    Private Sub Frm_TDC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Settings.Shcoc <> "" Then
            Te_SHC.Text = My.Settings.Shcoc
        Else
            Te_SHC.Text = 1
        End If

        Te_Tiento.Text = My.Settings.Tiento
        Te_Hauto.Text = My.Settings.Hauto
        If My.Settings.TextHeight = "" Then
            Te_TextHeight.Text = 220
        Else
            Te_TextHeight.Text = My.Settings.TextHeight
        End If

        If My.Settings.TDC_SAPXEP = "A" Then
            CBB_sapxep.SelectedIndex = 0
        Else
            CBB_sapxep.SelectedIndex = 1
        End If
        Button1.Focus()
    End Sub
    ''' <summary>
    ''' Enter moves focus from start number to prefix to suffix to the run button, and the text
    ''' height box also jumps to the run button.
    ''' </summary>
    Private Sub Te_SHC_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Te_SHC.KeyUp
        If e.KeyCode = Keys.Enter Then
            Te_Tiento.Focus()
        End If
    End Sub
    Private Sub Te_Tiento_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Te_Tiento.KeyUp
        If e.KeyCode = Keys.Enter Then
            Te_Hauto.Focus()
        End If
    End Sub
    Private Sub Te_Hauto_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Te_Hauto.KeyUp, Te_TextHeight.KeyUp
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Numbering runs unless KTKO and KIEMTRAUPDATE are both False. In that case frmk is shown
        ' modally and nothing is numbered.
        If _3T_Sec.Updatenew.KTKO = False Then

            If _3T_Sec.Updatenew.KIEMTRAUPDATE = False Then
                Dim frmcheck As New _3T_Sec.frmk
                frmcheck.ShowDialog()
                Exit Sub
            End If
        End If
        DANHSOCOC()
    End Sub
    Friend Sub DANHSOCOC()
        Try
1:          TDC_mangphu.Rows.Clear()
            ' Both grids start empty on each run, so rows from an earlier run never mix into the
            ' sort.
            TDC_DG1.Rows.Clear()
            ' The dialog is hidden while the user picks in the drawing. It is shown again at the
            ' end of a run, after an empty selection and after a non-numeric number box.
            Me.Hide()

            Dim A(4) As String
            Dim frm As Frm_TDC = New Frm_TDC
            ' The transaction acTrans, read in the selection loop, is closed in the Finally block
            ' through MyCAD.acTrans_close. Every exit path therefore ends it, including the early
            ' Exit Sub after an empty selection.
            Dim acBlkTblRec As BlockTableRecord = MyCAD.BlockTable_open
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim db As Database = doc.Database
            Dim ED As Editor = doc.Editor
            Dim selAllResult As PromptSelectionResult = ED.SelectAll
            Dim selOpts As New PromptSelectionOptions
            selOpts.MessageForAdding = vbLf & "Bạn Hãy Chọn Block cọc !!! "
            ED.WriteMessage("BELVATRO-Soft" & vbLf & _
                            "Bạn Hãy Chọn Block cọc !!! ")
            Dim selResult As PromptSelectionResult = ED.GetSelection(selOpts)
            Dim sSet As SelectionSet
            ' Any status other than OK, such as a cancelled pick, ends the run with a message and
            ' brings the dialog back.
            If selResult.Status = PromptStatus.OK Then
                sSet = selResult.Value
            Else
                MsgBox("Bạn chưa chọn đối tượng nào  !", MsgBoxStyle.Information, "BELVATRO-Soft")
                Me.Show()
                Exit Sub
            End If

            TDC_DG1.Rows.Clear()
            Dim i As Integer
            Dim u As Integer
            u = 0
            ' Only block references are kept. Each one becomes a row holding an empty label, its X
            ' and its Y, and any other entity in the selection is skipped.
            For Each sObjId As SelectedObject In sSet
                Dim acLine As Entity = acTrans.GetObject(sObjId.ObjectId, OpenMode.ForRead)
                If TypeOf acLine Is BlockReference Then
                    Dim acBlkRef As BlockReference = acLine
                    TDC_DG1.Rows.Add(New Object() {"", acBlkRef.Position.Coordinate(0), _
                                    acBlkRef.Position.Coordinate(1)})
                End If
            Next

            ' The branch is chosen by the combo box's displayed text. If the text matches neither
            ' option, no sorting happens and labels follow the selection order.
            If CBB_sapxep.Text = "Từ Trên Xuống Dưới" Then
                '.................BẮT ĐẦU SẮP XẾP ĐỐI TƯỢNG
                TDC_DG1.Sort(TDC_DG1.Columns(2), System.ComponentModel.ListSortDirection.Descending)


                ' Rows are sorted by Y descending, then each run of rows with exactly equal Y is
                ' gathered in TDC_mangphu, sorted by X ascending and written back over the same
                ' rows. Both grids keep a trailing new-row, so a RowCount of 1 means empty and
                ' loops stop at RowCount-2. Example: (5,10),(1,10),(3,2) becomes
                ' (1,10),(5,10),(3,2).
                For i = 0 To TDC_DG1.RowCount - 2
                    Dim n, j, m, y As Integer
                    If TDC_mangphu.RowCount = 1 Then
                        TDC_mangphu.Rows.Add(New Object() {"", TDC_DG1.Rows(i).Cells(1).Value, TDC_DG1.Rows(i).Cells(2).Value})
                        ' m is the first group's start row. Once that group is written back, m
                        ' becomes 10000 as a marker, and u then holds the start row of the current
                        ' group.
                        m = i
                    Else
                        ' The comparison is exact, so Y values that differ only slightly still
                        ' start a new group.
                        If TDC_DG1.Rows(i).Cells(2).Value = TDC_mangphu.Rows(0).Cells(2).Value Then
                            TDC_mangphu.Rows.Add(New Object() {"", TDC_DG1.Rows(i).Cells(1).Value, TDC_DG1.Rows(i).Cells(2).Value})
                        ElseIf TDC_DG1.Rows(i).Cells(2).Value <> TDC_mangphu.Rows(0).Cells(2).Value Then
                            ' A new Y closes the current group. The group is sorted and copied
                            ' back, then a new group is started with row i.
                            TDC_mangphu.Sort(TDC_mangphu.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
                            For j = 0 To TDC_mangphu.RowCount - 2
                                If m <> 10000 Then
                                    TDC_DG1.Rows(m + j).Cells(1).Value = TDC_mangphu.Rows(j).Cells(1).Value
                                    TDC_DG1.Rows(m + j).Cells(2).Value = TDC_mangphu.Rows(j).Cells(2).Value
                                Else
                                    For n = 0 To TDC_mangphu.RowCount - 2
                                        TDC_DG1.Rows(u + n).Cells(1).Value = TDC_mangphu.Rows(n).Cells(1).Value
                                        TDC_DG1.Rows(u + n).Cells(2).Value = TDC_mangphu.Rows(n).Cells(2).Value

                                    Next
                                End If
                            Next

                            TDC_mangphu.Rows.Clear()
                            TDC_mangphu.Rows.Add(New Object() {"", TDC_DG1.Rows(i).Cells(1).Value, TDC_DG1.Rows(i).Cells(2).Value})
                            u = i
                            m = 10000
                        End If
                    End If
                    ' On the last data row the open group is flushed at u. This also covers a
                    ' drawing with a single pile, where u and m are both 0.
                    If i = TDC_DG1.RowCount - 2 Then
                        TDC_mangphu.Sort(TDC_mangphu.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

                        For j = 0 To TDC_mangphu.RowCount - 2
                            TDC_DG1.Rows(u + j).Cells(1).Value = TDC_mangphu.Rows(j).Cells(1).Value
                            TDC_DG1.Rows(u + j).Cells(2).Value = TDC_mangphu.Rows(j).Cells(2).Value

                        Next
                        TDC_mangphu.Rows.Clear()

                    End If
                Next
            ElseIf CBB_sapxep.Text = "Từ Trái Sang Phải" Then
                ' This branch mirrors the one above. Rows are ordered by X ascending, and each run
                ' of equal X is sorted by Y descending, top to bottom.
                TDC_DG1.Sort(TDC_DG1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)


                For i = 0 To TDC_DG1.RowCount - 2

                    Dim n, j, m, t As Integer
                    If TDC_mangphu.RowCount = 1 Then

                        TDC_mangphu.Rows.Add(New Object() {"", TDC_DG1.Rows(i).Cells(1).Value, TDC_DG1.Rows(i).Cells(2).Value})
                        m = i
                    Else
                        If TDC_DG1.Rows(i).Cells(1).Value = TDC_mangphu.Rows(0).Cells(1).Value Then
                            TDC_mangphu.Rows.Add(New Object() {"", TDC_DG1.Rows(i).Cells(1).Value, TDC_DG1.Rows(i).Cells(2).Value})
                        ElseIf TDC_DG1.Rows(i).Cells(1).Value <> TDC_mangphu.Rows(0).Cells(1).Value Then
                            TDC_mangphu.Sort(TDC_mangphu.Columns(2), System.ComponentModel.ListSortDirection.Descending)
                            For j = 0 To TDC_mangphu.RowCount - 2
                                If m <> 10000 Then
                                    TDC_DG1.Rows(m + j).Cells(1).Value = TDC_mangphu.Rows(j).Cells(1).Value
                                    TDC_DG1.Rows(m + j).Cells(2).Value = TDC_mangphu.Rows(j).Cells(2).Value
                                Else
                                    For n = 0 To TDC_mangphu.RowCount - 2
                                        TDC_DG1.Rows(u + n).Cells(1).Value = TDC_mangphu.Rows(n).Cells(1).Value
                                        TDC_DG1.Rows(u + n).Cells(2).Value = TDC_mangphu.Rows(n).Cells(2).Value

                                    Next
                                End If
                            Next

                            TDC_mangphu.Rows.Clear()
                            TDC_mangphu.Rows.Add(New Object() {"", TDC_DG1.Rows(i).Cells(1).Value, TDC_DG1.Rows(i).Cells(2).Value})
                            u = i
                            m = 10000

                        End If
                    End If
                    If i = TDC_DG1.RowCount - 2 Then
                        TDC_mangphu.Sort(TDC_mangphu.Columns(2), System.ComponentModel.ListSortDirection.Descending)

                        For j = 0 To TDC_mangphu.RowCount - 2
                            TDC_DG1.Rows(u + j).Cells(1).Value = TDC_mangphu.Rows(j).Cells(1).Value
                            TDC_DG1.Rows(u + j).Cells(2).Value = TDC_mangphu.Rows(j).Cells(2).Value

                        Next
                        TDC_mangphu.Rows.Clear()
                    End If
                Next
            End If
            '%%%%%%%%%%%%%TẠO TÊN CỌC
            For i = 0 To TDC_DG1.RowCount - 2
                ' The label is prefix, then start plus index, then suffix. Example: "P", 3, "A" at
                ' index 0 gives "P3A". A non-numeric start number throws a cast error that the
                ' InvalidCastException Catch handles.
                TDC_DG1.Rows(i).Cells(0).Value = Te_Tiento.Text & (CDbl(Te_SHC.Text) + i) & Te_Hauto.Text

            Next

            ' After the For loop, i equals the number of data rows, so the start number advances
            ' by the count of labels made. For example, start 3 with 4 piles becomes 7, which is
            ' saved below for the next run.
            Te_SHC.Text = CDbl(Te_SHC.Text) + i
            MyLayer.SetLayer("BELVATRO-PileName", 4, True)

            '................V BẮT ĐẦU CHÈN TÊN###
            For i = 0 To TDC_DG1.RowCount - 2
                ' Each label is placed at its block's insertion point. CDbl on a non-numeric text
                ' height throws InvalidCastException, which the second Catch handles.
                Dim acText As DBText = AddText(acBlkTblRec, New Point3d(TDC_DG1.Rows(i).Cells(1).Value, _
                                            TDC_DG1.Rows(i).Cells(2).Value, 0), _
                                             TDC_DG1.Rows(i).Cells(0).Value, CDbl(Te_TextHeight.Text))


                acText.Rotation = 0
                ' With bottom-left alignment, AutoCAD positions the text by AlignmentPoint.
                ' Setting it to the pile position puts the label's lower-left corner on the block.
                acText.VerticalMode = TextVerticalMode.TextBottom
                acText.HorizontalMode = TextHorizontalMode.TextLeft 'Căn lề trái

                acText.AlignmentPoint = New Point3d(TDC_DG1.Rows(i).Cells(1).Value, _
                                            TDC_DG1.Rows(i).Cells(2).Value, 0)
                acText.WidthFactor = 0.75
                ' The text style is looked up by the same name as the layer.
                Dim st As ObjectId = GetId("BELVATRO-PileName")
                acText.TextStyle = st
            Next
            My.Settings.Shcoc = Te_SHC.Text
            My.Settings.Tiento = Te_Tiento.Text
            My.Settings.Hauto = Te_Hauto.Text
            My.Settings.TextHeight = Te_TextHeight.Text
            ' The sort choice is stored by index as "A" or "B", and the load handler reads it
            ' back.
            If CBB_sapxep.SelectedIndex = 0 Then
                My.Settings.TDC_SAPXEP = "A"
            Else
                My.Settings.TDC_SAPXEP = "B"
            End If
            Me.Show()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MyCAD.SentMessage(ex.Message)
        Catch ex As System.InvalidCastException
            MyCAD.SentMessage(ex.Message)
            Me.Show()
        Finally
            MyCAD.acTrans_close()
        End Try

    End Sub


    ''' <summary>
    ''' Closing the form discards unsaved inputs, because settings are written only after a
    ''' completed run.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
