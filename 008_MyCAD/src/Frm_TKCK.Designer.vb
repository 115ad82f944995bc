<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TKCK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TKCK))
        Me.TextLayer = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextH = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Thoat = New System.Windows.Forms.Button
        Me.SapXep = New System.Windows.Forms.Button
        Me.VBTK = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TLBV = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DGTKTCPHU = New System.Windows.Forms.DataGridView
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGTKCK = New System.Windows.Forms.DataGridView
        Me.stt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGTKTCPHU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGTKCK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextLayer
        '
        resources.ApplyResources(Me.TextLayer, "TextLayer")
        Me.TextLayer.Name = "TextLayer"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'TextH
        '
        resources.ApplyResources(Me.TextH, "TextH")
        Me.TextH.Name = "TextH"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Thoat
        '
        Me.Thoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Thoat, "Thoat")
        Me.Thoat.ForeColor = System.Drawing.Color.Blue
        Me.Thoat.Name = "Thoat"
        Me.Thoat.UseVisualStyleBackColor = True
        '
        'SapXep
        '
        resources.ApplyResources(Me.SapXep, "SapXep")
        Me.SapXep.ForeColor = System.Drawing.Color.Blue
        Me.SapXep.Name = "SapXep"
        Me.SapXep.UseVisualStyleBackColor = True
        '
        'VBTK
        '
        Me.VBTK.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.VBTK, "VBTK")
        Me.VBTK.ForeColor = System.Drawing.Color.Blue
        Me.VBTK.Name = "VBTK"
        Me.VBTK.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TLBV
        '
        resources.ApplyResources(Me.TLBV, "TLBV")
        Me.TLBV.ForeColor = System.Drawing.Color.Red
        Me.TLBV.Name = "TLBV"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGTKCK)
        Me.GroupBox1.Controls.Add(Me.DGTKTCPHU)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'DGTKTCPHU
        '
        Me.DGTKTCPHU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGTKTCPHU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column6, Me.Column5})
        resources.ApplyResources(Me.DGTKTCPHU, "DGTKTCPHU")
        Me.DGTKTCPHU.Name = "DGTKTCPHU"
        '
        'Column4
        '
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        '
        'Column6
        '
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        '
        'Column5
        '
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        '
        'DGTKCK
        '
        Me.DGTKCK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGTKCK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.stt, Me.Column1, Me.Column2, Me.Column3})
        resources.ApplyResources(Me.DGTKCK, "DGTKCK")
        Me.DGTKCK.Name = "DGTKCK"
        '
        'stt
        '
        resources.ApplyResources(Me.stt, "stt")
        Me.stt.Name = "stt"
        '
        'Column1
        '
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        '
        'Frm_TKCK
        '
        Me.AcceptButton = Me.VBTK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Thoat
        Me.Controls.Add(Me.TLBV)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextLayer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextH)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Thoat)
        Me.Controls.Add(Me.SapXep)
        Me.Controls.Add(Me.VBTK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TKCK"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGTKTCPHU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGTKCK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextLayer As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextH As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Thoat As System.Windows.Forms.Button
    Friend WithEvents SapXep As System.Windows.Forms.Button
    Friend WithEvents VBTK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TLBV As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGTKCK As System.Windows.Forms.DataGridView
    Friend WithEvents stt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGTKTCPHU As System.Windows.Forms.DataGridView
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
