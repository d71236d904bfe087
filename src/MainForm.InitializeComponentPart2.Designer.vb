Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'È possibile modificarla utilizzando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        ' 
        'lvGroups
        ' 
        Me.lvGroups.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvGroups.HideSelection = False
        Me.lvGroups.LabelWrap = False
        Me.lvGroups.Location = New System.Drawing.Point(0, 0)
        Me.lvGroups.Name = "lvGroups"
        Me.lvGroups.ShowGroups = False
        Me.lvGroups.ShowItemToolTips = True
        Me.lvGroups.Size = New System.Drawing.Size(658, 506)
        Me.lvGroups.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvGroups.TabIndex = 8
        Me.lvGroups.UseCompatibleStateImageBehavior = False
        Me.lvGroups.View = System.Windows.Forms.View.Details
        ' 
        'ColumnHeader16
        ' 
        Me.ColumnHeader16.Text = "Group Name"
        Me.ColumnHeader16.Width = 200
        ' 
        'ColumnHeader17
        ' 
        Me.ColumnHeader17.Text = "Files Count"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 100
        ' 
        'pnlRightPanel
        ' 
        Me.pnlRightPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlRightPanel.Controls.Add(Me.lblHelpHeader)
        Me.pnlRightPanel.Controls.Add(Me.lblGroups)
        Me.pnlRightPanel.Controls.Add(Me.lblPlayedTimes)
        Me.pnlRightPanel.Controls.Add(Me.pbRightPanelOptions)
        Me.pnlRightPanel.Controls.Add(Me.lblArtist)
        Me.pnlRightPanel.Controls.Add(Me.lblYear)
        Me.pnlRightPanel.Controls.Add(Me.lblGenre)
        Me.pnlRightPanel.Controls.Add(Me.lblAlbum)
        Me.pnlRightPanel.Controls.Add(Me.lblTitle)
        Me.pnlRightPanel.Controls.Add(Me.pbRightPanelIcon)
        Me.pnlRightPanel.Controls.Add(Me.rtbInfo)
        Me.pnlRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRightPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlRightPanel.Name = "pnlRightPanel"
        Me.pnlRightPanel.Size = New System.Drawing.Size(108, 506)
        Me.pnlRightPanel.TabIndex = 0
        ' 
        'lblHelpHeader
        ' 
        Me.lblHelpHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHelpHeader.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblHelpHeader.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHelpHeader.ForeColor = System.Drawing.Color.SlateGray
        Me.lblHelpHeader.Location = New System.Drawing.Point(0, 87)
        Me.lblHelpHeader.Name = "lblHelpHeader"
        Me.lblHelpHeader.Size = New System.Drawing.Size(108, 419)
        Me.lblHelpHeader.TabIndex = 8
        Me.lblHelpHeader.Text = lblHelpHeaderText
        Me.lblHelpHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        'lblGroups
        ' 
        Me.lblGroups.BackColor = System.Drawing.Color.Transparent
        Me.lblGroups.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGroups.ForeColor = System.Drawing.Color.SlateGray
        Me.lblGroups.Location = New System.Drawing.Point(0, 191)
        Me.lblGroups.Name = "lblGroups"
        Me.lblGroups.Size = New System.Drawing.Size(133, 16)
        Me.lblGroups.TabIndex = 11
        ' 
        'lblPlayedTimes
        ' 
        Me.lblPlayedTimes.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayedTimes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPlayedTimes.ForeColor = System.Drawing.Color.SlateGray
        Me.lblPlayedTimes.Location = New System.Drawing.Point(0, 175)
        Me.lblPlayedTimes.Name = "lblPlayedTimes"
        Me.lblPlayedTimes.Size = New System.Drawing.Size(133, 16)
        Me.lblPlayedTimes.TabIndex = 10
        ' 
        'pbRightPanelOptions
        ' 
        Me.pbRightPanelOptions.BackColor = System.Drawing.Color.Transparent
        Me.pbRightPanelOptions.Location = New System.Drawing.Point(0, 0)
        Me.pbRightPanelOptions.Name = "pbRightPanelOptions"
        Me.pbRightPanelOptions.Size = New System.Drawing.Size(20, 20)
        Me.pbRightPanelOptions.TabIndex = 9
        Me.pbRightPanelOptions.TabStop = False
        ' 
        'lblArtist
        ' 
        Me.lblArtist.BackColor = System.Drawing.Color.Transparent
        Me.lblArtist.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblArtist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblArtist.Location = New System.Drawing.Point(0, 103)
        Me.lblArtist.Name = "lblArtist"
        Me.lblArtist.Size = New System.Drawing.Size(133, 16)
        Me.lblArtist.TabIndex = 7
        Me.lblArtist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblYear
        ' 
        Me.lblYear.BackColor = System.Drawing.Color.Transparent
        Me.lblYear.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblYear.Location = New System.Drawing.Point(0, 159)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(133, 16)
        Me.lblYear.TabIndex = 6
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblGenre
        ' 
        Me.lblGenre.BackColor = System.Drawing.Color.Transparent
        Me.lblGenre.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGenre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblGenre.Location = New System.Drawing.Point(0, 143)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.Size = New System.Drawing.Size(133, 16)
        Me.lblGenre.TabIndex = 4
        Me.lblGenre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblAlbum
        ' 
        Me.lblAlbum.BackColor = System.Drawing.Color.Transparent
        Me.lblAlbum.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblAlbum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblAlbum.Location = New System.Drawing.Point(0, 127)
        Me.lblAlbum.Name = "lblAlbum"
        Me.lblAlbum.Size = New System.Drawing.Size(133, 16)
        Me.lblAlbum.TabIndex = 3
        Me.lblAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblTitle
        ' 
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(0, 87)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(133, 16)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'pbRightPanelIcon
        ' 
        Me.pbRightPanelIcon.BackColor = System.Drawing.Color.Transparent
        Me.pbRightPanelIcon.Location = New System.Drawing.Point(23, 5)
        Me.pbRightPanelIcon.Name = "pbRightPanelIcon"
        Me.pbRightPanelIcon.Size = New System.Drawing.Size(100, 80)
        Me.pbRightPanelIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbRightPanelIcon.TabIndex = 1
        Me.pbRightPanelIcon.TabStop = False
        ' 
        'rtbInfo
        ' 
        Me.rtbInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.rtbInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbInfo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtbInfo.ForeColor = System.Drawing.Color.SlateGray
        Me.rtbInfo.Location = New System.Drawing.Point(0, 210)
        Me.rtbInfo.Name = "rtbInfo"
        Me.rtbInfo.ReadOnly = True
        Me.rtbInfo.Size = New System.Drawing.Size(133, 296)
        Me.rtbInfo.TabIndex = 0
        Me.rtbInfo.Text = ""
        ' 
        'cmsDelete
        ' 
        Me.cmsDelete.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDeleteMenuDelete, Me.tsmiDeleteMenuDeleteButSel, Me.ToolStripSeparator15, Me.tsmiDeleteMenuDeletePerm, Me.ToolStripSeparator16, Me.tsmiDeleteMenuDeleteWhere, Me.tsmiDeleteMenuDeleteButWhere})
        Me.cmsDelete.Name = "cmsDelete"
        Me.cmsDelete.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsDelete.Size = New System.Drawing.Size(281, 126)
        ' 
        'tsmiDeleteMenuDelete
        ' 
        Me.tsmiDeleteMenuDelete.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiDeleteMenuDelete.Name = "tsmiDeleteMenuDelete"
        Me.tsmiDeleteMenuDelete.Size = New System.Drawing.Size(280, 22)
        Me.tsmiDeleteMenuDelete.Text = "Delete From List"
        ' 
        'tsmiDeleteMenuDeleteButSel
        ' 
        Me.tsmiDeleteMenuDeleteButSel.Name = "tsmiDeleteMenuDeleteButSel"
        Me.tsmiDeleteMenuDeleteButSel.Size = New System.Drawing.Size(280, 22)
        Me.tsmiDeleteMenuDeleteButSel.Text = "Delete From List All But Selected"
        ' 
        'ToolStripSeparator15
        ' 
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(277, 6)
        ' 
        'tsmiDeleteMenuDeletePerm
        ' 
        Me.tsmiDeleteMenuDeletePerm.ForeColor = System.Drawing.Color.Red
        Me.tsmiDeleteMenuDeletePerm.Name = "tsmiDeleteMenuDeletePerm"
        Me.tsmiDeleteMenuDeletePerm.Size = New System.Drawing.Size(280, 22)
        Me.tsmiDeleteMenuDeletePerm.Text = "Delete Permanently"
        ' 
        'ToolStripSeparator16
        ' 
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(277, 6)
        ' 
        'tsmiDeleteMenuDeleteWhere
        ' 
        Me.tsmiDeleteMenuDeleteWhere.Name = "tsmiDeleteMenuDeleteWhere"
        Me.tsmiDeleteMenuDeleteWhere.Size = New System.Drawing.Size(280, 22)
        Me.tsmiDeleteMenuDeleteWhere.Text = "Delete From List, Where..."
        ' 
        'tsmiDeleteMenuDeleteButWhere
        ' 
        Me.tsmiDeleteMenuDeleteButWhere.Name = "tsmiDeleteMenuDeleteButWhere"
        Me.tsmiDeleteMenuDeleteButWhere.Size = New System.Drawing.Size(280, 22)
        Me.tsmiDeleteMenuDeleteButWhere.Text = "Delete From List All But These, Where..."
        ' 
        'cmsArtistIs
        ' 
        Me.cmsArtistIs.Name = "cmsArtistIs"
        Me.cmsArtistIs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsArtistIs.Size = New System.Drawing.Size(61, 4)
        ' 
        'cmsAlbumIs
        ' 
        Me.cmsAlbumIs.Name = "cmsAlbumIs"
        Me.cmsAlbumIs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsAlbumIs.Size = New System.Drawing.Size(61, 4)
        ' 
        'cmsGenreIs
        ' 
        Me.cmsGenreIs.Name = "cmsGenreIs"
        Me.cmsGenreIs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsGenreIs.Size = New System.Drawing.Size(61, 4)
        ' 
        'cmsYearIs
        ' 
        Me.cmsYearIs.Name = "cmsYearIs"
        Me.cmsYearIs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsYearIs.Size = New System.Drawing.Size(61, 4)
        ' 
        'cmsOpenWith
        ' 
        Me.cmsOpenWith.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenMenuOpen, Me.tsmiOpenMenuPlayWinamp, Me.tsmiOpenMenuOpenWith})
        Me.cmsOpenWith.Name = "cmsOpenWith"
        Me.cmsOpenWith.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsOpenWith.Size = New System.Drawing.Size(171, 70)
        ' 
        'tsmiOpenMenuOpen
        ' 
        Me.tsmiOpenMenuOpen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiOpenMenuOpen.Name = "tsmiOpenMenuOpen"
        Me.tsmiOpenMenuOpen.Size = New System.Drawing.Size(170, 22)
        Me.tsmiOpenMenuOpen.Text = "Open"
        ' 
        'tsmiOpenMenuPlayWinamp
        ' 
        Me.tsmiOpenMenuPlayWinamp.Name = "tsmiOpenMenuPlayWinamp"
        Me.tsmiOpenMenuPlayWinamp.Size = New System.Drawing.Size(170, 22)
        Me.tsmiOpenMenuPlayWinamp.Text = "Play with Winamp"
        ' 
        'tsmiOpenMenuOpenWith
        ' 
        Me.tsmiOpenMenuOpenWith.Name = "tsmiOpenMenuOpenWith"
        Me.tsmiOpenMenuOpenWith.Size = New System.Drawing.Size(170, 22)
        Me.tsmiOpenMenuOpenWith.Text = "Open with..."
        ' 
        'WinampPanel
        ' 
        Me.WinampPanel.BackColor = System.Drawing.SystemColors.Control
        Me.WinampPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.WinampPanel.Controls.Add(Me.pbMan)
        Me.WinampPanel.Controls.Add(Me.pbAuto)
        Me.WinampPanel.Controls.Add(Me.pbNextTrack)
        Me.WinampPanel.Controls.Add(Me.pbPosition)
        Me.WinampPanel.Controls.Add(Me.pbVolume)
        Me.WinampPanel.Controls.Add(Me.lblFFFRInterval)
        Me.WinampPanel.Controls.Add(Me.lblFFFRJumpLen)
        Me.WinampPanel.Controls.Add(Me.lblI)
        Me.WinampPanel.Controls.Add(Me.lblL)
        Me.WinampPanel.Controls.Add(Me.pbACC)
        Me.WinampPanel.Controls.Add(Me.pbSearchIcon)
        Me.WinampPanel.Controls.Add(Me.lblColorsTop)
        Me.WinampPanel.Controls.Add(Me.lblGroupsTop)
        Me.WinampPanel.Controls.Add(Me.lblListName)
        Me.WinampPanel.Controls.Add(Me.Label6)
        Me.WinampPanel.Controls.Add(Me.lblKHZ)
        Me.WinampPanel.Controls.Add(Me.Label4)
        Me.WinampPanel.Controls.Add(Me.tbSearch)
        Me.WinampPanel.Controls.Add(Me.pbBalance)
        Me.WinampPanel.Controls.Add(Me.lblSearch)
        Me.WinampPanel.Controls.Add(Me.rtbPlstByGroups)
        Me.WinampPanel.Controls.Add(Me.btnRandom)
        Me.WinampPanel.Controls.Add(Me.btnRepeat)
        Me.WinampPanel.Controls.Add(Me.lblKBPS)
        Me.WinampPanel.Controls.Add(Me.Label2)
        Me.WinampPanel.Controls.Add(Me.pbFF)
        Me.WinampPanel.Controls.Add(Me.pbStop)
        Me.WinampPanel.Controls.Add(Me.pbPause)
        Me.WinampPanel.Controls.Add(Me.pbPlay)
        Me.WinampPanel.Controls.Add(Me.pbFR)
        Me.WinampPanel.Controls.Add(Me.btnAllColors)
        Me.WinampPanel.Controls.Add(Me.btnAllGroups)
        Me.WinampPanel.Controls.Add(Me.pbEnqueuingPaused)
        Me.WinampPanel.Controls.Add(Me.btnPlstByGroup)
        Me.WinampPanel.Controls.Add(Me.btnPlstByCol)
        Me.WinampPanel.Controls.Add(Me.lblPlstSelectionBy)
        Me.WinampPanel.Controls.Add(Me.lblTrackPos)
        Me.WinampPanel.Controls.Add(Me.lblRandom)
        Me.WinampPanel.Controls.Add(Me.lblRepeat)
        Me.WinampPanel.Controls.Add(Me.lblTime)
        Me.WinampPanel.Controls.Add(Me.lblRemaining)
        Me.WinampPanel.Controls.Add(Me.lblTotal)
        Me.WinampPanel.Controls.Add(Me.lblStatus)
        Me.WinampPanel.Controls.Add(Me.WinAMPStatus)
        Me.WinampPanel.Controls.Add(Me.lblVolume)
        Me.WinampPanel.Controls.Add(Me.rtbPlstByColors)
        Me.WinampPanel.Controls.Add(Me.lblBalance)
        Me.WinampPanel.Controls.Add(Me.Label1)
        Me.WinampPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.WinampPanel.Location = New System.Drawing.Point(0, 27)
        Me.WinampPanel.Name = "WinampPanel"
        Me.WinampPanel.Size = New System.Drawing.Size(925, 80)
        Me.WinampPanel.TabIndex = 6
        ' 
        'pbMan
        ' 
        Me.pbMan.BackColor = System.Drawing.Color.Transparent
        Me.pbMan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbMan.Location = New System.Drawing.Point(853, 3)
        Me.pbMan.Name = "pbMan"
        Me.pbMan.Size = New System.Drawing.Size(69, 24)
        Me.pbMan.TabIndex = 74
        Me.pbMan.TabStop = False
        ' 
        'pbAuto
        ' 
        Me.pbAuto.BackColor = System.Drawing.Color.Transparent
        Me.pbAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbAuto.Location = New System.Drawing.Point(785, 3)
        Me.pbAuto.Name = "pbAuto"
        Me.pbAuto.Size = New System.Drawing.Size(62, 24)
        Me.pbAuto.TabIndex = 73
        Me.pbAuto.TabStop = False
        ' 
        'pbNextTrack
        ' 
        Me.pbNextTrack.BackColor = System.Drawing.Color.Transparent
        Me.pbNextTrack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbNextTrack.Location = New System.Drawing.Point(785, 27)
        Me.pbNextTrack.Name = "pbNextTrack"
        Me.pbNextTrack.Size = New System.Drawing.Size(102, 24)
        Me.pbNextTrack.TabIndex = 72
        Me.pbNextTrack.TabStop = False
        ' 
        'pbPosition
        ' 
        Me.pbPosition.BackColor = System.Drawing.Color.Transparent
        Me.pbPosition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPosition.Location = New System.Drawing.Point(145, 25)
        Me.pbPosition.Name = "pbPosition"
        Me.pbPosition.Size = New System.Drawing.Size(278, 17)
        Me.pbPosition.TabIndex = 71
        Me.pbPosition.TabStop = False
        ' 
        'pbVolume
        ' 
        Me.pbVolume.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbVolume.Location = New System.Drawing.Point(429, 52)
        Me.pbVolume.Maximum = 255
        Me.pbVolume.Name = "pbVolume"
        Me.pbVolume.Size = New System.Drawing.Size(129, 17)
        Me.pbVolume.Step = 1
        Me.pbVolume.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbVolume.TabIndex = 48
        Me.pbVolume.Value = 127
        ' 
        'lblFFFRInterval
        ' 
        Me.lblFFFRInterval.BackColor = System.Drawing.Color.Transparent
        Me.lblFFFRInterval.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFFFRInterval.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFFFRInterval.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblFFFRInterval.Location = New System.Drawing.Point(380, 63)
        Me.lblFFFRInterval.Name = "lblFFFRInterval"
        Me.lblFFFRInterval.Size = New System.Drawing.Size(46, 12)
        Me.lblFFFRInterval.TabIndex = 68
        Me.lblFFFRInterval.Text = "500ms"
        Me.lblFFFRInterval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblFFFRJumpLen
        ' 
        Me.lblFFFRJumpLen.BackColor = System.Drawing.Color.Transparent
        Me.lblFFFRJumpLen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFFFRJumpLen.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFFFRJumpLen.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblFFFRJumpLen.Location = New System.Drawing.Point(378, 46)
        Me.lblFFFRJumpLen.Name = "lblFFFRJumpLen"
        Me.lblFFFRJumpLen.Size = New System.Drawing.Size(48, 12)
        Me.lblFFFRJumpLen.TabIndex = 67
        Me.lblFFFRJumpLen.Text = "5s"
        Me.lblFFFRJumpLen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblI
        ' 
        Me.lblI.AutoSize = True
        Me.lblI.BackColor = System.Drawing.Color.Transparent
        Me.lblI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblI.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblI.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblI.Location = New System.Drawing.Point(369, 63)
        Me.lblI.Name = "lblI"
        Me.lblI.Size = New System.Drawing.Size(10, 12)
        Me.lblI.TabIndex = 70
        Me.lblI.Text = "I"
        Me.lblI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblL
        ' 
        Me.lblL.AutoSize = True
        Me.lblL.BackColor = System.Drawing.Color.Transparent
        Me.lblL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblL.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblL.Location = New System.Drawing.Point(369, 46)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(11, 12)
        Me.lblL.TabIndex = 69
        Me.lblL.Text = "L"
        Me.lblL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'pbACC
        ' 
        Me.pbACC.BackColor = System.Drawing.Color.Transparent
        Me.pbACC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbACC.Location = New System.Drawing.Point(151, 53)
        Me.pbACC.Name = "pbACC"
        Me.pbACC.Size = New System.Drawing.Size(30, 17)
        Me.pbACC.TabIndex = 66
        Me.pbACC.TabStop = False
        ' 
        'pbSearchIcon
        ' 
        Me.pbSearchIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pbSearchIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbSearchIcon.Location = New System.Drawing.Point(900, 57)
        Me.pbSearchIcon.Name = "pbSearchIcon"
        Me.pbSearchIcon.Size = New System.Drawing.Size(15, 15)
        Me.pbSearchIcon.TabIndex = 64
        Me.pbSearchIcon.TabStop = False
        ' 
        'lblColorsTop
        ' 
        Me.lblColorsTop.AutoSize = True
        Me.lblColorsTop.BackColor = System.Drawing.Color.Transparent
        Me.lblColorsTop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblColorsTop.ForeColor = System.Drawing.Color.Lime
        Me.lblColorsTop.Location = New System.Drawing.Point(135, 5)
        Me.lblColorsTop.Name = "lblColorsTop"
        Me.lblColorsTop.Size = New System.Drawing.Size(44, 13)
        Me.lblColorsTop.TabIndex = 63
        Me.lblColorsTop.Text = "Colors"
        ' 
        'lblGroupsTop
        ' 
        Me.lblGroupsTop.AutoSize = True
        Me.lblGroupsTop.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupsTop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGroupsTop.ForeColor = System.Drawing.Color.Lime
        Me.lblGroupsTop.Location = New System.Drawing.Point(369, 5)
        Me.lblGroupsTop.Name = "lblGroupsTop"
        Me.lblGroupsTop.Size = New System.Drawing.Size(48, 13)
        Me.lblGroupsTop.TabIndex = 62
        Me.lblGroupsTop.Text = "Groups"
        ' 
        'lblListName
        ' 
        Me.lblListName.BackColor = System.Drawing.Color.Transparent
        Me.lblListName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblListName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblListName.ForeColor = System.Drawing.Color.Lime
        Me.lblListName.Location = New System.Drawing.Point(671, 5)
        Me.lblListName.Name = "lblListName"
        Me.lblListName.Size = New System.Drawing.Size(105, 13)
        Me.lblListName.TabIndex = 61
        Me.lblListName.Text = "- none -"
        Me.lblListName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        'Label6
        ' 
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Lime
        Me.Label6.Location = New System.Drawing.Point(616, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "CurrList:"
        ' 
        'lblKHZ
        ' 
        Me.lblKHZ.AutoSize = True
        Me.lblKHZ.BackColor = System.Drawing.Color.Transparent
        Me.lblKHZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKHZ.ForeColor = System.Drawing.Color.Blue
        Me.lblKHZ.Location = New System.Drawing.Point(124, 60)
        Me.lblKHZ.Name = "lblKHZ"
        Me.lblKHZ.Size = New System.Drawing.Size(0, 13)
        Me.lblKHZ.TabIndex = 53
        ' 
        'Label4
        ' 
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(80, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "~KHZ "
        ' 
        'tbSearch
        ' 
        Me.tbSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.tbSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tbSearch.ForeColor = System.Drawing.Color.SteelBlue
        Me.tbSearch.Location = New System.Drawing.Point(731, 54)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(187, 21)
        Me.tbSearch.TabIndex = 56
        ' 
        'pbBalance
        ' 
        Me.pbBalance.BackColor = System.Drawing.Color.Transparent
        Me.pbBalance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbBalance.Location = New System.Drawing.Point(608, 27)
        Me.pbBalance.Name = "pbBalance"
        Me.pbBalance.Size = New System.Drawing.Size(90, 17)
        Me.pbBalance.TabIndex = 6
        Me.pbBalance.TabStop = False
        ' 
        'lblSearch
        ' 
        Me.lblSearch.AutoSize = True
        Me.lblSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSearch.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSearch.Location = New System.Drawing.Point(728, 39)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(47, 13)
        Me.lblSearch.TabIndex = 57
        Me.lblSearch.Text = "Search"
        ' 
        'rtbPlstByGroups
        ' 
        Me.rtbPlstByGroups.BackColor = System.Drawing.Color.Transparent
        Me.rtbPlstByGroups.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtbPlstByGroups.ForeColor = System.Drawing.Color.Lime
        Me.rtbPlstByGroups.Location = New System.Drawing.Point(479, 6)
        Me.rtbPlstByGroups.Name = "rtbPlstByGroups"
        Me.rtbPlstByGroups.Size = New System.Drawing.Size(134, 16)
        Me.rtbPlstByGroups.TabIndex = 55
        Me.rtbPlstByGroups.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        'btnRandom
        ' 
        Me.btnRandom.BackColor = System.Drawing.Color.Transparent
        Me.btnRandom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRandom.Location = New System.Drawing.Point(616, 57)
        Me.btnRandom.Name = "btnRandom"
        Me.btnRandom.Size = New System.Drawing.Size(34, 20)
        Me.btnRandom.TabIndex = 7
        Me.btnRandom.TabStop = False
        ' 
        'btnRepeat
        ' 
        Me.btnRepeat.BackColor = System.Drawing.Color.Transparent
        Me.btnRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepeat.Location = New System.Drawing.Point(680, 57)
        Me.btnRepeat.Name = "btnRepeat"
        Me.btnRepeat.Size = New System.Drawing.Size(31, 20)
        Me.btnRepeat.TabIndex = 8
        Me.btnRepeat.TabStop = False
        ' 
        'lblKBPS
        ' 
        Me.lblKBPS.AutoSize = True
        Me.lblKBPS.BackColor = System.Drawing.Color.Transparent
        Me.lblKBPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKBPS.ForeColor = System.Drawing.Color.Blue
        Me.lblKBPS.Location = New System.Drawing.Point(124, 43)
        Me.lblKBPS.Name = "lblKBPS"
        Me.lblKBPS.Size = New System.Drawing.Size(0, 13)
        Me.lblKBPS.TabIndex = 52
        ' 
        'Label2
        ' 
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(80, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "KBPS"
        ' 
        'pbFF
        ' 
        Me.pbFF.BackColor = System.Drawing.Color.Transparent
        Me.pbFF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFF.Location = New System.Drawing.Point(335, 45)
        Me.pbFF.Name = "pbFF"
        Me.pbFF.Size = New System.Drawing.Size(30, 30)
        Me.pbFF.TabIndex = 45
        Me.pbFF.TabStop = False
        ' 
        'pbStop
        ' 
        Me.pbStop.BackColor = System.Drawing.Color.Transparent
        Me.pbStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbStop.Location = New System.Drawing.Point(299, 45)
        Me.pbStop.Name = "pbStop"
        Me.pbStop.Size = New System.Drawing.Size(30, 30)
        Me.pbStop.TabIndex = 44
        Me.pbStop.TabStop = False
        ' 
        'pbPause
        ' 
        Me.pbPause.BackColor = System.Drawing.Color.Transparent
        Me.pbPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPause.Location = New System.Drawing.Point(263, 45)
        Me.pbPause.Name = "pbPause"
        Me.pbPause.Size = New System.Drawing.Size(30, 30)
        Me.pbPause.TabIndex = 43
        Me.pbPause.TabStop = False
        ' 
        'pbPlay
        ' 
        Me.pbPlay.BackColor = System.Drawing.Color.Transparent
        Me.pbPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPlay.Location = New System.Drawing.Point(227, 45)
        Me.pbPlay.Name = "pbPlay"
        Me.pbPlay.Size = New System.Drawing.Size(30, 30)
        Me.pbPlay.TabIndex = 42
        Me.pbPlay.TabStop = False
        ' 
        'pbFR
        ' 
        Me.pbFR.BackColor = System.Drawing.Color.Transparent
        Me.pbFR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFR.Location = New System.Drawing.Point(191, 45)
        Me.pbFR.Name = "pbFR"
        Me.pbFR.Size = New System.Drawing.Size(30, 30)
        Me.pbFR.TabIndex = 41
        Me.pbFR.TabStop = False
        ' 
        'btnAllColors
        ' 
        Me.btnAllColors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAllColors.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAllColors.Location = New System.Drawing.Point(208, 3)
        Me.btnAllColors.Name = "btnAllColors"
        Me.btnAllColors.Size = New System.Drawing.Size(27, 18)
        Me.btnAllColors.TabIndex = 39
        Me.btnAllColors.Text = "ALL"
        Me.btnAllColors.UseVisualStyleBackColor = True
        ' 
        'btnAllGroups
        ' 
        Me.btnAllGroups.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAllGroups.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAllGroups.Location = New System.Drawing.Point(446, 4)
        Me.btnAllGroups.Name = "btnAllGroups"
        Me.btnAllGroups.Size = New System.Drawing.Size(27, 18)
        Me.btnAllGroups.TabIndex = 38
        Me.btnAllGroups.Text = "ALL"
        Me.btnAllGroups.UseVisualStyleBackColor = True
        ' 
        'pbEnqueuingPaused
        ' 
        Me.pbEnqueuingPaused.BackColor = System.Drawing.Color.Transparent
        Me.pbEnqueuingPaused.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbEnqueuingPaused.Location = New System.Drawing.Point(897, 31)
        Me.pbEnqueuingPaused.Name = "pbEnqueuingPaused"
        Me.pbEnqueuingPaused.Size = New System.Drawing.Size(15, 15)
        Me.pbEnqueuingPaused.TabIndex = 37
        Me.pbEnqueuingPaused.TabStop = False
        ' 
        'btnPlstByGroup
        ' 
        Me.btnPlstByGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPlstByGroup.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPlstByGroup.Location = New System.Drawing.Point(419, 4)
        Me.btnPlstByGroup.Name = "btnPlstByGroup"
        Me.btnPlstByGroup.Size = New System.Drawing.Size(27, 18)
        Me.btnPlstByGroup.TabIndex = 29
        Me.btnPlstByGroup.Text = "..."
        Me.btnPlstByGroup.UseVisualStyleBackColor = True
        ' 
        'btnPlstByCol
        ' 
        Me.btnPlstByCol.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPlstByCol.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPlstByCol.Location = New System.Drawing.Point(181, 3)
        Me.btnPlstByCol.Name = "btnPlstByCol"
        Me.btnPlstByCol.Size = New System.Drawing.Size(27, 18)
        Me.btnPlstByCol.TabIndex = 28
        Me.btnPlstByCol.Text = "..."
        Me.btnPlstByCol.UseVisualStyleBackColor = True
        ' 
        'lblPlstSelectionBy
        ' 
        Me.lblPlstSelectionBy.AutoSize = True
        Me.lblPlstSelectionBy.BackColor = System.Drawing.Color.Transparent
        Me.lblPlstSelectionBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPlstSelectionBy.ForeColor = System.Drawing.Color.Lime
        Me.lblPlstSelectionBy.Location = New System.Drawing.Point(3, 4)
        Me.lblPlstSelectionBy.Name = "lblPlstSelectionBy"
        Me.lblPlstSelectionBy.Size = New System.Drawing.Size(127, 14)
        Me.lblPlstSelectionBy.TabIndex = 26
        Me.lblPlstSelectionBy.Text = "Plst selection by ->"
        ' 
        'lblTrackPos
        ' 
        Me.lblTrackPos.BackColor = System.Drawing.Color.Transparent
        Me.lblTrackPos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrackPos.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTrackPos.Location = New System.Drawing.Point(422, 26)
        Me.lblTrackPos.Name = "lblTrackPos"
        Me.lblTrackPos.Size = New System.Drawing.Size(44, 15)
        Me.lblTrackPos.TabIndex = 23
        Me.lblTrackPos.Text = "n/p"
        Me.lblTrackPos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblRandom
        ' 
        Me.lblRandom.BackColor = System.Drawing.Color.Transparent
        Me.lblRandom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRandom.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRandom.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblRandom.Location = New System.Drawing.Point(599, 45)
        Me.lblRandom.Name = "lblRandom"
        Me.lblRandom.Size = New System.Drawing.Size(64, 13)
        Me.lblRandom.TabIndex = 21
        Me.lblRandom.Text = "Random Off"
        Me.lblRandom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblRepeat
        ' 
        Me.lblRepeat.BackColor = System.Drawing.Color.Transparent
        Me.lblRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRepeat.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRepeat.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblRepeat.Location = New System.Drawing.Point(664, 45)
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.Size = New System.Drawing.Size(61, 13)
        Me.lblRepeat.TabIndex = 18
        Me.lblRepeat.Text = "No-Repeat"
        Me.lblRepeat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        'lblTime
        ' 
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTime.Location = New System.Drawing.Point(447, 25)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(57, 15)
        Me.lblTime.TabIndex = 13
        Me.lblTime.Text = "0:00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        'lblRemaining
        ' 
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblRemaining.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRemaining.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblRemaining.Location = New System.Drawing.Point(561, 26)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(39, 16)
        Me.lblRemaining.TabIndex = 9
        Me.lblRemaining.Text = "-0:00"
        ' 
        'lblTotal
        ' 
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTotal.Location = New System.Drawing.Point(519, 25)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(37, 18)
        Me.lblTotal.TabIndex = 8
        Me.lblTotal.Text = "0:00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        'lblStatus
        ' 
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblStatus.Location = New System.Drawing.Point(3, 52)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(69, 16)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "STOPPED"
        ' 
        'WinAMPStatus
        ' 
        Me.WinAMPStatus.AutoSize = True
        Me.WinAMPStatus.BackColor = System.Drawing.Color.Transparent
        Me.WinAMPStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.WinAMPStatus.ForeColor = System.Drawing.Color.SteelBlue
        Me.WinAMPStatus.Location = New System.Drawing.Point(3, 25)
        Me.WinAMPStatus.Name = "WinAMPStatus"
        Me.WinAMPStatus.Size = New System.Drawing.Size(147, 16)
        Me.WinAMPStatus.TabIndex = 0
        Me.WinAMPStatus.Text = "Couldn't find WinAMP"
        ' 
        'lblVolume
        ' 
        Me.lblVolume.BackColor = System.Drawing.Color.Transparent
        Me.lblVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVolume.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblVolume.Location = New System.Drawing.Point(561, 52)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(33, 16)
        Me.lblVolume.TabIndex = 22
        Me.lblVolume.Text = "50%"
        Me.lblVolume.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        'rtbPlstByColors
        ' 
        Me.rtbPlstByColors.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.rtbPlstByColors.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbPlstByColors.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbPlstByColors.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtbPlstByColors.ForeColor = System.Drawing.Color.Lime
        Me.rtbPlstByColors.Location = New System.Drawing.Point(238, 6)
        Me.rtbPlstByColors.Multiline = False
        Me.rtbPlstByColors.Name = "rtbPlstByColors"
        Me.rtbPlstByColors.ReadOnly = True
        Me.rtbPlstByColors.Size = New System.Drawing.Size(127, 15)
        Me.rtbPlstByColors.TabIndex = 58
        Me.rtbPlstByColors.Text = ""
        ' 
        'lblBalance
        ' 
        Me.lblBalance.AutoSize = True
        Me.lblBalance.BackColor = System.Drawing.Color.Transparent
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBalance.Location = New System.Drawing.Point(700, 28)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(25, 13)
        Me.lblBalance.TabIndex = 49
        Me.lblBalance.Text = "C-R"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        'Label1
        ' 
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(504, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 18)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "/"
        ' 
        'pnlBottomPanel
        ' 
        Me.pnlBottomPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBottomPanel.Controls.Add(Me.BottomCenterPanel)
        Me.pnlBottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomPanel.Location = New System.Drawing.Point(0, 613)
        Me.pnlBottomPanel.Name = "pnlBottomPanel"
        Me.pnlBottomPanel.Size = New System.Drawing.Size(925, 54)
        Me.pnlBottomPanel.TabIndex = 10
        ' 
        'BottomCenterPanel
        ' 
        Me.BottomCenterPanel.BackColor = System.Drawing.Color.Transparent
        Me.BottomCenterPanel.Controls.Add(Me.pbSelectMore)
        Me.BottomCenterPanel.Controls.Add(Me.pbMoveDown)
        Me.BottomCenterPanel.Controls.Add(Me.pbMoveUp)
        Me.BottomCenterPanel.Controls.Add(Me.lblResetColor)
        Me.BottomCenterPanel.Controls.Add(Me.pbDeleteAllBut)
        Me.BottomCenterPanel.Controls.Add(Me.pbOpenWith)
        Me.BottomCenterPanel.Controls.Add(Me.pbEditTab)
        Me.BottomCenterPanel.Controls.Add(Me.pbColorsTab)
        Me.BottomCenterPanel.Controls.Add(Me.pbGroupChange)
        Me.BottomCenterPanel.Controls.Add(Me.pbGroupNew)
        Me.BottomCenterPanel.Controls.Add(Me.pbGroupsTab)
        Me.BottomCenterPanel.Controls.Add(Me.pbSelectInvert)
        Me.BottomCenterPanel.Controls.Add(Me.pbSelectNone)
        Me.BottomCenterPanel.Controls.Add(Me.pbSelectAll)
        Me.BottomCenterPanel.Controls.Add(Me.pbSelectTab)
        Me.BottomCenterPanel.Controls.Add(Me.pbFilesTab)
        Me.BottomCenterPanel.Controls.Add(Me.pbID3)
        Me.BottomCenterPanel.Controls.Add(Me.pbDelete)
        Me.BottomCenterPanel.Controls.Add(Me.pbOpenFile)
        Me.BottomCenterPanel.Controls.Add(Me.pbColors)
        Me.BottomCenterPanel.Location = New System.Drawing.Point(35, 1)
        Me.BottomCenterPanel.Name = "BottomCenterPanel"
        Me.BottomCenterPanel.Size = New System.Drawing.Size(854, 52)
        Me.BottomCenterPanel.TabIndex = 14
        ' 
        'pbSelectMore
        ' 
        Me.pbSelectMore.BackColor = System.Drawing.Color.Transparent
        Me.pbSelectMore.Location = New System.Drawing.Point(401, 16)
        Me.pbSelectMore.Name = "pbSelectMore"
        Me.pbSelectMore.Size = New System.Drawing.Size(20, 20)
        Me.pbSelectMore.TabIndex = 26
        Me.pbSelectMore.TabStop = False
        ' 
        'pbMoveDown
        ' 
        Me.pbMoveDown.Location = New System.Drawing.Point(112, 27)
        Me.pbMoveDown.Name = "pbMoveDown"
        Me.pbMoveDown.Size = New System.Drawing.Size(16, 16)
        Me.pbMoveDown.TabIndex = 25
        Me.pbMoveDown.TabStop = False
        ' 
        'pbMoveUp
        ' 
        Me.pbMoveUp.Location = New System.Drawing.Point(112, 9)
        Me.pbMoveUp.Name = "pbMoveUp"
        Me.pbMoveUp.Size = New System.Drawing.Size(16, 16)
        Me.pbMoveUp.TabIndex = 24
        Me.pbMoveUp.TabStop = False
        ' 
        'lblResetColor
        ' 
        Me.lblResetColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResetColor.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResetColor.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResetColor.Location = New System.Drawing.Point(694, 37)
        Me.lblResetColor.Name = "lblResetColor"
        Me.lblResetColor.Size = New System.Drawing.Size(78, 10)
        Me.lblResetColor.TabIndex = 12
        Me.lblResetColor.Text = "Reset Color"
        Me.lblResetColor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        'pbDeleteAllBut
        ' 
        Me.pbDeleteAllBut.BackColor = System.Drawing.Color.Transparent
        Me.pbDeleteAllBut.Location = New System.Drawing.Point(180, 16)
        Me.pbDeleteAllBut.Name = "pbDeleteAllBut"
        Me.pbDeleteAllBut.Size = New System.Drawing.Size(20, 20)
        Me.pbDeleteAllBut.TabIndex = 11
        Me.pbDeleteAllBut.TabStop = False
        ' 
        'pbOpenWith
        ' 
        Me.pbOpenWith.BackColor = System.Drawing.Color.Transparent
        Me.pbOpenWith.Location = New System.Drawing.Point(79, 16)
        Me.pbOpenWith.Name = "pbOpenWith"
        Me.pbOpenWith.Size = New System.Drawing.Size(20, 20)
        Me.pbOpenWith.TabIndex = 10
        Me.pbOpenWith.TabStop = False
        ' 
        'pbEditTab
        ' 
        Me.pbEditTab.BackColor = System.Drawing.Color.Transparent
        Me.pbEditTab.Location = New System.Drawing.Point(772, 0)
        Me.pbEditTab.Name = "pbEditTab"
        Me.pbEditTab.Size = New System.Drawing.Size(20, 52)
        Me.pbEditTab.TabIndex = 23
        Me.pbEditTab.TabStop = False
        ' 
        'pbColorsTab
        ' 
        Me.pbColorsTab.BackColor = System.Drawing.Color.Transparent
        Me.pbColorsTab.Location = New System.Drawing.Point(678, 0)
        Me.pbColorsTab.Name = "pbColorsTab"
        Me.pbColorsTab.Size = New System.Drawing.Size(20, 52)
        Me.pbColorsTab.TabIndex = 21
        Me.pbColorsTab.TabStop = False
        ' 
        'pbGroupChange
        ' 
        Me.pbGroupChange.Location = New System.Drawing.Point(547, 0)
        Me.pbGroupChange.Name = "pbGroupChange"
        Me.pbGroupChange.Size = New System.Drawing.Size(125, 52)
        Me.pbGroupChange.TabIndex = 20
        Me.pbGroupChange.TabStop = False
        ' 
        'pbGroupNew
        ' 
        Me.pbGroupNew.Location = New System.Drawing.Point(447, 0)
        Me.pbGroupNew.Name = "pbGroupNew"
        Me.pbGroupNew.Size = New System.Drawing.Size(100, 52)
        Me.pbGroupNew.TabIndex = 19
        Me.pbGroupNew.TabStop = False
        ' 
        'pbGroupsTab
        ' 
        Me.pbGroupsTab.BackColor = System.Drawing.Color.Transparent
        Me.pbGroupsTab.Location = New System.Drawing.Point(427, 0)
        Me.pbGroupsTab.Name = "pbGroupsTab"
        Me.pbGroupsTab.Size = New System.Drawing.Size(20, 52)
        Me.pbGroupsTab.TabIndex = 18
        Me.pbGroupsTab.TabStop = False
        ' 
        'pbSelectInvert
        ' 
        Me.pbSelectInvert.Location = New System.Drawing.Point(344, 0)
        Me.pbSelectInvert.Name = "pbSelectInvert"
        Me.pbSelectInvert.Size = New System.Drawing.Size(59, 52)
        Me.pbSelectInvert.TabIndex = 17
        Me.pbSelectInvert.TabStop = False
        ' 
        'pbSelectNone
        ' 
        Me.pbSelectNone.Location = New System.Drawing.Point(285, 0)
        Me.pbSelectNone.Name = "pbSelectNone"
        Me.pbSelectNone.Size = New System.Drawing.Size(59, 52)
        Me.pbSelectNone.TabIndex = 16
        Me.pbSelectNone.TabStop = False
        ' 
        'pbSelectAll
        ' 
        Me.pbSelectAll.Location = New System.Drawing.Point(226, 0)
        Me.pbSelectAll.Name = "pbSelectAll"
    End Sub

End Class
