''' <summary>
''' Form whose Thoat button closes the form, then writes a thank-you message, prefixed with a line
''' feed, through acEd.WriteMessage.
''' </summary>
Public Class Frm_KataSuport

    Private Sub Btu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btu1.Click

    End Sub

    Private Sub Thoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Thoat.Click
        Me.Close()
        acEd.WriteMessage(vbLf & "BELVATRO-Tran Van Binh: Thanks for using ^^")
    End Sub

End Class
