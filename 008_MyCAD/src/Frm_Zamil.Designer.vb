<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Zamil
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
        Me.T_TENKHUNG = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.T_NHIPKHUNG = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.T_DINHCOT = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.T_DINHMAI = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TD_CHANCOT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TD_DINHCOT = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TD_GIUAKEO = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TD_DINHKEO = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BM_CHANCOT = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BM_DINHCOT = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BM_GIUAKEO = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BM_DINHKEO = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'T_TENKHUNG
        '
        Me.T_TENKHUNG.Location = New System.Drawing.Point(141, 28)
        Me.T_TENKHUNG.Name = "T_TENKHUNG"
        Me.T_TENKHUNG.Size = New System.Drawing.Size(74, 23)
        Me.T_TENKHUNG.TabIndex = 0
        Me.T_TENKHUNG.Text = "K1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tên khung"
        '
        'T_NHIPKHUNG
        '
        Me.T_NHIPKHUNG.Location = New System.Drawing.Point(141, 57)
        Me.T_NHIPKHUNG.Name = "T_NHIPKHUNG"
        Me.T_NHIPKHUNG.Size = New System.Drawing.Size(74, 23)
        Me.T_NHIPKHUNG.TabIndex = 0
        Me.T_NHIPKHUNG.Text = "25000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nhịp khung"
        '
        'T_DINHCOT
        '
        Me.T_DINHCOT.Location = New System.Drawing.Point(141, 86)
        Me.T_DINHCOT.Name = "T_DINHCOT"
        Me.T_DINHCOT.Size = New System.Drawing.Size(74, 23)
        Me.T_DINHCOT.TabIndex = 0
        Me.T_DINHCOT.Text = "8000"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Chiều cao đỉnh cột"
        '
        'T_DINHMAI
        '
        Me.T_DINHMAI.Location = New System.Drawing.Point(141, 115)
        Me.T_DINHMAI.Name = "T_DINHMAI"
        Me.T_DINHMAI.Size = New System.Drawing.Size(74, 23)
        Me.T_DINHMAI.TabIndex = 0
        Me.T_DINHMAI.Text = "15000"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Chiều cao đỉnh mái"
        '
        'TD_CHANCOT
        '
        Me.TD_CHANCOT.Location = New System.Drawing.Point(141, 173)
        Me.TD_CHANCOT.Name = "TD_CHANCOT"
        Me.TD_CHANCOT.Size = New System.Drawing.Size(116, 23)
        Me.TD_CHANCOT.TabIndex = 0
        Me.TD_CHANCOT.Text = "H-300x250x8x10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Tiết diện chân cột"
        '
        'TD_DINHCOT
        '
        Me.TD_DINHCOT.Location = New System.Drawing.Point(141, 202)
        Me.TD_DINHCOT.Name = "TD_DINHCOT"
        Me.TD_DINHCOT.Size = New System.Drawing.Size(116, 23)
        Me.TD_DINHCOT.TabIndex = 0
        Me.TD_DINHCOT.Text = "H-600x250x8x10"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 205)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Tiết diện đỉnh cột"
        '
        'TD_GIUAKEO
        '
        Me.TD_GIUAKEO.Location = New System.Drawing.Point(141, 244)
        Me.TD_GIUAKEO.Name = "TD_GIUAKEO"
        Me.TD_GIUAKEO.Size = New System.Drawing.Size(116, 23)
        Me.TD_GIUAKEO.TabIndex = 0
        Me.TD_GIUAKEO.Text = "H-350x250x8x10"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 17)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tiết diện giữa kèo"
        '
        'TD_DINHKEO
        '
        Me.TD_DINHKEO.Location = New System.Drawing.Point(141, 273)
        Me.TD_DINHKEO.Name = "TD_DINHKEO"
        Me.TD_DINHKEO.Size = New System.Drawing.Size(116, 23)
        Me.TD_DINHKEO.TabIndex = 0
        Me.TD_DINHKEO.Text = "H-600x250x8x10"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 276)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Tiết diện đỉnh kèo"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(422, 28)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(62, 23)
        Me.TextBox9.TabIndex = 0
        Me.TextBox9.Text = "1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(293, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Số lần ngắt nhịp"
        '
        'BM_CHANCOT
        '
        Me.BM_CHANCOT.Location = New System.Drawing.Point(462, 173)
        Me.BM_CHANCOT.Name = "BM_CHANCOT"
        Me.BM_CHANCOT.Size = New System.Drawing.Size(116, 23)
        Me.BM_CHANCOT.TabIndex = 0
        Me.BM_CHANCOT.Text = "CN-300x250x20"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(333, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 17)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Bản mã chân cột"
        '
        'BM_DINHCOT
        '
        Me.BM_DINHCOT.Location = New System.Drawing.Point(462, 202)
        Me.BM_DINHCOT.Name = "BM_DINHCOT"
        Me.BM_DINHCOT.Size = New System.Drawing.Size(116, 23)
        Me.BM_DINHCOT.TabIndex = 0
        Me.BM_DINHCOT.Text = "CN-800x250x20"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(333, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 17)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Bản mã đỉnh cột"
        '
        'BM_GIUAKEO
        '
        Me.BM_GIUAKEO.Location = New System.Drawing.Point(462, 244)
        Me.BM_GIUAKEO.Name = "BM_GIUAKEO"
        Me.BM_GIUAKEO.Size = New System.Drawing.Size(116, 23)
        Me.BM_GIUAKEO.TabIndex = 0
        Me.BM_GIUAKEO.Text = "CN-450x250x20"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(333, 247)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 17)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Bản mã đỉnh cột"
        '
        'BM_DINHKEO
        '
        Me.BM_DINHKEO.Location = New System.Drawing.Point(462, 273)
        Me.BM_DINHKEO.Name = "BM_DINHKEO"
        Me.BM_DINHKEO.Size = New System.Drawing.Size(116, 23)
        Me.BM_DINHKEO.TabIndex = 0
        Me.BM_DINHKEO.Text = "CN-800x250x20"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(333, 276)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 17)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Bản mã đỉnh kèo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(186, 417)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 40)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frm_Zamil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 500)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TD_DINHKEO)
        Me.Controls.Add(Me.BM_DINHKEO)
        Me.Controls.Add(Me.BM_GIUAKEO)
        Me.Controls.Add(Me.TD_GIUAKEO)
        Me.Controls.Add(Me.BM_DINHCOT)
        Me.Controls.Add(Me.TD_DINHCOT)
        Me.Controls.Add(Me.BM_CHANCOT)
        Me.Controls.Add(Me.TD_CHANCOT)
        Me.Controls.Add(Me.T_DINHMAI)
        Me.Controls.Add(Me.T_DINHCOT)
        Me.Controls.Add(Me.T_NHIPKHUNG)
        Me.Controls.Add(Me.T_TENKHUNG)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Frm_Zamil"
        Me.Text = "Frm_Zamil"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents T_TENKHUNG As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents T_NHIPKHUNG As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents T_DINHCOT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_DINHMAI As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TD_CHANCOT As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TD_DINHCOT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TD_GIUAKEO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TD_DINHKEO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BM_CHANCOT As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BM_DINHCOT As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BM_GIUAKEO As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BM_DINHKEO As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
