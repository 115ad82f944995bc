' Registers AutoCAD commands that open forms for drawing and editing beam blocks.
' BELVATRO-SUABLOCKGIANG passes a user selection to Getnamegiang. When the first selected block is
' a 00.TT-Title block, Getnamegiang parses each selected block's attributes and opens one
' prefilled Frm_tilte form per block. Modul_suathepMC reads attributes and "Thanh" XData from
' BELVATRO-KHT blocks into a Frm_Suathep form and records the selection in Module_Suathep.IDname.
' Both parsing routines call BlockTable_open before reading through the shared acTrans, and call
' acTrans_close when done.
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Public Module Module_Giangmong
    Structure Tengiang
        Dim ten As String
        Dim Chuoi As String
    End Structure
    Public TENG As Tengiang()
    <CommandMethod("BELVATRO-VEGIANGMONG")> _
    Public Sub Vegiangmong()
        ' Modeless display lets the command end while the form stays open and the user keeps
        ' working in the drawing; BELVATRO-VEGIANGMONG2 below opens the same form the same way.
        Dim frm_MT As New Frm_Giangmong
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm_MT)
    End Sub
    <CommandMethod("BELVATRO-VEGIANGMONG2")> _
    Public Sub Vegiangmong2()
        Dim frm_MT As New Frm_Giangmong
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(frm_MT)
    End Sub
    <CommandMethod("BELVATRO-SUABLOCKGIANG")> _
    Public Sub Suablockgiang()
        ' Only an OK status goes on; a cancelled prompt does nothing.
        Dim acSSPrompt As PromptSelectionResult = acEd.GetSelection()
        If acSSPrompt.Status = PromptStatus.OK Then Getnamegiang(acSSPrompt)
    End Sub
    ''' <summary>
    ''' Values found in several BELVATRO-KHT blocks overwrite each other, so the last matching block
    ''' wins, and SH, DK and KC keep an earlier block's text when a later block lacks that tag.
    ''' </summary>
    Public Sub Modul_suathepMC(ByVal acSSPrompt As PromptSelectionResult)
        Dim DK1, SH, DK, SL, KC1, KC As String
        Try
            Dim frm1 As New Frm_Suathep
            Dim acBlkTbl As BlockTableRecord
            acBlkTbl = BlockTable_open()
            Dim obj As Entity
            Dim BR As BlockReference
            Dim BlkDef As BlockTableRecord
            Dim AttColl As AttributeCollection
            For Each ObjID As SelectedObject In acSSPrompt.Value
                obj = CType(acTrans.GetObject(ObjID.ObjectId, OpenMode.ForRead), Entity)
                If TypeOf obj Is BlockReference Then
                    BR = CType(acTrans.GetObject(ObjID.ObjectId, OpenMode.ForRead), BlockReference)
                    ' The dynamic block record is read so the name check matches dynamic block
                    ' instances whose own record is anonymous.
                    BlkDef = CType(acTrans.GetObject(BR.DynamicBlockTableRecord, OpenMode.ForRead), BlockTableRecord)
                    AttColl = BR.AttributeCollection
                    If BlkDef.Name = "BELVATRO-KHT" Then
                        For Each AttID As ObjectId In AttColl
                            Dim AttRef As AttributeReference
                            AttRef = TryCast(acTrans.GetObject(AttID, OpenMode.ForRead), AttributeReference)
                            If AttRef.Tag = "SH" Then
                                SH = AttRef.TextString
                            ElseIf AttRef.Tag = "DK" Then
                                DK = AttRef.TextString
                            Else
                                ' Every tag other than SH and DK lands in KC, so any extra
                                ' attribute sends the form into the second branch below.
                                KC = AttRef.TextString
                            End If
                        Next
                        frm1.HA.Text = BR.Handle.ToString
                        Dim value As Object
                        value = 0
                        Dim rb As ResultBuffer = BR.GetXDataForApplication("Thanh")
                        ' With no "Thanh" XData, rb is Nothing and the loop runs over an empty
                        ' buffer, leaving value at 0, so XDATA and Kthep show "0"; with several
                        ' ASCII strings the last one is kept.
                        For Each TV As TypedValue In If(rb, New ResultBuffer())
                            If (TV.TypeCode = CInt(DxfCode.ExtendedDataAsciiString)) Then
                                value = TV.Value
                            End If
                        Next
                        frm1.XDATA.Text = value
                        frm1.Kthep.Text = Right(value, 1)
                        Dim viTriBeke, viTriShape As Integer
                        viTriBeke = InStr(value, "BEKE")
                        viTriShape = InStr(value, "SHAPE")
                        ' For value "A-BEKE12_SHAPE3", BEKE is at 3 and SHAPE at 10, so Mid starts
                        ' at 7 with length 10-1-3-4 = 2, giving "12"; the one character just
                        ' before SHAPE is left out, and the guard keeps the length from going
                        ' negative. The same value gives TCK "A" and Kthep "3".
                        If viTriBeke > 0 And viTriShape >= viTriBeke + 5 Then frm1.BEKE.Text = Mid(value, viTriBeke + 4, viTriShape - 1 - viTriBeke - 4)
                        Dim viTriGach As Integer
                        viTriGach = InStr(value, "-")
                        If viTriGach <> 0 Then
                            frm1.TCK.Text = Left(value, viTriGach - 1)
                        End If
                    End If
                End If
            Next
            ' If SH or DK is empty, neither branch runs and those fields stay blank; otherwise KC
            ' decides which fields are filled and which are disabled.
            If KC = "" And SH <> "" And DK <> "" Then
                frm1.SH.Text = SH
                LocChuoiVanBan(DK, SL, DK1, 0, 0, 0)
                frm1.DK.Text = DK1
                frm1.SL.Text = SL
                frm1.KC.Enabled = False
            ElseIf KC <> "" And SH <> "" And DK <> "" Then
                frm1.SH.Text = SH
                LocChuoiVanBan(DK, DK1, 0, 0, 0, 0)
                frm1.DK.Text = DK1
                LocChuoiVanBan(KC, KC1, 0, 0, 0, 0)
                frm1.KC.Text = KC1
                frm1.SL.Enabled = False
                frm1.PictureBox1.Enabled = False
                frm1.BEKE.Enabled = False
            End If
            ' IDname ends holding the last selected object's ID, whatever its type.
            For Each objid As ObjectId In acSSPrompt.Value.GetObjectIds
                Module_Suathep.IDname = objid
            Next
            frm1.Show()
        Catch ven As Autodesk.AutoCAD.Runtime.Exception
            SentMessage(ven.Message)
        Finally
            acTrans_close()
        End Try
    End Sub
    Public Sub Getnamegiang(ByVal acSSPrompt As PromptSelectionResult)
        Dim TAB As BlockTableRecord
        TAB = BlockTable_open()
        Dim acSSet As SelectionSet = acSSPrompt.Value
        ' Only the first selected object is checked: if its dynamic definition is 00.TT-Title the
        ' loop exits and processing goes on; otherwise the transaction is closed and the method
        ' returns.
        For Each ObjID As SelectedObject In acSSet
            Dim BR As BlockReference = CType(acTrans.GetObject(ObjID.ObjectId, OpenMode.ForRead), BlockReference)
            Dim BlkDef As BlockTableRecord = CType(acTrans.GetObject(BR.DynamicBlockTableRecord, OpenMode.ForRead), BlockTableRecord)
            If BlkDef.Name = "00.TT-Title" Then
                Exit For
            End If
            acTrans_close()
            Exit Sub
        Next
        Dim HandleText, TieuDe, NoiDung As String
1:
        ' HandleText starts with the handle of the last selected block; each form opened
        ' below gets the handle of its own block.
        For Each ObjID As SelectedObject In acSSet
            Dim BRs As BlockReference = CType(acTrans.GetObject(ObjID.ObjectId, OpenMode.ForRead), BlockReference)
            HandleText = BRs.Handle.ToString
        Next
        Try
            For Each ObjID As SelectedObject In acSSet
                Dim BR As BlockReference = CType(acTrans.GetObject(ObjID.ObjectId, OpenMode.ForRead), BlockReference)
                HandleText = BR.Handle.ToString
                Dim BlkDef As BlockTableRecord = CType(acTrans.GetObject(BR.BlockTableRecord, OpenMode.ForRead), BlockTableRecord)
                Dim BlkDef1 As BlockTableRecord = CType(acTrans.GetObject(BR.DynamicBlockTableRecord, OpenMode.ForRead), BlockTableRecord)
                Dim AttColl As AttributeCollection
                AttColl = BR.AttributeCollection
                For Each AttID As ObjectId In AttColl
                    Dim AttRef As AttributeReference
                    AttRef = TryCast(acTrans.GetObject(AttID, OpenMode.ForRead), AttributeReference)
                    ' Any tag other than 00.TILE1 goes to NoiDung; TieuDe and NoiDung are not
                    ' reset per block, so a block missing a tag reuses the previous block's text.
                    If AttRef.Tag = "00.TILE1" Then
                        TieuDe = AttRef.TextString
                    Else
                        NoiDung = AttRef.TextString
                    End If
                Next
                If Len(TieuDe) >= 3 Then TieuDe = Right(TieuDe, Len(TieuDe) - 3)
                Dim viTriL, viTriSL As Double
                Dim ChieuDai, SoLuong As String
                viTriL = InStr(NoiDung, "L=")
                viTriSL = InStr(NoiDung, "SL=")
                ' A missing L= or SL=, or SL= before position 6, opens the form with blank title
                ' and length and a quantity of 1.
                If viTriL = 0 Or viTriSL = 0 Or viTriSL < 6 Then
                    Dim frm_T As New Frm_tilte
                    frm_T.TextBox1.Text = ""
                    frm_T.TextBox2.Text = ""
                    frm_T.TextBox3.Text = "1"
                    frm_T.HA.Text = HandleText
                    frm_T.Show()
                Else
                    ' For "(L=1200, SL=2)", viTriL is 2 and viTriSL is 10, so ChieuDai = Mid(text,
                    ' 4, 4) = "1200" and SoLuong = Right(text, 2) = "2)" before the bracket is
                    ' removed. If only SL= is present, L= matches inside it, and Max clamps the
                    ' length to 0.
                    ChieuDai = Mid(NoiDung, viTriL + 2, Math.Max(0, viTriSL - viTriL - 4))
                    SoLuong = Right(NoiDung, Len(NoiDung) - viTriSL - 2)
                    SoLuong = SoLuong.Replace(")", "")
                    Dim frm_T As New Frm_tilte
                    frm_T.TextBox1.Text = TieuDe
                    frm_T.TextBox2.Text = ChieuDai
                    frm_T.TextBox3.Text = SoLuong
                    frm_T.HA.Text = HandleText
                    frm_T.Show()
                End If
            Next
        Catch ven As Autodesk.AutoCAD.Runtime.Exception
            ' The fallback form carries the handle of the block being processed when the exception
            ' was raised.
            Dim frm_T As New Frm_tilte
            frm_T.TextBox1.Text = ""
            frm_T.TextBox2.Text = ""
            frm_T.TextBox3.Text = "1"
            frm_T.HA.Text = HandleText
            frm_T.Show()
        Finally
            acTrans_close()
        End Try
        acTrans_close()
    End Sub
End Module
