' Collects footing dimensions, rebar choices and a grid of footing rows, keeps them in application
' settings between sessions, and starts the drawing. On load the settings fill the controls and
' grid. The draw button writes everything back, saves, then calls one of two drawing routines
' depending on the merge checkbox. The grid travels through a single settings string, one
' marker-delimited line per row, so the save and load code must agree on marker order. A separate
' button measures a length from two points picked in the drawing and writes it into the selected
' row.
Imports System
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.Colors
Imports cadcommand = MyCAD.CADCOMMAND
Imports acad = Autodesk.AutoCAD.ApplicationServices.Application
Imports cadaplication = MyCAD.CADApplication
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_MongBang
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its handle even if disposing the component
        ' container throws.
        Try
            ' When disposing is False (finalizer path) managed components are left alone,
            ' following the standard dispose pattern.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LinkLabel1 As Windows.Forms.LinkLabel
    Friend WithEvents Button2 As Windows.Forms.Button
    Friend WithEvents CHECKB_GOPMONG As Windows.Forms.CheckBox
    Friend WithEvents Button3 As Windows.Forms.Button
    Friend WithEvents Button1 As Windows.Forms.Button
    ''' <summary>
    ''' Rows have five cells read and written by index 0 to 4 in load, save and measure; reordering
    ''' columns changes what each index means.
    ''' </summary>
    Friend WithEvents DataGridView1 As Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents CB_Thepso3 As Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents TB_ChieucaoH2 As Windows.Forms.TextBox
    Friend WithEvents TB_berongb2 As Windows.Forms.TextBox
    Friend WithEvents TB_ChieucaoH1 As Windows.Forms.TextBox
    Friend WithEvents Tb_caotrinh As Windows.Forms.TextBox
    Friend WithEvents TB_berongB1 As Windows.Forms.TextBox
    Friend WithEvents TB_ChieucaoH As Windows.Forms.TextBox
    Friend WithEvents TB_berongB As Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents CB_Thepbosung As Windows.Forms.CheckBox
    Friend WithEvents TB_SLDM1 As Windows.Forms.TextBox
    Friend WithEvents CB_DAIGIA As Windows.Forms.ComboBox
    Friend WithEvents TB_SLDM2 As Windows.Forms.TextBox
    Friend WithEvents CB_DK4 As Windows.Forms.ComboBox
    Friend WithEvents TB_THEPGIA As Windows.Forms.TextBox
    Friend WithEvents CB_DK3 As Windows.Forms.ComboBox
    ''' <summary>
    ''' Despite the prefixes, CB_KCDAID1 is a TextBox and TB_DAID1 a ComboBox; load and save pair
    ''' them with MB_SHD1KC and MB_SHD respectively.
    ''' </summary>
    Friend WithEvents CB_KCDAID1 As Windows.Forms.TextBox
    Friend WithEvents TB_DAID1 As Windows.Forms.ComboBox
    Friend WithEvents TB_KC3 As Windows.Forms.TextBox
    Friend WithEvents CB_THEPGIA As Windows.Forms.ComboBox
    Friend WithEvents TB_KC4 As Windows.Forms.TextBox
    Friend WithEvents CB_DKDM2 As Windows.Forms.ComboBox
    Friend WithEvents TB_KCDAIGIA As Windows.Forms.TextBox
    Friend WithEvents CB_DKDM1 As Windows.Forms.ComboBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents TB_abaove As Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As Windows.Forms.DataGridView
    Friend WithEvents Column6 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As Windows.Forms.GroupBox
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents LinkLabel2 As Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Column1 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As Windows.Forms.Button

    Dim ee, cc As Integer
    ''' <summary>
    ''' A named point: an ID string with X and Y coordinates.
    ''' </summary>
    Structure Toadothep
        Public ID As String
        Public X As Double
        Public Y As Double
    End Structure
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is ReDim'd or assigned.
    ''' </summary>
    Public TDT() As Toadothep

    Public TDD() As Toadothep

    Private Sub Frm_MongBang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On first run the settings are empty and the designer values stay.
        If My.Settings.MB_B <> "" Then
            Tb_caotrinh.Text = My.Settings.MB_Caotrinh
            TB_berongB.Text = My.Settings.MB_B
            TB_berongB1.Text = My.Settings.MB_B1
            TB_berongb2.Text = My.Settings.MB_B2
            TB_ChieucaoH.Text = My.Settings.MB_H
            TB_ChieucaoH1.Text = My.Settings.MB_H1
            TB_ChieucaoH2.Text = My.Settings.MB_H2
            CB_DKDM1.Text = My.Settings.MB_SH1
            TB_SLDM1.Text = My.Settings.MB_SH1SL
            CB_DKDM2.Text = My.Settings.MB_SH2
            TB_SLDM2.Text = My.Settings.MB_SH2SL
            TB_DAID1.Text = My.Settings.MB_SHD
            CB_KCDAID1.Text = My.Settings.MB_SHD1KC
            CB_DK3.Text = My.Settings.MB_SH3
            TB_KC3.Text = My.Settings.MB_SH3KC
            CB_DK4.Text = My.Settings.MB_SH4
            TB_KC4.Text = My.Settings.MB_SH4KC
            CB_THEPGIA.Text = My.Settings.MB_SHG
            TB_THEPGIA.Text = My.Settings.MB_SHGSL
            CB_DAIGIA.Text = My.Settings.MB_SHD2
            TB_KCDAIGIA.Text = My.Settings.MB_SHD2KC
            CB_Thepbosung.Checked = My.Settings.MB_THEPGIA
            CB_Thepso3.Text = My.Settings.MB_UONSH3
            TB_abaove.Text = My.Settings.MB_ABV
            CHECKB_GOPMONG.Checked = My.Settings.MB_GOPMONG
            ' Grid rows are stored one per line as "$N<name>$L<length>$S<count>", as the tie-beam form does, then "$T<L-trái>$P<L-phải>".
            For Each Aline As String In My.Settings.MB_CHUOI.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                ' InStr is 1-based and returns 0 when a marker is missing.
                Dim X2 As Integer = InStr(Aline, "$N"), X3 As Integer = InStr(Aline, "$L"), X4 As Integer = InStr(Aline, "$S"), X5 As Integer = InStr(Aline, "$T"), X6 As Integer = InStr(Aline, "$P")
                ' A line lacking any of the five markers is skipped silently. Markers must appear
                ' in order N, L, S, T, P, or a length goes negative and Mid throws, ending the
                ' load. Example: in "$NM1$L1200..." X2 is 1 and X3 is 5, so the name is Mid(Aline,
                ' 3, 2), "M1". Cells receive strings, not numbers.
                If X2 <> 0 And X3 <> 0 And X4 <> 0 And X5 <> 0 And X6 <> 0 Then DataGridView1.Rows.Add(Mid(Aline, X2 + 2, X3 - X2 - 2), Mid(Aline, X3 + 2, X4 - X3 - 2), Mid(Aline, X4 + 2, X5 - X4 - 2), Mid(Aline, X5 + 2, X6 - X5 - 2), Mid(Aline, X6 + 2))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Saves the inputs, then draws the footings merged into one section or one section per row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Text is stored as typed, with no numeric check; a bad value reaches the drawing routines
        ' unchanged.
        My.Settings.MB_Caotrinh = Tb_caotrinh.Text
        My.Settings.MB_B = TB_berongB.Text
        My.Settings.MB_B1 = TB_berongB1.Text
        My.Settings.MB_B2 = TB_berongb2.Text
        My.Settings.MB_H = TB_ChieucaoH.Text
        My.Settings.MB_H1 = TB_ChieucaoH1.Text
        My.Settings.MB_H2 = TB_ChieucaoH2.Text
        My.Settings.MB_SH1 = CB_DKDM1.Text
        My.Settings.MB_SH1SL = TB_SLDM1.Text
        My.Settings.MB_SH2 = CB_DKDM2.Text
        My.Settings.MB_SH2SL = TB_SLDM2.Text
        My.Settings.MB_SHD = TB_DAID1.Text
        My.Settings.MB_SHD1KC = CB_KCDAID1.Text
        My.Settings.MB_SH3 = CB_DK3.Text
        My.Settings.MB_SH3KC = TB_KC3.Text
        My.Settings.MB_SH4 = CB_DK4.Text
        My.Settings.MB_SH4KC = TB_KC4.Text
        My.Settings.MB_SHG = CB_THEPGIA.Text
        My.Settings.MB_SHGSL = TB_THEPGIA.Text
        My.Settings.MB_SHD2 = CB_DAIGIA.Text
        My.Settings.MB_SHD2KC = TB_KCDAIGIA.Text
        My.Settings.MB_THEPGIA = CB_Thepbosung.Checked
        My.Settings.MB_UONSH3 = CB_Thepso3.Text
        My.Settings.MB_ABV = TB_abaove.Text
        My.Settings.MB_GOPMONG = CHECKB_GOPMONG.Checked
        Dim Dal As String = ""
        ' Stopping one short of RowCount leaves out the grid's trailing new-row placeholder, which
        ' relies on that row being shown. With only the placeholder present the bound is -1, the
        ' loop does not run and an empty string is saved.
        For i As Integer = 0 To DataGridView1.RowCount - 2
            ' An empty cell (Nothing) concatenates as an empty string. Each row ends with vbCrLf,
            ' the separator Load splits on.
            Dal = Dal & "$N" & DataGridView1.Rows(i).Cells(0).Value & "$L" & DataGridView1.Rows(i).Cells(1).Value & "$S" & DataGridView1.Rows(i).Cells(2).Value & "$T" & DataGridView1.Rows(i).Cells(3).Value & "$P" & DataGridView1.Rows(i).Cells(4).Value & vbCrLf
        Next
        My.Settings.MB_CHUOI = Dal
        ' Settings are saved before drawing, so the inputs persist even if the drawing fails.
        My.Settings.Save()
        ' The checkbox picks between one merged section and one section per grid row.
        If CHECKB_GOPMONG.Checked Then
            VEMONGBANGGOP()
        Else
            VEMONGBANGKHONGGOP()
        End If
    End Sub

    ''' <summary>
    ''' Turns the extra bar inputs (G, d2), which the designer leaves off, on with 'Thép bổ sung'.
    ''' </summary>
    Private Sub CB_Thepbosung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Thepbosung.CheckedChanged
        ' Load sets CB_Thepbosung.Checked, which raises this handler when the value changes, so
        ' restored settings also restore the enabled state.
        CB_THEPGIA.Enabled = CB_Thepbosung.Checked
        TB_THEPGIA.Enabled = CB_Thepbosung.Checked
        CB_DAIGIA.Enabled = CB_Thepbosung.Checked
        TB_KCDAIGIA.Enabled = CB_Thepbosung.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' With no current row this throws, and the empty Catch below ends the command without
            ' a message; the same applies to any other error in this handler.
            Dim rowsel As Integer = DataGridView1.CurrentRow.Index
            Dim ppr1 As PromptPointResult = acEd.GetPoint(New PromptPointOptions(vbLf & "Chọn điểm thứ 1"))
            ' Cancelling either pick leaves the grid unchanged.
            If ppr1.Status <> PromptStatus.OK Then Exit Sub
            Dim Pointopt2 As New PromptPointOptions(vbLf & "Chọn điểm thứ 2")
            ' The base point makes the editor show a rubber-band line from the first point while
            ' the second is picked.
            Pointopt2.UseBasePoint = True
            Pointopt2.BasePoint = ppr1.Value
            Dim ppr2 As PromptPointResult = acEd.GetPoint(Pointopt2)
            If ppr2.Status <> PromptStatus.OK Then Exit Sub
            ' Text, as typed: the drawing compares the cells with "".
            DataGridView1.Rows(rowsel).Cells(1).Value = CStr(Math.Round((((ppr2.Value.X - ppr1.Value.X) ^ 2 + (ppr2.Value.Y - ppr1.Value.Y) ^ 2) ^ 0.5) / 10, 0) * 10)
            ' Rows.Count - 2 is the last data row, so the cursor moves down only while a data row
            ' follows and never lands on the placeholder row.
            If rowsel < DataGridView1.Rows.Count - 2 Then DataGridView1.CurrentCell = DataGridView1.Rows(rowsel + 1).Cells(0)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Only shows a message box; it changes no settings and draws nothing.
        MsgBox("Đừng bấm vào nút này ^^!", MsgBoxStyle.Information, "Troll tý cho zui!")
    End Sub
End Class
