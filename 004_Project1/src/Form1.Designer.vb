Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents lsd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents la As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents p1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ra As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pat As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents p2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents p3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents a1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents a2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents eval As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sft As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FEE As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents xit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
