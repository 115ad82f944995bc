<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Suathep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Suathep))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.HA = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DK = New System.Windows.Forms.ComboBox()
        Me.Kthep = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TCK = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KC = New System.Windows.Forms.TextBox()
        Me.BEKE = New System.Windows.Forms.TextBox()
        Me.SH = New System.Windows.Forms.TextBox()
        Me.SL = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.XDATA = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(222, 151)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kiểu thép"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(10, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'HA
        '
        Me.HA.AutoSize = True
        Me.HA.ForeColor = System.Drawing.Color.Red
        Me.HA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HA.Location = New System.Drawing.Point(220, 190)
        Me.HA.Name = "HA"
        Me.HA.Size = New System.Drawing.Size(20, 17)
        Me.HA.TabIndex = 0
        Me.HA.Text = "..."
        Me.HA.Visible = False
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(128, 190)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 37)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Hủy"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DK)
        Me.GroupBox2.Controls.Add(Me.Kthep)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TCK)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.KC)
        Me.GroupBox2.Controls.Add(Me.BEKE)
        Me.GroupBox2.Controls.Add(Me.SH)
        Me.GroupBox2.Controls.Add(Me.SL)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(242, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 236)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin thép"
        '
        'DK
        '
        Me.DK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DK.ForeColor = System.Drawing.Color.Blue
        Me.DK.FormattingEnabled = True
        Me.DK.Items.AddRange(New Object() {"5", "6", "7", "8", "10", "12", "14", "16", "18", "20", "22", "25", "28", "30", "32"})
        Me.DK.Location = New System.Drawing.Point(101, 51)
        Me.DK.Name = "DK"
        Me.DK.Size = New System.Drawing.Size(72, 24)
        Me.DK.TabIndex = 2
        '
        'Kthep
        '
        Me.Kthep.AutoSize = True
        Me.Kthep.ForeColor = System.Drawing.Color.Red
        Me.Kthep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Kthep.Location = New System.Drawing.Point(98, 188)
        Me.Kthep.Name = "Kthep"
        Me.Kthep.Size = New System.Drawing.Size(16, 17)
        Me.Kthep.TabIndex = 0
        Me.Kthep.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(9, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Dạng thép"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(9, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tên cấu kiện"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(9, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Khoảng cách"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(192, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bẻ ke"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(9, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Số hiệu"
        '
        'TCK
        '
        Me.TCK.Enabled = False
        Me.TCK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCK.ForeColor = System.Drawing.Color.Blue
        Me.TCK.Location = New System.Drawing.Point(101, 155)
        Me.TCK.Name = "TCK"
        Me.TCK.Size = New System.Drawing.Size(72, 23)
        Me.TCK.TabIndex = 4
        Me.TCK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(9, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Số thanh"
        '
        'KC
        '
        Me.KC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KC.ForeColor = System.Drawing.Color.Blue
        Me.KC.Location = New System.Drawing.Point(101, 122)
        Me.KC.Name = "KC"
        Me.KC.Size = New System.Drawing.Size(72, 23)
        Me.KC.TabIndex = 4
        Me.KC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BEKE
        '
        Me.BEKE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEKE.ForeColor = System.Drawing.Color.Blue
        Me.BEKE.Location = New System.Drawing.Point(242, 21)
        Me.BEKE.Name = "BEKE"
        Me.BEKE.Size = New System.Drawing.Size(72, 23)
        Me.BEKE.TabIndex = 1
        Me.BEKE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SH
        '
        Me.SH.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SH.ForeColor = System.Drawing.Color.Blue
        Me.SH.Location = New System.Drawing.Point(101, 21)
        Me.SH.Name = "SH"
        Me.SH.Size = New System.Drawing.Size(72, 23)
        Me.SH.TabIndex = 1
        Me.SH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SL
        '
        Me.SL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL.ForeColor = System.Drawing.Color.Blue
        Me.SL.Location = New System.Drawing.Point(101, 87)
        Me.SL.Name = "SL"
        Me.SL.Size = New System.Drawing.Size(72, 23)
        Me.SL.TabIndex = 3
        Me.SL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(9, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Đường kính"
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(26, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 37)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Chấp nhận"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'XDATA
        '
        Me.XDATA.AutoSize = True
        Me.XDATA.ForeColor = System.Drawing.Color.Red
        Me.XDATA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.XDATA.Location = New System.Drawing.Point(220, 223)
        Me.XDATA.Name = "XDATA"
        Me.XDATA.Size = New System.Drawing.Size(20, 17)
        Me.XDATA.TabIndex = 0
        Me.XDATA.Text = "..."
        Me.XDATA.Visible = False
        '
        'Frm_Suathep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 256)
        Me.Controls.Add(Me.XDATA)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.HA)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "Frm_Suathep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELVATRO-Soft| Chỉnh sửa thông tin thép"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents HA As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DK As System.Windows.Forms.ComboBox
    Friend WithEvents Kthep As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents KC As System.Windows.Forms.TextBox
    Friend WithEvents SH As System.Windows.Forms.TextBox
    Friend WithEvents SL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TCK As System.Windows.Forms.TextBox
    Friend WithEvents XDATA As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BEKE As System.Windows.Forms.TextBox
End Class
