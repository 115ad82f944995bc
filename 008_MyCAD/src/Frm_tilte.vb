''' <summary>
''' Title of a tie-beam block as Getnamegiang reads it: name (TextBox1), length (TextBox2),
''' quantity (TextBox3) and the block's handle (HA).
''' </summary>
Public Class Frm_tilte
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As New TextBox With {.Location = New Point(90, 12), .Width = 160}
    Friend WithEvents TextBox2 As New TextBox With {.Location = New Point(90, 40), .Width = 160}
    Friend WithEvents TextBox3 As New TextBox With {.Location = New Point(90, 68), .Width = 160}
    Friend WithEvents HA As New TextBox With {.Location = New Point(90, 96), .Width = 160, .ReadOnly = True}

    Public Sub New()
        Me.Text = "BELVATRO-Soft| Thông tin giằng"
        Me.ClientSize = New Size(270, 130)
        Dim i As Integer = 0
        For Each ten As String In {"Tên giằng", "Chiều dài", "Số lượng", "Handle"}
            Me.Controls.Add(New Label With {.Text = ten, .Location = New Point(12, 15 + 28 * i), .AutoSize = True})
            i += 1
        Next
        Me.Controls.AddRange({TextBox1, TextBox2, TextBox3, HA})
    End Sub
End Class
