' Collects plan geometry for the Frm_mongcoc form, partly by picking points in the AutoCAD drawing
' and partly from text boxes. Each of the three button handlers first asks for a base point, then
' stores later picks in a grid as offsets from that base, rounded to whole drawing units. DG2 and
' DGPhu receive an outline, DG1 receives numbered points, and DG3 receives one midpoint. Each
' handler wraps its work in Try/Finally, so DoHoa and MyCAD.acTrans_close run on every exit,
' including cancellations and swallowed exceptions. The remaining handlers limit numeric boxes to
' typed digits, uppercase one box, and call DoHoa when some inputs change or when the form is
' activated or repainted.
Imports System.IO.File
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports System.Windows.Forms.DataGridView
Imports System.Math
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Partial Public Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three structures have the same layout, two Doubles each, but are distinct types, so a
    ''' value of one cannot be assigned to another without copying its fields.
    ''' </summary>
    Structure DLTOADO
        Public TDX As Double
        Public TDY As Double
    End Structure
    Structure DLTOADO2
        Public TDX As Double
        Public TDY As Double
    End Structure
    Structure Toadothep
        Public X As Double
        Public Y As Double
    End Structure
    
#Region "Chọn điểm"

    ''' <summary>
    ''' Fills DG2 with numbers and DGPhu with the same values as strings, so the two grids stay
    ''' row-for-row parallel. Both begin and end with a (0,0) row for the base point. The loop asks
    ''' for at most 99 more points.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            ' This is set before any prompt, so it changes even when the user cancels at the very
            ' first pick.
            TH_MBMONG.Text = "2"

            Dim BTR As BlockTableRecord = MyCAD.BlockTable_open()
            Dim Toado0 As New Point3d
            Dim Toadogoc As New Point3d
            Dim Toadothu As New Point3d

            Dim i As Integer

            Dim Prs As PromptPointResult
            Dim X0 As Double
            Dim Y0 As Double
            Dim Xthu As Double
            Dim Ythu As Double
            Dim Xphu As Double
            Dim Yphu As Double
            Dim data(3) As Double

            ' Both grids are reset and seeded with the base point's own (0,0) row before the user
            ' is prompted.
            DG2.Rows.Clear()
            DG2.Rows.Add(0, 0)
            DGPhu.Rows.Clear()
            DGPhu.Rows.Add(CStr(0), CStr(0))

            Dim PP1 As New PromptPointOptions(vbLf & "Chọn điểm dưới cùng bên trái của đài")

            ' Cancelling here leaves each grid with only its opening (0,0) row, and the Finally
            ' block still runs.
            Prs = acEd.GetPoint(PP1)
            If Prs.Status <> PromptStatus.OK Then Exit Sub
            Toadogoc = Prs.Value

            If Prs.Status = PromptStatus.Cancel Then Exit Sub

            X0 = Toadogoc.Coordinate(0)
            Y0 = Toadogoc.Coordinate(1)

            ' Z is forced to 0, so the rubber-band base lies in the XY plane whatever elevation
            ' the pick had.
            Toado0 = New Point3d(Toadogoc.Coordinate(0), Toadogoc.Coordinate(1), 0)

            For i = 2 To 100
                Dim PP2 As PromptPointOptions = New PromptPointOptions(vbLf & "Chọn điểm thứ " & i & " của đài")
                PP2.UseBasePoint = True
                PP2.BasePoint = Toado0
                ' Every prompt draws its rubber band from the base point, not from the previous
                ' pick.
                Prs = acEd.GetPoint(PP2)
                ' Any status other than OK leaves the loop, so the closing (0,0) row below is
                ' still added when the outline is ended early, returns to its start or the loop ends.
                If Prs.Status <> PromptStatus.OK Then Exit For
                Toadothu = Prs.Value
                If Prs.Status = PromptStatus.Cancel Then Exit For
                If Prs.Status = PromptStatus.None Then Exit For

                Xthu = Toadothu.Coordinate(0)
                Ythu = Toadothu.Coordinate(1)

                ' Offsets use Math.Round with its default to-even midpoint rule. For example, a
                ' base of (1000.4, 2000) and a pick of (3500.6, 2000.5) give 2500.2, which rounds
                ' to 2500, and 0.5, which rounds to 0.
                Xphu = Math.Round(Xthu - X0, 0)
                Yphu = Math.Round(Ythu - Y0, 0)


                DG2.Rows.Add(Xphu, Yphu)
                DGPhu.Rows.Add(CStr(Xphu), CStr(Yphu))

                ' The outline ends when a pick matches the base after rounding absolute
                ' coordinates. For example, 1000.4 and 999.6 both round to 1000 and count as the
                ' same X. The row for that pick has already been added above.
                If Math.Round(Xthu, 0) = Math.Round(Toadogoc.Coordinate(0), 0) And Math.Round(Ythu, 0) = Math.Round(Toadogoc.Coordinate(1), 0) Then Exit For
            Next

            DG2.Rows.Add(0, 0)
            DGPhu.Rows.Add(CStr(0), CStr(0))

        Catch ex As System.Exception
        Finally
            ' ------------------- Hoa lại ------------------- '
            Call DoHoa()

            ' ------------------- Đóng giao dịch ------------------- '
            MyCAD.acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' Numbers each picked point from 1 in DG1 as (index, dX, dY) relative to the base. Picking the
    ''' first numbered point again ends the list without writing that pick.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            Dim BTR As BlockTableRecord = MyCAD.BlockTable_open()
            Dim Toado0 As New Point3d
            Dim Toadothu As New Point3d

            Dim i As Integer

            Dim Prs As PromptPointResult
            Dim X0_moi As Double
            Dim Y0_moi As Double
            Dim X0 As Double
            Dim Y0 As Double
            Dim Xthu As Double
            Dim Ythu As Double
            Dim Xphu As Double
            Dim Yphu As Double
            Dim data(3) As Double

            DG1.Rows.Clear()

            Dim PP1 As New PromptPointOptions(vbLf & "Chọn điểm dưới cùng bên trái của đài")

            Prs = acEd.GetPoint(PP1)
            If Prs.Status <> PromptStatus.OK Then Exit Sub
            Toadothu = Prs.Value

            If Prs.Status = PromptStatus.Cancel Then Exit Sub

            X0 = Toadothu.Coordinate(0)
            Y0 = Toadothu.Coordinate(1)

            Toado0 = New Point3d(Toadothu.Coordinate(0), Toadothu.Coordinate(1), 0)

            For i = 1 To 100
                Dim PP2 As PromptPointOptions = New PromptPointOptions(vbLf & "Chọn cọc thứ " & i & " của đài")
                PP2.UseBasePoint = True
                PP2.BasePoint = Toado0
                Prs = acEd.GetPoint(PP2)
                ' Any result other than OK leaves the whole Sub, not just the loop. Rows already
                ' written stay in DG1, and the Finally block still runs.
                If Prs.Status <> PromptStatus.OK Then Exit Sub
                Toadothu = Prs.Value
                If Prs.Status = PromptStatus.Cancel Then Exit For
                If Prs.Status = PromptStatus.None Then Exit For

                Xthu = Toadothu.Coordinate(0)
                Ythu = Toadothu.Coordinate(1)

                Xphu = Math.Round(Xthu - X0, 0)
                Yphu = Math.Round(Ythu - Y0, 0)

                ' The first pick's absolute position is kept so the closing pick can be detected.
                ' For example, with a base of (0, 0), a first pick at (400.3, 400.7) is stored as
                ' row (1, 400, 401).
                If i = 1 Then
                    X0_moi = Xthu
                    Y0_moi = Ythu
                Else
                    ' The comparison uses rounded absolute coordinates, so a later pick that
                    ' rounds onto the first point stops the loop before its row is written.
                    If Math.Round(Xthu, 0) = Math.Round(X0_moi, 0) And Math.Round(Ythu, 0) = Math.Round(Y0_moi, 0) Then Exit For
                End If

                ' The loop counter is the row label, so labels run 1, 2, 3 in pick order with no
                ' gaps.
                DG1.Rows.Add(i, Xphu, Yphu)

            Next

        Catch ex As System.Exception
        Finally
            ' ------------------- Hoa lại ------------------- '
            Call DoHoa()

            ' ------------------- Đóng giao dịch ------------------- '
            MyCAD.acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores in DG3 a single row: the midpoint of two picked points, offset from the base and
    ''' rounded. DG3 is cleared first, so repeated runs replace the row rather than add to it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            Dim BTR As BlockTableRecord = MyCAD.BlockTable_open()
            Dim Toado0 As New Point3d
            Dim Toadothu As New Point3d

            Dim Prs As PromptPointResult
            Dim X0 As Double
            Dim Y0 As Double
            Dim data(3) As Double

            Dim X_tim_cot_1 As Double
            Dim Y_tim_cot_1 As Double
            Dim X_tim_cot_2 As Double
            Dim Y_tim_cot_2 As Double

            Dim X_cot As Double
            Dim Y_cot As Double

            DG3.Rows.Clear()


            Dim PP1 As New PromptPointOptions(vbLf & "Chọn điểm dưới cùng bên trái của đài")

            Prs = acEd.GetPoint(PP1)
            If Prs.Status <> PromptStatus.OK Then Exit Sub
            Toadothu = Prs.Value

            If Prs.Status = PromptStatus.Cancel Then Exit Sub

            X0 = Toadothu.Coordinate(0)
            Y0 = Toadothu.Coordinate(1)

            ' This only feeds the rubber-band base of the next two prompts. The stored offsets use
            ' X0 and Y0 instead.
            Toado0 = New Point3d(Toadothu.Coordinate(0), Toadothu.Coordinate(1), 0)

            
            Dim PP2 As PromptPointOptions = New PromptPointOptions(vbLf & "Chọn điểm thứ nhất của cột")
            PP2.UseBasePoint = True
            PP2.BasePoint = Toado0
            Prs = acEd.GetPoint(PP2)
            ' Cancelling at either of the two point prompts exits without adding a row, which
            ' leaves DG3 empty because it was already cleared.
            If Prs.Status <> PromptStatus.OK Then Exit Sub

            Toadothu = Prs.Value
            If Prs.Status = PromptStatus.Cancel Then Exit Sub

            X_tim_cot_1 = Toadothu.Coordinate(0)
            Y_tim_cot_1 = Toadothu.Coordinate(1)


            Dim PP3 As PromptPointOptions = New PromptPointOptions(vbLf & "Chọn điểm thứ hai của cột")
            PP3.UseBasePoint = True
            PP3.BasePoint = Toado0
            Prs = acEd.GetPoint(PP3)
            If Prs.Status <> PromptStatus.OK Then Exit Sub

            Toadothu = Prs.Value
            If Prs.Status = PromptStatus.Cancel Then Exit Sub

            X_tim_cot_2 = Toadothu.Coordinate(0)
            Y_tim_cot_2 = Toadothu.Coordinate(1)

            ' The midpoint is taken in absolute coordinates before the base is subtracted. For
            ' example, a base of (50, 50) with picks at (100, 200) and (500, 600) gives a midpoint
            ' of (300, 400) and a row of (250, 350).
            X_cot = Math.Round((X_tim_cot_1 + X_tim_cot_2) / 2 - X0, 0)
            Y_cot = Math.Round((Y_tim_cot_1 + Y_tim_cot_2) / 2 - Y0, 0)


            DG3.Rows.Add(X_cot, Y_cot)

        Catch ex As System.Exception
        Finally
            ' ------------------- Hoa lại ------------------- '
            Call DoHoa()

            ' ------------------- Đóng giao dịch ------------------- '
            MyCAD.acTrans_close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Digits pass through. Every other character, control characters included, is marked handled
    ''' and discarded, except Backspace (code 8), which the Select re-enables. So '7' and Backspace
    ''' get through while '.' and '-' do not, and typed input stays a non-negative whole number.
    ''' </summary>
    Private Sub TeDkcoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TeDkcoc.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        ' This must follow the If, because Backspace is a control character and the If has already
        ' set Handled to True.
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Redraws on every edit, including each single keystroke and the moment the box becomes empty.
    ''' </summary>
    Private Sub TeDkcoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeDkcoc.TextChanged
        DoHoa()
    End Sub

    ''' <summary>
    ''' Applies the same digit-and-Backspace filter as TeDkcoc_KeyPress. When the round-column box
    ''' is checked, this box is the only column size left visible.
    ''' </summary>
    Private Sub Te_Bcot_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_Bcot.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub Te_Bcot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Te_Bcot.TextChanged
        DoHoa()
    End Sub

    ''' <summary>
    ''' Applies the same filter as TeDkcoc_KeyPress to the box that CheckBox_cottron hides for round
    ''' columns.
    ''' </summary>
    Private Sub Te_Hcot_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_Hcot.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub Te_Hcot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Te_Hcot.TextChanged
        DoHoa()
    End Sub

    ''' <summary>
    ''' Changing the selected item in Combococ redraws immediately, just as the edits to TeDkcoc,
    ''' Te_Bcot and Te_Hcot do.
    ''' </summary>
    Private Sub Combococ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combococ.SelectedIndexChanged
        DoHoa()
    End Sub

    ''' <summary>
    ''' DoHoa also runs when the form is activated and on every Paint, so the preview updates on
    ''' focus changes and repaints as well as on edits.
    ''' </summary>
    Private Sub Frm_mongcoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        DoHoa()
    End Sub

    Private Sub Te_Lneo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_Lneo.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' This handler is empty, as are those for KC1X, KC1Y, KC2X, KC2Y, KCG, KCCT, Te_SL and Te_Hd.
    ''' Editing any of these boxes therefore does not call DoHoa by itself, unlike TeDkcoc, Te_Bcot
    ''' and Te_Hcot.
    ''' </summary>
    Private Sub Te_Lneo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Te_Lneo.TextChanged

    End Sub

    ''' <summary>
    ''' Applies the same digit-and-Backspace filter as TeDkcoc_KeyPress, as do the handlers for
    ''' KC1Y, KC2X, KC2Y, KCG, KCCT, Te_SL and Te_Hd below.
    ''' </summary>
    Private Sub KC1X_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KC1X.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub KC1X_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KC1X.TextChanged

    End Sub

    Private Sub KC1Y_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KC1Y.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub KC1Y_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KC1Y.TextChanged

    End Sub

    Private Sub KC2X_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KC2X.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub KC2X_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KC2X.TextChanged

    End Sub

    Private Sub KC2Y_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KC2Y.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub KC2Y_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KC2Y.TextChanged

    End Sub

    Private Sub KCG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KCG.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub KCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KCG.TextChanged

    End Sub

    Private Sub KCCT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KCCT.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If

        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub KCCT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KCCT.TextChanged

    End Sub

    ''' <summary>
    ''' Runs DoHoa on each repaint of the form, which Windows can request many times, for example
    ''' whenever the form is uncovered or resized.
    ''' </summary>
    Private Sub Frm_mongcoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        DoHoa()
    End Sub

    Private Sub Te_SL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_SL.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub Te_SL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Te_SL.TextChanged

    End Sub

    Private Sub Te_Hd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_Hd.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Select Case Asc(e.KeyChar)
            Case 8
                e.Handled = False
            Case Else
        End Select
    End Sub

    Private Sub Te_Hd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Te_Hd.TextChanged

    End Sub

    Private Sub Te_Tendai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Te_Tendai.KeyPress
        ' Replaces each typed character with its upper-case form under the current culture.
        ' Char.Parse requires the upper-case string to be exactly one character.
        e.KeyChar = Char.Parse(e.KeyChar.ToString.ToUpper)
    End Sub

    ''' <summary>
    ''' When checked, this hides the height box and its label and changes the la_Berongcot text.
    ''' Unchecking restores both. DoHoa then redraws so the preview follows the new state.
    ''' </summary>
    Private Sub CheckBox_cottron_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_cottron.CheckedChanged
        If CheckBox_cottron.Checked = True Then
            la_Berongcot.Text = "Đường kính cột (mm)................"
            La_ChieucaoCot.Visible = False
            Te_Hcot.Visible = False
        Else
            la_Berongcot.Text = "Bề rộng (mm)........................."
            La_ChieucaoCot.Visible = True
            Te_Hcot.Visible = True
        End If
        DoHoa()
    End Sub

End Class
