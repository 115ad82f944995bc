Imports System.Reflection

''' <summary>Answers the modal windows a job opens: one of a type given to Answer runs its action, then is
''' closed; any other (a message box, the licence form) is answered as a user pressing OK and leaves its
''' text (a message box's) or its type name in Shown.</summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Actions As New Dictionary(Of Type, Action(Of Form))
    Private WithEvents Tick As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub Answer(Of T As Form)(act As Action(Of T))
        Actions(GetType(T)) = Sub(f) act(CType(f, T))
    End Sub

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f Is Nothing Then Return
        If Not Actions.ContainsKey(f.GetType()) Then
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
            f.DialogResult = DialogResult.OK
            Return
        End If
        Tick.Stop()
        Try
            Actions(f.GetType())(f)
        Finally
            f.Close()
            Tick.Start()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Dispose()
    End Sub
End Class
