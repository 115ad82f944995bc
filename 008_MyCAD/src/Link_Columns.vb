' Registers two AutoCAD commands: one opens the FRM_LINKTHEP dialog, the other strips "Thanh"
' extended data from entities the user selects. The removal command runs inside the transaction
' that BlockTable_open makes available as acTrans, and its Finally block calls acTrans_close on
' every path.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports acApp = Autodesk.AutoCAD.ApplicationServices.Application

Public Module Link_Columns
    Public Structure DLTHEPCOT
        Dim SH As String
        Dim L1 As String
        Dim L2 As String
        Dim L3 As String
        Dim L4 As String
        Dim DK As String
        Dim SL As String
        Dim SHAPE As String
    End Structure
    Public DLTC() As DLTHEPCOT
    <CommandMethod("BELVATRO-LINKTHEPCOT")> _
    Sub Modul_LINK3T()
        'Chèn Thông số Thép cột để có thể Link với bảng Tính toán
        Dim FRM As New FRM_LINKTHEP
        ' Shown modeless, so the user can keep working in the drawing while the form stays open.
        acApp.ShowModelessDialog(FRM)
    End Sub

    <CommandMethod("BELVATRO-XOALK")> _
    Sub Modul_XoaLK()
        Try
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            Dim acSSPrompt As PromptSelectionOptions
            acSSPrompt = New PromptSelectionOptions()
            acSSPrompt.MessageForAdding = vbLf & "Chọn đối tượng chứa liên kết cần Xóa!   "
            Dim acSSPrompt_Res As PromptSelectionResult = acEd.GetSelection(acSSPrompt)
            If acSSPrompt_Res.Status = PromptStatus.OK Then
                Dim objIds As SelectionSet = acSSPrompt_Res.Value
                For Each acSSSEL_OBJ As SelectedObject In acSSPrompt_Res.Value
                    ' Opened ForWrite because its XData is reassigned below.
                    Dim ENTR As Entity = acTrans.GetObject(acSSSEL_OBJ.ObjectId, OpenMode.ForWrite)
                    Dim i As Object = 0
                    Dim rb As ResultBuffer = ENTR.GetXDataForApplication("Thanh")
                    If (rb Is Nothing) Then
                    Else
                        For Each tvl As TypedValue In rb
                            If tvl.TypeCode = DxfCode.ExtendedDataRegAppName Then
                                ' Assigning a buffer that holds only the application name, such as
                                ' (1001 "Thanh"), deletes that application's remaining values and
                                ' leaves other applications' xdata untouched.
                                ENTR.XData = New ResultBuffer(tvl)
                            End If
                        Next
                    End If
1:
                Next
                acEd.WriteMessage(vbLf & "BELVATRO-Soft: Đã xóa xong liên kết!" & vbLf)
            Else
                ' A cancelled or empty selection exits silently, and Finally still closes the
                ' transaction.
                Exit Sub
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are reported here; any other exception propagates
            ' after Finally runs.
            acEd.WriteMessage(vbLf & "BELVATRO-Soft: " & ex.Message & vbLf)
        Finally
            acTrans_close()
        End Try
    End Sub
End Module
