<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose. On the finalizer path disposing
            ' is False and managed objects must not be touched. AndAlso also skips the call when
            ' the designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its window handle and child
            ' controls even if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TeDkcoc As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Combococ As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents la_Berongcot As System.Windows.Forms.Label
    Friend WithEvents Te_Hcot As System.Windows.Forms.TextBox
    Friend WithEvents La_ChieucaoCot As System.Windows.Forms.Label
    Friend WithEvents Te_Bcot As System.Windows.Forms.TextBox
    Friend WithEvents DG3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Te_matdai As System.Windows.Forms.TextBox
    Friend WithEvents Te_nennha As System.Windows.Forms.TextBox
    Friend WithEvents DGPhu As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TH_MBMONG As System.Windows.Forms.Label
    Friend WithEvents CB_Chocot As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Te_Lneo As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_cottron As System.Windows.Forms.CheckBox

    Dim ee As Integer
    Dim cc As Integer

    ''' <summary>
    ''' These arrays are declared without a size, so they stay Nothing until they are assigned. Code
    ''' that reads Length or indexes them must allocate them first.
    ''' </summary>
    Public TDT() As Toadothep
    Public TDD() As Toadothep
    Public T_DX() As DLTOADO
    Public T_DY() As DLTOADO2
    Public DLTK() As String

    ' Vung trong do hop thoai duoc thu hep lai de ve hinh.
    Dim PlotArea As Rectangle
    ' Khai bao cac gioi han cua toa do
    ' Khai bao x nho nhat
    Dim xMin As Single
    ' Khai bao x lon nhat
    Dim xMax As Single
    ' Khai bao y nho nhat
    Dim yMin As Single
    ' Khai bao y lon nhat
    Dim yMax As Single
    ' Khai bao khoang cach truc toa do voi vung trong cua hinh
    Dim offset As Integer

    ''' <summary>
    ''' The limits and the offset are set before InitializeComponent, so any handler that runs while
    ''' the controls are being built already sees a 10-unit span on each axis. Left at the all-zero
    ''' default, xMax - xMin would be 0 and there would be no span to scale across.
    ''' </summary>
    Sub New()
        ' Gan gia tri mac dinh cho toa do
        ' Gan gia tri cho xMin
        xMin = 0
        ' Gan gia tri cho xMax
        xMax = 10
        ' Gan gia tri cho yMin
        yMin = 0
        ' Gan gia tri cho yMax
        yMax = 10
        ' Gan gia tri cho offset
        offset = 50
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

End Class
