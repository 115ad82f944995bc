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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.am1 = New System.Windows.Forms.TextBox
        Me.a = New System.Windows.Forms.TextBox
        Me.coxi1 = New System.Windows.Forms.TextBox
        Me.am = New System.Windows.Forms.TextBox
        Me.HLD = New System.Windows.Forms.TextBox
        Me.dientich1 = New System.Windows.Forms.TextBox
        Me.HLam = New System.Windows.Forms.TextBox
        Me.coxi = New System.Windows.Forms.TextBox
        Me.Dientich = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.h0 = New System.Windows.Forms.TextBox
        Me.Mam = New System.Windows.Forms.TextBox
        Me.Md = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Cotthep = New System.Windows.Forms.ComboBox
        Me.Betong = New System.Windows.Forms.ComboBox
        Me.Type = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Rb = New System.Windows.Forms.Label
        Me.RS = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.P = New System.Windows.Forms.TextBox
        Me.q = New System.Windows.Forms.TextBox
        Me.TL2 = New System.Windows.Forms.TextBox
        Me.L = New System.Windows.Forms.TextBox
        Me.H = New System.Windows.Forms.TextBox
        Me.LP = New System.Windows.Forms.Label
        Me.B = New System.Windows.Forms.TextBox
        Me.LQ = New System.Windows.Forms.Label
        Me.L2 = New System.Windows.Forms.Label
        Me.L1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TNa = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TNM = New System.Windows.Forms.TextBox
        Me.TNH = New System.Windows.Forms.TextBox
        Me.TNb = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TNHL = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TNAS = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TNC = New System.Windows.Forms.TextBox
        Me.TNAm = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TNCT = New System.Windows.Forms.ComboBox
        Me.TNBT = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TNRB = New System.Windows.Forms.Label
        Me.TNRS = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 7)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(703, 479)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(695, 450)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dầm đơn giản"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(424, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(251, 167)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 210)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(677, 232)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tính toán"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.am1)
        Me.GroupBox4.Controls.Add(Me.a)
        Me.GroupBox4.Controls.Add(Me.coxi1)
        Me.GroupBox4.Controls.Add(Me.am)
        Me.GroupBox4.Controls.Add(Me.HLD)
        Me.GroupBox4.Controls.Add(Me.dientich1)
        Me.GroupBox4.Controls.Add(Me.HLam)
        Me.GroupBox4.Controls.Add(Me.coxi)
        Me.GroupBox4.Controls.Add(Me.Dientich)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.h0)
        Me.GroupBox4.Controls.Add(Me.Mam)
        Me.GroupBox4.Controls.Add(Me.Md)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(660, 213)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(358, 159)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 45)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(209, 159)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 45)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Tính toán"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(445, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 17)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "αm(+):"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(457, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "ζ(+):"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(232, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "αm(-):"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(419, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "As+(cm2):"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(245, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "ζ(-):"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label27.Location = New System.Drawing.Point(457, 120)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 16)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "m(%):"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label21.Location = New System.Drawing.Point(239, 119)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "m(%):"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(206, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "As-(cm2):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "ho (cm):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 17)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "a (cm):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "M- (T.m):"
        '
        'am1
        '
        Me.am1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.am1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.am1.Location = New System.Drawing.Point(506, 24)
        Me.am1.Name = "am1"
        Me.am1.Size = New System.Drawing.Size(69, 23)
        Me.am1.TabIndex = 8
        Me.am1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'a
        '
        Me.a.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.a.Location = New System.Drawing.Point(93, 87)
        Me.a.Name = "a"
        Me.a.Size = New System.Drawing.Size(69, 23)
        Me.a.TabIndex = 2
        Me.a.Text = "5"
        Me.a.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'coxi1
        '
        Me.coxi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coxi1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.coxi1.Location = New System.Drawing.Point(506, 55)
        Me.coxi1.Name = "coxi1"
        Me.coxi1.Size = New System.Drawing.Size(69, 23)
        Me.coxi1.TabIndex = 9
        Me.coxi1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'am
        '
        Me.am.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.am.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.am.Location = New System.Drawing.Point(290, 25)
        Me.am.Name = "am"
        Me.am.Size = New System.Drawing.Size(69, 23)
        Me.am.TabIndex = 4
        Me.am.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HLD
        '
        Me.HLD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HLD.Location = New System.Drawing.Point(506, 116)
        Me.HLD.Name = "HLD"
        Me.HLD.Size = New System.Drawing.Size(69, 23)
        Me.HLD.TabIndex = 11
        Me.HLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dientich1
        '
        Me.dientich1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dientich1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dientich1.Location = New System.Drawing.Point(506, 87)
        Me.dientich1.Name = "dientich1"
        Me.dientich1.Size = New System.Drawing.Size(69, 23)
        Me.dientich1.TabIndex = 10
        Me.dientich1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HLam
        '
        Me.HLam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HLam.Location = New System.Drawing.Point(290, 117)
        Me.HLam.Name = "HLam"
        Me.HLam.Size = New System.Drawing.Size(69, 23)
        Me.HLam.TabIndex = 7
        Me.HLam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'coxi
        '
        Me.coxi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coxi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.coxi.Location = New System.Drawing.Point(290, 56)
        Me.coxi.Name = "coxi"
        Me.coxi.Size = New System.Drawing.Size(69, 23)
        Me.coxi.TabIndex = 5
        Me.coxi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dientich
        '
        Me.Dientich.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dientich.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Dientich.Location = New System.Drawing.Point(290, 88)
        Me.Dientich.Name = "Dientich"
        Me.Dientich.Size = New System.Drawing.Size(69, 23)
        Me.Dientich.TabIndex = 6
        Me.Dientich.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "M+ (T.m):"
        '
        'h0
        '
        Me.h0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.h0.Location = New System.Drawing.Point(93, 116)
        Me.h0.Name = "h0"
        Me.h0.Size = New System.Drawing.Size(69, 23)
        Me.h0.TabIndex = 3
        Me.h0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mam
        '
        Me.Mam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mam.Location = New System.Drawing.Point(94, 26)
        Me.Mam.Name = "Mam"
        Me.Mam.Size = New System.Drawing.Size(69, 23)
        Me.Mam.TabIndex = 0
        Me.Mam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Md
        '
        Me.Md.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Md.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Md.Location = New System.Drawing.Point(94, 56)
        Me.Md.Name = "Md"
        Me.Md.Size = New System.Drawing.Size(69, 23)
        Me.Md.TabIndex = 1
        Me.Md.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Cotthep)
        Me.GroupBox3.Controls.Add(Me.Betong)
        Me.GroupBox3.Controls.Add(Me.Type)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Rb)
        Me.GroupBox3.Controls.Add(Me.RS)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(211, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(198, 197)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Vật liệu:"
        '
        'Cotthep
        '
        Me.Cotthep.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cotthep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cotthep.FormattingEnabled = True
        Me.Cotthep.Items.AddRange(New Object() {"CB-240", "CB-300V", "CB-400V", "CB-500V"})
        Me.Cotthep.Location = New System.Drawing.Point(94, 81)
        Me.Cotthep.Name = "Cotthep"
        Me.Cotthep.Size = New System.Drawing.Size(85, 24)
        Me.Cotthep.TabIndex = 1
        '
        'Betong
        '
        Me.Betong.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betong.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Betong.FormattingEnabled = True
        Me.Betong.Items.AddRange(New Object() {"B15", "B20", "B22.5", "B25", "B30", "B35", "B40", "B45", "B50", "B55", "B60"})
        Me.Betong.Location = New System.Drawing.Point(94, 22)
        Me.Betong.Name = "Betong"
        Me.Betong.Size = New System.Drawing.Size(85, 24)
        Me.Betong.TabIndex = 0
        '
        'Type
        '
        Me.Type.AutoSize = True
        Me.Type.Location = New System.Drawing.Point(91, 145)
        Me.Type.Name = "Type"
        Me.Type.Size = New System.Drawing.Size(40, 17)
        Me.Type.TabIndex = 1
        Me.Type.Text = "Type"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Rs (Mpa):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Cốt thép"
        '
        'Rb
        '
        Me.Rb.AutoSize = True
        Me.Rb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb.ForeColor = System.Drawing.Color.Red
        Me.Rb.Location = New System.Drawing.Point(91, 55)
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
        Me.RS.Location = New System.Drawing.Point(90, 113)
        Me.RS.Name = "RS"
        Me.RS.Size = New System.Drawing.Size(23, 17)
        Me.RS.TabIndex = 1
        Me.RS.Text = "..."
        Me.RS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Rb (Mpa):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Bê tông"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.P)
        Me.GroupBox1.Controls.Add(Me.q)
        Me.GroupBox1.Controls.Add(Me.TL2)
        Me.GroupBox1.Controls.Add(Me.L)
        Me.GroupBox1.Controls.Add(Me.H)
        Me.GroupBox1.Controls.Add(Me.LP)
        Me.GroupBox1.Controls.Add(Me.B)
        Me.GroupBox1.Controls.Add(Me.LQ)
        Me.GroupBox1.Controls.Add(Me.L2)
        Me.GroupBox1.Controls.Add(Me.L1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 197)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hình học"
        '
        'P
        '
        Me.P.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.P.Location = New System.Drawing.Point(99, 165)
        Me.P.Name = "P"
        Me.P.Size = New System.Drawing.Size(69, 23)
        Me.P.TabIndex = 5
        Me.P.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'q
        '
        Me.q.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.q.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.q.Location = New System.Drawing.Point(99, 136)
        Me.q.Name = "q"
        Me.q.Size = New System.Drawing.Size(69, 23)
        Me.q.TabIndex = 4
        Me.q.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TL2
        '
        Me.TL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TL2.Location = New System.Drawing.Point(99, 108)
        Me.TL2.Name = "TL2"
        Me.TL2.Size = New System.Drawing.Size(69, 23)
        Me.TL2.TabIndex = 3
        Me.TL2.Text = "5"
        Me.TL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L
        '
        Me.L.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.L.Location = New System.Drawing.Point(99, 79)
        Me.L.Name = "L"
        Me.L.Size = New System.Drawing.Size(69, 23)
        Me.L.TabIndex = 2
        Me.L.Text = "5"
        Me.L.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'H
        '
        Me.H.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.H.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.H.Location = New System.Drawing.Point(99, 50)
        Me.H.Name = "H"
        Me.H.Size = New System.Drawing.Size(69, 23)
        Me.H.TabIndex = 1
        Me.H.Text = "40"
        Me.H.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LP
        '
        Me.LP.AutoSize = True
        Me.LP.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LP.Location = New System.Drawing.Point(19, 168)
        Me.LP.Name = "LP"
        Me.LP.Size = New System.Drawing.Size(50, 17)
        Me.LP.TabIndex = 1
        Me.LP.Text = "P (T):"
        '
        'B
        '
        Me.B.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B.Location = New System.Drawing.Point(99, 20)
        Me.B.Name = "B"
        Me.B.Size = New System.Drawing.Size(69, 23)
        Me.B.TabIndex = 0
        Me.B.Text = "22"
        Me.B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LQ
        '
        Me.LQ.AutoSize = True
        Me.LQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LQ.Location = New System.Drawing.Point(19, 139)
        Me.LQ.Name = "LQ"
        Me.LQ.Size = New System.Drawing.Size(66, 17)
        Me.LQ.TabIndex = 1
        Me.LQ.Text = "q (T.m):"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L2.Location = New System.Drawing.Point(19, 111)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(51, 17)
        Me.L2.TabIndex = 1
        Me.L2.Text = "L (m):"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.Location = New System.Drawing.Point(19, 82)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(51, 17)
        Me.L1.TabIndex = 1
        Me.L1.Text = "L (m):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "H (cm):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "B (cm):"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(415, 7)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(269, 197)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Chọn loại dầm"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(695, 450)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tính nhanh"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Button3)
        Me.GroupBox9.Controls.Add(Me.GroupBox6)
        Me.GroupBox9.Controls.Add(Me.GroupBox7)
        Me.GroupBox9.Controls.Add(Me.GroupBox5)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Red
        Me.GroupBox9.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(681, 222)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Tính dầm"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(114, 174)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 40)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Tính toán"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.TNa)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.TNM)
        Me.GroupBox6.Controls.Add(Me.TNH)
        Me.GroupBox6.Controls.Add(Me.TNb)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 19)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(198, 150)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Hình học"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(19, 113)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 17)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "a (cm):"
        '
        'TNa
        '
        Me.TNa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNa.Location = New System.Drawing.Point(99, 111)
        Me.TNa.Name = "TNa"
        Me.TNa.Size = New System.Drawing.Size(69, 23)
        Me.TNa.TabIndex = 3
        Me.TNa.Text = "5"
        Me.TNa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(18, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "M(T.m):"
        '
        'TNM
        '
        Me.TNM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNM.Location = New System.Drawing.Point(99, 81)
        Me.TNM.Name = "TNM"
        Me.TNM.Size = New System.Drawing.Size(69, 23)
        Me.TNM.TabIndex = 2
        Me.TNM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TNH
        '
        Me.TNH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNH.Location = New System.Drawing.Point(99, 50)
        Me.TNH.Name = "TNH"
        Me.TNH.Size = New System.Drawing.Size(69, 23)
        Me.TNH.TabIndex = 1
        Me.TNH.Text = "40"
        Me.TNH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TNb
        '
        Me.TNb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNb.Location = New System.Drawing.Point(99, 20)
        Me.TNb.Name = "TNb"
        Me.TNb.Size = New System.Drawing.Size(69, 23)
        Me.TNb.TabIndex = 0
        Me.TNb.Text = "22"
        Me.TNb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(19, 53)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 17)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "H (cm):"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(19, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 17)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "B (cm):"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.TNHL)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.TNAS)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.TNC)
        Me.GroupBox7.Controls.Add(Me.TNAm)
        Me.GroupBox7.Location = New System.Drawing.Point(452, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(214, 150)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Tính toán"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(52, 115)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 16)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "m(%):"
        '
        'TNHL
        '
        Me.TNHL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNHL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNHL.Location = New System.Drawing.Point(106, 112)
        Me.TNHL.Name = "TNHL"
        Me.TNHL.Size = New System.Drawing.Size(69, 23)
        Me.TNHL.TabIndex = 12
        Me.TNHL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(60, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 17)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "αm:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(73, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(19, 17)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "ζ:"
        '
        'TNAS
        '
        Me.TNAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNAS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNAS.Location = New System.Drawing.Point(106, 83)
        Me.TNAS.Name = "TNAS"
        Me.TNAS.Size = New System.Drawing.Size(69, 23)
        Me.TNAS.TabIndex = 10
        Me.TNAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(28, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 17)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "As(cm2):"
        '
        'TNC
        '
        Me.TNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNC.Location = New System.Drawing.Point(106, 51)
        Me.TNC.Name = "TNC"
        Me.TNC.Size = New System.Drawing.Size(69, 23)
        Me.TNC.TabIndex = 9
        Me.TNC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TNAm
        '
        Me.TNAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNAm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNAm.Location = New System.Drawing.Point(106, 20)
        Me.TNAm.Name = "TNAm"
        Me.TNAm.Size = New System.Drawing.Size(69, 23)
        Me.TNAm.TabIndex = 8
        Me.TNAm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TNCT)
        Me.GroupBox5.Controls.Add(Me.TNBT)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.TNRB)
        Me.GroupBox5.Controls.Add(Me.TNRS)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Location = New System.Drawing.Point(230, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(198, 150)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Vật liệu:"
        '
        'TNCT
        '
        Me.TNCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNCT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNCT.FormattingEnabled = True
        Me.TNCT.Items.AddRange(New Object() {"A-I", "A-II", "A-III", "A-IV", "A-V", "A-VI", "A-VII", "CB-300V", "CB-400V", "CB-500V"})
        Me.TNCT.Location = New System.Drawing.Point(96, 79)
        Me.TNCT.Name = "TNCT"
        Me.TNCT.Size = New System.Drawing.Size(85, 24)
        Me.TNCT.TabIndex = 1
        '
        'TNBT
        '
        Me.TNBT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNBT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNBT.FormattingEnabled = True
        Me.TNBT.Items.AddRange(New Object() {"B15", "B20", "B22.5", "B25", "B30", "B35", "B40", "B45", "B50", "B55", "B60"})
        Me.TNBT.Location = New System.Drawing.Point(96, 20)
        Me.TNBT.Name = "TNBT"
        Me.TNBT.Size = New System.Drawing.Size(85, 24)
        Me.TNBT.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Rs (Mpa):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Cốt thép"
        '
        'TNRB
        '
        Me.TNRB.AutoSize = True
        Me.TNRB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNRB.ForeColor = System.Drawing.Color.Red
        Me.TNRB.Location = New System.Drawing.Point(93, 53)
        Me.TNRB.Name = "TNRB"
        Me.TNRB.Size = New System.Drawing.Size(23, 17)
        Me.TNRB.TabIndex = 1
        Me.TNRB.Text = "..."
        Me.TNRB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TNRS
        '
        Me.TNRS.AutoSize = True
        Me.TNRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNRS.ForeColor = System.Drawing.Color.Red
        Me.TNRS.Location = New System.Drawing.Point(92, 111)
        Me.TNRS.Name = "TNRS"
        Me.TNRS.Size = New System.Drawing.Size(23, 17)
        Me.TNRS.TabIndex = 1
        Me.TNRS.Text = "..."
        Me.TNRS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(16, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 17)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Rb (Mpa):"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(16, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 17)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Bê tông"
        '
        'Form1
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(718, 491)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tính toán nhanh cấu kiện - [BELVATRO-Soft]"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents L As System.Windows.Forms.TextBox
    Friend WithEvents H As System.Windows.Forms.TextBox
    Friend WithEvents B As System.Windows.Forms.TextBox
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents P As System.Windows.Forms.TextBox
    Friend WithEvents q As System.Windows.Forms.TextBox
    Friend WithEvents LP As System.Windows.Forms.Label
    Friend WithEvents LQ As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Betong As System.Windows.Forms.ComboBox
    Friend WithEvents Cotthep As System.Windows.Forms.ComboBox
    Friend WithEvents RS As System.Windows.Forms.Label
    Friend WithEvents Rb As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Md As System.Windows.Forms.TextBox
    Friend WithEvents Mam As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents a As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents h0 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents am As System.Windows.Forms.TextBox
    Friend WithEvents coxi As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Dientich As System.Windows.Forms.TextBox
    Friend WithEvents Type As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents am1 As System.Windows.Forms.TextBox
    Friend WithEvents coxi1 As System.Windows.Forms.TextBox
    Friend WithEvents dientich1 As System.Windows.Forms.TextBox
    Friend WithEvents TL2 As System.Windows.Forms.TextBox
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TNCT As System.Windows.Forms.ComboBox
    Friend WithEvents TNBT As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TNRB As System.Windows.Forms.Label
    Friend WithEvents TNRS As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TNH As System.Windows.Forms.TextBox
    Friend WithEvents TNb As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TNM As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TNAS As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TNC As System.Windows.Forms.TextBox
    Friend WithEvents TNAm As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TNa As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents HLD As System.Windows.Forms.TextBox
    Friend WithEvents HLam As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TNHL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox

End Class
