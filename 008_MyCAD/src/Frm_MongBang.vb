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

    ''' <summary>
    ''' Every control field below stays Nothing until InitializeComponent has run, so code that
    ''' reads a control must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the component list
        ' throws, so the form's window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then, so the component list is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these fields by name, so renaming a field breaks
    ''' every handler that names it.
    ''' </summary>
    Friend WithEvents LinkLabel1 As Windows.Forms.LinkLabel
    Friend WithEvents Button2 As Windows.Forms.Button
    Friend WithEvents CHECKB_GOPMONG As Windows.Forms.CheckBox
    Friend WithEvents Button3 As Windows.Forms.Button
    Friend WithEvents Button1 As Windows.Forms.Button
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
    ''' This field is a TextBox and the next one is a ComboBox, whatever their prefixes say.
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
    ''' Being a Structure, an element copied out of an array is a separate value, so changing the
    ''' copy leaves the array unchanged. Write back through the index.
    ''' </summary>
    Structure Toadothep
        Public ID As String
        Public X As Double
        Public Y As Double
    End Structure
    ''' <summary>
    ''' The array is Nothing until it is sized with ReDim, so reading it first throws a
    ''' NullReferenceException.
    ''' </summary>
    Public TDT() As Toadothep

    ''' <summary>
    ''' This array has the same element type as TDT and starts as Nothing in the same way.
    ''' </summary>
    Public TDD() As Toadothep

End Class
