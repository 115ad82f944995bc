<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Dangthep
    Inherits System.Windows.Forms.Form

    'Form ghi đè lên phương thức Dispose để dọn dẹp danh sách thành phần.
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

    'Yêu cầu bởi Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Lưu ý: Thủ tục sau là bắt buộc đối với Windows Form Designer
    'Có thể được chỉnh sửa bằng cách sử dụng Windows Form Designer.
    'Không được chỉnh sửa bằng cách sử dụng Trình soạn thảo mã.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Dangthep))
        Me.Pic1 = New System.Windows.Forms.PictureBox
        Me.Pic2 = New System.Windows.Forms.PictureBox
        Me.Pic3 = New System.Windows.Forms.PictureBox
        Me.Pic4 = New System.Windows.Forms.PictureBox
        Me.Pic5 = New System.Windows.Forms.PictureBox
        Me.Pic6 = New System.Windows.Forms.PictureBox
        Me.Pic7 = New System.Windows.Forms.PictureBox
        Me.Pic8 = New System.Windows.Forms.PictureBox
        Me.Pic9 = New System.Windows.Forms.PictureBox
        Me.Pic23 = New System.Windows.Forms.PictureBox
        Me.Pic24 = New System.Windows.Forms.PictureBox
        Me.Pic25 = New System.Windows.Forms.PictureBox
        Me.Pic26 = New System.Windows.Forms.PictureBox
        Me.Pic27 = New System.Windows.Forms.PictureBox
        Me.Pic28 = New System.Windows.Forms.PictureBox
        Me.Pic30 = New System.Windows.Forms.PictureBox
        Me.Pic32 = New System.Windows.Forms.PictureBox
        Me.Pic51 = New System.Windows.Forms.PictureBox
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic1
        '
        Me.Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic1, "Pic1")
        Me.Pic1.Name = "Pic1"
        Me.Pic1.TabStop = False
        '
        'Pic2
        '
        Me.Pic2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic2, "Pic2")
        Me.Pic2.Name = "Pic2"
        Me.Pic2.TabStop = False
        '
        'Pic3
        '
        Me.Pic3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic3, "Pic3")
        Me.Pic3.Name = "Pic3"
        Me.Pic3.TabStop = False
        '
        'Pic4
        '
        Me.Pic4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic4, "Pic4")
        Me.Pic4.Name = "Pic4"
        Me.Pic4.TabStop = False
        '
        'Pic5
        '
        Me.Pic5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic5, "Pic5")
        Me.Pic5.Name = "Pic5"
        Me.Pic5.TabStop = False
        '
        'Pic6
        '
        Me.Pic6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic6, "Pic6")
        Me.Pic6.Name = "Pic6"
        Me.Pic6.TabStop = False
        '
        'Pic7
        '
        Me.Pic7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic7, "Pic7")
        Me.Pic7.Name = "Pic7"
        Me.Pic7.TabStop = False
        '
        'Pic8
        '
        Me.Pic8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic8, "Pic8")
        Me.Pic8.Name = "Pic8"
        Me.Pic8.TabStop = False
        '
        'Pic9
        '
        Me.Pic9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic9, "Pic9")
        Me.Pic9.Name = "Pic9"
        Me.Pic9.TabStop = False
        '
        'Pic23
        '
        Me.Pic23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic23, "Pic23")
        Me.Pic23.Name = "Pic23"
        Me.Pic23.TabStop = False
        '
        'Pic24
        '
        Me.Pic24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic24, "Pic24")
        Me.Pic24.Name = "Pic24"
        Me.Pic24.TabStop = False
        '
        'Pic25
        '
        Me.Pic25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic25, "Pic25")
        Me.Pic25.Name = "Pic25"
        Me.Pic25.TabStop = False
        '
        'Pic26
        '
        Me.Pic26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic26, "Pic26")
        Me.Pic26.Name = "Pic26"
        Me.Pic26.TabStop = False
        '
        'Pic27
        '
        Me.Pic27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic27, "Pic27")
        Me.Pic27.Name = "Pic27"
        Me.Pic27.TabStop = False
        '
        'Pic28
        '
        Me.Pic28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic28, "Pic28")
        Me.Pic28.Name = "Pic28"
        Me.Pic28.TabStop = False
        '
        'Pic30
        '
        Me.Pic30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic30, "Pic30")
        Me.Pic30.Name = "Pic30"
        Me.Pic30.TabStop = False
        '
        'Pic32
        '
        Me.Pic32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic32, "Pic32")
        Me.Pic32.Name = "Pic32"
        Me.Pic32.TabStop = False
        '
        'Pic51
        '
        Me.Pic51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Pic51, "Pic51")
        Me.Pic51.Name = "Pic51"
        Me.Pic51.TabStop = False
        '
        'Frm_Dangthep
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Pic5)
        Me.Controls.Add(Me.Pic3)
        Me.Controls.Add(Me.Pic4)
        Me.Controls.Add(Me.Pic28)
        Me.Controls.Add(Me.Pic23)
        Me.Controls.Add(Me.Pic27)
        Me.Controls.Add(Me.Pic51)
        Me.Controls.Add(Me.Pic9)
        Me.Controls.Add(Me.Pic26)
        Me.Controls.Add(Me.Pic32)
        Me.Controls.Add(Me.Pic8)
        Me.Controls.Add(Me.Pic30)
        Me.Controls.Add(Me.Pic25)
        Me.Controls.Add(Me.Pic24)
        Me.Controls.Add(Me.Pic7)
        Me.Controls.Add(Me.Pic6)
        Me.Controls.Add(Me.Pic2)
        Me.Controls.Add(Me.Pic1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Dangthep"
        Me.TopMost = True
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic6 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic7 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic8 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic9 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic23 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic24 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic25 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic26 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic27 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic28 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic30 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic32 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic51 As System.Windows.Forms.PictureBox
End Class
