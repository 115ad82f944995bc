Partial Class Frm_mongcoc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_mongcoc))
        Me.Draw = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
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
        Me.DG2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGPhu = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Huy = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CB_Chocot = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CB_TCT = New System.Windows.Forms.CheckBox()
        Me.Com_XY = New System.Windows.Forms.ComboBox()
        Me.CB_TGia = New System.Windows.Forms.CheckBox()
        Me.Cb_Top = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.KCCT = New System.Windows.Forms.TextBox()
        Me.ComDKCT = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.KCG = New System.Windows.Forms.TextBox()
        Me.ComDKG = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.KC2Y = New System.Windows.Forms.TextBox()
        Me.KC2X = New System.Windows.Forms.TextBox()
        Me.Com_DK2y = New System.Windows.Forms.ComboBox()
        Me.Com_DK2x = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.KC1Y = New System.Windows.Forms.TextBox()
        Me.KC1X = New System.Windows.Forms.TextBox()
        Me.Com_DK1Y = New System.Windows.Forms.ComboBox()
        Me.Com_DK1x = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Te_Lneo = New System.Windows.Forms.TextBox()
        Me.TH_MBMONG = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Te_matdai = New System.Windows.Forms.TextBox()
        Me.Te_nennha = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Te_SL = New System.Windows.Forms.TextBox()
        Me.Te_Tendai = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Te_Hd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Te_CHcao = New System.Windows.Forms.TextBox()
        Me.Te_Brong = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Te_Hcot = New System.Windows.Forms.TextBox()
        Me.Te_Bcot = New System.Windows.Forms.TextBox()
        Me.CheckBox_cottron = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.la_Berongcot = New System.Windows.Forms.Label()
        Me.La_ChieucaoCot = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Combococ = New System.Windows.Forms.ComboBox()
        Me.TeDkcoc = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DG3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG1 = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGPhu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Draw
        '
        resources.ApplyResources(Me.Draw, "Draw")
        Me.Draw.Name = "Draw"
        Me.Draw.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Controls.Add(Me.DataGridView2)
        Me.Panel1.Controls.Add(Me.DG2)
        Me.Panel1.Controls.Add(Me.DGPhu)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.Desktop
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column14, Me.Column13})
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.Name = "DataGridView2"
        '
        'Column6
        '
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        resources.ApplyResources(Me.Column8, "Column8")
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        resources.ApplyResources(Me.Column11, "Column11")
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        resources.ApplyResources(Me.Column12, "Column12")
        Me.Column12.Name = "Column12"
        '
        'Column14
        '
        resources.ApplyResources(Me.Column14, "Column14")
        Me.Column14.Name = "Column14"
        '
        'Column13
        '
        resources.ApplyResources(Me.Column13, "Column13")
        Me.Column13.Name = "Column13"
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        resources.ApplyResources(Me.DG2, "DG2")
        Me.DG2.Name = "DG2"
        Me.DG2.RowTemplate.Height = 24
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DGPhu
        '
        Me.DGPhu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGPhu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn6})
        resources.ApplyResources(Me.DGPhu, "DGPhu")
        Me.DGPhu.Name = "DGPhu"
        Me.DGPhu.RowTemplate.Height = 24
        '
        'DataGridViewTextBoxColumn1
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn6
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Huy
        '
        Me.Huy.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Huy, "Huy")
        Me.Huy.Name = "Huy"
        Me.Huy.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CB_Chocot)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.CB_TCT)
        Me.TabPage3.Controls.Add(Me.Com_XY)
        Me.TabPage3.Controls.Add(Me.CB_TGia)
        Me.TabPage3.Controls.Add(Me.Cb_Top)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CB_Chocot
        '
        resources.ApplyResources(Me.CB_Chocot, "CB_Chocot")
        Me.CB_Chocot.ForeColor = System.Drawing.Color.Blue
        Me.CB_Chocot.FormattingEnabled = True
        Me.CB_Chocot.Items.AddRange(New Object() {resources.GetString("CB_Chocot.Items"), resources.GetString("CB_Chocot.Items1")})
        Me.CB_Chocot.Name = "CB_Chocot"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'CB_TCT
        '
        resources.ApplyResources(Me.CB_TCT, "CB_TCT")
        Me.CB_TCT.Name = "CB_TCT"
        Me.CB_TCT.UseVisualStyleBackColor = True
        '
        'Com_XY
        '
        resources.ApplyResources(Me.Com_XY, "Com_XY")
        Me.Com_XY.ForeColor = System.Drawing.Color.Blue
        Me.Com_XY.FormattingEnabled = True
        Me.Com_XY.Items.AddRange(New Object() {resources.GetString("Com_XY.Items"), resources.GetString("Com_XY.Items1")})
        Me.Com_XY.Name = "Com_XY"
        '
        'CB_TGia
        '
        resources.ApplyResources(Me.CB_TGia, "CB_TGia")
        Me.CB_TGia.Name = "CB_TGia"
        Me.CB_TGia.UseVisualStyleBackColor = True
        '
        'Cb_Top
        '
        resources.ApplyResources(Me.Cb_Top, "Cb_Top")
        Me.Cb_Top.Name = "Cb_Top"
        Me.Cb_Top.UseVisualStyleBackColor = True
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.KCCT)
        Me.GroupBox6.Controls.Add(Me.ComDKCT)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'KCCT
        '
        resources.ApplyResources(Me.KCCT, "KCCT")
        Me.KCCT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KCCT.Name = "KCCT"
        '
        'ComDKCT
        '
        resources.ApplyResources(Me.ComDKCT, "ComDKCT")
        Me.ComDKCT.ForeColor = System.Drawing.Color.Blue
        Me.ComDKCT.FormattingEnabled = True
        Me.ComDKCT.Items.AddRange(New Object() {resources.GetString("ComDKCT.Items"), resources.GetString("ComDKCT.Items1"), resources.GetString("ComDKCT.Items2"), resources.GetString("ComDKCT.Items3"), resources.GetString("ComDKCT.Items4"), resources.GetString("ComDKCT.Items5"), resources.GetString("ComDKCT.Items6"), resources.GetString("ComDKCT.Items7"), resources.GetString("ComDKCT.Items8"), resources.GetString("ComDKCT.Items9"), resources.GetString("ComDKCT.Items10"), resources.GetString("ComDKCT.Items11"), resources.GetString("ComDKCT.Items12")})
        Me.ComDKCT.Name = "ComDKCT"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.KCG)
        Me.GroupBox5.Controls.Add(Me.ComDKG)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'KCG
        '
        resources.ApplyResources(Me.KCG, "KCG")
        Me.KCG.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KCG.Name = "KCG"
        '
        'ComDKG
        '
        resources.ApplyResources(Me.ComDKG, "ComDKG")
        Me.ComDKG.ForeColor = System.Drawing.Color.Blue
        Me.ComDKG.FormattingEnabled = True
        Me.ComDKG.Items.AddRange(New Object() {resources.GetString("ComDKG.Items"), resources.GetString("ComDKG.Items1"), resources.GetString("ComDKG.Items2"), resources.GetString("ComDKG.Items3"), resources.GetString("ComDKG.Items4"), resources.GetString("ComDKG.Items5"), resources.GetString("ComDKG.Items6"), resources.GetString("ComDKG.Items7"), resources.GetString("ComDKG.Items8"), resources.GetString("ComDKG.Items9"), resources.GetString("ComDKG.Items10"), resources.GetString("ComDKG.Items11"), resources.GetString("ComDKG.Items12")})
        Me.ComDKG.Name = "ComDKG"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.KC2Y)
        Me.GroupBox4.Controls.Add(Me.KC2X)
        Me.GroupBox4.Controls.Add(Me.Com_DK2y)
        Me.GroupBox4.Controls.Add(Me.Com_DK2x)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'KC2Y
        '
        resources.ApplyResources(Me.KC2Y, "KC2Y")
        Me.KC2Y.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KC2Y.Name = "KC2Y"
        '
        'KC2X
        '
        resources.ApplyResources(Me.KC2X, "KC2X")
        Me.KC2X.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KC2X.Name = "KC2X"
        '
        'Com_DK2y
        '
        resources.ApplyResources(Me.Com_DK2y, "Com_DK2y")
        Me.Com_DK2y.ForeColor = System.Drawing.Color.Blue
        Me.Com_DK2y.FormattingEnabled = True
        Me.Com_DK2y.Items.AddRange(New Object() {resources.GetString("Com_DK2y.Items"), resources.GetString("Com_DK2y.Items1"), resources.GetString("Com_DK2y.Items2"), resources.GetString("Com_DK2y.Items3"), resources.GetString("Com_DK2y.Items4"), resources.GetString("Com_DK2y.Items5"), resources.GetString("Com_DK2y.Items6"), resources.GetString("Com_DK2y.Items7"), resources.GetString("Com_DK2y.Items8"), resources.GetString("Com_DK2y.Items9"), resources.GetString("Com_DK2y.Items10"), resources.GetString("Com_DK2y.Items11"), resources.GetString("Com_DK2y.Items12")})
        Me.Com_DK2y.Name = "Com_DK2y"
        '
        'Com_DK2x
        '
        resources.ApplyResources(Me.Com_DK2x, "Com_DK2x")
        Me.Com_DK2x.ForeColor = System.Drawing.Color.Blue
        Me.Com_DK2x.FormattingEnabled = True
        Me.Com_DK2x.Items.AddRange(New Object() {resources.GetString("Com_DK2x.Items"), resources.GetString("Com_DK2x.Items1"), resources.GetString("Com_DK2x.Items2"), resources.GetString("Com_DK2x.Items3"), resources.GetString("Com_DK2x.Items4"), resources.GetString("Com_DK2x.Items5"), resources.GetString("Com_DK2x.Items6"), resources.GetString("Com_DK2x.Items7"), resources.GetString("Com_DK2x.Items8"), resources.GetString("Com_DK2x.Items9"), resources.GetString("Com_DK2x.Items10"), resources.GetString("Com_DK2x.Items11"), resources.GetString("Com_DK2x.Items12")})
        Me.Com_DK2x.Name = "Com_DK2x"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.KC1Y)
        Me.GroupBox3.Controls.Add(Me.KC1X)
        Me.GroupBox3.Controls.Add(Me.Com_DK1Y)
        Me.GroupBox3.Controls.Add(Me.Com_DK1x)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'KC1Y
        '
        resources.ApplyResources(Me.KC1Y, "KC1Y")
        Me.KC1Y.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KC1Y.Name = "KC1Y"
        '
        'KC1X
        '
        resources.ApplyResources(Me.KC1X, "KC1X")
        Me.KC1X.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.KC1X.Name = "KC1X"
        '
        'Com_DK1Y
        '
        resources.ApplyResources(Me.Com_DK1Y, "Com_DK1Y")
        Me.Com_DK1Y.ForeColor = System.Drawing.Color.Blue
        Me.Com_DK1Y.FormattingEnabled = True
        Me.Com_DK1Y.Items.AddRange(New Object() {resources.GetString("Com_DK1Y.Items"), resources.GetString("Com_DK1Y.Items1"), resources.GetString("Com_DK1Y.Items2"), resources.GetString("Com_DK1Y.Items3"), resources.GetString("Com_DK1Y.Items4"), resources.GetString("Com_DK1Y.Items5"), resources.GetString("Com_DK1Y.Items6"), resources.GetString("Com_DK1Y.Items7"), resources.GetString("Com_DK1Y.Items8"), resources.GetString("Com_DK1Y.Items9"), resources.GetString("Com_DK1Y.Items10"), resources.GetString("Com_DK1Y.Items11"), resources.GetString("Com_DK1Y.Items12")})
        Me.Com_DK1Y.Name = "Com_DK1Y"
        '
        'Com_DK1x
        '
        resources.ApplyResources(Me.Com_DK1x, "Com_DK1x")
        Me.Com_DK1x.ForeColor = System.Drawing.Color.Blue
        Me.Com_DK1x.FormattingEnabled = True
        Me.Com_DK1x.Items.AddRange(New Object() {resources.GetString("Com_DK1x.Items"), resources.GetString("Com_DK1x.Items1"), resources.GetString("Com_DK1x.Items2"), resources.GetString("Com_DK1x.Items3"), resources.GetString("Com_DK1x.Items4"), resources.GetString("Com_DK1x.Items5"), resources.GetString("Com_DK1x.Items6"), resources.GetString("Com_DK1x.Items7"), resources.GetString("Com_DK1x.Items8"), resources.GetString("Com_DK1x.Items9"), resources.GetString("Com_DK1x.Items10"), resources.GetString("Com_DK1x.Items11"), resources.GetString("Com_DK1x.Items12")})
        Me.Com_DK1x.Name = "Com_DK1x"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.TH_MBMONG)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.Te_Lneo)
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Te_Lneo
        '
        resources.ApplyResources(Me.Te_Lneo, "Te_Lneo")
        Me.Te_Lneo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_Lneo.Name = "Te_Lneo"
        '
        'TH_MBMONG
        '
        resources.ApplyResources(Me.TH_MBMONG, "TH_MBMONG")
        Me.TH_MBMONG.Name = "TH_MBMONG"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.Te_matdai)
        Me.GroupBox9.Controls.Add(Me.Te_nennha)
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Te_matdai
        '
        resources.ApplyResources(Me.Te_matdai, "Te_matdai")
        Me.Te_matdai.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_matdai.Name = "Te_matdai"
        '
        'Te_nennha
        '
        resources.ApplyResources(Me.Te_nennha, "Te_nennha")
        Me.Te_nennha.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_nennha.Name = "Te_nennha"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.Te_SL)
        Me.GroupBox7.Controls.Add(Me.Te_Tendai)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Te_SL
        '
        resources.ApplyResources(Me.Te_SL, "Te_SL")
        Me.Te_SL.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_SL.Name = "Te_SL"
        '
        'Te_Tendai
        '
        resources.ApplyResources(Me.Te_Tendai, "Te_Tendai")
        Me.Te_Tendai.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_Tendai.Name = "Te_Tendai"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Te_Hd)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Te_CHcao)
        Me.GroupBox1.Controls.Add(Me.Te_Brong)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Te_Hd
        '
        resources.ApplyResources(Me.Te_Hd, "Te_Hd")
        Me.Te_Hd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_Hd.Name = "Te_Hd"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Te_CHcao
        '
        resources.ApplyResources(Me.Te_CHcao, "Te_CHcao")
        Me.Te_CHcao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_CHcao.Name = "Te_CHcao"
        '
        'Te_Brong
        '
        resources.ApplyResources(Me.Te_Brong, "Te_Brong")
        Me.Te_Brong.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_Brong.Name = "Te_Brong"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.DG3)
        Me.TabPage2.Controls.Add(Me.DG1)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Te_Hcot)
        Me.GroupBox8.Controls.Add(Me.Te_Bcot)
        Me.GroupBox8.Controls.Add(Me.CheckBox_cottron)
        Me.GroupBox8.Controls.Add(Me.Button9)
        Me.GroupBox8.Controls.Add(Me.la_Berongcot)
        Me.GroupBox8.Controls.Add(Me.La_ChieucaoCot)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Te_Hcot
        '
        resources.ApplyResources(Me.Te_Hcot, "Te_Hcot")
        Me.Te_Hcot.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_Hcot.Name = "Te_Hcot"
        '
        'Te_Bcot
        '
        resources.ApplyResources(Me.Te_Bcot, "Te_Bcot")
        Me.Te_Bcot.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Te_Bcot.Name = "Te_Bcot"
        '
        'CheckBox_cottron
        '
        resources.ApplyResources(Me.CheckBox_cottron, "CheckBox_cottron")
        Me.CheckBox_cottron.Name = "CheckBox_cottron"
        Me.CheckBox_cottron.UseVisualStyleBackColor = True
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'la_Berongcot
        '
        resources.ApplyResources(Me.la_Berongcot, "la_Berongcot")
        Me.la_Berongcot.Name = "la_Berongcot"
        '
        'La_ChieucaoCot
        '
        resources.ApplyResources(Me.La_ChieucaoCot, "La_ChieucaoCot")
        Me.La_ChieucaoCot.Name = "La_ChieucaoCot"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Combococ)
        Me.GroupBox2.Controls.Add(Me.TeDkcoc)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label21)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Combococ
        '
        resources.ApplyResources(Me.Combococ, "Combococ")
        Me.Combococ.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Combococ.FormattingEnabled = True
        Me.Combococ.Items.AddRange(New Object() {resources.GetString("Combococ.Items"), resources.GetString("Combococ.Items1"), resources.GetString("Combococ.Items2")})
        Me.Combococ.Name = "Combococ"
        '
        'TeDkcoc
        '
        resources.ApplyResources(Me.TeDkcoc, "TeDkcoc")
        Me.TeDkcoc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TeDkcoc.Name = "TeDkcoc"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'DG3
        '
        Me.DG3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        resources.ApplyResources(Me.DG3, "DG3")
        Me.DG3.Name = "DG3"
        Me.DG3.RowHeadersVisible = False
        Me.DG3.RowTemplate.Height = 24
        '
        'DataGridViewTextBoxColumn4
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column2})
        resources.ApplyResources(Me.DG1, "DG1")
        Me.DG1.Name = "DG1"
        Me.DG1.RowHeadersVisible = False
        Me.DG1.RowTemplate.Height = 24
        '
        'Column3
        '
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        '
        'Column1
        '
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._111
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Frm_mongcoc
        '
        Me.AcceptButton = Me.Draw
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Huy
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Huy)
        Me.Controls.Add(Me.Draw)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_mongcoc"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGPhu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DG3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
