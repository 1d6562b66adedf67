Partial Class FOknoNumberPDF
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripComboBox1 As ToolStripComboBox
    Friend WithEvents ToolStripMenuItem19 As ToolStripMenuItem
    Friend WithEvents ToolStripComboBox2 As ToolStripComboBox
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents Label4 As Label
    Friend WithEvents MSG0027 As Label
    Friend WithEvents MSG0028 As Label
    Friend WithEvents MSG0029 As Label
    Friend WithEvents MSG0030 As Label
    Friend WithEvents MSG0031 As Label
    Friend WithEvents MSG0032 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents MSGprochitano As Label
End Class
