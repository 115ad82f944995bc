<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DamMC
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TECT = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TEA1AAAAA = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TECRS = New System.Windows.Forms.TextBox
        Me.TECLS = New System.Windows.Forms.TextBox
        Me.TEHSP = New System.Windows.Forms.TextBox
        Me.TEHST = New System.Windows.Forms.TextBox
        Me.TEH = New System.Windows.Forms.TextBox
        Me.TeB = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckD1 = New System.Windows.Forms.CheckBox
        Me.CheckT1 = New System.Windows.Forms.CheckBox
        Me.CO_DKD2 = New System.Windows.Forms.ComboBox
        Me.Te_SLT2 = New System.Windows.Forms.TextBox
        Me.CO_DKT2 = New System.Windows.Forms.ComboBox
        Me.Te_SLD2 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Cog_DKT = New System.Windows.Forms.ComboBox
        Me.Cog_DKN = New System.Windows.Forms.ComboBox
        Me.Teg_KCT = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Teg_KCN = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.SL_TG = New System.Windows.Forms.TextBox
        Me.Check_COTGIA = New System.Windows.Forms.CheckBox
        Me.DK_CG = New System.Windows.Forms.ComboBox
        Me.Co_Thepgia = New System.Windows.Forms.ComboBox
        Me.KC_CG = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TEBV = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Te_SLD1 = New System.Windows.Forms.TextBox
        Me.CO_DKT1 = New System.Windows.Forms.ComboBox
        Me.Te_SLT1 = New System.Windows.Forms.TextBox
        Me.Teg_Ketren = New System.Windows.Forms.TextBox
        Me.CO_DKD1 = New System.Windows.Forms.ComboBox
        Me.Teg_keduoi = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Te_TLBV = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TECT)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TEA1AAAAA)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TECRS)
        Me.GroupBox1.Controls.Add(Me.TECLS)
        Me.GroupBox1.Controls.Add(Me.TEHSP)
        Me.GroupBox1.Controls.Add(Me.TEHST)
        Me.GroupBox1.Controls.Add(Me.TEH)
        Me.GroupBox1.Controls.Add(Me.TeB)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(222, 241)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin mặt cắt dầm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 17)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Cao trình"
        '
        'TECT
        '
        Me.TECT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TECT.ForeColor = System.Drawing.Color.Blue
        Me.TECT.Location = New System.Drawing.Point(126, 205)
        Me.TECT.Name = "TECT"
        Me.TECT.Size = New System.Drawing.Size(58, 23)
        Me.TECT.TabIndex = 6
        Me.TECT.Text = "+0.000"
        Me.TECT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "HR(mm):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "HL(mm):"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Hs(P)(mm):"
        '
        'TEA1AAAAA
        '
        Me.TEA1AAAAA.AutoSize = True
        Me.TEA1AAAAA.Location = New System.Drawing.Point(6, 88)
        Me.TEA1AAAAA.Name = "TEA1AAAAA"
        Me.TEA1AAAAA.Size = New System.Drawing.Size(80, 17)
        Me.TEA1AAAAA.TabIndex = 1
        Me.TEA1AAAAA.Text = "Hs(T)(mm):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "H(mm):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "B(mm):"
        '
        'TECRS
        '
        Me.TECRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TECRS.ForeColor = System.Drawing.Color.Blue
        Me.TECRS.Location = New System.Drawing.Point(126, 174)
        Me.TECRS.Name = "TECRS"
        Me.TECRS.Size = New System.Drawing.Size(58, 23)
        Me.TECRS.TabIndex = 5
        Me.TECRS.Text = "0"
        Me.TECRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TECLS
        '
        Me.TECLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TECLS.ForeColor = System.Drawing.Color.Blue
        Me.TECLS.Location = New System.Drawing.Point(126, 145)
        Me.TECLS.Name = "TECLS"
        Me.TECLS.Size = New System.Drawing.Size(58, 23)
        Me.TECLS.TabIndex = 4
        Me.TECLS.Text = "0"
        Me.TECLS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TEHSP
        '
        Me.TEHSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHSP.ForeColor = System.Drawing.Color.Blue
        Me.TEHSP.Location = New System.Drawing.Point(125, 114)
        Me.TEHSP.Name = "TEHSP"
        Me.TEHSP.Size = New System.Drawing.Size(58, 23)
        Me.TEHSP.TabIndex = 3
        Me.TEHSP.Text = "120"
        Me.TEHSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TEHST
        '
        Me.TEHST.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHST.ForeColor = System.Drawing.Color.Blue
        Me.TEHST.Location = New System.Drawing.Point(125, 85)
        Me.TEHST.Name = "TEHST"
        Me.TEHST.Size = New System.Drawing.Size(58, 23)
        Me.TEHST.TabIndex = 2
        Me.TEHST.Text = "120"
        Me.TEHST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TEH
        '
        Me.TEH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEH.ForeColor = System.Drawing.Color.Blue
        Me.TEH.Location = New System.Drawing.Point(125, 56)
        Me.TEH.Name = "TEH"
        Me.TEH.Size = New System.Drawing.Size(58, 23)
        Me.TEH.TabIndex = 1
        Me.TEH.Text = "500"
        Me.TEH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeB
        '
        Me.TeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeB.ForeColor = System.Drawing.Color.Blue
        Me.TeB.Location = New System.Drawing.Point(125, 27)
        Me.TeB.Name = "TeB"
        Me.TeB.Size = New System.Drawing.Size(58, 23)
        Me.TeB.TabIndex = 0
        Me.TeB.Text = "500"
        Me.TeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DataGridView1.Location = New System.Drawing.Point(506, 23)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(310, 358)
        Me.DataGridView1.TabIndex = 2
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckD1)
        Me.GroupBox3.Controls.Add(Me.CheckT1)
        Me.GroupBox3.Controls.Add(Me.CO_DKD2)
        Me.GroupBox3.Controls.Add(Me.Te_SLT2)
        Me.GroupBox3.Controls.Add(Me.CO_DKT2)
        Me.GroupBox3.Controls.Add(Me.Te_SLD2)
        Me.GroupBox3.Location = New System.Drawing.Point(249, 259)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(243, 156)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Thép chủ lớp 2"
        '
        'CheckD1
        '
        Me.CheckD1.AutoSize = True
        Me.CheckD1.Location = New System.Drawing.Point(20, 59)
        Me.CheckD1.Name = "CheckD1"
        Me.CheckD1.Size = New System.Drawing.Size(114, 21)
        Me.CheckD1.TabIndex = 3
        Me.CheckD1.Text = "Thép lớp dưới"
        Me.CheckD1.UseVisualStyleBackColor = True
        '
        'CheckT1
        '
        Me.CheckT1.AutoSize = True
        Me.CheckT1.Location = New System.Drawing.Point(20, 30)
        Me.CheckT1.Name = "CheckT1"
        Me.CheckT1.Size = New System.Drawing.Size(112, 21)
        Me.CheckT1.TabIndex = 0
        Me.CheckT1.Text = "Thép lớp trên"
        Me.CheckT1.UseVisualStyleBackColor = True
        '
        'CO_DKD2
        '
        Me.CO_DKD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CO_DKD2.ForeColor = System.Drawing.Color.Blue
        Me.CO_DKD2.FormattingEnabled = True
        Me.CO_DKD2.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CO_DKD2.Location = New System.Drawing.Point(184, 59)
        Me.CO_DKD2.Name = "CO_DKD2"
        Me.CO_DKD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CO_DKD2.Size = New System.Drawing.Size(50, 24)
        Me.CO_DKD2.TabIndex = 5
        Me.CO_DKD2.Text = "18"
        '
        'Te_SLT2
        '
        Me.Te_SLT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Te_SLT2.ForeColor = System.Drawing.Color.Blue
        Me.Te_SLT2.Location = New System.Drawing.Point(144, 28)
        Me.Te_SLT2.Name = "Te_SLT2"
        Me.Te_SLT2.Size = New System.Drawing.Size(34, 23)
        Me.Te_SLT2.TabIndex = 1
        Me.Te_SLT2.Text = "3"
        Me.Te_SLT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CO_DKT2
        '
        Me.CO_DKT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CO_DKT2.ForeColor = System.Drawing.Color.Blue
        Me.CO_DKT2.FormattingEnabled = True
        Me.CO_DKT2.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CO_DKT2.Location = New System.Drawing.Point(184, 28)
        Me.CO_DKT2.Name = "CO_DKT2"
        Me.CO_DKT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CO_DKT2.Size = New System.Drawing.Size(50, 24)
        Me.CO_DKT2.TabIndex = 2
        Me.CO_DKT2.Text = "18"
        '
        'Te_SLD2
        '
        Me.Te_SLD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Te_SLD2.ForeColor = System.Drawing.Color.Blue
        Me.Te_SLD2.Location = New System.Drawing.Point(144, 59)
        Me.Te_SLD2.Name = "Te_SLD2"
        Me.Te_SLD2.Size = New System.Drawing.Size(34, 23)
        Me.Te_SLD2.TabIndex = 4
        Me.Te_SLD2.Text = "3"
        Me.Te_SLD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Controls.Add(Me.Cog_DKT)
        Me.GroupBox4.Controls.Add(Me.Cog_DKN)
        Me.GroupBox4.Controls.Add(Me.Teg_KCT)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Teg_KCN)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 421)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(222, 99)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thép đai dầm"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(9, 61)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(85, 21)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Đai trong"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Cog_DKT
        '
        Me.Cog_DKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cog_DKT.ForeColor = System.Drawing.Color.Blue
        Me.Cog_DKT.FormattingEnabled = True
        Me.Cog_DKT.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Cog_DKT.Location = New System.Drawing.Point(116, 60)
        Me.Cog_DKT.Name = "Cog_DKT"
        Me.Cog_DKT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cog_DKT.Size = New System.Drawing.Size(43, 24)
        Me.Cog_DKT.TabIndex = 3
        Me.Cog_DKT.Text = "8"
        '
        'Cog_DKN
        '
        Me.Cog_DKN.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cog_DKN.ForeColor = System.Drawing.Color.Blue
        Me.Cog_DKN.FormattingEnabled = True
        Me.Cog_DKN.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Cog_DKN.Location = New System.Drawing.Point(116, 27)
        Me.Cog_DKN.Name = "Cog_DKN"
        Me.Cog_DKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cog_DKN.Size = New System.Drawing.Size(43, 24)
        Me.Cog_DKN.TabIndex = 0
        Me.Cog_DKN.Text = "8"
        '
        'Teg_KCT
        '
        Me.Teg_KCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_KCT.ForeColor = System.Drawing.Color.Blue
        Me.Teg_KCT.Location = New System.Drawing.Point(165, 61)
        Me.Teg_KCT.Name = "Teg_KCT"
        Me.Teg_KCT.Size = New System.Drawing.Size(34, 23)
        Me.Teg_KCT.TabIndex = 4
        Me.Teg_KCT.Text = "300"
        Me.Teg_KCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 17)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Đai ngoài"
        '
        'Teg_KCN
        '
        Me.Teg_KCN.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_KCN.ForeColor = System.Drawing.Color.Blue
        Me.Teg_KCN.Location = New System.Drawing.Point(165, 28)
        Me.Teg_KCN.Name = "Teg_KCN"
        Me.Teg_KCN.Size = New System.Drawing.Size(34, 23)
        Me.Teg_KCN.TabIndex = 1
        Me.Teg_KCN.Text = "150"
        Me.Teg_KCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.SL_TG)
        Me.GroupBox5.Controls.Add(Me.Check_COTGIA)
        Me.GroupBox5.Controls.Add(Me.DK_CG)
        Me.GroupBox5.Controls.Add(Me.Co_Thepgia)
        Me.GroupBox5.Controls.Add(Me.KC_CG)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Location = New System.Drawing.Point(249, 421)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(243, 99)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Cốt giá"
        '
        'SL_TG
        '
        Me.SL_TG.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_TG.ForeColor = System.Drawing.Color.Blue
        Me.SL_TG.Location = New System.Drawing.Point(144, 21)
        Me.SL_TG.Name = "SL_TG"
        Me.SL_TG.Size = New System.Drawing.Size(34, 23)
        Me.SL_TG.TabIndex = 1
        Me.SL_TG.Text = "2"
        Me.SL_TG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Check_COTGIA
        '
        Me.Check_COTGIA.AutoSize = True
        Me.Check_COTGIA.Location = New System.Drawing.Point(20, 24)
        Me.Check_COTGIA.Name = "Check_COTGIA"
        Me.Check_COTGIA.Size = New System.Drawing.Size(71, 21)
        Me.Check_COTGIA.TabIndex = 0
        Me.Check_COTGIA.Text = "Cốt giá"
        Me.Check_COTGIA.UseVisualStyleBackColor = True
        '
        'DK_CG
        '
        Me.DK_CG.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DK_CG.ForeColor = System.Drawing.Color.Blue
        Me.DK_CG.FormattingEnabled = True
        Me.DK_CG.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.DK_CG.Location = New System.Drawing.Point(144, 60)
        Me.DK_CG.Name = "DK_CG"
        Me.DK_CG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DK_CG.Size = New System.Drawing.Size(43, 24)
        Me.DK_CG.TabIndex = 3
        Me.DK_CG.Text = "8"
        '
        'Co_Thepgia
        '
        Me.Co_Thepgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Co_Thepgia.ForeColor = System.Drawing.Color.Blue
        Me.Co_Thepgia.FormattingEnabled = True
        Me.Co_Thepgia.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.Co_Thepgia.Location = New System.Drawing.Point(184, 21)
        Me.Co_Thepgia.Name = "Co_Thepgia"
        Me.Co_Thepgia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Co_Thepgia.Size = New System.Drawing.Size(50, 24)
        Me.Co_Thepgia.TabIndex = 2
        Me.Co_Thepgia.Text = "12"
        '
        'KC_CG
        '
        Me.KC_CG.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KC_CG.ForeColor = System.Drawing.Color.Blue
        Me.KC_CG.Location = New System.Drawing.Point(193, 61)
        Me.KC_CG.Name = "KC_CG"
        Me.KC_CG.Size = New System.Drawing.Size(44, 23)
        Me.KC_CG.TabIndex = 4
        Me.KC_CG.Text = "500"
        Me.KC_CG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 17)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Đai cốt giá"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(273, 533)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 45)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TEBV
        '
        Me.TEBV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEBV.ForeColor = System.Drawing.Color.Blue
        Me.TEBV.Location = New System.Drawing.Point(252, 55)
        Me.TEBV.Name = "TEBV"
        Me.TEBV.Size = New System.Drawing.Size(58, 23)
        Me.TEBV.TabIndex = 0
        Me.TEBV.Text = "25"
        Me.TEBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 17)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Thép lớp dưới"
        '
        'Te_SLD1
        '
        Me.Te_SLD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Te_SLD1.ForeColor = System.Drawing.Color.Blue
        Me.Te_SLD1.Location = New System.Drawing.Point(116, 57)
        Me.Te_SLD1.Name = "Te_SLD1"
        Me.Te_SLD1.Size = New System.Drawing.Size(34, 23)
        Me.Te_SLD1.TabIndex = 4
        Me.Te_SLD1.Text = "6"
        Me.Te_SLD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CO_DKT1
        '
        Me.CO_DKT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CO_DKT1.ForeColor = System.Drawing.Color.Blue
        Me.CO_DKT1.FormattingEnabled = True
        Me.CO_DKT1.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CO_DKT1.Location = New System.Drawing.Point(156, 28)
        Me.CO_DKT1.Name = "CO_DKT1"
        Me.CO_DKT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CO_DKT1.Size = New System.Drawing.Size(50, 24)
        Me.CO_DKT1.TabIndex = 2
        Me.CO_DKT1.Text = "18"
        '
        'Te_SLT1
        '
        Me.Te_SLT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Te_SLT1.ForeColor = System.Drawing.Color.Blue
        Me.Te_SLT1.Location = New System.Drawing.Point(116, 28)
        Me.Te_SLT1.Name = "Te_SLT1"
        Me.Te_SLT1.Size = New System.Drawing.Size(34, 23)
        Me.Te_SLT1.TabIndex = 1
        Me.Te_SLT1.Text = "6"
        Me.Te_SLT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Teg_Ketren
        '
        Me.Teg_Ketren.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_Ketren.ForeColor = System.Drawing.Color.Blue
        Me.Teg_Ketren.Location = New System.Drawing.Point(163, 90)
        Me.Teg_Ketren.Name = "Teg_Ketren"
        Me.Teg_Ketren.Size = New System.Drawing.Size(43, 23)
        Me.Teg_Ketren.TabIndex = 6
        Me.Teg_Ketren.Text = "200"
        Me.Teg_Ketren.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CO_DKD1
        '
        Me.CO_DKD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CO_DKD1.ForeColor = System.Drawing.Color.Blue
        Me.CO_DKD1.FormattingEnabled = True
        Me.CO_DKD1.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "32"})
        Me.CO_DKD1.Location = New System.Drawing.Point(156, 57)
        Me.CO_DKD1.Name = "CO_DKD1"
        Me.CO_DKD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CO_DKD1.Size = New System.Drawing.Size(50, 24)
        Me.CO_DKD1.TabIndex = 5
        Me.CO_DKD1.Text = "18"
        '
        'Teg_keduoi
        '
        Me.Teg_keduoi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teg_keduoi.ForeColor = System.Drawing.Color.Blue
        Me.Teg_keduoi.Location = New System.Drawing.Point(163, 119)
        Me.Teg_keduoi.Name = "Teg_keduoi"
        Me.Teg_keduoi.Size = New System.Drawing.Size(43, 23)
        Me.Teg_keduoi.TabIndex = 7
        Me.Teg_keduoi.Text = "0"
        Me.Teg_keduoi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 17)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Đoạn bẻ ke lớp trên"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Thép lớp trên"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 122)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 17)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Đoạn bẻ ke lớp dưới"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Teg_keduoi)
        Me.GroupBox2.Controls.Add(Me.CO_DKD1)
        Me.GroupBox2.Controls.Add(Me.Teg_Ketren)
        Me.GroupBox2.Controls.Add(Me.Te_SLT1)
        Me.GroupBox2.Controls.Add(Me.CO_DKT1)
        Me.GroupBox2.Controls.Add(Me.Te_SLD1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 259)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(222, 156)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thép chủ lớp 1"
        '
        'Te_TLBV
        '
        Me.Te_TLBV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Te_TLBV.ForeColor = System.Drawing.Color.Blue
        Me.Te_TLBV.Location = New System.Drawing.Point(251, 93)
        Me.Te_TLBV.Name = "Te_TLBV"
        Me.Te_TLBV.Size = New System.Drawing.Size(58, 23)
        Me.Te_TLBV.TabIndex = 5
        Me.Te_TLBV.Text = "25"
        Me.Te_TLBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(414, 533)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 45)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(252, 13)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(58, 36)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = ">>"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column14, Me.Column13})
        Me.DataGridView2.Location = New System.Drawing.Point(512, 259)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(289, 108)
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
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MyCAD.My.Resources.Resources.BEAM_PIC1
        Me.PictureBox1.Location = New System.Drawing.Point(239, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(252, 233)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 61
        Me.PictureBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 17)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Đo chiều dài dầm:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Lớp bảo vệ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 17)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Tỷ lệ bản vẽ"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Te_TLBV)
        Me.GroupBox6.Controls.Add(Me.Button3)
        Me.GroupBox6.Controls.Add(Me.TEBV)
        Me.GroupBox6.Location = New System.Drawing.Point(506, 387)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(315, 134)
        Me.GroupBox6.TabIndex = 62
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Orther"
        '
        'Frm_DamMC
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(833, 590)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_DamMC"
        Me.Text = "BELVATRO-Soft| Vẽ dầm mặt cắt"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TeB As System.Windows.Forms.TextBox
    Friend WithEvents TEA1AAAAA As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TECRS As System.Windows.Forms.TextBox
    Friend WithEvents TECLS As System.Windows.Forms.TextBox
    Friend WithEvents TEHST As System.Windows.Forms.TextBox
    Friend WithEvents TEH As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TECT As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CO_DKD2 As System.Windows.Forms.ComboBox
    Friend WithEvents Te_SLT2 As System.Windows.Forms.TextBox
    Friend WithEvents CO_DKT2 As System.Windows.Forms.ComboBox
    Friend WithEvents Te_SLD2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckT1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckD1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Cog_DKN As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Teg_KCN As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Cog_DKT As System.Windows.Forms.ComboBox
    Friend WithEvents Teg_KCT As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DK_CG As System.Windows.Forms.ComboBox
    Friend WithEvents KC_CG As System.Windows.Forms.TextBox
    Friend WithEvents SL_TG As System.Windows.Forms.TextBox
    Friend WithEvents Check_COTGIA As System.Windows.Forms.CheckBox
    Friend WithEvents Co_Thepgia As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TEHSP As System.Windows.Forms.TextBox
    Friend WithEvents TEBV As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Te_SLD1 As System.Windows.Forms.TextBox
    Friend WithEvents CO_DKT1 As System.Windows.Forms.ComboBox
    Friend WithEvents Te_SLT1 As System.Windows.Forms.TextBox
    Friend WithEvents Teg_Ketren As System.Windows.Forms.TextBox
    Friend WithEvents CO_DKD1 As System.Windows.Forms.ComboBox
    Friend WithEvents Teg_keduoi As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Te_TLBV As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
End Class
