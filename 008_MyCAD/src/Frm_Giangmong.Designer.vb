<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Giangmong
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Giangmong))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Teg_B = New System.Windows.Forms.TextBox
        Me.Teg_H = New System.Windows.Forms.TextBox
        Me.Teg_caodo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Teg_SL1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Teg_SL2 = New System.Windows.Forms.TextBox
        Me.Teg_abv = New System.Windows.Forms.TextBox
        Me.Teg_KCN = New System.Windows.Forms.TextBox
        Me.Teg_vitridaitrong = New System.Windows.Forms.TextBox
        Me.Teg_Ketren = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Teg_keduoi = New System.Windows.Forms.TextBox
        Me.Teg_KCT = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.La_daitrong1 = New System.Windows.Forms.Label
        Me.La_daitrong = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Cog_DK1 = New System.Windows.Forms.ComboBox
        Me.Cog_DK2 = New System.Windows.Forms.ComboBox
        Me.Cog_DKN = New System.Windows.Forms.ComboBox
        Me.Cog_DKT = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Teg_SH1 = New System.Windows.Forms.TextBox
        Me.Teg_caotrinh2 = New System.Windows.Forms.TextBox
        Me.Teg_SH2 = New System.Windows.Forms.TextBox
        Me.Teg_B2 = New System.Windows.Forms.TextBox
        Me.Teg_H2 = New System.Windows.Forms.TextBox
        Me.Teg_DKDAI1 = New System.Windows.Forms.TextBox
        Me.Teg_KCdai2 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Co_Dang = New System.Windows.Forms.ComboBox
        Me.Teg_KCdai3 = New System.Windows.Forms.TextBox
        Me.Teg_DKDAI2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Teg_Tle = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DataGridView1.Location = New System.Drawing.Point(462, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(310, 407)
        Me.DataGridView1.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Tên"
        Me.Column1.Name = "Column1"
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
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(268, 435)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 37)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Vẽ"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(399, 435)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 37)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Hủy"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Teg_B
        '
        Me.Teg_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_B.ForeColor = System.Drawing.Color.Blue
        Me.Teg_B.Location = New System.Drawing.Point(120, 32)
        Me.Teg_B.Name = "Teg_B"
        Me.Teg_B.Size = New System.Drawing.Size(83, 23)
        Me.Teg_B.TabIndex = 1
        Me.Teg_B.Text = "300"
        Me.Teg_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_H
        '
        Me.Teg_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_H.ForeColor = System.Drawing.Color.Blue
        Me.Teg_H.Location = New System.Drawing.Point(120, 61)
        Me.Teg_H.Name = "Teg_H"
        Me.Teg_H.Size = New System.Drawing.Size(83, 23)
        Me.Teg_H.TabIndex = 2
        Me.Teg_H.Text = "500"
        Me.Teg_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_caodo
        '
        Me.Teg_caodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_caodo.ForeColor = System.Drawing.Color.Blue
        Me.Teg_caodo.Location = New System.Drawing.Point(120, 90)
        Me.Teg_caodo.Name = "Teg_caodo"
        Me.Teg_caodo.Size = New System.Drawing.Size(83, 23)
        Me.Teg_caodo.TabIndex = 3
        Me.Teg_caodo.Text = "+0.000"
        Me.Teg_caodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Bề rộng (mm)"
        '
        'Teg_SL1
        '
        Me.Teg_SL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_SL1.ForeColor = System.Drawing.Color.Blue
        Me.Teg_SL1.Location = New System.Drawing.Point(120, 142)
        Me.Teg_SL1.Name = "Teg_SL1"
        Me.Teg_SL1.Size = New System.Drawing.Size(34, 23)
        Me.Teg_SL1.TabIndex = 4
        Me.Teg_SL1.Text = "3"
        Me.Teg_SL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Chiều cao (mm)"
        '
        'Teg_SL2
        '
        Me.Teg_SL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_SL2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_SL2.Location = New System.Drawing.Point(120, 171)
        Me.Teg_SL2.Name = "Teg_SL2"
        Me.Teg_SL2.Size = New System.Drawing.Size(34, 23)
        Me.Teg_SL2.TabIndex = 6
        Me.Teg_SL2.Text = "3"
        Me.Teg_SL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_abv
        '
        Me.Teg_abv.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_abv.ForeColor = System.Drawing.Color.Blue
        Me.Teg_abv.Location = New System.Drawing.Point(177, 318)
        Me.Teg_abv.Name = "Teg_abv"
        Me.Teg_abv.Size = New System.Drawing.Size(43, 23)
        Me.Teg_abv.TabIndex = 13
        Me.Teg_abv.Text = "25"
        Me.Teg_abv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_KCN
        '
        Me.Teg_KCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_KCN.ForeColor = System.Drawing.Color.Blue
        Me.Teg_KCN.Location = New System.Drawing.Point(169, 201)
        Me.Teg_KCN.Name = "Teg_KCN"
        Me.Teg_KCN.Size = New System.Drawing.Size(34, 23)
        Me.Teg_KCN.TabIndex = 9
        Me.Teg_KCN.Text = "150"
        Me.Teg_KCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_vitridaitrong
        '
        Me.Teg_vitridaitrong.Enabled = False
        Me.Teg_vitridaitrong.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_vitridaitrong.ForeColor = System.Drawing.Color.Blue
        Me.Teg_vitridaitrong.Location = New System.Drawing.Point(288, 285)
        Me.Teg_vitridaitrong.Name = "Teg_vitridaitrong"
        Me.Teg_vitridaitrong.Size = New System.Drawing.Size(43, 23)
        Me.Teg_vitridaitrong.TabIndex = 12
        Me.Teg_vitridaitrong.Text = "2"
        Me.Teg_vitridaitrong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Teg_Ketren
        '
        Me.Teg_Ketren.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_Ketren.ForeColor = System.Drawing.Color.Blue
        Me.Teg_Ketren.Location = New System.Drawing.Point(177, 346)
        Me.Teg_Ketren.Name = "Teg_Ketren"
        Me.Teg_Ketren.Size = New System.Drawing.Size(43, 23)
        Me.Teg_Ketren.TabIndex = 14
        Me.Teg_Ketren.Text = "200"
        Me.Teg_Ketren.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Cao trình"
        '
        'Teg_keduoi
        '
        Me.Teg_keduoi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_keduoi.ForeColor = System.Drawing.Color.Blue
        Me.Teg_keduoi.Location = New System.Drawing.Point(177, 375)
        Me.Teg_keduoi.Name = "Teg_keduoi"
        Me.Teg_keduoi.Size = New System.Drawing.Size(43, 23)
        Me.Teg_keduoi.TabIndex = 15
        Me.Teg_keduoi.Text = "0"
        Me.Teg_keduoi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_KCT
        '
        Me.Teg_KCT.Enabled = False
        Me.Teg_KCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_KCT.ForeColor = System.Drawing.Color.Blue
        Me.Teg_KCT.Location = New System.Drawing.Point(177, 285)
        Me.Teg_KCT.Name = "Teg_KCT"
        Me.Teg_KCT.Size = New System.Drawing.Size(43, 23)
        Me.Teg_KCT.TabIndex = 11
        Me.Teg_KCT.Text = "300"
        Me.Teg_KCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Thép lớp trên"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 174)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Thép lớp dưới"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Thép đai ngoài"
        '
        'La_daitrong1
        '
        Me.La_daitrong1.AutoSize = True
        Me.La_daitrong1.Enabled = False
        Me.La_daitrong1.Location = New System.Drawing.Point(242, 288)
        Me.La_daitrong1.Name = "La_daitrong1"
        Me.La_daitrong1.Size = New System.Drawing.Size(36, 17)
        Me.La_daitrong1.TabIndex = 15
        Me.La_daitrong1.Text = "Vị trí"
        '
        'La_daitrong
        '
        Me.La_daitrong.AutoSize = True
        Me.La_daitrong.Enabled = False
        Me.La_daitrong.Location = New System.Drawing.Point(10, 288)
        Me.La_daitrong.Name = "La_daitrong"
        Me.La_daitrong.Size = New System.Drawing.Size(101, 17)
        Me.La_daitrong.TabIndex = 1
        Me.La_daitrong.Text = "Thép đai trong"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 318)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "a bảo vệ (mm)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 349)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Đoạn bẻ ke lớp trên"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 378)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 17)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Đoạn bẻ ke lớp dưới"
        '
        'Cog_DK1
        '
        Me.Cog_DK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cog_DK1.ForeColor = System.Drawing.Color.Blue
        Me.Cog_DK1.FormattingEnabled = True
        Me.Cog_DK1.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Cog_DK1.Location = New System.Drawing.Point(160, 142)
        Me.Cog_DK1.Name = "Cog_DK1"
        Me.Cog_DK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cog_DK1.Size = New System.Drawing.Size(43, 24)
        Me.Cog_DK1.TabIndex = 5
        Me.Cog_DK1.Text = "18"
        '
        'Cog_DK2
        '
        Me.Cog_DK2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cog_DK2.ForeColor = System.Drawing.Color.Blue
        Me.Cog_DK2.FormattingEnabled = True
        Me.Cog_DK2.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Cog_DK2.Location = New System.Drawing.Point(160, 171)
        Me.Cog_DK2.Name = "Cog_DK2"
        Me.Cog_DK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cog_DK2.Size = New System.Drawing.Size(43, 24)
        Me.Cog_DK2.TabIndex = 7
        Me.Cog_DK2.Text = "18"
        '
        'Cog_DKN
        '
        Me.Cog_DKN.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cog_DKN.ForeColor = System.Drawing.Color.Blue
        Me.Cog_DKN.FormattingEnabled = True
        Me.Cog_DKN.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Cog_DKN.Location = New System.Drawing.Point(120, 200)
        Me.Cog_DKN.Name = "Cog_DKN"
        Me.Cog_DKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cog_DKN.Size = New System.Drawing.Size(43, 24)
        Me.Cog_DKN.TabIndex = 8
        Me.Cog_DKN.Text = "8"
        '
        'Cog_DKT
        '
        Me.Cog_DKT.Enabled = False
        Me.Cog_DKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cog_DKT.ForeColor = System.Drawing.Color.Blue
        Me.Cog_DKT.FormattingEnabled = True
        Me.Cog_DKT.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Cog_DKT.Location = New System.Drawing.Point(120, 285)
        Me.Cog_DKT.Name = "Cog_DKT"
        Me.Cog_DKT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cog_DKT.Size = New System.Drawing.Size(45, 24)
        Me.Cog_DKT.TabIndex = 10
        Me.Cog_DKT.Text = "8"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 252)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 21)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "Thép đai trong"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Teg_SH1
        '
        Me.Teg_SH1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_SH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_SH1.ForeColor = System.Drawing.Color.Blue
        Me.Teg_SH1.Location = New System.Drawing.Point(365, 27)
        Me.Teg_SH1.Name = "Teg_SH1"
        Me.Teg_SH1.Size = New System.Drawing.Size(49, 16)
        Me.Teg_SH1.TabIndex = 0
        Me.Teg_SH1.Text = "3D18"
        Me.Teg_SH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_caotrinh2
        '
        Me.Teg_caotrinh2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_caotrinh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_caotrinh2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_caotrinh2.Location = New System.Drawing.Point(222, 36)
        Me.Teg_caotrinh2.Name = "Teg_caotrinh2"
        Me.Teg_caotrinh2.Size = New System.Drawing.Size(49, 16)
        Me.Teg_caotrinh2.TabIndex = 0
        Me.Teg_caotrinh2.Text = "+0.000"
        Me.Teg_caotrinh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_SH2
        '
        Me.Teg_SH2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_SH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_SH2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_SH2.Location = New System.Drawing.Point(370, 206)
        Me.Teg_SH2.Name = "Teg_SH2"
        Me.Teg_SH2.Size = New System.Drawing.Size(45, 16)
        Me.Teg_SH2.TabIndex = 0
        Me.Teg_SH2.Text = "3D18"
        Me.Teg_SH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_B2
        '
        Me.Teg_B2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_B2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_B2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_B2.Location = New System.Drawing.Point(310, 244)
        Me.Teg_B2.Name = "Teg_B2"
        Me.Teg_B2.Size = New System.Drawing.Size(45, 16)
        Me.Teg_B2.TabIndex = 0
        Me.Teg_B2.Text = "300"
        Me.Teg_B2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Teg_H2
        '
        Me.Teg_H2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_H2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_H2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_H2.Location = New System.Drawing.Point(214, 120)
        Me.Teg_H2.Name = "Teg_H2"
        Me.Teg_H2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Teg_H2.Size = New System.Drawing.Size(45, 16)
        Me.Teg_H2.TabIndex = 0
        Me.Teg_H2.Text = "500"
        Me.Teg_H2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_DKDAI1
        '
        Me.Teg_DKDAI1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_DKDAI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_DKDAI1.ForeColor = System.Drawing.Color.Blue
        Me.Teg_DKDAI1.Location = New System.Drawing.Point(377, 93)
        Me.Teg_DKDAI1.Name = "Teg_DKDAI1"
        Me.Teg_DKDAI1.Size = New System.Drawing.Size(33, 16)
        Me.Teg_DKDAI1.TabIndex = 0
        Me.Teg_DKDAI1.Text = "D8"
        Me.Teg_DKDAI1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Teg_KCdai2
        '
        Me.Teg_KCdai2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_KCdai2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_KCdai2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_KCdai2.Location = New System.Drawing.Point(371, 115)
        Me.Teg_KCdai2.Name = "Teg_KCdai2"
        Me.Teg_KCdai2.Size = New System.Drawing.Size(43, 16)
        Me.Teg_KCdai2.TabIndex = 0
        Me.Teg_KCdai2.Text = "a150"
        Me.Teg_KCdai2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Co_Dang)
        Me.GroupBox1.Controls.Add(Me.Teg_KCdai3)
        Me.GroupBox1.Controls.Add(Me.Teg_KCdai2)
        Me.GroupBox1.Controls.Add(Me.Teg_DKDAI2)
        Me.GroupBox1.Controls.Add(Me.Teg_DKDAI1)
        Me.GroupBox1.Controls.Add(Me.Teg_H2)
        Me.GroupBox1.Controls.Add(Me.Teg_B2)
        Me.GroupBox1.Controls.Add(Me.Teg_SH2)
        Me.GroupBox1.Controls.Add(Me.Teg_caotrinh2)
        Me.GroupBox1.Controls.Add(Me.Teg_SH1)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Cog_DKT)
        Me.GroupBox1.Controls.Add(Me.Cog_DKN)
        Me.GroupBox1.Controls.Add(Me.Cog_DK2)
        Me.GroupBox1.Controls.Add(Me.Cog_DK1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.La_daitrong)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.La_daitrong1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Teg_KCT)
        Me.GroupBox1.Controls.Add(Me.Teg_keduoi)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Teg_Ketren)
        Me.GroupBox1.Controls.Add(Me.Teg_Tle)
        Me.GroupBox1.Controls.Add(Me.Teg_vitridaitrong)
        Me.GroupBox1.Controls.Add(Me.Teg_KCN)
        Me.GroupBox1.Controls.Add(Me.Teg_abv)
        Me.GroupBox1.Controls.Add(Me.Teg_SL2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Teg_SL1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Teg_caodo)
        Me.GroupBox1.Controls.Add(Me.Teg_H)
        Me.GroupBox1.Controls.Add(Me.Teg_B)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(454, 413)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin giằng móng"
        '
        'Co_Dang
        '
        Me.Co_Dang.Enabled = False
        Me.Co_Dang.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Co_Dang.ForeColor = System.Drawing.Color.Blue
        Me.Co_Dang.FormattingEnabled = True
        Me.Co_Dang.Items.AddRange(New Object() {"C", "[]"})
        Me.Co_Dang.Location = New System.Drawing.Point(359, 285)
        Me.Co_Dang.Name = "Co_Dang"
        Me.Co_Dang.Size = New System.Drawing.Size(37, 24)
        Me.Co_Dang.TabIndex = 12
        Me.Co_Dang.Text = "C"
        '
        'Teg_KCdai3
        '
        Me.Teg_KCdai3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_KCdai3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_KCdai3.ForeColor = System.Drawing.Color.Blue
        Me.Teg_KCdai3.Location = New System.Drawing.Point(371, 157)
        Me.Teg_KCdai3.Name = "Teg_KCdai3"
        Me.Teg_KCdai3.Size = New System.Drawing.Size(43, 16)
        Me.Teg_KCdai3.TabIndex = 0
        Me.Teg_KCdai3.Text = "a150"
        Me.Teg_KCdai3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Teg_KCdai3.Visible = False
        '
        'Teg_DKDAI2
        '
        Me.Teg_DKDAI2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Teg_DKDAI2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_DKDAI2.ForeColor = System.Drawing.Color.Blue
        Me.Teg_DKDAI2.Location = New System.Drawing.Point(376, 132)
        Me.Teg_DKDAI2.Name = "Teg_DKDAI2"
        Me.Teg_DKDAI2.Size = New System.Drawing.Size(33, 16)
        Me.Teg_DKDAI2.TabIndex = 0
        Me.Teg_DKDAI2.Text = "D8"
        Me.Teg_DKDAI2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Teg_DKDAI2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(242, 321)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Tỷ lệ:"
        '
        'Teg_Tle
        '
        Me.Teg_Tle.Enabled = False
        Me.Teg_Tle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_Tle.ForeColor = System.Drawing.Color.Red
        Me.Teg_Tle.Location = New System.Drawing.Point(288, 318)
        Me.Teg_Tle.Name = "Teg_Tle"
        Me.Teg_Tle.Size = New System.Drawing.Size(43, 23)
        Me.Teg_Tle.TabIndex = 16
        Me.Teg_Tle.Text = "25"
        Me.Teg_Tle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.GIANG1a
        Me.PictureBox1.Location = New System.Drawing.Point(209, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(239, 251)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.GIANG2
        Me.PictureBox2.Location = New System.Drawing.Point(209, 22)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(239, 251)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.GIANG3
        Me.PictureBox3.Location = New System.Drawing.Point(209, 22)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(239, 251)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(15, 444)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(93, 21)
        Me.CheckBox2.TabIndex = 10
        Me.CheckBox2.Text = "Gộp giằng"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Cho phép gộp các giằng lại chỉ để 1 mặt cắt")
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(731, 435)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 30)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.Button3, "Lấy chiều dài giằng")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(619, 442)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 17)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Đo chiều dài:"
        '
        'Frm_Giangmong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 484)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label11)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_Giangmong"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft| Vẽ giằng móng Vision 2"
        Me.TopMost = True
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Teg_B As System.Windows.Forms.TextBox
    Friend WithEvents Teg_H As System.Windows.Forms.TextBox
    Friend WithEvents Teg_caodo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Teg_SL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Teg_SL2 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_abv As System.Windows.Forms.TextBox
    Friend WithEvents Teg_KCN As System.Windows.Forms.TextBox
    Friend WithEvents Teg_vitridaitrong As System.Windows.Forms.TextBox
    Friend WithEvents Teg_Ketren As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Teg_keduoi As System.Windows.Forms.TextBox
    Friend WithEvents Teg_KCT As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents La_daitrong1 As System.Windows.Forms.Label
    Friend WithEvents La_daitrong As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Cog_DK1 As System.Windows.Forms.ComboBox
    Friend WithEvents Cog_DK2 As System.Windows.Forms.ComboBox
    Friend WithEvents Cog_DKN As System.Windows.Forms.ComboBox
    Friend WithEvents Cog_DKT As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Teg_SH1 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_caotrinh2 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_SH2 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_B2 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_H2 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_DKDAI1 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_KCdai2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Teg_KCdai3 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_DKDAI2 As System.Windows.Forms.TextBox
    Friend WithEvents Co_Dang As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Teg_Tle As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
