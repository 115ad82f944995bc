' Builds a drawing list from title-block attributes. The user picks the attribute tags that hold
' up to three name parts and the drawing code, and the grid fills with one row per matching block
' reference. OK then inserts a header block and one row block per grid row. Every combo handler
' rescans the shared selection set through the shared open transaction, so both must be in place
' before the form is shown. The name handlers chain, each calling the previous one first, while
' the code combo repeats all passes itself and then sorts and numbers the rows.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

''' <summary>
''' Dialog that reads title-block attributes from the selection set ssetObj through the transaction
''' acTrans. Both must stay open while the combo boxes fire; acTrans is closed when the dialog
''' closes (Hủy, the close box or OK) and in the OK handler's Finally.
''' </summary>
Public Class FrmTKDM
    ''' <summary>
    ''' Must be assigned before any combo fires; entities that are not block references are skipped,
    ''' and rows are matched across passes only by this set's enumeration order.
    ''' </summary>
    Public ssetObj As Autodesk.AutoCAD.EditorInput.SelectionSet

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click, Label4.Click, Label2.Click, Label1.Click

    End Sub

    Private Sub FrmTKDM_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        acTrans_close()
    End Sub

    Private Sub But_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_can.Click
        acEd.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thanks for using ^^")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole grid in four passes. The first-name tag creates rows, the second and
    ''' third name tags are appended with a space, and the code tag fills column 2. Each pass pairs
    ''' its nth match with row n purely by scan order, so this relies on every block that carries
    ''' one chosen tag carrying all of them.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kyhieubanve.SelectedIndexChanged
        Dim i As Integer = 0
        Me.DGDM.Rows.Clear()
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    If dbObj.Tag = Tenbanve1.Text Then
                        DGDM.Rows.Add("", dbObj.TextString)
                    End If
                Next
            End If
        Next
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    If dbObj.Tag = Tenbanve2.Text Then
                        DGDM.Rows.Item(i).Cells(1).Value = DGDM.Rows.Item(i).Cells(1).Value & " " & dbObj.TextString
                        i = i + 1
                    End If
                Next
            End If
        Next
        ' Each later pass restarts at row 0 so its nth match lands on the same row as the nth
        ' first name.
        i = 0
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    If dbObj.Tag = Tenbanve3.Text Then
                        DGDM.Rows.Item(i).Cells(1).Value = DGDM.Rows.Item(i).Cells(1).Value & " " & dbObj.TextString
                        i = i + 1
                    End If
                Next
            End If
        Next
        i = 0
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    If dbObj.Tag = Kyhieubanve.Text Then
                        DGDM.Rows.Item(i).Cells(2).Value = dbObj.TextString
                        i = i + 1
                    End If
                Next
            End If
        Next
        ' Whole rows are reordered by code as text: codes read as KT-02 then KT-01 put the KT-01
        ' row first, and "10" sorts before "9".
        With DGDM
            .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        End With
        ' Numbering runs after the sort so column 0 follows the sorted order; stopping at RowCount
        ' - 2 leaves out the last row, which the code treats as the grid's blank new-entry row.
        For j As Integer = 0 To DGDM.RowCount - 2
            DGDM.Rows.Item(j).Cells(0).Value = j + 1
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per name attribute.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tenbanve1.SelectedIndexChanged
        ' Clearing also drops the codes and numbering, which return only when the code combo fires
        ' again.
        Me.DGDM.Rows.Clear()
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    If dbObj.Tag = Tenbanve1.Text Then
                        DGDM.Rows.Add("", dbObj.TextString)
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the rows from the first name, then adds to them starting at row 0.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tenbanve2.SelectedIndexChanged
        Dim i As Integer = 0
        ' Rebuilding first means the second name is appended to fresh first-name text, never
        ' stacked on an earlier run.
        ComboBox2_SelectedIndexChanged(sender, e)
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    ' The guard stops at the last data row: with three rows RowCount is 4, so at
                    ' most three second names are appended and any extra matches are ignored.
                    If dbObj.Tag = Tenbanve2.Text AndAlso i < DGDM.RowCount - 1 Then
                        DGDM.Rows.Item(i).Cells(1).Value = DGDM.Rows.Item(i).Cells(1).Value & " " & dbObj.TextString
                        i = i + 1
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tenbanve3.SelectedIndexChanged
        Dim i As Integer = 0
        ' Going through the second-name handler rebuilds the rows and re-appends the second name,
        ' so each row reads first, second, third name in that order.
        ComboBox3_SelectedIndexChanged(sender, e)
        For Each ObjSelect As SelectedObject In ssetObj
            Dim AcadObj As Entity = acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead)
            If TypeOf AcadObj Is BlockReference Then
                Dim pBlkRef As BlockReference = CType(acTrans.GetObject(ObjSelect.ObjectId, OpenMode.ForRead), BlockReference)
                Dim pBlkTblRec As BlockTableRecord = acTrans.GetObject(pBlkRef.DynamicBlockTableRecord, OpenMode.ForRead)
                Dim objAttCol As AttributeCollection = pBlkRef.AttributeCollection
                For Each objID As ObjectId In objAttCol
                    Dim dbObj As AttributeReference = TryCast(acTrans.GetObject(objID, OpenMode.ForRead), AttributeReference)
                    If dbObj.Tag = Tenbanve3.Text AndAlso i < DGDM.RowCount - 1 Then
                        DGDM.Rows.Item(i).Cells(1).Value = DGDM.Rows.Item(i).Cells(1).Value & " " & dbObj.TextString
                        i = i + 1
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub But_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_OK.Click
        ' An AutoCAD runtime exception below is written to the command line and ends the handler,
        ' with Finally still running.
        Try
            LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            ' The scale text is saved before it is parsed below, so a non-numeric entry is still
            ' stored and then reported by the InvalidCastException handler.
            My.Settings.TLTKDM = TLBV.Text
            My.Settings.Save()
            ' Hiding rather than closing skips FormClosed, so the transaction stays open for the
            ' point pick and the inserts.
            Me.Hide()
            Dim Thuoctinh(2) As String
            Dim Tile As Double = CType(TLBV.Text, Double)
            Dim PTDL As BlockTableRecord = BlockTable_open()
            Dim Diemchen As Point3d = MyInput.GetPoint3d("Hãy chọn điểm vẽ bảng")
            ' A pick at exactly X = 0 and Y = 0 counts as no point and ends without drawing;
            ' Finally still runs.
            If Diemchen.X = 0 And Diemchen.Y = 0 Then Exit Sub
            ChenBL(PTDL, False, Thuoctinh, Diemchen, "TKDM_TD", Tile, La_Block)
            For i As Integer = 0 To DGDM.RowCount - 2
                Thuoctinh(0) = DGDM.Rows(i).Cells(0).Value
                Thuoctinh(1) = DGDM.Rows(i).Cells(1).Value
                Thuoctinh(2) = DGDM.Rows(i).Cells(2).Value
                ' Rows start 20 units below the pick and step 10 units, both scaled by Tile: at
                ' scale 2 from a pick at Y = 200, row 0 goes to Y = 160 and row 1 to Y = 140.
                Dim PointMove As New Point3d(Diemchen.X, Diemchen.Y - 20 * Tile - (i * 10) * Tile, 0)
                ChenBL(PTDL, True, Thuoctinh, PointMove, "TKDM_B", Tile, La_Block)
            Next
            ' Close fires FormClosed, which calls acTrans_close, and Finally then calls it again.
            Me.Close()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            acEd.WriteMessage(vbLf & ex.Message)
            Exit Sub
        Catch ex As InvalidCastException
            acEd.WriteMessage(vbLf & ex.Message)
        Finally
            acEd.WriteMessage(vbLf & "BELVATRO-Trần Văn Bình: Thanks for using ^^")
            acTrans_close()
        End Try
    End Sub
    ''' <summary>
    ''' Pastes tab-separated spreadsheet text into the grid, in rows added below any existing rows.
    ''' </summary>
    Private Sub Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Paste.Click
        ' Only AutoCAD runtime exceptions are caught; other exception types are not handled by
        ' this block.
        Try
            Dim TextCLipboard, TextPaste As String
            Dim LinePaste(), wordPaste(), wordCLipboard As String
            Dim rowPaste, columnPaste As Integer
            TextCLipboard = Clipboard.GetText()

            ' Line feeds are dropped and the text is split on carriage returns, so CRLF and CR
            ' line ends both work; a trailing line break leaves an empty last element, hence
            ' Length - 1 rows below.
            LinePaste = TextCLipboard.Replace(vbLf, "").Split(vbCr)
            DGDM.Rows.Add(Math.Max(LinePaste.Length - 1, 1))
            ' For "a<Tab>b CRLF c<Tab>d CRLF" the split gives three parts, so two rows are added;
            ' on an empty grid RowCount becomes 3 and rowPaste = 3 - 1 - 2 = 0. Text with no line
            ' break still gets one row through the Max.
            rowPaste = DGDM.RowCount - 1 - Math.Max(LinePaste.Length - 1, 1)
            columnPaste = 0
            For Each TextPaste In LinePaste
                wordPaste = TextPaste.Split(vbTab)
                For Each wordCLipboard In wordPaste
                    Console.WriteLine(wordCLipboard)
                    ' Words past the grid's last column are dropped while columnPaste keeps
                    ' counting.
                    If columnPaste < DGDM.ColumnCount Then DGDM(columnPaste, rowPaste).Value = wordCLipboard
                    columnPaste += 1
                Next
                rowPaste += 1
                columnPaste = 0
            Next
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
    End Sub
End Class
