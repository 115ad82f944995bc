' Collects input for a foundation drawing and keeps a preview current. Edits to the footing,
' column and spacing boxes, tab changes and several buttons all end in a call to DOhoaMD. Buttons
' 5, 1 and 2 first pass a text box to KhoangcachTB. The draw button first writes every field into
' My.Settings and saves them, and only then calls VEMONGDON3T. The structures and public arrays at
' the end are fields of the form, shared by any code that holds the form.
Imports Microsoft.VisualBasic
Imports System
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Partial Public Class Frm_MongDon
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents CB_Chocot As System.Windows.Forms.ComboBox
    Friend WithEvents TE_CAOTRINHCOCOT As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each time the elevation box gains focus, ChonDL is called with that box as its argument.
    ''' </summary>
    Private Sub TE_CAOTRINHCOCOT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TE_CAOTRINHCOCOT.GotFocus
        ChonDL(TE_CAOTRINHCOCOT)
    End Sub

    ''' <summary>
    ''' KhoangcachTB runs on TB_DAIMONG before DOhoaMD, so the preview is refreshed only after that
    ''' helper has finished with the box. Button1 and Button2 follow the same order with TB_KCX and
    ''' TB_KCY.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        KhoangcachTB(TB_DAIMONG)
        DOhoaMD()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        KhoangcachTB(TB_KCX)
        DOhoaMD()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        KhoangcachTB(TB_KCY)
        DOhoaMD()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The settings are saved before VEMONGDON3T starts, so the current field text is persisted
        ' even when the drawing step throws.
        MD_SaveSeting()
        VEMONGDON3T()
    End Sub
    ''' <summary>
    ''' Copies the Text of each input box and both combo boxes into its matching My.Settings entry,
    ''' then calls Save so the values are kept as user settings beyond this session.
    ''' </summary>
    Public Function MD_SaveSeting() As Boolean
        My.Settings.MD_TENMONG = TB_Tenmong.Text
        My.Settings.MD_SOLUONG = TB_SLMONG.Text
        My.Settings.MD_COTNENNHA = TB_COTNENNHA.Text
        My.Settings.MD_COTGIANG = TB_COTMATGIANG.Text
        My.Settings.MD_COTDAYMONG = TB_COTDAYMONG.Text
        My.Settings.MD_LX = TB_BMONG.Text
        My.Settings.MD_LY = TB_DAIMONG.Text
        My.Settings.MD_H1 = TB_H1.Text
        My.Settings.MD_H2 = TB_H2.Text
        My.Settings.MD_ABV = TB_abv.Text
        My.Settings.MD_BCOT = TB_BCOT.Text
        My.Settings.MD_HCOT = TB_HCOT.Text
        My.Settings.MD_KCX = TB_KCX.Text
        My.Settings.MD_KCY = TB_KCY.Text
        My.Settings.MD_BGIANG = TB_BGIANG.Text
        My.Settings.MD_HGIANG = TB_HGIANG.Text
        My.Settings.MD_DKX = TB_DKX.Text
        My.Settings.MD_DKY = TB_DKY.Text
        My.Settings.MD_KCTX = TB_KCTX.Text
        My.Settings.MD_KCTY = TB_KCTY.Text
        My.Settings.MD_PHUONGCHIULUC = CB_PHUONGCHIULUC.Text
        My.Settings.MD_NOITHEP = CB_Chocot.Text
        My.Settings.Save()
    End Function
    ''' <summary>
    ''' Only the first tab (index 0) triggers a redraw. Choosing any other tab does nothing.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            DOhoaMD()
        Else

        End If
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MsgBox("Đừng bấm vào nút này ^^!", MsgBoxStyle.Information, "Troll tý cho zui!")
    End Sub

    ''' <summary>
    ''' This handler and the five like it below call DOhoaMD on every text change, so intermediate
    ''' entries, such as an emptied box or a half-typed number, reach it as well.
    ''' </summary>
    Private Sub TB_BMONG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_BMONG.TextChanged
        DOhoaMD()
    End Sub

    Private Sub TB_DAIMONG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DAIMONG.TextChanged
        DOhoaMD()
    End Sub

    Private Sub TB_BCOT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_BCOT.TextChanged
        DOhoaMD()
    End Sub

    Private Sub TB_HCOT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_HCOT.TextChanged
        DOhoaMD()
    End Sub

    Private Sub TB_KCX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_KCX.TextChanged
        DOhoaMD()
    End Sub

    Private Sub TB_KCY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_KCY.TextChanged
        DOhoaMD()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        DOhoaMD()
    End Sub

    ''' <summary>
    ''' Replaces each typed character with its upper-case form before the box accepts it, so typed
    ''' mould names appear in capitals.
    ''' </summary>
    Private Sub TB_Tenmong_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB_Tenmong.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

#Region "Define struct"
    ''' <summary>
    ''' Holds one segment as two endpoints in Single precision, while Toadothep holds a single point
    ''' in Double precision.
    ''' </summary>
    Public Structure Dohoa
        Dim X1 As Single
        Dim Y1 As Single
        Dim X2 As Single
        Dim Y2 As Single
    End Structure
    Structure Toadothep
        Dim X As Double
        Dim Y As Double
    End Structure
    Public TDD() As Toadothep
    Public DH1() As Dohoa
    Public DH2() As Dohoa
    ''' <summary>
    ''' Both limits start at 400 and are public, so any code holding the form can change them.
    ''' </summary>
    Public XGmax As Single = 400
    Public YGmax As Single = 400
#End Region
End Class
