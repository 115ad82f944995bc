Imports System.Reflection

' Answers the modal windows that the form under test opens, in turn, as a user would: each reply is
' handed the window. Seen keeps each window's message (a message box) or caption.
Public Class Replies
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private WithEvents Tick As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub Add(ParamArray replies() As Action(Of Form))
        For Each r In replies
            Pending.Enqueue(r)
        Next
    End Sub

    ' A message box answered with r.
    Public Shared Function Press(r As DialogResult) As Action(Of Form)
        Return Sub(w) w.DialogResult = r
    End Function

    ' A file dialog given a path: typed into its file name box, then Open or Save.
    Public Shared Function Pick(file As String) As Action(Of Form)
        Return Sub(w)
                   Dim all = Every(w)
                   all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   all.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        Dim w = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal)
        If w Is Nothing Then Return
        Dim text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(If(text Is Nothing, w.Text, CStr(text.GetValue(w))))
        If Pending.Count > 0 Then Pending.Dequeue()(w) Else w.Close()
    End Sub

    Private Shared Function Every(c As Control) As List(Of Control)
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
