<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Dangthephinh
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Dangthephinh))
        Me.Pic514 = New System.Windows.Forms.PictureBox
        Me.Pic511 = New System.Windows.Forms.PictureBox
        Me.Pic507 = New System.Windows.Forms.PictureBox
        Me.Pic502 = New System.Windows.Forms.PictureBox
        Me.Pic513 = New System.Windows.Forms.PictureBox
        Me.Pic510 = New System.Windows.Forms.PictureBox
        Me.pic506 = New System.Windows.Forms.PictureBox
        Me.Pic503 = New System.Windows.Forms.PictureBox
        Me.Pic512 = New System.Windows.Forms.PictureBox
        Me.Pic509 = New System.Windows.Forms.PictureBox
        Me.Pic505 = New System.Windows.Forms.PictureBox
        Me.Pic501 = New System.Windows.Forms.PictureBox
        CType(Me.Pic514, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic511, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic507, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic502, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic513, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic510, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic506, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic503, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic512, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic509, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic505, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic501, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic514
        '
        Me.Pic514.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic514.Image = My.Resources.Resources.dang5142
        Me.Pic514.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic514.Location = New System.Drawing.Point(384, 330)
        Me.Pic514.Name = "Pic514"
        Me.Pic514.Size = New System.Drawing.Size(180, 100)
        Me.Pic514.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic514.TabIndex = 1
        Me.Pic514.TabStop = False
        '
        'Pic511
        '
        Me.Pic511.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic511.Image = My.Resources.Resources.dang5111
        Me.Pic511.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic511.Location = New System.Drawing.Point(384, 224)
        Me.Pic511.Name = "Pic511"
        Me.Pic511.Size = New System.Drawing.Size(180, 100)
        Me.Pic511.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic511.TabIndex = 1
        Me.Pic511.TabStop = False
        '
        'Pic507
        '
        Me.Pic507.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic507.Image = My.Resources.Resources.dang5071
        Me.Pic507.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic507.Location = New System.Drawing.Point(384, 118)
        Me.Pic507.Name = "Pic507"
        Me.Pic507.Size = New System.Drawing.Size(180, 100)
        Me.Pic507.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic507.TabIndex = 1
        Me.Pic507.TabStop = False
        '
        'Pic502
        '
        Me.Pic502.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic502.Image = My.Resources.Resources.dang5022
        Me.Pic502.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic502.Location = New System.Drawing.Point(384, 12)
        Me.Pic502.Name = "Pic502"
        Me.Pic502.Size = New System.Drawing.Size(180, 100)
        Me.Pic502.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic502.TabIndex = 1
        Me.Pic502.TabStop = False
        '
        'Pic513
        '
        Me.Pic513.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic513.Image = My.Resources.Resources.dang5131
        Me.Pic513.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic513.Location = New System.Drawing.Point(198, 330)
        Me.Pic513.Name = "Pic513"
        Me.Pic513.Size = New System.Drawing.Size(180, 100)
        Me.Pic513.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic513.TabIndex = 1
        Me.Pic513.TabStop = False
        '
        'Pic510
        '
        Me.Pic510.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic510.Image = My.Resources.Resources.dang5101
        Me.Pic510.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic510.Location = New System.Drawing.Point(198, 224)
        Me.Pic510.Name = "Pic510"
        Me.Pic510.Size = New System.Drawing.Size(180, 100)
        Me.Pic510.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic510.TabIndex = 1
        Me.Pic510.TabStop = False
        '
        'pic506
        '
        Me.pic506.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic506.Image = My.Resources.Resources.dang5061
        Me.pic506.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pic506.Location = New System.Drawing.Point(198, 118)
        Me.pic506.Name = "pic506"
        Me.pic506.Size = New System.Drawing.Size(180, 100)
        Me.pic506.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic506.TabIndex = 1
        Me.pic506.TabStop = False
        '
        'Pic503
        '
        Me.Pic503.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic503.Image = My.Resources.Resources.dang5031
        Me.Pic503.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic503.Location = New System.Drawing.Point(198, 12)
        Me.Pic503.Name = "Pic503"
        Me.Pic503.Size = New System.Drawing.Size(180, 100)
        Me.Pic503.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic503.TabIndex = 1
        Me.Pic503.TabStop = False
        '
        'Pic512
        '
        Me.Pic512.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic512.Image = My.Resources.Resources.dang5122
        Me.Pic512.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic512.Location = New System.Drawing.Point(12, 330)
        Me.Pic512.Name = "Pic512"
        Me.Pic512.Size = New System.Drawing.Size(180, 100)
        Me.Pic512.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic512.TabIndex = 1
        Me.Pic512.TabStop = False
        '
        'Pic509
        '
        Me.Pic509.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic509.Image = My.Resources.Resources.dang5091
        Me.Pic509.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic509.Location = New System.Drawing.Point(12, 224)
        Me.Pic509.Name = "Pic509"
        Me.Pic509.Size = New System.Drawing.Size(180, 100)
        Me.Pic509.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic509.TabIndex = 1
        Me.Pic509.TabStop = False
        '
        'Pic505
        '
        Me.Pic505.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic505.Image = My.Resources.Resources.dang5051
        Me.Pic505.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic505.Location = New System.Drawing.Point(12, 118)
        Me.Pic505.Name = "Pic505"
        Me.Pic505.Size = New System.Drawing.Size(180, 100)
        Me.Pic505.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic505.TabIndex = 1
        Me.Pic505.TabStop = False
        '
        'Pic501
        '
        Me.Pic501.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic501.Image = My.Resources.Resources.dang501
        Me.Pic501.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pic501.Location = New System.Drawing.Point(12, 12)
        Me.Pic501.Name = "Pic501"
        Me.Pic501.Size = New System.Drawing.Size(180, 100)
        Me.Pic501.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic501.TabIndex = 1
        Me.Pic501.TabStop = False
        '
        'Frm_Dangthephinh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 445)
        Me.Controls.Add(Me.Pic514)
        Me.Controls.Add(Me.Pic511)
        Me.Controls.Add(Me.Pic507)
        Me.Controls.Add(Me.Pic502)
        Me.Controls.Add(Me.Pic513)
        Me.Controls.Add(Me.Pic510)
        Me.Controls.Add(Me.pic506)
        Me.Controls.Add(Me.Pic503)
        Me.Controls.Add(Me.Pic512)
        Me.Controls.Add(Me.Pic509)
        Me.Controls.Add(Me.Pic505)
        Me.Controls.Add(Me.Pic501)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Dangthephinh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chọn hình dạng thép hình"
        CType(Me.Pic514, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic511, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic507, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic502, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic513, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic510, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic506, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic503, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic512, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic509, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic505, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic501, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pic501 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic503 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic502 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic505 As System.Windows.Forms.PictureBox
    Friend WithEvents pic506 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic507 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic509 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic510 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic511 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic512 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic513 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic514 As System.Windows.Forms.PictureBox
End Class
