''' <summary>
''' Title of a tie-beam block as Getnamegiang reads it: name (TextBox1), length (TextBox2),
''' quantity (TextBox3) and the block's handle (HA); Sửa writes them back into that block.
''' </summary>
Public Class Frm_tilte
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As New TextBox With {.Location = New Point(90, 12), .Width = 160}
    Friend WithEvents TextBox2 As New TextBox With {.Location = New Point(90, 40), .Width = 160}
    Friend WithEvents TextBox3 As New TextBox With {.Location = New Point(90, 68), .Width = 160}
    Friend WithEvents HA As New TextBox With {.Location = New Point(90, 96), .Width = 160, .ReadOnly = True}
    Friend WithEvents Button1 As New Button With {.Text = "Sửa", .Location = New Point(175, 124)}

    Public Sub New()
        Me.Text = "BELVATRO-Soft| Thông tin giằng"
        Me.ClientSize = New Size(270, 160)
        Dim i As Integer = 0
        For Each ten As String In {"Tên giằng", "Chiều dài", "Số lượng", "Handle"}
            Me.Controls.Add(New Label With {.Text = ten, .Location = New Point(12, 15 + 28 * i), .AutoSize = True})
            i += 1
        Next
        Me.Controls.AddRange({TextBox1, TextBox2, TextBox3, HA, Button1})
    End Sub

    ''' <summary>Writes the title in Frm_Giangmong's two forms: "%%U" and the name in capitals, then "(L=length; SL=count)".</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using acDoc.LockDocument()
            MyTKT.F_sua_TKT({"%%U" & UCase(TextBox1.Text), "(L=" & TextBox2.Text & "; SL=" & TextBox3.Text & ")"}, HA.Text)
        End Using
        Me.Close()
    End Sub
End Class
