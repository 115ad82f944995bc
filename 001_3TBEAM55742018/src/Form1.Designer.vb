Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Section = New System.Windows.Forms.GroupBox()
        Me.Vitri = New System.Windows.Forms.ComboBox()
        Me.d2 = New System.Windows.Forms.TextBox()
        Me.n2 = New System.Windows.Forms.TextBox()
        Me.d1 = New System.Windows.Forms.TextBox()
        Me.n1 = New System.Windows.Forms.TextBox()
        Me.la_utk = New System.Windows.Forms.Label()
        Me.abv = New System.Windows.Forms.TextBox()
        Me.M = New System.Windows.Forms.TextBox()
        Me.H = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.B = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Tendam = New System.Windows.Forms.TextBox()
        Me.Atk = New System.Windows.Forms.Label()
        Me.Tang = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Hamluong = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Save = New System.Windows.Forms.Button()
        Me.Cotthep = New System.Windows.Forms.ComboBox()
        Me.Betong = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.XỉR = New System.Windows.Forms.Label()
        Me.Rb = New System.Windows.Forms.Label()
        Me.RS = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.La_h01 = New System.Windows.Forms.Label()
        Me.la_uyc = New System.Windows.Forms.Label()
        Me.La_Asyc1 = New System.Windows.Forms.Label()
        Me.la_ar = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.La_xim1 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.la_am1 = New System.Windows.Forms.Label()
        Me.la_hsat = New System.Windows.Forms.Label()
        Me.la_KL = New System.Windows.Forms.Label()
        Me.la_b1 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.la_M1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CT2 = New System.Windows.Forms.ComboBox()
        Me.BT2 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.RB2 = New System.Windows.Forms.Label()
        Me.Rs2 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Load = New System.Windows.Forms.Button()
        Me.Muy2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CôngCụToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XửLýToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.XuấtThuyếtMinhToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HướngDẫnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThôngTinToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.ThôngTinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Section.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Section
        '
        Me.Section.Controls.Add(Me.Vitri)
        Me.Section.Controls.Add(Me.d2)
        Me.Section.Controls.Add(Me.n2)
        Me.Section.Controls.Add(Me.d1)
        Me.Section.Controls.Add(Me.n1)
        Me.Section.Controls.Add(Me.la_utk)
        Me.Section.Controls.Add(Me.abv)
        Me.Section.Controls.Add(Me.M)
        Me.Section.Controls.Add(Me.H)
        Me.Section.Controls.Add(Me.Label50)
        Me.Section.Controls.Add(Me.B)
        Me.Section.Controls.Add(Me.Label49)
        Me.Section.Controls.Add(Me.Tendam)
        Me.Section.Controls.Add(Me.Atk)
        Me.Section.Controls.Add(Me.Tang)
        Me.Section.Controls.Add(Me.Label47)
        Me.Section.Controls.Add(Me.Label20)
        Me.Section.Controls.Add(Me.Label15)
        Me.Section.Controls.Add(Me.Label46)
        Me.Section.Controls.Add(Me.Label14)
        Me.Section.Controls.Add(Me.Label41)
        Me.Section.Controls.Add(Me.Label19)
        Me.Section.Controls.Add(Me.Label22)
        Me.Section.Controls.Add(Me.Label21)
        Me.Section.Controls.Add(Me.Label18)
        Me.Section.Controls.Add(Me.Label13)
        Me.Section.Controls.Add(Me.Label3)
        Me.Section.Controls.Add(Me.Label2)
        Me.Section.Controls.Add(Me.Label1)
        Me.Section.Location = New System.Drawing.Point(4, 105)
        Me.Section.Margin = New System.Windows.Forms.Padding(4)
        Me.Section.Name = "Section"
        Me.Section.Padding = New System.Windows.Forms.Padding(4)
        Me.Section.Size = New System.Drawing.Size(286, 373)
        Me.Section.TabIndex = 4
        Me.Section.TabStop = False
        Me.Section.Text = "Thông tin dầm"
        '
        'Vitri
        '
        Me.Vitri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vitri.ForeColor = System.Drawing.Color.Blue
        Me.Vitri.FormattingEnabled = True
        Me.Vitri.Items.AddRange(New Object() {"Trên", "Dưới"})
        Me.Vitri.Location = New System.Drawing.Point(180, 85)
        Me.Vitri.Name = "Vitri"
        Me.Vitri.Size = New System.Drawing.Size(84, 24)
        Me.Vitri.TabIndex = 2
        Me.Vitri.Text = "Trên"
        '
        'd2
        '
        Me.d2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.d2.ForeColor = System.Drawing.Color.Blue
        Me.d2.Location = New System.Drawing.Point(230, 288)
        Me.d2.Margin = New System.Windows.Forms.Padding(4)
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(34, 23)
        Me.d2.TabIndex = 10
        Me.d2.Text = "18"
        Me.d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n2
        '
        Me.n2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n2.ForeColor = System.Drawing.Color.Blue
        Me.n2.Location = New System.Drawing.Point(179, 288)
        Me.n2.Margin = New System.Windows.Forms.Padding(4)
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(34, 23)
        Me.n2.TabIndex = 9
        Me.n2.Text = "3"
        Me.n2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd1
        '
        Me.d1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.d1.ForeColor = System.Drawing.Color.Blue
        Me.d1.Location = New System.Drawing.Point(230, 259)
        Me.d1.Margin = New System.Windows.Forms.Padding(4)
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(34, 23)
        Me.d1.TabIndex = 8
        Me.d1.Text = "18"
        Me.d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n1
        '
        Me.n1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n1.ForeColor = System.Drawing.Color.Blue
        Me.n1.Location = New System.Drawing.Point(179, 259)
        Me.n1.Margin = New System.Windows.Forms.Padding(4)
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(34, 23)
        Me.n1.TabIndex = 7
        Me.n1.Text = "3"
        Me.n1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'la_utk
        '
        Me.la_utk.AutoSize = True
        Me.la_utk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_utk.ForeColor = System.Drawing.Color.Blue
        Me.la_utk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.la_utk.Location = New System.Drawing.Point(179, 346)
        Me.la_utk.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.la_utk.Name = "la_utk"
        Me.la_utk.Size = New System.Drawing.Size(20, 16)
        Me.la_utk.TabIndex = 21
        Me.la_utk.Text = "..."
        Me.la_utk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'abv
        '
        Me.abv.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abv.ForeColor = System.Drawing.Color.Blue
        Me.abv.Location = New System.Drawing.Point(180, 223)
        Me.abv.Margin = New System.Windows.Forms.Padding(4)
        Me.abv.Name = "abv"
        Me.abv.Size = New System.Drawing.Size(84, 23)
        Me.abv.TabIndex = 6
        Me.abv.Text = "4"
        Me.abv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'M
        '
        Me.M.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M.ForeColor = System.Drawing.Color.Blue
        Me.M.Location = New System.Drawing.Point(180, 188)
        Me.M.Margin = New System.Windows.Forms.Padding(4)
        Me.M.Name = "M"
        Me.M.Size = New System.Drawing.Size(84, 23)
        Me.M.TabIndex = 5
        Me.M.Text = "200"
        Me.M.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'H
        '
        Me.H.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.H.ForeColor = System.Drawing.Color.Blue
        Me.H.Location = New System.Drawing.Point(180, 156)
        Me.H.Margin = New System.Windows.Forms.Padding(4)
        Me.H.Name = "H"
        Me.H.Size = New System.Drawing.Size(84, 23)
        Me.H.TabIndex = 4
        Me.H.Text = "60"
        Me.H.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Symbol", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label50.Location = New System.Drawing.Point(23, 344)
        Me.Label50.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(21, 19)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = " m"
        '
        'B
        '
        Me.B.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B.ForeColor = System.Drawing.Color.Blue
        Me.B.Location = New System.Drawing.Point(180, 127)
        Me.B.Margin = New System.Windows.Forms.Padding(4)
        Me.B.Name = "B"
        Me.B.Size = New System.Drawing.Size(84, 23)
        Me.B.TabIndex = 3
        Me.B.Text = "30"
        Me.B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(42, 348)
        Me.Label49.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(41, 17)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "tk(%)"
        '
        'Tendam
        '
        Me.Tendam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tendam.ForeColor = System.Drawing.Color.Blue
        Me.Tendam.Location = New System.Drawing.Point(180, 52)
        Me.Tendam.Margin = New System.Windows.Forms.Padding(4)
        Me.Tendam.Name = "Tendam"
        Me.Tendam.Size = New System.Drawing.Size(84, 23)
        Me.Tendam.TabIndex = 1
        Me.Tendam.Text = "D2-1"
        Me.Tendam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Atk
        '
        Me.Atk.AutoSize = True
        Me.Atk.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Atk.ForeColor = System.Drawing.Color.Blue
        Me.Atk.Location = New System.Drawing.Point(177, 319)
        Me.Atk.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Atk.Name = "Atk"
        Me.Atk.Size = New System.Drawing.Size(23, 17)
        Me.Atk.TabIndex = 1
        Me.Atk.Text = "..."
        Me.Atk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tang
        '
        Me.Tang.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tang.ForeColor = System.Drawing.Color.Blue
        Me.Tang.Location = New System.Drawing.Point(180, 19)
        Me.Tang.Margin = New System.Windows.Forms.Padding(4)
        Me.Tang.Name = "Tang"
        Me.Tang.Size = New System.Drawing.Size(84, 23)
        Me.Tang.TabIndex = 0
        Me.Tang.Text = "1"
        Me.Tang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(125, 315)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(13, 13)
        Me.Label47.TabIndex = 16
        Me.Label47.Text = "2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(26, 226)
        Me.Label20.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(140, 17)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "a (cm)......................."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(26, 191)
        Me.Label15.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 17)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Moment (kN.m)........."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(98, 318)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(52, 17)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "(cm    )"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(26, 159)
        Me.Label14.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(142, 17)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Chiều cao dầm (cm).."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(27, 319)
        Me.Label41.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(74, 17)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "As thiết kế"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(27, 294)
        Me.Label19.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 17)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Bố trí thép 2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(214, 291)
        Me.Label22.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 17)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "d"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(214, 262)
        Me.Label21.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 17)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "d"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(27, 265)
        Me.Label18.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Bố trí thép 1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(26, 127)
        Me.Label13.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 17)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Bề rộng dầm (cm)...."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 88)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Vị trí:.........."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Tên dầm...."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tầng.........."
        '
        'Hamluong
        '
        Me.Hamluong.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hamluong.ForeColor = System.Drawing.Color.Blue
        Me.Hamluong.Location = New System.Drawing.Point(522, 20)
        Me.Hamluong.Margin = New System.Windows.Forms.Padding(4)
        Me.Hamluong.Name = "Hamluong"
        Me.Hamluong.Size = New System.Drawing.Size(84, 23)
        Me.Hamluong.TabIndex = 2
        Me.Hamluong.Text = "0.1"
        Me.Hamluong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Symbol", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label4.Location = New System.Drawing.Point(386, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 19)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = " m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(405, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "min(%)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Save)
        Me.GroupBox3.Controls.Add(Me.Hamluong)
        Me.GroupBox3.Controls.Add(Me.Cotthep)
        Me.GroupBox3.Controls.Add(Me.Betong)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.XỉR)
        Me.GroupBox3.Controls.Add(Me.Rb)
        Me.GroupBox3.Controls.Add(Me.RS)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox3.Size = New System.Drawing.Size(854, 93)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Vật liệu:"
        '
        'Save
        '
        Me.Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Save.Location = New System.Drawing.Point(708, 25)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(115, 41)
        Me.Save.TabIndex = 8
        Me.Save.Text = "Save Beam"
        Me.Save.UseVisualStyleBackColor = True
        '
        'Cotthep
        '
        Me.Cotthep.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cotthep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cotthep.FormattingEnabled = True
        Me.Cotthep.Items.AddRange(New Object() {"CB-240T", "CB-300V", "CB-400V", "CB-500V"})
        Me.Cotthep.Location = New System.Drawing.Point(107, 56)
        Me.Cotthep.Margin = New System.Windows.Forms.Padding(5)
        Me.Cotthep.Name = "Cotthep"
        Me.Cotthep.Size = New System.Drawing.Size(91, 24)
        Me.Cotthep.TabIndex = 1
        Me.Cotthep.Text = "CB-400V"
        '
        'Betong
        '
        Me.Betong.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betong.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Betong.FormattingEnabled = True
        Me.Betong.Items.AddRange(New Object() {"B15", "B20", "B22.5", "B25", "B30", "B35", "B40", "B45", "B50", "B55", "B60"})
        Me.Betong.Location = New System.Drawing.Point(107, 21)
        Me.Betong.Margin = New System.Windows.Forms.Padding(5)
        Me.Betong.Name = "Betong"
        Me.Betong.Size = New System.Drawing.Size(91, 24)
        Me.Betong.TabIndex = 0
        Me.Betong.Text = "B25"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(387, 59)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 17)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "ξ"
        Me.Label11.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(226, 60)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Rs (Mpa):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(26, 62)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Cốt thép"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(398, 66)
        Me.Label12.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 17)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "R="
        Me.Label12.Visible = False
        '
        'XỉR
        '
        Me.XỉR.AutoSize = True
        Me.XỉR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XỉR.ForeColor = System.Drawing.Color.Red
        Me.XỉR.Location = New System.Drawing.Point(519, 59)
        Me.XỉR.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.XỉR.Name = "XỉR"
        Me.XỉR.Size = New System.Drawing.Size(23, 17)
        Me.XỉR.TabIndex = 1
        Me.XỉR.Text = "..."
        Me.XỉR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XỉR.Visible = False
        '
        'Rb
        '
        Me.Rb.AutoSize = True
        Me.Rb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb.ForeColor = System.Drawing.Color.Red
        Me.Rb.Location = New System.Drawing.Point(307, 25)
        Me.Rb.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Rb.Name = "Rb"
        Me.Rb.Size = New System.Drawing.Size(23, 17)
        Me.Rb.TabIndex = 1
        Me.Rb.Text = "..."
        Me.Rb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RS
        '
        Me.RS.AutoSize = True
        Me.RS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RS.ForeColor = System.Drawing.Color.Red
        Me.RS.Location = New System.Drawing.Point(306, 62)
        Me.RS.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RS.Name = "RS"
        Me.RS.Size = New System.Drawing.Size(23, 17)
        Me.RS.TabIndex = 1
        Me.RS.Text = "..."
        Me.RS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(226, 23)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Rb (Mpa):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(26, 26)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Bê tông"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(11, 76)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(874, 514)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Section)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 485)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tính toán"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.La_h01)
        Me.GroupBox1.Controls.Add(Me.la_uyc)
        Me.GroupBox1.Controls.Add(Me.La_Asyc1)
        Me.GroupBox1.Controls.Add(Me.la_ar)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.La_xim1)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.la_am1)
        Me.GroupBox1.Controls.Add(Me.la_hsat)
        Me.GroupBox1.Controls.Add(Me.la_KL)
        Me.GroupBox1.Controls.Add(Me.la_b1)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.la_M1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Location = New System.Drawing.Point(297, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(562, 374)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tính toán"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.XiRChuan
        Me.PictureBox2.Location = New System.Drawing.Point(49, 143)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(119, 68)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.As_chuan
        Me.PictureBox3.Location = New System.Drawing.Point(49, 255)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(192, 60)
        Me.PictureBox3.TabIndex = 25
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.aRchuan
        Me.PictureBox4.Location = New System.Drawing.Point(270, 150)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(132, 29)
        Me.PictureBox4.TabIndex = 24
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.am
        Me.PictureBox1.Location = New System.Drawing.Point(49, 87)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(119, 50)
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'La_h01
        '
        Me.La_h01.AutoSize = True
        Me.La_h01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.La_h01.ForeColor = System.Drawing.Color.Blue
        Me.La_h01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.La_h01.Location = New System.Drawing.Point(251, 63)
        Me.La_h01.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La_h01.Name = "La_h01"
        Me.La_h01.Size = New System.Drawing.Size(20, 16)
        Me.La_h01.TabIndex = 22
        Me.La_h01.Text = "..."
        Me.La_h01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'la_uyc
        '
        Me.la_uyc.AutoSize = True
        Me.la_uyc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_uyc.ForeColor = System.Drawing.Color.Blue
        Me.la_uyc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.la_uyc.Location = New System.Drawing.Point(484, 284)
        Me.la_uyc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.la_uyc.Name = "la_uyc"
        Me.la_uyc.Size = New System.Drawing.Size(20, 16)
        Me.la_uyc.TabIndex = 21
        Me.la_uyc.Text = "..."
        Me.la_uyc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'La_Asyc1
        '
        Me.La_Asyc1.AutoSize = True
        Me.La_Asyc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.La_Asyc1.ForeColor = System.Drawing.Color.Blue
        Me.La_Asyc1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.La_Asyc1.Location = New System.Drawing.Point(251, 284)
        Me.La_Asyc1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La_Asyc1.Name = "La_Asyc1"
        Me.La_Asyc1.Size = New System.Drawing.Size(20, 16)
        Me.La_Asyc1.TabIndex = 21
        Me.La_Asyc1.Text = "..."
        Me.La_Asyc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'la_ar
        '
        Me.la_ar.AutoSize = True
        Me.la_ar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_ar.ForeColor = System.Drawing.Color.Blue
        Me.la_ar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.la_ar.Location = New System.Drawing.Point(424, 157)
        Me.la_ar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.la_ar.Name = "la_ar"
        Me.la_ar.Size = New System.Drawing.Size(20, 16)
        Me.la_ar.TabIndex = 20
        Me.la_ar.Text = "..."
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Symbol", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label48.Location = New System.Drawing.Point(404, 282)
        Me.Label48.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(21, 19)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = " m"
        '
        'La_xim1
        '
        Me.La_xim1.AutoSize = True
        Me.La_xim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.La_xim1.ForeColor = System.Drawing.Color.Blue
        Me.La_xim1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.La_xim1.Location = New System.Drawing.Point(172, 158)
        Me.La_xim1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.La_xim1.Name = "La_xim1"
        Me.La_xim1.Size = New System.Drawing.Size(20, 16)
        Me.La_xim1.TabIndex = 20
        Me.La_xim1.Text = "..."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(423, 286)
        Me.Label45.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(52, 17)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "yc(%)="
        '
        'la_am1
        '
        Me.la_am1.AutoSize = True
        Me.la_am1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_am1.ForeColor = System.Drawing.Color.Blue
        Me.la_am1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.la_am1.Location = New System.Drawing.Point(175, 100)
        Me.la_am1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.la_am1.Name = "la_am1"
        Me.la_am1.Size = New System.Drawing.Size(20, 16)
        Me.la_am1.TabIndex = 19
        Me.la_am1.Text = "..."
        '
        'la_hsat
        '
        Me.la_hsat.AutoSize = True
        Me.la_hsat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_hsat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.la_hsat.Location = New System.Drawing.Point(349, 332)
        Me.la_hsat.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.la_hsat.Name = "la_hsat"
        Me.la_hsat.Size = New System.Drawing.Size(23, 17)
        Me.la_hsat.TabIndex = 1
        Me.la_hsat.Text = "..."
        Me.la_hsat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'la_KL
        '
        Me.la_KL.AutoSize = True
        Me.la_KL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_KL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.la_KL.Location = New System.Drawing.Point(124, 332)
        Me.la_KL.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.la_KL.Name = "la_KL"
        Me.la_KL.Size = New System.Drawing.Size(23, 17)
        Me.la_KL.TabIndex = 1
        Me.la_KL.Text = "..."
        Me.la_KL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'la_b1
        '
        Me.la_b1.AutoSize = True
        Me.la_b1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_b1.ForeColor = System.Drawing.Color.Blue
        Me.la_b1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.la_b1.Location = New System.Drawing.Point(251, 40)
        Me.la_b1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.la_b1.Name = "la_b1"
        Me.la_b1.Size = New System.Drawing.Size(20, 16)
        Me.la_b1.TabIndex = 18
        Me.la_b1.Text = "..."
        Me.la_b1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(337, 281)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(13, 13)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "2"
        '
        'la_M1
        '
        Me.la_M1.AutoSize = True
        Me.la_M1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_M1.ForeColor = System.Drawing.Color.Blue
        Me.la_M1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.la_M1.Location = New System.Drawing.Point(251, 19)
        Me.la_M1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.la_M1.Name = "la_M1"
        Me.la_M1.Size = New System.Drawing.Size(20, 16)
        Me.la_M1.TabIndex = 17
        Me.la_M1.Text = "..."
        Me.la_M1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(409, 156)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 17)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "="
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(310, 63)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 17)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "m"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(310, 284)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 17)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "(cm    )"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(310, 40)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(19, 17)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "m"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(39, 89)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(0, 17)
        Me.Label39.TabIndex = 12
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(310, 19)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 17)
        Me.Label36.TabIndex = 11
        Me.Label36.Text = "kN.m" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(227, 332)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "+ Hệ số an toàn:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(39, 332)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(76, 17)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "+ Kết luận:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(39, 226)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(188, 17)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "+ Diện tích cốt thép yêu cầu:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(39, 61)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(202, 17)
        Me.Label32.TabIndex = 9
        Me.Label32.Text = "+ Chiều cao tính toán:        ho="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(39, 40)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(200, 17)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "+ Chiều rộng tính toán:        b=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(39, 19)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(200, 17)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "+ Môment tính toán:            M=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 485)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lưu trữ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DataGridView1)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 105)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(856, 374)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tổng hợp"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column16, Me.Column14, Me.Column15, Me.Column17})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 19)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(850, 352)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "Tầng"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "Tên dầm"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "Vị trí"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 65
        '
        'Column4
        '
        Me.Column4.HeaderText = "b (cm)"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "h (cm)"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 50
        '
        'Column6
        '
        Me.Column6.HeaderText = "a   (cm)"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 50
        '
        'Column7
        '
        Me.Column7.HeaderText = "ho (cm)"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        Me.Column7.Width = 50
        '
        'Column8
        '
        Me.Column8.HeaderText = "M (kN.m)"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 70
        '
        'Column9
        '
        Me.Column9.HeaderText = "am"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        Me.Column9.Width = 60
        '
        'Column10
        '
        Me.Column10.HeaderText = "Astt (cm2)"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 60
        '
        'Column11
        '
        Me.Column11.HeaderText = "u (%)"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 50
        '
        'Column12
        '
        Me.Column12.HeaderText = "Thép 1"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 50
        '
        'Column13
        '
        Me.Column13.HeaderText = "Thép 2"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 50
        '
        'Column16
        '
        Me.Column16.HeaderText = "Astk (cm2)"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 60
        '
        'Column14
        '
        Me.Column14.HeaderText = "u (%)"
        Me.Column14.Name = "Column14"
        Me.Column14.Width = 50
        '
        'Column15
        '
        Me.Column15.HeaderText = "K. Luận"
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 60
        '
        'Column17
        '
        Me.Column17.HeaderText = "HSAT"
        Me.Column17.Name = "Column17"
        Me.Column17.Width = 60
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CT2)
        Me.GroupBox2.Controls.Add(Me.BT2)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.RB2)
        Me.GroupBox2.Controls.Add(Me.Rs2)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Load)
        Me.GroupBox2.Controls.Add(Me.Muy2)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Size = New System.Drawing.Size(854, 93)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vật liệu:"
        '
        'CT2
        '
        Me.CT2.Enabled = False
        Me.CT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CT2.FormattingEnabled = True
        Me.CT2.Items.AddRange(New Object() {"CB-240T", "CB-300V", "CB-400V", "CB-500V"})
        Me.CT2.Location = New System.Drawing.Point(107, 56)
        Me.CT2.Margin = New System.Windows.Forms.Padding(5)
        Me.CT2.Name = "CT2"
        Me.CT2.Size = New System.Drawing.Size(91, 24)
        Me.CT2.TabIndex = 7
        Me.CT2.Text = "CB-400V"
        '
        'BT2
        '
        Me.BT2.Enabled = False
        Me.BT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BT2.FormattingEnabled = True
        Me.BT2.Items.AddRange(New Object() {"B15", "B20", "B22.5", "B25", "B30", "B35", "B40", "B45", "B50", "B55", "B60"})
        Me.BT2.Location = New System.Drawing.Point(107, 21)
        Me.BT2.Margin = New System.Windows.Forms.Padding(5)
        Me.BT2.Name = "BT2"
        Me.BT2.Size = New System.Drawing.Size(91, 24)
        Me.BT2.TabIndex = 5
        Me.BT2.Text = "B25"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(226, 60)
        Me.Label24.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 17)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Rs (Mpa):"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(26, 62)
        Me.Label25.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 17)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "Cốt thép"
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2.ForeColor = System.Drawing.Color.Red
        Me.RB2.Location = New System.Drawing.Point(307, 25)
        Me.RB2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(23, 17)
        Me.RB2.TabIndex = 10
        Me.RB2.Text = "..."
        Me.RB2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rs2
        '
        Me.Rs2.AutoSize = True
        Me.Rs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rs2.ForeColor = System.Drawing.Color.Red
        Me.Rs2.Location = New System.Drawing.Point(307, 62)
        Me.Rs2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Rs2.Name = "Rs2"
        Me.Rs2.Size = New System.Drawing.Size(23, 17)
        Me.Rs2.TabIndex = 11
        Me.Rs2.Text = "..."
        Me.Rs2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(226, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 17)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "Rb (Mpa):"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(26, 26)
        Me.Label40.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(57, 17)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "Bê tông"
        '
        'Load
        '
        Me.Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Load.Location = New System.Drawing.Point(708, 25)
        Me.Load.Name = "Load"
        Me.Load.Size = New System.Drawing.Size(115, 41)
        Me.Load.TabIndex = 4
        Me.Load.Text = "Load Beam"
        Me.Load.UseVisualStyleBackColor = True
        '
        'Muy2
        '
        Me.Muy2.Enabled = False
        Me.Muy2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Muy2.ForeColor = System.Drawing.Color.Blue
        Me.Muy2.Location = New System.Drawing.Point(522, 20)
        Me.Muy2.Margin = New System.Windows.Forms.Padding(4)
        Me.Muy2.Name = "Muy2"
        Me.Muy2.Size = New System.Drawing.Size(84, 23)
        Me.Muy2.TabIndex = 3
        Me.Muy2.Text = "0.1"
        Me.Muy2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(387, 59)
        Me.Label23.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(15, 17)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "ξ"
        Me.Label23.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Symbol", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label26.Location = New System.Drawing.Point(386, 21)
        Me.Label26.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 19)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = " m"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(398, 66)
        Me.Label27.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(26, 17)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "R="
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(405, 25)
        Me.Label28.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 17)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "min(%)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(519, 59)
        Me.Label29.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 17)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "..."
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton5, Me.ToolStripSeparator7, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(200, 43)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 20
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.open
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton1.ToolTipText = "Mở file phiên làm việc trước"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.Save_icon
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton5.Text = "Lưu trữ phiên làm việc hiện tại"
        Me.ToolStripButton5.ToolTipText = "Xuất thuyết minh"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.play_48
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(34, 40)
        Me.ToolStripButton2.Text = "Chạy tính toán"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.microsoft_excel
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(34, 40)
        Me.ToolStripButton3.Text = "Xuất thuyết minh"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.CôngCụToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(891, 25)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem1, Me.SaveAsToolStripMenuItem, Me.SaveToolStripMenuItem, Me.CloseToolStripMenuItem2})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(55, 21)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Checked = True
        Me.OpenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.open
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(125, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.Save_icon
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(128, 22)
        Me.ToolStripMenuItem1.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Image = My.Resources.Resources.primary_save_all
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(125, 6)
        '
        'CloseToolStripMenuItem2
        '
        Me.CloseToolStripMenuItem2.Image = My.Resources.Resources.Actions_window_close_icon
        Me.CloseToolStripMenuItem2.Name = "CloseToolStripMenuItem2"
        Me.CloseToolStripMenuItem2.Size = New System.Drawing.Size(128, 22)
        Me.CloseToolStripMenuItem2.Text = "Close"
        '
        'CôngCụToolStripMenuItem
        '
        Me.CôngCụToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XửLýToolStripMenuItem, Me.CopyToolStripMenuItem, Me.XuấtThuyếtMinhToolStripMenuItem})
        Me.CôngCụToolStripMenuItem.Name = "CôngCụToolStripMenuItem"
        Me.CôngCụToolStripMenuItem.Size = New System.Drawing.Size(72, 21)
        Me.CôngCụToolStripMenuItem.Text = "Công cụ"
        '
        'XửLýToolStripMenuItem
        '
        Me.XửLýToolStripMenuItem.Image = My.Resources.Resources.play_48
        Me.XửLýToolStripMenuItem.Name = "XửLýToolStripMenuItem"
        Me.XửLýToolStripMenuItem.ShowShortcutKeys = False
        Me.XửLýToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.XửLýToolStripMenuItem.Text = "Tính toán ""+"""
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(179, 6)
        '
        'XuấtThuyếtMinhToolStripMenuItem
        '
        Me.XuấtThuyếtMinhToolStripMenuItem.Image = My.Resources.Resources.microsoft_excel
        Me.XuấtThuyếtMinhToolStripMenuItem.Name = "XuấtThuyếtMinhToolStripMenuItem"
        Me.XuấtThuyếtMinhToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.XuấtThuyếtMinhToolStripMenuItem.Text = "Xuất thuyết minh"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HướngDẫnToolStripMenuItem, Me.ThôngTinToolStripMenuItem, Me.ThôngTinToolStripMenuItem1})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(49, 21)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HướngDẫnToolStripMenuItem
        '
        Me.HướngDẫnToolStripMenuItem.Name = "HướngDẫnToolStripMenuItem"
        Me.HướngDẫnToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.HướngDẫnToolStripMenuItem.Text = "Hướng dẫn"
        '
        'ThôngTinToolStripMenuItem
        '
        Me.ThôngTinToolStripMenuItem.Name = "ThôngTinToolStripMenuItem"
        Me.ThôngTinToolStripMenuItem.Size = New System.Drawing.Size(143, 6)
        '
        'ThôngTinToolStripMenuItem1
        '
        Me.ThôngTinToolStripMenuItem1.Name = "ThôngTinToolStripMenuItem1"
        Me.ThôngTinToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ThôngTinToolStripMenuItem1.Text = "Thông tin"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(891, 595)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Beam"
        Me.Section.ResumeLayout(False)
        Me.Section.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents la_utk As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Atk As System.Windows.Forms.Label
    Friend WithEvents la_uyc As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents la_hsat As System.Windows.Forms.Label
    Friend WithEvents la_KL As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CT2 As System.Windows.Forms.ComboBox
    Friend WithEvents BT2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend Shadows WithEvents Load As System.Windows.Forms.Button
    Friend WithEvents Muy2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CôngCụToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XửLýToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XuấtThuyếtMinhToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HướngDẫnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThôngTinToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThôngTinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
