<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AddZamil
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Te_CK = New System.Windows.Forms.TextBox
        Me.Dạng = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.La_beday = New System.Windows.Forms.Label
        Me.Te_beday = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tên cấu kiện"
        '
        'Te_CK
        '
        Me.Te_CK.Location = New System.Drawing.Point(128, 16)
        Me.Te_CK.Name = "Te_CK"
        Me.Te_CK.Size = New System.Drawing.Size(100, 23)
        Me.Te_CK.TabIndex = 1
        '
        'Dạng
        '
        Me.Dạng.AutoSize = True
        Me.Dạng.Location = New System.Drawing.Point(12, 57)
        Me.Dạng.Name = "Dạng"
        Me.Dạng.Size = New System.Drawing.Size(90, 17)
        Me.Dạng.TabIndex = 0
        Me.Dạng.Text = "Dạng............"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Bản cánh", "Bản bụng"})
        Me.ComboBox1.Location = New System.Drawing.Point(128, 57)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 24)
        Me.ComboBox1.TabIndex = 2
        '
        'La_beday
        '
        Me.La_beday.AutoSize = True
        Me.La_beday.Location = New System.Drawing.Point(12, 101)
        Me.La_beday.Name = "La_beday"
        Me.La_beday.Size = New System.Drawing.Size(94, 17)
        Me.La_beday.TabIndex = 3
        Me.La_beday.Text = "Bề rộng (mm)"
        '
        'Te_beday
        '
        Me.Te_beday.Location = New System.Drawing.Point(128, 98)
        Me.Te_beday.Name = "Te_beday"
        Me.Te_beday.Size = New System.Drawing.Size(100, 23)
        Me.Te_beday.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(30, 148)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 46)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Gắn thuộc tính"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(132, 148)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 46)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Hủy"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frm_AddZamil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 213)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.La_beday)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Te_beday)
        Me.Controls.Add(Me.Te_CK)
        Me.Controls.Add(Me.Dạng)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Frm_AddZamil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zamil Steel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Te_CK As System.Windows.Forms.TextBox
    Friend WithEvents Dạng As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents La_beday As System.Windows.Forms.Label
    Friend WithEvents Te_beday As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
