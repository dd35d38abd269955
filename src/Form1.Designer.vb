Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Zoom6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Edit3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Edit5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Edit8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents File3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents File5ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File6ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
