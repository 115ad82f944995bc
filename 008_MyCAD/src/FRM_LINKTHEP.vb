' Links the pieces of one steel detail in an AutoCAD drawing (a heading text, a bar, its tag and,
' for stirrups, dimensions) by writing one shared multi-line XData string onto each. Picks go
' through ChonHandle, which stores each object's handle in a label, and But_Dim fills
' DataGridView1 with dimension handles and DG2 with link numbers already on them. Button4 then
' builds "TenCK/THEPCHU or THEPDAI/LK/SoTang" text around a random link number and writes it.
' Frm_Dangthep reports the chosen steel type back through the myF and myF2 delegates.
Imports System.Math
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.Geometry

Partial Public Class FRM_LINKTHEP
    ''' <summary>
    ''' Frm_Dangthep calls this delegate target to put its choice into Kthep; the empty return value
    ''' carries nothing.
    ''' </summary>
    Public Function myF(ByVal s As String) As String
        Kthep.Text = s
        Return ""
    End Function
    ''' <summary>
    ''' Shows the image Frm_Dangthep passes back and returns that same image.
    ''' </summary>
    Public Function myF2(ByVal s As Image) As Image
        PictureBox1.Image = s
        Return s
    End Function
    ''' <summary>
    ''' Both callbacks are wired before the modal dialog opens, so the choice updates Kthep and the
    ''' picture while it runs; the form is disposed explicitly because ShowDialog does not dispose
    ''' it on close.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim fr As New Frm_Dangthep
        fr.mD = New Frm_Dangthep.myDel(AddressOf myF)
        fr.mD2 = New Frm_Dangthep.myDel2(AddressOf myF2)
        fr.ShowDialog()
        fr.Dispose()

    End Sub

    ''' <summary>
    ''' Index 0 writes THEPCHU in Button4, and any other index writes THEPDAI; dimensions are only
    ''' used in the second case, so picking them is disabled for index 0.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = 0 Then
            But_Dim.Enabled = False
        Else
            But_Dim.Enabled = True
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try

            ' The lock is held while XData is written, and the Using block releases it even when
            ' SetXData throws.
            Using a As DocumentLock = acDoc.LockDocument
                Dim BlcTable As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord = BlockTable_open()
                If ComboBox1.SelectedIndex = 0 Then
                    ' Next(1000, 9999) yields 1000 to 9998; the same number on heading, bar and
                    ' tag is what ties them together, e.g. kh = 4521 gives "LK:4521" on all three.
                    Dim kh As Integer = New Random().Next(1000, 9999)
                    Dim m As String = "TenCK:" & TenG.Text & vbCrLf & _
                                      "THEPCHU:" & Kthep.Text & vbCrLf & _
                                      "LK:" & kh & vbCrLf & _
                                      "SoTang:" & SoTang.Text
                    SetXData(BlcTable, Te_HandTencot.Text, m)
                    SetXData(BlcTable, Te_HandT.Text, m)
                    SetXData(BlcTable, Te_HandTag.Text, m)
                Else 'thep dai
                    Dim kh As Integer = New Random().Next(1000, 9999)
                    Dim m As String = "TenCK:" & TenG.Text & vbCrLf & _
                                      "THEPDAI:" & Kthep.Text & vbCrLf & _
                                      "LK:" & kh & vbCrLf & _
                                      "SoTang:" & SoTang.Text
                    SetXData(BlcTable, Te_HandTencot.Text, m)
                    SetXData(BlcTable, Te_HandT.Text, m)
                    SetXData(BlcTable, Te_HandTag.Text, m)
                    Dim j As Integer

                    ' Stops before the last row of each grid, which is the blank new-row entry
                    ' when the grid lets users add rows.
                    For i As Integer = 0 To DataGridView1.RowCount - 2
                        Dim LK As String = ""
                        ' Gathers every earlier link number DG2 lists for this dimension's handle
                        ' (column 1 holds the handle, column 0 the number), joined with "-".
                        For j = 0 To DG2.RowCount - 2
                            If (DG2.Rows(j).Cells(1).Value = DataGridView1.Rows(i).Cells(0).Value) Then
                                If Not (LK = "") Then
                                    LK = LK & "-" & DG2.Rows(j).Cells(0).Value
                                Else
                                    LK = DG2.Rows(j).Cells(0).Value
                                End If
                            End If

                        Next

                        ' The new number goes first: kh = 4521 with stored 1234 and 5678 gives
                        ' "4521-1234-5678"; with none stored the result is "4521-".
                        LK = kh & "-" & LK
                        Dim s As String = "TenCK:" & TenG.Text & vbCrLf & _
                                          "THEPDAI:" & Kthep.Text & vbCrLf & _
                                          "LK:" & LK & vbCrLf & _
                                          "SoTang:" & SoTang.Text
                        SetXData(BlcTable, DataGridView1.Rows(i).Cells(0).Value, s)
                    Next
                End If
            End Using
            ' Leaving inside Try still runs Finally, so the completion message and acTrans_close
            ' happen on success and on error alike.
            Exit Sub
        Catch ex As Exception
            SentMessage(ex.Message)
        Finally
            acEd.WriteMessage(vbLf & "BELVATRO-Pham Minh Khoa: Đã gẵn xong thuộc tính ^^" & vbLf)
            acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' The Frm_Dangthep instance is never shown; it only supplies its Pic1 image as the starting
    ''' picture, while Kthep starts at "1".
    ''' </summary>
    Private Sub FRM_LINKTHEP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim F As New Frm_Dangthep
        F.mD = New Frm_Dangthep.myDel(AddressOf myF)
        F.mD2 = New Frm_Dangthep.myDel2(AddressOf myF2)
        PictureBox1.Image = F.Pic1.Image
        Kthep.Text = "1"
    End Sub

    Private Sub Kthep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kthep.Click

    End Sub

    ''' <summary>
    ''' Picks one object; its handle goes into the label. Returns ObjectId.Null when nothing is picked.
    ''' </summary>
    Function ChonHandle(ByVal thongbao As String, ByVal handle As Label) As ObjectId
        ' The form hides so the user can pick in the drawing; the label changes only on OK, so a
        ' cancelled pick keeps the previous handle.
        Me.Hide()
        Dim status As EditorInput.PromptStatus
        Dim id As ObjectId = GetEntity(thongbao, status)
        If status = EditorInput.PromptStatus.OK Then handle.Text = id.Handle.ToString()
        Me.Show()
        Return id
    End Function

    ''' <summary>
    ''' Chọn tiêu đề: the heading's text (a text, or a title block's first attribute) names the member.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim id As ObjectId = ChonHandle("Chọn tiêu đề", Te_HandTencot)
        If id = ObjectId.Null Then Exit Sub
        acTrans_open()
        Dim ent As DBObject = acTrans.GetObject(id, OpenMode.ForRead)
        ' If the block has no attributes, ent stays the BlockReference, fails the DBText test and
        ' TenG is left unchanged; an attribute passes because AttributeReference derives from
        ' DBText.
        If TypeOf ent Is BlockReference Then
            For Each attId As ObjectId In CType(ent, BlockReference).AttributeCollection
                ent = acTrans.GetObject(attId, OpenMode.ForRead)
                Exit For
            Next
        End If
        If TypeOf ent Is DBText Then TenG.Text = CType(ent, DBText).TextString
        acTrans_close()
    End Sub

    Private Sub B_Thep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Thep.Click
        ' Only the handle is recorded here; nothing is read from the bar itself.
        ChonHandle("Chọn thanh thép", Te_HandT)
    End Sub

    Private Sub Bu_Tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bu_Tag.Click
        ChonHandle("Chọn tag thép", Te_HandTag)
    End Sub

    ''' <summary>
    ''' Chọn dim (stirrups): one DataGridView1 row per dimension handle, and in DG2 the link numbers
    ''' each dimension already holds (its 'Thanh' XData line "LK:...") beside its handle.
    ''' </summary>
    Private Sub But_Dim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Dim.Click
        Me.Hide()
        Dim status As EditorInput.PromptStatus
        Dim sset As EditorInput.SelectionSet = ChonDT("Chọn dim", status)
        If status = EditorInput.PromptStatus.OK Then
            ' Both grids are cleared only after a successful selection, so cancelling keeps the
            ' earlier lists.
            DataGridView1.Rows.Clear()
            DG2.Rows.Clear()
            acTrans_open()
            For Each id As ObjectId In sset.GetObjectIds
                ' Objects in the selection that are not dimensions are skipped.
                If TypeOf acTrans.GetObject(id, OpenMode.ForRead) Is Dimension Then
                    Dim ha As String = id.Handle.ToString()
                    DataGridView1.Rows.Add(ha)
                    For Each dong As String In Split(GetXdataha(Nothing, ha, SYS_XData), vbCrLf)
                        ' Mid(dong, 4) drops the "LK:" prefix, so "LK:4521-1234" stores
                        ' "4521-1234", and relinking then prefixes a new number to that whole
                        ' chain.
                        If dong.StartsWith("LK:") Then DG2.Rows.Add(Mid(dong, 4), ha)
                    Next
                End If
            Next
            acTrans_close()
        End If
        Me.Show()
    End Sub
End Class
