<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Columns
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Bu_Tang = New System.Windows.Forms.Button
        Me.TXT_HD = New System.Windows.Forms.TextBox
        Me.TXT_DK = New System.Windows.Forms.TextBox
        Me.TXT_SLH = New System.Windows.Forms.TextBox
        Me.TXT_H = New System.Windows.Forms.TextBox
        Me.TXT_SLB = New System.Windows.Forms.TextBox
        Me.TXT_B = New System.Windows.Forms.TextBox
        Me.TXT_Htang = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TXT_Sotang = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DGCOT = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.But_draw = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGCOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Bu_Tang)
        Me.GroupBox1.Controls.Add(Me.TXT_HD)
        Me.GroupBox1.Controls.Add(Me.TXT_DK)
        Me.GroupBox1.Controls.Add(Me.TXT_SLH)
        Me.GroupBox1.Controls.Add(Me.TXT_H)
        Me.GroupBox1.Controls.Add(Me.TXT_SLB)
        Me.GroupBox1.Controls.Add(Me.TXT_B)
        Me.GroupBox1.Controls.Add(Me.TXT_Htang)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TXT_Sotang)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 163)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin chung"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(624, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(140, 140)
        Me.Panel1.TabIndex = 3
        '
        'Bu_Tang
        '
        Me.Bu_Tang.Location = New System.Drawing.Point(300, 29)
        Me.Bu_Tang.Name = "Bu_Tang"
        Me.Bu_Tang.Size = New System.Drawing.Size(34, 48)
        Me.Bu_Tang.TabIndex = 2
        Me.Bu_Tang.Text = ">"
        Me.Bu_Tang.UseVisualStyleBackColor = True
        '
        'TXT_HD
        '
        Me.TXT_HD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_HD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_HD.Location = New System.Drawing.Point(545, 126)
        Me.TXT_HD.Name = "TXT_HD"
        Me.TXT_HD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_HD.Size = New System.Drawing.Size(50, 23)
        Me.TXT_HD.TabIndex = 1
        Me.TXT_HD.Text = "500"
        '
        'TXT_DK
        '
        Me.TXT_DK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_DK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_DK.Location = New System.Drawing.Point(545, 97)
        Me.TXT_DK.Name = "TXT_DK"
        Me.TXT_DK.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_DK.Size = New System.Drawing.Size(50, 23)
        Me.TXT_DK.TabIndex = 1
        Me.TXT_DK.Text = "20"
        '
        'TXT_SLH
        '
        Me.TXT_SLH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_SLH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_SLH.Location = New System.Drawing.Point(545, 54)
        Me.TXT_SLH.Name = "TXT_SLH"
        Me.TXT_SLH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_SLH.Size = New System.Drawing.Size(50, 23)
        Me.TXT_SLH.TabIndex = 1
        Me.TXT_SLH.Text = "2"
        '
        'TXT_H
        '
        Me.TXT_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_H.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_H.Location = New System.Drawing.Point(214, 126)
        Me.TXT_H.Name = "TXT_H"
        Me.TXT_H.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_H.Size = New System.Drawing.Size(76, 23)
        Me.TXT_H.TabIndex = 1
        Me.TXT_H.Text = "400"
        '
        'TXT_SLB
        '
        Me.TXT_SLB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_SLB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_SLB.Location = New System.Drawing.Point(545, 28)
        Me.TXT_SLB.Name = "TXT_SLB"
        Me.TXT_SLB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_SLB.Size = New System.Drawing.Size(50, 23)
        Me.TXT_SLB.TabIndex = 1
        Me.TXT_SLB.Text = "3"
        '
        'TXT_B
        '
        Me.TXT_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_B.Location = New System.Drawing.Point(214, 97)
        Me.TXT_B.Name = "TXT_B"
        Me.TXT_B.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_B.Size = New System.Drawing.Size(76, 23)
        Me.TXT_B.TabIndex = 1
        Me.TXT_B.Text = "220"
        '
        'TXT_Htang
        '
        Me.TXT_Htang.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_Htang.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_Htang.Location = New System.Drawing.Point(214, 54)
        Me.TXT_Htang.Name = "TXT_Htang"
        Me.TXT_Htang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_Htang.Size = New System.Drawing.Size(76, 23)
        Me.TXT_Htang.TabIndex = 1
        Me.TXT_Htang.Text = "3000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(359, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Đường kính cốt thép........."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(358, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Số lượng cố thép cạnh h.."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(358, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(174, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Chiều cao dầm (mm)........."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Chiều cao tiết diện cột h(mm)"
        '
        'TXT_Sotang
        '
        Me.TXT_Sotang.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_Sotang.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_Sotang.Location = New System.Drawing.Point(214, 28)
        Me.TXT_Sotang.Name = "TXT_Sotang"
        Me.TXT_Sotang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT_Sotang.Size = New System.Drawing.Size(76, 23)
        Me.TXT_Sotang.TabIndex = 1
        Me.TXT_Sotang.Text = "5"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(358, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(171, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Số lượng thép cạnh b......."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bề rộng tiết diện cột b(mm)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Chiều cao tầng điển hình (mm)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Số tầng................................"
        '
        'DGCOT
        '
        Me.DGCOT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGCOT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.DGCOT.Location = New System.Drawing.Point(6, 175)
        Me.DGCOT.Name = "DGCOT"
        Me.DGCOT.Size = New System.Drawing.Size(780, 315)
        Me.DGCOT.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "STT"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "Tầng"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Chiều cao (m)"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "b (mm)"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 70
        '
        'Column5
        '
        Me.Column5.HeaderText = "h(mm)"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 70
        '
        'Column6
        '
        Me.Column6.HeaderText = "SL thép cạnh b"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.HeaderText = "SL thép cạnh h"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "ĐK thép"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 80
        '
        'Column9
        '
        Me.Column9.HeaderText = "Chiều cao dầm (mm)"
        Me.Column9.Name = "Column9"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(9, 49)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(806, 528)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGCOT)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(798, 499)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Vẽ cột"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(798, 499)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Vẽ vách"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(798, 499)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Lưu trữ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'But_draw
        '
        Me.But_draw.Location = New System.Drawing.Point(265, 583)
        Me.But_draw.Name = "But_draw"
        Me.But_draw.Size = New System.Drawing.Size(90, 40)
        Me.But_draw.TabIndex = 3
        Me.But_draw.Text = "Draw"
        Me.But_draw.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(410, 583)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 40)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Thoát"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frm_Columns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 629)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.But_draw)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Frm_Columns"
        Me.Text = "Frm_Columns"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGCOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGCOT As System.Windows.Forms.DataGridView
    Friend WithEvents TXT_Htang As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Sotang As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Bu_Tang As System.Windows.Forms.Button
    Friend WithEvents TXT_H As System.Windows.Forms.TextBox
    Friend WithEvents TXT_B As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TXT_SLH As System.Windows.Forms.TextBox
    Friend WithEvents TXT_SLB As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TXT_DK As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TXT_HD As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents But_draw As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
End Class
