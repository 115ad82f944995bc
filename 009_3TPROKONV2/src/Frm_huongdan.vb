''' <summary>
''' Dialog with two actions: its button closes the dialog, and its link opens a web page in the
''' default browser.
''' </summary>
Public Class Frm_huongdan
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://help.example/import-guide")
    End Sub
End Class
