Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FilesDeletedUpdater As System.Windows.Forms.Timer
    Friend WithEvents FilesRenamedUpdater As System.Windows.Forms.Timer
    Friend WithEvents tsmiAddToPlst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrFFFR As System.Windows.Forms.Timer
    Friend WithEvents pbACC As System.Windows.Forms.PictureBox
    Friend WithEvents lblFFFRJumpLen As System.Windows.Forms.Label
    Friend WithEvents cmsFFFRJumpLen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstbJumpLen As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents JumpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFFFRInterval As System.Windows.Forms.Label
    Friend WithEvents cmsFFFRInterval As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FRFFJumpIntervalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstbInterval As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
End Class
