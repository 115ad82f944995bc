' Lets the user re-enter a bar shape and its dimensions, then redraws that detail in the active
' AutoCAD drawing. Two picker dialogs, Frm_Dangthep and Frm_Tinhthep, are opened modally and write
' their choices back into this form through delegate callbacks: the shape code and picture go into
' Kthep and PictureBox1, and the quantity goes into SL. Button1 then validates the text boxes,
' locks the document, loads the template block and draws the new detail at the point held in the
' hidden DCX and DCY boxes. It then erases the entity whose id is in IDname and calls
' acTrans_close. Pressing Enter in SL or L1 to L5 replaces an arithmetic expression with its
' value.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Public Class Frm_TKTmodifile
    Dim mDel As Frm_Dangthep.myDel
    Dim mDel2 As Frm_Dangthep.myDel2
    Dim mDel3 As Frm_Tinhthep.myDel3
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Frm_Dangthep is shown modally, so myF and myF2 run while ShowDialog is blocking, and Kthep
    ''' and PictureBox1 already hold the pick when it returns.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'Gọi form phụ
        Dim frmT As Frm_Dangthep = New Frm_Dangthep()
        '--------------------------------------------
        'Trỏ delegate vào hàm
        frmT.mD = AddressOf myF
        frmT.mD2 = AddressOf myF2
        '--------------------------------------------
        'Gọi form phụ
        frmT.ShowDialog()
    End Sub


    ''' <summary>
    ''' Invoked through Frm_Dangthep.mD. The returned empty string carries nothing; only the side
    ''' effect on Kthep matters, and Button1 requires that text to be numeric.
    ''' </summary>
    Public Function myF(ByVal s As String) As String
        'Hàm callback
        Kthep.Text = s
        Return ""
    End Function
    ''' <summary>
    ''' Invoked through mD2, and returns the same image it displays.
    ''' </summary>
    Public Function myF2(ByVal s As System.Drawing.Image) As System.Drawing.Image
        'Hàm callback
        PictureBox1.Image = s
        Return s
    End Function


    ''' <summary>
    ''' Same delegate pattern as PictureBox1_Click, but Frm_Tinhthep reports back through mD3, which
    ''' myF1 writes into SL.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Gọi form phụ
        Dim frmT As Frm_Tinhthep = New Frm_Tinhthep()
        '--------------------------------------------
        'Trỏ delegate vào hàm
        frmT.mD3 = AddressOf myF1
        '--------------------------------------------
        'Gọi form phụ
        frmT.ShowDialog()
    End Sub


    Public Function myF1(ByVal s As String) As String
        'Hàm callback
        SL.Text = s
        Return ""
    End Function
    ''' <summary>
    ''' Validation runs before any lock or transaction, so the early Exit Sub leaves the drawing
    ''' untouched. Example: an empty L1 with L2 set to "1500" passes, while L2 set to "15oo" is
    ''' rejected. SH is not checked and goes through as text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim oTruong() As String = {DK.Text, L1.Text, L2.Text, L3.Text, L4.Text, L5.Text, SCK.Text, SL.Text}
        If Not IsNumeric(Kthep.Text) OrElse Array.Exists(oTruong, Function(t) t <> "" AndAlso Not IsNumeric(t)) Then
            MsgBox(" Hãy kiểm tra thông số đầu vào !!!", MsgBoxStyle.Information, "BELVATRO-Soft")
            Exit Sub
        End If
        'Khóa văn bản
        Using acDocLock As DocumentLock = acDoc.LockDocument()
            'Load Block (attach)
            LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
            'Hide Form
            Me.Hide()
            '------------------------
            Dim SoheV As String = SH.Text 'So he v
            ' Kthep.Text is converted implicitly, so a bar shape must have been picked first:
            ' empty or non-numeric text is turned away at the top of this handler.
            Dim DangthepV As Integer = Kthep.Text 'Dang thep v
            Dim A, dL1, dL2, dL3, dL4, dL5 As Double
            Dim SoCK, slK As Integer
            ' Each empty field falls back to 0; any other non-numeric text is turned away at the
            ' top of this handler.
            If DK.Text = "" Then A = 0 Else A = DK.Text
            If L1.Text = "" Then dL1 = 0 Else dL1 = L1.Text
            If L2.Text = "" Then dL2 = 0 Else dL2 = L2.Text
            If L3.Text = "" Then dL3 = 0 Else dL3 = L3.Text
            If L4.Text = "" Then dL4 = 0 Else dL4 = L4.Text
            If L5.Text = "" Then dL5 = 0 Else dL5 = L5.Text
            If SCK.Text = "" Then SoCK = 0 Else SoCK = SCK.Text
            If SL.Text = "" Then slK = 0 Else slK = SL.Text
            Dim v_V(13) As String

            '------------------------
            ' Mở Block
            Dim bt As BlockTableRecord = BlockTable_open()
            '-------------------------
            Call SetLayer(La_Block, La_Block_mau, True)
            '-------------------------
            Dim pthep As Point3d = New Point3d(DCX.Text, DCY.Text, 0)
            ' The argument order differs from the box order: L1, L2 and L3, then DK's value, the
            ' quantity, SCK's count, then L4 and L5. Keep it in step with Function_SUATK's
            ' parameters when adding a field. The hidden TLX text is passed without conversion.
            Call Function_SUATK(bt, DangthepV, SoheV, dL1, dL2, dL3, A, slK, SoCK, dL4, dL5, pthep, TLX.Text)

            '---------------------------
            Dim Entho As Entity = acTrans.GetObject(IDname, OpenMode.ForWrite)
            Entho.Erase()
            acEd.WriteMessage(vbLf & "BELVATRO-Phạm Minh Khoa: Thanks for using ^^" & vbLf)
        End Using
        '--------------------------------------

        acTrans_close()
    End Sub
    ''' <summary>
    ''' These boxes are hidden from the user, yet DCX and DCY still supply the insertion point and
    ''' TLX is passed to Function_SUATK.
    ''' </summary>
    Private Sub Frm_TKTmodify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DCX.Visible = False
        DCY.Visible = False
        TLX.Visible = False
        TLY.Visible = False
    End Sub
    Private Sub SL_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles SL.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim calc As New CalcEngine.CalcEngine
            ' Enter replaces the expression with its result, for example "3*200" becomes "600". An
            ' expression CalcEngine cannot evaluate is left as typed.
            Try
                SL.Text = calc.Evaluate(SL.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same Enter evaluation as SL, so "1200+350" becomes "1550".
    ''' </summary>
    Private Sub L1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles L1.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim calc As New CalcEngine.CalcEngine
            Try
                L1.Text = calc.Evaluate(L1.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub
    Private Sub L2_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles L2.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim calc As New CalcEngine.CalcEngine
            Try
                L2.Text = calc.Evaluate(L2.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub
    Private Sub L3_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles L3.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim calc As New CalcEngine.CalcEngine
            Try
                L3.Text = calc.Evaluate(L3.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub
    Private Sub L4_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles L4.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim calc As New CalcEngine.CalcEngine
            Try
                L4.Text = calc.Evaluate(L4.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each length box has its own copy of this handler. A new box needs its own handler with a
    ''' matching Handles clause to get Enter evaluation.
    ''' </summary>
    Private Sub L5_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles L5.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Dim calc As New CalcEngine.CalcEngine
            Try
                L5.Text = calc.Evaluate(L5.Text).ToString
            Catch ex As System.Exception
            End Try
        End If
    End Sub
End Class
