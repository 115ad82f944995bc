Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
''' <summary>
''' The object being edited: Modul_suathepMC keeps it here, and the edit forms (Frm_Suathephinh,
''' Frm_TKTmodifile) replace it. The menu's bar and section commands open those forms.
''' </summary>
Public Module Module_Suathep
    Public IDname As ObjectId

    <CommandMethod("BELVATRO-SUATHEP")> _
    Public Sub Suathep()
        Dim acSSPrompt As PromptSelectionResult = acEd.GetSelection()
        If acSSPrompt.Status = PromptStatus.OK Then Modul_suathepMC(acSSPrompt)
    End Sub

    <CommandMethod("BELVATRO-SUATHEPTHANH")> _
    Public Sub Suathepthanh()
        Dim f As New Frm_TKTmodifile
        If SuaDong(f.DCX, f.DCY, f.TLX, f.TLY) Then Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(f)
    End Sub

    <CommandMethod("BELVATRO-SUATHEPHINH")> _
    Public Sub Suathephinh()
        Dim f As New Frm_Suathephinh
        If SuaDong(f.DCX, f.DCY, f.TLX, f.TLY) Then Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(f)
    End Sub

    ''' <summary>
    ''' The picked schedule row becomes IDname; its insertion point and scale fill the form's hidden
    ''' DCX, DCY, TLX and TLY, where the new row is drawn.
    ''' </summary>
    Private Function SuaDong(ByVal DCX As Label, ByVal DCY As Label, ByVal TLX As Label, ByVal TLY As Label) As Boolean
        Dim status As PromptStatus
        Dim id As ObjectId = GetEntity("Chọn dòng thống kê", status)
        If status <> PromptStatus.OK Then Return False
        Dim br As BlockReference = TryCast(id.GetObject(OpenMode.ForRead), BlockReference)
        If br Is Nothing Then Return False
        IDname = id
        DCX.Text = br.Position.X : DCY.Text = br.Position.Y
        TLX.Text = br.ScaleFactors.X : TLY.Text = br.ScaleFactors.Y
        Return True
    End Function

    ''' <summary>
    ''' Bar rows (TKT_B…) go to Frm_TKT and section rows (TKH_B…) to Frm_Thephinh, one grid row each,
    ''' in the columns their OK buttons read: handle, Y and the shape code kept in the row's XData.
    ''' </summary>
    <CommandMethod("BELVATRO-TINHTONGTHEP")> _
    Public Sub Tinhtongthep()
        Dim acSSPrompt As PromptSelectionResult = acEd.GetSelection()
        If acSSPrompt.Status <> PromptStatus.OK Then Exit Sub
        Dim fT As New Frm_TKT, fH As New Frm_Thephinh
        For Each so As SelectedObject In acSSPrompt.Value
            Dim br As BlockReference = TryCast(so.ObjectId.GetObject(OpenMode.ForRead), BlockReference)
            If br Is Nothing Then Continue For
            Dim a(16) As String
            Dim i As Integer = 0
            For Each attId As ObjectId In br.AttributeCollection
                a(i) = CType(attId.GetObject(OpenMode.ForRead), AttributeReference).TextString
                i += 1
            Next
            Dim ha As String = br.Handle.ToString
            Dim dang As String = GetXdataha(Nothing, ha, SYS_XData)
            Dim ten As String = CType(br.BlockTableRecord.GetObject(OpenMode.ForRead), BlockTableRecord).Name
            If ten Like "TKT_B*" Then
                fT.DGTHEPTHANH.Rows.Add(a(0), a(1), a(2), a(3), a(4), a(6), Val(a(7)) / Val(a(6)), ha, br.Position.Y, dang, a(12), a(13), a(14), a(15), a(16))
            ElseIf ten Like "TKH_B*" Then
                fH.DGTHEPHINH.Rows.Add(a(0), a(1), a(2), a(3), Val(a(4)) / Val(a(3)), ha, br.Position.Y, dang)
            End If
        Next
        If fT.DGTHEPTHANH.RowCount > 0 Then Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(fT)
        If fH.DGTHEPHINH.RowCount > 0 Then Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(fH)
    End Sub
End Module
