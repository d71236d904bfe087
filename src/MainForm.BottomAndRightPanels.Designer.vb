Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbDelete As System.Windows.Forms.PictureBox
    Friend WithEvents pbOpenFile As System.Windows.Forms.PictureBox
    Friend WithEvents pbOpenWith As System.Windows.Forms.PictureBox
    Friend WithEvents pbDeleteAllBut As System.Windows.Forms.PictureBox
    Friend WithEvents cmsDelete As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiDeleteMenuDeleteButSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsOpenWith As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiOpenMenuOpenWith As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbID3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbFilesTab As System.Windows.Forms.PictureBox
    Friend WithEvents BottomCenterPanel As System.Windows.Forms.Panel
    Friend WithEvents pbBalance As System.Windows.Forms.PictureBox
    Friend WithEvents FileRating As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlRightPanel As System.Windows.Forms.Panel
    Friend WithEvents rtbInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents pbSelectTab As System.Windows.Forms.PictureBox
    Friend WithEvents pbSelectAll As System.Windows.Forms.PictureBox
    Friend WithEvents pbSelectNone As System.Windows.Forms.PictureBox
    Friend WithEvents pbSelectInvert As System.Windows.Forms.PictureBox
    Friend WithEvents pbGroupsTab As System.Windows.Forms.PictureBox
    Friend WithEvents pbGroupNew As System.Windows.Forms.PictureBox
    Friend WithEvents pbGroupChange As System.Windows.Forms.PictureBox
    Friend WithEvents pbColorsTab As System.Windows.Forms.PictureBox
    Friend WithEvents pbColors As System.Windows.Forms.PictureBox
    Friend WithEvents pbEditTab As System.Windows.Forms.PictureBox
    Friend WithEvents rtbPlstByColors As System.Windows.Forms.RichTextBox
    Friend WithEvents TreeViewImageList As System.Windows.Forms.ImageList
    Friend WithEvents pbRightPanelIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblAlbum As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblGenre As System.Windows.Forms.Label
    Friend WithEvents lblArtist As System.Windows.Forms.Label
    Friend WithEvents lblHelpHeader As System.Windows.Forms.Label
    Friend WithEvents lvPlstRestrictions As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblListName As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
End Class
