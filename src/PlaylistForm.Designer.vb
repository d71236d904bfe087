Partial Class PlaylistForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbBottom As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeft As System.Windows.Forms.PictureBox
    Friend WithEvents pbRight As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeftTop As System.Windows.Forms.PictureBox
    Friend WithEvents pbRightTop As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeftBottom As System.Windows.Forms.PictureBox
    Friend WithEvents pbRightBottom As System.Windows.Forms.PictureBox
    Friend WithEvents pbClose As System.Windows.Forms.PictureBox
    Friend WithEvents lvPlst As System.Windows.Forms.ListView
    Friend WithEvents pbAddMedia As System.Windows.Forms.PictureBox
    Friend WithEvents pbRemove As System.Windows.Forms.PictureBox
    Friend WithEvents pbAll As System.Windows.Forms.PictureBox
    Friend WithEvents pbNone As System.Windows.Forms.PictureBox
    Friend WithEvents pbMore As System.Windows.Forms.PictureBox
    Friend WithEvents pbInv As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlToolsBack As System.Windows.Forms.Panel
    Friend WithEvents pnlToolsBackCenter As System.Windows.Forms.Panel
    Friend WithEvents pnlTopTitle As System.Windows.Forms.Panel
    Friend WithEvents tmrVistaStyleUpdater As System.Windows.Forms.Timer
    Friend WithEvents ArtistTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmsAddMedia As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAddInternal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddExternal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdNotListedFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmsFileProperties As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPlay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoveToTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoveToBottom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSelectInDPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsMore As System.Windows.Forms.ContextMenuStrip
End Class
