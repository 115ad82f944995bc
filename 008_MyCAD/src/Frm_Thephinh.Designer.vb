<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Thephinh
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Thephinh))
        Me.But_can = New System.Windows.Forms.Button
        Me.But_OK_TH = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DGTHEPHINH = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÁpDụngChoCácDòngDướiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGTHEPHINH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_can
        '
        Me.But_can.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_can.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.But_can.ForeColor = System.Drawing.Color.Blue
        Me.But_can.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.But_can.Location = New System.Drawing.Point(280, 380)
        Me.But_can.Name = "But_can"
        Me.But_can.Size = New System.Drawing.Size(80, 40)
        Me.But_can.TabIndex = 5
        Me.But_can.Text = "Cancel"
        Me.But_can.UseVisualStyleBackColor = True
        '
        'But_OK_TH
        '
        Me.But_OK_TH.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.But_OK_TH.ForeColor = System.Drawing.Color.Blue
        Me.But_OK_TH.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.But_OK_TH.Location = New System.Drawing.Point(155, 380)
        Me.But_OK_TH.Name = "But_OK_TH"
        Me.But_OK_TH.Size = New System.Drawing.Size(80, 40)
        Me.But_OK_TH.TabIndex = 6
        Me.But_OK_TH.Text = "Update"
        Me.But_OK_TH.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGTHEPHINH)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(525, 371)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'DGTHEPHINH
        '
        Me.DGTHEPHINH.AllowUserToAddRows = False
        Me.DGTHEPHINH.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGTHEPHINH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGTHEPHINH.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column7, Me.Column8, Me.Column9})
        Me.DGTHEPHINH.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGTHEPHINH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGTHEPHINH.Location = New System.Drawing.Point(3, 21)
        Me.DGTHEPHINH.Name = "DGTHEPHINH"
        Me.DGTHEPHINH.RowHeadersVisible = False
        Me.DGTHEPHINH.RowTemplate.Height = 24
        Me.DGTHEPHINH.Size = New System.Drawing.Size(519, 347)
        Me.DGTHEPHINH.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÁpDụngChoCácDòngDướiToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(223, 26)
        '
        'ÁpDụngChoCácDòngDướiToolStripMenuItem
        '
        Me.ÁpDụngChoCácDòngDướiToolStripMenuItem.Name = "ÁpDụngChoCácDòngDướiToolStripMenuItem"
        Me.ÁpDụngChoCácDòngDướiToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ÁpDụngChoCácDòngDướiToolStripMenuItem.Text = "&Áp dụng cho các dòng dưới"
        '
        'Column1
        '
        Me.Column1.FillWeight = 80.0!
        Me.Column1.HeaderText = "S.Hiệu"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.FillWeight = 150.0!
        Me.Column2.HeaderText = "Quy cách"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "C. dài"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.FillWeight = 80.0!
        Me.Column4.HeaderText = "S.lượng"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.FillWeight = 80.0!
        Me.Column5.HeaderText = "S. CK"
        Me.Column5.Name = "Column5"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Handle"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Y"
        Me.Column8.Name = "Column8"
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Shape"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Frm_Thephinh
        '
        Me.AcceptButton = Me.But_OK_TH
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.But_can
        Me.ClientSize = New System.Drawing.Size(549, 434)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.But_can)
        Me.Controls.Add(Me.But_OK_TH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Frm_Thephinh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thống kê thép hình"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGTHEPHINH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents But_can As System.Windows.Forms.Button
    Friend WithEvents But_OK_TH As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGTHEPHINH As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÁpDụngChoCácDòngDướiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
