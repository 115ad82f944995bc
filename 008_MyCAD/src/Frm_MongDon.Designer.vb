<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MongDon
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TB_COTDAYMONG = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TB_COTMATGIANG = New System.Windows.Forms.TextBox()
        Me.TB_COTNENNHA = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TB_SLMONG = New System.Windows.Forms.TextBox()
        Me.TB_Tenmong = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CB_Thepmong = New System.Windows.Forms.ComboBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_abv = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TB_H2 = New System.Windows.Forms.TextBox()
        Me.TB_H1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB_DAIMONG = New System.Windows.Forms.TextBox()
        Me.TB_BMONG = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CHB_DUOI = New System.Windows.Forms.CheckBox()
        Me.CHB_TREN = New System.Windows.Forms.CheckBox()
        Me.CHB_PHAI = New System.Windows.Forms.CheckBox()
        Me.CHB_TRAI = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TB_KCY = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TB_KCX = New System.Windows.Forms.TextBox()
        Me.TB_HGIANG = New System.Windows.Forms.TextBox()
        Me.TB_HCOT = New System.Windows.Forms.TextBox()
        Me.TB_BGIANG = New System.Windows.Forms.TextBox()
        Me.TB_BCOT = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CB_PHUONGCHIULUC = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TB_KCTY = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TB_DKY = New System.Windows.Forms.TextBox()
        Me.TB_KCTX = New System.Windows.Forms.TextBox()
        Me.TB_DKX = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CB_Chocot = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TE_CHIEUSAUMONG = New System.Windows.Forms.TextBox()
        Me.TE_DKCOCOT = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.KC_DAICOCOT = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TE_CDAINEO = New System.Windows.Forms.TextBox()
        Me.TE_CAOTRINHCOCOT = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.TB_COTDAYMONG)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.TB_COTMATGIANG)
        Me.GroupBox9.Controls.Add(Me.TB_COTNENNHA)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 109)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(266, 119)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Cao trình"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(9, 80)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Cốt đáy móng..."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(9, 50)
        Me.Label22.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 17)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Cốt mặt giằng....."
        '
        'TB_COTDAYMONG
        '
        Me.TB_COTDAYMONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_COTDAYMONG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_COTDAYMONG.Location = New System.Drawing.Point(153, 76)
        Me.TB_COTDAYMONG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_COTDAYMONG.Name = "TB_COTDAYMONG"
        Me.TB_COTDAYMONG.Size = New System.Drawing.Size(103, 22)
        Me.TB_COTDAYMONG.TabIndex = 2
        Me.TB_COTDAYMONG.Text = "-1.550"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(9, 21)
        Me.Label24.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 17)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Cốt nền nhà........"
        '
        'TB_COTMATGIANG
        '
        Me.TB_COTMATGIANG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_COTMATGIANG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_COTMATGIANG.Location = New System.Drawing.Point(153, 46)
        Me.TB_COTMATGIANG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_COTMATGIANG.Name = "TB_COTMATGIANG"
        Me.TB_COTMATGIANG.Size = New System.Drawing.Size(103, 22)
        Me.TB_COTMATGIANG.TabIndex = 1
        Me.TB_COTMATGIANG.Text = "-0.750"
        '
        'TB_COTNENNHA
        '
        Me.TB_COTNENNHA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_COTNENNHA.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_COTNENNHA.Location = New System.Drawing.Point(153, 16)
        Me.TB_COTNENNHA.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_COTNENNHA.Name = "TB_COTNENNHA"
        Me.TB_COTNENNHA.Size = New System.Drawing.Size(103, 22)
        Me.TB_COTNENNHA.TabIndex = 0
        Me.TB_COTNENNHA.Text = "+0.000"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.TB_SLMONG)
        Me.GroupBox7.Controls.Add(Me.TB_Tenmong)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(266, 80)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Thông tin"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(8, 50)
        Me.Label18.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(140, 17)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Số lượng..................."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(8, 21)
        Me.Label17.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 17)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Tên móng................."
        '
        'TB_SLMONG
        '
        Me.TB_SLMONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_SLMONG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_SLMONG.Location = New System.Drawing.Point(153, 46)
        Me.TB_SLMONG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_SLMONG.Name = "TB_SLMONG"
        Me.TB_SLMONG.Size = New System.Drawing.Size(103, 22)
        Me.TB_SLMONG.TabIndex = 1
        Me.TB_SLMONG.Text = "1"
        '
        'TB_Tenmong
        '
        Me.TB_Tenmong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_Tenmong.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_Tenmong.Location = New System.Drawing.Point(153, 18)
        Me.TB_Tenmong.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_Tenmong.Name = "TB_Tenmong"
        Me.TB_Tenmong.Size = New System.Drawing.Size(103, 22)
        Me.TB_Tenmong.TabIndex = 0
        Me.TB_Tenmong.Text = "MĐ1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CB_Thepmong)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TB_abv)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TB_H2)
        Me.GroupBox1.Controls.Add(Me.TB_H1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TB_DAIMONG)
        Me.GroupBox1.Controls.Add(Me.TB_BMONG)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 236)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(265, 183)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kích thước móng"
        '
        'CB_Thepmong
        '
        Me.CB_Thepmong.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Thepmong.ForeColor = System.Drawing.Color.Blue
        Me.CB_Thepmong.FormattingEnabled = True
        Me.CB_Thepmong.Items.AddRange(New Object() {"Để thẳng", "Uốn móc"})
        Me.CB_Thepmong.Location = New System.Drawing.Point(154, 122)
        Me.CB_Thepmong.Name = "CB_Thepmong"
        Me.CB_Thepmong.Size = New System.Drawing.Size(102, 24)
        Me.CB_Thepmong.TabIndex = 8
        Me.CB_Thepmong.Text = "Để thẳng"
        '
        'Button8
        '
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(204, 27)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(52, 61)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "TD bất kỳ"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Button5
        '
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(153, 60)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(43, 28)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = ">"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(153, 27)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 28)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = ">"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(10, 155)
        Me.Label23.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 17)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "abv (mm)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(9, 125)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "H2(mm)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(9, 94)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "H1(mm)"
        '
        'TB_abv
        '
        Me.TB_abv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_abv.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_abv.Location = New System.Drawing.Point(92, 152)
        Me.TB_abv.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_abv.Name = "TB_abv"
        Me.TB_abv.Size = New System.Drawing.Size(48, 22)
        Me.TB_abv.TabIndex = 7
        Me.TB_abv.Text = "30"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(151, 96)
        Me.Label25.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 17)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Thép móng"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(9, 65)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Ly(mm)"
        '
        'TB_H2
        '
        Me.TB_H2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_H2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_H2.Location = New System.Drawing.Point(91, 122)
        Me.TB_H2.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_H2.Name = "TB_H2"
        Me.TB_H2.Size = New System.Drawing.Size(48, 22)
        Me.TB_H2.TabIndex = 6
        Me.TB_H2.Text = "200"
        '
        'TB_H1
        '
        Me.TB_H1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_H1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_H1.Location = New System.Drawing.Point(91, 91)
        Me.TB_H1.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_H1.Name = "TB_H1"
        Me.TB_H1.Size = New System.Drawing.Size(48, 22)
        Me.TB_H1.TabIndex = 5
        Me.TB_H1.Text = "200"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(9, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Lx(mm)"
        '
        'TB_DAIMONG
        '
        Me.TB_DAIMONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_DAIMONG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_DAIMONG.Location = New System.Drawing.Point(91, 62)
        Me.TB_DAIMONG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_DAIMONG.Name = "TB_DAIMONG"
        Me.TB_DAIMONG.Size = New System.Drawing.Size(53, 22)
        Me.TB_DAIMONG.TabIndex = 2
        Me.TB_DAIMONG.Text = "1500"
        '
        'TB_BMONG
        '
        Me.TB_BMONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_BMONG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_BMONG.Location = New System.Drawing.Point(91, 31)
        Me.TB_BMONG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_BMONG.Name = "TB_BMONG"
        Me.TB_BMONG.Size = New System.Drawing.Size(53, 22)
        Me.TB_BMONG.TabIndex = 0
        Me.TB_BMONG.Text = "1500"
        '
        'Button10
        '
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(331, 484)
        Me.Button10.Margin = New System.Windows.Forms.Padding(5)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(120, 47)
        Me.Button10.TabIndex = 8
        Me.Button10.Text = "Draw"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CHB_DUOI)
        Me.GroupBox2.Controls.Add(Me.CHB_TREN)
        Me.GroupBox2.Controls.Add(Me.CHB_PHAI)
        Me.GroupBox2.Controls.Add(Me.CHB_TRAI)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TB_KCY)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TB_KCX)
        Me.GroupBox2.Controls.Add(Me.TB_HGIANG)
        Me.GroupBox2.Controls.Add(Me.TB_HCOT)
        Me.GroupBox2.Controls.Add(Me.TB_BGIANG)
        Me.GroupBox2.Controls.Add(Me.TB_BCOT)
        Me.GroupBox2.Location = New System.Drawing.Point(282, 7)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(340, 286)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin khác"
        '
        'CHB_DUOI
        '
        Me.CHB_DUOI.AutoSize = True
        Me.CHB_DUOI.Location = New System.Drawing.Point(269, 251)
        Me.CHB_DUOI.Name = "CHB_DUOI"
        Me.CHB_DUOI.Size = New System.Drawing.Size(56, 21)
        Me.CHB_DUOI.TabIndex = 11
        Me.CHB_DUOI.Text = "Dưới"
        Me.CHB_DUOI.UseVisualStyleBackColor = True
        Me.CHB_DUOI.Visible = False
        '
        'CHB_TREN
        '
        Me.CHB_TREN.AutoSize = True
        Me.CHB_TREN.Location = New System.Drawing.Point(201, 251)
        Me.CHB_TREN.Name = "CHB_TREN"
        Me.CHB_TREN.Size = New System.Drawing.Size(57, 21)
        Me.CHB_TREN.TabIndex = 10
        Me.CHB_TREN.Text = "Trên"
        Me.CHB_TREN.UseVisualStyleBackColor = True
        Me.CHB_TREN.Visible = False
        '
        'CHB_PHAI
        '
        Me.CHB_PHAI.AutoSize = True
        Me.CHB_PHAI.Checked = True
        Me.CHB_PHAI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_PHAI.Location = New System.Drawing.Point(269, 224)
        Me.CHB_PHAI.Name = "CHB_PHAI"
        Me.CHB_PHAI.Size = New System.Drawing.Size(55, 21)
        Me.CHB_PHAI.TabIndex = 9
        Me.CHB_PHAI.Text = "Phải"
        Me.CHB_PHAI.UseVisualStyleBackColor = True
        '
        'CHB_TRAI
        '
        Me.CHB_TRAI.AutoSize = True
        Me.CHB_TRAI.Checked = True
        Me.CHB_TRAI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_TRAI.Location = New System.Drawing.Point(201, 224)
        Me.CHB_TRAI.Name = "CHB_TRAI"
        Me.CHB_TRAI.Size = New System.Drawing.Size(52, 21)
        Me.CHB_TRAI.TabIndex = 8
        Me.CHB_TRAI.Text = "Trái"
        Me.CHB_TRAI.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(8, 116)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(204, 17)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "K/C tim cột đến mép dưới móng"
        '
        'Button2
        '
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(281, 111)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(43, 28)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = ">"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(9, 224)
        Me.Label12.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(163, 17)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Vị trí giằng......................"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 180)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 17)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Chiều cao giằng.........."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 54)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 17)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Chiều cao cột.........."
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(281, 78)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(43, 28)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(8, 87)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(197, 17)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "K/C tim cột đến mép trái móng"
        '
        'TB_KCY
        '
        Me.TB_KCY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_KCY.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_KCY.Location = New System.Drawing.Point(214, 113)
        Me.TB_KCY.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_KCY.Name = "TB_KCY"
        Me.TB_KCY.Size = New System.Drawing.Size(58, 22)
        Me.TB_KCY.TabIndex = 4
        Me.TB_KCY.Text = "750"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(8, 151)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 17)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Bề rộng giằng............."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(8, 25)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Bề rộng cột............."
        '
        'TB_KCX
        '
        Me.TB_KCX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_KCX.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_KCX.Location = New System.Drawing.Point(214, 84)
        Me.TB_KCX.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_KCX.Name = "TB_KCX"
        Me.TB_KCX.Size = New System.Drawing.Size(58, 22)
        Me.TB_KCX.TabIndex = 2
        Me.TB_KCX.Text = "750"
        '
        'TB_HGIANG
        '
        Me.TB_HGIANG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_HGIANG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_HGIANG.Location = New System.Drawing.Point(214, 176)
        Me.TB_HGIANG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_HGIANG.Name = "TB_HGIANG"
        Me.TB_HGIANG.Size = New System.Drawing.Size(110, 22)
        Me.TB_HGIANG.TabIndex = 7
        Me.TB_HGIANG.Text = "400"
        '
        'TB_HCOT
        '
        Me.TB_HCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_HCOT.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_HCOT.Location = New System.Drawing.Point(214, 50)
        Me.TB_HCOT.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_HCOT.Name = "TB_HCOT"
        Me.TB_HCOT.Size = New System.Drawing.Size(110, 22)
        Me.TB_HCOT.TabIndex = 1
        Me.TB_HCOT.Text = "220"
        '
        'TB_BGIANG
        '
        Me.TB_BGIANG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_BGIANG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_BGIANG.Location = New System.Drawing.Point(214, 148)
        Me.TB_BGIANG.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_BGIANG.Name = "TB_BGIANG"
        Me.TB_BGIANG.Size = New System.Drawing.Size(110, 22)
        Me.TB_BGIANG.TabIndex = 6
        Me.TB_BGIANG.Text = "220"
        '
        'TB_BCOT
        '
        Me.TB_BCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_BCOT.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_BCOT.Location = New System.Drawing.Point(214, 22)
        Me.TB_BCOT.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_BCOT.Name = "TB_BCOT"
        Me.TB_BCOT.Size = New System.Drawing.Size(110, 22)
        Me.TB_BCOT.TabIndex = 0
        Me.TB_BCOT.Text = "220"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CB_PHUONGCHIULUC)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.TB_KCTY)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TB_DKY)
        Me.GroupBox3.Controls.Add(Me.TB_KCTX)
        Me.GroupBox3.Controls.Add(Me.TB_DKX)
        Me.GroupBox3.Location = New System.Drawing.Point(282, 300)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(340, 119)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Thép chịu lực"
        '
        'CB_PHUONGCHIULUC
        '
        Me.CB_PHUONGCHIULUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_PHUONGCHIULUC.ForeColor = System.Drawing.Color.Blue
        Me.CB_PHUONGCHIULUC.FormattingEnabled = True
        Me.CB_PHUONGCHIULUC.Items.AddRange(New Object() {"X", "Y"})
        Me.CB_PHUONGCHIULUC.Location = New System.Drawing.Point(211, 80)
        Me.CB_PHUONGCHIULUC.Name = "CB_PHUONGCHIULUC"
        Me.CB_PHUONGCHIULUC.Size = New System.Drawing.Size(113, 24)
        Me.CB_PHUONGCHIULUC.TabIndex = 4
        Me.CB_PHUONGCHIULUC.Text = "X"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(255, 53)
        Me.Label20.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 17)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "@"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(255, 26)
        Me.Label15.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 17)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "@"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(193, 54)
        Me.Label19.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 17)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "d"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(193, 27)
        Me.Label14.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 17)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "d"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(7, 81)
        Me.Label21.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 17)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Phương chịu lực"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(7, 55)
        Me.Label16.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 17)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Phương Y"
        '
        'TB_KCTY
        '
        Me.TB_KCTY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_KCTY.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_KCTY.Location = New System.Drawing.Point(281, 51)
        Me.TB_KCTY.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_KCTY.Name = "TB_KCTY"
        Me.TB_KCTY.Size = New System.Drawing.Size(45, 22)
        Me.TB_KCTY.TabIndex = 3
        Me.TB_KCTY.Text = "150"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(7, 28)
        Me.Label13.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 17)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Phương X"
        '
        'TB_DKY
        '
        Me.TB_DKY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_DKY.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_DKY.Location = New System.Drawing.Point(213, 51)
        Me.TB_DKY.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_DKY.Name = "TB_DKY"
        Me.TB_DKY.Size = New System.Drawing.Size(37, 22)
        Me.TB_DKY.TabIndex = 2
        Me.TB_DKY.Text = "12"
        '
        'TB_KCTX
        '
        Me.TB_KCTX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_KCTX.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_KCTX.Location = New System.Drawing.Point(281, 24)
        Me.TB_KCTX.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_KCTX.Name = "TB_KCTX"
        Me.TB_KCTX.Size = New System.Drawing.Size(45, 22)
        Me.TB_KCTX.TabIndex = 1
        Me.TB_KCTX.Text = "150"
        '
        'TB_DKX
        '
        Me.TB_DKX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TB_DKX.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TB_DKX.Location = New System.Drawing.Point(213, 24)
        Me.TB_DKX.Margin = New System.Windows.Forms.Padding(5)
        Me.TB_DKX.Name = "TB_DKX"
        Me.TB_DKX.Size = New System.Drawing.Size(37, 22)
        Me.TB_DKX.TabIndex = 0
        Me.TB_DKX.Text = "12"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1050, 461)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1042, 432)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Móng đơn"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Controls.Add(Me.DataGridView2)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Panel1.Location = New System.Drawing.Point(629, 19)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 400)
        Me.Panel1.TabIndex = 5
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.DataGridView2.Location = New System.Drawing.Point(27, 50)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(348, 108)
        Me.DataGridView2.TabIndex = 61
        Me.DataGridView2.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "L1"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "L2"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "L3"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "L4"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "DK"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "SL"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "SCK"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "SHAPE"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(10, 487)
        Me.Label26.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 17)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Thép chờ cột"
        '
        'CB_Chocot
        '
        Me.CB_Chocot.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Chocot.ForeColor = System.Drawing.Color.Blue
        Me.CB_Chocot.FormattingEnabled = True
        Me.CB_Chocot.Items.AddRange(New Object() {"Sole", "Không sole"})
        Me.CB_Chocot.Location = New System.Drawing.Point(130, 484)
        Me.CB_Chocot.Name = "CB_Chocot"
        Me.CB_Chocot.Size = New System.Drawing.Size(98, 24)
        Me.CB_Chocot.TabIndex = 4
        Me.CB_Chocot.Text = "Sole"
        '
        'Button3
        '
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(484, 484)
        Me.Button3.Margin = New System.Windows.Forms.Padding(5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 47)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Hủy"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(864, 510)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(135, 17)
        Me.LinkLabel2.TabIndex = 64
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "COP. Trần Minh Hải"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(889, 484)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(112, 17)
        Me.LinkLabel1.TabIndex = 63
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://vendor.example/"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.ForeColor = System.Drawing.SystemColors.Menu
        Me.Button6.Image = My.Resources.Resources.help_240px1
        Me.Button6.Location = New System.Drawing.Point(1007, 484)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(38, 41)
        Me.Button6.TabIndex = 65
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "SHAPE"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "SCK"
        Me.Column14.Name = "Column14"
        '
        'Column12
        '
        Me.Column12.HeaderText = "SL"
        Me.Column12.Name = "Column12"
        '
        'Column11
        '
        Me.Column11.HeaderText = "DK"
        Me.Column11.Name = "Column11"
        '
        'Column10
        '
        Me.Column10.HeaderText = "L4"
        Me.Column10.Name = "Column10"
        '
        'Column9
        '
        Me.Column9.HeaderText = "L3"
        Me.Column9.Name = "Column9"
        '
        'Column8
        '
        Me.Column8.HeaderText = "L2"
        Me.Column8.Name = "Column8"
        '
        'Column7
        '
        Me.Column7.HeaderText = "L1"
        Me.Column7.Name = "Column7"
        '
        'Column6
        '
        Me.Column6.HeaderText = "SH"
        Me.Column6.Name = "Column6"
        '
        'Column17
        '
        Me.Column17.HeaderText = "ĐK thanh bổ sung cạnh Y"
        Me.Column17.Name = "Column17"
        Me.Column17.Width = 70
        '
        'Column16
        '
        Me.Column16.HeaderText = "Số thanh bổ sung cạnh Y"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 70
        '
        'Column15
        '
        Me.Column15.HeaderText = "ĐK thanh bổ sung cạnh X"
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 70
        '
        'Column5
        '
        Me.Column5.HeaderText = "Số thanh bổ sung cạnh X"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 70
        '
        'Column4
        '
        Me.Column4.HeaderText = "ĐK thép góc"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "H cổ cột Y (mm)"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 70
        '
        'Column2
        '
        Me.Column2.HeaderText = "B cổ cột X (mm)"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 70
        '
        'Column18
        '
        Me.Column18.HeaderText = "Số lượng"
        Me.Column18.Name = "Column18"
        Me.Column18.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Tên cổ cột"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(280, 126)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 17)
        Me.Label32.TabIndex = 63
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(204, 126)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(16, 17)
        Me.Label34.TabIndex = 63
        '
        'TE_CHIEUSAUMONG
        '
        Me.TE_CHIEUSAUMONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CHIEUSAUMONG.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CHIEUSAUMONG.Location = New System.Drawing.Point(229, 87)
        Me.TE_CHIEUSAUMONG.Name = "TE_CHIEUSAUMONG"
        Me.TE_CHIEUSAUMONG.Size = New System.Drawing.Size(78, 23)
        Me.TE_CHIEUSAUMONG.TabIndex = 2
        Me.TE_CHIEUSAUMONG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TE_DKCOCOT
        '
        Me.TE_DKCOCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_DKCOCOT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_DKCOCOT.Location = New System.Drawing.Point(230, 123)
        Me.TE_DKCOCOT.Name = "TE_DKCOCOT"
        Me.TE_DKCOCOT.Size = New System.Drawing.Size(47, 23)
        Me.TE_DKCOCOT.TabIndex = 4
        Me.TE_DKCOCOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(313, 90)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 17)
        Me.Label31.TabIndex = 3
        '
        'KC_DAICOCOT
        '
        Me.KC_DAICOCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KC_DAICOCOT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KC_DAICOCOT.Location = New System.Drawing.Point(297, 123)
        Me.KC_DAICOCOT.Name = "KC_DAICOCOT"
        Me.KC_DAICOCOT.Size = New System.Drawing.Size(41, 23)
        Me.KC_DAICOCOT.TabIndex = 5
        Me.KC_DAICOCOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(51, 90)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(169, 17)
        Me.Label29.TabIndex = 63
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(51, 57)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 17)
        Me.Label28.TabIndex = 63
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(51, 126)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(64, 17)
        Me.Label33.TabIndex = 63
        '
        'TE_CDAINEO
        '
        Me.TE_CDAINEO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CDAINEO.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CDAINEO.Location = New System.Drawing.Point(229, 54)
        Me.TE_CDAINEO.Name = "TE_CDAINEO"
        Me.TE_CDAINEO.Size = New System.Drawing.Size(78, 23)
        Me.TE_CDAINEO.TabIndex = 1
        Me.TE_CDAINEO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TE_CAOTRINHCOCOT
        '
        Me.TE_CAOTRINHCOCOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TE_CAOTRINHCOCOT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.TE_CAOTRINHCOCOT.Location = New System.Drawing.Point(229, 24)
        Me.TE_CAOTRINHCOCOT.Name = "TE_CAOTRINHCOCOT"
        Me.TE_CAOTRINHCOCOT.Size = New System.Drawing.Size(78, 23)
        Me.TE_CAOTRINHCOCOT.TabIndex = 0
        Me.TE_CAOTRINHCOCOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(51, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 17)
        Me.Label27.TabIndex = 63
        '
        'Frm_MongDon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1058, 540)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CB_Chocot)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_MongDon"
        Me.Text = "BELVATRO-Soft| Vẽ móng đơn"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
