Imports _3T_QuickCal

Public Class QuickCalTests
    <Fact>
    Public Sub Scheme1GivesMd()
        Dim f = Global._3T_QuickCal.My.MyProject.Forms.Form1
        Dim d As New Form_dam
        d.Pic1.Image = d.Pic1.Image
        f.Type.Text = "1"
        f.q.Text = "2"
        f.L.Text = "6"
        f.Button1.PerformClick()
        Assert.Equal("9", f.Md.Text)
    End Sub
End Class
