' Collects the sizes of a rectangular section, its cover, its top and bottom bar counts and
' diameters, its outer and optional inner stirrups, and a grid of named rows that each have a
' length and a count, then draws one annotated cross-section per grid row into the active AutoCAD
' drawing. Key and text handlers keep the inputs to digits, copy them into preview labels and
' reject inner-stirrup position strings that do not fit the bar counts. Frm_Giangmong_Load
' restores every field and the grid from My.Settings, and Button1_Click writes them back before
' drawing, so both must use the same setting names and the same $N/$L/$S row format. Drawing fills
' the shared TDT and TDD bar-coordinate arrays first, and the inner stirrups and their leaders
' then read those arrays by position, which is why ViTriDaiHopLe must pass before anything is
' drawn. Button3_Click fills a row's length by measuring between two picked points, and the grid
' handlers evaluate typed expressions and show values in upper case.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Public Class Frm_Giangmong
    ''' <summary>
    ''' Row and column of the cell last changed in DataGridView1; written and read only by
    ''' DataGridView1_CellValueChanged.
    ''' </summary>
    Dim ee As Int32
    Dim cc As Int32
    ''' <summary>
    ''' Keeps the inner-stirrup diameter preview in step with the combo box, so choosing 10 shows
    ''' "D10"; CheckBox1_CheckedChanged builds the same text when the inner stirrup is switched on.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cog_DKT.SelectedIndexChanged

        Me.Teg_DKDAI2.Text = "D" + Me.Cog_DKT.Text
    End Sub

    
    ''' <summary>
    ''' Lets only digits and Backspace through: the first test rejects every non-digit and every
    ''' control character, and the second lets Backspace back in, so "." or "-" or Ctrl+V is dropped
    ''' while "7" and Backspace reach the box. The same pattern guards every numeric box on the
    ''' form.
    ''' </summary>
    Private Sub Teg_KCT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_KCT.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        ' Backspace arrives as character code 8 and is the only control key let back in.
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' A spacing of 150 shows "a150"; Button1_Click reads Teg_KCdai3 directly as the spacing text
    ''' of the inner-stirrup label, so this copy must stay current.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_KCT.TextChanged
        Me.Teg_KCdai3.Text = "a" + Me.Teg_KCT.Text
    End Sub

    ''' <summary>
    ''' Hides instead of closing, so the form instance and its entered values remain until it is
    ''' shown again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Switches the inner-stirrup inputs on or off and picks the preview picture: PictureBox1
    ''' without inner stirrups, otherwise PictureBox2 or PictureBox3.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Me.La_daitrong.Enabled = True
            Me.La_daitrong1.Enabled = True
            Me.Teg_KCT.Enabled = True
            Me.Teg_vitridaitrong.Enabled = True
            Me.Cog_DKT.Enabled = True
            Me.PictureBox1.Visible = False
            Me.Co_Dang.Enabled = True
            ' Each position is one digit, so Len is the number of positions; a single position
            ' shows PictureBox2 and anything else shows PictureBox3.
            If Len(Me.Teg_vitridaitrong.Text) = 1 Then
                Me.PictureBox2.Visible = True
                Me.PictureBox3.Visible = False
            Else
                Me.PictureBox2.Visible = False
                Me.PictureBox3.Visible = True
            End If
            Me.Teg_DKDAI2.Visible = True
            Me.Teg_KCdai3.Visible = True
            Me.Teg_DKDAI2.Text = "D" + Me.Cog_DKT.Text
            Me.Teg_KCdai3.Text = "a" + Me.Teg_KCT.Text
        Else
            Me.La_daitrong.Enabled = False
            Me.La_daitrong1.Enabled = False
            Me.Teg_KCT.Enabled = False
            Me.Teg_vitridaitrong.Enabled = False
            Me.Cog_DKT.Enabled = False
            Me.Teg_DKDAI2.Visible = False
            Me.Teg_KCdai3.Visible = False
            Me.Co_Dang.Enabled = False
            Me.PictureBox1.Visible = True
            Me.PictureBox2.Visible = False
            Me.PictureBox3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter; the width text is converted implicitly in the coordinate
    ''' arithmetic of Button1_Click, and that conversion throws for non-numeric text.
    ''' </summary>
    Private Sub Teg_B_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_B.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same filter for the height, which Button1_Click also uses directly in coordinate arithmetic.
    ''' </summary>
    Private Sub Teg_H_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_H.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the height into the preview label as typed.
    ''' </summary>
    Private Sub Teg_H_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_H.TextChanged
        Me.Teg_H2.Text = Me.Teg_H.Text
    End Sub

    ''' <summary>
    ''' Mirrors the width into the preview label as typed.
    ''' </summary>
    Private Sub Teg_B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_B.TextChanged
        Me.Teg_B2.Text = Me.Teg_B.Text
    End Sub

    ''' <summary>
    ''' Bar counts must stay plain digits because ViTriDaiHopLe converts them with CInt and the
    ''' drawing loops use them as upper bounds.
    ''' </summary>
    Private Sub Teg_SL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_SL1.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the top-layer summary as count, "D" and diameter, so 3 and 16 give "3D16";
    ''' Cog_DK1_SelectedIndexChanged builds the same text, so an edit on either side refreshes it.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_SL1.TextChanged
        Try
            Me.Teg_SH1.Text = Me.Teg_SL1.Text + "D" + Me.Cog_DK1.Text
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Same top-layer summary as TextBox4_TextChanged, refreshed from the diameter side.
    ''' </summary>
    Private Sub Cog_DK1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cog_DK1.SelectedIndexChanged
        Try
            Me.Teg_SH1.Text = Me.Teg_SL1.Text + "D" + Me.Cog_DK1.Text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same filter for the bottom bar count, which sets the size of TDD in Button1_Click.
    ''' </summary>
    Private Sub Teg_SL2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_SL2.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Bottom-layer summary, count then "D" then diameter, shared with
    ''' Cog_DK2_SelectedIndexChanged.
    ''' </summary>
    Private Sub Teg_SL2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_SL2.TextChanged
        Try
            Me.Teg_SH2.Text = Me.Teg_SL2.Text + "D" + Me.Cog_DK2.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same bottom-layer summary, refreshed from the diameter side.
    ''' </summary>
    Private Sub Cog_DK2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cog_DK2.SelectedIndexChanged
        Try
            Me.Teg_SH2.Text = Me.Teg_SL2.Text + "D" + Me.Cog_DK2.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Outer-stirrup diameter preview, so 8 shows "D8".
    ''' </summary>
    Private Sub Cog_DKN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cog_DKN.SelectedIndexChanged
        Me.Teg_DKDAI1.Text = "D" + Me.Cog_DKN.Text
    End Sub

    ''' <summary>
    ''' Same filter for the outer-stirrup spacing.
    ''' </summary>
    Private Sub Teg_KCN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_KCN.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' The "a" plus spacing text goes into Teg_KCdai2, which Button1_Click uses as the third
    ''' attribute of the outer-stirrup label.
    ''' </summary>
    Private Sub Teg_KCN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_KCN.TextChanged
        Me.Teg_KCdai2.Text = "a" + Me.Teg_KCN.Text
    End Sub

    ''' <summary>
    ''' Mirrors the level text; Button1_Click reads Teg_caodo itself for the level symbol.
    ''' </summary>
    Private Sub Teg_caodo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_caodo.TextChanged
        Me.Teg_caotrinh2.Text = Me.Teg_caodo.Text

    End Sub

    ''' <summary>
    ''' Each typed digit is one inner-stirrup position, so allowing only digits keeps Len equal to
    ''' the number of positions and lets Left and Right pick the first and last positions as single
    ''' digits.
    ''' </summary>
    Private Sub Teg_vitridaitrong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_vitridaitrong.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks each edit of the position string against the bar counts and the stirrup shape and
    ''' clears the box at the first rule broken; clearing raises this handler again with empty text,
    ''' which passes the checks when the counts are positive.
    ''' </summary>
    Private Sub Teg_vitridaitrong_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_vitridaitrong.TextChanged
        ' The number of positions must be below both bar counts: with 4 top and 3 bottom bars,
        ' "12" is kept and "123" is cleared. The count text is converted to a number for the
        ' comparison.
        If Len(Me.Teg_vitridaitrong.Text) >= Me.Teg_SL1.Text Or Len(Me.Teg_vitridaitrong.Text) >= Me.Teg_SL2.Text Then
            MsgBox("Vị trí đai phải nhỏ hơn số lượng thép dọc!", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        ' A "[]" stirrup uses only a first and a last bar column, so a third digit is refused.
        If Len(Me.Teg_vitridaitrong.Text) > 2 And Me.Co_Dang.Text = "[]" Then
            MsgBox("Đai vuông chỉ có 2 vị trí đai!", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        ' For "[]", a last digit equal to the top bar count is refused, for example "14" with 4
        ' top bars.
        If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) = Me.Teg_SL1.Text And Me.Co_Dang.Text = "[]" Then
            MsgBox("Vị trí thứ 2 của đai vuông phải bé hơn số lượng thép dọc!", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        ' Positions must ascend; single characters compare in the same order as their digits, so
        ' "31" is cleared and "13" is kept.
        If Microsoft.VisualBasic.Left(Me.Teg_vitridaitrong.Text, 1) > Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) Then
            MsgBox("Vị trí 1 phải nhỏ hơn vị trí 2", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        If Microsoft.VisualBasic.Left(Me.Teg_vitridaitrong.Text, 1) > Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) Then
            MsgBox("Vị trí 1 phải nhỏ hơn vị trí 2", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Restores the saved input only when the width setting is non-empty, because the width is the
    ''' first value Button1_Click saves. Each Text assignment fires the matching TextChanged
    ''' handler, so the preview labels refill as a side effect. The bar counts are restored before
    ''' the position string so that its validation compares against them.
    ''' </summary>
    Private Sub Frm_Giangmong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.GBerong <> "" Then
            Me.Teg_B.Text = My.Settings.GBerong
            Me.Teg_H.Text = My.Settings.Gchieucao
            Me.Teg_caodo.Text = My.Settings.Gcaotrinh
            Me.Teg_SL1.Text = My.Settings.GSl1
            Me.Cog_DK1.Text = My.Settings.GDK1
            Me.Teg_SL2.Text = My.Settings.GSL2
            Me.Cog_DK2.Text = My.Settings.GDK2
            Me.Cog_DKN.Text = My.Settings.GDKDAINGOAI
            Me.Teg_KCN.Text = My.Settings.GKCDAINGOAI
            ' Setting Checked runs CheckBox1_CheckedChanged when the value changes, which enables
            ' or disables the inner-stirrup controls before their values arrive.
            If My.Settings.GDAITRONG = True Then
                Me.CheckBox1.Checked = True
            Else
                Me.CheckBox1.Checked = False
            End If
            Me.Cog_DKT.Text = My.Settings.GDKDAITRONG
            Me.Teg_KCT.Text = My.Settings.GKCDAITRONG
            Me.Teg_vitridaitrong.Text = My.Settings.GVITRIDAITRONG
            Me.Co_Dang.Text = My.Settings.GLOAIDAI
            Me.Teg_abv.Text = My.Settings.GABV
            Me.Teg_Ketren.Text = My.Settings.GDOANBEKET
            Me.Teg_keduoi.Text = My.Settings.GDOANBEKED
            ' Each saved line has the form $N<name>$L<length>$S<count>, as written in
            ' Button1_Click; RemoveEmptyEntries drops the empty piece after the final line break.
            Dim tem As String = My.Settings.DatagridviewG
            Dim temlines() As String = tem.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            Dim X1 As Integer, X2 As Integer, X3 As Integer, X4 As Integer
            Dim temP As String, temL As String, X As String
            Dim Aline As String
            For Each Aline In temlines
                temL = Aline.ToString
                X1 = Len(temL)
                ' InStr is 1-based and returns 0 when a marker is missing, so an empty line or a
                ' line without any one marker is skipped.
                X2 = InStr(temL, "$N")
                X3 = InStr(temL, "$L")
                X4 = InStr(temL, "$S")
                If X1 = 0 Or X2 = 0 Or X3 = 0 Or X4 = 0 Then
                Else
                    ' For "$NG1$L3000$S2" (13 characters): X2=1, X3=5 and X4=11, so the name is
                    ' Mid from 3 for 2 ("G1"), the length is Mid from 7 for 4 ("3000"), and the
                    ' count is the last 13-11-1=1 character ("2").
                    temP = Mid(temL, X2 + 2, X3 - X2 - 2)
                    X = Mid(temL, X3 + 2, X4 - X3 - 2)
                    temL = Microsoft.VisualBasic.Right(temL, X1 - X4 - 1)

                    Me.DataGridView1.Rows.Add(temP, X, temL)
                End If
            Next
        End If
        Me.Button1.Focus()
    End Sub
    ''' <summary>
    ''' A plain 2D point holding one bar centre.
    ''' </summary>
    Structure Toadothep
        Dim X As Double
        Dim Y As Double
    End Structure
    ''' <summary>
    ''' Top-layer bar centres, rebuilt for each section. Index 0 is unused, index 1 is the right-end
    ''' bar, index 2 is the left-end bar, and indexes from 3 up fill in from the left. The bar at
    ''' position p counted from the left is therefore at index p+1, except the last bar, which is at
    ''' index 1.
    ''' </summary>
    Public TDT() As Toadothep
    ''' <summary>
    ''' Bottom-layer bar centres, with the same index layout as TDT but spaced by the bottom count.
    ''' </summary>
    Public TDD() As Toadothep

    ''' <summary>
    ''' Validates, saves all inputs, then draws one section for each data row of the grid, placed
    ''' left to right from a picked point.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim kq As PromptStatus
        ' Refuses to draw a square stirrup with fewer than two positions; Co_Dang's handler only warns
        ' about this.
        If (Len(Me.Teg_vitridaitrong.Text) = 1 Or (Len(Me.Teg_vitridaitrong.Text) = 0 And Me.CheckBox1.Checked)) And Me.Co_Dang.Text = "[]" Then
            MsgBox("Đai vuông phải có 2 vị trí đai!", 64, "BELVATRO-Soft")
        ElseIf Not ViTriDaiHopLe() Then
            MsgBox("Vị trí đai phải nhỏ hơn số lượng thép dọc!", 64, "BELVATRO-Soft")
        Else
            ' Settings are stored in My.Settings before any drawing starts, so they are updated
            ' even when the point pick is then cancelled.
            My.Settings.GBerong = Me.Teg_B.Text
            My.Settings.Gchieucao = Me.Teg_H.Text
            My.Settings.Gcaotrinh = Me.Teg_caodo.Text
            My.Settings.GSl1 = Me.Teg_SL1.Text
            My.Settings.GDK1 = Me.Cog_DK1.Text
            My.Settings.GSL2 = Me.Teg_SL2.Text
            My.Settings.GDK2 = Me.Cog_DK2.Text
            My.Settings.GDKDAINGOAI = Me.Cog_DKN.Text
            My.Settings.GKCDAINGOAI = Me.Teg_KCN.Text
            If Me.CheckBox1.Checked = True Then
                My.Settings.GDAITRONG = True
            Else
                My.Settings.GDAITRONG = False
            End If
            My.Settings.GDKDAITRONG = Me.Cog_DKT.Text
            My.Settings.GKCDAITRONG = Me.Teg_KCT.Text
            My.Settings.GVITRIDAITRONG = Me.Teg_vitridaitrong.Text
            My.Settings.GLOAIDAI = Me.Co_Dang.Text
            My.Settings.GABV = Me.Teg_abv.Text
            My.Settings.GDOANBEKET = Me.Teg_Ketren.Text
            My.Settings.GDOANBEKED = Me.Teg_keduoi.Text

            Dim Dal As String = ""
            Dim i As Integer
            ' Stops one row short of the end because the code treats the last grid row as the
            ' empty entry row; by the same rule, a grid with a single row has nothing to draw.
            For i = 0 To Me.DataGridView1.RowCount - 2
                Dal = Dal & "$N" & Me.DataGridView1.Rows(i).Cells(0).Value & "$L" & Me.DataGridView1.Rows(i).Cells(1).Value & "$S" & Me.DataGridView1.Rows(i).Cells(2).Value & vbCrLf
            Next
            My.Settings.DatagridviewG = Dal

            Dim Dalan As Double = 40
            ' The scale text is converted to Double here; it sizes the annotation blocks and
            ' becomes part of the dimension style name.
            Dim TyleG As Double = Me.Teg_Tle.Text
            Dim howmany As Integer = Me.DataGridView1.Rows.Count
            If howmany = 1 Then
                Exit Sub
            End If
            ' Edits made from the form's button run outside a command, so the document is locked
            ' for the whole drawing pass; acTrans_close is called once, inside the lock, after the
            ' last row.
            Using dlock As DocumentLock = acDoc.LockDocument()
                ' Brings in the named block from the template drawing before anything is inserted.
                MyEntity.LayBlock("C:\BELVATRO-Soft\Template.dwg", "TT-TEMPLATE")
                Dim Toado As Point3d = MyInput.GetPoint3d("Hãy chọn điểm vẽ giằng móng", kq)
                ' A pick at exactly the origin is taken as no pick and ends the command.
                If Toado.X = 0 And Toado.Y = 0 Then Exit Sub
                Dim X As Double = Toado.X
                Dim Y As Double = Toado.Y
                ' Xc and Yc hold the lower-left corner of the current section's pad; X and Y are
                ' working coordinates, reset from them for each row and again before the
                ' dimensions.
                Dim Xc As Double = Toado.X
                Dim Yc As Double = Toado.Y
                Dim Stg As String
                For i = 0 To Me.DataGridView1.Rows.Count - 2
                    X = Xc : Y = Yc
                    ' The upper-cased row name plus "-" becomes the prefix of every tag and label
                    ' key in this section, so "g1" gives "G1-".
                    Stg = UCase(Me.DataGridView1.Rows(i).Cells(0).Value)


                    Dim Dat() As String, dattn As String
                    dattn = Stg + "-"
                    Dim bt As BlockTableRecord
                    bt = BlockTable_open()
                    MyLayer.SetLayer3(La_Hatch, La_Hatch_mau, True)
                    Dim Hatch1 As New Point2dCollection
                    ' Hatched pad under the section, 100 thick and B+200 wide, so it extends 100
                    ' past each side; with B=300 it spans 500 by 100.
                    Hatch1.Add(New Point2d(X, Y))
                    Hatch1.Add(New Point2d(X, Y + 100))
                    Hatch1.Add(New Point2d(X + Me.Teg_B.Text + 200, Y + 100))
                    Hatch1.Add(New Point2d(X + Me.Teg_B.Text + 200, Y))
                    Dim bien As ObjectId = MyEntity.AddPolyLine(bt, Hatch1, True)
                    Dim idsHatch1 As New ObjectIdCollection({bien})
                    MyEntity.AddHatch(bt, idsHatch1, "BT-LOT", 10)
                    MyLayer.SetLayer(La_NetThay, La_NetThay_mau, True)
                    ' The section outline starts on top of the pad and 100 in from its left end,
                    ' which centres it on the pad.
                    X = X + 100
                    Y = Y + 100

                    Dim Hinhchu_nhat As New Point2dCollection
                    Hinhchu_nhat.Add(New Point2d(X, Y))
                    Hinhchu_nhat.Add(New Point2d(X, Y + Me.Teg_H.Text))
                    Hinhchu_nhat.Add(New Point2d(X + Me.Teg_B.Text, Y + Me.Teg_H.Text))
                    Hinhchu_nhat.Add(New Point2d(X + Me.Teg_B.Text, Y))
                    MyEntity.AddPolyLine(bt, Hinhchu_nhat, True)

                    MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                    ' Moves to the outer stirrup. X gets the cover plus 20 because the first
                    ' vertex is the end of a 20 by 20 corner chamfer, so the stirrup's sides end
                    ' up one cover inside the concrete.
                    X = X + Me.Teg_abv.Text + 20
                    Y = Y + Me.Teg_abv.Text


                    Dim Hinhchu_nhatdai As New Point2dCollection
                    ' The eight vertices trace a rectangle of B-2abv by H-2abv with chamfered
                    ' corners. With the section corner at (100,100), B=300, H=500 and abv=30,
                    ' X=150 and Y=130, and the vertices run (150,130), (130,150), (130,550),
                    ' (150,570), (350,570), (370,550), (370,150), (350,130).
                    Hinhchu_nhatdai.Add(New Point2d(X, Y))
                    Hinhchu_nhatdai.Add(New Point2d(X - 20, Y + 20))
                    Hinhchu_nhatdai.Add(New Point2d(X - 20, Y + Me.Teg_H.Text - 20 - 2 * Me.Teg_abv.Text))
                    Hinhchu_nhatdai.Add(New Point2d(X, Y + Me.Teg_H.Text - 2 * Me.Teg_abv.Text))
                    Hinhchu_nhatdai.Add(New Point2d(X + Me.Teg_B.Text - 2 * Me.Teg_abv.Text - 40, Y + Me.Teg_H.Text - 2 * Me.Teg_abv.Text))
                    Hinhchu_nhatdai.Add(New Point2d(X + Me.Teg_B.Text - 2 * Me.Teg_abv.Text - 20, Y + Me.Teg_H.Text - 20 - 2 * Me.Teg_abv.Text))
                    Hinhchu_nhatdai.Add(New Point2d(X + Me.Teg_B.Text - 2 * Me.Teg_abv.Text - 20, Y + 20))
                    Hinhchu_nhatdai.Add(New Point2d(X + Me.Teg_B.Text - 2 * Me.Teg_abv.Text - 40, Y))
                    ' Segments 0, 2, 4 and 6 are the four 20-unit chamfers, and this index list
                    ' passes them to AddPolyLinearcN together with 2 and a closed flag.
                    Dim TaoNet As Integer() = New Integer(3) {0, 2, 4, 6}
                    Dim idDaingoai As ObjectId = MyEntity.AddPolyLinearcN(bt, Hinhchu_nhatdai, TaoNet, 2, True)
                    ' Tags the stirrup with "<name>-DAINGOAI", the same key the outer-stirrup
                    ' label block receives later.
                    MyProperty.SetXDataLINE(bt, idDaingoai, dattn + "DAINGOAI")
                    MyLayer.SetLayer3(La_ThepChu, La_ThepChu_mau, True)
                    ' ReDim to 0 and then Preserve to 1 drops the previous section's bars. In the
                    ' example, TDT(1)=(350,550) and TDT(2)=(150,550), each 20 inside the stirrup's
                    ' top corners.
                    ReDim TDT(0)
                    ReDim Preserve TDT(1)
                    TDT(1).X = X + Me.Teg_B.Text - 2 * Me.Teg_abv.Text - 40
                    TDT(1).Y = Y + Me.Teg_H.Text - 20 - 2 * Me.Teg_abv.Text
                    ReDim Preserve TDT(2)
                    TDT(2).X = X
                    TDT(2).Y = Y + Me.Teg_H.Text - 20 - 2 * Me.Teg_abv.Text
                    ' With more than two bars, the extra bars are spaced evenly between the two
                    ' ends: ends at 150 and 350 with four bars give a step of 200/3 ≈ 66.7, so
                    ' TDT(3)=216.7 and TDT(4)=283.3. With two bars or fewer, only the two end bars
                    ' exist.
                    If Me.Teg_SL1.Text > 2 Then
                        Dim KTthep As Double = (TDT(1).X - TDT(2).X) / (Me.Teg_SL1.Text - 1)
                        Dim j As Double
                        For j = 3 To Me.Teg_SL1.Text
                            ReDim Preserve TDT(j)
                            TDT(j).X = TDT(j - 1).X + KTthep
                            TDT(j).Y = TDT(1).Y
                        Next
                    End If
                    ' Index 0 is skipped; each bar block is scaled by the top diameter value.
                    For n As Integer = 1 To UBound(TDT)
                        Dim Chen1 As Point3d = New Point3d(TDT(n).X, TDT(n).Y, 0)
                        MyEntity.ChenBL(bt, False, Dat, Chen1, "BELVATRO-Thepchu", CDbl(Cog_DK1.Text), La_ThepChu)
                    Next

                    ' Bottom bars sit 20 above the stirrup's lower edge; in the example,
                    ' TDD(1)=(350,150) and TDD(2)=(150,150).
                    ReDim TDD(0)
                    ReDim Preserve TDD(1)
                    TDD(1).X = X + Me.Teg_B.Text - 2 * Me.Teg_abv.Text - 40
                    TDD(1).Y = Y + 20
                    ReDim Preserve TDD(2)
                    TDD(2).X = X
                    TDD(2).Y = Y + 20
                    If Me.Teg_SL2.Text > 2 Then
                        Dim KTthep As Double = (TDD(1).X - TDD(2).X) / (Me.Teg_SL2.Text - 1)
                        Dim j As Double
                        For j = 3 To Me.Teg_SL2.Text
                            ReDim Preserve TDD(j)
                            TDD(j).X = TDD(j - 1).X + KTthep
                            TDD(j).Y = TDD(1).Y
                        Next
                    End If

                    For n As Integer = 1 To UBound(TDD)
                        Dim Chen2 As Point3d = New Point3d(TDD(n).X, TDD(n).Y, 0)
                        MyEntity.ChenBL(bt, False, Dat, Chen2, "BELVATRO-Thepchu", CDbl(Cog_DK2.Text), La_ThepChu)
                    Next
                    MyLayer.SetLayer3(La_ThepDai, La_ThepDai_mau, True)
                    If Me.CheckBox1.Checked = True Then
                        If Co_Dang.Text = "C" Then
                            Dim k, DauDai As Integer
                            Dim dtk, ctk As Double

                            ' One C stirrup for each position: the first digit p selects index
                            ' p+1, and a second digit does the same unless it equals the top
                            ' count, which selects index 1, the right-end bar.
                            For k = 1 To Len(Me.Teg_vitridaitrong.Text)
                                If k = 1 Then
                                    DauDai = CInt(Microsoft.VisualBasic.Left(Me.Teg_vitridaitrong.Text, 1)) + 1
                                ElseIf k = 2 And k = Len(Me.Teg_vitridaitrong.Text) Then
                                    If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) = Me.Teg_SL1.Text Then
                                        DauDai = 1
                                    Else
                                        DauDai = CInt(Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1)) + 1
                                    End If
                                End If

                                ' Each C is an open six-point path around one bar column: it
                                ' starts 50 below the top bar on the left, goes up, crosses 40
                                ' over the top bar, goes down to the bottom bar, crosses 40 back
                                ' and rises 50. For TDT(3).X=216.7 it spans x from 196.7 to 236.7.
                                dtk = TDT(DauDai).X - 20
                                ctk = TDT(DauDai).Y - 50

                                Dim Xyt As Point2dCollection = New Point2dCollection
                                Xyt.Add(New Point2d(dtk, ctk))
                                dtk = dtk : ctk = ctk + 50
                                Xyt.Add(New Point2d(dtk, ctk))
                                dtk = dtk + 40 : ctk = ctk
                                Xyt.Add(New Point2d(dtk, ctk))
                                dtk = dtk : ctk = TDD(DauDai).Y
                                Xyt.Add(New Point2d(dtk, ctk))
                                dtk = dtk - 40 : ctk = TDD(DauDai).Y
                                Xyt.Add(New Point2d(dtk, ctk))
                                dtk = dtk : ctk = TDD(DauDai).Y + 50
                                Xyt.Add(New Point2d(dtk, ctk))
                                ' Segments 1 and 3 are the two 40-unit crossings over the top and
                                ' bottom bars.
                                Dim TN As Integer() = New Integer(1) {1, 3} 'thu tu net
                                Dim iddai As ObjectId = MyEntity.AddPolyLinearcN(bt, Xyt, TN, 3, False)
                                ' The tag is the name prefix, the position number and "DAIC", for
                                ' example "G1-2DAIC"; the inner-stirrup label later selects one of
                                ' these keys.
                                Dim temdai As String = dattn & k & "DAIC"
                                MyProperty.SetXDataLINE(bt, iddai, temdai)
                            Next
                        Else
                            Dim DauDai1, DauDai2 As Integer
                            Dim dtk, ctk As Double
                            ' The square stirrup spans two bar columns: DauDai1 comes from the
                            ' first digit and DauDai2 from the last, with the same rule that a
                            ' last digit equal to the top count means index 1.
                            DauDai1 = CInt(Microsoft.VisualBasic.Left(Me.Teg_vitridaitrong.Text, 1)) + 1
                            If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) = Me.Teg_SL1.Text Then
                                DauDai2 = 1
                            Else
                                DauDai2 = CInt(Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1)) + 1
                            End If
                            Dim Xyt As Point2dCollection = New Point2dCollection
                            ' The eight vertices run from below the left bottom bar, up the left
                            ' column, across the top and down the right column, with each corner
                            ' chamfered by 20 as in the outer stirrup, so segments 0, 2, 4 and 6
                            ' are again the chamfers.
                            dtk = TDD(DauDai1).X
                            ctk = TDD(DauDai1).Y - 20
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDD(DauDai1).X - 20
                            ctk = TDD(DauDai1).Y
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDT(DauDai1).X - 20
                            ctk = TDT(DauDai1).Y
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDT(DauDai1).X
                            ctk = TDT(DauDai1).Y + 20
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDT(DauDai2).X
                            ctk = TDT(DauDai2).Y + 20
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDT(DauDai2).X + 20
                            ctk = TDT(DauDai2).Y
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDD(DauDai2).X + 20
                            ctk = TDD(DauDai2).Y
                            Xyt.Add(New Point2d(dtk, ctk))
                            dtk = TDD(DauDai2).X
                            ctk = TDD(DauDai2).Y - 20
                            Xyt.Add(New Point2d(dtk, ctk))
                            Dim TaoNet2 As Integer() = New Integer(3) {0, 2, 4, 6}
                            ' sodai is the position count minus 2, so the usual two positions give
                            ' the tag "G1-0DAIU".
                            Dim sodai As Double = Len(Me.Teg_vitridaitrong.Text) - 2
                            Dim iddai As ObjectId = MyEntity.AddPolyLinearcN(bt, Xyt, TaoNet2, 2, True)
                            Dim temdai As String = dattn & sodai & "DAIU"
                            MyProperty.SetXDataLINE(bt, iddai, temdai)
                        End If

                    End If
                    ' The top bar label is placed right of and above the section at (Xc+B+300,
                    ' Yc+H+200); its second attribute reads like "4%%c16", where %%c is the
                    ' AutoCAD code for the diameter symbol.
                    Dim Xtg1 As Double = Xc + Me.Teg_B.Text + 300
                    Dim Ytg1 As Double = Yc + Me.Teg_H.Text + 200
                    Dim Tgi() As String = {"1", Me.Teg_SL1.Text + "%%c" + Me.Cog_DK1.Text, Nothing}
                    Dim Tgi1 As Point3d = New Point3d(Xtg1, Ytg1, 0)
                    Dim Duongdan3 As String
                    ' The shape number is "1" when the top bend length is empty or 0 and "2"
                    ' otherwise; both the bend length and the shape go into the key, so a bend of
                    ' 300 gives "G1-TOP-BEKE300-SHAPE2".
                    If Me.Teg_Ketren.Text = "" Or Me.Teg_Ketren.Text = "0" Then
                        Duongdan3 = 1
                    Else
                        Duongdan3 = 2
                    End If
                    MyEntity.ChenBLha(bt, True, Tgi, Tgi1, "BELVATRO-KHT", TyleG, dattn + "TOP-BEKE" + Me.Teg_Ketren.Text + "-SHAPE" + Duongdan3)
                    Dim Xtg1b As Double = Xc + Me.Teg_B.Text + 300
                    ' The bottom bar label is placed 100 below the pad, at the height where the
                    ' bottom leader ends.
                    Dim Ytg1b As Double = Yc - 100
                    Dim Tgib() As String = {"2", Me.Teg_SL2.Text + "%%c" + Me.Cog_DK2.Text, Nothing}
                    Dim Tgi1b As Point3d = New Point3d(Xtg1b, Ytg1b, 0)
                    Dim Duongdanb3 As String
                    If Me.Teg_keduoi.Text = "" Or Me.Teg_keduoi.Text = "0" Then
                        Duongdanb3 = 1
                    Else
                        Duongdanb3 = 2
                    End If
                    MyEntity.ChenBLha(bt, True, Tgib, Tgi1b, "BELVATRO-KHT", TyleG, dattn + "BOT-BEKE" + Me.Teg_keduoi.Text + "-SHAPE" + Duongdanb3)
                    Dim Xtg As Double = Xc + Me.Teg_B.Text + 300
                    Dim Ytg As Double
                    ' The outer-stirrup label sits 50 above mid-height for sections up to 400 tall
                    ' and 100 above otherwise; H=500 with Yc=0 gives 100+250+100=450, the same
                    ' height as the leader drawn from the stirrup's right side.
                    If Me.Teg_H.Text <= 400 Then
                        Ytg = Yc + 100 + Me.Teg_H.Text / 2 + 50
                    Else
                        Ytg = Yc + 100 + Me.Teg_H.Text / 2 + 100
                    End If

                    ' The third attribute is the "a" plus spacing text that Teg_KCN_TextChanged
                    ' keeps in Teg_KCdai2.
                    Dim Dt() As String = {"D1", "%%c" + Me.Cog_DKN.Text, Me.Teg_KCdai2.Text}
                    Dim Tgia As Point3d = New Point3d(Xtg, Ytg, 0)
                    MyEntity.ChenBLha(bt, True, Dt, Tgia, "BELVATRO-KHT", TyleG, dattn + "DAINGOAI")
                    If Me.CheckBox1.Checked = True Then
                        Dim Xtg5 As Double = Xc + Me.Teg_B.Text + 300
                        ' The inner-stirrup label sits 100 below mid-height, at the height of the
                        ' inner-stirrup leaders.
                        Dim Ytg5 As Double = Yc + 100 + Me.Teg_H.Text / 2 - 100
                        Dim Dtl() As String = {"D2", "%%c" + Me.Cog_DKT.Text, Me.Teg_KCdai3.Text}
                        Dim prdai As String
                        Dim Tgia5 As Point3d = New Point3d(Xtg5, Ytg5, 0)
                        ' The key must match a tag written on an inner stirrup: one C position
                        ' points at "1DAIC", two at "2DAIC", and every other case at the square
                        ' stirrup's "DAIU" key.
                        If Me.Co_Dang.Text = "C" And Len(Me.Teg_vitridaitrong.Text) = 1 Then
                            prdai = dattn + "1DAIC"
                        ElseIf Me.Co_Dang.Text = "C" And Len(Me.Teg_vitridaitrong.Text) = 2 Then
                            prdai = dattn + "2DAIC"
                        Else
                            Dim sodai As Double = Len(Me.Teg_vitridaitrong.Text) - 2
                            prdai = dattn & sodai & "DAIU"
                        End If
                        MyEntity.ChenBLha(bt, True, Dtl, Tgia5, "BELVATRO-KHT", TyleG, prdai)
                    End If
                    MyLayer.SetLayer3(La_dim, La_dim_mau, True)
                    ' The dimension style name includes the scale, so a scale of 20 selects "TT
                    ' 1-1-20".
                    MyDimStyle.SetActive("TT 1-1-" + CStr(TyleG))

                    ' Vertical dimensions go 100 left of the pad: the section height from its top
                    ' to the pad top, then the pad thickness chained onto it. Horizontal
                    ' dimensions go 200 below: overhang, width B, overhang.
                    X = Xc : Y = Yc
                    Dim DT1_1 As Point3d = New Point3d(X - 100, Y + Me.Teg_H.Text + 100, 0)
                    Dim DT1_2 As Point3d = New Point3d(X - 100, Y + 100, 0)
                    Dim DT1_3 As Point3d = New Point3d(X - 100, Y, 0)
                    Dim Dt1 As RotatedDimension = MyEntity.AddDimRotated(bt, DT1_1, DT1_2, MyFunction.Ehuong.Trai, 150, Nothing)
                    MyEntity.AddDimRotated(bt, DT1_2, DT1_3, MyFunction.Ehuong.Trai, 80, Dt1)
                    Dim DT2_1 As Point3d = New Point3d(X, Y - 200, 0)
                    Dim DT2_2 As Point3d = New Point3d(X + 100, Y - 200, 0)
                    Dim DT2_3 As Point3d = New Point3d(X + Me.Teg_B.Text + 100, Y - 200, 0)
                    Dim DT2_4 As Point3d = New Point3d(X + Me.Teg_B.Text + 200, Y - 200, 0)
                    Dim Dt2 As RotatedDimension = MyEntity.AddDimRotated(bt, DT2_2, DT2_1, MyFunction.Ehuong.Duoi, 150, Nothing)
                    MyEntity.AddDimRotated(bt, DT2_2, DT2_3, MyFunction.Ehuong.Duoi, 80, Dt2)
                    MyEntity.AddDimRotated(bt, DT2_3, DT2_4, MyFunction.Ehuong.Duoi, 80, Dt2)
                    Dim Tgcaotrinh() As String = {Me.Teg_caodo.Text}
                    ' The level symbol goes at the section's top edge, left of the vertical
                    ' dimensions, and shows the level text.
                    Dim Tgcaotrinh_1 As Point3d = New Point3d(X - 100 - 150 - 40, Y + Me.Teg_H.Text + 100, 0)
                    MyEntity.ChenBL(bt, True, Tgcaotrinh, Tgcaotrinh_1, "TT-Level Symbol-L", TyleG, La_Block)

                    ' This leader starts exactly at TDT(1), the right-end top bar
                    ' (Xc+100+abv+20+B-2abv-40 simplifies to Xc+100+B-abv-20), and runs up and
                    ' right to the top bar label at (Xc+B+300, Yc+H+200).
                    Dim DaiThep1 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text - Me.Teg_abv.Text - 20, Yc + 100 + Me.Teg_H.Text - 20 - Me.Teg_abv.Text, 0)
                    Dim DaiThep11 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text - Me.Teg_abv.Text - 20, Yc + 200 + Me.Teg_H.Text, 0)
                    Dim DaiThep111 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text + 200, Yc + 200 + Me.Teg_H.Text, 0)
                    MyEntity.ChenLeader(bt, DaiThep1, DaiThep11, DaiThep111, "_Origin", 0.04)

                    ' This leader starts at TDD(1), the right-end bottom bar, and runs down to the
                    ' bottom label 100 below the pad.
                    Dim DaiThep2 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text - Me.Teg_abv.Text - 20, Yc + 100 + Me.Teg_abv.Text + 20, 0)
                    Dim DaiThep22 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text - Me.Teg_abv.Text - 20, Yc - 100, 0)
                    Dim DaiThep222 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text + 200, Yc - 100, 0)
                    MyEntity.ChenLeader(bt, DaiThep2, DaiThep22, DaiThep222, "_Origin", 0.04)

                    ' This leader starts on the outer stirrup's right side at x Xc+100+B-abv,
                    ' level with the outer-stirrup label.
                    Dim DaiThep3 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text - Me.Teg_abv.Text, Yc + 100 + Me.Teg_H.Text / 2 + 100, 0)
                    Dim DaiThep33 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text + 100, Yc + 100 + Me.Teg_H.Text / 2 + 100, 0)
                    Dim DaiThep333 As Point3d = New Point3d(Xc + 100 + Me.Teg_B.Text + 200, Yc + 100 + Me.Teg_H.Text / 2 + 100, 0)
                    MyEntity.ChenLeader(bt, DaiThep3, DaiThep33, DaiThep333, "_ARCHTICK", TyleG)
                    ' Inner-stirrup leaders start 20 right of the selected top bar, on the
                    ' stirrup's right leg, and use the same index rule as the stirrup drawing
                    ' above.
                    If CheckBox1.Checked = True Then
                        If Len(Me.Teg_vitridaitrong.Text) = 1 Then
                            Dim tdk3 As Integer = CInt(Me.Teg_vitridaitrong.Text) + 1
                            Dim Ctdai1 As Point3d = New Point3d(TDT(tdk3).X + 20, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                            Dim Ctdai11 As Point3d = New Point3d(TDT(tdk3).X + 20 + 100, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                            Dim Ctdai111 As Point3d = New Point3d(Xc + Me.Teg_B.Text + 300, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                            MyEntity.ChenLeader(bt, Ctdai1, Ctdai11, Ctdai111, "_ARCHTICK", TyleG)
                        End If
                        If Len(Me.Teg_vitridaitrong.Text) = 2 Then
                            If Co_Dang.Text = "C" Then
                                Dim tdk3 As Integer = CInt(Microsoft.VisualBasic.Left(Me.Teg_vitridaitrong.Text, 1)) + 1
                                Dim Ctdai1 As Point3d = New Point3d(TDT(tdk3).X + 20, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                Dim Ctdai11 As Point3d = New Point3d(TDT(tdk3).X + 20 + 100, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                Dim Ctdai111 As Point3d = New Point3d(Xc + Me.Teg_B.Text + 300, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                MyEntity.ChenLeader(bt, Ctdai1, Ctdai11, Ctdai111, "_ARCHTICK", TyleG)
                                Dim tdk4 As Integer
                                If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) = Me.Teg_SL1.Text Then
                                    tdk4 = 1
                                Else
                                    tdk4 = CInt(Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1)) + 1
                                End If

                                Dim Ctdai2 As Point3d = New Point3d(TDT(tdk4).X + 20, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                Dim Ctdai22 As Point3d = New Point3d(TDT(tdk4).X + 20 + 100, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                Dim Ctdai222 As Point3d = New Point3d(Xc + Me.Teg_B.Text + 300, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                MyEntity.ChenLeader(bt, Ctdai2, Ctdai22, Ctdai222, "_ARCHTICK", TyleG)
                            Else
                                Dim tdk4 As Integer
                                If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) = Me.Teg_SL1.Text Then
                                    tdk4 = 1
                                Else
                                    tdk4 = CInt(Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1)) + 1
                                End If
                                Dim Ctdai2 As Point3d = New Point3d(TDT(tdk4).X + 20, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                Dim Ctdai22 As Point3d = New Point3d(TDT(tdk4).X + 20 + 100, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                Dim Ctdai222 As Point3d = New Point3d(Xc + Me.Teg_B.Text + 300, Yc + 100 + Me.Teg_H.Text / 2 - 100, 0)
                                MyEntity.ChenLeader(bt, Ctdai2, Ctdai22, Ctdai222, "_ARCHTICK", TyleG)
                            End If
                        End If
                    End If
                    ' The title is centred over the section, 400 above its top; "%%U" underlines
                    ' the name, and the second line reads like "(L=3000; SL=2)".
                    Dim X00 As Double = Xc + 100 + Me.Teg_B.Text / 2
                    Dim Y00 As Double = Yc + 100 + Me.Teg_H.Text + 400
                    Dim temduoi As String = "%%U" & UCase(Me.DataGridView1.Rows(i).Cells(0).Value)
                    Dim temtren As String = "(L=" & Me.DataGridView1.Rows(i).Cells(1).Value & "; SL=" & Me.DataGridView1.Rows(i).Cells(2).Value & ")"
                    Dim GTG() As String = New String(1) {temduoi, temtren}
                    Dim Tten As Point3d = New Point3d(X00, Y00, 0)
                    MyEntity.ChenBL(bt, True, GTG, Tten, "00.TT-Title", TyleG, La_Block)
                    ' The next section starts B+1300 further right (a 100 margin, the width, a 100
                    ' margin and a 1100 gap), which is 1600 when B=300.
                    Xc = Xc + 100 + Me.Teg_B.Text + 100 + 1100
                    Yc = Yc

                Next
                acEd.WriteMessage(vbLf + "BELVATRO-Pham Van Binh: Thanks for using ^^" & ControlChars.Lf)
                acTrans_close()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' True when each inner stirrup position the drawing reads maps, by the rule used in
    ''' Button1_Click, to a bar that exists in both layers.
    ''' </summary>
    Private Function ViTriDaiHopLe() As Boolean
        Dim s As String = Me.Teg_vitridaitrong.Text
        If Me.CheckBox1.Checked = False Or Len(s) = 0 Then Return True
        ' n is the highest index present in both arrays: each array always holds indexes 1 and 2,
        ' and holds indexes up to its count when the count is above 2. With 4 top and 3 bottom
        ' bars, n=3.
        Dim n As Integer = Math.Min(Math.Max(CInt(Me.Teg_SL1.Text), 2), Math.Max(CInt(Me.Teg_SL2.Text), 2))
        ' The first digit p reads index p+1, so with n=3 only 1 and 2 pass.
        If CInt(Microsoft.VisualBasic.Left(s, 1)) + 1 > n Then Return False
        ' The last digit is checked when there are two positions or the shape is not "C", matching
        ' the drawing code; a digit equal to the top count maps to index 1 and always passes. "13"
        ' with counts 4 and 3 needs index 4, which is above 3, so the result is False.
        If (Len(s) = 2 Or Me.Co_Dang.Text <> "C") And Microsoft.VisualBasic.Right(s, 1) <> Me.Teg_SL1.Text Then
            If CInt(Microsoft.VisualBasic.Right(s, 1)) + 1 > n Then Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the position checks again after a shape change because the rules for "[]" are stricter
    ''' than those for "C"; PictureBox2 previews "C" and PictureBox3 every other shape.
    ''' </summary>
    Private Sub Co_Dang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Co_Dang.SelectedIndexChanged
        If Co_Dang.Text = "C" Then
            Me.PictureBox2.Visible = True
            Me.PictureBox3.Visible = False
        Else
            Me.PictureBox2.Visible = False
            Me.PictureBox3.Visible = True
        End If
        If Len(Me.Teg_vitridaitrong.Text) >= Me.Teg_SL1.Text Or Len(Me.Teg_vitridaitrong.Text) >= Me.Teg_SL2.Text Then
            MsgBox("Số lượng đai phải nhỏ hơn số lượng thép dọc!", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        ' One position with "[]" only warns and keeps the text; Button1_Click refuses to draw in
        ' that state.
        If Len(Me.Teg_vitridaitrong.Text) = 1 And Me.Co_Dang.Text = "[]" Then
            MsgBox("Đai vuông phải có 2 vị trí đai!", 64, "BELVATRO-Soft")
        End If
        If Len(Me.Teg_vitridaitrong.Text) > 2 And Me.Co_Dang.Text = "[]" Then
            MsgBox("Đai vuông chỉ có 2 vị trí đai!", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) = Me.Teg_SL1.Text And Me.Co_Dang.Text = "[]" Then
            MsgBox("Vị trí thứ 2 của đai vuông phải bé hơn số lượng thép dọc!", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
        ' The last digit is compared with the top count text, so "15" with 4 top bars is cleared.
        If Microsoft.VisualBasic.Right(Me.Teg_vitridaitrong.Text, 1) > Me.Teg_SL1.Text Then
            MsgBox("Vị trí phải nhỏ hơn số lượng thép dọc", 64, "BELVATRO-Soft")
            Me.Teg_vitridaitrong.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same filter for the cover, which Button1_Click uses in every bar and stirrup coordinate.
    ''' </summary>
    Private Sub Teg_abv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_abv.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    Private Sub Teg_abv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_abv.TextChanged

    End Sub

    ''' <summary>
    ''' Same filter for the top bend length, which becomes part of the top label key.
    ''' </summary>
    Private Sub Teg_Ketren_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_Ketren.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    Private Sub Teg_Ketren_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Teg_Ketren.TextChanged

    End Sub

    ''' <summary>
    ''' Same filter for the bottom bend length, which becomes part of the bottom label key.
    ''' </summary>
    Private Sub Teg_keduoi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_keduoi.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the current row's length from two picked points and then moves to the next row, so
    ''' lengths can be measured one row after another.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            Dim rowsel As Integer = Me.DataGridView1.CurrentRow.Index
            Dim bt As BlockTableRecord = BlockTable_open()
            Dim pts(3) As Double
            Dim Pointopt1 As New PromptPointOptions(vbLf & "Chọn điểm thứ 1")
            'Get the point
            Dim ppr1 As PromptPointResult = acEd.GetPoint(Pointopt1)
            ' Leaving early still runs the Finally block, which calls acTrans_close after
            ' BlockTable_open.
            If ppr1.Status <> PromptStatus.OK Then Exit Sub
            Dim p1 As Point3d = ppr1.Value
            If ppr1.Status = PromptStatus.Cancel Then Exit Sub

            ' Ask for the second point
            Dim Pointopt2 As New PromptPointOptions(ControlChars.Lf & "Chọn điểm thứ 2")
            ' The second prompt rubber-bands from the first point.
            Pointopt2.UseBasePoint = True
            Pointopt2.BasePoint = p1
            Dim ppr2 As PromptPointResult = acEd.GetPoint(Pointopt2)
            Dim p2 As Point3d = ppr2.Value
            If ppr2.Status = PromptStatus.Cancel Then Exit Sub

            Dim X1 As Double = p1.X
            Dim Y1 As Double = p1.Y
            Dim X2 As Double = p2.X
            Dim Y2 As Double = p2.Y
            ' The distance is rounded to the nearest 10: 2346 becomes 234.6, then 235, then 2350.
            ' Math.Round rounds halves to even, so 2345 becomes 2340.
            Dim lenxy As Double = (((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2) ^ 0.5) / 10
            Dim L As Double = Math.Round(lenxy, 0) * 10
            ' Setting this cell raises CellValueChanged, which stores the Double back as text.
            Me.DataGridView1.Rows(rowsel).Cells(1).Value = L
            Dim previousindex As Integer = 0

            ' Check if the currentrow is not the last one
            If rowsel >= 0 And rowsel < Me.DataGridView1.Rows.Count - 2 Then
                ' Get the index of the currentrow
                Dim indexcurrentrow As Integer = Me.DataGridView1.CurrentRow.Index
                ' Get the index of the nextrow
                Dim indexnextrow As Integer = indexcurrentrow + 1
                ' Wrap around to the first row past the end
                If indexnextrow = Me.DataGridView1.RowCount Then
                    previousindex = Me.DataGridView1.Rows(0).Index
                Else
                    previousindex = Me.DataGridView1.Rows(indexnextrow).Index
                End If
                ' Set the currentcell to the cell(0) of the nextrow
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(previousindex).Cells(0)
                ' Select the nextrow
                Me.DataGridView1.Rows(previousindex).Selected = True
            End If
        Catch ex As Exception

        Finally
            ' Runs on every path, including the early exits and any swallowed exception, such as
            ' when there is no current row.
            acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' Only whole numbers can be typed for the scale, which also becomes part of the dimension
    ''' style name.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teg_Tle.KeyPress
        If Char.IsDigit(e.KeyChar) = False OrElse Char.IsControl(e.KeyChar) = True Then
            e.Handled = True
        End If
        Dim Myasc As Int32 = Asc(e.KeyChar)
        If Myasc = 8 Then
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Treats each edited cell as an expression, so "3000+250" becomes "3250", and text the engine
    ''' cannot evaluate stays as typed.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        ee = e.RowIndex
        cc = e.ColumnIndex
        ' A new engine is created for each edit; nothing is kept between calls.
        Dim eng As New CalcEngine.CalcEngine()
        Try
            Dim result As String = CStr(DataGridView1.Rows(ee).Cells(cc).Value)
            Try
                ' Writing the result back raises this handler again, and the second pass finds the
                ' value already equal and stops. A Double set by Button3_Click is not equal to its
                ' string form, so it is rewritten once as text.
                result = CStr(eng.Evaluate(result))
            Catch ex As Exception

            End Try
            ' Mono raises this event again for an unchanged value too.
            If Not Equals(DataGridView1.Rows(ee).Cells(cc).Value, result) Then DataGridView1.Rows(ee).Cells(cc).Value = result

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Upper-cases only the displayed text and leaves the stored value unchanged, which is why
    ''' Button1_Click applies UCase to names itself.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.Value IsNot Nothing Then
            e.Value = e.Value.ToString().ToUpper()
            e.FormattingApplied = True
        End If

    End Sub


End Class
