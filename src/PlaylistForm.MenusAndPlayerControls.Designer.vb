Partial Class PlaylistForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiClrPlst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOpenPlst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSavePlst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsPLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsM3UM3u8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Album As System.Windows.Forms.ColumnHeader
    Friend WithEvents Path As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRev As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbDown As System.Windows.Forms.PictureBox
    Friend WithEvents pbUp As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiAscending As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuthorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlbumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDescending As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuthorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlbumToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiImportFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbdImportFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents InfoUpdater As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pnlTopWinamp As System.Windows.Forms.Panel
    Friend WithEvents pbPlay As System.Windows.Forms.PictureBox
    Friend WithEvents pbStop As System.Windows.Forms.PictureBox
    Friend WithEvents pbPause As System.Windows.Forms.PictureBox
    Friend WithEvents pbFR As System.Windows.Forms.PictureBox
    Friend WithEvents pbFF As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbPosBack As System.Windows.Forms.PictureBox
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents PosUpdater As System.Windows.Forms.Timer
    Friend WithEvents sfdSavePlstPLS As System.Windows.Forms.SaveFileDialog
    Friend WithEvents sfdSavePlstM3U As System.Windows.Forms.SaveFileDialog
End Class
