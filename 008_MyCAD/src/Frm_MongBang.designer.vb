Partial Class Frm_MongBang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CB_Thepso3 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TB_ChieucaoH2 = New System.Windows.Forms.TextBox()
        Me.TB_berongb2 = New System.Windows.Forms.TextBox()
        Me.TB_ChieucaoH1 = New System.Windows.Forms.TextBox()
        Me.Tb_caotrinh = New System.Windows.Forms.TextBox()
        Me.TB_berongB1 = New System.Windows.Forms.TextBox()
        Me.TB_ChieucaoH = New System.Windows.Forms.TextBox()
        Me.TB_berongB = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CB_Thepbosung = New System.Windows.Forms.CheckBox()
        Me.TB_SLDM1 = New System.Windows.Forms.TextBox()
        Me.CB_DAIGIA = New System.Windows.Forms.ComboBox()
        Me.TB_SLDM2 = New System.Windows.Forms.TextBox()
        Me.CB_DK4 = New System.Windows.Forms.ComboBox()
        Me.TB_THEPGIA = New System.Windows.Forms.TextBox()
        Me.CB_DK3 = New System.Windows.Forms.ComboBox()
        Me.CB_KCDAID1 = New System.Windows.Forms.TextBox()
        Me.TB_DAID1 = New System.Windows.Forms.ComboBox()
        Me.TB_KC3 = New System.Windows.Forms.TextBox()
        Me.CB_THEPGIA = New System.Windows.Forms.ComboBox()
        Me.TB_KC4 = New System.Windows.Forms.TextBox()
        Me.CB_DKDM2 = New System.Windows.Forms.ComboBox()
        Me.TB_KCDAIGIA = New System.Windows.Forms.TextBox()
        Me.CB_DKDM1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CHECKB_GOPMONG = New System.Windows.Forms.CheckBox()
        Me.TB_abaove = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column14, Me.Column13})
        Me.DataGridView2.Location = New System.Drawing.Point(102, 371)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(348, 108)
        Me.DataGridView2.TabIndex = 59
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
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.DataGridView1.Location = New System.Drawing.Point(16, 282)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(509, 251)
        Me.DataGridView1.TabIndex = 54
        '
        'Column1
        '
        Me.Column1.HeaderText = "Tên CK"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Chiều dài"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "S.lượng"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "L - trái"
        Me.Column4.Name = "Column4"
        Me.Column4.ToolTipText = "Đầu thừa bên phải so với dầm móng"
        '
        'Column5
        '
        Me.Column5.HeaderText = "L - phải"
        Me.Column5.Name = "Column5"
        Me.Column5.ToolTipText = "Đầu thừa bên phải so với dầm móng"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CB_Thepso3)
        Me.GroupBox3.Location = New System.Drawing.Point(543, 282)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(312, 57)
        Me.GroupBox3.TabIndex = 53
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Thép số 3"
        '
        'CB_Thepso3
        '
        Me.CB_Thepso3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Thepso3.ForeColor = System.Drawing.Color.Blue
        Me.CB_Thepso3.FormattingEnabled = True
        Me.CB_Thepso3.Items.AddRange(New Object() {"Uốn lên", "Để thẳng"})
        Me.CB_Thepso3.Location = New System.Drawing.Point(12, 22)
        Me.CB_Thepso3.Name = "CB_Thepso3"
        Me.CB_Thepso3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Thepso3.Size = New System.Drawing.Size(102, 24)
        Me.CB_Thepso3.TabIndex = 0
        Me.CB_Thepso3.Text = "Để thẳng"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TB_ChieucaoH2)
        Me.GroupBox1.Controls.Add(Me.TB_berongb2)
        Me.GroupBox1.Controls.Add(Me.TB_ChieucaoH1)
        Me.GroupBox1.Controls.Add(Me.Tb_caotrinh)
        Me.GroupBox1.Controls.Add(Me.TB_berongB1)
        Me.GroupBox1.Controls.Add(Me.TB_ChieucaoH)
        Me.GroupBox1.Controls.Add(Me.TB_berongB)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(222, 263)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hình dáng tiết diện"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 226)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 17)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "H2 (mm)........."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 17)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "B2 (mm).........."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Cao trình (m)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 197)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 17)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "H1 (mm)........."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 17)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "B1 (mm).........."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 17)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "H (mm)..........."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 17)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "B (mm)............"
        '
        'TB_ChieucaoH2
        '
        Me.TB_ChieucaoH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChieucaoH2.ForeColor = System.Drawing.Color.Blue
        Me.TB_ChieucaoH2.Location = New System.Drawing.Point(121, 223)
        Me.TB_ChieucaoH2.Name = "TB_ChieucaoH2"
        Me.TB_ChieucaoH2.Size = New System.Drawing.Size(83, 23)
        Me.TB_ChieucaoH2.TabIndex = 6
        Me.TB_ChieucaoH2.Text = "200"
        Me.TB_ChieucaoH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_berongb2
        '
        Me.TB_berongb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_berongb2.ForeColor = System.Drawing.Color.Blue
        Me.TB_berongb2.Location = New System.Drawing.Point(121, 130)
        Me.TB_berongb2.Name = "TB_berongb2"
        Me.TB_berongb2.Size = New System.Drawing.Size(83, 23)
        Me.TB_berongb2.TabIndex = 3
        Me.TB_berongb2.Text = "350"
        Me.TB_berongb2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_ChieucaoH1
        '
        Me.TB_ChieucaoH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChieucaoH1.ForeColor = System.Drawing.Color.Blue
        Me.TB_ChieucaoH1.Location = New System.Drawing.Point(121, 194)
        Me.TB_ChieucaoH1.Name = "TB_ChieucaoH1"
        Me.TB_ChieucaoH1.Size = New System.Drawing.Size(83, 23)
        Me.TB_ChieucaoH1.TabIndex = 5
        Me.TB_ChieucaoH1.Text = "200"
        Me.TB_ChieucaoH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tb_caotrinh
        '
        Me.Tb_caotrinh.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_caotrinh.ForeColor = System.Drawing.Color.Blue
        Me.Tb_caotrinh.Location = New System.Drawing.Point(121, 29)
        Me.Tb_caotrinh.Name = "Tb_caotrinh"
        Me.Tb_caotrinh.Size = New System.Drawing.Size(83, 23)
        Me.Tb_caotrinh.TabIndex = 0
        Me.Tb_caotrinh.Text = "+0.000"
        Me.Tb_caotrinh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_berongB1
        '
        Me.TB_berongB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_berongB1.ForeColor = System.Drawing.Color.Blue
        Me.TB_berongB1.Location = New System.Drawing.Point(121, 101)
        Me.TB_berongB1.Name = "TB_berongB1"
        Me.TB_berongB1.Size = New System.Drawing.Size(83, 23)
        Me.TB_berongB1.TabIndex = 2
        Me.TB_berongB1.Text = "350"
        Me.TB_berongB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_ChieucaoH
        '
        Me.TB_ChieucaoH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_ChieucaoH.ForeColor = System.Drawing.Color.Blue
        Me.TB_ChieucaoH.Location = New System.Drawing.Point(121, 165)
        Me.TB_ChieucaoH.Name = "TB_ChieucaoH"
        Me.TB_ChieucaoH.Size = New System.Drawing.Size(83, 23)
        Me.TB_ChieucaoH.TabIndex = 4
        Me.TB_ChieucaoH.Text = "600"
        Me.TB_ChieucaoH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_berongB
        '
        Me.TB_berongB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_berongB.ForeColor = System.Drawing.Color.Blue
        Me.TB_berongB.Location = New System.Drawing.Point(121, 72)
        Me.TB_berongB.Name = "TB_berongB"
        Me.TB_berongB.Size = New System.Drawing.Size(83, 23)
        Me.TB_berongB.TabIndex = 1
        Me.TB_berongB.Text = "300"
        Me.TB_berongB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.CB_Thepbosung)
        Me.GroupBox2.Controls.Add(Me.TB_SLDM1)
        Me.GroupBox2.Controls.Add(Me.CB_DAIGIA)
        Me.GroupBox2.Controls.Add(Me.TB_SLDM2)
        Me.GroupBox2.Controls.Add(Me.CB_DK4)
        Me.GroupBox2.Controls.Add(Me.TB_THEPGIA)
        Me.GroupBox2.Controls.Add(Me.CB_DK3)
        Me.GroupBox2.Controls.Add(Me.CB_KCDAID1)
        Me.GroupBox2.Controls.Add(Me.TB_DAID1)
        Me.GroupBox2.Controls.Add(Me.TB_KC3)
        Me.GroupBox2.Controls.Add(Me.CB_THEPGIA)
        Me.GroupBox2.Controls.Add(Me.TB_KC4)
        Me.GroupBox2.Controls.Add(Me.CB_DKDM2)
        Me.GroupBox2.Controls.Add(Me.TB_KCDAIGIA)
        Me.GroupBox2.Controls.Add(Me.CB_DKDM1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(249, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 263)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thép móng"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Thép dầm móng (1)"
        '
        'CB_Thepbosung
        '
        Me.CB_Thepbosung.AutoSize = True
        Me.CB_Thepbosung.Location = New System.Drawing.Point(27, 177)
        Me.CB_Thepbosung.Name = "CB_Thepbosung"
        Me.CB_Thepbosung.Size = New System.Drawing.Size(115, 21)
        Me.CB_Thepbosung.TabIndex = 38
        Me.CB_Thepbosung.Text = "Thép bổ sung"
        Me.CB_Thepbosung.UseVisualStyleBackColor = True
        '
        'TB_SLDM1
        '
        Me.TB_SLDM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_SLDM1.ForeColor = System.Drawing.Color.Blue
        Me.TB_SLDM1.Location = New System.Drawing.Point(167, 20)
        Me.TB_SLDM1.Name = "TB_SLDM1"
        Me.TB_SLDM1.Size = New System.Drawing.Size(34, 23)
        Me.TB_SLDM1.TabIndex = 0
        Me.TB_SLDM1.Text = "3"
        Me.TB_SLDM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_DAIGIA
        '
        Me.CB_DAIGIA.Enabled = False
        Me.CB_DAIGIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_DAIGIA.ForeColor = System.Drawing.Color.Blue
        Me.CB_DAIGIA.FormattingEnabled = True
        Me.CB_DAIGIA.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CB_DAIGIA.Location = New System.Drawing.Point(167, 233)
        Me.CB_DAIGIA.Name = "CB_DAIGIA"
        Me.CB_DAIGIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DAIGIA.Size = New System.Drawing.Size(43, 24)
        Me.CB_DAIGIA.TabIndex = 12
        Me.CB_DAIGIA.Text = "8"
        '
        'TB_SLDM2
        '
        Me.TB_SLDM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_SLDM2.ForeColor = System.Drawing.Color.Blue
        Me.TB_SLDM2.Location = New System.Drawing.Point(167, 49)
        Me.TB_SLDM2.Name = "TB_SLDM2"
        Me.TB_SLDM2.Size = New System.Drawing.Size(34, 23)
        Me.TB_SLDM2.TabIndex = 2
        Me.TB_SLDM2.Text = "3"
        Me.TB_SLDM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_DK4
        '
        Me.CB_DK4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_DK4.ForeColor = System.Drawing.Color.Blue
        Me.CB_DK4.FormattingEnabled = True
        Me.CB_DK4.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CB_DK4.Location = New System.Drawing.Point(167, 142)
        Me.CB_DK4.Name = "CB_DK4"
        Me.CB_DK4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DK4.Size = New System.Drawing.Size(43, 24)
        Me.CB_DK4.TabIndex = 8
        Me.CB_DK4.Text = "10"
        '
        'TB_THEPGIA
        '
        Me.TB_THEPGIA.Enabled = False
        Me.TB_THEPGIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_THEPGIA.ForeColor = System.Drawing.Color.Blue
        Me.TB_THEPGIA.Location = New System.Drawing.Point(167, 201)
        Me.TB_THEPGIA.Name = "TB_THEPGIA"
        Me.TB_THEPGIA.Size = New System.Drawing.Size(34, 23)
        Me.TB_THEPGIA.TabIndex = 10
        Me.TB_THEPGIA.Text = "2"
        Me.TB_THEPGIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_DK3
        '
        Me.CB_DK3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_DK3.ForeColor = System.Drawing.Color.Blue
        Me.CB_DK3.FormattingEnabled = True
        Me.CB_DK3.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CB_DK3.Location = New System.Drawing.Point(167, 110)
        Me.CB_DK3.Name = "CB_DK3"
        Me.CB_DK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DK3.Size = New System.Drawing.Size(43, 24)
        Me.CB_DK3.TabIndex = 6
        Me.CB_DK3.Text = "10"
        '
        'CB_KCDAID1
        '
        Me.CB_KCDAID1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_KCDAID1.ForeColor = System.Drawing.Color.Blue
        Me.CB_KCDAID1.Location = New System.Drawing.Point(216, 79)
        Me.CB_KCDAID1.Name = "CB_KCDAID1"
        Me.CB_KCDAID1.Size = New System.Drawing.Size(34, 23)
        Me.CB_KCDAID1.TabIndex = 5
        Me.CB_KCDAID1.Text = "150"
        Me.CB_KCDAID1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_DAID1
        '
        Me.TB_DAID1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_DAID1.ForeColor = System.Drawing.Color.Blue
        Me.TB_DAID1.FormattingEnabled = True
        Me.TB_DAID1.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.TB_DAID1.Location = New System.Drawing.Point(167, 78)
        Me.TB_DAID1.Name = "TB_DAID1"
        Me.TB_DAID1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TB_DAID1.Size = New System.Drawing.Size(43, 24)
        Me.TB_DAID1.TabIndex = 4
        Me.TB_DAID1.Text = "8"
        '
        'TB_KC3
        '
        Me.TB_KC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_KC3.ForeColor = System.Drawing.Color.Blue
        Me.TB_KC3.Location = New System.Drawing.Point(216, 111)
        Me.TB_KC3.Name = "TB_KC3"
        Me.TB_KC3.Size = New System.Drawing.Size(34, 23)
        Me.TB_KC3.TabIndex = 7
        Me.TB_KC3.Text = "150"
        Me.TB_KC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_THEPGIA
        '
        Me.CB_THEPGIA.Enabled = False
        Me.CB_THEPGIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_THEPGIA.ForeColor = System.Drawing.Color.Blue
        Me.CB_THEPGIA.FormattingEnabled = True
        Me.CB_THEPGIA.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CB_THEPGIA.Location = New System.Drawing.Point(207, 201)
        Me.CB_THEPGIA.Name = "CB_THEPGIA"
        Me.CB_THEPGIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_THEPGIA.Size = New System.Drawing.Size(43, 24)
        Me.CB_THEPGIA.TabIndex = 11
        Me.CB_THEPGIA.Text = "12"
        '
        'TB_KC4
        '
        Me.TB_KC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_KC4.ForeColor = System.Drawing.Color.Blue
        Me.TB_KC4.Location = New System.Drawing.Point(216, 143)
        Me.TB_KC4.Name = "TB_KC4"
        Me.TB_KC4.Size = New System.Drawing.Size(34, 23)
        Me.TB_KC4.TabIndex = 9
        Me.TB_KC4.Text = "150"
        Me.TB_KC4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_DKDM2
        '
        Me.CB_DKDM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_DKDM2.ForeColor = System.Drawing.Color.Blue
        Me.CB_DKDM2.FormattingEnabled = True
        Me.CB_DKDM2.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CB_DKDM2.Location = New System.Drawing.Point(207, 49)
        Me.CB_DKDM2.Name = "CB_DKDM2"
        Me.CB_DKDM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DKDM2.Size = New System.Drawing.Size(43, 24)
        Me.CB_DKDM2.TabIndex = 3
        Me.CB_DKDM2.Text = "18"
        '
        'TB_KCDAIGIA
        '
        Me.TB_KCDAIGIA.Enabled = False
        Me.TB_KCDAIGIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_KCDAIGIA.ForeColor = System.Drawing.Color.Blue
        Me.TB_KCDAIGIA.Location = New System.Drawing.Point(216, 234)
        Me.TB_KCDAIGIA.Name = "TB_KCDAIGIA"
        Me.TB_KCDAIGIA.Size = New System.Drawing.Size(34, 23)
        Me.TB_KCDAIGIA.TabIndex = 13
        Me.TB_KCDAIGIA.Text = "300"
        Me.TB_KCDAIGIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_DKDM1
        '
        Me.CB_DKDM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_DKDM1.ForeColor = System.Drawing.Color.Blue
        Me.CB_DKDM1.FormattingEnabled = True
        Me.CB_DKDM1.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CB_DKDM1.Location = New System.Drawing.Point(207, 20)
        Me.CB_DKDM1.Name = "CB_DKDM1"
        Me.CB_DKDM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DKDM1.Size = New System.Drawing.Size(43, 24)
        Me.CB_DKDM1.TabIndex = 1
        Me.CB_DKDM1.Text = "18"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Thép dầm móng (2)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(24, 236)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 17)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Đai giá (d2)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Thép giá (G)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Thép bản móng (4)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 17)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Đai dầm móng (d1)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Thép bản móng (3)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.CHECKB_GOPMONG)
        Me.GroupBox4.Controls.Add(Me.TB_abaove)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(543, 345)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(312, 188)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thông số khác"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(247, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Lớp bảo vệ (mm)................................."
        '
        'CHECKB_GOPMONG
        '
        Me.CHECKB_GOPMONG.AutoSize = True
        Me.CHECKB_GOPMONG.Checked = True
        Me.CHECKB_GOPMONG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHECKB_GOPMONG.Location = New System.Drawing.Point(11, 94)
        Me.CHECKB_GOPMONG.Name = "CHECKB_GOPMONG"
        Me.CHECKB_GOPMONG.Size = New System.Drawing.Size(93, 21)
        Me.CHECKB_GOPMONG.TabIndex = 49
        Me.CHECKB_GOPMONG.Text = "Gộp móng"
        Me.CHECKB_GOPMONG.UseVisualStyleBackColor = True
        '
        'TB_abaove
        '
        Me.TB_abaove.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_abaove.ForeColor = System.Drawing.Color.Blue
        Me.TB_abaove.Location = New System.Drawing.Point(259, 26)
        Me.TB_abaove.Name = "TB_abaove"
        Me.TB_abaove.Size = New System.Drawing.Size(48, 23)
        Me.TB_abaove.TabIndex = 0
        Me.TB_abaove.Text = "30"
        Me.TB_abaove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(258, 55)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 30)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = ">>"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(157, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Đo chiều dài dầm móng"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(743, 12)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(112, 17)
        Me.LinkLabel1.TabIndex = 58
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://vendor-site.example/"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(454, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(322, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.DataGridView2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(875, 608)
        Me.Panel1.TabIndex = 61
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlText
        Me.PictureBox1.Image = My.Resources.Resources.MB1
        Me.PictureBox1.Location = New System.Drawing.Point(543, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(315, 251)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(0, 539)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(875, 69)
        Me.Panel2.TabIndex = 62
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.SystemColors.Menu
        Me.Button4.Image = My.Resources.Resources.help_240px1
        Me.Button4.Location = New System.Drawing.Point(8, 15)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(38, 41)
        Me.Button4.TabIndex = 62
        Me.Button4.UseVisualStyleBackColor = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(718, 38)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(135, 17)
        Me.LinkLabel2.TabIndex = 61
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "COP. Trần Minh Khoa"
        '
        'Frm_MongBang
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(875, 608)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Frm_MongBang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft| Vẽ móng băng"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
