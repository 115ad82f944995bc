' Designer-generated half of a Windows Form: it declares the form's controls as fields, builds
' them through InitializeComponent in the constructor, and releases them in Dispose. The fields
' are declared WithEvents, so event handlers in the other half of the partial class can attach to
' them with Handles clauses. The public giatri array is the one piece of non-control state the
' class exposes to other code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without an initializer, so it stays Nothing until some other code assigns an array;
    ''' any reader must check for Nothing before indexing or using Length.
    ''' </summary>
    Public giatri As DLTHONGKE()

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The null check also covers a form with no components that needed the
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last so that this class's own resources are released before the base form tears
            ' down its handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means assigning a new control to any of these fields moves every Handles-bound
    ''' event handler to the new instance and detaches it from the old one.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Sectio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BStory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EStory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Angle As System.Windows.Forms.ComboBox
    Friend WithEvents Endstory As System.Windows.Forms.ComboBox
    Friend WithEvents BeginStory As System.Windows.Forms.ComboBox
    Friend WithEvents section As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Area As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents DG2 As System.Windows.Forms.DataGridView
    Friend WithEvents DG3 As System.Windows.Forms.DataGridView
    Friend WithEvents DG4 As System.Windows.Forms.DataGridView
    Friend WithEvents DG5 As System.Windows.Forms.DataGridView
    Friend WithEvents DG6 As System.Windows.Forms.DataGridView
    Friend WithEvents DG7 As System.Windows.Forms.DataGridView
    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGEX As System.Windows.Forms.DataGridView
    Friend WithEvents Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DG10 As System.Windows.Forms.DataGridView
    Friend WithEvents DG9 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DG8 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' From here on the types are written unqualified, which relies on System.Windows.Forms being
    ''' imported at project level, unlike the fully qualified declarations above.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents MenuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CôngCụToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XửLýToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HướngDẫnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents Etabs974ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Etabs20132016ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Etabs2018ToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Despite its name this field is typed ToolStripSeparator, so it draws a divider line and
    ''' raises no useful Click event; the clickable item is CloseToolStripMenuItem2.
    ''' </summary>
    Friend WithEvents SaveToolStripMenuItem As ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem2 As ToolStripMenuItem
    ''' <summary>
    ''' Also a separator by type; the menu entry that can be clicked is CopyToolStripMenuItem1.
    ''' </summary>
    Friend WithEvents CopyToolStripMenuItem As ToolStripSeparator
    Friend WithEvents CopyToolStripMenuItem1 As ToolStripMenuItem
    ''' <summary>
    ''' Separator by type; ThôngTinToolStripMenuItem1 is the clickable item.
    ''' </summary>
    Friend WithEvents ThôngTinToolStripMenuItem As ToolStripSeparator
    Friend WithEvents ThôngTinToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents Etabs974ToolStripMenuItem1 As ToolStripMenuItem
    ''' <summary>
    ''' This is a separator despite the ToolStripMenuItem-style name, and the same holds for
    ''' ToolStripMenuItem2.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents Etabs20132016ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents Etabs2018ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Truonghop As Label
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    ''' <summary>
    ''' These text box columns hold cell values as objects, so code that reads them for arithmetic
    ''' has to convert each value and handle empty cells, which come back as Nothing or DBNull.
    ''' </summary>
    Friend WithEvents Loadcase As DataGridViewTextBoxColumn
    Friend WithEvents Designation As DataGridViewTextBoxColumn
    Friend WithEvents P As DataGridViewTextBoxColumn
    Friend WithEvents MXTOP As DataGridViewTextBoxColumn
    Friend WithEvents Mytop As DataGridViewTextBoxColumn
    Friend WithEvents Mxbot As DataGridViewTextBoxColumn
    Friend WithEvents Mybot As DataGridViewTextBoxColumn
End Class
