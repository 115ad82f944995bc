''' <summary>
''' About window (menu Giới thiệu > Thông tin): the program's name and what it computes.
''' </summary>
Public Class Frm_Tacgia
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Thông tin"
        ClientSize = New Size(380, 110)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "BELVATRO-WindLoad" & vbCrLf & "Tải trọng gió tĩnh và động theo TCVN 2737-1995"})
    End Sub
End Class
