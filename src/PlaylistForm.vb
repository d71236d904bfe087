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
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Sub SavePlaylistAsM3U(ByVal PathToPlaylist As String)
    End Sub

End Class
