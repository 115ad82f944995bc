Imports System.Reflection
Imports _3T_QuickCal

''' <summary>
''' xUnit builds a new instance for each test, so each test shows the current default Form1, and
''' Dispose drops it before the next test starts.
''' </summary>
Public Class QuickCalTests
    Implements IDisposable

    ' The main window as the program makes it (Form_dam writes to this default instance), shown
    ' so that Form1_Load fills Rb, RS, TNRB and TNRS and the buttons take PerformClick.
    Private ReadOnly f As Form1 = Global._3T_QuickCal.My.MyProject.Forms.Form1

    Public Sub New()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting a My.Forms default instance to Nothing disposes that form, so the next test's
        ' field read makes a fresh Form1 instead of one that still holds the last test's inputs.
        Global._3T_QuickCal.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ' A click as the mouse gives it (a PictureBox has no PerformClick).
    Private Shared Sub Click(c As Control)
        ' Calling the protected OnClick through reflection raises the control's Click handlers
        ' directly, with no mouse and no PerformClick needed.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Picks scheme n on the chooser as the user does.
    Private Shared Sub Choose(n As Integer)
        ' The Form_dam made here is never shown; Single throws unless exactly one control in it is
        ' named "Pic" & n.
        Click(New Form_dam().Controls.Find("Pic" & n, True).Single())
    End Sub

    ' Runs act, hands the first modal window it opens to reply, and returns that window's
    ' caption (Nothing when none opened).
    Private Shared Function Answer(act As Action, reply As Action(Of Form)) As String
        Dim caption As String = Nothing
        ' A Windows Forms timer ticks only while a message loop runs, and during act that loop is
        ' the one the modal window pumps.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' LastOrDefault takes the most recently opened modal form; until
                               ' one exists, each tick returns and the timer keeps polling.
                               Dim w = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal)
                               If w Is Nothing Then Return
                               ' The timer stops before reply runs, so reply is called once even
                               ' if it takes longer than one interval or opens another window.
                               t.Stop()
                               caption = w.Text
                               reply(w)
                           End Sub
        t.Start()
        act()
        ' If act opened no modal window, no tick found one, and caption is still Nothing when it
        ' is returned.
        t.Dispose()
        Return caption
    End Function

    ' The text of the message box that act shows (Mono's MessageBox keeps it in msgbox_text).
    Private Shared Function Message(act As Action) As String
        Dim text As String = Nothing
        Dim caption = Answer(act, Sub(w)
                                      text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w)
                                      w.Close()
                                  End Sub)
        ' For the missing-input box this gives "BELVATRO-Soft: Chưa nhập đủ…", which is the form
        ' MissingInputGivesTheMessage compares against.
        Return If(caption Is Nothing, Nothing, caption & ": " & text)
    End Function

    <Fact>
    Public Sub TheSchemePickedInTheChooserOfEightTakesButton1sMomentsAndSteel()
        ' Mam is filled beforehand so that the "" asserted after the pick shows that choosing a
        ' scheme clears it.
        f.Mam.Text = "7"
        Dim inside As Integer
        Dim caption = Answer(Sub() Click(f.PictureBox1),
                             Sub(w)
                                 ' Rectangle.Contains(Rectangle) is true only for full
                                 ' containment, so a Pic counts only if its whole screen
                                 ' rectangle, mapped back into the chooser's client coordinates,
                                 ' lies inside that client area.
                                 inside = Enumerable.Range(1, 8).Select(Function(n) w.Controls.Find("Pic" & n, True).Single()).
                                     Count(Function(c) w.ClientRectangle.Contains(w.RectangleToClient(c.RectangleToScreen(c.ClientRectangle))))
                                 Click(CType(w, Form_dam).Pic1)
                             End Sub)
        Assert.Equal("Nhập dầm", caption)
        Assert.Equal(8, inside)
        Assert.Equal("1", f.Type.Text)
        Assert.True(f.q.Visible)
        Assert.False(f.P.Visible)
        Assert.Equal("", f.Mam.Text)
        f.q.Text = "2"
        f.L.Text = "6"
        f.Button1.PerformClick()
        ' Worked case for scheme 1 with q=2 and L=6: Md = 2·6²/8 = 9 and Mam = 0, which is why the
        ' support column shows "C.Tao".
        Assert.Equal({"0", "9", "35"}, {f.Mam.Text, f.Md.Text, f.h0.Text})
        Assert.Equal({"0.29", "0.824", "12.003", "1.56%"}, {f.am1.Text, f.coxi1.Text, f.dientich1.Text, f.HLD.Text})
        Assert.Equal({"C.Tao", "C.Tao", "0.77", "0.1%"}, {f.am.Text, f.coxi.Text, f.Dientich.Text, f.HLam.Text})
    End Sub

    <Fact>
    Public Sub Button3ChecksOneSection()
        f.TabControl1.SelectedTab = f.TabPage2
        f.TNM.Text = "10"
        f.Button3.PerformClick()
        Assert.Equal({"0.323", "0.797", "12.803", "1.66%"}, {f.TNAm.Text, f.TNC.Text, f.TNAS.Text, f.TNHL.Text})
        Assert.Equal("35", f.h0.Text)
    End Sub

    ' Odd schemes take q on one span L, even ones P between L (L1) and TL2 (L2).
    <Theory>
    <InlineData(2, "", "10", "6", "4", "0", "24")>
    <InlineData(3, "2", "", "6", "", "36", "0")>
    <InlineData(4, "", "1", "6", "4", "6", "0")>
    <InlineData(5, "2", "", "6", "", "6", "3")>
    <InlineData(6, "", "10", "6", "4", "14.4", "11.52")>
    <InlineData(6, "", "10", "4", "6", "14.4", "11.52")>
    <InlineData(7, "2", "", "8", "", "16", "9")>
    Public Sub EachSchemeGivesItsMoments(n As Integer, q As String, P As String, L As String, TL2 As String, Mam As String, Md As String)
        Choose(n)
        ' Even schemes must show P and TL2 and hide q; odd schemes must not show that combination.
        Assert.Equal(n Mod 2 = 0, f.P.Visible And f.TL2.Visible And Not f.q.Visible)
        f.q.Text = q
        f.P.Text = P
        f.L.Text = L
        f.TL2.Text = TL2
        f.Button1.PerformClick()
        ' The rows match these values: scheme 2 gives 10·6·4/(6+4) = 24; scheme 7 gives 2·8²/8 =
        ' 16 and 9·2·8²/128 = 9; scheme 6 appears twice with L and TL2 swapped and gets the same
        ' moments.
        Assert.Equal({Mam, Md}, {f.Mam.Text, f.Md.Text})
    End Sub

    <Fact>
    Public Sub MomentPastTheLimitNeedsAnotherSection()
        Choose(4)
        f.P.Text = "10"
        f.L.Text = "6"
        f.Button1.PerformClick()
        ' Scheme 4 with P=10 and L=6 goes past the limit, so the support outputs show "TTD" and
        ' the percentage stays empty.
        Assert.Equal({"TTD", "TTD", "TTD", ""}, {f.am.Text, f.coxi.Text, f.Dientich.Text, f.HLam.Text})
    End Sub

    <Fact>
    Public Sub MaterialTablesGiveRbAndRs()
        ' Each item is selected in turn and the label is read right away, so the result depends on
        ' the selection handlers updating Rb, RS, TNRB and TNRS in the same call.
        Dim table = Function(box As ComboBox, value As Label) String.Join(" ", box.Items.Cast(Of String).Select(Function(s)
                                                                                                                      box.SelectedItem = s
                                                                                                                      Return s & "=" & value.Text
                                                                                                                  End Function))
        Dim concrete = "B15=8.5 B20=11.5 B22.5=13 B25=14.5 B30=17 B35=19.5 B40=22 B45=25 B50=27.5 B55=30 B60=33"
        Assert.Equal(concrete, table(f.Betong, f.Rb))
        Assert.Equal(concrete, table(f.TNBT, f.TNRB))
        Assert.Equal("CB-240=210 CB-300V=260 CB-400V=350 CB-500V=435", table(f.Cotthep, f.RS))
        Assert.Equal("A-I=225 A-II=280 A-III=365 A-IV=510 A-V=680 A-VI=815 A-VII=980 CB-300V=280 CB-400V=365 CB-500V=435", table(f.TNCT, f.TNRS))
    End Sub

    <Fact>
    Public Sub MissingInputGivesTheMessage()
        Const missing = "BELVATRO-Soft: Chưa nhập đủ thông số đầu vào, vui lòng kiểm tra lại !"
        Choose(1)
        f.q.Text = ""
        Assert.Equal(missing, Message(Sub() f.Button1.PerformClick()))
        ' After the refused click, Md stays empty.
        Assert.Equal("", f.Md.Text)
        ' Scheme 8 has no case, so Tinhtoan finds Md empty.
        Choose(8)
        Assert.Equal(missing, Message(Sub() f.Button1.PerformClick()))
        f.TabControl1.SelectedTab = f.TabPage2
        ' On the second tab of this fresh form TNM was never filled, so Button3 gives the same
        ' message.
        Assert.Equal(missing, Message(Sub() f.Button3.PerformClick()))
    End Sub
End Class
