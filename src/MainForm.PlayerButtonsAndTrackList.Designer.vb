Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiTrayPlayPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTrayStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pbFR As System.Windows.Forms.PictureBox
    Friend WithEvents pbPlay As System.Windows.Forms.PictureBox
    Friend WithEvents pbPause As System.Windows.Forms.PictureBox
    Friend WithEvents pbStop As System.Windows.Forms.PictureBox
    Friend WithEvents pbFF As System.Windows.Forms.PictureBox
    Friend WithEvents tsmiShowFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeletePermanently As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbVolume As System.Windows.Forms.ProgressBar
    Friend WithEvents tsmiNewList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTrayNextTrack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByExtension As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdPathToWinamp As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents tsmiRunQuickTutorial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblKHZ As System.Windows.Forms.Label
    Friend WithEvents lblKBPS As System.Windows.Forms.Label
    Friend WithEvents tsmiRunConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaStyleUpdater As System.Windows.Forms.Timer
    Friend WithEvents btnRandom As System.Windows.Forms.PictureBox
    Friend WithEvents btnRepeat As System.Windows.Forms.PictureBox
    Friend WithEvents rtbPlstByGroups As System.Windows.Forms.Label
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Files As System.Windows.Forms.ListView
    Friend WithEvents FileID As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileAlbum As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileGenre As System.Windows.Forms.ColumnHeader
    Friend WithEvents Extension As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlBottomPanel As System.Windows.Forms.Panel
    Friend WithEvents lblResetColor As System.Windows.Forms.Label
End Class
