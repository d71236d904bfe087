Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiPlstRestrUncheckColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckRatings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckRatings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckArtists As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckArtists As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckAlbums As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckAlbums As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckGenres As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckGenres As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOpenMenuPlayWinamp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteMenuDeletePerm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbSearchIcon As System.Windows.Forms.PictureBox
    Friend WithEvents tsmiOpenMenuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteMenuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents ResetPanelsWidthsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTrayQuickTut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiTrayShowLyrics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YearsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrCheckYears As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckYears As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIconMouseHover As System.Windows.Forms.Timer
    Friend WithEvents tsmiTrayRandom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTrayRepeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiTrayRepeatDisabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTrayRepeatAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTrayRepeatTrack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteMenuDeleteWhere As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteMenuDeleteButWhere As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsArtistIs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsAlbumIs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsGenreIs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsYearIs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents pbSelectMore As System.Windows.Forms.PictureBox
    Friend WithEvents cmsSelect As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiSelectWhere As System.Windows.Forms.ToolStripMenuItem
End Class
