' Searches the model space of the active AutoCAD drawing for text, and lists the hits in a grid
' from which the user can select the matching entities in the drawing. Button1 reads ComboBox1 to
' pick the match rule: index 0 is exact and case-sensitive, 1 ignores case, and 2 is a
' case-insensitive substring test through Count_Dem. CheckBox1 and CheckBox2 decide whether
' single-line text entities, block attributes, or both are searched. Each search appends rows of
' text, kind, X, Y and the ObjectId string. SELECTONE and SELECTALL later match that string in
' column 4 against model space ids and hand the matches to acEd.SetImpliedSelection.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Colors
Imports System
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports MyCAD.Utils
Imports MyCAD.General
Public Class FRM_TIMKIEM




    ''' <summary>
    ''' Counts non-overlapping occurrences of Chuoicantim in Chuoitimkiem: Split breaks the string
    ''' at every occurrence, so the upper bound of the pieces array equals the number of separators
    ''' found. The comparison is binary, so callers upper-case both strings to make it ignore case.
    ''' </summary>
    Function Count_Dem(ByVal Chuoitimkiem As String, ByVal Chuoicantim As String) As Long
        Dim VrTmpCharCntInLoc As Long
        ' An empty needle has length 0, which converts to False, so the function returns 0; an
        ' empty search box therefore finds nothing in the substring modes.
        If Len(Chuoicantim) Then
            ' Example: Split("ABXAB", "AB") yields "", "X", "" with upper bound 2, so two
            ' occurrences are counted.
            VrTmpCharCntInLoc = UBound(Split(Chuoitimkiem, Chuoicantim))
        End If
        Return VrTmpCharCntInLoc
    End Function
   
    ''' <summary>
    ''' Opens in substring mode with text search on, so a first click on Button1 searches text
    ''' entities by substring.
    ''' </summary>
    Private Sub FRM_TIMKIEM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 2
        CheckBox1.Checked = True

    End Sub

    ''' <summary>
    ''' Dispatches on the match mode and the two check boxes; when both are checked the text search
    ''' runs before the block search, so text rows come first in the grid.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing first keeps results from earlier searches out of the grid; both searches in one
        ' click append to the same list.
        DataGridView1.Rows.Clear()
        ' With neither box checked, no search runs and the grid just stays empty.
        If ComboBox1.SelectedIndex = 0 Then
            If CheckBox1.Checked = True Then
                If CheckBox2.Checked = True Then
                    TIMKIEM100()
                    TIMKIEMBLOCK100()
                Else
                    TIMKIEM100()
                End If
            Else
                If CheckBox2.Checked = True Then
                    TIMKIEMBLOCK100()
                End If
            End If
        ElseIf ComboBox1.SelectedIndex = 1 Then
            If CheckBox1.Checked = True Then
                If CheckBox2.Checked = True Then
                    TIMKIEM50()
                    TIMKIEMBLOCK50()
                Else
                    TIMKIEM50()
                End If
            Else
                If CheckBox2.Checked = True Then
                    TIMKIEMBLOCK50()
                End If
            End If
        ElseIf ComboBox1.SelectedIndex = 2 Then
            If CheckBox1.Checked = True Then
                If CheckBox2.Checked = True Then
                    TIMKIEMALL()
                    TIMKIEMBLOCKALL()
                Else
                    TIMKIEMALL()

                End If
            Else
                If CheckBox2.Checked = True Then
                    TIMKIEMBLOCKALL()
                End If
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SELECTONE()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SELECTALL()
    End Sub
    ''' <summary>
    ''' Substring, case-insensitive search over DBText entities; a row is added whenever Count_Dem
    ''' finds the search text at least once.
    ''' </summary>
    Sub TIMKIEMALL()


        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acAcadent As Entity

                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                ' Only entities owned directly by model space are visited; text inside block
                ' definitions or in layouts is not reached here.
                For Each acObjID As ObjectId In acBlkTblRec
                    acAcadent = acObjID.GetObject(OpenMode.ForRead)
                    If TypeOf acAcadent Is DBText Then
                        Dim dbtxt As DBText = DirectCast(acAcadent, DBText)
                        ' Example: text "Room 12" with search "room" becomes "ROOM 12" and "ROOM",
                        ' so the count is 1 and the text is listed.
                        If Count_Dem(dbtxt.TextString.ToUpper, Gtritimkiem.Text.ToUpper) <> 0 Then
                            ' Column 4 holds the ObjectId string, which SELECTONE and SELECTALL
                            ' later compare against model space ids, so this column order must
                            ' stay in step with those methods.
                            DataGridView1.Rows.Add(dbtxt.TextString, "Text", dbtxt.Position.Coordinate(0), dbtxt.Position.Coordinate(1), acObjID.ToString)

                        End If
                    Else

                    End If
                Next
                acTrans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Exact search: a DBText is listed only when its whole string equals the search text, case
    ''' included.
    ''' </summary>
    Sub TIMKIEM100()


        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acAcadent As Entity

                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each acObjID As ObjectId In acBlkTblRec
                    acAcadent = acObjID.GetObject(OpenMode.ForRead)
                    If TypeOf acAcadent Is DBText Then
                        Dim dbtxt As DBText = DirectCast(acAcadent, DBText)
                        ' Example: "AB-01" matches "AB-01" but not "ab-01" or "AB-011".
                        If dbtxt.TextString = Gtritimkiem.Text Then
                            DataGridView1.Rows.Add(dbtxt.TextString, "Text", dbtxt.Position.Coordinate(0), dbtxt.Position.Coordinate(1), acObjID.ToString)

                        End If
                    Else

                    End If
                Next
                acTrans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Whole-string match that ignores case by upper-casing both sides, so "ab-01" now matches
    ''' "AB-01" while "AB-011" still does not.
    ''' </summary>
    Sub TIMKIEM50()


        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acAcadent As Entity

                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each acObjID As ObjectId In acBlkTblRec
                    acAcadent = acObjID.GetObject(OpenMode.ForRead)
                    If TypeOf acAcadent Is DBText Then
                        Dim dbtxt As DBText = DirectCast(acAcadent, DBText)
                        If dbtxt.TextString.ToUpper = Gtritimkiem.Text.ToUpper Then
                            DataGridView1.Rows.Add(dbtxt.TextString, "Text", dbtxt.Position.Coordinate(0), dbtxt.Position.Coordinate(1), acObjID.ToString)

                        End If
                    Else

                    End If
                Next
                acTrans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Selects in the drawing the single entity whose id string is in column 4 of the grid's
    ''' current row.
    ''' </summary>
    Sub SELECTONE()
        Try
            Dim n As Integer
            ' When no row is current this throws, and the empty Catch below ends the method
            ' silently, as it does for any other failure.
            n = DataGridView1.CurrentRow.Index
            Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database

            acCurDb = acDoc.Database
            Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()
                Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim acBlkTbl As BlockTable
                    acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                    Dim acBlkTblRec As BlockTableRecord
                    acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    For Each acObjID As ObjectId In acBlkTblRec
                        ' The cell value is compared with the id string produced during the
                        ' search, so the match depends on that string being the same for the
                        ' entity in this session.
                        If acObjID.ToString = DataGridView1.Rows(n).Cells(4).Value Then
                            Dim ObjId(0) As ObjectId
                            ObjId(0) = acObjID
                            acEd.SetImpliedSelection(ObjId)
                        End If
                    Next
                End Using
            End Using
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Selects every listed entity at once by collecting the id of each grid row into one array.
    ''' </summary>
    Sub SELECTALL()
        Try
            Dim n As Integer
            n = DataGridView1.RowCount - 1
            Dim ObjId() As ObjectId
            ' The array has one slot per row, so row i stores its id in slot i; with an empty grid
            ' n is -1 and the array is empty.
            ReDim ObjId(n)
            Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
            Dim acCurDb As Database

            acCurDb = acDoc.Database
            Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()
                Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                    Dim acBlkTbl As BlockTable
                    acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                    Dim acBlkTblRec As BlockTableRecord
                    acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    ' Each row rescans all of model space, so the work grows with rows times
                    ' entities.
                    For i = 0 To n

                        For Each acObjID As ObjectId In acBlkTblRec

                            If acObjID.ToString = DataGridView1.Rows(i).Cells(4).Value Then
                                ObjId(i) = acObjID
                            End If
                        Next
                    Next
                    ' Slots whose row found no entity stay ObjectId.Null and are dropped here.
                    ' Example: three rows where the second id is no longer found give [id0, Null,
                    ' id2], which is filtered down to two ids.
                    ObjId = Array.FindAll(ObjId, Function(id) Not id.IsNull)
                    acEd.SetImpliedSelection(ObjId)
                End Using
            End Using
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Exact, case-sensitive search over the attributes of block references in model space; a block
    ''' is listed when any of its attributes equals the search text.
    ''' </summary>
    Sub TIMKIEMBLOCK100()

        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acAcadent As Entity

                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each acObjID As ObjectId In acBlkTblRec
                    acAcadent = acObjID.GetObject(OpenMode.ForRead)
                    If TypeOf acAcadent Is BlockReference Then
                        Dim acBlkRef As BlockReference = acTrans.GetObject(acObjID, OpenMode.ForRead)
                        Dim xAttCol As AttributeCollection = acBlkRef.AttributeCollection
                        Dim xId As ObjectId
                        ' Each attribute id is opened through the transaction so its text and
                        ' position can be read.
                        For Each xId In xAttCol
                            Dim acAttRef As DBObject = acTrans.GetObject(xId, OpenMode.ForRead)
                            Dim acAttRefm As AttributeReference = TryCast(acAttRef, AttributeReference)
                            ' AttributeReference derives from DBText, so the cast exposes
                            ' TextString and Position for the compare and for the row.
                            If DirectCast(acAttRefm, DBText).TextString = Gtritimkiem.Text Then
                                ' The row shows the attribute's text and insertion point, but
                                ' column 4 stores the block reference's id, so selecting the row
                                ' selects the whole block.
                                DataGridView1.Rows.Add(DirectCast(acAttRefm, DBText).TextString, "BlockAtt", DirectCast(acAttRefm, DBText).Position.Coordinate(0), DirectCast(acAttRefm, DBText).Position.Coordinate(1), acObjID.ToString)
                                ' Leaving after the first matching attribute means each block
                                ' reference adds at most one row, even if several of its
                                ' attributes match.
                                Exit For
                            End If
                        Next
                    Else

                    End If
                Next
                acTrans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same attribute walk as TIMKIEMBLOCK100, but the whole attribute string is compared with both
    ''' sides upper-cased, so case is ignored.
    ''' </summary>
    Sub TIMKIEMBLOCK50()

        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acAcadent As Entity

                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each acObjID As ObjectId In acBlkTblRec
                    acAcadent = acObjID.GetObject(OpenMode.ForRead)
                    If TypeOf acAcadent Is BlockReference Then
                        Dim acBlkRef As BlockReference = acTrans.GetObject(acObjID, OpenMode.ForRead)
                        Dim xAttCol As AttributeCollection = acBlkRef.AttributeCollection
                        Dim xId As ObjectId
                        For Each xId In xAttCol
                            Dim acAttRef As DBObject = acTrans.GetObject(xId, OpenMode.ForRead)
                            Dim acAttRefm As AttributeReference = TryCast(acAttRef, AttributeReference)
                            ' Example: an attribute "p-101" matches the search "P-101", while
                            ' "P-1010" does not.
                            If DirectCast(acAttRefm, DBText).TextString.ToUpper = Gtritimkiem.Text.ToUpper Then
                                DataGridView1.Rows.Add(DirectCast(acAttRefm, DBText).TextString, "BlockAtt", DirectCast(acAttRefm, DBText).Position.Coordinate(0), DirectCast(acAttRefm, DBText).Position.Coordinate(1), acObjID.ToString)
                                Exit For
                            End If
                        Next
                    Else

                    End If
                Next
                acTrans.Commit()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Case-insensitive substring search over block attributes using Count_Dem; the first attribute
    ''' containing the search text lists its block once.
    ''' </summary>
    Sub TIMKIEMBLOCKALL()

        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database
        acCurDb = acDoc.Database

        Using acDocLock As DocumentLock = MyCAD.acDoc.LockDocument()

            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Dim acAcadent As Entity

                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each acObjID As ObjectId In acBlkTblRec
                    acAcadent = acObjID.GetObject(OpenMode.ForRead)
                    If TypeOf acAcadent Is BlockReference Then
                        Dim acBlkRef As BlockReference = acTrans.GetObject(acObjID, OpenMode.ForRead)
                        Dim xAttCol As AttributeCollection = acBlkRef.AttributeCollection
                        Dim xId As ObjectId
                        For Each xId In xAttCol
                            Dim acAttRef As DBObject = acTrans.GetObject(xId, OpenMode.ForRead)
                            Dim acAttRefm As AttributeReference = TryCast(acAttRef, AttributeReference)
                            ' Example: the attribute "Valve V-3" with the search "v-3" yields a
                            ' count of 1, so its block is listed with the attribute's position.
                            If Count_Dem(DirectCast(acAttRefm, DBText).TextString.ToUpper, Gtritimkiem.Text.ToUpper) <> 0 Then
                                DataGridView1.Rows.Add(DirectCast(acAttRefm, DBText).TextString, "BlockAtt", DirectCast(acAttRefm, DBText).Position.Coordinate(0), DirectCast(acAttRefm, DBText).Position.Coordinate(1), acObjID.ToString)
                                Exit For
                            End If
                        Next
                    Else

                    End If
                Next
                acTrans.Commit()
            End Using
        End Using
    End Sub
End Class
