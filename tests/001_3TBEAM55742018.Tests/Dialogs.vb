Imports System.Reflection

' Answers the modal dialogs the window opens, as a user would: a file name for a file dialog (Nothing
' cancels it), a DialogResult for a message box, an Action(Of Form) handed any other window. Each message
' box's text, else the window's type name, is kept in Messages; else its caption, in Captions.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String), Captions As New List(Of String)
    Private ReadOnly Pending As New Queue(Of Object)
    Private WithEvents Tick As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub Answer(ParamArray answers() As Object)
        For Each a In answers
            Pending.Enqueue(a)
        Next
    End Sub

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms
            If Not f.Modal Then Continue For
            Dim a = If(Pending.Count > 0, Pending.Dequeue(), DialogResult.Cancel)
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Messages.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
            Captions.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
            Dim all = Every(f)
            Dim ok = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
            If TypeOf a Is Action(Of Form) Then
                CType(a, Action(Of Form)).Invoke(f)
            ElseIf ok IsNot Nothing AndAlso TypeOf a Is String Then
                all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = a
                ok.PerformClick()
            Else
                f.DialogResult = If(TypeOf a Is DialogResult, a, DialogResult.Cancel)
            End If
            Exit For
        Next
    End Sub

    Private Function Every(c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each k As Control In c.Controls
            l.Add(k) : l.AddRange(Every(k))
        Next
        Return l
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Dispose()
    End Sub
End Class
