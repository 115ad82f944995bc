' Holds the form's shared working state and declares its controls, its constructor and its
' disposal. A single OleDb connection, two arrays of DLPOINT and DLTHONGKE records, a flag and a
' few Double values are fields, so every handler in the partial class reads and writes the same
' copies. The constructor calls InitializeComponent before anything else, and the control fields
' stay Nothing until something assigns them. Dispose releases the components container only when
' disposing is True, then always hands off to the base Form.
Imports System.Data.OleDb
Imports [Shared] = _3T_Update._3T_Update
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created along with the form but given no connection string here, so it has to receive one
    ''' before Open, or OleDb raises InvalidOperationException; being Public, other forms can reach
    ''' and reuse it.
    ''' </summary>
    Public conn As New OleDbConnection
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or given a ReDim;
    ''' indexing or reading Length before that throws NullReferenceException.
    ''' </summary>
    Public TOADOP() As DLPOINT
    ''' <summary>
    ''' Same rule as TOADOP: Nothing until sized, so any code that loops over it must run after
    ''' whatever fills it.
    ''' </summary>
    Public TKW() As DLTHONGKE
    Public Thieu As Boolean = False
    ''' <summary>
    ''' Dim at class level makes this Private to the form; it starts at 0, which is also a valid row
    ''' index, so 0 alone doesn't show whether a row was picked.
    ''' </summary>
    Dim Selectedrow As Integer
    ''' <summary>
    ''' All three are Private Doubles that start at 0.0 and keep their values between event handlers
    ''' until reassigned.
    ''' </summary>
    Dim GTTBY, GTTBX, GtriH As Double

    ''' <summary>
    ''' Code added to this constructor that touches a control field must come after
    ''' InitializeComponent, because until then those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where managed objects
            ' must not be touched. AndAlso short-circuits, so the Nothing check runs first and
            ' prevents a NullReferenceException when no components were ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form's Dispose releases the window handle and disposes the child controls,
            ' so this must run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field; assigning a new object to it detaches
    ''' the handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Tinhtoan As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' VB identifiers may contain Unicode letters such as these accented ones, so the source file
    ''' has to keep an encoding that preserves them.
    ''' </summary>
    Friend WithEvents GiớiThiệuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Exel As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedPath is only meaningful after ShowDialog returns DialogResult.OK; on Cancel it keeps
    ''' its previous value.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ThôngTinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenmdbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One ToolTip component serves many controls, with each control's text set through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButGT As System.Windows.Forms.Button
    ''' <summary>
    ''' A LinkLabel opens nothing by itself; a click only raises LinkClicked, and a handler has to
    ''' act on it.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ThiếtLậpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiệnTruyềnTảiGióTầng1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The order of these field declarations has no effect on layout; nesting and z-order come from
    ''' the Controls collection each control is added to.
    ''' </summary>
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Epxi As System.Windows.Forms.Label
    Friend WithEvents tanso As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents phiy1 As System.Windows.Forms.Label
    Friend WithEvents Mode As System.Windows.Forms.Label
    Friend WithEvents dongluc As System.Windows.Forms.Label
    Friend WithEvents chuky As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 when nothing is chosen, so code that reads SelectedItem or indexes by
    ''' SelectedIndex has to allow for that.
    ''' </summary>
    Friend WithEvents DangDD As System.Windows.Forms.ComboBox
    Friend WithEvents Phuong As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents DGDD As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A DataGridViewColumn can belong to only one grid's Columns collection; adding it to a second
    ''' grid throws InvalidOperationException, which is why every grid has its own column fields.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGBuild As System.Windows.Forms.DataGridView
    Friend WithEvents DGPHIY As System.Windows.Forms.DataGridView
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGTuongquan As System.Windows.Forms.DataGridView
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each DataGridView holds its rows independently; clearing or refilling one grid does not
    ''' affect the others, even when they show related data.
    ''' </summary>
    Friend WithEvents DGMoldal As System.Windows.Forms.DataGridView
    Friend WithEvents DGCentermass As System.Windows.Forms.DataGridView
    Friend WithEvents DGGD As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DG3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DG2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons that share a parent container are mutually exclusive automatically, so the
    ''' container they are placed in decides whether checking one clears the other.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents T_count As System.Windows.Forms.Label
    Friend WithEvents ETABS As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGPOINTC As System.Windows.Forms.DataGridView
    Friend WithEvents DGPONTS As System.Windows.Forms.DataGridView
    Friend WithEvents DGDV As System.Windows.Forms.DataGridView
    Friend WithEvents DGStory As System.Windows.Forms.DataGridView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so numeric use needs parsing, for example Double.TryParse;
    ''' the result depends on the current culture's decimal separator, so "1.5" and "1,5" can parse
    ''' differently.
    ''' </summary>
    Friend WithEvents Parapet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Goctoado As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Named column fields let code address cells through the column object, for example
    ''' row.Cells(Wx.Index), so reordering columns in the grid doesn't shift what those lines read.
    ''' </summary>
    Friend WithEvents DG_Start As System.Windows.Forms.DataGridView
    Friend WithEvents Story As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chieucao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wy As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' GroupBox only groups controls visually and for RadioButton exclusivity; enabling or
    ''' disabling it cascades to every child control.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aplucgio As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents vunggio As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex stays -1 until the user or code picks an item, so reading it before then gives
    ''' no valid entry.
    ''' </summary>
    Friend WithEvents Diahinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Button handlers for these run on the UI thread, so long work inside them freezes the form
    ''' until it returns.
    ''' </summary>
    Friend WithEvents Xoa As System.Windows.Forms.Button
    Friend WithEvents Sua As System.Windows.Forms.Button
    Friend WithEvents But1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
