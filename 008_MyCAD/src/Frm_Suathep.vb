' Edits an existing rebar label in the drawing from this form's fields. Clicking the picture opens
' Frm_Dangthep and hands it delegates to myF and myF2, so that form can write a shape text into
' Kthep and an image into PictureBox1. Button1 locks the document and opens a transaction. It
' builds a three-part label from the fields, sends it with the handle in HA to MyTKT.F_sua_TKT,
' and may rewrite the object's XData.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Partial Public Class Frm_Suathep
    Dim mDel As Frm_Dangthep.myDel
    Dim mDel2 As Frm_Dangthep.myDel2
    Dim mDel3 As Frm_Tinhthep.myDel3
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim mF As New Frm_Dangthep
        ' The delegates let the child form push its chosen shape name and image back here without
        ' holding a reference to this form.
        mF.mD = New Frm_Dangthep.myDel(AddressOf Me.myF)
        mF.mD2 = New Frm_Dangthep.myDel2(AddressOf Me.myF2)
        mF.Show()
    End Sub
    Function myF(ByVal s As String) As String
        Kthep.Text = s
        Return ""
    End Function
    Function myF2(ByVal s As Image) As Image
        PictureBox1.Image = s
        Return s
    End Function
    ''' <summary>
    ''' Writes the given text into SL and returns an empty string, the same signature as myF.
    ''' </summary>
    Function myF1(ByVal s As String) As String
        SL.Text = s
        Return ""
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using acDocLock As DocumentLock = acDoc.LockDocument
            acTrans_open()
            Dim acBlkTbl As BlockTableRecord = BlockTable_open()
            Dim i_LAYER(2) As String

            Dim xdl As String

            ' With KC disabled, count and diameter share the second entry. For example, SL "4" and
            ' DK "16" give "4%%C16", and the third entry is empty. Otherwise the third entry is
            ' "a" followed by KC's text.
            If KC.Enabled = False Then

                i_LAYER(0) = SH.Text
                i_LAYER(1) = SL.Text & "%%C" & DK.Text
                i_LAYER(2) = ""
            Else
                i_LAYER(0) = SH.Text
                i_LAYER(1) = "%%C" & DK.Text
                i_LAYER(2) = "a" & KC.Text
            End If
            MyTKT.F_sua_TKT(i_LAYER, HA.Text)


            If KC.Enabled = False Then

                ' Keeps XDATA up to and including "BEKE", then appends BEKE, "-SHAPE" and Kthep.
                ' InStr is 1-based, so adding 3 covers the four letters. For example, "xxBEKE12"
                ' with BEKE "5" and Kthep "A" gives "xxBEKE5-SHAPEA".
                xdl = CStr(Strings.Left(XDATA.Text, InStr(XDATA.Text, "BEKE", CompareMethod.Binary) + 3) + BEKE.Text _
                + "-" + "SHAPE" + Kthep.Text)
                MyProperty.SetXData(acBlkTbl, HA.Text, xdl)


            End If
            Close()
            acTrans_close()
        End Using

        acEd.WriteMessage(vbLf & "BELVATRO-Trần Minh Khoa: Thanks for using ^^" & vbLf)
        acTrans_close()
    End Sub

    Private Sub SL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SL.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Enter replaces SL with the result of evaluating it as an expression, so "2*5"
            ' becomes "10". Errors are swallowed, which leaves the text unchanged.
            Dim eval As New CalcEngine.CalcEngine

            Try
                SL.Text = eval.Evaluate(CStr(SL.Text)).ToString
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub SL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SL.TextChanged

    End Sub
End Class
