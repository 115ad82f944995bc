Partial Class Form1
    Inherits System.Windows.Forms.Form


    Friend WithEvents H_te As System.Windows.Forms.TextBox
    Friend WithEvents Story_Te As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents HướngDẫnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Etabs974ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Etabs20132017ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Etabs2018202xToolStripMenuItem As ToolStripMenuItem
End Class
