Imports System.Reflection

' Answers the modal windows a job opens, as a user pressing OK, and keeps the text each one showed.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private WithEvents Tick As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms
            If Not f.Modal Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
            f.DialogResult = DialogResult.OK
            Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Dispose()
    End Sub
End Class
