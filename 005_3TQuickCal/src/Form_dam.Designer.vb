<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_dam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_dam))
        Me.Pic1 = New System.Windows.Forms.PictureBox
        Me.Pic2 = New System.Windows.Forms.PictureBox
        Me.Pic3 = New System.Windows.Forms.PictureBox
        Me.Pic4 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Pic5 = New System.Windows.Forms.PictureBox
        Me.Pic6 = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Pic7 = New System.Windows.Forms.PictureBox
        Me.Pic8 = New System.Windows.Forms.PictureBox
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Pic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic1
        '
        Me.Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic1.Image = CType(resources.GetObject("Pic1.Image"), System.Drawing.Image)
        Me.Pic1.Location = New System.Drawing.Point(12, 18)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(140, 98)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic1.TabIndex = 2
        Me.Pic1.TabStop = False
        '
        'Pic2
        '
        Me.Pic2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic2.Image = CType(resources.GetObject("Pic2.Image"), System.Drawing.Image)
        Me.Pic2.Location = New System.Drawing.Point(167, 18)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(140, 98)
        Me.Pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic2.TabIndex = 2
        Me.Pic2.TabStop = False
        '
        'Pic3
        '
        Me.Pic3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic3.Image = CType(resources.GetObject("Pic3.Image"), System.Drawing.Image)
        Me.Pic3.Location = New System.Drawing.Point(12, 19)
        Me.Pic3.Name = "Pic3"
        Me.Pic3.Size = New System.Drawing.Size(140, 98)
        Me.Pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic3.TabIndex = 2
        Me.Pic3.TabStop = False
        '
        'Pic4
        '
        Me.Pic4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic4.Image = CType(resources.GetObject("Pic4.Image"), System.Drawing.Image)
        Me.Pic4.Location = New System.Drawing.Point(167, 19)
        Me.Pic4.Name = "Pic4"
        Me.Pic4.Size = New System.Drawing.Size(140, 98)
        Me.Pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic4.TabIndex = 2
        Me.Pic4.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Pic1)
        Me.GroupBox1.Controls.Add(Me.Pic2)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(324, 132)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Pic3)
        Me.GroupBox2.Controls.Add(Me.Pic4)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(324, 132)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Pic5)
        Me.GroupBox3.Controls.Add(Me.Pic6)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 278)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(324, 132)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Pic5
        '
        Me.Pic5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic5.Image = CType(resources.GetObject("Pic5.Image"), System.Drawing.Image)
        Me.Pic5.Location = New System.Drawing.Point(12, 19)
        Me.Pic5.Name = "Pic5"
        Me.Pic5.Size = New System.Drawing.Size(140, 98)
        Me.Pic5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic5.TabIndex = 2
        Me.Pic5.TabStop = False
        '
        'Pic6
        '
        Me.Pic6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic6.Image = CType(resources.GetObject("Pic6.Image"), System.Drawing.Image)
        Me.Pic6.Location = New System.Drawing.Point(167, 19)
        Me.Pic6.Name = "Pic6"
        Me.Pic6.Size = New System.Drawing.Size(140, 98)
        Me.Pic6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic6.TabIndex = 2
        Me.Pic6.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Pic7)
        Me.GroupBox4.Controls.Add(Me.Pic8)
        Me.GroupBox4.Location = New System.Drawing.Point(350, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(324, 132)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'Pic7
        '
        Me.Pic7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic7.Image = CType(resources.GetObject("Pic7.Image"), System.Drawing.Image)
        Me.Pic7.Location = New System.Drawing.Point(12, 18)
        Me.Pic7.Name = "Pic7"
        Me.Pic7.Size = New System.Drawing.Size(140, 98)
        Me.Pic7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic7.TabIndex = 2
        Me.Pic7.TabStop = False
        '
        'Pic8
        '
        Me.Pic8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic8.Image = CType(resources.GetObject("Pic8.Image"), System.Drawing.Image)
        Me.Pic8.Location = New System.Drawing.Point(167, 18)
        Me.Pic8.Name = "Pic8"
        Me.Pic8.Size = New System.Drawing.Size(140, 98)
        Me.Pic8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic8.TabIndex = 2
        Me.Pic8.TabStop = False
        '
        'Form_dam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 419)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_dam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhập dầm"
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.Pic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic6 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic7 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic8 As System.Windows.Forms.PictureBox
End Class
