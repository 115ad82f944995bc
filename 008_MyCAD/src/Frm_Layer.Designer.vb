<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Layer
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV_LAYER = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DVPROKON = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LMC = New System.Windows.Forms.TextBox()
        Me.VC = New System.Windows.Forms.TextBox()
        Me.SG = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TKG = New System.Windows.Forms.TextBox()
        Me.VCC = New System.Windows.Forms.TextBox()
        Me.VG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VMC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VMB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VMD = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VV = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DVC = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DSC = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TKLT = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TKS = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.VLT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.QG = New System.Windows.Forms.TextBox()
        Me.NETBO = New System.Windows.Forms.TextBox()
        Me.QD = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.THT2 = New System.Windows.Forms.TextBox()
        Me.INAN = New System.Windows.Forms.TextBox()
        Me.THT1 = New System.Windows.Forms.TextBox()
        Me.XLTK = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.QE = New System.Windows.Forms.TextBox()
        Me.TKDM = New System.Windows.Forms.TextBox()
        Me.TKCK = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.QF = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV_LAYER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGV_LAYER)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(2, -2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(349, 371)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'DGV_LAYER
        '
        Me.DGV_LAYER.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_LAYER.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DGV_LAYER.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_LAYER.Location = New System.Drawing.Point(2, 15)
        Me.DGV_LAYER.Margin = New System.Windows.Forms.Padding(2)
        Me.DGV_LAYER.Name = "DGV_LAYER"
        Me.DGV_LAYER.Size = New System.Drawing.Size(345, 354)
        Me.DGV_LAYER.TabIndex = 2
        '
        'Column1
        '
        Me.Column1.HeaderText = "Loại Layer"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "Tên Layer"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "Color"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 60
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(194, 403)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 30)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Save_icon
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(112, 403)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(361, 399)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(353, 373)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Layer"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.DVPROKON)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.LMC)
        Me.TabPage2.Controls.Add(Me.VC)
        Me.TabPage2.Controls.Add(Me.SG)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TKG)
        Me.TabPage2.Controls.Add(Me.VCC)
        Me.TabPage2.Controls.Add(Me.VG)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.VMC)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.VMB)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.VMD)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.VV)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.DVC)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.DSC)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.TKLT)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.TKS)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.VLT)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.QG)
        Me.TabPage2.Controls.Add(Me.NETBO)
        Me.TabPage2.Controls.Add(Me.QD)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.THT2)
        Me.TabPage2.Controls.Add(Me.INAN)
        Me.TabPage2.Controls.Add(Me.THT1)
        Me.TabPage2.Controls.Add(Me.XLTK)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.QF)
        Me.TabPage2.Controls.Add(Me.QE)
        Me.TabPage2.Controls.Add(Me.TKDM)
        Me.TabPage2.Controls.Add(Me.TKCK)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Size = New System.Drawing.Size(353, 373)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lệnh tắt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(185, 323)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Định vị prokon"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 299)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Vẽ cột"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 276)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Vẽ cổ cột"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 254)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Link MC giằng móng"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 228)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Sửa thông tin giằng"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 205)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Thống kê thép giằng"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DVPROKON
        '
        Me.DVPROKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DVPROKON.ForeColor = System.Drawing.Color.Blue
        Me.DVPROKON.Location = New System.Drawing.Point(290, 321)
        Me.DVPROKON.Margin = New System.Windows.Forms.Padding(2)
        Me.DVPROKON.Name = "DVPROKON"
        Me.DVPROKON.Size = New System.Drawing.Size(46, 20)
        Me.DVPROKON.TabIndex = 26
        Me.DVPROKON.Text = "DV"
        Me.DVPROKON.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 182)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Vẽ giằng móng"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 158)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Vẽ móng cọc"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LMC
        '
        Me.LMC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMC.ForeColor = System.Drawing.Color.Blue
        Me.LMC.Location = New System.Drawing.Point(125, 251)
        Me.LMC.Margin = New System.Windows.Forms.Padding(2)
        Me.LMC.Name = "LMC"
        Me.LMC.Size = New System.Drawing.Size(46, 20)
        Me.LMC.TabIndex = 11
        Me.LMC.Text = "LMC"
        Me.LMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VC
        '
        Me.VC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VC.ForeColor = System.Drawing.Color.Blue
        Me.VC.Location = New System.Drawing.Point(125, 297)
        Me.VC.Margin = New System.Windows.Forms.Padding(2)
        Me.VC.Name = "VC"
        Me.VC.Size = New System.Drawing.Size(46, 20)
        Me.VC.TabIndex = 13
        Me.VC.Text = "VC"
        Me.VC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SG
        '
        Me.SG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SG.ForeColor = System.Drawing.Color.Blue
        Me.SG.Location = New System.Drawing.Point(125, 226)
        Me.SG.Margin = New System.Windows.Forms.Padding(2)
        Me.SG.Name = "SG"
        Me.SG.Size = New System.Drawing.Size(46, 20)
        Me.SG.TabIndex = 10
        Me.SG.Text = "SG"
        Me.SG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 136)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Vẽ móng băng"
        '
        'TKG
        '
        Me.TKG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKG.ForeColor = System.Drawing.Color.Blue
        Me.TKG.Location = New System.Drawing.Point(125, 202)
        Me.TKG.Margin = New System.Windows.Forms.Padding(2)
        Me.TKG.Name = "TKG"
        Me.TKG.Size = New System.Drawing.Size(46, 20)
        Me.TKG.TabIndex = 9
        Me.TKG.Text = "TKG"
        Me.TKG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VCC
        '
        Me.VCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VCC.ForeColor = System.Drawing.Color.Blue
        Me.VCC.Location = New System.Drawing.Point(125, 274)
        Me.VCC.Margin = New System.Windows.Forms.Padding(2)
        Me.VCC.Name = "VCC"
        Me.VCC.Size = New System.Drawing.Size(46, 20)
        Me.VCC.TabIndex = 12
        Me.VCC.Text = "VCC"
        Me.VCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VG
        '
        Me.VG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VG.ForeColor = System.Drawing.Color.Blue
        Me.VG.Location = New System.Drawing.Point(125, 180)
        Me.VG.Margin = New System.Windows.Forms.Padding(2)
        Me.VG.Name = "VG"
        Me.VG.Size = New System.Drawing.Size(46, 20)
        Me.VG.TabIndex = 8
        Me.VG.Text = "VG"
        Me.VG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 111)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Vẽ móng đơn"
        '
        'VMC
        '
        Me.VMC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VMC.ForeColor = System.Drawing.Color.Blue
        Me.VMC.Location = New System.Drawing.Point(125, 156)
        Me.VMC.Margin = New System.Windows.Forms.Padding(2)
        Me.VMC.Name = "VMC"
        Me.VMC.Size = New System.Drawing.Size(46, 20)
        Me.VMC.TabIndex = 7
        Me.VMC.Text = "VMC"
        Me.VMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 88)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Vẽ nét bo khung tên"
        '
        'VMB
        '
        Me.VMB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VMB.ForeColor = System.Drawing.Color.Blue
        Me.VMB.Location = New System.Drawing.Point(125, 133)
        Me.VMB.Margin = New System.Windows.Forms.Padding(2)
        Me.VMB.Name = "VMB"
        Me.VMB.Size = New System.Drawing.Size(46, 20)
        Me.VMB.TabIndex = 6
        Me.VMB.Text = "VMB"
        Me.VMB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 65)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "In nhanh"
        '
        'VMD
        '
        Me.VMD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VMD.ForeColor = System.Drawing.Color.Blue
        Me.VMD.Location = New System.Drawing.Point(125, 109)
        Me.VMD.Margin = New System.Windows.Forms.Padding(2)
        Me.VMD.Name = "VMD"
        Me.VMD.Size = New System.Drawing.Size(46, 20)
        Me.VMD.TabIndex = 5
        Me.VMD.Text = "VMD"
        Me.VMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(186, 300)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Vẽ Vách"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(186, 275)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Định vị cọc"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(186, 252)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Đánh số hiệu cọc"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(186, 228)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Thống kê lanh tô"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(186, 205)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Thống kê thép sàn"
        '
        'VV
        '
        Me.VV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VV.ForeColor = System.Drawing.Color.Blue
        Me.VV.Location = New System.Drawing.Point(290, 298)
        Me.VV.Margin = New System.Windows.Forms.Padding(2)
        Me.VV.Name = "VV"
        Me.VV.Size = New System.Drawing.Size(47, 20)
        Me.VV.TabIndex = 25
        Me.VV.Text = "VV"
        Me.VV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(186, 182)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Vẽ lanh tô"
        '
        'DVC
        '
        Me.DVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DVC.ForeColor = System.Drawing.Color.Blue
        Me.DVC.Location = New System.Drawing.Point(290, 273)
        Me.DVC.Margin = New System.Windows.Forms.Padding(2)
        Me.DVC.Name = "DVC"
        Me.DVC.Size = New System.Drawing.Size(47, 20)
        Me.DVC.TabIndex = 24
        Me.DVC.Text = "DVC"
        Me.DVC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(186, 158)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Thay thế thép hình"
        '
        'DSC
        '
        Me.DSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DSC.ForeColor = System.Drawing.Color.Blue
        Me.DSC.Location = New System.Drawing.Point(290, 249)
        Me.DSC.Margin = New System.Windows.Forms.Padding(2)
        Me.DSC.Name = "DSC"
        Me.DSC.Size = New System.Drawing.Size(47, 20)
        Me.DSC.TabIndex = 23
        Me.DSC.Text = "DSC"
        Me.DSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(186, 134)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Thay thế thép thanh"
        '
        'TKLT
        '
        Me.TKLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKLT.ForeColor = System.Drawing.Color.Blue
        Me.TKLT.Location = New System.Drawing.Point(290, 226)
        Me.TKLT.Margin = New System.Windows.Forms.Padding(2)
        Me.TKLT.Name = "TKLT"
        Me.TKLT.Size = New System.Drawing.Size(47, 20)
        Me.TKLT.TabIndex = 22
        Me.TKLT.Text = "TKLT"
        Me.TKLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(186, 112)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Tổng hợp thép 2"
        '
        'TKS
        '
        Me.TKS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKS.ForeColor = System.Drawing.Color.Blue
        Me.TKS.Location = New System.Drawing.Point(290, 203)
        Me.TKS.Margin = New System.Windows.Forms.Padding(2)
        Me.TKS.Name = "TKS"
        Me.TKS.Size = New System.Drawing.Size(47, 20)
        Me.TKS.TabIndex = 21
        Me.TKS.Text = "TKS"
        Me.TKS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(186, 88)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Tổng hợp thép 1"
        '
        'VLT
        '
        Me.VLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VLT.ForeColor = System.Drawing.Color.Blue
        Me.VLT.Location = New System.Drawing.Point(290, 180)
        Me.VLT.Margin = New System.Windows.Forms.Padding(2)
        Me.VLT.Name = "VLT"
        Me.VLT.Size = New System.Drawing.Size(47, 20)
        Me.VLT.TabIndex = 20
        Me.VLT.Text = "VLT"
        Me.VLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 41)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Thống kê danh mục"
        '
        'QG
        '
        Me.QG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QG.ForeColor = System.Drawing.Color.Blue
        Me.QG.Location = New System.Drawing.Point(290, 156)
        Me.QG.Margin = New System.Windows.Forms.Padding(2)
        Me.QG.Name = "QG"
        Me.QG.Size = New System.Drawing.Size(47, 20)
        Me.QG.TabIndex = 19
        Me.QG.Text = "QG"
        Me.QG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NETBO
        '
        Me.NETBO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NETBO.ForeColor = System.Drawing.Color.Blue
        Me.NETBO.Location = New System.Drawing.Point(125, 85)
        Me.NETBO.Margin = New System.Windows.Forms.Padding(2)
        Me.NETBO.Name = "NETBO"
        Me.NETBO.Size = New System.Drawing.Size(46, 20)
        Me.NETBO.TabIndex = 4
        Me.NETBO.Text = "NETBO"
        Me.NETBO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'QD
        '
        Me.QD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QD.ForeColor = System.Drawing.Color.Blue
        Me.QD.Location = New System.Drawing.Point(290, 132)
        Me.QD.Margin = New System.Windows.Forms.Padding(2)
        Me.QD.Name = "QD"
        Me.QD.Size = New System.Drawing.Size(47, 20)
        Me.QD.TabIndex = 18
        Me.QD.Text = "QD"
        Me.QD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(186, 19)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Xác lập TKT"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(186, 43)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Sửa thống kê thép"
        '
        'THT2
        '
        Me.THT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THT2.ForeColor = System.Drawing.Color.Blue
        Me.THT2.Location = New System.Drawing.Point(290, 109)
        Me.THT2.Margin = New System.Windows.Forms.Padding(2)
        Me.THT2.Name = "THT2"
        Me.THT2.Size = New System.Drawing.Size(47, 20)
        Me.THT2.TabIndex = 17
        Me.THT2.Text = "THT2"
        Me.THT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'INAN
        '
        Me.INAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INAN.ForeColor = System.Drawing.Color.Blue
        Me.INAN.Location = New System.Drawing.Point(125, 63)
        Me.INAN.Margin = New System.Windows.Forms.Padding(2)
        Me.INAN.Name = "INAN"
        Me.INAN.Size = New System.Drawing.Size(46, 20)
        Me.INAN.TabIndex = 3
        Me.INAN.Text = "IN"
        Me.INAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THT1
        '
        Me.THT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THT1.ForeColor = System.Drawing.Color.Blue
        Me.THT1.Location = New System.Drawing.Point(290, 86)
        Me.THT1.Margin = New System.Windows.Forms.Padding(2)
        Me.THT1.Name = "THT1"
        Me.THT1.Size = New System.Drawing.Size(47, 20)
        Me.THT1.TabIndex = 16
        Me.THT1.Text = "THT1"
        Me.THT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XLTK
        '
        Me.XLTK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XLTK.ForeColor = System.Drawing.Color.Blue
        Me.XLTK.Location = New System.Drawing.Point(290, 16)
        Me.XLTK.Margin = New System.Windows.Forms.Padding(2)
        Me.XLTK.Name = "XLTK"
        Me.XLTK.Size = New System.Drawing.Size(47, 20)
        Me.XLTK.TabIndex = 14
        Me.XLTK.Text = "XLTK"
        Me.XLTK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Thống kê cấu kiện"
        '
        'QE
        '
        Me.QE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QE.ForeColor = System.Drawing.Color.Blue
        Me.QE.Location = New System.Drawing.Point(290, 41)
        Me.QE.Margin = New System.Windows.Forms.Padding(2)
        Me.QE.Name = "QE"
        Me.QE.Size = New System.Drawing.Size(47, 20)
        Me.QE.TabIndex = 15
        Me.QE.Text = "QE"
        Me.QE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TKDM
        '
        Me.TKDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKDM.ForeColor = System.Drawing.Color.Blue
        Me.TKDM.Location = New System.Drawing.Point(125, 39)
        Me.TKDM.Margin = New System.Windows.Forms.Padding(2)
        Me.TKDM.Name = "TKDM"
        Me.TKDM.Size = New System.Drawing.Size(46, 20)
        Me.TKDM.TabIndex = 2
        Me.TKDM.Text = "TKDM"
        Me.TKDM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TKCK
        '
        Me.TKCK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKCK.ForeColor = System.Drawing.Color.Blue
        Me.TKCK.Location = New System.Drawing.Point(125, 16)
        Me.TKCK.Margin = New System.Windows.Forms.Padding(2)
        Me.TKCK.Name = "TKCK"
        Me.TKCK.Size = New System.Drawing.Size(46, 20)
        Me.TKCK.TabIndex = 1
        Me.TKCK.Text = "TKCK"
        Me.TKCK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(353, 373)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Khác"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 14)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Hiện nét kết thúc thép"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'QF
        '
        Me.QF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QF.ForeColor = System.Drawing.Color.Blue
        Me.QF.Location = New System.Drawing.Point(290, 63)
        Me.QF.Margin = New System.Windows.Forms.Padding(2)
        Me.QF.Name = "QF"
        Me.QF.Size = New System.Drawing.Size(47, 20)
        Me.QF.TabIndex = 15
        Me.QF.Text = "QF"
        Me.QF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(186, 65)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Tính tổng thép"
        '
        'Frm_Layer
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(374, 444)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_Layer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft| Setup"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV_LAYER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV_LAYER As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TKDM As System.Windows.Forms.TextBox
    Friend WithEvents TKCK As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents INAN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VMB As System.Windows.Forms.TextBox
    Friend WithEvents VMD As System.Windows.Forms.TextBox
    Friend WithEvents NETBO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VMC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents VG As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents VCC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TKG As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents THT1 As System.Windows.Forms.TextBox
    Friend WithEvents QE As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents THT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents QG As System.Windows.Forms.TextBox
    Friend WithEvents QD As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents VLT As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TKLT As System.Windows.Forms.TextBox
    Friend WithEvents TKS As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SG As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DVC As System.Windows.Forms.TextBox
    Friend WithEvents DSC As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents VV As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DVPROKON As System.Windows.Forms.TextBox
    Friend WithEvents LMC As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents XLTK As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents QF As System.Windows.Forms.TextBox
End Class
