''' <summary>
''' Computes beam bending moments and the required reinforcement area from values typed into text
''' boxes, with Option Strict off so that text is converted to numbers implicitly. Grade combo boxes
''' fill the Rb/RS and TNRB/TNRS boxes. Button1_Click picks a load case from Type.Text, writes the
''' support moment to Mam and the span moment to Md, and then calls Tinhtoan, which reads those
''' boxes to size steel for each sign. Button3_Click repeats the same sizing with its own
''' TN-prefixed inputs and a single moment TNM. Any value that is not numeric throws, and the
''' handlers catch it and show a message box.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Maps each concrete grade name to the value Tinhtoan later reads from Rb; a grade name not
    ''' listed leaves Rb unchanged.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Betong.SelectedIndexChanged
        Select Case Betong.Text
            Case "B15"
                Rb.Text = 8.5
            Case "B20"
                Rb.Text = 11.5
            Case "B22.5"
                Rb.Text = 13
            Case "B25"
                Rb.Text = 14.5
            Case "B30"
                Rb.Text = 17
            Case "B35"
                Rb.Text = 19.5
            Case "B40"
                Rb.Text = 22
            Case "B45"
                Rb.Text = 25
            Case "B50"
                Rb.Text = 27.5
            Case "B55"
                Rb.Text = 30
            Case "B60"
                Rb.Text = 33
        End Select
    End Sub
    ''' <summary>
    ''' Fills RS for the chosen steel grade; Tinhtoan uses RS both in the limit term xi_pt and as
    ''' the divisor for the steel area.
    ''' </summary>
    Private Sub Cotthep_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cotthep.SelectedIndexChanged
        Select Case Cotthep.Text
            Case "A-I"
                RS.Text = 225
            Case "A-II"
                RS.Text = 280
            Case "A-III"
                RS.Text = 365
            Case "A-IV"
                RS.Text = 510
            Case "A-V"
                RS.Text = 680
            Case "A-VI"
                RS.Text = 815
            Case "CB-240"
                RS.Text = 210
            Case "CB-300V"
                RS.Text = 260
            Case "CB-400V"
                RS.Text = 350
            Case "CB-500V"
                RS.Text = 435

        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Form_dam modally, so this form waits until that dialog closes.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim f As New Form_dam
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Tinhtoan has no inputs of its own, so Mam and Md must be written before it is called.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim a As Double
        Dim tong As Double
        Try
            ' A Type.Text that matches no case writes nothing, and Tinhtoan then reuses whatever
            ' Mam and Md already hold.
            Select Case Type.Text
                Case "1"
                    Mam.Text = 0
                    ' Example: q=10 and L=6 give 10*36/8 = 45 in Md.
                    Md.Text = Math.Round((q.Text * L.Text * L.Text) / 8, 3)
                Case "2"
                    ' CDbl forces numeric addition here, because + on two Text strings would join
                    ' them instead of adding.
                    a = CDbl(L.Text) + CDbl(TL2.Text)
                    Mam.Text = 0
                    ' Example: P=10, L=2 and TL2=3 give a=5, so Md = 60/5 = 12.
                    Md.Text = Math.Round((P.Text * L.Text * TL2.Text) / a, 3)
                Case "3"

                    Mam.Text = Math.Round(Math.Abs(q.Text * L.Text * L.Text / 2), 3)
                    ' Example: q=10 and L=6 give Mam=180 and q*L^2/8=45; 45 is not above 180, so
                    ' Md becomes 0.
                    If q.Text * L.Text ^ 2 / 8 > Mam.Text Then
                        Md.Text = Math.Round(q.Text * L.Text ^ 2 / 8 - Mam.Text, 3)
                    Else
                        Md.Text = 0
                    End If
                Case "4"
                    Mam.Text = Math.Round(Math.Abs(P.Text * L.Text), 3)
                    Md.Text = 0
                Case "5"
                    ' Example: q=10 and L=6 give Mam=30 and Md=15.
                    Mam.Text = Math.Round(Math.Abs(q.Text * L.Text ^ 2) / 12, 3)
                    Md.Text = Math.Round(Math.Abs(q.Text * L.Text ^ 2) / 24, 3)
                Case "6"
                    tong = CDbl(L.Text) + CDbl(TL2.Text)
                    ' The branch puts the larger of L and TL2 in the squared factor. Example:
                    ' P=10, L=2 and TL2=3 take the Else branch, so Mam = 10*2*9/25 = 7.2, which is
                    ' left unrounded.
                    If CDbl(L.Text) > CDbl(TL2.Text) Then
                        Mam.Text = P.Text * L.Text ^ 2 * TL2.Text / tong ^ 2
                    Else
                        Mam.Text = P.Text * L.Text * TL2.Text ^ 2 / tong ^ 2
                    End If

                    ' With the same numbers, Md = 2*10*4*9/125 = 5.76.
                    Md.Text = Math.Round((2 * P.Text * L.Text ^ 2 * TL2.Text ^ 2) / tong ^ 3, 3)
                Case "7"
                    Mam.Text = Math.Round(Math.Abs(q.Text * L.Text ^ 2) / 8, 3)
                    ' Example: q=10 and L=4 give Mam=20 and Md = 9*160/128 = 11.25.
                    Md.Text = Math.Round(Math.Abs(9 * q.Text * L.Text ^ 2) / 128, 3)
            End Select
            Tinhtoan()

        Catch ex As Exception
            MsgBox("Chưa nhập đủ thông số đầu vào, vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Soft")
        End Try
    End Sub
    ''' <summary>
    ''' Sizes steel for Md and then for Mam, using the same limit am_pt. Each result is either a
    ''' number, "TTD" when the limit is reached, or "C.Tao" with the floor area when the moment is
    ''' not positive.
    ''' </summary>
    Sub Tinhtoan()
        Try
            Dim xi_pt As Double
            Dim am_pt As Double
            Dim h0 As Double
            ' Example: Rb=11.5 and RS=280 give xi_pt ≈ 0.758/1.2176 ≈ 0.6225, and so am_pt ≈
            ' 0.4288.
            xi_pt = (0.85 - 0.008 * Rb.Text) / (1 + (RS.Text / 400) * (1 - ((0.85 - 0.008 * Rb.Text) / 1.1)))
            am_pt = xi_pt * (1 - (xi_pt / 2))
            h0 = H.Text - a.Text
            ' The local h0 shadows the control of the same name, so Me. is needed to reach the
            ' text box.
            Me.h0.Text = h0
            Rem =========tính toán mô men (+)=========
            If Md.Text > 0 Then
                ' If h0 or B is zero, this divides by zero and the result is not a valid number.
                am1.Text = Math.Round(Md.Text * 10000 / (Rb.Text * h0 * h0 * B.Text), 3)
                ' Comparing the text with a Double converts it back to a number. Because am_pt =
                ' xi(1-xi/2) is never above 0.5, the square root on the next line always gets a
                ' non-negative argument.
                If am1.Text < am_pt Then
                    coxi1.Text = Math.Round((1 + Math.Sqrt(1 - 2 * am1.Text)) / 2, 3)
                    ' The floor 0.001*B*h0 keeps the steel ratio written to HLD at 0.1% or more.
                    dientich1.Text = Math.Round(Math.Max(Md.Text * 10000 / (coxi1.Text * RS.Text * h0), 0.001 * B.Text * h0), 3)
                    HLD.Text = Math.Round((dientich1.Text / (B.Text * h0)) * 100, 2) & "%"
                Else
                    ' When the limit is reached, the outputs are marked "TTD" and no area is
                    ' computed.
                    am1.Text = "TTD"
                    coxi1.Text = "TTD"
                    dientich1.Text = "TTD"
                    HLD.Text = ""
                End If
            Else
                am1.Text = "C.Tao"
                coxi1.Text = "C.Tao"
                ' This floor value is not rounded, unlike the computed areas above it.
                dientich1.Text = 0.001 * B.Text * h0
                HLD.Text = "0.1%"
            End If
            Rem =========tính toán mô men (-)=========
            If Mam.Text > 0 Then
                ' Mirrors the Md branch above, using Mam and writing to the am, coxi, Dientich and
                ' HLam boxes.
                am.Text = Math.Round(Mam.Text * 10000 / (Rb.Text * h0 * h0 * B.Text), 3)
                If am.Text < am_pt Then
                    coxi.Text = Math.Round((1 + Math.Sqrt(1 - 2 * am.Text)) / 2, 3)
                    Dientich.Text = Math.Round(Math.Max(Mam.Text * 10000 / (coxi.Text * RS.Text * h0), 0.001 * B.Text * h0), 3)
                    HLam.Text = Math.Round((Dientich.Text / (B.Text * h0)) * 100, 2) & "%"

                Else
                    am.Text = "TTD"
                    coxi.Text = "TTD"
                    Dientich.Text = "TTD"
                    HLam.Text = ""
                End If
            Else
                am.Text = "C.Tao"
                coxi.Text = "C.Tao"
                Dientich.Text = 0.001 * B.Text * h0
                HLam.Text = "0.1%"
            End If
        Catch ex As Exception
            MsgBox("Chưa nhập đủ thông số đầu vào, vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Soft")
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting SelectedIndex raises the grade handlers, so Rb, RS, TNRB and TNRS already hold
        ' values before any button is pressed.
        Betong.SelectedIndex = 1
        Cotthep.SelectedIndex = 1
        ' Type is hidden, but its Text still selects the load case in Button1_Click.
        Type.Visible = False
        TNBT.SelectedIndex = 1
        TNCT.SelectedIndex = 1
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    ''' <summary>
    ''' Same grade table as Betong, written to TNRB for Button3_Click.
    ''' </summary>
    Private Sub TNBT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNBT.SelectedIndexChanged
        Select Case TNBT.Text
            Case "B15"
                TNRB.Text = 8.5
            Case "B20"
                TNRB.Text = 11.5
            Case "B22.5"
                TNRB.Text = 13
            Case "B25"
                TNRB.Text = 14.5
            Case "B30"
                TNRB.Text = 17
            Case "B35"
                TNRB.Text = 19.5
            Case "B40"
                TNRB.Text = 22
            Case "B45"
                TNRB.Text = 25
            Case "B50"
                TNRB.Text = 27.5
            Case "B55"
                TNRB.Text = 30
            Case "B60"
                TNRB.Text = 33
        End Select
    End Sub

    ''' <summary>
    ''' This steel table differs from Cotthep's: it adds "A-VII", has no "CB-240", and gives
    ''' different values for CB-300V and CB-400V.
    ''' </summary>
    Private Sub TNCT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNCT.SelectedIndexChanged
        Select Case TNCT.Text
            Case "A-I"
                TNRS.Text = 225
            Case "A-II"
                TNRS.Text = 280
            Case "A-III"
                TNRS.Text = 365
            Case "A-IV"
                TNRS.Text = 510
            Case "A-V"
                TNRS.Text = 680
            Case "A-VI"
                TNRS.Text = 815
            Case "A-VII"
                TNRS.Text = 980

            Case "CB-300V"
                TNRS.Text = 280
            Case "CB-400V"
                TNRS.Text = 365
            Case "CB-500V"
                TNRS.Text = 435
        End Select
    End Sub

    ''' <summary>
    ''' Same sizing as Tinhtoan but for a single moment TNM. Here a holds the limit value, not a
    ''' length.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim a As Double
        Dim xi As Double
        Dim c As Double
        Try
            'Tính toán
            xi = (0.85 - 0.008 * TNRB.Text) / (1 + TNRS.Text / 400 * (1 - (0.85 - 0.008 * TNRB.Text) / 1.1))
            a = xi * (1 - xi / 2)
            c = TNH.Text - TNa.Text
            ' This writes to the same h0 box that Tinhtoan fills.
            h0.Text = c
            'Tinh theo mo men duong 
            If TNM.Text > 0 Then
                TNAm.Text = Math.Round(TNM.Text * 10000 / (TNRB.Text * c * c * TNb.Text), 3)
                ' TNAm is converted back from text before it is compared with the limit a.
                If TNAm.Text < a Then
                    TNC.Text = Math.Round((1 + Math.Sqrt(1 - 2 * TNAm.Text)) / 2, 3)
                    TNAS.Text = Math.Round(Math.Max(TNM.Text * 10000 / (TNC.Text * TNRS.Text * c), 0.001 * TNb.Text * c), 3)
                    TNHL.Text = Math.Round((TNAS.Text / (TNb.Text * c)) * 100, 2) & "%"
                Else
                    TNAm.Text = "TTD"
                    TNC.Text = "TTD"
                    TNAS.Text = "TTD"
                    TNHL.Text = ""
                End If
            Else
                TNAm.Text = "C.Tao"
                TNC.Text = "C.Tao"
                ' A moment of zero or less gives only the floor area and the 0.1% ratio.
                TNAS.Text = 0.001 * TNb.Text * c
                TNHL.Text = "0.1%"
            End If
        Catch ex As Exception
            MsgBox("Chưa nhập đủ thông số đầu vào, vui lòng kiểm tra lại !", MsgBoxStyle.Information, "BELVATRO-Soft")
        End Try
    End Sub
End Class
