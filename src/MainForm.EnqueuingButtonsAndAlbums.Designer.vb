Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MsToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MsToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblI As System.Windows.Forms.Label
    Friend WithEvents lblL As System.Windows.Forms.Label
    Friend WithEvents tsmiApplyInterval As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiApplyJumpLen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FoldersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckFolders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckFolders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiManualPlaylistWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoUpdater As System.Windows.Forms.Timer
    Friend WithEvents pbPosition As System.Windows.Forms.PictureBox
    Friend WithEvents pbNextTrack As System.Windows.Forms.PictureBox
    Friend WithEvents pbMan As System.Windows.Forms.PictureBox
    Friend WithEvents pbAuto As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiTrayShowPlstWnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckEverytingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncheckEverythingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvAlbums As System.Windows.Forms.ListView
    Friend WithEvents Album As System.Windows.Forms.ColumnHeader
    Friend WithEvents Artist As System.Windows.Forms.ColumnHeader
    Friend WithEvents tssbAlbums As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ClearAllRestrictionsEnqEverythingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
