Imports Microsoft.VisualBasic
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Public Module Module_TKCK
    ''' <summary>
    ''' One row of the component statistics; every field, including sizes and counts, is stored as a
    ''' string.
    ''' </summary>
    Public Structure DLTHONGKE
        Public Ten As String
        Public TenCK As String
        Public Dai As String
        Public Rong As String
        Public Cao As String
        Public SL1 As String
        Public SLTB As String
        Public GhiChu As String
        Public Handle As String
    End Structure
    Public Obj As Object, KtraUpdate As Boolean
    Private Property Entity As Autodesk.AutoCAD.DatabaseServices.Entity

    Public SoDT As Integer
    ''' <summary>
    ''' TK and MTK are unsized arrays of these rows, shared across the module.
    ''' </summary>
    Public TK() As DLTHONGKE
    Public MTK() As DLTHONGKE

    <CommandMethod("BELVATRO-THONGKECAUKIEN")> _
    Public Sub Thongkecaukien()
        ' The form is modeless, so the user can keep working in the drawing while it is open.
        Application.ShowModelessDialog(New Frm_TKCK)
    End Sub

    ''' <summary>
    ''' The picked title blocks stay in ssetObj and the transaction stays open for the tag lists, which
    ''' offer their attribute tags.
    ''' </summary>
    <CommandMethod("BELVATRO-THONGKEDANHMUC")> _
    Public Sub Thongkedanhmuc()
        Dim acSSPrompt As PromptSelectionResult = acEd.GetSelection()
        ' A cancelled or failed selection ends the command before any form is created or
        ' BlockTable_open is called.
        If acSSPrompt.Status <> PromptStatus.OK Then Exit Sub
        Dim frm As New FrmTKDM
        frm.ssetObj = acSSPrompt.Value
        BlockTable_open()
        For Each so As SelectedObject In frm.ssetObj
            Dim br As BlockReference = TryCast(acTrans.GetObject(so.ObjectId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead), BlockReference)
            ' Selected objects that are not block references are skipped.
            If br Is Nothing Then Continue For
            For Each attId As ObjectId In br.AttributeCollection
                Dim tag As String = CType(acTrans.GetObject(attId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead), AttributeReference).Tag
                ' Each tag goes into all four combo boxes, and Contains skips duplicates, so a tag
                ' shared by several blocks is listed once.
                For Each cb As ComboBox In {frm.Kyhieubanve, frm.Tenbanve1, frm.Tenbanve2, frm.Tenbanve3}
                    If Not cb.Items.Contains(tag) Then cb.Items.Add(tag)
                Next
            Next
        Next
        Application.ShowModelessDialog(frm)
    End Sub
End Module
