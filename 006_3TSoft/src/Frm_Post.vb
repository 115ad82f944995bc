''' <summary>
''' Every post downloaded from the news site: number, title, link.
''' </summary>
Public Class Frm_Post
    Inherits Form
    Friend DG2 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True,
                                         .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = "Bài viết đã đăng"
        Size = New Size(600, 300)
        DG2.Columns.Add("STT", "STT")
        DG2.Columns.Add("Tenbv", "Tên bài viết")
        DG2.Columns.Add("Link", "Link")
        Controls.Add(DG2)
    End Sub
End Class
