<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Prokon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Prokon))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.A_Con = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.A_s = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.H_Luong = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.F_TONG = New System.Windows.Forms.Label
        Me.F32 = New System.Windows.Forms.Label
        Me.F28 = New System.Windows.Forms.Label
        Me.F25 = New System.Windows.Forms.Label
        Me.F22 = New System.Windows.Forms.Label
        Me.F20 = New System.Windows.Forms.Label
        Me.F18 = New System.Windows.Forms.Label
        Me.F16 = New System.Windows.Forms.Label
        Me.F14 = New System.Windows.Forms.Label
        Me.F12 = New System.Windows.Forms.Label
        Me.F10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.But_change = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.DG_1 = New System.Windows.Forms.DataGridView
        Me.Symbol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.X_Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Y_Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DG_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.A_Con)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.A_s)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.H_Luong)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.F_TONG)
        Me.GroupBox4.Controls.Add(Me.F32)
        Me.GroupBox4.Controls.Add(Me.F28)
        Me.GroupBox4.Controls.Add(Me.F25)
        Me.GroupBox4.Controls.Add(Me.F22)
        Me.GroupBox4.Controls.Add(Me.F20)
        Me.GroupBox4.Controls.Add(Me.F18)
        Me.GroupBox4.Controls.Add(Me.F16)
        Me.GroupBox4.Controls.Add(Me.F14)
        Me.GroupBox4.Controls.Add(Me.F12)
        Me.GroupBox4.Controls.Add(Me.F10)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(315, 292)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(150, 279)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thống Kê MC"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label46.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(9, 249)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(87, 16)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "- B.T (cm2)    :"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label44.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(9, 229)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(86, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "- Thép (cm2):"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label42.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(9, 210)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(85, 16)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "- µ %               :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label40.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(9, 192)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(86, 16)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "- Tổng DK     :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(10, 168)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 16)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "- Ø 32:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(10, 152)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 16)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "- Ø 28:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(10, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "- Ø 25:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(10, 120)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 16)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "- Ø 22:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(10, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 16)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "- Ø 20:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(10, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "- Ø 18:"
        '
        'A_Con
        '
        Me.A_Con.AutoSize = True
        Me.A_Con.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.A_Con.ForeColor = System.Drawing.Color.Red
        Me.A_Con.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.A_Con.Location = New System.Drawing.Point(109, 249)
        Me.A_Con.Name = "A_Con"
        Me.A_Con.Size = New System.Drawing.Size(22, 16)
        Me.A_Con.TabIndex = 0
        Me.A_Con.Text = "00"
        Me.A_Con.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(10, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 16)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "- Ø 16:"
        '
        'A_s
        '
        Me.A_s.AutoSize = True
        Me.A_s.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.A_s.ForeColor = System.Drawing.Color.Red
        Me.A_s.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.A_s.Location = New System.Drawing.Point(109, 229)
        Me.A_s.Name = "A_s"
        Me.A_s.Size = New System.Drawing.Size(22, 16)
        Me.A_s.TabIndex = 0
        Me.A_s.Text = "00"
        Me.A_s.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(10, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "- Ø 14:"
        '
        'H_Luong
        '
        Me.H_Luong.AutoSize = True
        Me.H_Luong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.H_Luong.ForeColor = System.Drawing.Color.Red
        Me.H_Luong.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.H_Luong.Location = New System.Drawing.Point(110, 210)
        Me.H_Luong.Name = "H_Luong"
        Me.H_Luong.Size = New System.Drawing.Size(22, 16)
        Me.H_Luong.TabIndex = 0
        Me.H_Luong.Text = "00"
        Me.H_Luong.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(10, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "- Ø 12:"
        '
        'F_TONG
        '
        Me.F_TONG.AutoSize = True
        Me.F_TONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F_TONG.ForeColor = System.Drawing.Color.Red
        Me.F_TONG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F_TONG.Location = New System.Drawing.Point(110, 192)
        Me.F_TONG.Name = "F_TONG"
        Me.F_TONG.Size = New System.Drawing.Size(22, 16)
        Me.F_TONG.TabIndex = 0
        Me.F_TONG.Text = "00"
        '
        'F32
        '
        Me.F32.AutoSize = True
        Me.F32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F32.ForeColor = System.Drawing.Color.Red
        Me.F32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F32.Location = New System.Drawing.Point(108, 168)
        Me.F32.Name = "F32"
        Me.F32.Size = New System.Drawing.Size(15, 16)
        Me.F32.TabIndex = 0
        Me.F32.Text = "0"
        '
        'F28
        '
        Me.F28.AutoSize = True
        Me.F28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F28.ForeColor = System.Drawing.Color.Red
        Me.F28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F28.Location = New System.Drawing.Point(108, 152)
        Me.F28.Name = "F28"
        Me.F28.Size = New System.Drawing.Size(15, 16)
        Me.F28.TabIndex = 0
        Me.F28.Text = "0"
        '
        'F25
        '
        Me.F25.AutoSize = True
        Me.F25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F25.ForeColor = System.Drawing.Color.Red
        Me.F25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F25.Location = New System.Drawing.Point(108, 136)
        Me.F25.Name = "F25"
        Me.F25.Size = New System.Drawing.Size(15, 16)
        Me.F25.TabIndex = 0
        Me.F25.Text = "0"
        '
        'F22
        '
        Me.F22.AutoSize = True
        Me.F22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F22.ForeColor = System.Drawing.Color.Red
        Me.F22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F22.Location = New System.Drawing.Point(108, 120)
        Me.F22.Name = "F22"
        Me.F22.Size = New System.Drawing.Size(15, 16)
        Me.F22.TabIndex = 0
        Me.F22.Text = "0"
        '
        'F20
        '
        Me.F20.AutoSize = True
        Me.F20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F20.ForeColor = System.Drawing.Color.Red
        Me.F20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F20.Location = New System.Drawing.Point(108, 104)
        Me.F20.Name = "F20"
        Me.F20.Size = New System.Drawing.Size(15, 16)
        Me.F20.TabIndex = 0
        Me.F20.Text = "0"
        '
        'F18
        '
        Me.F18.AutoSize = True
        Me.F18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F18.ForeColor = System.Drawing.Color.Red
        Me.F18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F18.Location = New System.Drawing.Point(108, 88)
        Me.F18.Name = "F18"
        Me.F18.Size = New System.Drawing.Size(15, 16)
        Me.F18.TabIndex = 0
        Me.F18.Text = "0"
        '
        'F16
        '
        Me.F16.AutoSize = True
        Me.F16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F16.ForeColor = System.Drawing.Color.Red
        Me.F16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F16.Location = New System.Drawing.Point(108, 72)
        Me.F16.Name = "F16"
        Me.F16.Size = New System.Drawing.Size(15, 16)
        Me.F16.TabIndex = 0
        Me.F16.Text = "0"
        '
        'F14
        '
        Me.F14.AutoSize = True
        Me.F14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F14.ForeColor = System.Drawing.Color.Red
        Me.F14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F14.Location = New System.Drawing.Point(108, 56)
        Me.F14.Name = "F14"
        Me.F14.Size = New System.Drawing.Size(15, 16)
        Me.F14.TabIndex = 0
        Me.F14.Text = "0"
        '
        'F12
        '
        Me.F12.AutoSize = True
        Me.F12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F12.ForeColor = System.Drawing.Color.Red
        Me.F12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F12.Location = New System.Drawing.Point(108, 40)
        Me.F12.Name = "F12"
        Me.F12.Size = New System.Drawing.Size(15, 16)
        Me.F12.TabIndex = 0
        Me.F12.Text = "0"
        '
        'F10
        '
        Me.F10.AutoSize = True
        Me.F10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.F10.ForeColor = System.Drawing.Color.Red
        Me.F10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.F10.Location = New System.Drawing.Point(108, 24)
        Me.F10.Name = "F10"
        Me.F10.Size = New System.Drawing.Size(15, 16)
        Me.F10.TabIndex = 0
        Me.F10.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(10, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "- Ø 10:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.But_change)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(316, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(150, 206)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Điều Chỉnh"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(12, 92)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(128, 22)
        Me.TextBox2.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(9, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Đường Kính Mới:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 47)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(128, 22)
        Me.TextBox1.TabIndex = 1
        '
        'But_change
        '
        Me.But_change.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.But_change.ForeColor = System.Drawing.Color.Blue
        Me.But_change.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.But_change.Location = New System.Drawing.Point(8, 124)
        Me.But_change.Name = "But_change"
        Me.But_change.Size = New System.Drawing.Size(136, 66)
        Me.But_change.TabIndex = 8
        Me.But_change.Text = "Thay đổi ĐK"
        Me.But_change.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(9, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Đường Kính Cũ:"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(327, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 66)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Copy"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DG_1
        '
        Me.DG_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Symbol, Me.X_Value, Me.Y_Value})
        Me.DG_1.Location = New System.Drawing.Point(11, 10)
        Me.DG_1.Name = "DG_1"
        Me.DG_1.Size = New System.Drawing.Size(297, 561)
        Me.DG_1.TabIndex = 7
        '
        'Symbol
        '
        Me.Symbol.HeaderText = "KÝ HIỆU"
        Me.Symbol.Name = "Symbol"
        Me.Symbol.Width = 80
        '
        'X_Value
        '
        Me.X_Value.HeaderText = "TỌA ĐỘ X"
        Me.X_Value.Name = "X_Value"
        Me.X_Value.Width = 85
        '
        'Y_Value
        '
        Me.Y_Value.HeaderText = "TỌA ĐỘ Y"
        Me.Y_Value.Name = "Y_Value"
        Me.Y_Value.Width = 85
        '
        'Frm_Prokon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 580)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DG_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_Prokon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft| Import Prokon"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DG_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents A_Con As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents A_s As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents H_Luong As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents F_TONG As System.Windows.Forms.Label
    Friend WithEvents F32 As System.Windows.Forms.Label
    Friend WithEvents F28 As System.Windows.Forms.Label
    Friend WithEvents F25 As System.Windows.Forms.Label
    Friend WithEvents F22 As System.Windows.Forms.Label
    Friend WithEvents F20 As System.Windows.Forms.Label
    Friend WithEvents F18 As System.Windows.Forms.Label
    Friend WithEvents F16 As System.Windows.Forms.Label
    Friend WithEvents F14 As System.Windows.Forms.Label
    Friend WithEvents F12 As System.Windows.Forms.Label
    Friend WithEvents F10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DG_1 As System.Windows.Forms.DataGridView
    Friend WithEvents Symbol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents X_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents But_change As System.Windows.Forms.Button
End Class
