<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Sectio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BStory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EStory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Angle = New System.Windows.Forms.ComboBox()
        Me.Endstory = New System.Windows.Forms.ComboBox()
        Me.BeginStory = New System.Windows.Forms.ComboBox()
        Me.section = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DG1 = New System.Windows.Forms.DataGridView()
        Me.DG2 = New System.Windows.Forms.DataGridView()
        Me.DG3 = New System.Windows.Forms.DataGridView()
        Me.DG4 = New System.Windows.Forms.DataGridView()
        Me.DG5 = New System.Windows.Forms.DataGridView()
        Me.DG6 = New System.Windows.Forms.DataGridView()
        Me.DG7 = New System.Windows.Forms.DataGridView()
        Me.Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DG10 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG9 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG8 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DGEX = New System.Windows.Forms.DataGridView()
        Me.Loadcase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Designation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MXTOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mytop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mxbot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mybot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CôngCụToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HướngDẫnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ThôngTinToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.ThôngTinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Truonghop = New System.Windows.Forms.Label()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs974ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Etabs20132016ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Etabs2018ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XửLýToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs974ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs20132016ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs2018ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DG10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGEX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sectio, Me.BStory, Me.EStory})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.Name = "DataGridView1"
        '
        'Sectio
        '
        resources.ApplyResources(Me.Sectio, "Sectio")
        Me.Sectio.Name = "Sectio"
        '
        'BStory
        '
        resources.ApplyResources(Me.BStory, "BStory")
        Me.BStory.Name = "BStory"
        '
        'EStory
        '
        resources.ApplyResources(Me.EStory, "EStory")
        Me.EStory.Name = "EStory"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Angle)
        Me.GroupBox1.Controls.Add(Me.Endstory)
        Me.GroupBox1.Controls.Add(Me.BeginStory)
        Me.GroupBox1.Controls.Add(Me.section)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Angle
        '
        Me.Angle.FormattingEnabled = True
        resources.ApplyResources(Me.Angle, "Angle")
        Me.Angle.Name = "Angle"
        '
        'Endstory
        '
        Me.Endstory.FormattingEnabled = True
        resources.ApplyResources(Me.Endstory, "Endstory")
        Me.Endstory.Name = "Endstory"
        '
        'BeginStory
        '
        Me.BeginStory.FormattingEnabled = True
        resources.ApplyResources(Me.BeginStory, "BeginStory")
        Me.BeginStory.Name = "BeginStory"
        '
        'section
        '
        Me.section.FormattingEnabled = True
        resources.ApplyResources(Me.section, "section")
        Me.section.Name = "section"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DG1, "DG1")
        Me.DG1.Name = "DG1"
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DG2, "DG2")
        Me.DG2.Name = "DG2"
        '
        'DG3
        '
        Me.DG3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DG3, "DG3")
        Me.DG3.Name = "DG3"
        '
        'DG4
        '
        Me.DG4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DG4, "DG4")
        Me.DG4.Name = "DG4"
        '
        'DG5
        '
        Me.DG5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DG5, "DG5")
        Me.DG5.Name = "DG5"
        '
        'DG6
        '
        Me.DG6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DG6, "DG6")
        Me.DG6.Name = "DG6"
        '
        'DG7
        '
        Me.DG7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column})
        resources.ApplyResources(Me.DG7, "DG7")
        Me.DG7.Name = "DG7"
        '
        'Column
        '
        resources.ApplyResources(Me.Column, "Column")
        Me.Column.Name = "Column"
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.Tab1, "Tab1")
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.DG3)
        Me.TabPage1.Controls.Add(Me.DG6)
        Me.TabPage1.Controls.Add(Me.DG7)
        Me.TabPage1.Controls.Add(Me.DG10)
        Me.TabPage1.Controls.Add(Me.DG5)
        Me.TabPage1.Controls.Add(Me.DG9)
        Me.TabPage1.Controls.Add(Me.DG4)
        Me.TabPage1.Controls.Add(Me.DG2)
        Me.TabPage1.Controls.Add(Me.DG8)
        Me.TabPage1.Controls.Add(Me.DG1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DG10
        '
        Me.DG10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17})
        resources.ApplyResources(Me.DG10, "DG10")
        Me.DG10.Name = "DG10"
        '
        'DataGridViewTextBoxColumn17
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DG9
        '
        Me.DG9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG9.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9})
        resources.ApplyResources(Me.DG9, "DG9")
        Me.DG9.Name = "DG9"
        '
        'DataGridViewTextBoxColumn9
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DG8
        '
        Me.DG8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
        resources.ApplyResources(Me.DG8, "DG8")
        Me.DG8.Name = "DG8"
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DGEX)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DGEX
        '
        Me.DGEX.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGEX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGEX.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Loadcase, Me.Designation, Me.P, Me.MXTOP, Me.Mytop, Me.Mxbot, Me.Mybot})
        resources.ApplyResources(Me.DGEX, "DGEX")
        Me.DGEX.Name = "DGEX"
        '
        'Loadcase
        '
        Me.Loadcase.FillWeight = 80.0!
        resources.ApplyResources(Me.Loadcase, "Loadcase")
        Me.Loadcase.Name = "Loadcase"
        '
        'Designation
        '
        Me.Designation.FillWeight = 200.0!
        resources.ApplyResources(Me.Designation, "Designation")
        Me.Designation.Name = "Designation"
        '
        'P
        '
        resources.ApplyResources(Me.P, "P")
        Me.P.Name = "P"
        '
        'MXTOP
        '
        resources.ApplyResources(Me.MXTOP, "MXTOP")
        Me.MXTOP.Name = "MXTOP"
        '
        'Mytop
        '
        resources.ApplyResources(Me.Mytop, "Mytop")
        Me.Mytop.Name = "Mytop"
        '
        'Mxbot
        '
        resources.ApplyResources(Me.Mxbot, "Mxbot")
        Me.Mxbot.Name = "Mxbot"
        '
        'Mybot
        '
        resources.ApplyResources(Me.Mybot, "Mybot")
        Me.Mybot.Name = "Mybot"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabStop = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.CôngCụToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.CloseToolStripMenuItem, Me.CloseToolStripMenuItem1, Me.CloseToolStripMenuItem2})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        resources.ApplyResources(Me.MenuToolStripMenuItem, "MenuToolStripMenuItem")
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        resources.ApplyResources(Me.SaveAsToolStripMenuItem, "SaveAsToolStripMenuItem")
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        resources.ApplyResources(Me.CloseToolStripMenuItem, "CloseToolStripMenuItem")
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        resources.ApplyResources(Me.CloseToolStripMenuItem1, "CloseToolStripMenuItem1")
        '
        'CôngCụToolStripMenuItem
        '
        Me.CôngCụToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XửLýToolStripMenuItem, Me.CopyToolStripMenuItem, Me.CopyToolStripMenuItem1})
        Me.CôngCụToolStripMenuItem.Name = "CôngCụToolStripMenuItem"
        resources.ApplyResources(Me.CôngCụToolStripMenuItem, "CôngCụToolStripMenuItem")
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HướngDẫnToolStripMenuItem, Me.ThôngTinToolStripMenuItem, Me.ThôngTinToolStripMenuItem1})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'HướngDẫnToolStripMenuItem
        '
        Me.HướngDẫnToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Etabs974ToolStripMenuItem1, Me.ToolStripMenuItem1, Me.Etabs20132016ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.Etabs2018ToolStripMenuItem1})
        Me.HướngDẫnToolStripMenuItem.Name = "HướngDẫnToolStripMenuItem"
        resources.ApplyResources(Me.HướngDẫnToolStripMenuItem, "HướngDẫnToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'ThôngTinToolStripMenuItem
        '
        Me.ThôngTinToolStripMenuItem.Name = "ThôngTinToolStripMenuItem"
        resources.ApplyResources(Me.ThôngTinToolStripMenuItem, "ThôngTinToolStripMenuItem")
        '
        'ThôngTinToolStripMenuItem1
        '
        Me.ThôngTinToolStripMenuItem1.Name = "ThôngTinToolStripMenuItem1"
        resources.ApplyResources(Me.ThôngTinToolStripMenuItem1, "ThôngTinToolStripMenuItem1")
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton5, Me.ToolStripSeparator7, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripSeparator5})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Stretch = True
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStrip2
        '
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripLabel1})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.ShowItemToolTips = False
        Me.ToolStrip2.Stretch = True
        '
        'ToolStripProgressBar1
        '
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'Truonghop
        '
        resources.ApplyResources(Me.Truonghop, "Truonghop")
        Me.Truonghop.Name = "Truonghop"
        '
        'ToolStripButton1
        '
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources._9_7_4
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.CSI_ETABS
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.CSI_ETABS_Ultimate_logo
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.list
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Name = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.icons8_copy_to_clipboard_30
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Name = "ToolStripButton4"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Checked = True
        Me.OpenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OpenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Etabs974ToolStripMenuItem, Me.ToolStripSeparator6, Me.Etabs20132016ToolStripMenuItem, Me.ToolStripSeparator9, Me.Etabs2018ToolStripMenuItem})
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.open
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        '
        'Etabs974ToolStripMenuItem
        '
        Me.Etabs974ToolStripMenuItem.Image = My.Resources.Resources._9_7_4
        Me.Etabs974ToolStripMenuItem.Name = "Etabs974ToolStripMenuItem"
        resources.ApplyResources(Me.Etabs974ToolStripMenuItem, "Etabs974ToolStripMenuItem")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'Etabs20132016ToolStripMenuItem
        '
        Me.Etabs20132016ToolStripMenuItem.Image = My.Resources.Resources.CSI_ETABS
        Me.Etabs20132016ToolStripMenuItem.Name = "Etabs20132016ToolStripMenuItem"
        resources.ApplyResources(Me.Etabs20132016ToolStripMenuItem, "Etabs20132016ToolStripMenuItem")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'Etabs2018ToolStripMenuItem
        '
        Me.Etabs2018ToolStripMenuItem.Image = My.Resources.Resources.ETABS_2018
        Me.Etabs2018ToolStripMenuItem.Name = "Etabs2018ToolStripMenuItem"
        resources.ApplyResources(Me.Etabs2018ToolStripMenuItem, "Etabs2018ToolStripMenuItem")
        '
        'CloseToolStripMenuItem2
        '
        Me.CloseToolStripMenuItem2.Image = My.Resources.Resources.Actions_window_close_icon
        Me.CloseToolStripMenuItem2.Name = "CloseToolStripMenuItem2"
        resources.ApplyResources(Me.CloseToolStripMenuItem2, "CloseToolStripMenuItem2")
        '
        'XửLýToolStripMenuItem
        '
        Me.XửLýToolStripMenuItem.Image = My.Resources.Resources.list
        Me.XửLýToolStripMenuItem.Name = "XửLýToolStripMenuItem"
        resources.ApplyResources(Me.XửLýToolStripMenuItem, "XửLýToolStripMenuItem")
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Image = My.Resources.Resources.icons8_copy_to_clipboard_30
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        resources.ApplyResources(Me.CopyToolStripMenuItem1, "CopyToolStripMenuItem1")
        '
        'Etabs974ToolStripMenuItem1
        '
        Me.Etabs974ToolStripMenuItem1.Image = My.Resources.Resources._9_7_4
        Me.Etabs974ToolStripMenuItem1.Name = "Etabs974ToolStripMenuItem1"
        resources.ApplyResources(Me.Etabs974ToolStripMenuItem1, "Etabs974ToolStripMenuItem1")
        '
        'Etabs20132016ToolStripMenuItem1
        '
        Me.Etabs20132016ToolStripMenuItem1.Image = My.Resources.Resources.CSI_ETABS
        Me.Etabs20132016ToolStripMenuItem1.Name = "Etabs20132016ToolStripMenuItem1"
        resources.ApplyResources(Me.Etabs20132016ToolStripMenuItem1, "Etabs20132016ToolStripMenuItem1")
        '
        'Etabs2018ToolStripMenuItem1
        '
        Me.Etabs2018ToolStripMenuItem1.Image = My.Resources.Resources.ETABS_2018
        Me.Etabs2018ToolStripMenuItem1.Name = "Etabs2018ToolStripMenuItem1"
        resources.ApplyResources(Me.Etabs2018ToolStripMenuItem1, "Etabs2018ToolStripMenuItem1")
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Truonghop)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DG10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DGEX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
