<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Palette_lintel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Palette_lintel))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RB5 = New System.Windows.Forms.RadioButton
        Me.RB4 = New System.Windows.Forms.RadioButton
        Me.RB2 = New System.Windows.Forms.RadioButton
        Me.RB3 = New System.Windows.Forms.RadioButton
        Me.RB1 = New System.Windows.Forms.RadioButton
        Me.Loai3 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.HH1 = New System.Windows.Forms.TextBox
        Me.HH = New System.Windows.Forms.TextBox
        Me.BB1 = New System.Windows.Forms.TextBox
        Me.BB = New System.Windows.Forms.TextBox
        Me.L2 = New System.Windows.Forms.TextBox
        Me.L1 = New System.Windows.Forms.TextBox
        Me.L_H1 = New System.Windows.Forms.Label
        Me.L_B1 = New System.Windows.Forms.Label
        Me.L_H = New System.Windows.Forms.Label
        Me.L_B = New System.Windows.Forms.Label
        Me.L_L2 = New System.Windows.Forms.Label
        Me.L_L1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.SH2 = New System.Windows.Forms.TextBox
        Me.SH1 = New System.Windows.Forms.TextBox
        Me.SHD = New System.Windows.Forms.TextBox
        Me.L_SHD = New System.Windows.Forms.Label
        Me.L_SH2 = New System.Windows.Forms.Label
        Me.L_SH1 = New System.Windows.Forms.Label
        Me.BEDAYLANHTO = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TLBV = New System.Windows.Forms.TextBox
        Me.Draw = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.Loai3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RB5)
        Me.GroupBox1.Controls.Add(Me.RB4)
        Me.GroupBox1.Controls.Add(Me.RB2)
        Me.GroupBox1.Controls.Add(Me.RB3)
        Me.GroupBox1.Controls.Add(Me.RB1)
        Me.GroupBox1.Controls.Add(Me.Loai3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(370, 192)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Loại lanh tô"
        '
        'RB5
        '
        Me.RB5.AutoSize = True
        Me.RB5.ForeColor = System.Drawing.Color.Black
        Me.RB5.Location = New System.Drawing.Point(18, 148)
        Me.RB5.Name = "RB5"
        Me.RB5.Size = New System.Drawing.Size(84, 21)
        Me.RB5.TabIndex = 2
        Me.RB5.TabStop = True
        Me.RB5.Text = "Ô văng 2"
        Me.RB5.UseVisualStyleBackColor = True
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.ForeColor = System.Drawing.Color.Black
        Me.RB4.Location = New System.Drawing.Point(18, 121)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(84, 21)
        Me.RB4.TabIndex = 2
        Me.RB4.TabStop = True
        Me.RB4.Text = "Ô văng 1"
        Me.RB4.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.ForeColor = System.Drawing.Color.Black
        Me.RB2.Location = New System.Drawing.Point(18, 67)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(65, 21)
        Me.RB2.TabIndex = 1
        Me.RB2.TabStop = True
        Me.RB2.Text = "Loại 2"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.ForeColor = System.Drawing.Color.Black
        Me.RB3.Location = New System.Drawing.Point(18, 94)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(65, 21)
        Me.RB3.TabIndex = 1
        Me.RB3.TabStop = True
        Me.RB3.Text = "Loại 3"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.ForeColor = System.Drawing.Color.Black
        Me.RB1.Location = New System.Drawing.Point(18, 39)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(65, 21)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "Loại 1"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'Loai3
        '
        Me.Loai3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Loai3.Image = My.Resources.Resources.LT3
        Me.Loai3.Location = New System.Drawing.Point(136, 24)
        Me.Loai3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Loai3.Name = "Loai3"
        Me.Loai3.Size = New System.Drawing.Size(219, 157)
        Me.Loai3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Loai3.TabIndex = 2
        Me.Loai3.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.HH1)
        Me.GroupBox2.Controls.Add(Me.HH)
        Me.GroupBox2.Controls.Add(Me.BB1)
        Me.GroupBox2.Controls.Add(Me.BB)
        Me.GroupBox2.Controls.Add(Me.L2)
        Me.GroupBox2.Controls.Add(Me.L1)
        Me.GroupBox2.Controls.Add(Me.L_H1)
        Me.GroupBox2.Controls.Add(Me.L_B1)
        Me.GroupBox2.Controls.Add(Me.L_H)
        Me.GroupBox2.Controls.Add(Me.L_B)
        Me.GroupBox2.Controls.Add(Me.L_L2)
        Me.GroupBox2.Controls.Add(Me.L_L1)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(8, 210)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(370, 340)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kích thước lanh tô"
        '
        'HH1
        '
        Me.HH1.Location = New System.Drawing.Point(195, 301)
        Me.HH1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.HH1.Name = "HH1"
        Me.HH1.Size = New System.Drawing.Size(68, 23)
        Me.HH1.TabIndex = 5
        Me.HH1.Text = "70"
        Me.HH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HH
        '
        Me.HH.Location = New System.Drawing.Point(284, 225)
        Me.HH.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.HH.Name = "HH"
        Me.HH.Size = New System.Drawing.Size(68, 23)
        Me.HH.TabIndex = 3
        Me.HH.Text = "100"
        Me.HH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BB1
        '
        Me.BB1.Location = New System.Drawing.Point(102, 301)
        Me.BB1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BB1.Name = "BB1"
        Me.BB1.Size = New System.Drawing.Size(68, 23)
        Me.BB1.TabIndex = 4
        Me.BB1.Text = "100"
        Me.BB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BB
        '
        Me.BB.Location = New System.Drawing.Point(195, 225)
        Me.BB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BB.Name = "BB"
        Me.BB.Size = New System.Drawing.Size(68, 23)
        Me.BB.TabIndex = 2
        Me.BB.Text = "220"
        Me.BB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L2
        '
        Me.L2.Location = New System.Drawing.Point(105, 225)
        Me.L2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(68, 23)
        Me.L2.TabIndex = 1
        Me.L2.Text = "100"
        Me.L2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L1
        '
        Me.L1.Location = New System.Drawing.Point(17, 225)
        Me.L1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(68, 23)
        Me.L1.TabIndex = 0
        Me.L1.Text = "100"
        Me.L1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L_H1
        '
        Me.L_H1.AutoSize = True
        Me.L_H1.Location = New System.Drawing.Point(197, 268)
        Me.L_H1.Name = "L_H1"
        Me.L_H1.Size = New System.Drawing.Size(58, 17)
        Me.L_H1.TabIndex = 1
        Me.L_H1.Text = "H1(mm)"
        '
        'L_B1
        '
        Me.L_B1.AutoSize = True
        Me.L_B1.Location = New System.Drawing.Point(107, 268)
        Me.L_B1.Name = "L_B1"
        Me.L_B1.Size = New System.Drawing.Size(57, 17)
        Me.L_B1.TabIndex = 1
        Me.L_B1.Text = "B1(mm)"
        '
        'L_H
        '
        Me.L_H.AutoSize = True
        Me.L_H.Location = New System.Drawing.Point(290, 185)
        Me.L_H.Name = "L_H"
        Me.L_H.Size = New System.Drawing.Size(50, 17)
        Me.L_H.TabIndex = 1
        Me.L_H.Text = "H(mm)"
        '
        'L_B
        '
        Me.L_B.AutoSize = True
        Me.L_B.Location = New System.Drawing.Point(204, 185)
        Me.L_B.Name = "L_B"
        Me.L_B.Size = New System.Drawing.Size(49, 17)
        Me.L_B.TabIndex = 1
        Me.L_B.Text = "B(mm)"
        '
        'L_L2
        '
        Me.L_L2.AutoSize = True
        Me.L_L2.Location = New System.Drawing.Point(107, 185)
        Me.L_L2.Name = "L_L2"
        Me.L_L2.Size = New System.Drawing.Size(56, 17)
        Me.L_L2.TabIndex = 1
        Me.L_L2.Text = "L2(mm)"
        '
        'L_L1
        '
        Me.L_L1.AutoSize = True
        Me.L_L1.Location = New System.Drawing.Point(20, 185)
        Me.L_L1.Name = "L_L1"
        Me.L_L1.Size = New System.Drawing.Size(56, 17)
        Me.L_L1.TabIndex = 1
        Me.L_L1.Text = "L1(mm)"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(81, 28)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(219, 153)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.SH2)
        Me.GroupBox3.Controls.Add(Me.SH1)
        Me.GroupBox3.Controls.Add(Me.SHD)
        Me.GroupBox3.Controls.Add(Me.L_SHD)
        Me.GroupBox3.Controls.Add(Me.L_SH2)
        Me.GroupBox3.Controls.Add(Me.L_SH1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(8, 558)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(369, 128)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Thông số thép"
        '
        'SH2
        '
        Me.SH2.Location = New System.Drawing.Point(145, 80)
        Me.SH2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SH2.Name = "SH2"
        Me.SH2.Size = New System.Drawing.Size(68, 23)
        Me.SH2.TabIndex = 2
        Me.SH2.Text = "2d10"
        Me.SH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SH1
        '
        Me.SH1.Location = New System.Drawing.Point(46, 80)
        Me.SH1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SH1.Name = "SH1"
        Me.SH1.Size = New System.Drawing.Size(68, 23)
        Me.SH1.TabIndex = 1
        Me.SH1.Text = "2d10"
        Me.SH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SHD
        '
        Me.SHD.Location = New System.Drawing.Point(247, 80)
        Me.SHD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SHD.Name = "SHD"
        Me.SHD.Size = New System.Drawing.Size(68, 23)
        Me.SHD.TabIndex = 0
        Me.SHD.Text = "d6a200"
        Me.SHD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L_SHD
        '
        Me.L_SHD.AutoSize = True
        Me.L_SHD.Location = New System.Drawing.Point(249, 40)
        Me.L_SHD.Name = "L_SHD"
        Me.L_SHD.Size = New System.Drawing.Size(64, 17)
        Me.L_SHD.TabIndex = 4
        Me.L_SHD.Text = "S.Hiệu D"
        Me.L_SHD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_SH2
        '
        Me.L_SH2.AutoSize = True
        Me.L_SH2.Location = New System.Drawing.Point(151, 40)
        Me.L_SH2.Name = "L_SH2"
        Me.L_SH2.Size = New System.Drawing.Size(62, 17)
        Me.L_SH2.TabIndex = 5
        Me.L_SH2.Text = "S.Hiệu 2"
        '
        'L_SH1
        '
        Me.L_SH1.AutoSize = True
        Me.L_SH1.Location = New System.Drawing.Point(52, 40)
        Me.L_SH1.Name = "L_SH1"
        Me.L_SH1.Size = New System.Drawing.Size(62, 17)
        Me.L_SH1.TabIndex = 6
        Me.L_SH1.Text = "S.Hiệu 1"
        '
        'BEDAYLANHTO
        '
        Me.BEDAYLANHTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEDAYLANHTO.Location = New System.Drawing.Point(177, 698)
        Me.BEDAYLANHTO.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BEDAYLANHTO.Name = "BEDAYLANHTO"
        Me.BEDAYLANHTO.Size = New System.Drawing.Size(68, 23)
        Me.BEDAYLANHTO.TabIndex = 3
        Me.BEDAYLANHTO.Text = "50"
        Me.BEDAYLANHTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 701)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 17)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Bề dày nét lanh tô:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 744)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 17)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Tỷ lệ bản vẽ:            1/"
        '
        'TLBV
        '
        Me.TLBV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLBV.Location = New System.Drawing.Point(177, 740)
        Me.TLBV.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TLBV.Name = "TLBV"
        Me.TLBV.Size = New System.Drawing.Size(68, 23)
        Me.TLBV.TabIndex = 4
        Me.TLBV.Text = "100"
        Me.TLBV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Draw
        '
        Me.Draw.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Draw.ForeColor = System.Drawing.Color.Red
        Me.Draw.Location = New System.Drawing.Point(255, 698)
        Me.Draw.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Draw.Name = "Draw"
        Me.Draw.Size = New System.Drawing.Size(112, 68)
        Me.Draw.TabIndex = 5
        Me.Draw.Text = "Vẽ lanh tô"
        Me.Draw.UseVisualStyleBackColor = True
        '
        'Palette_lintel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Draw)
        Me.Controls.Add(Me.TLBV)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.BEDAYLANHTO)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Palette_lintel"
        Me.Size = New System.Drawing.Size(387, 777)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Loai3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents L_L1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents L_L2 As System.Windows.Forms.Label
    Friend WithEvents L_H As System.Windows.Forms.Label
    Friend WithEvents L_B As System.Windows.Forms.Label
    Friend WithEvents HH As System.Windows.Forms.TextBox
    Friend WithEvents BB As System.Windows.Forms.TextBox
    Friend WithEvents L2 As System.Windows.Forms.TextBox
    Friend WithEvents L1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents SH2 As System.Windows.Forms.TextBox
    Friend WithEvents SH1 As System.Windows.Forms.TextBox
    Friend WithEvents SHD As System.Windows.Forms.TextBox
    Friend WithEvents L_SHD As System.Windows.Forms.Label
    Friend WithEvents L_SH2 As System.Windows.Forms.Label
    Friend WithEvents L_SH1 As System.Windows.Forms.Label
    Friend WithEvents BEDAYLANHTO As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TLBV As System.Windows.Forms.TextBox
    Friend WithEvents Draw As System.Windows.Forms.Button
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents HH1 As System.Windows.Forms.TextBox
    Friend WithEvents BB1 As System.Windows.Forms.TextBox
    Friend WithEvents L_H1 As System.Windows.Forms.Label
    Friend WithEvents L_B1 As System.Windows.Forms.Label
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents Loai3 As System.Windows.Forms.PictureBox
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
End Class
