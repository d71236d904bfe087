Option Strict On

Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PlaylistForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbRandom As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepeat As System.Windows.Forms.PictureBox
    Friend WithEvents lblRepeat As System.Windows.Forms.Label
    Friend WithEvents ofdOpenPlst As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pbBottom = New System.Windows.Forms.PictureBox()
        Me.pbLeft = New System.Windows.Forms.PictureBox()
        Me.pbRight = New System.Windows.Forms.PictureBox()
        Me.pbLeftTop = New System.Windows.Forms.PictureBox()
        Me.pbRightTop = New System.Windows.Forms.PictureBox()
        Me.pbLeftBottom = New System.Windows.Forms.PictureBox()
        Me.pbRightBottom = New System.Windows.Forms.PictureBox()
        Me.pbClose = New System.Windows.Forms.PictureBox()
        Me.lvPlst = New System.Windows.Forms.ListView()
        Me.ID = New System.Windows.Forms.ColumnHeader()
        Me.ArtistTitle = New System.Windows.Forms.ColumnHeader()
        Me.Album = New System.Windows.Forms.ColumnHeader()
        Me.Path = New System.Windows.Forms.ColumnHeader()
        Me.cmsFileProperties = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiPlay = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiMoveToTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMoveToBottom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSelectInDPC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbAddMedia = New System.Windows.Forms.PictureBox()
        Me.pbRemove = New System.Windows.Forms.PictureBox()
        Me.pbAll = New System.Windows.Forms.PictureBox()
        Me.pbNone = New System.Windows.Forms.PictureBox()
        Me.pbMore = New System.Windows.Forms.PictureBox()
        Me.pbInv = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlToolsBack = New System.Windows.Forms.Panel()
        Me.pnlToolsBackCenter = New System.Windows.Forms.Panel()
        Me.pbDown = New System.Windows.Forms.PictureBox()
        Me.pbUp = New System.Windows.Forms.PictureBox()
        Me.pnlTopTitle = New System.Windows.Forms.Panel()
        Me.tmrVistaStyleUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.cmsAddMedia = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddInternal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddExternal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiImportFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ofdNotListedFiles = New System.Windows.Forms.OpenFileDialog()
        Me.cmsMore = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiOpenPlst = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSavePlst = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsPLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsM3UM3u8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiClrPlst = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSort = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAscending = New System.Windows.Forms.ToolStripMenuItem()
        Me.IDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuthorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlbumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDescending = New System.Windows.Forms.ToolStripMenuItem()
        Me.IDToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuthorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlbumToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRand = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRev = New System.Windows.Forms.ToolStripMenuItem()
        Me.fbdImportFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.InfoUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlTopWinamp = New System.Windows.Forms.Panel()
        Me.lblRepeat = New System.Windows.Forms.Label()
        Me.pbRepeat = New System.Windows.Forms.PictureBox()
        Me.pbRandom = New System.Windows.Forms.PictureBox()
        Me.pbPosBack = New System.Windows.Forms.PictureBox()
        Me.pbFR = New System.Windows.Forms.PictureBox()
        Me.pbFF = New System.Windows.Forms.PictureBox()
        Me.pbStop = New System.Windows.Forms.PictureBox()
        Me.pbPause = New System.Windows.Forms.PictureBox()
        Me.pbPlay = New System.Windows.Forms.PictureBox()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.PosUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.sfdSavePlstPLS = New System.Windows.Forms.SaveFileDialog()
        Me.sfdSavePlstM3U = New System.Windows.Forms.SaveFileDialog()
        Me.ofdOpenPlst = New System.Windows.Forms.OpenFileDialog()
        CType(Me.pbBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeftTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLeftBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFileProperties.SuspendLayout()
        CType(Me.pbAddMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbNone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToolsBack.SuspendLayout()
        Me.pnlToolsBackCenter.SuspendLayout()
        CType(Me.pbDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopTitle.SuspendLayout()
        Me.cmsAddMedia.SuspendLayout()
        Me.cmsMore.SuspendLayout()
        Me.pnlTopWinamp.SuspendLayout()
        CType(Me.pbRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRandom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPosBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbBottom
        '
        Me.pbBottom.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.pbBottom.Location = New System.Drawing.Point(2, 498)
        Me.pbBottom.Name = "pbBottom"
        Me.pbBottom.Size = New System.Drawing.Size(346, 2)
        Me.pbBottom.TabIndex = 1
        Me.pbBottom.TabStop = False
        '
        'pbLeft
        '
        Me.pbLeft.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.pbLeft.Location = New System.Drawing.Point(0, 0)
        Me.pbLeft.Name = "pbLeft"
        Me.pbLeft.Size = New System.Drawing.Size(2, 500)
        Me.pbLeft.TabIndex = 2
        Me.pbLeft.TabStop = False
        '
        'pbRight
        '
        Me.pbRight.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.pbRight.Location = New System.Drawing.Point(414, 0)
        Me.pbRight.Name = "pbRight"
        Me.pbRight.Size = New System.Drawing.Size(2, 500)
        Me.pbRight.TabIndex = 3
        Me.pbRight.TabStop = False
        '
        'pbLeftTop
        '
        Me.pbLeftTop.BackColor = System.Drawing.Color.Transparent
        Me.pbLeftTop.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pbLeftTop.Location = New System.Drawing.Point(0, 0)
        Me.pbLeftTop.Name = "pbLeftTop"
        Me.pbLeftTop.Size = New System.Drawing.Size(4, 4)
        Me.pbLeftTop.TabIndex = 4
        Me.pbLeftTop.TabStop = False
        '
        'pbRightTop
        '
        Me.pbRightTop.BackColor = System.Drawing.Color.Transparent
        Me.pbRightTop.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.pbRightTop.Location = New System.Drawing.Point(412, 0)
        Me.pbRightTop.Name = "pbRightTop"
        Me.pbRightTop.Size = New System.Drawing.Size(4, 4)
        Me.pbRightTop.TabIndex = 5
        Me.pbRightTop.TabStop = False
        '
        'pbLeftBottom
        '
        Me.pbLeftBottom.BackColor = System.Drawing.Color.Transparent
        Me.pbLeftBottom.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.pbLeftBottom.Location = New System.Drawing.Point(0, 496)
        Me.pbLeftBottom.Name = "pbLeftBottom"
        Me.pbLeftBottom.Size = New System.Drawing.Size(4, 4)
        Me.pbLeftBottom.TabIndex = 6
        Me.pbLeftBottom.TabStop = False
        '
        'pbRightBottom
        '
        Me.pbRightBottom.BackColor = System.Drawing.Color.Transparent
        Me.pbRightBottom.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pbRightBottom.Location = New System.Drawing.Point(412, 496)
        Me.pbRightBottom.Name = "pbRightBottom"
        Me.pbRightBottom.Size = New System.Drawing.Size(4, 4)
        Me.pbRightBottom.TabIndex = 7
        Me.pbRightBottom.TabStop = False
        '
        'pbClose
        '
        Me.pbClose.Location = New System.Drawing.Point(391, 3)
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Size = New System.Drawing.Size(15, 14)
        Me.pbClose.TabIndex = 8
        Me.pbClose.TabStop = False
        '
        'lvPlst
        '
        Me.lvPlst.AllowDrop = True
        Me.lvPlst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.ArtistTitle, Me.Album, Me.Path})
        Me.lvPlst.ContextMenuStrip = Me.cmsFileProperties
        Me.lvPlst.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvPlst.FullRowSelect = True
        Me.lvPlst.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPlst.Location = New System.Drawing.Point(8, 51)
        Me.lvPlst.Name = "lvPlst"
        Me.lvPlst.ShowGroups = False
        Me.lvPlst.ShowItemToolTips = True
        Me.lvPlst.Size = New System.Drawing.Size(400, 386)
        Me.lvPlst.TabIndex = 9
        Me.lvPlst.UseCompatibleStateImageBehavior = False
        Me.lvPlst.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "#"
        Me.ID.Width = 55
        '
        'ArtistTitle
        '
        Me.ArtistTitle.Text = "Artist - Title"
        Me.ArtistTitle.Width = 135
        '
        'Album
        '
        Me.Album.Text = "Album"
        Me.Album.Width = 100
        '
        'Path
        '
        Me.Path.Text = "Path"
        Me.Path.Width = 80
        '
        'cmsFileProperties
        '
        Me.cmsFileProperties.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlay, Me.tsmiRemove, Me.ToolStripSeparator1, Me.tsmiMoveToTop, Me.tsmiMoveToBottom, Me.ToolStripSeparator2, Me.tsmiSelectInDPC, Me.ToolStripSeparator4, Me.tsmiProperties})
        Me.cmsFileProperties.Name = "cmsFileProperties"
        Me.cmsFileProperties.Size = New System.Drawing.Size(192, 154)
        '
        'tsmiPlay
        '
        Me.tsmiPlay.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsmiPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tsmiPlay.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPlay.Name = "tsmiPlay"
        Me.tsmiPlay.Size = New System.Drawing.Size(191, 22)
        Me.tsmiPlay.Text = "Play"
        '
        'tsmiRemove
        '
        Me.tsmiRemove.ForeColor = System.Drawing.Color.Red
        Me.tsmiRemove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(191, 22)
        Me.tsmiRemove.Text = "Remove From Playlist"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'tsmiMoveToTop
        '
        Me.tsmiMoveToTop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMoveToTop.Name = "tsmiMoveToTop"
        Me.tsmiMoveToTop.Size = New System.Drawing.Size(191, 22)
        Me.tsmiMoveToTop.Text = "Move To The Top"
        '
        'tsmiMoveToBottom
        '
        Me.tsmiMoveToBottom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMoveToBottom.Name = "tsmiMoveToBottom"
        Me.tsmiMoveToBottom.Size = New System.Drawing.Size(191, 22)
        Me.tsmiMoveToBottom.Text = "Move To The Bottom"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'tsmiSelectInDPC
        '
        Me.tsmiSelectInDPC.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tsmiSelectInDPC.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSelectInDPC.Name = "tsmiSelectInDPC"
        Me.tsmiSelectInDPC.Size = New System.Drawing.Size(191, 22)
        Me.tsmiSelectInDPC.Text = "Select In DPC Window"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(188, 6)
        '
        'tsmiProperties
        '
        Me.tsmiProperties.Name = "tsmiProperties"
        Me.tsmiProperties.Size = New System.Drawing.Size(191, 22)
        Me.tsmiProperties.Text = "Properties..."
        '
        'pbAddMedia
        '
        Me.pbAddMedia.BackColor = System.Drawing.Color.Transparent
        Me.pbAddMedia.Location = New System.Drawing.Point(4, 7)
        Me.pbAddMedia.Name = "pbAddMedia"
        Me.pbAddMedia.Size = New System.Drawing.Size(88, 31)
        Me.pbAddMedia.TabIndex = 10
        Me.pbAddMedia.TabStop = False
        '
        'pbRemove
        '
        Me.pbRemove.BackColor = System.Drawing.Color.Transparent
        Me.pbRemove.Location = New System.Drawing.Point(92, 7)
        Me.pbRemove.Name = "pbRemove"
        Me.pbRemove.Size = New System.Drawing.Size(88, 31)
        Me.pbRemove.TabIndex = 11
        Me.pbRemove.TabStop = False
        '
        'pbAll
        '
        Me.pbAll.BackColor = System.Drawing.Color.Transparent
        Me.pbAll.Location = New System.Drawing.Point(282, 7)
        Me.pbAll.Name = "pbAll"
        Me.pbAll.Size = New System.Drawing.Size(42, 31)
        Me.pbAll.TabIndex = 12
        Me.pbAll.TabStop = False
        '
        'pbNone
        '
        Me.pbNone.BackColor = System.Drawing.Color.Transparent
        Me.pbNone.Location = New System.Drawing.Point(324, 7)
        Me.pbNone.Name = "pbNone"
        Me.pbNone.Size = New System.Drawing.Size(50, 31)
        Me.pbNone.TabIndex = 13
        Me.pbNone.TabStop = False
        '
        'pbMore
        '
        Me.pbMore.BackColor = System.Drawing.Color.Transparent
        Me.pbMore.Location = New System.Drawing.Point(180, 7)
        Me.pbMore.Name = "pbMore"
        Me.pbMore.Size = New System.Drawing.Size(47, 31)
        Me.pbMore.TabIndex = 14
        Me.pbMore.TabStop = False
        '
        'pbInv
        '
        Me.pbInv.BackColor = System.Drawing.Color.Transparent
        Me.pbInv.Location = New System.Drawing.Point(374, 7)
        Me.pbInv.Name = "pbInv"
        Me.pbInv.Size = New System.Drawing.Size(39, 31)
        Me.pbInv.TabIndex = 15
        Me.pbInv.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(9, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(156, 12)
        Me.lblTitle.TabIndex = 16
        Me.lblTitle.Text = "Manual Playlist Manager - DPC"
        '
        'pnlToolsBack
        '
        Me.pnlToolsBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlToolsBack.Controls.Add(Me.pnlToolsBackCenter)
        Me.pnlToolsBack.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlToolsBack.Location = New System.Drawing.Point(0, 456)
        Me.pnlToolsBack.Name = "pnlToolsBack"
        Me.pnlToolsBack.Size = New System.Drawing.Size(416, 44)
        Me.pnlToolsBack.TabIndex = 17
        '
        'pnlToolsBackCenter
        '
        Me.pnlToolsBackCenter.BackColor = System.Drawing.Color.Transparent
        Me.pnlToolsBackCenter.Controls.Add(Me.pbDown)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbUp)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbAddMedia)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbInv)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbRemove)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbMore)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbAll)
        Me.pnlToolsBackCenter.Controls.Add(Me.pbNone)
        Me.pnlToolsBackCenter.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolsBackCenter.Name = "pnlToolsBackCenter"
        Me.pnlToolsBackCenter.Size = New System.Drawing.Size(416, 44)
        Me.pnlToolsBackCenter.TabIndex = 16
        '
        'pbDown
        '
        Me.pbDown.Location = New System.Drawing.Point(254, 7)
        Me.pbDown.Name = "pbDown"
        Me.pbDown.Size = New System.Drawing.Size(28, 31)
        Me.pbDown.TabIndex = 17
        Me.pbDown.TabStop = False
        '
        'pbUp
        '
        Me.pbUp.Location = New System.Drawing.Point(227, 7)
        Me.pbUp.Name = "pbUp"
        Me.pbUp.Size = New System.Drawing.Size(28, 31)
        Me.pbUp.TabIndex = 16
        Me.pbUp.TabStop = False
        '
        'pnlTopTitle
        '
        Me.pnlTopTitle.BackColor = System.Drawing.Color.Transparent
        Me.pnlTopTitle.Controls.Add(Me.lblTitle)
        Me.pnlTopTitle.Controls.Add(Me.pbClose)
        Me.pnlTopTitle.Location = New System.Drawing.Point(2, 0)
        Me.pnlTopTitle.Name = "pnlTopTitle"
        Me.pnlTopTitle.Size = New System.Drawing.Size(414, 20)
        Me.pnlTopTitle.TabIndex = 18
        '
        'tmrVistaStyleUpdater
        '
        Me.tmrVistaStyleUpdater.Enabled = True
        '
        'cmsAddMedia
        '
        Me.cmsAddMedia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddInternal, Me.tsmiAddExternal, Me.tsmiImportFolder})
        Me.cmsAddMedia.Name = "cmsAddMedia"
        Me.cmsAddMedia.Size = New System.Drawing.Size(216, 70)
        '
        'tsmiAddInternal
        '
        Me.tsmiAddInternal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiAddInternal.Name = "tsmiAddInternal"
        Me.tsmiAddInternal.Size = New System.Drawing.Size(215, 22)
        Me.tsmiAddInternal.Text = "Add Internal [Listed] File(s)"
        '
        'tsmiAddExternal
        '
        Me.tsmiAddExternal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiAddExternal.Name = "tsmiAddExternal"
        Me.tsmiAddExternal.Size = New System.Drawing.Size(215, 22)
        Me.tsmiAddExternal.Text = "Add External File(s)..."
        '
        'tsmiImportFolder
        '
        Me.tsmiImportFolder.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiImportFolder.Name = "tsmiImportFolder"
        Me.tsmiImportFolder.Size = New System.Drawing.Size(215, 22)
        Me.tsmiImportFolder.Text = "Import Folder(s)..."
        '
        'ofdNotListedFiles
        '
        Me.ofdNotListedFiles.Filter = "All Files|*.*"
        Me.ofdNotListedFiles.Multiselect = True
        Me.ofdNotListedFiles.Title = "Select files to add - DPC"
        '
        'cmsMore
        '
        Me.cmsMore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenPlst, Me.tsmiSavePlst, Me.ToolStripMenuItem1, Me.tsmiClrPlst, Me.ToolStripMenuItem2, Me.tsmiSort})
        Me.cmsMore.Name = "cmsMore"
        Me.cmsMore.Size = New System.Drawing.Size(144, 104)
        '
        'tsmiOpenPlst
        '
        Me.tsmiOpenPlst.ForeColor = System.Drawing.Color.ForestGreen
        Me.tsmiOpenPlst.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOpenPlst.Name = "tsmiOpenPlst"
        Me.tsmiOpenPlst.Size = New System.Drawing.Size(143, 22)
        Me.tsmiOpenPlst.Text = "Open Playlist"
        '
        'tsmiSavePlst
        '
        Me.tsmiSavePlst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsPLSToolStripMenuItem, Me.AsM3UM3u8ToolStripMenuItem})
        Me.tsmiSavePlst.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSavePlst.Name = "tsmiSavePlst"
        Me.tsmiSavePlst.Size = New System.Drawing.Size(143, 22)
        Me.tsmiSavePlst.Text = "Save Playlist"
        '
        'AsPLSToolStripMenuItem
        '
        Me.AsPLSToolStripMenuItem.Name = "AsPLSToolStripMenuItem"
        Me.AsPLSToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.AsPLSToolStripMenuItem.Text = "As PLS"
        '
        'AsM3UM3u8ToolStripMenuItem
        '
        Me.AsM3UM3u8ToolStripMenuItem.Name = "AsM3UM3u8ToolStripMenuItem"
        Me.AsM3UM3u8ToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.AsM3UM3u8ToolStripMenuItem.Text = "As M3U"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 6)
        '
        'tsmiClrPlst
        '
        Me.tsmiClrPlst.ForeColor = System.Drawing.Color.Crimson
        Me.tsmiClrPlst.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiClrPlst.Name = "tsmiClrPlst"
        Me.tsmiClrPlst.Size = New System.Drawing.Size(143, 22)
        Me.tsmiClrPlst.Text = "Clear Playlist"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'tsmiSort
        '
        Me.tsmiSort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAscending, Me.tsmiDescending, Me.ToolStripSeparator3, Me.tsmiRand, Me.tsmiRev})
        Me.tsmiSort.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tsmiSort.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSort.Name = "tsmiSort"
        Me.tsmiSort.Size = New System.Drawing.Size(143, 22)
        Me.tsmiSort.Text = "Sort"
        '
        'tsmiAscending
        '
        Me.tsmiAscending.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IDToolStripMenuItem, Me.AuthorToolStripMenuItem, Me.AlbumToolStripMenuItem, Me.FolderToolStripMenuItem})
        Me.tsmiAscending.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiAscending.Name = "tsmiAscending"
        Me.tsmiAscending.Size = New System.Drawing.Size(136, 22)
        Me.tsmiAscending.Text = "Ascending"
        '
        'IDToolStripMenuItem
        '
        Me.IDToolStripMenuItem.Name = "IDToolStripMenuItem"
        Me.IDToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.IDToolStripMenuItem.Text = "ID"
        '
        'AuthorToolStripMenuItem
        '
        Me.AuthorToolStripMenuItem.Name = "AuthorToolStripMenuItem"
        Me.AuthorToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.AuthorToolStripMenuItem.Text = "Author"
        '
        'AlbumToolStripMenuItem
        '
        Me.AlbumToolStripMenuItem.Name = "AlbumToolStripMenuItem"
        Me.AlbumToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.AlbumToolStripMenuItem.Text = "Album"
        '
        'FolderToolStripMenuItem
        '
        Me.FolderToolStripMenuItem.Name = "FolderToolStripMenuItem"
        Me.FolderToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.FolderToolStripMenuItem.Text = "Folder"
        '
        'tsmiDescending
        '
        Me.tsmiDescending.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IDToolStripMenuItem1, Me.AuthorToolStripMenuItem1, Me.AlbumToolStripMenuItem1, Me.FolderToolStripMenuItem1})
        Me.tsmiDescending.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiDescending.Name = "tsmiDescending"
        Me.tsmiDescending.Size = New System.Drawing.Size(136, 22)
        Me.tsmiDescending.Text = "Descending"
        '
        'IDToolStripMenuItem1
        '
        Me.IDToolStripMenuItem1.Name = "IDToolStripMenuItem1"
        Me.IDToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.IDToolStripMenuItem1.Text = "ID"
        '
        'AuthorToolStripMenuItem1
        '
        Me.AuthorToolStripMenuItem1.Name = "AuthorToolStripMenuItem1"
        Me.AuthorToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.AuthorToolStripMenuItem1.Text = "Author"
        '
        'AlbumToolStripMenuItem1
        '
        Me.AlbumToolStripMenuItem1.Name = "AlbumToolStripMenuItem1"
        Me.AlbumToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.AlbumToolStripMenuItem1.Text = "Album"
        '
        'FolderToolStripMenuItem1
        '
        Me.FolderToolStripMenuItem1.Name = "FolderToolStripMenuItem1"
        Me.FolderToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.FolderToolStripMenuItem1.Text = "Folder"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(133, 6)
        '
        'tsmiRand
        '
        Me.tsmiRand.Name = "tsmiRand"
        Me.tsmiRand.Size = New System.Drawing.Size(136, 22)
        Me.tsmiRand.Text = "Randomize"
        '
        'tsmiRev
        '
        Me.tsmiRev.Name = "tsmiRev"
        Me.tsmiRev.Size = New System.Drawing.Size(136, 22)
        Me.tsmiRev.Text = "Reverse"
        '
        'fbdImportFolder
        '
        Me.fbdImportFolder.ShowNewFolderButton = False
        '
        'InfoUpdater
        '
        Me.InfoUpdater.Enabled = True
        Me.InfoUpdater.Interval = 1000
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(6, 440)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 12)
        Me.lblStatus.TabIndex = 19
        '
        'pnlTopWinamp
        '
        Me.pnlTopWinamp.Controls.Add(Me.lblRepeat)
        Me.pnlTopWinamp.Controls.Add(Me.pbRepeat)
        Me.pnlTopWinamp.Controls.Add(Me.pbRandom)
        Me.pnlTopWinamp.Controls.Add(Me.pbPosBack)
        Me.pnlTopWinamp.Controls.Add(Me.pbFR)
        Me.pnlTopWinamp.Controls.Add(Me.pbFF)
        Me.pnlTopWinamp.Controls.Add(Me.pbStop)
        Me.pnlTopWinamp.Controls.Add(Me.pbPause)
        Me.pnlTopWinamp.Controls.Add(Me.pbPlay)
        Me.pnlTopWinamp.Location = New System.Drawing.Point(8, 22)
        Me.pnlTopWinamp.Name = "pnlTopWinamp"
        Me.pnlTopWinamp.Size = New System.Drawing.Size(400, 27)
        Me.pnlTopWinamp.TabIndex = 20
        '
        'lblRepeat
        '
        Me.lblRepeat.BackColor = System.Drawing.Color.Transparent
        Me.lblRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRepeat.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRepeat.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblRepeat.Location = New System.Drawing.Point(380, 7)
        Me.lblRepeat.Margin = New System.Windows.Forms.Padding(0)
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.Size = New System.Drawing.Size(21, 13)
        Me.lblRepeat.TabIndex = 8
        Me.lblRepeat.Text = "No"
        Me.lblRepeat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbRepeat
        '
        Me.pbRepeat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbRepeat.Location = New System.Drawing.Point(352, 5)
        Me.pbRepeat.Name = "pbRepeat"
        Me.pbRepeat.Size = New System.Drawing.Size(31, 20)
        Me.pbRepeat.TabIndex = 7
        Me.pbRepeat.TabStop = False
        '
        'pbRandom
        '
        Me.pbRandom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbRandom.Location = New System.Drawing.Point(315, 5)
        Me.pbRandom.Name = "pbRandom"
        Me.pbRandom.Size = New System.Drawing.Size(31, 20)
        Me.pbRandom.TabIndex = 6
        Me.pbRandom.TabStop = False
        '
        'pbPosBack
        '
        Me.pbPosBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPosBack.Location = New System.Drawing.Point(127, 5)
        Me.pbPosBack.Name = "pbPosBack"
        Me.pbPosBack.Size = New System.Drawing.Size(186, 17)
        Me.pbPosBack.TabIndex = 5
        Me.pbPosBack.TabStop = False
        '
        'pbFR
        '
        Me.pbFR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFR.Location = New System.Drawing.Point(4, 3)
        Me.pbFR.Name = "pbFR"
        Me.pbFR.Size = New System.Drawing.Size(20, 20)
        Me.pbFR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFR.TabIndex = 4
        Me.pbFR.TabStop = False
        '
        'pbFF
        '
        Me.pbFF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFF.Location = New System.Drawing.Point(104, 3)
        Me.pbFF.Name = "pbFF"
        Me.pbFF.Size = New System.Drawing.Size(20, 20)
        Me.pbFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFF.TabIndex = 3
        Me.pbFF.TabStop = False
        '
        'pbStop
        '
        Me.pbStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbStop.Location = New System.Drawing.Point(79, 3)
        Me.pbStop.Name = "pbStop"
        Me.pbStop.Size = New System.Drawing.Size(20, 20)
        Me.pbStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbStop.TabIndex = 2
        Me.pbStop.TabStop = False
        '
        'pbPause
        '
        Me.pbPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPause.Location = New System.Drawing.Point(54, 3)
        Me.pbPause.Name = "pbPause"
        Me.pbPause.Size = New System.Drawing.Size(20, 20)
        Me.pbPause.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPause.TabIndex = 1
        Me.pbPause.TabStop = False
        '
        'pbPlay
        '
        Me.pbPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPlay.Location = New System.Drawing.Point(29, 3)
        Me.pbPlay.Name = "pbPlay"
        Me.pbPlay.Size = New System.Drawing.Size(20, 20)
        Me.pbPlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPlay.TabIndex = 0
        Me.pbPlay.TabStop = False
        '
        'lblPos
        '
        Me.lblPos.BackColor = System.Drawing.Color.Transparent
        Me.lblPos.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.lblPos.Location = New System.Drawing.Point(205, 440)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(203, 13)
        Me.lblPos.TabIndex = 21
        Me.lblPos.Text = "0:00 / 0:00  -0:00"
        Me.lblPos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PosUpdater
        '
        Me.PosUpdater.Enabled = True
        Me.PosUpdater.Interval = 500
        '
        'sfdSavePlstPLS
        '
        Me.sfdSavePlstPLS.Filter = "PLS|*.pls|All files|*.*"
        Me.sfdSavePlstPLS.Title = "Save Playlist File As PLS - DPC"
        '
        'sfdSavePlstM3U
        '
        Me.sfdSavePlstM3U.Filter = "M3U|*.m3u|All files|*.*"
        Me.sfdSavePlstM3U.Title = "Save Playlist File As M3U - DPC"
        '
        'ofdOpenPlst
        '
        Me.ofdOpenPlst.Filter = "PLS|*.pls|M3U|*.m3u|All Files|*.*"
        Me.ofdOpenPlst.Title = "Open Playlist File - DPC"
        '
        'PlaylistForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(416, 500)
        Me.Controls.Add(Me.pbRightBottom)
        Me.Controls.Add(Me.pbRightTop)
        Me.Controls.Add(Me.pbLeftBottom)
        Me.Controls.Add(Me.pbLeftTop)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblPos)
        Me.Controls.Add(Me.pnlTopWinamp)
        Me.Controls.Add(Me.pbRight)
        Me.Controls.Add(Me.lvPlst)
        Me.Controls.Add(Me.pbBottom)
        Me.Controls.Add(Me.pbLeft)
        Me.Controls.Add(Me.pnlTopTitle)
        Me.Controls.Add(Me.pnlToolsBack)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(416, 100)
        Me.Name = "PlaylistForm"
        Me.Opacity = 0.9R
        Me.Text = "Playlist - DPC"
        CType(Me.pbBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLeftBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFileProperties.ResumeLayout(False)
        CType(Me.pbAddMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbNone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToolsBack.ResumeLayout(False)
        Me.pnlToolsBackCenter.ResumeLayout(False)
        CType(Me.pbDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopTitle.ResumeLayout(False)
        Me.pnlTopTitle.PerformLayout()
        Me.cmsAddMedia.ResumeLayout(False)
        Me.cmsMore.ResumeLayout(False)
        Me.pnlTopWinamp.ResumeLayout(False)
        CType(Me.pbRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRandom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPosBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPlay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally so the form's own resources are released even if
            ' disposing the designer components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Window"

    ''' <summary>
    ''' Set on a press on the title bar or its label and cleared on release; while set, mouse moves
    ''' drag the whole window.
    ''' </summary>
    Private MovingForm As Boolean = False
    ''' <summary>
    ''' Cursor offset from the window's left edge, in screen coordinates, taken at the press so the
    ''' window keeps the same spot under the cursor while it moves.
    ''' </summary>
    Private MovingX As Integer = 0
    Private MovingY As Integer = 0
    ''' <summary>
    ''' The border picture being dragged, Nothing when the window is not being resized.
    ''' </summary>
    Private ResizingBy As PictureBox = Nothing
    ''' <summary>
    ''' Screen cursor position at the press on a border; every move is measured from here, not from
    ''' the previous move, so rounding and clamping never pile up.
    ''' </summary>
    Private ResizeStart As Point
    ''' <summary>
    ''' Window bounds at the press on a border; the far edges are computed from this snapshot.
    ''' </summary>
    Private ResizeStartBounds As Rectangle
    ''' <summary>
    ''' True while the position bar is pressed; it stops PosUpdater from overwriting the preview and
    ''' makes the release seek.
    ''' </summary>
    Private Seeking As Boolean = False
    ''' <summary>
    ''' The list's native handle that last had its styles applied; starts as zero, so the first
    ''' visible tick always styles the list.
    ''' </summary>
    Private handleLvPlst As IntPtr
    ''' <summary>
    ''' Each picture button's plain, highlight and pressed images.
    ''' </summary>
    Private ButtonImages As New Dictionary(Of PictureBox, Image())

    ''' <summary>
    ''' Loads Name.png, Name_highlight.png and Name_pressed.png from the Graphics folder, e.g.
    ''' "close" gives close.png, close_highlight.png, close_pressed.png. They are stored at indexes
    ''' 0, 1 and 2, which the mouse handlers below switch between, and the plain image is shown at
    ''' once. Image.FromFile throws if a file is missing, so a missing graphic stops Load.
    ''' </summary>
    Private Sub LoadButtonImages(ByVal Button As PictureBox, ByVal Name As String)
        Dim Folder As String = Application.StartupPath & "/Graphics/"
        ButtonImages(Button) = {Image.FromFile(Folder & Name & ".png"), Image.FromFile(Folder & Name & "_highlight.png"), _
                                Image.FromFile(Folder & Name & "_pressed.png")}
        Button.Image = ButtonImages(Button)(0)
    End Sub

    Private Sub PlaylistForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")
        LoadButtonImages(pbClose, "close")
        LoadButtonImages(pbAddMedia, "open")
        LoadButtonImages(pbRemove, "delete")
        LoadButtonImages(pbMore, "arrow_more")
        LoadButtonImages(pbUp, "arrow_up")
        LoadButtonImages(pbDown, "arrow_down")
        LoadButtonImages(pbAll, "select_all")
        LoadButtonImages(pbNone, "select_none")
        LoadButtonImages(pbInv, "select_invert")
        LoadButtonImages(pbPlay, "winamp_play")
        LoadButtonImages(pbPause, "winamp_pause")
        LoadButtonImages(pbStop, "winamp_stop")
        LoadButtonImages(pbFF, "winamp_ff")
        LoadButtonImages(pbFR, "winamp_fr")
        pnlTopWinamp.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/winamp_control_back.png")
        pnlToolsBack.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/bottom_panel_back.png")
        pbPosBack.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/position_back_long.png")
        pbPosBack.BackgroundImageLayout = ImageLayout.Stretch

        ' A single ARGB integer goes through Color.FromArgb(Integer), so the configured value
        ' carries alpha as well as red, green and blue.
        BackColor = DarkerCol
        ' The list looks like the main window's (a selection without focus keeps the text colour).
        lvPlst.BackColor = MainForm.Files.BackColor
        lvPlst.ForeColor = Color.FromArgb(conf_iFontColor)
        lvPlst.HideSelection = False
        lblTitle.Text = "Manual Playlist Manager - " & sProgNameShort

        ' The borders follow the window's edges: anchored at the designer's size, then sized from
        ' the configuration (MainForm may have resized the window before its first Load).
        Size = New Size(416, 500)
        ' The bottom edge runs between the corners: the designer places it at x = 2, so 416 - 4 =
        ' 412 wide reaches x = 414, where pbRight begins.
        pbBottom.Width = Width - 4
        ' Anchors are set only after the size is back at the designer's 416 by 500, so every edge,
        ' corner and the list keep their designer distances when Bounds changes below.
        pbLeft.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        pbRight.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        pbBottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pbRightTop.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        pbLeftBottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        pbRightBottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lvPlst.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pnlTopTitle.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pbClose.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblStatus.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        lblPos.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        pnlToolsBackCenter.Anchor = AnchorStyles.Top ' stays centred
        For Each Corner As PictureBox In {pbLeftTop, pbRightTop, pbLeftBottom, pbRightBottom}
            Corner.BringToFront() ' under Mono the edges and panels they overlap would otherwise take their clicks
        Next
        ' Manual start position makes Windows keep the configured Bounds instead of placing the
        ' window itself.
        StartPosition = FormStartPosition.Manual
        Bounds = New Rectangle(conf_iPlstWndPosX, conf_iPlstWndPosY, conf_iPlstWndWidth, conf_iPlstWndHeight)
    End Sub

    ''' <summary>
    ''' Runs at the timer's default interval of 100 ms. Reading lvPlst.Handle creates the handle if
    ''' there is none yet. The styles are applied again only when the handle differs from the last
    ''' one styled.
    ''' </summary>
    Private Sub tmrVistaStyleUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrVistaStyleUpdater.Tick
        ' A recreated handle does not keep the style set on the old one.
        If Visible AndAlso handleLvPlst <> lvPlst.Handle Then
            handleLvPlst = lvPlst.Handle
            ' The extra parentheses pass lvPlst as a value, so a ByRef parameter could not replace
            ' the field.
            UpdateListViewStyles((lvPlst))
        End If
    End Sub

    ''' <summary>
    ''' Example: with the window's Left at 100 and the cursor at x 130, MovingX becomes 30; moving
    ''' the cursor to 250 then puts Left at 220.
    ''' </summary>
    Private Sub pnlTopTitle_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTopTitle.MouseDown, lblTitle.MouseDown
        MovingForm = True
        MovingX = MousePosition.X - Left
        MovingY = MousePosition.Y - Top
    End Sub

    Private Sub pnlTopTitle_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTopTitle.MouseMove, lblTitle.MouseMove
        ' Screen coordinates from MousePosition are used, not e.X, because the panel moves
        ' together with the window, so its own coordinates would hardly change.
        If MovingForm Then Location = New Point(MousePosition.X - MovingX, MousePosition.Y - MovingY)
    End Sub

    Private Sub pnlTopTitle_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlTopTitle.MouseUp, lblTitle.MouseUp
        MovingForm = False
    End Sub

    Private Sub pbBorder_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbLeft.MouseDown, pbRight.MouseDown, _
            pbBottom.MouseDown, pbLeftTop.MouseDown, pbRightTop.MouseDown, pbLeftBottom.MouseDown, pbRightBottom.MouseDown
        ' The sender's name decides which edges move in pbBorder_MouseMove.
        ResizingBy = CType(sender, PictureBox)
        ResizeStart = MousePosition
        ResizeStartBounds = Bounds
    End Sub

    ''' <summary>
    ''' The border's name tells which edges it moves: pbLeft..., pbRight..., ...Top, ...Bottom.
    ''' A left or top edge moves the window so that the opposite edge stays put.
    ''' </summary>
    Private Sub pbBorder_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbLeft.MouseMove, pbRight.MouseMove, _
            pbBottom.MouseMove, pbLeftTop.MouseMove, pbRightTop.MouseMove, pbLeftBottom.MouseMove, pbRightBottom.MouseMove
        ' Moving over a border without a press does nothing.
        If ResizingBy Is Nothing Then Exit Sub
        Dim B As Rectangle = ResizeStartBounds
        Dim dX As Integer = MousePosition.X - ResizeStart.X
        Dim dY As Integer = MousePosition.Y - ResizeStart.Y
        ' pbLeftTop and pbLeftBottom also begin with "pbLeft", and pbRightTop and pbRightBottom
        ' with "pbRight". pbBottom begins with neither, so it leaves the width alone.
        If ResizingBy.Name.StartsWith("pbLeft") Then
            ' Example: start X 100 and width 416; dragging 30 px left (dX = -30) gives width 446
            ' and X = 516 - 446 = 70. Dragging 50 px right would give 366, which is clamped to 416
            ' with X staying at 100.
            B.Width = Math.Max(MinimumSize.Width, B.Width - dX)
            B.X = ResizeStartBounds.Right - B.Width
        ElseIf ResizingBy.Name.StartsWith("pbRight") Then
            B.Width = Math.Max(MinimumSize.Width, B.Width + dX)
        End If
        ' pbLeft and pbRight end with neither "Top" nor "Bottom", so they change only the width.
        ' The three bottom borders all end with "Bottom".
        If ResizingBy.Name.EndsWith("Top") Then
            B.Height = Math.Max(MinimumSize.Height, B.Height - dY)
            B.Y = ResizeStartBounds.Bottom - B.Height
        ElseIf ResizingBy.Name.EndsWith("Bottom") Then
            B.Height = Math.Max(MinimumSize.Height, B.Height + dY)
        End If
        ' One assignment of Bounds moves and resizes the window together, so a left or top drag
        ' does not flicker between two steps.
        Bounds = B
    End Sub

    Private Sub pbBorder_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbLeft.MouseUp, pbRight.MouseUp, _
            pbBottom.MouseUp, pbLeftTop.MouseUp, pbRightTop.MouseUp, pbLeftBottom.MouseUp, pbRightBottom.MouseUp
        ResizingBy = Nothing
    End Sub

    Private Sub PictureButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbClose.MouseEnter, pbAddMedia.MouseEnter, _
            pbRemove.MouseEnter, pbMore.MouseEnter, pbUp.MouseEnter, pbDown.MouseEnter, pbAll.MouseEnter, pbNone.MouseEnter, pbInv.MouseEnter, _
            pbPlay.MouseEnter, pbPause.MouseEnter, pbStop.MouseEnter, pbFF.MouseEnter, pbFR.MouseEnter
        ' Index 1 is the highlight image. The dictionary lookup throws for a button that was never
        ' passed to LoadButtonImages.
        CType(sender, PictureBox).Image = ButtonImages(CType(sender, PictureBox))(1)
    End Sub

    Private Sub PictureButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbClose.MouseDown, pbAddMedia.MouseDown, _
            pbRemove.MouseDown, pbMore.MouseDown, pbUp.MouseDown, pbDown.MouseDown, pbAll.MouseDown, pbNone.MouseDown, pbInv.MouseDown, _
            pbPlay.MouseDown, pbPause.MouseDown, pbStop.MouseDown, pbFF.MouseDown, pbFR.MouseDown
        ' Index 2 is the pressed image, shown until the release or until the cursor leaves.
        CType(sender, PictureBox).Image = ButtonImages(CType(sender, PictureBox))(2)
    End Sub

    ''' <summary>
    ''' The cursor is still over the button on release, so this returns to the hover image.
    ''' </summary>
    Private Sub PictureButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbAddMedia.MouseUp, _
            pbRemove.MouseUp, pbMore.MouseUp, pbUp.MouseUp, pbDown.MouseUp, pbAll.MouseUp, pbNone.MouseUp, pbInv.MouseUp, _
            pbPlay.MouseUp, pbPause.MouseUp, pbStop.MouseUp, pbFF.MouseUp, pbFR.MouseUp
        CType(sender, PictureBox).Image = ButtonImages(CType(sender, PictureBox))(1)
    End Sub

    Private Sub PictureButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbClose.MouseLeave, pbAddMedia.MouseLeave, _
            pbRemove.MouseLeave, pbMore.MouseLeave, pbUp.MouseLeave, pbDown.MouseLeave, pbAll.MouseLeave, pbNone.MouseLeave, pbInv.MouseLeave, _
            pbPlay.MouseLeave, pbPause.MouseLeave, pbStop.MouseLeave, pbFF.MouseLeave, pbFR.MouseLeave
        ' Index 0 is the plain image, which also ends a press dragged off the button.
        CType(sender, PictureBox).Image = ButtonImages(CType(sender, PictureBox))(0)
    End Sub

    ''' <summary>
    ''' Hidden, not closed: MainForm's menu tick and main.cfg read Visible.
    ''' </summary>
    Private Sub pbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbClose.Click
        Hide()
    End Sub

#End Region

#Region "Entries"

    ''' <summary>
    ''' Appends one entry per file: ID, "Artist - Title" and album from the library when the file is
    ''' listed there (else the file name), and the full path in column 3, which Manual enqueuing reads.
    ''' </summary>
    Friend Sub AddFiles(ByVal Paths As IEnumerable(Of String))
        For Each FilePath As String In Paths
            ' Defaults for a file the library does not list: empty ID, the file name in column 1
            ' and an empty album. Columns 0 to 3 match ID, ArtistTitle, Album and Path.
            Dim Item As New ListViewItem({"", ExtractFileName(FilePath), "", FilePath})
            ' A negative index means the path is not in FilesList, so the defaults stay.
            Dim Index As Integer = FindIndexByPathInFilesList(FilePath)
            If Index >= 0 Then
                With FilesList(Index)
                    Item.Text = FormatID(.ID)
                    ' If both artist and title are empty, the file name stays. Otherwise both are
                    ' joined, so an empty artist with title "X" gives " - X".
                    If .Artist <> "" OrElse .Title <> "" Then Item.SubItems(1).Text = .Artist & " - " & .Title
                    Item.SubItems(2).Text = .Album
                End With
            End If
            ' The tooltip shows the full path, since the Path column is narrow.
            Item.ToolTipText = FilePath
            lvPlst.Items.Add(Item)
        Next
    End Sub

    ''' <summary>
    ''' A copied list of the current items in display order, so callers can clear and refill lvPlst
    ''' while still holding the old entries.
    ''' </summary>
    Private Function Entries() As List(Of ListViewItem)
        Return lvPlst.Items.Cast(Of ListViewItem)().ToList()
    End Function

    Private Sub ReplaceEntries(ByVal Items As IEnumerable(Of ListViewItem))
        ' The new order is evaluated before Clear, because a sequence still reading lvPlst.Items
        ' would be empty after it. Clearing also drops the selection, which only MoveSelectedToEnd
        ' restores.
        Dim NewOrder As ListViewItem() = Items.ToArray()
        ' BeginUpdate and EndUpdate stop the list repainting for each removed and re-added item.
        lvPlst.BeginUpdate()
        lvPlst.Items.Clear()
        lvPlst.Items.AddRange(NewOrder)
        lvPlst.EndUpdate()
    End Sub

    Private Sub pbAddMedia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbAddMedia.Click
        ' The menu is anchored at the button's top-left and opens upward, because the button bar
        ' is docked at the bottom of the window.
        cmsAddMedia.Show(pbAddMedia, New Point(0, 0), ToolStripDropDownDirection.AboveRight)
    End Sub

    Private Sub tsmiAddInternal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAddInternal.Click
        ' Indexes of the rows selected in the main window are turned into library paths. AddFiles
        ' then finds each path in FilesList again to fill ID, title and album.
        AddFiles(MainForm.SelectedFilesListIndexes().Select(Function(i) FilesList(i).Path))
    End Sub

    Private Sub tsmiAddExternal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAddExternal.Click
        If ofdNotListedFiles.ShowDialog() = DialogResult.OK Then AddFiles(ofdNotListedFiles.FileNames)
    End Sub

    Private Sub tsmiImportFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiImportFolder.Click
        ' Every file under the chosen folder and its subfolders is added, sorted by full path with
        ' the default string comparer, so files in the same folder stay together.
        If fbdImportFolder.ShowDialog() = DialogResult.OK Then AddFiles(GetFilesInSubDirectories(fbdImportFolder.SelectedPath).OrderBy(Function(f) f))
    End Sub

    Private Sub pbRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbRemove.Click
        ' The selection is copied first, because removing an item changes SelectedItems while it
        ' is being enumerated.
        For Each Item As ListViewItem In lvPlst.SelectedItems.Cast(Of ListViewItem)().ToList()
            Item.Remove()
        Next
    End Sub

    Private Sub tsmiRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiRemove.Click
        pbRemove_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Moves each selected entry one place up (or down), nearest the end first; an entry at the end,
    ''' or behind a selected one that could not move, stays.
    ''' </summary>
    Friend Sub MoveSelected(ByVal Down As Boolean)
        ' Example moving up with rows 1 and 2 selected: row 1 moves to 0, and the row that slid
        ' down to 1 is not selected, so row 2 moves to 1. With rows 0 and 1 selected, row 0 has no
        ' target and row 1's target is selected, so neither moves.
        Dim Indexes As List(Of Integer) = lvPlst.SelectedIndices.Cast(Of Integer)().ToList()
        ' Moving down, the highest index goes first, so each move frees the place the next item
        ' needs.
        If Down Then Indexes.Reverse()
        For Each Index As Integer In Indexes
            Dim Target As Integer = If(Down, Index + 1, Index - 1)
            If Target < 0 OrElse Target >= lvPlst.Items.Count OrElse lvPlst.Items(Target).Selected Then Continue For
            Dim Item As ListViewItem = lvPlst.Items(Index)
            ' Removing and inserting shifts only the rows between Index and Target, so the
            ' remaining indexes in Indexes still point to the right rows.
            lvPlst.Items.RemoveAt(Index)
            lvPlst.Items.Insert(Target, Item)
            ' The moved item is selected again so that it stays highlighted. A later item whose
            ' target is this item then sees a selected row and stays put.
            Item.Selected = True
        Next
    End Sub

    Private Sub pbUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbUp.Click
        MoveSelected(False)
    End Sub

    Private Sub pbDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbDown.Click
        MoveSelected(True)
    End Sub

    Private Sub MoveSelectedToEnd(ByVal Bottom As Boolean)
        ' Both groups keep their current order. For A B C D with B and D selected, moving to the
        ' top gives B D A C and moving to the bottom gives A C B D.
        Dim Selected As List(Of ListViewItem) = lvPlst.SelectedItems.Cast(Of ListViewItem)().ToList()
        Dim Others As List(Of ListViewItem) = Entries().Where(Function(Item) Not Item.Selected).ToList()
        ReplaceEntries(If(Bottom, Others.Concat(Selected), Selected.Concat(Others)))
        ' ReplaceEntries clears the list, which drops the selection, so the moved items are
        ' selected again.
        For Each Item As ListViewItem In Selected
            Item.Selected = True
        Next
    End Sub

    Private Sub tsmiMoveToTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMoveToTop.Click
        MoveSelectedToEnd(False)
    End Sub

    Private Sub tsmiMoveToBottom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMoveToBottom.Click
        MoveSelectedToEnd(True)
    End Sub

    Private Sub pbAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbAll.Click
        For Each Item As ListViewItem In lvPlst.Items
            Item.Selected = True
        Next
    End Sub

    Private Sub pbNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbNone.Click
        lvPlst.SelectedItems.Clear()
    End Sub

    Private Sub pbInv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbInv.Click
        For Each Item As ListViewItem In lvPlst.Items
            ' Flips each row's state, so with nothing selected every row becomes selected.
            Item.Selected = Not Item.Selected
        Next
    End Sub

    Private Sub pbMore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbMore.Click
        cmsMore.Show(pbMore, New Point(0, 0), ToolStripDropDownDirection.AboveRight)
    End Sub

    Private Sub tsmiClrPlst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiClrPlst.Click
        ' Empties the list with no confirmation. Nothing is saved.
        lvPlst.Items.Clear()
    End Sub

    ''' <summary>
    ''' A stable sort on the text Key gives, ignoring case; IDs are zero-padded, so they sort as text.
    ''' </summary>
    Private Sub SortEntries(ByVal Key As Func(Of ListViewItem, String), ByVal Descending As Boolean)
        If Descending Then
            ' LINQ OrderBy and OrderByDescending are stable, so sorting by album after sorting by
            ' artist keeps the artist order within each album. Entries without library data have
            ' an empty ID and album, so they come first ascending and last descending.
            ReplaceEntries(Entries().OrderByDescending(Key, StringComparer.CurrentCultureIgnoreCase))
        Else
            ReplaceEntries(Entries().OrderBy(Key, StringComparer.CurrentCultureIgnoreCase))
        End If
    End Sub

    Private Sub IDToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IDToolStripMenuItem.Click
        SortEntries(Function(Item) Item.Text, False)
    End Sub

    Private Sub AuthorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AuthorToolStripMenuItem.Click
        SortEntries(Function(Item) Item.SubItems(1).Text, False)
    End Sub

    Private Sub AlbumToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AlbumToolStripMenuItem.Click
        SortEntries(Function(Item) Item.SubItems(2).Text, False)
    End Sub

    Private Sub FolderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FolderToolStripMenuItem.Click
        ' The key is the folder part of the stored path, so tracks from the same folder stay
        ' grouped and keep their current order.
        SortEntries(Function(Item) ExtractPathWOutFileName(Item.SubItems(3).Text), False)
    End Sub

    Private Sub IDToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IDToolStripMenuItem1.Click
        SortEntries(Function(Item) Item.Text, True)
    End Sub

    Private Sub AuthorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AuthorToolStripMenuItem1.Click
        SortEntries(Function(Item) Item.SubItems(1).Text, True)
    End Sub

    Private Sub AlbumToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AlbumToolStripMenuItem1.Click
        SortEntries(Function(Item) Item.SubItems(2).Text, True)
    End Sub

    Private Sub FolderToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FolderToolStripMenuItem1.Click
        SortEntries(Function(Item) ExtractPathWOutFileName(Item.SubItems(3).Text), True)
    End Sub

    Private Sub tsmiRand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiRand.Click
        ' Random is seeded from the clock, so each shuffle differs.
        Dim Generator As New Random
        ' OrderBy computes each key once, so every entry gets one random number and the order is a
        ' shuffle.
        ReplaceEntries(Entries().OrderBy(Function(Item) Generator.Next()))
    End Sub

    Private Sub tsmiRev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiRev.Click
        ' AsEnumerable selects LINQ's Reverse, which returns a new sequence. List(Of T).Reverse is
        ' an in-place Sub that returns nothing to pass on.
        ReplaceEntries(Entries().AsEnumerable().Reverse())
    End Sub

#End Region

#Region "Playlist Files"

    Private Sub tsmiOpenPlst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOpenPlst.Click
        ' The dialog's filter offers PLS, M3U or any file. OpenPlaylist chooses the parser by the
        ' extension alone.
        If ofdOpenPlst.ShowDialog() = DialogResult.OK Then WithMessageOnError(Sub() OpenPlaylist(ofdOpenPlst.FileName))
    End Sub

    ''' <summary>
    ''' Reads or writes a playlist file; a failure is shown in a message, not thrown.
    ''' </summary>
    Private Sub WithMessageOnError(ByVal FileAction As Action)
        ' Any exception, such as a missing file, no access or a bad path, is caught. Only its
        ' message is shown, and the list stays as the action left it.
        Try
            FileAction()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the list with a PLS (by the extension .pls: its FileN= lines, by N, whatever numbers
    ''' are missing) or an M3U (every line that is neither empty nor a # comment). Relative paths are
    ''' taken from the playlist's folder; backslashes count as folder separators.
    ''' </summary>
    Friend Sub OpenPlaylist(ByVal PathToPlaylist As String)
        ' The whole file is read before the list is touched, so a read failure leaves the current
        ' playlist in place.
        Dim Lines As String() = IO.File.ReadAllLines(PathToPlaylist)
        Dim Files As New List(Of String)
        If IO.Path.GetExtension(PathToPlaylist).ToLower() = ".pls" Then
            Dim Numbered As New SortedDictionary(Of Integer, String)
            For Each Line As String In Lines
                ' Example: "File12=song.mp3" has its '=' at 6, so the text from 4 of length 2 is
                ' "12" and entry 12 becomes "song.mp3".
                Dim Eq As Integer = Line.IndexOf("="c)
                Dim Number As Integer
                ' Eq > 4 makes sure at least one character lies between "File" and '='. "File=x"
                ' and "FileX=x" are skipped. A repeated number keeps the last value read.
                ' TryParse's default style accepts spaces and a sign around the number.
                If Line.StartsWith("File", StringComparison.OrdinalIgnoreCase) AndAlso Eq > 4 AndAlso _
                    Integer.TryParse(Line.Substring(4, Eq - 4), Number) Then Numbered(Number) = Line.Substring(Eq + 1).Trim()
            Next
            ' A SortedDictionary returns its values by ascending key, so lines numbered 3, 1 and
            ' 10 give entries 1, 3 and 10.
            Files.AddRange(Numbered.Values)
        Else
            ' Dropping lines that start with '#' also drops #EXTM3U and #EXTINF lines.
            Files.AddRange(Lines.Select(Function(Line) Line.Trim()).Where(Function(Line) Line <> "" AndAlso Not Line.StartsWith("#")))
        End If
        ' The folder comes from the full path, so a playlist opened by a relative path still
        ' resolves its entries.
        Dim Folder As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(PathToPlaylist))
        lvPlst.Items.Clear()
        ' Combine returns an entry unchanged if it is already rooted, and GetFullPath resolves
        ' "..". For example, C:\Music\list.m3u with "sub\a.mp3" gives C:\Music\sub\a.mp3. On
        ' systems using '/', backslashes are converted first.
        AddFiles(Files.Select(Function(f) IO.Path.GetFullPath(IO.Path.Combine(Folder, f.Replace("\"c, IO.Path.DirectorySeparatorChar)))))
    End Sub

    Private Sub AsM3UM3u8ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AsM3UM3u8ToolStripMenuItem.Click
        If sfdSavePlstM3U.ShowDialog() = DialogResult.OK Then WithMessageOnError(Sub() SavePlaylistAsM3U(sfdSavePlstM3U.FileName))
    End Sub

    Private Sub AsPLSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AsPLSToolStripMenuItem.Click
        If sfdSavePlstPLS.ShowDialog() = DialogResult.OK Then WithMessageOnError(Sub() SavePlaylistAsPLS(sfdSavePlstPLS.FileName))
    End Sub

    ''' <summary>
    ''' Extended M3U in UTF-8: #EXTM3U, then per entry #EXTINF:-1,Artist - Title and its full path.
    ''' </summary>
    Public Sub SavePlaylistAsM3U(ByVal PathToPlaylist As String)
        Dim Lines As New List(Of String) From {"#EXTM3U"}
        For Each Item As ListViewItem In lvPlst.Items
            ' A length of -1 marks the duration as unknown. Column 1 holds the file name for
            ' entries not in the library.
            Lines.Add("#EXTINF:-1," & Item.SubItems(1).Text)
            Lines.Add(Item.SubItems(3).Text)
        Next
        ' WriteAllLines overwrites an existing file and writes UTF-8 without a byte-order mark.
        IO.File.WriteAllLines(PathToPlaylist, Lines)
    End Sub

    Friend Sub SavePlaylistAsPLS(ByVal PathToPlaylist As String)
        Dim Lines As New List(Of String) From {"[playlist]"}
        ' PLS numbering starts at 1. Two entries give File1, Title1, Length1, then File2, Title2,
        ' Length2, then NumberOfEntries=2. OpenPlaylist reads back only the File lines.
        For i As Integer = 1 To lvPlst.Items.Count
            Lines.Add("File" & CStr(i) & "=" & lvPlst.Items(i - 1).SubItems(3).Text)
            Lines.Add("Title" & CStr(i) & "=" & lvPlst.Items(i - 1).SubItems(1).Text)
            Lines.Add("Length" & CStr(i) & "=-1")
        Next
        Lines.Add("NumberOfEntries=" & CStr(lvPlst.Items.Count))
        Lines.Add("Version=2")
        IO.File.WriteAllLines(PathToPlaylist, Lines)
    End Sub

#End Region

#Region "Playing"

    Private Sub PlaySelected()
        ' Only column 3, the full path, is passed, in list order for every selected row.
        MainForm.PlaySelectedFilesWithWinamp(lvPlst.SelectedItems.Cast(Of ListViewItem)().Select(Function(Item) Item.SubItems(3).Text))
    End Sub

    Private Sub lvPlst_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvPlst.DoubleClick
        PlaySelected()
    End Sub

    Private Sub tsmiPlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlay.Click
        PlaySelected()
    End Sub

    Private Sub pbPlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPlay.Click
        WinAMP_Play()
    End Sub

    Private Sub pbPause_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPause.Click
        WinAMP_Pause()
    End Sub

    Private Sub pbStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbStop.Click
        WinAMP_Stop()
    End Sub

    Private Sub pbFF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbFF.Click
        WinAMP_FFFR(True)
    End Sub

    Private Sub pbFR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbFR.Click
        WinAMP_FFFR(False)
    End Sub

    ''' <summary>
    ''' Shows Position of Length (seconds) in lblPos and as a filled part of pbPosBack.
    ''' </summary>
    Private Sub ShowPosition(ByVal Position As Integer, ByVal Length As Integer)
        ' The third value is the time remaining, Length minus Position.
        lblPos.Text = HHMMSS(Position) & " / " & HHMMSS(Length) & "  -" & HHMMSS(Length - Position)
        ' A fresh bitmap the size of the bar starts fully transparent, so the background image
        ' shows through the part that is not filled.
        Dim Bar As New Bitmap(pbPosBack.Width, pbPosBack.Height)
        Using g As Graphics = Graphics.FromImage(Bar)
            ' The filled width is the played fraction of the bar width. For example, 60 of 240
            ' seconds on a 186 px bar gives CInt(46.5) = 46, since CInt rounds halves to even.
            ' Position is capped at Length, so an overshoot fills the whole bar, and a length of 0
            ' or less leaves the bar empty.
            If Length > 0 Then g.FillRectangle(New SolidBrush(lblPos.ForeColor), 0, 0, CInt(Bar.Width * Math.Min(Position, Length) / Length), Bar.Height)
        End Using
        ' The previous bitmap is disposed only after the new one is drawn, so a bitmap made every
        ' 500 ms does not pile up until garbage collection.
        If pbPosBack.Image IsNot Nothing Then pbPosBack.Image.Dispose()
        pbPosBack.Image = Bar
    End Sub

    ''' <summary>
    ''' The fraction of the bar at X, as seconds of the current track (0 when its length is unknown).
    ''' </summary>
    Private Function SecondsAt(ByVal X As Integer) As Double
        ' X / Width is a Double division clamped to 0..1, so dragging past either end gives 0 or
        ' the full length. For example, x 93 on a 186 px bar with a 240 s track gives 120 s.
        Return Math.Max(0, Math.Max(0, Math.Min(1, X / pbPosBack.Width)) * WinAMP_GetLength())
    End Function

    Private Sub pbPosBack_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPosBack.MouseDown
        ' The press only previews the position on the bar. The player does not jump until the
        ' release.
        Seeking = True
        ShowPosition(CInt(SecondsAt(e.X)), WinAMP_GetLength())
    End Sub

    Private Sub pbPosBack_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPosBack.MouseMove
        If Seeking Then ShowPosition(CInt(SecondsAt(e.X)), WinAMP_GetLength())
    End Sub

    Private Sub pbPosBack_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPosBack.MouseUp
        ' Seconds become milliseconds for the jump, so 120 s is sent as 120000. The jump happens
        ' once per drag, not on every move.
        If Seeking Then WinAMP_JumpTo(CInt(SecondsAt(e.X) * 1000))
        Seeking = False
    End Sub

    Private Sub PosUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles PosUpdater.Tick
        ' Runs every 500 ms. Integer division turns milliseconds into whole seconds, so 125999
        ' shows as 125. It skips while seeking so the dragged preview is not overwritten.
        If Visible AndAlso Not Seeking Then ShowPosition(WinAMP_GetPosition() \ 1000, WinAMP_GetLength())
    End Sub

    ''' <summary>
    ''' Runs every second, and only while the window is shown.
    ''' </summary>
    Private Sub InfoUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles InfoUpdater.Tick
        If Not Visible Then Exit Sub
        Dim Title As String = WinAMP_GetWindowTitle()
        ' Strips the 9-character suffix " - Winamp", so "1. Song - Winamp" becomes "1. Song". An
        ' empty title clears the status label.
        If Title.EndsWith(" - Winamp") Then Title = Title.Substring(0, Title.Length - 9)
        lblStatus.Text = If(Title = "", "", WinAMP_GetStatus() & ": " & Title)
    End Sub

#End Region

#Region "Entry In DPC"

    Private Sub tsmiSelectInDPC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSelectInDPC.Click
        If lvPlst.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected entry is looked up in the main window, by its full path, and
        ' that window is then brought to the front.
        MainForm.SelectCurrentTrack(lvPlst.SelectedItems(0).SubItems(3).Text)
        MainForm.Activate()
    End Sub

    Private Sub tsmiProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiProperties.Click
        If lvPlst.SelectedItems.Count = 0 Then Exit Sub
        Dim Info As New SHELLEXECUTEINFO
        ' The structure's size in cbSize must be set before ShellExecuteEx accepts it.
        Info.cbSize = Runtime.InteropServices.Marshal.SizeOf(Info)
        Info.lpVerb = "properties"
        Info.lpFile = lvPlst.SelectedItems(0).SubItems(3).Text
        Info.nShow = Win32Shell.SW_SHOW
        ' With SEE_MASK_INVOKEIDLIST the "properties" verb opens the shell's Properties dialog for
        ' the first selected file.
        Info.fMask = Win32Shell.SEE_MASK_INVOKEIDLIST
        Win32Shell.ShellExecuteEx(Info)
    End Sub

#End Region

End Class
