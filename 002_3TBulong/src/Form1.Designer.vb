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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DKBL = New System.Windows.Forms.ComboBox
        Me.Banma = New System.Windows.Forms.ComboBox
        Me.cuongdoBL = New System.Windows.Forms.ComboBox
        Me.LoaiBL = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.BM1 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.RC = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.NC = New System.Windows.Forms.Label
        Me.RM = New System.Windows.Forms.Label
        Me.NK = New System.Windows.Forms.Label
        Me.athbl = New System.Windows.Forms.Label
        Me.abl = New System.Windows.Forms.Label
        Me.RK = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.QY = New System.Windows.Forms.TextBox
        Me.QX = New System.Windows.Forms.TextBox
        Me.MZZ = New System.Windows.Forms.TextBox
        Me.MYY = New System.Windows.Forms.TextBox
        Me.MXX = New System.Windows.Forms.TextBox
        Me.NN = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.DG1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.YY2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.YY1 = New System.Windows.Forms.TextBox
        Me.XX2 = New System.Windows.Forms.TextBox
        Me.XX1 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.DG3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DG2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DG4 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.HSAT1 = New System.Windows.Forms.Label
        Me.NKCheck = New System.Windows.Forms.Label
        Me.Nmax = New System.Windows.Forms.Label
        Me.SS1 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.NBLY = New System.Windows.Forms.Label
        Me.HSAT2 = New System.Windows.Forms.Label
        Me.NBLX = New System.Windows.Forms.Label
        Me.Qcheck = New System.Windows.Forms.Label
        Me.SS2 = New System.Windows.Forms.Label
        Me.Qmax = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CôngCụToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XửLýToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.XuấtThuyếtMinhToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HướngDẫnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThôngTinToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.ThôngTinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DKBL)
        Me.GroupBox1.Controls.Add(Me.Banma)
        Me.GroupBox1.Controls.Add(Me.cuongdoBL)
        Me.GroupBox1.Controls.Add(Me.LoaiBL)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.BM1)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.RC)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NC)
        Me.GroupBox1.Controls.Add(Me.RM)
        Me.GroupBox1.Controls.Add(Me.NK)
        Me.GroupBox1.Controls.Add(Me.athbl)
        Me.GroupBox1.Controls.Add(Me.abl)
        Me.GroupBox1.Controls.Add(Me.RK)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(254, 394)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vật liệu"
        '
        'DKBL
        '
        Me.DKBL.ForeColor = System.Drawing.Color.Blue
        Me.DKBL.FormattingEnabled = True
        Me.DKBL.Items.AddRange(New Object() {"16", "18", "20", "22", "24", "27", "30", "36", "42", "48", "56", "64", "72", "80", "90", "100"})
        Me.DKBL.Location = New System.Drawing.Point(179, 146)
        Me.DKBL.Name = "DKBL"
        Me.DKBL.Size = New System.Drawing.Size(65, 24)
        Me.DKBL.TabIndex = 2
        '
        'Banma
        '
        Me.Banma.ForeColor = System.Drawing.Color.Blue
        Me.Banma.FormattingEnabled = True
        Me.Banma.Items.AddRange(New Object() {"CCT34", "CCT38", "CCT42"})
        Me.Banma.Location = New System.Drawing.Point(167, 307)
        Me.Banma.Name = "Banma"
        Me.Banma.Size = New System.Drawing.Size(77, 24)
        Me.Banma.TabIndex = 3
        '
        'cuongdoBL
        '
        Me.cuongdoBL.ForeColor = System.Drawing.Color.Blue
        Me.cuongdoBL.FormattingEnabled = True
        Me.cuongdoBL.Items.AddRange(New Object() {"4.6", "4.8", "5.6", "5.8", "6.6", "8.8", "10.9"})
        Me.cuongdoBL.Location = New System.Drawing.Point(179, 59)
        Me.cuongdoBL.Name = "cuongdoBL"
        Me.cuongdoBL.Size = New System.Drawing.Size(65, 24)
        Me.cuongdoBL.TabIndex = 1
        '
        'LoaiBL
        '
        Me.LoaiBL.ForeColor = System.Drawing.Color.Blue
        Me.LoaiBL.FormattingEnabled = True
        Me.LoaiBL.Items.AddRange(New Object() {"Thô", "Tinh", "Cường độ cao"})
        Me.LoaiBL.Location = New System.Drawing.Point(119, 26)
        Me.LoaiBL.Name = "LoaiBL"
        Me.LoaiBL.Size = New System.Drawing.Size(125, 24)
        Me.LoaiBL.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(24, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "+ Athbl (cm2):"
        '
        'BM1
        '
        Me.BM1.ForeColor = System.Drawing.Color.Blue
        Me.BM1.Location = New System.Drawing.Point(179, 364)
        Me.BM1.Multiline = True
        Me.BM1.Name = "BM1"
        Me.BM1.Size = New System.Drawing.Size(65, 24)
        Me.BM1.TabIndex = 4
        Me.BM1.Text = "16"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(25, 367)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(147, 17)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "+ Chiều dày BM (mm):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(25, 338)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(123, 17)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "+ Rem (daN/cm2):"
        '
        'RC
        '
        Me.RC.AutoSize = True
        Me.RC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RC.ForeColor = System.Drawing.Color.Blue
        Me.RC.Location = New System.Drawing.Point(176, 89)
        Me.RC.Name = "RC"
        Me.RC.Size = New System.Drawing.Size(23, 17)
        Me.RC.TabIndex = 0
        Me.RC.Text = "..."
        Me.RC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(24, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "+ Rk (daN/cm2):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(25, 282)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "+ [Nc] (kN):"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(25, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "+ [Nk] (kN):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(24, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "+ Abl (cm2):"
        '
        'NC
        '
        Me.NC.AutoSize = True
        Me.NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NC.ForeColor = System.Drawing.Color.Blue
        Me.NC.Location = New System.Drawing.Point(176, 282)
        Me.NC.Name = "NC"
        Me.NC.Size = New System.Drawing.Size(23, 17)
        Me.NC.TabIndex = 0
        Me.NC.Text = "..."
        Me.NC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RM
        '
        Me.RM.AutoSize = True
        Me.RM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RM.ForeColor = System.Drawing.Color.Blue
        Me.RM.Location = New System.Drawing.Point(176, 338)
        Me.RM.Name = "RM"
        Me.RM.Size = New System.Drawing.Size(23, 17)
        Me.RM.TabIndex = 0
        Me.RM.Text = "..."
        Me.RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NK
        '
        Me.NK.AutoSize = True
        Me.NK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NK.ForeColor = System.Drawing.Color.Blue
        Me.NK.Location = New System.Drawing.Point(176, 254)
        Me.NK.Name = "NK"
        Me.NK.Size = New System.Drawing.Size(23, 17)
        Me.NK.TabIndex = 0
        Me.NK.Text = "..."
        Me.NK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'athbl
        '
        Me.athbl.AutoSize = True
        Me.athbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.athbl.ForeColor = System.Drawing.Color.Blue
        Me.athbl.Location = New System.Drawing.Point(176, 202)
        Me.athbl.Name = "athbl"
        Me.athbl.Size = New System.Drawing.Size(23, 17)
        Me.athbl.TabIndex = 0
        Me.athbl.Text = "..."
        Me.athbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'abl
        '
        Me.abl.AutoSize = True
        Me.abl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abl.ForeColor = System.Drawing.Color.Blue
        Me.abl.Location = New System.Drawing.Point(176, 173)
        Me.abl.Name = "abl"
        Me.abl.Size = New System.Drawing.Size(23, 17)
        Me.abl.TabIndex = 0
        Me.abl.Text = "..."
        Me.abl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RK
        '
        Me.RK.AutoSize = True
        Me.RK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RK.ForeColor = System.Drawing.Color.Blue
        Me.RK.Location = New System.Drawing.Point(176, 118)
        Me.RK.Name = "RK"
        Me.RK.Size = New System.Drawing.Size(23, 17)
        Me.RK.TabIndex = 0
        Me.RK.Text = "..."
        Me.RK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(24, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "+ Rc (daN/cm2):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 228)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "- Khả năng chịu kéo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(5, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "- Đường kính bulông:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 310)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "- Thép bản mã:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(5, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "- Cường độ bulông:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "- Loại bulông:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.QY)
        Me.GroupBox3.Controls.Add(Me.QX)
        Me.GroupBox3.Controls.Add(Me.MZZ)
        Me.GroupBox3.Controls.Add(Me.MYY)
        Me.GroupBox3.Controls.Add(Me.MXX)
        Me.GroupBox3.Controls.Add(Me.NN)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(260, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(207, 394)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tải trọng"
        '
        'QY
        '
        Me.QY.ForeColor = System.Drawing.Color.Blue
        Me.QY.Location = New System.Drawing.Point(128, 260)
        Me.QY.Multiline = True
        Me.QY.Name = "QY"
        Me.QY.Size = New System.Drawing.Size(65, 24)
        Me.QY.TabIndex = 9
        Me.QY.Text = "0"
        Me.QY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'QX
        '
        Me.QX.ForeColor = System.Drawing.Color.Blue
        Me.QX.Location = New System.Drawing.Point(128, 225)
        Me.QX.Multiline = True
        Me.QX.Name = "QX"
        Me.QX.Size = New System.Drawing.Size(65, 24)
        Me.QX.TabIndex = 8
        Me.QX.Text = "0"
        Me.QX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MZZ
        '
        Me.MZZ.ForeColor = System.Drawing.Color.Blue
        Me.MZZ.Location = New System.Drawing.Point(128, 174)
        Me.MZZ.Multiline = True
        Me.MZZ.Name = "MZZ"
        Me.MZZ.Size = New System.Drawing.Size(65, 24)
        Me.MZZ.TabIndex = 7
        Me.MZZ.Text = "0"
        Me.MZZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MYY
        '
        Me.MYY.ForeColor = System.Drawing.Color.Blue
        Me.MYY.Location = New System.Drawing.Point(128, 145)
        Me.MYY.Multiline = True
        Me.MYY.Name = "MYY"
        Me.MYY.Size = New System.Drawing.Size(65, 24)
        Me.MYY.TabIndex = 6
        Me.MYY.Text = "0"
        Me.MYY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MXX
        '
        Me.MXX.ForeColor = System.Drawing.Color.Blue
        Me.MXX.Location = New System.Drawing.Point(128, 115)
        Me.MXX.Multiline = True
        Me.MXX.Name = "MXX"
        Me.MXX.Size = New System.Drawing.Size(65, 24)
        Me.MXX.TabIndex = 5
        Me.MXX.Text = "0"
        Me.MXX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NN
        '
        Me.NN.ForeColor = System.Drawing.Color.Blue
        Me.NN.Location = New System.Drawing.Point(128, 59)
        Me.NN.Multiline = True
        Me.NN.Name = "NN"
        Me.NN.Size = New System.Drawing.Size(65, 24)
        Me.NN.TabIndex = 4
        Me.NN.Text = "0"
        Me.NN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(22, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "+ Mz (kNm):"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(23, 263)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "+ Qy (kN):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(23, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "+ My (kNm):"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(23, 234)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "+ Qx (kN):"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(23, 118)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 17)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "+ Mx (kNm):"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(23, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 17)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "+ N (kN):"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(6, 202)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "- Lực cắt:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(6, 86)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "- Môment:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(6, 29)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 17)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "- Lực dọc:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.DG1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(473, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(238, 394)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tọa độ Bulong"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(73, 338)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 46)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Autocad"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DG1.Location = New System.Drawing.Point(3, 19)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(232, 312)
        Me.DG1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "STT"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "X(mm)"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 70
        '
        'Column3
        '
        Me.Column3.HeaderText = "Y(mm)"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 70
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 72)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1028, 438)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1020, 409)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Nhập dữ liệu"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(718, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 300)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.YY2)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.YY1)
        Me.GroupBox6.Controls.Add(Me.XX2)
        Me.GroupBox6.Controls.Add(Me.XX1)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(720, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(297, 92)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Kích thước bản mã"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(160, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 17)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Y2(mm):"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(10, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 17)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "X2(mm):"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(160, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(61, 17)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Y1(mm):"
        '
        'YY2
        '
        Me.YY2.ForeColor = System.Drawing.Color.Blue
        Me.YY2.Location = New System.Drawing.Point(222, 56)
        Me.YY2.Multiline = True
        Me.YY2.Name = "YY2"
        Me.YY2.Size = New System.Drawing.Size(65, 24)
        Me.YY2.TabIndex = 3
        Me.YY2.Text = "30"
        Me.YY2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(10, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 17)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "X1(mm):"
        '
        'YY1
        '
        Me.YY1.ForeColor = System.Drawing.Color.Blue
        Me.YY1.Location = New System.Drawing.Point(222, 23)
        Me.YY1.Multiline = True
        Me.YY1.Name = "YY1"
        Me.YY1.Size = New System.Drawing.Size(65, 24)
        Me.YY1.TabIndex = 1
        Me.YY1.Text = "30"
        Me.YY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XX2
        '
        Me.XX2.ForeColor = System.Drawing.Color.Blue
        Me.XX2.Location = New System.Drawing.Point(74, 56)
        Me.XX2.Multiline = True
        Me.XX2.Name = "XX2"
        Me.XX2.Size = New System.Drawing.Size(65, 24)
        Me.XX2.TabIndex = 2
        Me.XX2.Text = "30"
        Me.XX2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XX1
        '
        Me.XX1.ForeColor = System.Drawing.Color.Blue
        Me.XX1.Location = New System.Drawing.Point(74, 23)
        Me.XX1.Multiline = True
        Me.XX1.Name = "XX1"
        Me.XX1.Size = New System.Drawing.Size(65, 24)
        Me.XX1.TabIndex = 0
        Me.XX1.Text = "30"
        Me.XX1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1020, 409)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Kết quả tính toán"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DG3)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox7.Location = New System.Drawing.Point(477, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(537, 397)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Bu lông chịu cắt"
        '
        'DG3
        '
        Me.DG3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.Column4, Me.DataGridViewTextBoxColumn14})
        Me.DG3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG3.Location = New System.Drawing.Point(3, 19)
        Me.DG3.Name = "DG3"
        Me.DG3.RowHeadersVisible = False
        Me.DG3.Size = New System.Drawing.Size(531, 375)
        Me.DG3.TabIndex = 0
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "STT"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "X(mm)"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Y(mm)"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Qxi(Qx) (kN)"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 70
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Qyi(Qy) (kN)"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 70
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Qx(Mz) (kN)"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 70
        '
        'Column4
        '
        Me.Column4.HeaderText = "Qy(Mz) (kN)"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 70
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "ΣQi (kN)"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 70
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DG2)
        Me.GroupBox5.Controls.Add(Me.DG4)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(468, 397)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Bu lông chịu kéo"
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.DG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG2.Location = New System.Drawing.Point(3, 19)
        Me.DG2.Name = "DG2"
        Me.DG2.RowHeadersVisible = False
        Me.DG2.Size = New System.Drawing.Size(462, 375)
        Me.DG2.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "STT"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "X(mm)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Y(mm)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Ni(N) (kN)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Ni(Mx) (kN)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Ni(My) (kN)"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "ΣNi (kN)"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DG4
        '
        Me.DG4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn21})
        Me.DG4.Location = New System.Drawing.Point(22, 206)
        Me.DG4.Name = "DG4"
        Me.DG4.RowHeadersVisible = False
        Me.DG4.Size = New System.Drawing.Size(378, 178)
        Me.DG4.TabIndex = 2
        Me.DG4.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "STT"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 50
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "X(mm)"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 60
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Y(mm)"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 60
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Lxi"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 70
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Lxi2"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 70
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Lyi"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 70
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Lyi2"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 70
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.HSAT1)
        Me.GroupBox2.Controls.Add(Me.NKCheck)
        Me.GroupBox2.Controls.Add(Me.Nmax)
        Me.GroupBox2.Controls.Add(Me.SS1)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 509)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 80)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kiểm tra chịu kéo"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(231, 29)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 17)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "[Nk] (kN):"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(34, 29)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Nmax (kN):"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(28, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 17)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "- Hệ số an toàn:"
        '
        'HSAT1
        '
        Me.HSAT1.AutoSize = True
        Me.HSAT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HSAT1.ForeColor = System.Drawing.Color.Blue
        Me.HSAT1.Location = New System.Drawing.Point(144, 56)
        Me.HSAT1.Name = "HSAT1"
        Me.HSAT1.Size = New System.Drawing.Size(23, 17)
        Me.HSAT1.TabIndex = 0
        Me.HSAT1.Text = "..."
        Me.HSAT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NKCheck
        '
        Me.NKCheck.AutoSize = True
        Me.NKCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NKCheck.ForeColor = System.Drawing.Color.Blue
        Me.NKCheck.Location = New System.Drawing.Point(305, 29)
        Me.NKCheck.Name = "NKCheck"
        Me.NKCheck.Size = New System.Drawing.Size(23, 17)
        Me.NKCheck.TabIndex = 0
        Me.NKCheck.Text = "..."
        Me.NKCheck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Nmax
        '
        Me.Nmax.AutoSize = True
        Me.Nmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nmax.ForeColor = System.Drawing.Color.Blue
        Me.Nmax.Location = New System.Drawing.Point(120, 29)
        Me.Nmax.Name = "Nmax"
        Me.Nmax.Size = New System.Drawing.Size(23, 17)
        Me.Nmax.TabIndex = 0
        Me.Nmax.Text = "..."
        Me.Nmax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SS1
        '
        Me.SS1.AutoSize = True
        Me.SS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SS1.ForeColor = System.Drawing.Color.Blue
        Me.SS1.Location = New System.Drawing.Point(187, 29)
        Me.SS1.Name = "SS1"
        Me.SS1.Size = New System.Drawing.Size(23, 17)
        Me.SS1.TabIndex = 0
        Me.SS1.Text = "..."
        Me.SS1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.NBLY)
        Me.GroupBox8.Controls.Add(Me.HSAT2)
        Me.GroupBox8.Controls.Add(Me.NBLX)
        Me.GroupBox8.Controls.Add(Me.Qcheck)
        Me.GroupBox8.Controls.Add(Me.SS2)
        Me.GroupBox8.Controls.Add(Me.Qmax)
        Me.GroupBox8.Location = New System.Drawing.Point(487, 509)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(544, 80)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Kiểm tra chịu cắt"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(382, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 17)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "[Q]minbl(kN):"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(15, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 17)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "[N]emblX (kN):"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(185, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(79, 17)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Qmax (kN):"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(15, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 17)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "[N]emblY (kN):"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(185, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 17)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Hệ số an toàn:"
        '
        'NBLY
        '
        Me.NBLY.AutoSize = True
        Me.NBLY.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NBLY.ForeColor = System.Drawing.Color.Blue
        Me.NBLY.Location = New System.Drawing.Point(117, 56)
        Me.NBLY.Name = "NBLY"
        Me.NBLY.Size = New System.Drawing.Size(23, 17)
        Me.NBLY.TabIndex = 0
        Me.NBLY.Text = "..."
        Me.NBLY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HSAT2
        '
        Me.HSAT2.AutoSize = True
        Me.HSAT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HSAT2.ForeColor = System.Drawing.Color.Blue
        Me.HSAT2.Location = New System.Drawing.Point(345, 56)
        Me.HSAT2.Name = "HSAT2"
        Me.HSAT2.Size = New System.Drawing.Size(23, 17)
        Me.HSAT2.TabIndex = 0
        Me.HSAT2.Text = "..."
        Me.HSAT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NBLX
        '
        Me.NBLX.AutoSize = True
        Me.NBLX.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NBLX.ForeColor = System.Drawing.Color.Blue
        Me.NBLX.Location = New System.Drawing.Point(117, 29)
        Me.NBLX.Name = "NBLX"
        Me.NBLX.Size = New System.Drawing.Size(23, 17)
        Me.NBLX.TabIndex = 0
        Me.NBLX.Text = "..."
        Me.NBLX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Qcheck
        '
        Me.Qcheck.AutoSize = True
        Me.Qcheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Qcheck.ForeColor = System.Drawing.Color.Blue
        Me.Qcheck.Location = New System.Drawing.Point(478, 29)
        Me.Qcheck.Name = "Qcheck"
        Me.Qcheck.Size = New System.Drawing.Size(23, 17)
        Me.Qcheck.TabIndex = 0
        Me.Qcheck.Text = "..."
        Me.Qcheck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SS2
        '
        Me.SS2.AutoSize = True
        Me.SS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SS2.ForeColor = System.Drawing.Color.Blue
        Me.SS2.Location = New System.Drawing.Point(330, 29)
        Me.SS2.Name = "SS2"
        Me.SS2.Size = New System.Drawing.Size(23, 17)
        Me.SS2.TabIndex = 0
        Me.SS2.Text = "..."
        Me.SS2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Qmax
        '
        Me.Qmax.AutoSize = True
        Me.Qmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Qmax.ForeColor = System.Drawing.Color.Blue
        Me.Qmax.Location = New System.Drawing.Point(272, 29)
        Me.Qmax.Name = "Qmax"
        Me.Qmax.Size = New System.Drawing.Size(23, 17)
        Me.Qmax.TabIndex = 0
        Me.Qmax.Text = "..."
        Me.Qmax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.CôngCụToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1040, 25)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem2})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(55, 21)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'CloseToolStripMenuItem2
        '
        Me.CloseToolStripMenuItem2.Image = My.Resources.Resources.Actions_window_close_icon
        Me.CloseToolStripMenuItem2.Name = "CloseToolStripMenuItem2"
        Me.CloseToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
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
        Me.XửLýToolStripMenuItem.Text = "Tính toán"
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
        Me.HướngDẫnToolStripMenuItem.Image = My.Resources.Resources.Cute_Ball_Help_icon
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
        Me.ThôngTinToolStripMenuItem1.Image = My.Resources.Resources.ecommerce_compilation_icon_info_icon_symbol_line_material_property_sign_logo_circle_png_clip_art
        Me.ThôngTinToolStripMenuItem1.Name = "ThôngTinToolStripMenuItem1"
        Me.ThôngTinToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ThôngTinToolStripMenuItem1.Text = "Thông tin"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(8, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(101, 43)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 19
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
        Me.ToolStripButton1.Image = My.Resources.Resources.play_48
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Xử lý"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.microsoft_excel
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Xuất ra Exel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 43)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(1040, 592)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bolts Calculate"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
