''' <summary>
''' First-run notice of Kiemtrafont: the drawings use the suite's fonts, which must be installed
''' in Windows' font folder. OK closes it.
''' </summary>
Public Class Frm_font
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
        .Text = "Vui lòng cài đặt font chữ của BELVATRO-Soft trước khi vẽ!"}
    Friend WithEvents Button1 As New Button With {.Dock = DockStyle.Bottom, .Text = "OK", .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "BELVATRO-Soft| Font"
        Me.ClientSize = New Size(360, 120)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Button1)
        Me.AcceptButton = Button1
    End Sub
End Class
