<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Suathephinh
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Suathephinh))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DCY = New System.Windows.Forms.Label
        Me.DCX = New System.Windows.Forms.Label
        Me.TLX = New System.Windows.Forms.Label
        Me.TLY = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Kthep = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SCK = New System.Windows.Forms.TextBox
        Me.SH = New System.Windows.Forms.TextBox
        Me.L = New System.Windows.Forms.TextBox
        Me.QC = New System.Windows.Forms.TextBox
        Me.SL = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.DCY)
        Me.GroupBox1.Controls.Add(Me.DCX)
        Me.GroupBox1.Controls.Add(Me.TLX)
        Me.GroupBox1.Controls.Add(Me.TLY)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'DCY
        '
        resources.ApplyResources(Me.DCY, "DCY")
        Me.DCY.ForeColor = System.Drawing.Color.Red
        Me.DCY.Name = "DCY"
        '
        'DCX
        '
        resources.ApplyResources(Me.DCX, "DCX")
        Me.DCX.ForeColor = System.Drawing.Color.Red
        Me.DCX.Name = "DCX"
        '
        'TLX
        '
        resources.ApplyResources(Me.TLX, "TLX")
        Me.TLX.ForeColor = System.Drawing.Color.Red
        Me.TLX.Name = "TLX"
        '
        'TLY
        '
        resources.ApplyResources(Me.TLY, "TLY")
        Me.TLY.ForeColor = System.Drawing.Color.Red
        Me.TLY.Name = "TLY"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Kthep)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.SCK)
        Me.GroupBox2.Controls.Add(Me.SH)
        Me.GroupBox2.Controls.Add(Me.L)
        Me.GroupBox2.Controls.Add(Me.QC)
        Me.GroupBox2.Controls.Add(Me.SL)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Kthep
        '
        resources.ApplyResources(Me.Kthep, "Kthep")
        Me.Kthep.ForeColor = System.Drawing.Color.Red
        Me.Kthep.Name = "Kthep"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'SCK
        '
        Me.SCK.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.SCK, "SCK")
        Me.SCK.Name = "SCK"
        '
        'SH
        '
        Me.SH.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.SH, "SH")
        Me.SH.Name = "SH"
        '
        'L
        '
        Me.L.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.L, "L")
        Me.L.Name = "L"
        '
        'QC
        '
        Me.QC.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.QC, "QC")
        Me.QC.Name = "QC"
        '
        'SL
        '
        Me.SL.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.SL, "SL")
        Me.SL.Name = "SL"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frm_TKTmodifilethephinh
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TKTmodifilethephinh"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DCY As System.Windows.Forms.Label
    Friend WithEvents DCX As System.Windows.Forms.Label
    Friend WithEvents TLX As System.Windows.Forms.Label
    Friend WithEvents TLY As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Kthep As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SCK As System.Windows.Forms.TextBox
    Friend WithEvents SH As System.Windows.Forms.TextBox
    Friend WithEvents SL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents QC As System.Windows.Forms.TextBox
    Friend WithEvents L As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
