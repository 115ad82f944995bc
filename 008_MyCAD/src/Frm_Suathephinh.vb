' A dialog inside AutoCAD that replaces a drawn object with a new one built from the user's
' inputs. Clicking the preview opens a picker dialog, which calls back into myF and myF2 to fill
' Kthep and the preview image. On confirm, Button1_Click locks the document, loads a template
' block and parses the fields. It then draws through Function_SUAThephinh at the point held in
' DCX/DCY and erases the entity identified by IDname. All of this runs inside the shared
' transaction that acTrans_close ends.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class Frm_Suathephinh
    Inherits System.Windows.Forms.Form
    Dim mDel As Frm_Dangthep.myDel
    Dim mDel2 As Frm_Dangthep.myDel2

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim F As New Frm_Dangthephinh
        ' The picker receives these delegates so its chosen code and image are written into this
        ' form; ShowDialog blocks until the picker closes.
        F.mD = New Frm_Dangthephinh.myDel(AddressOf Me.myF)
        F.mD2 = New Frm_Dangthephinh.myDel2(AddressOf Me.myF2)
        F.ShowDialog()
    End Sub
    ''' <summary>
    ''' The returned string is ignored here; only the assignment to Kthep matters.
    ''' </summary>
    Public Function myF(ByVal s As String) As String
        Kthep.Text = s
        Return ""
    End Function
    Public Function myF2(ByVal s As System.Drawing.Image) As System.Drawing.Image
        PictureBox1.Image = s
        Return s
    End Function
    Dim mDel3 As Frm_Tinhthep.myDel3
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The document is locked because its database is changed from a form event rather than
        ' from a command.
        Using acDocLock As DocumentLock = acDoc.LockDocument
            LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            Dim hh As String = SH.Text
            ' Kthep is set through myF by the shape picker; non-numeric text makes the implicit
            ' conversion below throw, and the form then stays open with a message.
            Dim mtep As Integer
            Dim ii As Double
            Dim suack As Integer
            Dim su As Integer
            ' Empty L, SCK or SL fields become 0, so only the shape code is mandatory; any
            ' non-numeric text aborts before anything is drawn.
            Try
                mtep = Kthep.Text
                If L.Text = "" Then ii = 0 Else ii = L.Text
                If SCK.Text = "" Then suack = 0 Else suack = SCK.Text
                If SL.Text = "" Then su = 0 Else su = SL.Text
            Catch ex As System.Exception
                MsgBox("Có lỗi xảy ra, vui lòng kiểm tra lại !", vbInformation, "BELVATRO-Soft")
                Exit Sub
            End Try
            Me.Hide()

            ' The Finally below calls acTrans_close even when drawing or erasing throws.
            Dim acBlkTblRec As BlockTableRecord = BlockTable_open()
            Try

            SetLayer(La_Block, La_Block_mau, True)

            Dim a As New Point3d(DCX.Text, DCY.Text, 0)

            Function_SUAThephinh(acBlkTblRec, mtep, hh, QC.Text, ii, su, suack, a, CDbl(TLX.Text))

            ' The entity is opened ForWrite because Erase needs write access; it is removed only
            ' after the new object has been drawn.
            Dim ico As Entity = CType(acTrans.GetObject(IDname, OpenMode.ForWrite), Entity)
            ico.Erase()
            acEd.WriteMessage(vbLf & "BELVATRO-Tran Minh Khoa: Thanks for using ^^" & vbLf)
            Finally
                acTrans_close()
            End Try
        End Using
    End Sub
    Private Sub Frm_TKTmodifilethephinh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These fields stay hidden from the user, yet Button1_Click still reads DCX, DCY and TLX.
        TLX.Visible = False
        TLY.Visible = False
        DCX.Visible = False
        DCY.Visible = False
    End Sub
    Private Sub L_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles L.PreviewKeyDown
        ' Pressing Enter evaluates the text as an arithmetic expression, so "2*3" becomes "6"; an
        ' invalid expression leaves the text unchanged.
        If e.KeyCode = Keys.Enter Then
            Dim c As New CalcEngine.CalcEngine
            Try
                L.Text = c.Evaluate(L.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub

    Private Sub SL_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles SL.PreviewKeyDown
        ' SL gets the same Enter-to-evaluate behaviour as L.
        If e.KeyCode = Keys.Enter Then
            Dim c As New CalcEngine.CalcEngine
            Try
                SL.Text = c.Evaluate(SL.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub

End Class
