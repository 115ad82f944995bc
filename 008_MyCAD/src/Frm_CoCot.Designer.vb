<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CoCot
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CB_Chocot = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.CB_LoaiMong = New System.Windows.Forms.ComboBox
        Me.TB_abv = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TE_CAOTRINHCOCOT = New System.Windows.Forms.TextBox
        Me.TE_CDAINEO = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.KC_DAICOCOT = New System.Windows.Forms.TextBox
        Me.TE_CHIEUCAODAICOC = New System.Windows.Forms.TextBox
        Me.TE_DKCOCOT = New System.Windows.Forms.TextBox
        Me.TE_CHIEUSAUMONG = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox_cotcot = New System.Windows.Forms.CheckBox
        Me.co1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.co9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CB_Chocot
        '
        Me.CB_Chocot.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Chocot.ForeColor = System.Drawing.Color.Blue
        Me.CB_Chocot.FormattingEnabled = True
        Me.CB_Chocot.Items.AddRange(New Object() {"Không sole", "Sole"})
        Me.CB_Chocot.Location = New System.Drawing.Point(128, 441)
        Me.CB_Chocot.Name = "CB_Chocot"
        Me.CB_Chocot.Size = New System.Drawing.Size(100, 24)
        Me.CB_Chocot.TabIndex = 1
        Me.CB_Chocot.Text = "Không sole"
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(489, 441)
        Me.Button3.Margin = New System.Windows.Forms.Padding(5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 47)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Hủy"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(336, 441)
        Me.Button10.Margin = New System.Windows.Forms.Padding(5)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(120, 47)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "Draw"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(10, 444)
        Me.Label26.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 16)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Thép chờ cột"
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column14, Me.Column13})
        Me.DataGridView2.Location = New System.Drawing.Point(64, 158)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(292, 174)
        Me.DataGridView2.TabIndex = 60
        Me.DataGridView2.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "SH"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "L1"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "L2"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "L3"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "L4"
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.HeaderText = "DK"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "SL"
        Me.Column12.Name = "Column12"
        '
        'Column14
        '
        Me.Column14.HeaderText = "SCK"
        Me.Column14.Name = "Column14"
        '
        'Column13
        '
        Me.Column13.HeaderText = "SHAPE"
        Me.Column13.Name = "Column13"
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.co1, Me.co2, Me.co3, Me.co4, Me.co5, Me.co6, Me.co7, Me.co8, Me.co9})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 16)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(502, 171)
        Me.DataGridView1.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.CB_LoaiMong)
        Me.GroupBox4.Controls.Add(Me.TB_abv)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.TE_CAOTRINHCOCOT)
        Me.GroupBox4.Controls.Add(Me.TE_CDAINEO)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.KC_DAICOCOT)
        Me.GroupBox4.Controls.Add(Me.TE_CHIEUCAODAICOC)
        Me.GroupBox4.Controls.Add(Me.TE_DKCOCOT)
        Me.GroupBox4.Controls.Add(Me.TE_CHIEUSAUMONG)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(220, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(293, 234)
        Me.GroupBox4.TabIndex = 64
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thông tin thép"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(14, 209)
        Me.Label23.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 17)
        Me.Label23.TabIndex = 64
        Me.Label23.Text = "abv (mm)"
        '
        'CB_LoaiMong
        '
        Me.CB_LoaiMong.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_LoaiMong.ForeColor = System.Drawing.Color.Blue
        Me.CB_LoaiMong.FormattingEnabled = True
        Me.CB_LoaiMong.Items.AddRange(New Object() {"Móng cọc", "Móng nông"})
        Me.CB_LoaiMong.Location = New System.Drawing.Point(187, 22)
        Me.CB_LoaiMong.Name = "CB_LoaiMong"
        Me.CB_LoaiMong.Size = New System.Drawing.Size(100, 24)
        Me.CB_LoaiMong.TabIndex = 0
        Me.CB_LoaiMong.Text = "Móng cọc"
        '
        'TB_abv
        '
        Me.TB_abv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_abv.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_abv.Location = New System.Drawing.Point(188, 206)
        Me.TB_abv.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_abv.Name = "TB_abv"
        Me.TB_abv.Size = New System.Drawing.Size(48, 22)
        Me.TB_abv.TabIndex = 7
        Me.TB_abv.Text = "30"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 17)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Loại móng:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(14, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 17)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "Cao trình A:"
        '
        'TE_CAOTRINHCOCOT
        '
        Me.TE_CAOTRINHCOCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CAOTRINHCOCOT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CAOTRINHCOCOT.Location = New System.Drawing.Point(187, 52)
        Me.TE_CAOTRINHCOCOT.Name = "TE_CAOTRINHCOCOT"
        Me.TE_CAOTRINHCOCOT.Size = New System.Drawing.Size(78, 23)
        Me.TE_CAOTRINHCOCOT.TabIndex = 1
        Me.TE_CAOTRINHCOCOT.Text = "+0.000"
        Me.TE_CAOTRINHCOCOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TE_CDAINEO
        '
        Me.TE_CDAINEO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CDAINEO.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CDAINEO.Location = New System.Drawing.Point(187, 81)
        Me.TE_CDAINEO.Name = "TE_CDAINEO"
        Me.TE_CDAINEO.Size = New System.Drawing.Size(78, 23)
        Me.TE_CDAINEO.TabIndex = 2
        Me.TE_CDAINEO.Text = "600"
        Me.TE_CDAINEO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(14, 177)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(64, 17)
        Me.Label33.TabIndex = 63
        Me.Label33.Text = "Thép đai"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(14, 84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 17)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "Chiều dài neo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 17)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Chiều cao móng Hđ(mm):"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(14, 113)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(121, 17)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Chiều sâu H(mm):"
        '
        'KC_DAICOCOT
        '
        Me.KC_DAICOCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KC_DAICOCOT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KC_DAICOCOT.Location = New System.Drawing.Point(241, 174)
        Me.KC_DAICOCOT.Name = "KC_DAICOCOT"
        Me.KC_DAICOCOT.Size = New System.Drawing.Size(41, 23)
        Me.KC_DAICOCOT.TabIndex = 6
        Me.KC_DAICOCOT.Text = "100"
        Me.KC_DAICOCOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TE_CHIEUCAODAICOC
        '
        Me.TE_CHIEUCAODAICOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CHIEUCAODAICOC.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CHIEUCAODAICOC.Location = New System.Drawing.Point(187, 139)
        Me.TE_CHIEUCAODAICOC.Name = "TE_CHIEUCAODAICOC"
        Me.TE_CHIEUCAODAICOC.Size = New System.Drawing.Size(78, 23)
        Me.TE_CHIEUCAODAICOC.TabIndex = 4
        Me.TE_CHIEUCAODAICOC.Text = "700"
        Me.TE_CHIEUCAODAICOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TE_DKCOCOT
        '
        Me.TE_DKCOCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_DKCOCOT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_DKCOCOT.Location = New System.Drawing.Point(188, 174)
        Me.TE_DKCOCOT.Name = "TE_DKCOCOT"
        Me.TE_DKCOCOT.Size = New System.Drawing.Size(29, 23)
        Me.TE_DKCOCOT.TabIndex = 5
        Me.TE_DKCOCOT.Text = "6"
        Me.TE_DKCOCOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TE_CHIEUSAUMONG
        '
        Me.TE_CHIEUSAUMONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CHIEUSAUMONG.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CHIEUSAUMONG.Location = New System.Drawing.Point(187, 110)
        Me.TE_CHIEUSAUMONG.Name = "TE_CHIEUSAUMONG"
        Me.TE_CHIEUSAUMONG.Size = New System.Drawing.Size(78, 23)
        Me.TE_CHIEUSAUMONG.TabIndex = 3
        Me.TE_CHIEUSAUMONG.Text = "700"
        Me.TE_CHIEUSAUMONG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(166, 177)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(16, 17)
        Me.Label34.TabIndex = 63
        Me.Label34.Text = "d"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(224, 177)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 17)
        Me.Label32.TabIndex = 63
        Me.Label32.Text = "a"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel2.Controls.Add(Me.DataGridView2)
        Me.Panel2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Panel2.Location = New System.Drawing.Point(520, 22)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(400, 400)
        Me.Panel2.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.E2
        Me.PictureBox1.Location = New System.Drawing.Point(3, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(203, 213)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 61
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(209, 234)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Shape"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 235)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(508, 190)
        Me.GroupBox2.TabIndex = 66
        Me.GroupBox2.TabStop = False
        '
        'CheckBox_cotcot
        '
        Me.CheckBox_cotcot.AutoSize = True
        Me.CheckBox_cotcot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_cotcot.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox_cotcot.Location = New System.Drawing.Point(128, 473)
        Me.CheckBox_cotcot.Name = "CheckBox_cotcot"
        Me.CheckBox_cotcot.Size = New System.Drawing.Size(101, 20)
        Me.CheckBox_cotcot.TabIndex = 67
        Me.CheckBox_cotcot.Text = "Cổ cột tròn"
        Me.CheckBox_cotcot.UseVisualStyleBackColor = True
        '
        'co1
        '
        Me.co1.HeaderText = "Tên cổ cột"
        Me.co1.Name = "co1"
        '
        'co2
        '
        Me.co2.HeaderText = "Số lượng"
        Me.co2.Name = "co2"
        '
        'co3
        '
        Me.co3.HeaderText = "B cổ cột X (mm)"
        Me.co3.Name = "co3"
        '
        'co4
        '
        Me.co4.HeaderText = "H cổ cột Y (mm)"
        Me.co4.Name = "co4"
        '
        'co5
        '
        Me.co5.HeaderText = "ĐK thép góc"
        Me.co5.Name = "co5"
        '
        'co6
        '
        Me.co6.HeaderText = "Số thanh bổ sung cạnh X"
        Me.co6.Name = "co6"
        '
        'co7
        '
        Me.co7.HeaderText = "ĐK thanh bổ sung cạnh X"
        Me.co7.Name = "co7"
        Me.co7.Visible = False
        '
        'co8
        '
        Me.co8.HeaderText = "Số thanh bổ sung cạnh Y"
        Me.co8.Name = "co8"
        '
        'co9
        '
        Me.co9.HeaderText = "ĐK thanh bổ sung cạnh Y"
        Me.co9.Name = "co9"
        Me.co9.Visible = False
        '
        'Frm_CoCot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(927, 505)
        Me.Controls.Add(Me.CheckBox_cotcot)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.CB_Chocot)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Frm_CoCot"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft| Thép chờ cổ cột"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB_Chocot As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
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
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CB_LoaiMong As System.Windows.Forms.ComboBox
    Friend WithEvents TB_abv As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TE_CAOTRINHCOCOT As System.Windows.Forms.TextBox
    Friend WithEvents TE_CDAINEO As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents KC_DAICOCOT As System.Windows.Forms.TextBox
    Friend WithEvents TE_CHIEUCAODAICOC As System.Windows.Forms.TextBox
    Friend WithEvents TE_DKCOCOT As System.Windows.Forms.TextBox
    Friend WithEvents TE_CHIEUSAUMONG As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_cotcot As System.Windows.Forms.CheckBox
    Friend WithEvents co1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents co9 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
