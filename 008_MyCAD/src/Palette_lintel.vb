' Provides a palette form for entering lintel parameters, plus an AutoCAD command that draws a
' lintel from them. Edits and radio-button changes go through SAVESETTING into My.Settings, and
' those settings are the only data the drawing code reads. Pressing Draw stores the current values
' and sends the BELVATRO-VELANHTO1 command. That command asks for two points, extends the picked
' segment by the two stored overhangs, draws a polyline and a rotated label, and attaches a
' descriptor string to the label's handle. The is_startup flag must stay True while Load fills the
' fields, so the change handlers do not save values that are still being set up.
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Public Class Palette_lintel
    ''' <summary>
    ''' Stays True until Load finishes. Every CheckedChanged and TextChanged handler tests it before
    ''' calling SAVESETTING, so the values Load assigns are not written back as user edits.
    ''' </summary>
    Private is_startup As Boolean = True
    Private Sub Palette_lintel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If this changes RB1's state, it raises RB1's CheckedChanged handler, which sets the
        ' type-1 image, labels and defaults. That handler's save is skipped because is_startup is
        ' still True.
        RB1.Checked = True
        Draw.Focus()

        ' An empty stored value means nothing was saved before, so a default is shown. The
        ' integers 100 and 70 are converted implicitly to the strings "100" and "70" when assigned
        ' to Text.
        If My.Settings.TLBVlintel = "" Then
            TLBV.Text = 100
        Else
            TLBV.Text = My.Settings.TLBVlintel
        End If

        If My.Settings.Bedaylintel = "" Then
            BEDAYLANHTO.Text = 70
        Else
            BEDAYLANHTO.Text = My.Settings.Bedaylintel
        End If

        ' Any change made after this point, including the user's first keystroke, is persisted
        ' immediately by the handlers below.
        is_startup = False
    End Sub
    ''' <summary>
    ''' Runs on any change to RB1's check state, whether it is being checked or unchecked. The
    ''' layout and default values below are applied either way. The saved type comes from whichever
    ''' button is checked at that moment.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1.CheckedChanged

        ' Type 1 shows only a single rebar field, so the second label/field pair and the extra
        ' width/height pair are hidden.
        Me.SH2.Hide()
        Me.L_SH2.Hide()
        Me.L_B1.Hide()
        Me.L_H1.Hide()
        Me.BB1.Hide()
        Me.HH1.Hide()
        Me.Loai3.Image = My.Resources.LT1
        Me.L_SH1.Text = "S.Hiệu 1 + 2"
        Me.L_SHD.Text = "S.Hiệu D"
        Me.SH1.Text = "2d10"
        ' Each of these assignments raises that box's TextChanged handler, which also calls
        ' SAVESETTING once is_startup is False. Switching type can therefore save several times
        ' before this handler's own save.
        Me.BB.Text = 110
        Me.HH.Text = 150
        Me.SH1.Text = "1d10"

        ' If no button is checked, type stays Nothing. SAVESETTING then treats it as "1", because
        ' VB compares Nothing equal to "".
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            ' Argument order must match SAVESETTING's parameters. SHD.Text goes into the sh3 slot
            ' and ends up in Lanhto_SH3.
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub
    ''' <summary>
    ''' Type 2 uses the same hidden fields as type 1, but a different image, a single-rebar label,
    ''' and default width 220 and height 100.
    ''' </summary>
    Private Sub RB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.CheckedChanged
        Me.SH2.Hide()
        Me.L_SH2.Hide()
        Me.L_B1.Hide()
        Me.L_H1.Hide()
        Me.BB1.Hide()
        Me.HH1.Hide()
        Me.Loai3.Image = My.Resources.LT2
        Me.L_SH1.Text = "S.Hiệu 1"
        Me.L_SHD.Text = "S.Hiệu D"
        Me.SH1.Text = "2d10"
        Me.BB.Text = 220
        Me.HH.Text = 100

        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub
    ''' <summary>
    ''' Type 3 shows the second rebar field (SH2), keeps the extra width/height pair hidden, and
    ''' defaults to 220 by 150.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB3.CheckedChanged

        Me.SH2.Show()
        Me.L_SH2.Show()
        Me.L_B1.Hide()
        Me.L_H1.Hide()
        Me.BB1.Hide()
        Me.HH1.Hide()
        Me.Loai3.Image = My.Resources.LT3
        Me.L_SH1.Text = "S.Hiệu 1"
        Me.L_SHD.Text = "S.Hiệu D"
        Me.SH1.Text = "2d10"
        Me.BB.Text = 220
        Me.HH.Text = 150
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub
    ''' <summary>
    ''' Type 4 shows every optional field, including BB1 and HH1, whose values appear in the
    ''' descriptor only for types 4 and 5. The D label becomes "D + C" and the rebar default is
    ''' "4d12".
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB4.CheckedChanged
        Me.SH2.Show()
        Me.L_SH2.Show()
        Me.L_B1.Show()
        Me.L_H1.Show()
        Me.BB1.Show()
        Me.HH1.Show()
        Me.Loai3.Image = My.Resources.LT4
        Me.L_SH1.Text = "S.Hiệu 1"
        Me.L_SHD.Text = "S.Hiệu D + C"
        Me.SH1.Text = "4d12"
        Me.BB.Text = 220
        Me.HH.Text = 100
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub
    ''' <summary>
    ''' Type 5 applies the same visibility, labels and defaults as type 4, differing only in the LT5
    ''' image.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB5.CheckedChanged
        Me.SH2.Show()
        Me.L_SH2.Show()
        Me.L_B1.Show()
        Me.L_H1.Show()
        Me.BB1.Show()
        Me.HH1.Show()
        Me.Loai3.Image = My.Resources.LT5
        Me.L_SH1.Text = "S.Hiệu 1"
        Me.L_SHD.Text = "S.Hiệu D + C"
        Me.SH1.Text = "4d12"
        Me.BB.Text = 220
        Me.HH.Text = 100
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub
    ''' <summary>
    ''' The click path only prepares settings and queues a command; the drawing happens later in
    ''' Velanhto1.
    ''' </summary>
    Private Sub Draw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Draw.Click
        velanhto_3t()
    End Sub
#Region "Hàm bổ xung"

#Region "        GotFocus"
    ''' <summary>
    ''' Each box passes itself to Module_form.ChonDL when it gains focus. The same call is made for
    ''' every numeric and rebar field.
    ''' </summary>
    Private Sub L1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1.GotFocus
        Module_form.ChonDL(L1)
    End Sub
    Private Sub L2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles L2.GotFocus
        Module_form.ChonDL(L2)
    End Sub
    Private Sub BB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BB.GotFocus
        Module_form.ChonDL(BB)
    End Sub
    Private Sub HH_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HH.GotFocus
        Module_form.ChonDL(HH)
    End Sub
    Private Sub BB1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BB1.GotFocus
        Module_form.ChonDL(BB1)
    End Sub
    Private Sub HH1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HH1.GotFocus
        Module_form.ChonDL(HH1)
    End Sub
    ''' <summary>
    ''' Wired to SHD.GotFocus despite its name. The next two handlers are likewise wired to SH1 and
    ''' SH2.
    ''' </summary>
    Private Sub SH1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SHD.GotFocus
        Module_form.ChonDL(SHD)
    End Sub
    Private Sub SH2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SH1.GotFocus
        Module_form.ChonDL(SH1)
    End Sub
    Private Sub SH3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SH2.GotFocus
        Module_form.ChonDL(SH2)
    End Sub
    Private Sub BEDAYLANHTO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEDAYLANHTO.GotFocus
        Module_form.ChonDL(BEDAYLANHTO)
    End Sub
    Private Sub TLBV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TLBV.GotFocus
        Module_form.ChonDL(TLBV)
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Decides whether the form differs from the stored settings, refreshes the thickness and scale
    ''' settings, then sends the drawing command. Settings must be current before SentCommand,
    ''' because the command reads nothing from the form.
    ''' </summary>
    Sub velanhto_3t()
        Dim acBlkTbl As BlockTableRecord

        Dim Checker As Boolean = False
        Dim Lanhto_Type As String
        ' Maps the checked button to "1".."5". With none checked, Lanhto_Type stays Nothing, and
        ' SAVESETTING turns that into "1".
        If RB1.Checked Then
            Lanhto_Type = "1"
        ElseIf RB2.Checked Then
            Lanhto_Type = "2"
        ElseIf RB3.Checked Then
            Lanhto_Type = "3"
        ElseIf RB4.Checked Then
            Lanhto_Type = "4"
        ElseIf RB5.Checked Then
            Lanhto_Type = "5"
        End If

        'PHÂN BIỆT VẼ MỚI HAY VẼ LẠI
        If Lanhto_Type = My.Settings.Lanhto_Type Then
            ' The nested comparisons set Checker to True as soon as any one of the type, L1, L2,
            ' B, H, SH1, SH2, SHD, BB1 or HH1 differs from its stored value. Checker stays False
            ' only when all ten match.
            If L1.Text = My.Settings.Lanhto_L1 Then
                If L2.Text = My.Settings.Lanhto_L2 Then
                    If BB.Text = My.Settings.Lanhto_B Then
                        If HH.Text = My.Settings.Lanhto_H Then
                            If SH1.Text = My.Settings.Lanhto_SH1 Then
                                If SH2.Text = My.Settings.Lanhto_SH2 Then
                                    If SHD.Text = My.Settings.Lanhto_SH3 Then
                                        If BB1.Text = My.Settings.Lanhto_BB Then
                                            If HH1.Text = My.Settings.Lanhto_HH Then
                                                ' An unchanged form skips SAVESETTING and its Save()
                                                ' call. The change handlers have normally saved
                                                ' these values already.
                                                Checker = False
                                            Else : Checker = True
                                            End If
                                        Else : Checker = True
                                        End If
                                    Else : Checker = True
                                    End If
                                Else : Checker = True
                                End If
                            Else : Checker = True
                            End If
                        Else : Checker = True
                        End If
                    Else : Checker = True
                    End If

                Else : Checker = True
                End If

            Else : Checker = True
            End If
        Else : Checker = True
        End If

        'Setting bề dày
        My.Settings.Bedaylintel = BEDAYLANHTO.Text
        ' These two fields are not among those compared above. Assigning them here keeps the
        ' in-memory settings current for the command even when Checker is False, although only
        ' SAVESETTING calls Save().
        My.Settings.TLBVlintel = TLBV.Text


        ' Any difference is written and persisted before the command is sent, so the command sees
        ' the form's current values.
        If Checker = True Then
            SAVESETTING(Lanhto_Type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

        acBlkTbl = BlockTable_open()

        ' The palette does not draw itself; it starts the BELVATRO-VELANHTO1 command. Settings
        ' must be written before this line, because that command reads only My.Settings. vbNewLine
        ' acts as Enter.
        SentCommand("BELVATRO-VELANHTO1" & vbNewLine)

    End Sub

    ''' <summary>
    ''' Writes all twelve form values into My.Settings and persists them with Save(). Every caller
    ''' passes the full form, so each call overwrites every stored lintel field, not only the one
    ''' that changed.
    ''' </summary>
    Function SAVESETTING(ByVal Loai As String, ByVal L1 As String, ByVal L2 As String, ByVal B As String, ByVal H As String, ByVal SH1 As String, ByVal sh2 As String, ByVal sh3 As String, ByVal B1 As String, ByVal h1 As String, ByVal BEDAYLANHTO As String, ByVal TLBV As String)

        ' An empty type, or Nothing, since VB compares it equal to "", is stored as "1". Type "1"
        ' is the first case the drawing code tests.
        If Loai = "" Then Loai = "1"
        My.Settings.Lanhto_Type = Loai
        My.Settings.Lanhto_L1 = L1
        My.Settings.Lanhto_L2 = L2
        My.Settings.Lanhto_B = B
        My.Settings.Lanhto_H = H
        My.Settings.Lanhto_BB = B1
        My.Settings.Lanhto_HH = h1
        My.Settings.Lanhto_SH1 = SH1
        My.Settings.Lanhto_SH2 = sh2
        My.Settings.Lanhto_SH3 = sh3

        ' These two also let velanhto_3t and Load see the thickness and scale values on the next
        ' run.
        My.Settings.TLBVlintel = TLBV
        My.Settings.Bedaylintel = BEDAYLANHTO
        My.Settings.Save()
    End Function


    ''' <summary>
    ''' An alternate drawing routine with the same point-picking and extension geometry as
    ''' Velanhto1. It differs in text height (2.2 times the scale rather than 3), in colours (2, 3
    ''' and 4 for types 1, 2 and everything else) and in how the descriptor is built.
    ''' </summary>
    Sub Velanhto2()
        Dim a, b, c, d, e, f As Double
        Dim j As String
        Dim acBlkTbl As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord
        acBlkTbl = BlockTable_open()

        Dim P1(3) As Double
        Dim P, P2 As Point3d
        Dim pt As PromptPointResult = acEd.GetPoint(New PromptPointOptions(vbLf + "Chọn điểm thứ 1"))

        ' Any status other than OK, including Cancel, returns before any drawing work.
        If (pt.Status <> PromptStatus.OK) Then
            Return
        ElseIf (pt.Status = PromptStatus.Cancel) Then
            Return
        End If
        P = pt.Value

        Dim popts As PromptPointOptions = New PromptPointOptions(vbLf + "Chọn điểm thứ 2")
        popts.UseBasePoint = True
        popts.BasePoint = P
        Dim pt1 As PromptPointResult = acEd.GetPoint(popts)
        P2 = pt1.Value

        If (pt1.Status = PromptStatus.Cancel) Then
            Return
        End If

        Dim X1, X2, X3, X4, Y1, Y2, Y3, Y4, CD, HH1, HH2 As Double

        X1 = P.X
        Y1 = P.Y
        X2 = P2.X
        Y2 = P2.Y
        ' CDbl throws for empty or non-numeric text. These calls sit outside the Try, so such a
        ' value ends the method with an exception.
        HH1 = CDbl(My.Settings.Lanhto_L1)
        HH2 = CDbl(My.Settings.Lanhto_L2)

        ' a and d are the absolute X and Y spans of the picked segment, and CD is its length.
        ' Dividing by CD turns a length into components along the segment's direction.
        a = Math.Abs(X2 - X1)
        d = Math.Abs(Y2 - Y1)
        CD = ((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2) ^ (1 / 2)

        ' Each diagonal quadrant moves point 1 backwards by HH1 and point 2 forwards by HH2 along
        ' the segment. For P=(0,0), P2=(300,400), HH1=100 and HH2=200: CD=500, b=60, e=80, c=120,
        ' f=160. That gives (X3,Y3)=(-60,-80) and (X4,Y4)=(420,560).
        If X1 < X2 And Y1 < Y2 Then
            b = HH1 * a / CD
            e = HH1 * d / CD
            X3 = X1 - b
            Y3 = Y1 - e
            c = HH2 * a / CD
            f = HH2 * d / CD
            X4 = X2 + c
            Y4 = Y2 + f
        ElseIf X1 < X2 And Y1 > Y2 Then
            b = HH1 * a / CD
            e = HH1 * d / CD
            X3 = X1 - b
            Y3 = Y1 + e
            c = HH2 * a / CD
            f = HH2 * d / CD
            X4 = X2 + c
            Y4 = Y2 - f
        ElseIf X1 > X2 And Y1 < Y2 Then
            b = HH1 * a / CD
            e = HH1 * d / CD
            X3 = X1 + b
            Y3 = Y1 - e
            c = HH2 * a / CD
            f = HH2 * d / CD
            X4 = X2 - c
            Y4 = Y2 + f
        ElseIf X1 > X2 And Y1 > Y2 Then
            b = HH1 * a / CD
            e = HH1 * d / CD
            X3 = X1 + b
            Y3 = Y1 + e
            c = HH2 * a / CD
            f = HH2 * d / CD
            X4 = X2 - c
            Y4 = Y2 - f
        ElseIf X1 = X2 And Y1 > Y2 Then
            X3 = X1
            X4 = X2
            Y3 = Y1 + HH1
            Y4 = Y2 - HH2
        ElseIf X1 = X2 And Y1 < Y2 Then
            X3 = X1
            X4 = X2
            Y3 = Y1 - HH1
            Y4 = Y2 + HH2
        ElseIf X1 < X2 And Y1 = Y2 Then
            X3 = X1 - HH1
            X4 = X2 + HH2
            Y3 = Y1
            Y4 = Y2
        ElseIf X1 > X2 And Y1 = Y2 Then
            X3 = X1 + HH1
            X4 = X2 - HH2
            Y3 = Y1
            Y4 = Y2
        End If

        P1(0) = X3
        P1(1) = Y3
        P1(2) = X4
        P1(3) = Y4

        ' The total length is rounded to the nearest 10 using banker's rounding. In the example
        ' above it is 500+100+200=800 → 800. A length of 834.6 gives 83.46 → 83 → 830, and 825
        ' gives 82.5 → 82 → 820.
        Dim l1 As Double = Math.Round((((X4 - X3) ^ 2 + (Y4 - Y3) ^ 2) ^ (1 / 2)) / 10, 0) * 10

        Try
        ' The document is locked because entities are added from code. acTrans_close runs in
        ' Finally, so it is reached even if a step inside throws.
        Using acDoc.LockDocument
            acTrans_open()

            ' Both layers are set before the polyline and text that use them are created.
            SetLayer("BELVATRO-Lintel", 3, True)
            SetLayer("BELVATRO-LintelName", 3, False)

            Dim ptColl As Point2dCollection = New Point2dCollection
            ptColl.Add(New Point2d(X3, Y3))
            ptColl.Add(New Point2d(X4, Y4))
            ' The lintel body is a two-vertex polyline between the extended end points. The stored
            ' thickness string is passed for its width.
            AddPolyLine_Pro(acBlkTbl, ptColl, My.Settings.Bedaylintel, "Lintel", True)


            ' The stored scale string is converted implicitly to Double, so a scale of 100 gives a
            ' text height of 220 here.
            Dim Textheight As Double = 2.2 * My.Settings.TLBVlintel
            Dim name As String = "LT-"

            Dim Lanhto_Type, color As Integer

            ' The descriptor starts with the rounded length and appends fields according to type.
            ' The settings are used as stored strings, while L1 and L2 come from the converted
            ' doubles.
            If My.Settings.Lanhto_Type = "1" Then
                Lanhto_Type = 1
                color = 2
                j = CStr(l1) + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + My.Settings.Lanhto_B + "-H:" + My.Settings.Lanhto_H + "-A:" + My.Settings.Lanhto_SH1 + "-B:" + My.Settings.Lanhto_SH2

            ElseIf My.Settings.Lanhto_Type = "2" Then
                Lanhto_Type = 2
                color = 3
                j = CStr(l1) + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + My.Settings.Lanhto_B + "-H:" + My.Settings.Lanhto_H + "-A:" + My.Settings.Lanhto_SH1 + "-B:" + My.Settings.Lanhto_SH2 + "-C:" + My.Settings.Lanhto_SH3

            Else
                Lanhto_Type = 3
                color = 4
                j = CStr(l1) + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + My.Settings.Lanhto_B + "-H:" + My.Settings.Lanhto_H + "-A:" + My.Settings.Lanhto_SH1 + "-B:" + My.Settings.Lanhto_SH2 + "-C:" + My.Settings.Lanhto_SH3 + "-BRR:" + My.Settings.Lanhto_BB + "-HH:" + My.Settings.Lanhto_HH
            End If

            Dim angle As Double
            ' A vertical segment would divide by zero, so the angle is set to roughly pi/2.
            ' Otherwise Atan returns a value between -pi/2 and pi/2, so the label never reads
            ' upside down.
            If X2 = X1 Then
                angle = 1.570796
            Else
                angle = Math.Atan((Y2 - Y1) / (X2 - X1))
            End If

            Dim T As Autodesk.AutoCAD.DatabaseServices.DBText

            T = AddText(acBlkTbl, New Point3d((X3 + X4) / 2, (Y3 + Y4) / 2, 0), name, Textheight)


            ' Rotation is applied to the label placed at the midpoint of the extended segment, so
            ' the label runs along the lintel.
            T.Rotation = angle
            T.ColorIndex = color
            ' With center and bottom alignment, AutoCAD positions DBText by AlignmentPoint.
            ' Setting it to the same midpoint makes the label's baseline centre sit on the lintel.
            T.VerticalMode = TextVerticalMode.TextBottom
            T.HorizontalMode = TextHorizontalMode.TextCenter
            T.AlignmentPoint = New Point3d((X3 + X4) / 2, (Y3 + Y4) / 2, 0)
            T.Layer = "BELVATRO-LintelName"
            T.WidthFactor = 0.75
            Dim acTextStyleTable As Autodesk.AutoCAD.DatabaseServices.TextStyleTable

            acTextStyleTable = TryCast(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
            ' The text style is looked up by its name "Lintel Name" and assigned to the label.
            Dim TextStyle As ObjectId = MyTextStyle.GetId("Lintel Name")
            T.TextStyle = TextStyle

            ' The label's handle string and the descriptor are passed together to SetXData,
            ' linking the lintel parameters to this text entity.
            Dim handlename As String = T.Handle.ToString

            SetXData(acBlkTbl, handlename, j)
        End Using
        Finally
            acTrans_close()
        End Try
    End Sub

    ''' <summary>
    ''' The command sent by velanhto_3t. It reads every parameter from My.Settings, so it draws the
    ''' same result whether started from the palette or typed directly.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("BELVATRO-VELANHTO1")> _
    Sub Velanhto1()
        Try
            Dim L, L_Tstring As String
            Dim TB, TH, TB1, TH1, BDDayLanhTo, TLBV As String
            Dim angle As Double
            Dim Lanhto_Type As String

            Dim TP, TT1, TT2 As String
            Dim HH1, HH2, CD As Double

            Dim acBlkTbl As Autodesk.AutoCAD.DatabaseServices.BlockTableRecord
            acBlkTbl = BlockTable_open()

            Dim X1, X2, X3, X4, Y1, Y2, Y3, Y4 As Double

            Dim P1(3) As Double

            Dim P, P2 As Point3d

            Dim pt As PromptPointResult = acEd.GetPoint(New PromptPointOptions(vbLf + "Chọn điểm thứ 1"))
            ' A non-OK status on the first point, including Cancel, returns here. The Finally
            ' below still calls acTrans_close.
            If (pt.Status <> PromptStatus.OK) Then
                Return
            End If
            P = pt.Value
            If (pt.Status = PromptStatus.Cancel) Then
                Return
            End If
            Dim popts As PromptPointOptions = New PromptPointOptions(vbLf + "Chọn điểm thứ 2")
            popts.UseBasePoint = True
            popts.BasePoint = P
            Dim pt1 As PromptPointResult = acEd.GetPoint(popts)
            P2 = pt1.Value

            If (pt1.Status = PromptStatus.Cancel) Then
                Return
            End If

            X1 = P.X
            Y1 = P.Y
            X2 = P2.X
            Y2 = P2.Y
            ' Two identical points would make CD zero and leave no branch matching. Returning here
            ' prevents the divisions by CD below.
            If X1 = X2 And Y1 = Y2 Then Return

            ' All values are copied from settings once. Later steps use these locals, except the
            ' type test and text height, which read My.Settings again.
            Lanhto_Type = My.Settings.Lanhto_Type
            TB = My.Settings.Lanhto_B
            TH = My.Settings.Lanhto_H
            TB1 = My.Settings.Lanhto_BB
            TH1 = My.Settings.Lanhto_HH
            TP = My.Settings.Lanhto_SH1
            TT1 = My.Settings.Lanhto_SH2
            TT2 = My.Settings.Lanhto_SH3
            ' A non-numeric L1 or L2 throws here, and the Catch below shows the message through
            ' SentMessage.
            HH1 = CDbl(My.Settings.Lanhto_L1)
            HH2 = CDbl(My.Settings.Lanhto_L2)

            TLBV = My.Settings.TLBVlintel
            BDDayLanhTo = My.Settings.Bedaylintel

            Dim a, b, c, d, e, f As Double
            a = Math.Abs(X2 - X1)
            d = Math.Abs(Y2 - Y1)
            CD = ((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2) ^ (1 / 2)
            ' Same extension as in Velanhto2. For P=(0,0), P2=(300,400), HH1=100 and HH2=200, the
            ' lintel runs from (-60,-80) to (420,560), and L_Tstring becomes "800".
            If X1 < X2 And Y1 < Y2 Then
                b = HH1 * a / CD
                e = HH1 * d / CD
                X3 = X1 - b
                Y3 = Y1 - e
                c = HH2 * a / CD
                f = HH2 * d / CD
                X4 = X2 + c
                Y4 = Y2 + f
            ElseIf X1 < X2 And Y1 > Y2 Then
                b = HH1 * a / CD
                e = HH1 * d / CD
                X3 = X1 - b
                Y3 = Y1 + e
                c = HH2 * a / CD
                f = HH2 * d / CD
                X4 = X2 + c
                Y4 = Y2 - f
            ElseIf X1 > X2 And Y1 < Y2 Then
                b = HH1 * a / CD
                e = HH1 * d / CD
                X3 = X1 + b
                Y3 = Y1 - e
                c = HH2 * a / CD
                f = HH2 * d / CD
                X4 = X2 - c
                Y4 = Y2 + f
            ElseIf X1 > X2 And Y1 > Y2 Then
                b = HH1 * a / CD
                e = HH1 * d / CD
                X3 = X1 + b
                Y3 = Y1 + e
                c = HH2 * a / CD
                f = HH2 * d / CD
                X4 = X2 - c
                Y4 = Y2 - f
            ElseIf X1 = X2 And Y1 > Y2 Then
                X3 = X1
                X4 = X2
                Y3 = Y1 + HH1
                Y4 = Y2 - HH2
            ElseIf X1 = X2 And Y1 < Y2 Then
                X3 = X1
                X4 = X2
                Y3 = Y1 - HH1
                Y4 = Y2 + HH2
            ElseIf X1 < X2 And Y1 = Y2 Then
                X3 = X1 - HH1
                X4 = X2 + HH2
                Y3 = Y1
                Y4 = Y2
            ElseIf X1 > X2 And Y1 = Y2 Then
                X3 = X1 + HH1
                X4 = X2 - HH2
                Y3 = Y1
                Y4 = Y2
            End If
            P1(0) = X3
            P1(1) = Y3
            P1(2) = X4
            P1(3) = Y4

            L_Tstring = CStr(Math.Round(((X4 - X3) ^ 2 + (Y4 - Y3) ^ 2) ^ (1 / 2) / 10, 0) * 10)

            Using acDoc.LockDocument
                acTrans_open()

                SetLayer("BELVATRO-Lintel", 3, True)
                SetLayer("BELVATRO-LintelName", 3, False)
                Dim ptColl As Point2dCollection = New Point2dCollection
                ptColl.Add(New Point2d(X3, Y3))
                ptColl.Add(New Point2d(X4, Y4))
                AddPolyLine_Pro(acBlkTbl, ptColl, BDDayLanhTo, "Lintel", True)

                ' The text height is three times the scale value, so a scale of 100 gives 300.
                Dim Textheight As Double = 3 * My.Settings.TLBVlintel
                Dim name As String = "LT-"

                Dim Type_Ho, color As Integer

                ' The colour index equals the type number, so 1 through 5. A type outside "1".."5"
                ' leaves L as Nothing and color as 0.
                If My.Settings.Lanhto_Type = "1" Then
                    Type_Ho = 1
                    color = 1
                    ' "-A:" takes the SHD value (TT2) and "-B:" takes SH1 (TP). For type 1 with L1
                    ' 100, L2 200, width 110 and height 150, the descriptor reads
                    ' "800-L1:100-L2:200-BR:110-H:150-A:" + SHD + "-B:" + SH1 + "-TYPE:1".
                    L = L_Tstring + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + TB + "-H:" + TH + "-A:" + TT2 + "-B:" + TP + "-TYPE:" + CStr(Type_Ho)
                ElseIf My.Settings.Lanhto_Type = "2" Then
                    Type_Ho = 2
                    color = 2
                    L = L_Tstring + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + TB + "-H:" + TH + "-A:" + TT2 + "-B:" + TP + "-TYPE:" + CStr(Type_Ho)
                ElseIf My.Settings.Lanhto_Type = "3" Then
                    Type_Ho = 3
                    color = 3
                    ' Type 3 adds the SH2 value as "-C:". Types 4 and 5 further add the extra
                    ' width and height as "-BRR:" and "-HH:".
                    L = L_Tstring + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + TB + "-H:" + TH + "-A:" + TT2 + "-B:" + TP + "-C:" + TT1 + "-TYPE:" + CStr(Type_Ho)
                ElseIf My.Settings.Lanhto_Type = "4" Then
                    Type_Ho = 4
                    color = 4
                    L = L_Tstring + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + TB + "-H:" + TH + "-A:" + TT2 + "-B:" + TP + "-C:" + TT1 + "-BRR:" + TB1 + "-HH:" + TH1 + "-TYPE:" + CStr(Type_Ho)
                ElseIf My.Settings.Lanhto_Type = "5" Then
                    Type_Ho = 5
                    color = 5
                    L = L_Tstring + "-L1:" + CStr(HH1) + "-L2:" + CStr(HH2) + "-BR:" + TB + "-H:" + TH + "-A:" + TT2 + "-B:" + TP + "-C:" + TT1 + "-BRR:" + TB1 + "-HH:" + TH1 + "-TYPE:" + CStr(Type_Ho)
                End If

                If X2 = X1 Then
                    angle = 1.570796
                Else
                    angle = Math.Atan((Y2 - Y1) / (X2 - X1))
                End If

                Dim T As Autodesk.AutoCAD.DatabaseServices.DBText
                T = AddText(acBlkTbl, New Point3d((X3 + X4) / 2, (Y3 + Y4) / 2, 0), name, Textheight)


                T.Rotation = angle
                T.ColorIndex = color
                T.VerticalMode = TextVerticalMode.TextBottom
                T.HorizontalMode = TextHorizontalMode.TextCenter
                T.AlignmentPoint = New Point3d((X3 + X4) / 2, (Y3 + Y4) / 2, 0)
                T.Layer = "BELVATRO-LintelName"
                T.WidthFactor = 0.75
                Dim acTextStyleTable As Autodesk.AutoCAD.DatabaseServices.TextStyleTable

                acTextStyleTable = TryCast(acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
                Dim TextStyle As ObjectId = MyTextStyle.GetId("Lintel Name")
                T.TextStyle = TextStyle

                Dim handlename As String = T.Handle.ToString

                ' The descriptor carries "-TYPE:" with the numeric type, unlike the one built in
                ' Velanhto2.
                SetXData(acBlkTbl, handlename, L)
            End Using
        Catch ex As Exception
            ' Any failure inside the Try, including conversion errors, is reported to the user
            ' instead of escaping the command.
            SentMessage(ex.Message)
        Finally
            acTrans_close()
        End Try

    End Sub
    ''' <summary>
    ''' Each TextChanged handler from here down repeats one pattern: once startup is over, it saves
    ''' the whole form so My.Settings always mirrors the boxes.
    ''' </summary>
    Private Sub L1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L1.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub

    ''' <summary>
    ''' Saves the full form when the second overhang changes. That value is later read as HH2, the
    ''' extension beyond the second point.
    ''' </summary>
    Private Sub L2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L2.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub

    ''' <summary>
    ''' Saves the full form when the width changes. That value appears after "-BR:" in the
    ''' descriptor.
    ''' </summary>
    Private Sub BB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BB.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub

    ''' <summary>
    ''' Saves the full form when the height changes. That value appears after "-H:" in the
    ''' descriptor.
    ''' </summary>
    Private Sub HH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HH.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub

    ''' <summary>
    ''' The extra width is saved as Lanhto_BB. It is only written into the descriptor for types 4
    ''' and 5.
    ''' </summary>
    Private Sub BB1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BB1.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub

    ''' <summary>
    ''' The extra height is saved as Lanhto_HH. It is only written into the descriptor for types 4
    ''' and 5.
    ''' </summary>
    Private Sub HH1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HH1.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If
    End Sub

    ''' <summary>
    ''' Also raised by the radio handlers when they reset SH1's default rebar text.
    ''' </summary>
    Private Sub SH1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SH1.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub

    ''' <summary>
    ''' SH2 is saved even while hidden for types 1 and 2, so its last value is still stored.
    ''' </summary>
    Private Sub SH2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SH2.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub

    ''' <summary>
    ''' SHD is stored as Lanhto_SH3 through SAVESETTING's sh3 parameter.
    ''' </summary>
    Private Sub SHD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SHD.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub

    ''' <summary>
    ''' The thickness value saved here is what Velanhto1 passes as the polyline width.
    ''' </summary>
    Private Sub BEDAYLANHTO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEDAYLANHTO.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub

    ''' <summary>
    ''' The scale value saved here sets the label height: three times this value in Velanhto1, and
    ''' 2.2 times in Velanhto2.
    ''' </summary>
    Private Sub TLBV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TLBV.TextChanged
        Dim type As String
        If Not is_startup Then
            If RB1.Checked Then
                type = "1"
            ElseIf RB2.Checked Then
                type = "2"
            ElseIf RB3.Checked Then
                type = "3"
            ElseIf RB4.Checked Then
                type = "4"
            ElseIf RB5.Checked Then
                type = "5"
            End If
            SAVESETTING(type, L1.Text, L2.Text, BB.Text, HH.Text, SH1.Text, SH2.Text, SHD.Text, BB1.Text, HH1.Text, BEDAYLANHTO.Text, TLBV.Text)
        End If

    End Sub
End Class
