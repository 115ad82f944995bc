''' <summary>
''' A small form keeps two check boxes mutually exclusive: each CheckedChanged handler sets the
''' other box to the opposite state, and the echoed event ends the chain because the first box
''' already holds that value. Button1 stores FullTang1 as the inverse of CheckBox2, and Button2
''' closes the form.
''' </summary>
Public Class fwintang1
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If CheckBox2.Checked Then
            My.Settings.FullTang1 = False
        Else
            My.Settings.FullTang1 = True
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If
    End Sub
End Class
