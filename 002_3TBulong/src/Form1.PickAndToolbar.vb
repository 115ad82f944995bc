' Lets the user pick bolt positions in a running or newly started AutoCAD session through
' late-bound COM calls, and fills grid DG1 with each bolt's rounded offset from the first pick.
' The toolbar buttons, menu items and the Add and Q keys all run either the two calculation
' routines or the export routine. Form resize, move and paint events and panel clicks all redraw
' through Dohoa, and any error from it is ignored.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Structure TOADOdiem
        Public Shared X
        Public Shared Y
    End Structure

    ''' <summary>
    ''' Late-bound AutoCAD application and drawing objects, held as fields so they stay set after
    ''' the click handler ends.
    ''' </summary>
    Dim moACAD
    Dim moDWG
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        DG1.Rows.Clear()
        ' With On Error Resume Next, a failing COM call sets Err instead of throwing, so the
        ' Err.Number checks after GetObject, CreateObject and GetPoint are what detect a missing
        ' AutoCAD or a failed pick.
        On Error Resume Next
        moACAD = GetObject(, "AutoCAD.Application")  'nếu ACAD đang chạy
        If Err.Number <> 0 Then     'nếu ACAD chưa được mở
            Err.Clear()
            moACAD = CreateObject("AutoCAD.Application") 'mở chương trình ACAD
            If Err.Number <> 0 Then MsgBox("Unable to launch AutoCAD session") : Exit Sub
            moACAD.Visible = True 'Bat AutoCAD tren desktop
        End If

        If moACAD Is Nothing Then
            MsgBox("Autocad chưa được mở")
            Exit Sub

        End If
        Dim a, b, c As Object
        Dim xb As Double, yb As Double, dieminhienhanh_x As Double, dieminhienhanh_y As Double
        On Error Resume Next                     'Giả xử ACAD đã được mở và có một FILL DWG active
        moDWG = moACAD.ActiveDocument
        ' Brings the AutoCAD window to the front so the user can pick points in it.
        AppActivate(moACAD.Caption)
        a = moACAD.ActiveDocument.Utility
        Err.Clear()
        b = a.GetPoint(, vbLf & "Chọn bu lông đầu tiên:")
        If Err.Number <> 0 Then Exit Sub
        xb = b(0)
        yb = b(1)
        ' The first bolt is row 1 and is the origin, so its offset is 0, 0.
        DG1.Rows.Add(1, 0, 0)

        ' Allows up to 99 more picks. The loop ends early when GetPoint fails or when the same
        ' point as the previous pick is chosen again.
        For n As Integer = 2 To 100
            Err.Clear()
            ' Passing b as the base point makes AutoCAD draw its rubber-band line from the first
            ' bolt.
            c = a.GetPoint(b, vbLf & "Chọn Bu lông thứ " & n)
            If Err.Number <> 0 Then Exit Sub
            dieminhienhanh_x = c(0)
            dieminhienhanh_y = c(1)
            If xb = dieminhienhanh_x And yb = dieminhienhanh_y Then Exit Sub
            ' Offsets are measured from b, the first pick, not from the previous one. For example,
            ' a first pick at (100, 200) and a pick at (160, 150.4) give 60 and abs(round(-49.6))
            ' = 50.
            DG1.Rows.Add(n, Abs(Math.Round(dieminhienhanh_x - b(0))), Abs(Math.Round(dieminhienhanh_y - b(1))))
            xb = dieminhienhanh_x
            yb = dieminhienhanh_y
        Next
    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            Dohoa()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        TinhBLkeo()
        TinhBLcat()
    End Sub
    Private Sub XửLýToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XửLýToolStripMenuItem.Click
        TinhBLkeo()
        TinhBLcat()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Exel_Click()

    End Sub

    Private Sub XuấtThuyếtMinhToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XuấtThuyếtMinhToolStripMenuItem.Click
        Exel_Click()
    End Sub

    Private Sub HướngDẫnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HướngDẫnToolStripMenuItem.Click
        System.Diagnostics.Process.Start("https://video.example/huong-dan")
    End Sub

    ''' <summary>
    ''' Returning True marks the numeric keypad plus key or Q as handled here. Any other key returns
    ''' False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keydata As System.Windows.Forms.Keys) As Boolean
        If keydata = Keys.Add Then
            ToolStripButton1_Click(Nothing, Nothing)
            Return True
        ElseIf keydata = Keys.Q Then
            ToolStripButton2_Click(Nothing, Nothing)
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move
        Try
            Dohoa()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panel1_Click(sender As Object, e As EventArgs) Handles Panel1.Click
        Try
            Dohoa()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            Dohoa()
        Catch ex As Exception

        End Try
    End Sub

End Class
