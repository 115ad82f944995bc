''' <summary>
''' Lets the user pick one of eight diagram cases, then sets up Form1 for that case. Each PicN click
''' handler copies its own picture into Form1's preview box and writes the digit N into Form1.Type.
''' It then switches Form1's input fields to one of two layouts, clears every result box and closes
''' this form. Odd cases hide L2/TL2 and LP/P and show LQ/q; even cases do the opposite. The
''' handlers share no state; they only touch Form1 through its default instance, so the changes land
''' on that instance.
''' </summary>
Public Class Form_dam

    Private Sub Pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic1.Click
        ' Form1's preview shows the chosen case's picture, so what it displays always matches the
        ' digit written next.
        Form1.PictureBox1.Image = Pic1.Image
        ' The case number is stored as text, one digit per handler, from "1" here to "8" in
        ' Pic8_Click.
        Form1.Type.Text = "1"
        Form1.L2.Visible = False
        Form1.TL2.Visible = False
        Form1.LP.Visible = False
        Form1.P.Visible = False
        ' The label is reset here because an even case renames it to "L1 (m):". Without this,
        ' picking case 2 and then case 1 would leave the wrong label.
        Form1.L1.Text = "L (m):"
        Form1.LQ.Visible = True
        Form1.q.Visible = True

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        ' The results come from the previous case's inputs, so they are blanked rather than left
        ' looking valid for the new layout.
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        ' Closing right after the update means one click applies exactly one case.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Even-case layout: two lengths plus the LP/P pair, with LQ/q hidden.
    ''' </summary>
    Private Sub Pic2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic2.Click
        Form1.PictureBox1.Image = Pic2.Image
        Form1.Type.Text = "2"
        Form1.L2.Visible = True
        Form1.TL2.Visible = True
        ' Both labels are rewritten on every even pick, so the texts hold whatever case came
        ' before.
        Form1.L1.Text = "L1 (m):"
        Form1.L2.Text = "L2 (m):"
        Form1.LP.Visible = True
        Form1.P.Visible = True
        Form1.LQ.Visible = False
        Form1.q.Visible = False

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        ' Every handler, odd or even, ends the same way: the same nine result boxes are cleared,
        ' then the form closes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same layout as case 1; only the picture and the digit "3" differ.
    ''' </summary>
    Private Sub Pic3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic3.Click
        Form1.PictureBox1.Image = Pic3.Image
        Form1.Type.Text = "3"
        Form1.L2.Visible = False
        Form1.TL2.Visible = False
        Form1.LP.Visible = False
        Form1.P.Visible = False
        Form1.L1.Text = "L (m):"
        Form1.LQ.Visible = True
        Form1.q.Visible = True

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        Me.Close()
    End Sub

    ''' <summary>
    ''' Same layout as case 2, with digit "4".
    ''' </summary>
    Private Sub Pic4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic4.Click
        Form1.PictureBox1.Image = Pic4.Image
        Form1.Type.Text = "4"
        Form1.L2.Visible = True
        Form1.TL2.Visible = True
        Form1.L1.Text = "L1 (m):"
        Form1.L2.Text = "L2 (m):"
        Form1.LP.Visible = True
        Form1.P.Visible = True
        Form1.LQ.Visible = False
        Form1.q.Visible = False

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        Me.Close()
    End Sub

    ''' <summary>
    ''' Odd case again, so L2/TL2 and LP/P are hidden and LQ/q shown.
    ''' </summary>
    Private Sub Pic5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic5.Click
        Form1.PictureBox1.Image = Pic5.Image
        Form1.Type.Text = "5"
        Form1.L2.Visible = False
        Form1.TL2.Visible = False
        Form1.LP.Visible = False
        Form1.P.Visible = False
        Form1.L1.Text = "L (m):"
        Form1.LQ.Visible = True
        Form1.q.Visible = True

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        Me.Close()
    End Sub

    ''' <summary>
    ''' Even case with digit "6". A new even case must set all six field properties shown here, or
    ''' it inherits the previous layout.
    ''' </summary>
    Private Sub Pic6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic6.Click
        Form1.PictureBox1.Image = Pic6.Image
        Form1.Type.Text = "6"
        Form1.L2.Visible = True
        Form1.TL2.Visible = True
        Form1.L1.Text = "L1 (m):"
        Form1.L2.Text = "L2 (m):"
        Form1.LP.Visible = True
        Form1.P.Visible = True
        Form1.LQ.Visible = False
        Form1.q.Visible = False

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        Me.Close()
    End Sub

    ''' <summary>
    ''' Odd case with digit "7". A new odd case also needs the L1 label reset to "L (m):".
    ''' </summary>
    Private Sub Pic7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic7.Click
        Form1.PictureBox1.Image = Pic7.Image
        Form1.Type.Text = "7"
        Form1.L2.Visible = False
        Form1.TL2.Visible = False
        Form1.LP.Visible = False
        Form1.P.Visible = False
        Form1.L1.Text = "L (m):"
        Form1.LQ.Visible = True
        Form1.q.Visible = True

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        Me.Close()
    End Sub

    ''' <summary>
    ''' Last case, digit "8". Adding a ninth picture means a new handler that repeats this whole
    ''' block with its own digit.
    ''' </summary>
    Private Sub Pic8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic8.Click
        Form1.PictureBox1.Image = Pic8.Image
        Form1.Type.Text = "8"
        Form1.L2.Visible = True
        Form1.TL2.Visible = True
        Form1.L1.Text = "L1 (m):"
        Form1.L2.Text = "L2 (m):"
        Form1.LP.Visible = True
        Form1.P.Visible = True
        Form1.LQ.Visible = False
        Form1.q.Visible = False

        'Xóa các kết quả cũ
        Form1.Mam.Text = ""
        Form1.Md.Text = ""
        Form1.h0.Text = ""
        Form1.coxi.Text = ""
        Form1.coxi1.Text = ""
        Form1.am.Text = ""
        Form1.am1.Text = ""
        Form1.Dientich.Text = ""
        Form1.dientich1.Text = ""

        ' Closing leaves Form1 holding the new image, digit and layout, with empty results until
        ' the next calculation.
        Me.Close()
    End Sub
End Class
