' Collects pile data from the drawing and shows it in a dialog. The BELVATRO-DINHVICOC command
' asks the user to select objects. It pairs each selected block reference with the nearest
' selected text and stores the results in the shared DVC array. It then sorts the array by
' TongCode of each label and loads two grids on a modal form. The command uses acTrans after
' BlockTable_open is called, and acTrans_close always runs in Finally. Interchangersort and hoanvi
' sort a jagged integer array as one flat sequence.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Public Module Module_Dinhvicoc

    ''' <summary>
    ''' One pile record: its label, a DK value that is never assigned here (so it stays 0 but is
    ''' swapped along), and the block insertion point.
    ''' </summary>
    Structure DLCOC
        Dim Ten As String
        Dim DK As Double
        Dim x As Double
        Dim y As Double
    End Structure
    ''' <summary>
    ''' Rebuilt on each run of SUBDINHVICOC2; it always holds at least one element, so an empty
    ''' record reaches the grids when no block is selected.
    ''' </summary>
    Public DVC() As DLCOC

    Structure DLTHONGKE
        Dim Ten As String
        Dim TenCK As String
        Dim Dai As String
        Dim Rong As String
        Dim Cao As String
        Dim SL1 As String
        Dim SLTB As String
        Dim GhiChu As String
        Dim Handle As String
    End Structure
    Public TK() As DLTHONGKE

    <CommandMethod("BELVATRO-DINHVICOC")> _
    Public Sub SUBDINHVICOC2()
        Try
            Dim DDTH As String = ""

            ' Builds DDTH as a string of zeros whose length is the integer part of the CocSoTP
            ' setting; for example, a setting of 3 gives "000".
            Dim GCT(4) As String
            Dim CocSoTP As String = CStr(My.Settings.CocSoTP)
            Dim CocSoNE As Integer = Int(CocSoTP)
            For N As Integer = 1 To CocSoNE
                DDTH = DDTH + "0"
            Next

            Dim Frm As New Frm_dinhvicoc
            Dim acBlkTbl As BlockTableRecord = BlockTable_open()
            Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
            Dim db As Database = acDoc.Database
            Dim ed As Editor = acDoc.Editor

            '============== SELECT OBJECT ==================
            Dim res As PromptSelectionResult
            res = ed.SelectAll
            Dim select_option As New PromptSelectionOptions()
            select_option.MessageForAdding = vbLf & "Bạn Hãy Chọn Block cọc và Text !!! "
            res = ed.GetSelection(select_option)
            Dim ss As SelectionSet
            ' Exit Sub inside Try still runs Finally, so acTrans_close is called even when nothing
            ' is selected.
            If res.Status = PromptStatus.OK Then : ss = res.Value
            Else : MsgBox("Bạn chưa chọn đối tượng nào  !", MsgBoxStyle.Information, "BELVATRO-Soft") : Exit Sub
            End If
            '============= LAY BLOCK COC VA BLOCK TEXT ======================================

            Dim i As Integer = 0
            ReDim DVC(0)
            For Each obj As SelectedObject In ss
                Dim Ent1 = CType(acTrans.GetObject(obj.ObjectId, OpenMode.ForRead), Entity)
                If TypeOf Ent1 Is BlockReference Then
                    ReDim Preserve DVC(i)
                    Dim blk As BlockReference = CType(Ent1, BlockReference)
                    ' Formatting to ten decimals and converting back to Double rounds the block
                    ' coordinates to ten places.
                    DVC(i).x = Format(blk.Position.Coordinate(0), "0.0000000000")
                    DVC(i).y = Format(blk.Position.Coordinate(1), "0.0000000000")
                    ' The starting distance of 1e10 lets the first text win, and the strict
                    ' less-than keeps the earlier text on ties; with no text at all, Ten stays
                    ' Nothing.
                    Dim D As Double = 10 ^ 10
                    For Each obj2 As SelectedObject In ss
                        Dim Ent2 = CType(acTrans.GetObject(obj2.ObjectId, OpenMode.ForRead), Entity)
                        If TypeOf Ent2 Is DBText Then
                            Dim Txt As DBText = CType(Ent2, DBText)
                            Dim XX As Double = Math.Round(Txt.Position.Coordinate(0), 2)
                            Dim YY As Double = Math.Round(Txt.Position.Coordinate(1), 2)
                            ' Planar distance to the text position, which is rounded to two
                            ' decimals; a block at (0,0) and text at (3,4) give 5.
                            Dim B As Double = Math.Sqrt((DVC(i).x - XX) * (DVC(i).x - XX) + (DVC(i).y - YY) * (DVC(i).y - YY))
                            If B < D Then
                                D = B : DVC(i).Ten = Txt.TextString
                            End If
                        End If
                    Next
                    i = i + 1
                End If
            Next obj


            ' Exchange sort, ascending by TongCode; each field is swapped separately through an
            ' Object temporary.
            For I1 As Integer = 0 To UBound(DVC) - 1
                For I2 As Integer = I1 + 1 To UBound(DVC)
                    If TongCode(DVC(I2).Ten) < TongCode(DVC(I1).Ten) Then
                        Dim XX As Object
                        XX = DVC(I1).Ten : DVC(I1).Ten = DVC(I2).Ten : DVC(I2).Ten = CStr(XX)
                        XX = DVC(I1).DK : DVC(I1).DK = DVC(I2).DK : DVC(I2).DK = CDbl(XX)
                        XX = DVC(I1).x : DVC(I1).x = DVC(I2).x : DVC(I2).x = CDbl(XX)
                        XX = DVC(I1).y : DVC(I1).y = DVC(I2).y : DVC(I2).y = CDbl(XX)
                    End If
                Next
            Next

            For I1 As Integer = 0 To UBound(DVC)
                ' Both grids get identical rows, with the second column left blank.
                Frm.DG_TOADOGOC.Rows.Add(DVC(I1).Ten, "", DVC(I1).x, DVC(I1).y)
                Frm.DG_coc.Rows.Add(DVC(I1).Ten, "", DVC(I1).x, DVC(I1).y)
            Next

            Frm.ShowDialog()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception : SentMessage(ex.Message)
        Finally : acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' Weights each character code by ten to the power of its distance from the end; "C1" gives
    ''' 67*10 + 49 = 719. Character codes exceed 10, so digits overlap, and longer labels usually
    ''' sort later: "B" (66) comes before "A1" (699). Empty or Nothing text gives 0.
    ''' </summary>
    Public Function TongCode(ByVal Text As String) As Double
        Dim Sum As Double = 0
        Dim Leng As Integer = Len(Text)
        For I As Integer = 1 To Leng
            Sum = Sum + Asc(Mid(Text, I, 1)) * 10 ^ (Leng - I)
        Next
        TongCode = Sum
    End Function

    <CommandMethod("BELVATRO-DANHSOCOC")> _
    Public Sub SUBDanhsococ()
        Dim ff As New Frm_TDC
        ff.ShowDialog()
    End Sub

#Region "Chuyen tu ma tran theo Hang Cot thanh Array"
    ''' <summary>
    ''' Maps flat index k to a(k \ w)(k Mod w); for w = 3, k = 4 is a(1)(1). Comparisons cross row
    ''' boundaries, so the whole array ends ascending in row-major order.
    ''' </summary>
    Private Sub Interchangersort(ByVal a()() As Integer, ByVal h As Integer, ByVal w As Integer)

        ' h : The height of the array a( h)( w). Will sort each row of a() 
        ' w : The width of the array a( h)( w) 

        ' The interchangersort algorithm 
        Dim indI As Integer = 0
        While (indI < (w * h - 1))
            Dim indJ As Integer = indI + 1
            While (indJ < (w * h))
                If (a(indI \ w)(indI Mod w) > a(indJ \ w)(indJ Mod w)) Then
                    ' Array elements passed ByRef are swapped in place inside a.
                    hoanvi(a(indI \ w)(indI Mod w), a(indJ \ w)(indJ Mod w))
                End If
                indJ += 1
            End While
            indI += 1
        End While
    End Sub

    Private Sub hoanvi(ByRef a As Integer, ByRef b As Integer)
        Dim temp As Integer
        temp = a
        a = b
        b = temp
    End Sub

#End Region


End Module
