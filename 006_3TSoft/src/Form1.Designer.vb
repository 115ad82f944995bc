<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WinloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EQLoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProkonWallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Columns55742012ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlabsSAFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoltToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Khoidong = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.THONGBAO = New System.Windows.Forms.ToolStripMenuItem()
        Me.BêTôngToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProkonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Columns974ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Pier974ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SafeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Columns5574ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KếtCấuThépToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.New1 = New System.Windows.Forms.LinkLabel()
        Me.New2 = New System.Windows.Forms.LinkLabel()
        Me.New3 = New System.Windows.Forms.LinkLabel()
        Me.DG1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Bolts = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.QiuckCal = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BotlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "BELVATRO-Soft"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(104, 48)
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.BêTôngToolStripMenuItem, Me.KếtCấuThépToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(286, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WinloadToolStripMenuItem, Me.EQLoadToolStripMenuItem, Me.ToolStripSeparator5, Me.ToolStripTextBox1, Me.ToolStripMenuItem3, Me.ToolStripSeparator2, Me.ToolStripMenuItem4, Me.ProkonWallToolStripMenuItem, Me.ToolStripSeparator3, Me.Columns55742012ToolStripMenuItem, Me.SlabsSAFEToolStripMenuItem, Me.ToolStripSeparator4, Me.BoltToolStripMenuItem})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(53, 20)
        Me.ToolStripMenuItem1.Text = "Menu"
        '
        'WinloadToolStripMenuItem
        '
        Me.WinloadToolStripMenuItem.Image = CType(resources.GetObject("WinloadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WinloadToolStripMenuItem.Name = "WinloadToolStripMenuItem"
        Me.WinloadToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.WinloadToolStripMenuItem.Text = "Winload"
        '
        'EQLoadToolStripMenuItem
        '
        Me.EQLoadToolStripMenuItem.Image = CType(resources.GetObject("EQLoadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EQLoadToolStripMenuItem.Name = "EQLoadToolStripMenuItem"
        Me.EQLoadToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.EQLoadToolStripMenuItem.Text = "EQ Load"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Image = My.Resources.Resources.Rebar
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripTextBox1.Text = "Tra thép"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.Quickcalculate1
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripMenuItem3.Text = "Tính nhanh"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources._3T_PROKONCOLUMNS__1_
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripMenuItem4.Text = "Prokon Columns"
        '
        'ProkonWallToolStripMenuItem
        '
        Me.ProkonWallToolStripMenuItem.Image = My.Resources.Resources.Prokonwall__1_
        Me.ProkonWallToolStripMenuItem.Name = "ProkonWallToolStripMenuItem"
        Me.ProkonWallToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ProkonWallToolStripMenuItem.Text = "Prokon Wall"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        'Columns55742012ToolStripMenuItem
        '
        Me.Columns55742012ToolStripMenuItem.Image = My.Resources.Resources._5574_2012
        Me.Columns55742012ToolStripMenuItem.Name = "Columns55742012ToolStripMenuItem"
        Me.Columns55742012ToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.Columns55742012ToolStripMenuItem.Text = "Columns 5574-2012"
        '
        'SlabsSAFEToolStripMenuItem
        '
        Me.SlabsSAFEToolStripMenuItem.Image = My.Resources.Resources.safe_48x48
        Me.SlabsSAFEToolStripMenuItem.Name = "SlabsSAFEToolStripMenuItem"
        Me.SlabsSAFEToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.SlabsSAFEToolStripMenuItem.Text = "Slabs SAFE"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(188, 6)
        '
        'BoltToolStripMenuItem
        '
        Me.BoltToolStripMenuItem.Name = "BoltToolStripMenuItem"
        Me.BoltToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.BoltToolStripMenuItem.Text = "Bolts"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Khoidong, Me.ShowToolStripMenuItem1, Me.UpdateToolStripMenuItem, Me.THONGBAO})
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripMenuItem2.Text = "Công cụ"
        '
        'Khoidong
        '
        Me.Khoidong.CheckOnClick = True
        Me.Khoidong.Name = "Khoidong"
        Me.Khoidong.Size = New System.Drawing.Size(226, 22)
        Me.Khoidong.Text = "Khởi động cùng Windown"
        '
        'ShowToolStripMenuItem1
        '
        Me.ShowToolStripMenuItem1.Name = "ShowToolStripMenuItem1"
        Me.ShowToolStripMenuItem1.Size = New System.Drawing.Size(226, 22)
        Me.ShowToolStripMenuItem1.Text = "Bài viết đã đăng"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.UpdateToolStripMenuItem.Text = "Update"
        '
        'THONGBAO
        '
        Me.THONGBAO.CheckOnClick = True
        Me.THONGBAO.Name = "THONGBAO"
        Me.THONGBAO.Size = New System.Drawing.Size(226, 22)
        Me.THONGBAO.Text = "Thông báo update"
        '
        'BêTôngToolStripMenuItem
        '
        Me.BêTôngToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProkonToolStripMenuItem, Me.SafeToolStripMenuItem, Me.Columns5574ToolStripMenuItem})
        Me.BêTôngToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BêTôngToolStripMenuItem.Name = "BêTôngToolStripMenuItem"
        Me.BêTôngToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.BêTôngToolStripMenuItem.Text = "Bê tông"
        Me.BêTôngToolStripMenuItem.Visible = False
        '
        'ProkonToolStripMenuItem
        '
        Me.ProkonToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Columns974ToolStripMenuItem, Me.ToolStripSeparator1, Me.Pier974ToolStripMenuItem})
        Me.ProkonToolStripMenuItem.Image = CType(resources.GetObject("ProkonToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProkonToolStripMenuItem.Name = "ProkonToolStripMenuItem"
        Me.ProkonToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ProkonToolStripMenuItem.Text = "Prokon"
        '
        'Columns974ToolStripMenuItem
        '
        Me.Columns974ToolStripMenuItem.Image = CType(resources.GetObject("Columns974ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Columns974ToolStripMenuItem.Name = "Columns974ToolStripMenuItem"
        Me.Columns974ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.Columns974ToolStripMenuItem.Text = "Prokon Importer Columns"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(223, 6)
        '
        'Pier974ToolStripMenuItem
        '
        Me.Pier974ToolStripMenuItem.Image = CType(resources.GetObject("Pier974ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Pier974ToolStripMenuItem.Name = "Pier974ToolStripMenuItem"
        Me.Pier974ToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.Pier974ToolStripMenuItem.Text = "Prokon Importer Wall"
        '
        'SafeToolStripMenuItem
        '
        Me.SafeToolStripMenuItem.Image = CType(resources.GetObject("SafeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SafeToolStripMenuItem.Name = "SafeToolStripMenuItem"
        Me.SafeToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SafeToolStripMenuItem.Text = "Safe"
        '
        'Columns5574ToolStripMenuItem
        '
        Me.Columns5574ToolStripMenuItem.Name = "Columns5574ToolStripMenuItem"
        Me.Columns5574ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Columns5574ToolStripMenuItem.Text = "Columns 5574"
        '
        'KếtCấuThépToolStripMenuItem
        '
        Me.KếtCấuThépToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KếtCấuThépToolStripMenuItem.Name = "KếtCấuThépToolStripMenuItem"
        Me.KếtCấuThépToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.KếtCấuThépToolStripMenuItem.Text = "Kết cấu thép"
        Me.KếtCấuThépToolStripMenuItem.Visible = False
        '
        'New1
        '
        Me.New1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.New1.Location = New System.Drawing.Point(11, 195)
        Me.New1.Name = "New1"
        Me.New1.Size = New System.Drawing.Size(268, 15)
        Me.New1.TabIndex = 3
        Me.New1.TabStop = True
        Me.New1.Text = "Tin Tức 1"
        '
        'New2
        '
        Me.New2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.New2.Location = New System.Drawing.Point(11, 213)
        Me.New2.Name = "New2"
        Me.New2.Size = New System.Drawing.Size(268, 15)
        Me.New2.TabIndex = 3
        Me.New2.TabStop = True
        Me.New2.Text = "Tin Tức 2"
        '
        'New3
        '
        Me.New3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.New3.Location = New System.Drawing.Point(11, 231)
        Me.New3.Name = "New3"
        Me.New3.Size = New System.Drawing.Size(268, 15)
        Me.New3.TabIndex = 3
        Me.New3.TabStop = True
        Me.New3.Text = "Tin Tức 3"
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DG1.Location = New System.Drawing.Point(304, 48)
        Me.DG1.Name = "DG1"
        Me.DG1.RowTemplate.Height = 24
        Me.DG1.Size = New System.Drawing.Size(96, 81)
        Me.DG1.TabIndex = 4
        Me.DG1.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Tenbv"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Link"
        Me.Column2.Name = "Column2"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(14, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(265, 155)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(257, 126)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Load"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(65, 7)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(50, 50)
        Me.Button10.TabIndex = 1
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Image = My.Resources.Resources.Windload111
        Me.Button9.Location = New System.Drawing.Point(7, 7)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 50)
        Me.Button9.TabIndex = 1
        Me.Button9.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(257, 126)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bê tông"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button2.Image = My.Resources.Resources.Beam50x50
        Me.Button2.Location = New System.Drawing.Point(181, 7)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 50)
        Me.Button2.TabIndex = 0
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(123, 7)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 50)
        Me.Button8.TabIndex = 0
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Image = My.Resources.Resources.Prokonwall__1_
        Me.Button7.Location = New System.Drawing.Point(65, 7)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 50)
        Me.Button7.TabIndex = 0
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = My.Resources.Resources._3T_PROKONCOLUMNS__1_
        Me.Button6.Location = New System.Drawing.Point(7, 7)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 50)
        Me.Button6.TabIndex = 0
        Me.Button6.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Bolts)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(257, 126)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Thép"
        '
        'Bolts
        '
        Me.Bolts.BackColor = System.Drawing.SystemColors.Control
        Me.Bolts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bolts.Image = CType(resources.GetObject("Bolts.Image"), System.Drawing.Image)
        Me.Bolts.Location = New System.Drawing.Point(7, 7)
        Me.Bolts.Margin = New System.Windows.Forms.Padding(4)
        Me.Bolts.Name = "Bolts"
        Me.Bolts.Size = New System.Drawing.Size(50, 50)
        Me.Bolts.TabIndex = 0
        Me.Bolts.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.QiuckCal)
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(257, 126)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tra nhanh"
        '
        'QiuckCal
        '
        Me.QiuckCal.BackColor = System.Drawing.SystemColors.Control
        Me.QiuckCal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.QiuckCal.Image = My.Resources.Resources.Quickcalculate1
        Me.QiuckCal.Location = New System.Drawing.Point(62, 6)
        Me.QiuckCal.Margin = New System.Windows.Forms.Padding(4)
        Me.QiuckCal.Name = "QiuckCal"
        Me.QiuckCal.Size = New System.Drawing.Size(50, 50)
        Me.QiuckCal.TabIndex = 0
        Me.QiuckCal.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.Rebar
        Me.Button1.Location = New System.Drawing.Point(5, 6)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 50)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = False
        '
        'BotlsToolStripMenuItem
        '
        Me.BotlsToolStripMenuItem.Image = CType(resources.GetObject("BotlsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BotlsToolStripMenuItem.Name = "BotlsToolStripMenuItem"
        Me.BotlsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BotlsToolStripMenuItem.Text = "Bu lông"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(286, 253)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DG1)
        Me.Controls.Add(Me.New3)
        Me.Controls.Add(Me.New2)
        Me.Controls.Add(Me.New1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QiuckCal As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Bolts As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BêTôngToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProkonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Columns974ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pier974ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WinloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EQLoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SafeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Khoidong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents New1 As System.Windows.Forms.LinkLabel
    Friend WithEvents New2 As System.Windows.Forms.LinkLabel
    Friend WithEvents New3 As System.Windows.Forms.LinkLabel
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents ShowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Columns5574ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents KếtCấuThépToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProkonWallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Columns55742012ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlabsSAFEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoltToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents THONGBAO As System.Windows.Forms.ToolStripMenuItem

End Class
