<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_LINKTHEP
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.B_Thep = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.But_Dim = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Bu_Tag = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Kthep = New System.Windows.Forms.Label()
        Me.Te_HandT = New System.Windows.Forms.Label()
        Me.Te_HandD = New System.Windows.Forms.Label()
        Me.Te_HandTag = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Te_HandTencot = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SoTang = New System.Windows.Forms.TextBox()
        Me.TenG = New System.Windows.Forms.Label()
        Me.DG2 = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Loại thép"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 141)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dạng thép"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(9, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Thép chủ", "Thép đai"})
        Me.ComboBox1.Location = New System.Drawing.Point(90, 154)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Text = "Thép chủ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Chọn thanh thép"
        '
        'B_Thep
        '
        Me.B_Thep.Location = New System.Drawing.Point(140, 227)
        Me.B_Thep.Name = "B_Thep"
        Me.B_Thep.Size = New System.Drawing.Size(47, 23)
        Me.B_Thep.TabIndex = 3
        Me.B_Thep.Text = ">>"
        Me.B_Thep.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 271)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Chọn dim"
        '
        'But_Dim
        '
        Me.But_Dim.Enabled = False
        Me.But_Dim.Location = New System.Drawing.Point(140, 266)
        Me.But_Dim.Name = "But_Dim"
        Me.But_Dim.Size = New System.Drawing.Size(47, 23)
        Me.But_Dim.TabIndex = 4
        Me.But_Dim.Text = ">>"
        Me.But_Dim.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 309)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Chọn tag thép"
        '
        'Bu_Tag
        '
        Me.Bu_Tag.Location = New System.Drawing.Point(140, 304)
        Me.Bu_Tag.Name = "Bu_Tag"
        Me.Bu_Tag.Size = New System.Drawing.Size(47, 23)
        Me.Bu_Tag.TabIndex = 5
        Me.Bu_Tag.Text = ">>"
        Me.Bu_Tag.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(45, 378)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 33)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(138, 378)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 33)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Hủy"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Kthep
        '
        Me.Kthep.AutoSize = True
        Me.Kthep.Location = New System.Drawing.Point(217, 314)
        Me.Kthep.Name = "Kthep"
        Me.Kthep.Size = New System.Drawing.Size(16, 13)
        Me.Kthep.TabIndex = 1
        Me.Kthep.Text = "..."
        Me.Kthep.Visible = False
        '
        'Te_HandT
        '
        Me.Te_HandT.AutoSize = True
        Me.Te_HandT.Location = New System.Drawing.Point(193, 232)
        Me.Te_HandT.Name = "Te_HandT"
        Me.Te_HandT.Size = New System.Drawing.Size(16, 13)
        Me.Te_HandT.TabIndex = 1
        Me.Te_HandT.Text = "..."
        '
        'Te_HandD
        '
        Me.Te_HandD.AutoSize = True
        Me.Te_HandD.Location = New System.Drawing.Point(193, 271)
        Me.Te_HandD.Name = "Te_HandD"
        Me.Te_HandD.Size = New System.Drawing.Size(16, 13)
        Me.Te_HandD.TabIndex = 1
        Me.Te_HandD.Text = "..."
        '
        'Te_HandTag
        '
        Me.Te_HandTag.AutoSize = True
        Me.Te_HandTag.Location = New System.Drawing.Point(193, 309)
        Me.Te_HandTag.Name = "Te_HandTag"
        Me.Te_HandTag.Size = New System.Drawing.Size(16, 13)
        Me.Te_HandTag.TabIndex = 1
        Me.Te_HandTag.Text = "..."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Chọn tiêu đề"
        '
        'Te_HandTencot
        '
        Me.Te_HandTencot.AutoSize = True
        Me.Te_HandTencot.Location = New System.Drawing.Point(193, 196)
        Me.Te_HandTencot.Name = "Te_HandTencot"
        Me.Te_HandTencot.Size = New System.Drawing.Size(16, 13)
        Me.Te_HandTencot.TabIndex = 1
        Me.Te_HandTencot.Text = "..."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(140, 191)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = ">>"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.Location = New System.Drawing.Point(382, 100)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(253, 150)
        Me.DataGridView1.TabIndex = 7
        '
        'Column1
        '
        Me.Column1.HeaderText = "Handledim"
        Me.Column1.Name = "Column1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(30, 348)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Số Tầng"
        '
        'SoTang
        '
        Me.SoTang.Location = New System.Drawing.Point(140, 341)
        Me.SoTang.Name = "SoTang"
        Me.SoTang.Size = New System.Drawing.Size(47, 20)
        Me.SoTang.TabIndex = 6
        Me.SoTang.Text = "1"
        '
        'TenG
        '
        Me.TenG.AutoSize = True
        Me.TenG.Location = New System.Drawing.Point(256, 201)
        Me.TenG.Name = "TenG"
        Me.TenG.Size = New System.Drawing.Size(54, 13)
        Me.TenG.TabIndex = 1
        Me.TenG.Text = "TenGiang"
        Me.TenG.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TenG.Visible = False
        '
        'DG2
        '
        Me.DG2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3})
        Me.DG2.Location = New System.Drawing.Point(382, 256)
        Me.DG2.Name = "DG2"
        Me.DG2.Size = New System.Drawing.Size(253, 96)
        Me.DG2.TabIndex = 8
        '
        'Column2
        '
        Me.Column2.HeaderText = "Random"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Handle"
        Me.Column3.Name = "Column3"
        '
        'FRM_LINKTHEP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 426)
        Me.Controls.Add(Me.DG2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.SoTang)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Bu_Tag)
        Me.Controls.Add(Me.But_Dim)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B_Thep)
        Me.Controls.Add(Me.Kthep)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Te_HandTag)
        Me.Controls.Add(Me.Te_HandD)
        Me.Controls.Add(Me.TenG)
        Me.Controls.Add(Me.Te_HandTencot)
        Me.Controls.Add(Me.Te_HandT)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_LINKTHEP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft: Link thép"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_Thep As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents But_Dim As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Bu_Tag As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Kthep As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Te_HandT As System.Windows.Forms.Label
    Friend WithEvents Te_HandD As System.Windows.Forms.Label
    Friend WithEvents Te_HandTag As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Te_HandTencot As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SoTang As System.Windows.Forms.TextBox
    Friend WithEvents TenG As System.Windows.Forms.Label
    Friend WithEvents DG2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
