Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenmdbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThiếtLậpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiệnTruyềnTảiGióTầng1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiớiThiệuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HướngDẫnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs974ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs20132017ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etabs2018202xToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThôngTinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.But1 = New System.Windows.Forms.Button()
        Me.Sua = New System.Windows.Forms.Button()
        Me.Xoa = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Exel = New System.Windows.Forms.Button()
        Me.Tinhtoan = New System.Windows.Forms.Button()
        Me.ButGT = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Epxi = New System.Windows.Forms.Label()
        Me.tanso = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.phiy1 = New System.Windows.Forms.Label()
        Me.Mode = New System.Windows.Forms.Label()
        Me.dongluc = New System.Windows.Forms.Label()
        Me.chuky = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DangDD = New System.Windows.Forms.ComboBox()
        Me.Phuong = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DGPHIY = New System.Windows.Forms.DataGridView()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGMoldal = New System.Windows.Forms.DataGridView()
        Me.DGDD = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGBuild = New System.Windows.Forms.DataGridView()
        Me.DGCentermass = New System.Windows.Forms.DataGridView()
        Me.DGGD = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGTuongquan = New System.Windows.Forms.DataGridView()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DG3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG2 = New System.Windows.Forms.DataGridView()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.T_count = New System.Windows.Forms.Label()
        Me.ETABS = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGPOINTC = New System.Windows.Forms.DataGridView()
        Me.DGPONTS = New System.Windows.Forms.DataGridView()
        Me.DGDV = New System.Windows.Forms.DataGridView()
        Me.DGStory = New System.Windows.Forms.DataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Parapet = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Goctoado = New System.Windows.Forms.TextBox()
        Me.DG_Start = New System.Windows.Forms.DataGridView()
        Me.Story = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chieucao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.aplucgio = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.vunggio = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Diahinh = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.H_te = New System.Windows.Forms.TextBox()
        Me.Story_Te = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DGPHIY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGMoldal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGBuild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGCentermass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGGD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGTuongquan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGPOINTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGPONTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGDV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGStory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.ThiếtLậpToolStripMenuItem, Me.GiớiThiệuToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenmdbToolStripMenuItem, Me.CloseToolStripMenuItem})
        resources.ApplyResources(Me.MenuToolStripMenuItem, "MenuToolStripMenuItem")
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        '
        'OpenmdbToolStripMenuItem
        '
        resources.ApplyResources(Me.OpenmdbToolStripMenuItem, "OpenmdbToolStripMenuItem")
        Me.OpenmdbToolStripMenuItem.Name = "OpenmdbToolStripMenuItem"
        '
        'CloseToolStripMenuItem
        '
        resources.ApplyResources(Me.CloseToolStripMenuItem, "CloseToolStripMenuItem")
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        '
        'ThiếtLậpToolStripMenuItem
        '
        Me.ThiếtLậpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiệnTruyềnTảiGióTầng1ToolStripMenuItem})
        resources.ApplyResources(Me.ThiếtLậpToolStripMenuItem, "ThiếtLậpToolStripMenuItem")
        Me.ThiếtLậpToolStripMenuItem.Name = "ThiếtLậpToolStripMenuItem"
        '
        'DiệnTruyềnTảiGióTầng1ToolStripMenuItem
        '
        Me.DiệnTruyềnTảiGióTầng1ToolStripMenuItem.Name = "DiệnTruyềnTảiGióTầng1ToolStripMenuItem"
        resources.ApplyResources(Me.DiệnTruyềnTảiGióTầng1ToolStripMenuItem, "DiệnTruyềnTảiGióTầng1ToolStripMenuItem")
        '
        'GiớiThiệuToolStripMenuItem
        '
        Me.GiớiThiệuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HướngDẫnToolStripMenuItem, Me.ThôngTinToolStripMenuItem})
        resources.ApplyResources(Me.GiớiThiệuToolStripMenuItem, "GiớiThiệuToolStripMenuItem")
        Me.GiớiThiệuToolStripMenuItem.Name = "GiớiThiệuToolStripMenuItem"
        '
        'HướngDẫnToolStripMenuItem
        '
        Me.HướngDẫnToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Etabs974ToolStripMenuItem, Me.Etabs20132017ToolStripMenuItem, Me.Etabs2018202xToolStripMenuItem})
        Me.HướngDẫnToolStripMenuItem.Name = "HướngDẫnToolStripMenuItem"
        resources.ApplyResources(Me.HướngDẫnToolStripMenuItem, "HướngDẫnToolStripMenuItem")
        '
        'Etabs974ToolStripMenuItem
        '
        Me.Etabs974ToolStripMenuItem.Image = My.Resources._9_7_4
        Me.Etabs974ToolStripMenuItem.Name = "Etabs974ToolStripMenuItem"
        resources.ApplyResources(Me.Etabs974ToolStripMenuItem, "Etabs974ToolStripMenuItem")
        '
        'Etabs20132017ToolStripMenuItem
        '
        Me.Etabs20132017ToolStripMenuItem.Image = My.Resources.CSI_ETABS
        Me.Etabs20132017ToolStripMenuItem.Name = "Etabs20132017ToolStripMenuItem"
        resources.ApplyResources(Me.Etabs20132017ToolStripMenuItem, "Etabs20132017ToolStripMenuItem")
        '
        'Etabs2018202xToolStripMenuItem
        '
        Me.Etabs2018202xToolStripMenuItem.Image = My.Resources.ETABS_2018
        Me.Etabs2018202xToolStripMenuItem.Name = "Etabs2018202xToolStripMenuItem"
        resources.ApplyResources(Me.Etabs2018202xToolStripMenuItem, "Etabs2018202xToolStripMenuItem")
        '
        'ThôngTinToolStripMenuItem
        '
        Me.ThôngTinToolStripMenuItem.Name = "ThôngTinToolStripMenuItem"
        resources.ApplyResources(Me.ThôngTinToolStripMenuItem, "ThôngTinToolStripMenuItem")
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.ToolTip1.SetToolTip(Me.Button1, resources.GetString("Button1.ToolTip"))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'But1
        '
        resources.ApplyResources(Me.But1, "But1")
        Me.But1.ForeColor = System.Drawing.Color.Red
        Me.But1.Name = "But1"
        Me.ToolTip1.SetToolTip(Me.But1, resources.GetString("But1.ToolTip"))
        Me.But1.UseVisualStyleBackColor = True
        '
        'Sua
        '
        resources.ApplyResources(Me.Sua, "Sua")
        Me.Sua.ForeColor = System.Drawing.Color.Red
        Me.Sua.Name = "Sua"
        Me.ToolTip1.SetToolTip(Me.Sua, resources.GetString("Sua.ToolTip"))
        Me.Sua.UseVisualStyleBackColor = True
        '
        'Xoa
        '
        resources.ApplyResources(Me.Xoa, "Xoa")
        Me.Xoa.ForeColor = System.Drawing.Color.Red
        Me.Xoa.Name = "Xoa"
        Me.ToolTip1.SetToolTip(Me.Xoa, resources.GetString("Xoa.ToolTip"))
        Me.Xoa.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButton1, resources.GetString("RadioButton1.ToolTip"))
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Name = "RadioButton2"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, resources.GetString("RadioButton2.ToolTip"))
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Exel
        '
        resources.ApplyResources(Me.Exel, "Exel")
        Me.Exel.Name = "Exel"
        Me.ToolTip1.SetToolTip(Me.Exel, resources.GetString("Exel.ToolTip"))
        Me.Exel.UseVisualStyleBackColor = True
        '
        'Tinhtoan
        '
        resources.ApplyResources(Me.Tinhtoan, "Tinhtoan")
        Me.Tinhtoan.Name = "Tinhtoan"
        Me.ToolTip1.SetToolTip(Me.Tinhtoan, resources.GetString("Tinhtoan.ToolTip"))
        Me.Tinhtoan.UseVisualStyleBackColor = True
        '
        'ButGT
        '
        resources.ApplyResources(Me.ButGT, "ButGT")
        Me.ButGT.Name = "ButGT"
        Me.ButGT.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBox1)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Epxi)
        Me.GroupBox6.Controls.Add(Me.tanso)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.phiy1)
        Me.GroupBox6.Controls.Add(Me.Mode)
        Me.GroupBox6.Controls.Add(Me.dongluc)
        Me.GroupBox6.Controls.Add(Me.chuky)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.DangDD)
        Me.GroupBox6.Controls.Add(Me.Phuong)
        Me.GroupBox6.Controls.Add(Me.Button1)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Epxi
        '
        resources.ApplyResources(Me.Epxi, "Epxi")
        Me.Epxi.ForeColor = System.Drawing.Color.Blue
        Me.Epxi.Name = "Epxi"
        '
        'tanso
        '
        resources.ApplyResources(Me.tanso, "tanso")
        Me.tanso.ForeColor = System.Drawing.Color.Blue
        Me.tanso.Name = "tanso"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'phiy1
        '
        resources.ApplyResources(Me.phiy1, "phiy1")
        Me.phiy1.ForeColor = System.Drawing.Color.Blue
        Me.phiy1.Name = "phiy1"
        '
        'Mode
        '
        resources.ApplyResources(Me.Mode, "Mode")
        Me.Mode.ForeColor = System.Drawing.Color.Blue
        Me.Mode.Name = "Mode"
        '
        'dongluc
        '
        resources.ApplyResources(Me.dongluc, "dongluc")
        Me.dongluc.ForeColor = System.Drawing.Color.Blue
        Me.dongluc.Name = "dongluc"
        '
        'chuky
        '
        resources.ApplyResources(Me.chuky, "chuky")
        Me.chuky.ForeColor = System.Drawing.Color.Blue
        Me.chuky.Name = "chuky"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'DangDD
        '
        resources.ApplyResources(Me.DangDD, "DangDD")
        Me.DangDD.ForeColor = System.Drawing.Color.Blue
        Me.DangDD.FormattingEnabled = True
        Me.DangDD.Name = "DangDD"
        '
        'Phuong
        '
        resources.ApplyResources(Me.Phuong, "Phuong")
        Me.Phuong.ForeColor = System.Drawing.Color.Blue
        Me.Phuong.FormattingEnabled = True
        Me.Phuong.Items.AddRange(New Object() {resources.GetString("Phuong.Items"), resources.GetString("Phuong.Items1")})
        Me.Phuong.Name = "Phuong"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DGPHIY)
        Me.GroupBox7.Controls.Add(Me.DGMoldal)
        Me.GroupBox7.Controls.Add(Me.DGDD)
        Me.GroupBox7.Controls.Add(Me.DGBuild)
        Me.GroupBox7.Controls.Add(Me.DGCentermass)
        Me.GroupBox7.Controls.Add(Me.DGGD)
        Me.GroupBox7.Controls.Add(Me.DGTuongquan)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'DGPHIY
        '
        Me.DGPHIY.AllowUserToAddRows = False
        Me.DGPHIY.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGPHIY.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column18, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28})
        resources.ApplyResources(Me.DGPHIY, "DGPHIY")
        Me.DGPHIY.Name = "DGPHIY"
        Me.DGPHIY.RowHeadersVisible = False
        '
        'Column18
        '
        resources.ApplyResources(Me.Column18, "Column18")
        Me.Column18.Name = "Column18"
        '
        'Column20
        '
        resources.ApplyResources(Me.Column20, "Column20")
        Me.Column20.Name = "Column20"
        '
        'Column21
        '
        resources.ApplyResources(Me.Column21, "Column21")
        Me.Column21.Name = "Column21"
        '
        'Column22
        '
        resources.ApplyResources(Me.Column22, "Column22")
        Me.Column22.Name = "Column22"
        '
        'Column23
        '
        resources.ApplyResources(Me.Column23, "Column23")
        Me.Column23.Name = "Column23"
        '
        'Column24
        '
        resources.ApplyResources(Me.Column24, "Column24")
        Me.Column24.Name = "Column24"
        '
        'Column25
        '
        resources.ApplyResources(Me.Column25, "Column25")
        Me.Column25.Name = "Column25"
        '
        'Column26
        '
        resources.ApplyResources(Me.Column26, "Column26")
        Me.Column26.Name = "Column26"
        '
        'Column27
        '
        resources.ApplyResources(Me.Column27, "Column27")
        Me.Column27.Name = "Column27"
        '
        'Column28
        '
        resources.ApplyResources(Me.Column28, "Column28")
        Me.Column28.Name = "Column28"
        '
        'DGMoldal
        '
        Me.DGMoldal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGMoldal, "DGMoldal")
        Me.DGMoldal.Name = "DGMoldal"
        Me.DGMoldal.RowTemplate.Height = 24
        '
        'DGDD
        '
        Me.DGDD.AllowUserToAddRows = False
        Me.DGDD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGDD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        resources.ApplyResources(Me.DGDD, "DGDD")
        Me.DGDD.Name = "DGDD"
        Me.DGDD.RowHeadersVisible = False
        Me.DGDD.RowTemplate.Height = 24
        '
        'Column1
        '
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        '
        'Column6
        '
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        resources.ApplyResources(Me.Column8, "Column8")
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        '
        'DGBuild
        '
        Me.DGBuild.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGBuild, "DGBuild")
        Me.DGBuild.Name = "DGBuild"
        Me.DGBuild.RowTemplate.Height = 24
        '
        'DGCentermass
        '
        Me.DGCentermass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGCentermass, "DGCentermass")
        Me.DGCentermass.Name = "DGCentermass"
        Me.DGCentermass.RowTemplate.Height = 24
        '
        'DGGD
        '
        Me.DGGD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGGD.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGGD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGGD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.Column11, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17})
        resources.ApplyResources(Me.DGGD, "DGGD")
        Me.DGGD.Name = "DGGD"
        Me.DGGD.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn15
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'Column11
        '
        resources.ApplyResources(Me.Column11, "Column11")
        Me.Column11.Name = "Column11"
        '
        'DataGridViewTextBoxColumn18
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn20, "DataGridViewTextBoxColumn20")
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'Column12
        '
        resources.ApplyResources(Me.Column12, "Column12")
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        resources.ApplyResources(Me.Column13, "Column13")
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        resources.ApplyResources(Me.Column14, "Column14")
        Me.Column14.Name = "Column14"
        '
        'Column15
        '
        resources.ApplyResources(Me.Column15, "Column15")
        Me.Column15.Name = "Column15"
        '
        'Column16
        '
        resources.ApplyResources(Me.Column16, "Column16")
        Me.Column16.Name = "Column16"
        '
        'Column17
        '
        resources.ApplyResources(Me.Column17, "Column17")
        Me.Column17.Name = "Column17"
        '
        'DGTuongquan
        '
        Me.DGTuongquan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGTuongquan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column35, Me.Column19, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column34})
        resources.ApplyResources(Me.DGTuongquan, "DGTuongquan")
        Me.DGTuongquan.Name = "DGTuongquan"
        '
        'Column35
        '
        resources.ApplyResources(Me.Column35, "Column35")
        Me.Column35.Name = "Column35"
        '
        'Column19
        '
        resources.ApplyResources(Me.Column19, "Column19")
        Me.Column19.Name = "Column19"
        '
        'Column29
        '
        resources.ApplyResources(Me.Column29, "Column29")
        Me.Column29.Name = "Column29"
        '
        'Column30
        '
        resources.ApplyResources(Me.Column30, "Column30")
        Me.Column30.Name = "Column30"
        '
        'Column31
        '
        resources.ApplyResources(Me.Column31, "Column31")
        Me.Column31.Name = "Column31"
        '
        'Column32
        '
        resources.ApplyResources(Me.Column32, "Column32")
        Me.Column32.Name = "Column32"
        '
        'Column33
        '
        resources.ApplyResources(Me.Column33, "Column33")
        Me.Column33.Name = "Column33"
        '
        'Column34
        '
        resources.ApplyResources(Me.Column34, "Column34")
        Me.Column34.Name = "Column34"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DG3)
        Me.TabPage2.Controls.Add(Me.DG2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DG3
        '
        Me.DG3.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DG3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DG3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn26})
        resources.ApplyResources(Me.DG3, "DG3")
        Me.DG3.Name = "DG3"
        Me.DG3.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn1
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn26
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn26, "DataGridViewTextBoxColumn26")
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.Column3, Me.Column4})
        resources.ApplyResources(Me.DG2, "DG2")
        Me.DG2.Name = "DG2"
        Me.DG2.RowHeadersVisible = False
        '
        'Column5
        '
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        '
        'DataGridViewTextBoxColumn7
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'Column3
        '
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton2)
        Me.GroupBox5.Controls.Add(Me.RadioButton1)
        Me.GroupBox5.Controls.Add(Me.T_count)
        Me.GroupBox5.Controls.Add(Me.ETABS)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'T_count
        '
        resources.ApplyResources(Me.T_count, "T_count")
        Me.T_count.Name = "T_count"
        '
        'ETABS
        '
        resources.ApplyResources(Me.ETABS, "ETABS")
        Me.ETABS.Name = "ETABS"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Button3)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = My.Resources._9_7_4
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = My.Resources.CSI_ETABS1
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = My.Resources.ETABS_2018
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.DGPOINTC)
        Me.GroupBox2.Controls.Add(Me.DGPONTS)
        Me.GroupBox2.Controls.Add(Me.DGDV)
        Me.GroupBox2.Controls.Add(Me.DGStory)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Parapet)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Goctoado)
        Me.GroupBox2.Controls.Add(Me.DG_Start)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'DGPOINTC
        '
        Me.DGPOINTC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGPOINTC, "DGPOINTC")
        Me.DGPOINTC.Name = "DGPOINTC"
        Me.DGPOINTC.RowTemplate.Height = 24
        '
        'DGPONTS
        '
        Me.DGPONTS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGPONTS, "DGPONTS")
        Me.DGPONTS.Name = "DGPONTS"
        Me.DGPONTS.RowTemplate.Height = 24
        '
        'DGDV
        '
        Me.DGDV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGDV, "DGDV")
        Me.DGDV.Name = "DGDV"
        Me.DGDV.RowTemplate.Height = 24
        '
        'DGStory
        '
        Me.DGStory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGStory, "DGStory")
        Me.DGStory.Name = "DGStory"
        Me.DGStory.RowTemplate.Height = 24
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Name = "Label20"
        '
        'Parapet
        '
        resources.ApplyResources(Me.Parapet, "Parapet")
        Me.Parapet.ForeColor = System.Drawing.Color.Blue
        Me.Parapet.Name = "Parapet"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'Goctoado
        '
        resources.ApplyResources(Me.Goctoado, "Goctoado")
        Me.Goctoado.ForeColor = System.Drawing.Color.Blue
        Me.Goctoado.Name = "Goctoado"
        '
        'DG_Start
        '
        Me.DG_Start.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Start.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Story, Me.Chieucao, Me.Wx, Me.Wy})
        resources.ApplyResources(Me.DG_Start, "DG_Start")
        Me.DG_Start.Name = "DG_Start"
        '
        'Story
        '
        resources.ApplyResources(Me.Story, "Story")
        Me.Story.Name = "Story"
        '
        'Chieucao
        '
        resources.ApplyResources(Me.Chieucao, "Chieucao")
        Me.Chieucao.Name = "Chieucao"
        '
        'Wx
        '
        resources.ApplyResources(Me.Wx, "Wx")
        Me.Wx.Name = "Wx"
        '
        'Wy
        '
        resources.ApplyResources(Me.Wy, "Wy")
        Me.Wy.Name = "Wy"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.aplucgio)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.vunggio)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Diahinh)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'aplucgio
        '
        resources.ApplyResources(Me.aplucgio, "aplucgio")
        Me.aplucgio.ForeColor = System.Drawing.Color.Red
        Me.aplucgio.Name = "aplucgio"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.ForeColor = System.Drawing.Color.Blue
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2"), resources.GetString("ComboBox1.Items3"), resources.GetString("ComboBox1.Items4"), resources.GetString("ComboBox1.Items5"), resources.GetString("ComboBox1.Items6"), resources.GetString("ComboBox1.Items7"), resources.GetString("ComboBox1.Items8"), resources.GetString("ComboBox1.Items9"), resources.GetString("ComboBox1.Items10"), resources.GetString("ComboBox1.Items11"), resources.GetString("ComboBox1.Items12"), resources.GetString("ComboBox1.Items13"), resources.GetString("ComboBox1.Items14"), resources.GetString("ComboBox1.Items15"), resources.GetString("ComboBox1.Items16"), resources.GetString("ComboBox1.Items17"), resources.GetString("ComboBox1.Items18"), resources.GetString("ComboBox1.Items19"), resources.GetString("ComboBox1.Items20"), resources.GetString("ComboBox1.Items21"), resources.GetString("ComboBox1.Items22"), resources.GetString("ComboBox1.Items23"), resources.GetString("ComboBox1.Items24"), resources.GetString("ComboBox1.Items25"), resources.GetString("ComboBox1.Items26"), resources.GetString("ComboBox1.Items27"), resources.GetString("ComboBox1.Items28"), resources.GetString("ComboBox1.Items29"), resources.GetString("ComboBox1.Items30"), resources.GetString("ComboBox1.Items31"), resources.GetString("ComboBox1.Items32"), resources.GetString("ComboBox1.Items33"), resources.GetString("ComboBox1.Items34"), resources.GetString("ComboBox1.Items35"), resources.GetString("ComboBox1.Items36"), resources.GetString("ComboBox1.Items37"), resources.GetString("ComboBox1.Items38"), resources.GetString("ComboBox1.Items39"), resources.GetString("ComboBox1.Items40"), resources.GetString("ComboBox1.Items41"), resources.GetString("ComboBox1.Items42"), resources.GetString("ComboBox1.Items43"), resources.GetString("ComboBox1.Items44"), resources.GetString("ComboBox1.Items45"), resources.GetString("ComboBox1.Items46"), resources.GetString("ComboBox1.Items47"), resources.GetString("ComboBox1.Items48"), resources.GetString("ComboBox1.Items49"), resources.GetString("ComboBox1.Items50"), resources.GetString("ComboBox1.Items51"), resources.GetString("ComboBox1.Items52"), resources.GetString("ComboBox1.Items53"), resources.GetString("ComboBox1.Items54"), resources.GetString("ComboBox1.Items55"), resources.GetString("ComboBox1.Items56"), resources.GetString("ComboBox1.Items57"), resources.GetString("ComboBox1.Items58"), resources.GetString("ComboBox1.Items59"), resources.GetString("ComboBox1.Items60"), resources.GetString("ComboBox1.Items61"), resources.GetString("ComboBox1.Items62")})
        Me.ComboBox1.Name = "ComboBox1"
        '
        'vunggio
        '
        resources.ApplyResources(Me.vunggio, "vunggio")
        Me.vunggio.ForeColor = System.Drawing.Color.Red
        Me.vunggio.Name = "vunggio"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.ForeColor = System.Drawing.Color.Blue
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Diahinh
        '
        resources.ApplyResources(Me.Diahinh, "Diahinh")
        Me.Diahinh.ForeColor = System.Drawing.Color.Blue
        Me.Diahinh.FormattingEnabled = True
        Me.Diahinh.Items.AddRange(New Object() {resources.GetString("Diahinh.Items"), resources.GetString("Diahinh.Items1"), resources.GetString("Diahinh.Items2")})
        Me.Diahinh.Name = "Diahinh"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Xoa)
        Me.GroupBox3.Controls.Add(Me.Sua)
        Me.GroupBox3.Controls.Add(Me.But1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.H_te)
        Me.GroupBox3.Controls.Add(Me.Story_Te)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'H_te
        '
        resources.ApplyResources(Me.H_te, "H_te")
        Me.H_te.ForeColor = System.Drawing.Color.Blue
        Me.H_te.Name = "H_te"
        '
        'Story_Te
        '
        resources.ApplyResources(Me.Story_Te, "Story_Te")
        Me.Story_Te.ForeColor = System.Drawing.Color.Blue
        Me.Story_Te.Name = "Story_Te"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ButGT)
        Me.Controls.Add(Me.Exel)
        Me.Controls.Add(Me.Tinhtoan)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DGPHIY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGMoldal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGBuild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGCentermass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGGD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGTuongquan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGPOINTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGPONTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGDV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGStory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
