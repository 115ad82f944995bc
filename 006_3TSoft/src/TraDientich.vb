''' <summary>
''' Rebar area lookup: the cross-section area in cm² of 1 to 10 bars of each diameter (mm).
''' </summary>
Public Class TraDientich
    Inherits Form
    Friend DG As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True,
                                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = "Tra diện tích cốt thép (cm²)"
        Size = New Size(700, 460)
        Controls.Add(DG)
        For n As Integer = 1 To 10
            DG.Columns.Add("n" & n, n & " thanh")
        Next
        For Each d As Integer In {6, 8, 10, 12, 14, 16, 18, 20, 22, 25, 28, 30, 32, 36, 40}
            ' Rows.Add() returns the index of the new row. AllowUserToAddRows is off, so no blank
            ' entry row follows the filled ones.
            Dim r As DataGridViewRow = DG.Rows(DG.Rows.Add())
            r.HeaderCell.Value = "Ø" & d
            For n As Integer = 1 To 10
                ' One bar has area π·d²/4 mm², and dividing by 100 gives cm², hence the divisor
                ' 400. For Ø10 and 1 bar, 100π/400 = 0.785, which rounds to 0.79.
                r.Cells(n - 1).Value = Math.Round(n * Math.PI * d * d / 400, 2)
            Next
        Next
    End Sub
End Class
