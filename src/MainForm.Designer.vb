Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("My Music", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Albums", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Group/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Color/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Rating", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Artist/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Album/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup8 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Genre/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup9 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Year/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup10 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Playlist by Folder/s", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup11 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("My Music", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Audio")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Video")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Graphics")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Other")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("All Files", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Albums")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Artists")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Colors")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Genres")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Groups")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rating")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Years")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Folders")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Playlist Restrictions", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13})
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Albums List")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add Group...")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Groups", New System.Windows.Forms.TreeNode() {TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Colors")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unknown")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Artists", New System.Windows.Forms.TreeNode() {TreeNode19})
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unknown")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Albums", New System.Windows.Forms.TreeNode() {TreeNode21})
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unknown")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Genres", New System.Windows.Forms.TreeNode() {TreeNode23})
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Most Played")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5 Stars")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4 Stars")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3 Stars")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2 Stars")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1 Star")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unclasified")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ratings", New System.Windows.Forms.TreeNode() {TreeNode26, TreeNode27, TreeNode28, TreeNode29, TreeNode30, TreeNode31})
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unknown")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Year", New System.Windows.Forms.TreeNode() {TreeNode33})
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Extensions")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Folders")
        Me.MainMenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNewList = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOpenList = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSaveList = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSaveListAs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiClearList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.SynchronizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageMonitoredFoldersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiImportFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiImportLocation = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiExitMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSortTracks = New System.Windows.Forms.ToolStripMenuItem
        Me.ByIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.ByName = New System.Windows.Forms.ToolStripMenuItem
        Me.ByAlbum = New System.Windows.Forms.ToolStripMenuItem
        Me.ByGenre = New System.Windows.Forms.ToolStripMenuItem
        Me.ByRating = New System.Windows.Forms.ToolStripMenuItem
        Me.ByTimesPlayed = New System.Windows.Forms.ToolStripMenuItem
        Me.ByExtension = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiAscending = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDescending = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiMainMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMainMenuDeleteSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMainMenuDeleteAllButSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetTimesPlayedPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMainMenuEditTags = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiUpdateList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiRunConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEnqueuing = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiStartEnqueuing = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiStopEnqueuing = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearAllRestrictionsEnqEverythingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiView = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMainMenuSelectCurr = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiManualPlaylistWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiShowLyrics = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiShowPaths = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiCenterForm = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiResetFormSize = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetColumnsSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetPanelsWidthsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiHideFromTaskbar = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAlwaysShowTrayIcon = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiLock = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLockAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiLockSize = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLockPos = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiHelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRunQuickTutorial = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiIfYouLikeDPC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.tstbListName = New System.Windows.Forms.ToolStripTextBox
        Me.tsmiPlstNameButton = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNowPlaying = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.tsslState = New System.Windows.Forms.ToolStripStatusLabel
        Me.tspbProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.tsslProgressLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslSeparator = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsmiEnqueuingFilesCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslFilesCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslFilesQuota = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslListName = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslGroupsCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslGroupsLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssbGroupsNames = New System.Windows.Forms.ToolStripSplitButton
        Me.cmsGroupsNames = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssbDeleteGroup = New System.Windows.Forms.ToolStripSplitButton
        Me.cmsDeleteGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tssbAlbums = New System.Windows.Forms.ToolStripSplitButton
        Me.tssbLyrics = New System.Windows.Forms.ToolStripSplitButton
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiTrayShowHide = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiTrayStartEnq = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayStopEnq = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiTrayNextTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayShowCurrTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayShowCurrInExplorer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating5 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating3 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRating0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiTrayPlayPause = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayStop = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayWinampOther = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayVolumeUp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayVolumeDown = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayBalanceLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayBalanceRight = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayBalanceCenter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiTrayRandom = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRepeat = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRepeatDisabled = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRepeatTrack = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayRepeatAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiTrayShowLyrics = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayShowPlstWnd = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiTrayIfYouLikeDPC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayQuickTut = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayAboutDPC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTrayExit = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlayWithWinamp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAddToPlst = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlayWith = New System.Windows.Forms.ToolStripMenuItem
        Me.ChooseYouDefaultApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiShowFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiRating = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi5Stars = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi4Stars = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi3Stars = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi2Stars = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi1Star = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi0Stars = New System.Windows.Forms.ToolStripMenuItem
        Me.SetColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsColors = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewUserDefinedColorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteColorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiNoUserDefinedColors = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiChangeGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiInvertSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiEditTags = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteBut = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeletePermanently = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.dlgImportFilesDialog = New System.Windows.Forms.OpenFileDialog
        Me.StatusUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.dlgFolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FilesCountChangesUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.WinampActivityUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.dlgOpenPlaylistDialog = New System.Windows.Forms.OpenFileDialog
        Me.dlgSavePlaylistDialog = New System.Windows.Forms.SaveFileDialog
        Me.InfoUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.ofdPathToWinamp = New System.Windows.Forms.OpenFileDialog
        Me.VistaStyleUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.TreeViewImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.Files = New System.Windows.Forms.ListView
        Me.FileID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.FileName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.FileAlbum = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.FileGenre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.FileRating = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Extension = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TP = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.FilesImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.lvAlbums = New System.Windows.Forms.ListView
        Me.Artist = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Album = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lvPlstRestrictions = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmsPlstRestrictions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiPlstRestrCheckSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckGroups = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckGroups = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckColors = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckColors = New System.Windows.Forms.ToolStripMenuItem
        Me.RatingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckRatings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckRatings = New System.Windows.Forms.ToolStripMenuItem
        Me.ArtistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckArtists = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckArtists = New System.Windows.Forms.ToolStripMenuItem
        Me.AlbumsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckAlbums = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckAlbums = New System.Windows.Forms.ToolStripMenuItem
        Me.GenresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckGenres = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckGenres = New System.Windows.Forms.ToolStripMenuItem
        Me.YearsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckYears = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckYears = New System.Windows.Forms.ToolStripMenuItem
        Me.FoldersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrCheckFolders = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPlstRestrUncheckFolders = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckEverytingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UncheckEverythingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lvGroups = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.pnlRightPanel = New System.Windows.Forms.Panel
        Me.lblHelpHeader = New System.Windows.Forms.Label
        Me.lblGroups = New System.Windows.Forms.Label
        Me.lblPlayedTimes = New System.Windows.Forms.Label
        Me.pbRightPanelOptions = New System.Windows.Forms.PictureBox
        Me.lblArtist = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblGenre = New System.Windows.Forms.Label
        Me.lblAlbum = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pbRightPanelIcon = New System.Windows.Forms.PictureBox
        Me.rtbInfo = New System.Windows.Forms.RichTextBox
        Me.cmsDelete = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiDeleteMenuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteMenuDeleteButSel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiDeleteMenuDeletePerm = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiDeleteMenuDeleteWhere = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteMenuDeleteButWhere = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsArtistIs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsAlbumIs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsGenreIs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsYearIs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsOpenWith = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiOpenMenuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOpenMenuPlayWinamp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOpenMenuOpenWith = New System.Windows.Forms.ToolStripMenuItem
        Me.WinampPanel = New System.Windows.Forms.Panel
        Me.pbMan = New System.Windows.Forms.PictureBox
        Me.pbAuto = New System.Windows.Forms.PictureBox
        Me.pbNextTrack = New System.Windows.Forms.PictureBox
        Me.pbPosition = New System.Windows.Forms.PictureBox
        Me.pbVolume = New System.Windows.Forms.ProgressBar
        Me.lblFFFRInterval = New System.Windows.Forms.Label
        Me.lblFFFRJumpLen = New System.Windows.Forms.Label
        Me.lblI = New System.Windows.Forms.Label
        Me.lblL = New System.Windows.Forms.Label
        Me.pbACC = New System.Windows.Forms.PictureBox
        Me.pbSearchIcon = New System.Windows.Forms.PictureBox
        Me.lblColorsTop = New System.Windows.Forms.Label
        Me.lblGroupsTop = New System.Windows.Forms.Label
        Me.lblListName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblKHZ = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.pbBalance = New System.Windows.Forms.PictureBox
        Me.lblSearch = New System.Windows.Forms.Label
        Me.rtbPlstByGroups = New System.Windows.Forms.Label
        Me.btnRandom = New System.Windows.Forms.PictureBox
        Me.btnRepeat = New System.Windows.Forms.PictureBox
        Me.lblKBPS = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pbFF = New System.Windows.Forms.PictureBox
        Me.pbStop = New System.Windows.Forms.PictureBox
        Me.pbPause = New System.Windows.Forms.PictureBox
        Me.pbPlay = New System.Windows.Forms.PictureBox
        Me.pbFR = New System.Windows.Forms.PictureBox
        Me.btnAllColors = New System.Windows.Forms.Button
        Me.btnAllGroups = New System.Windows.Forms.Button
        Me.pbEnqueuingPaused = New System.Windows.Forms.PictureBox
        Me.btnPlstByGroup = New System.Windows.Forms.Button
        Me.btnPlstByCol = New System.Windows.Forms.Button
        Me.lblPlstSelectionBy = New System.Windows.Forms.Label
        Me.lblTrackPos = New System.Windows.Forms.Label
        Me.lblRandom = New System.Windows.Forms.Label
        Me.lblRepeat = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblRemaining = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.WinAMPStatus = New System.Windows.Forms.Label
        Me.lblVolume = New System.Windows.Forms.Label
        Me.rtbPlstByColors = New System.Windows.Forms.RichTextBox
        Me.lblBalance = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlBottomPanel = New System.Windows.Forms.Panel
        Me.BottomCenterPanel = New System.Windows.Forms.Panel
        Me.pbSelectMore = New System.Windows.Forms.PictureBox
        Me.pbMoveDown = New System.Windows.Forms.PictureBox
        Me.pbMoveUp = New System.Windows.Forms.PictureBox
        Me.lblResetColor = New System.Windows.Forms.Label
        Me.pbDeleteAllBut = New System.Windows.Forms.PictureBox
        Me.pbOpenWith = New System.Windows.Forms.PictureBox
        Me.pbEditTab = New System.Windows.Forms.PictureBox
        Me.pbColorsTab = New System.Windows.Forms.PictureBox
        Me.pbGroupChange = New System.Windows.Forms.PictureBox
        Me.pbGroupNew = New System.Windows.Forms.PictureBox
        Me.pbGroupsTab = New System.Windows.Forms.PictureBox
        Me.pbSelectInvert = New System.Windows.Forms.PictureBox
        Me.pbSelectNone = New System.Windows.Forms.PictureBox
        Me.pbSelectAll = New System.Windows.Forms.PictureBox
        Me.pbSelectTab = New System.Windows.Forms.PictureBox
        Me.pbFilesTab = New System.Windows.Forms.PictureBox
        Me.pbID3 = New System.Windows.Forms.PictureBox
        Me.pbDelete = New System.Windows.Forms.PictureBox
        Me.pbOpenFile = New System.Windows.Forms.PictureBox
        Me.pbColors = New System.Windows.Forms.PictureBox
        Me.cmsRightPanelOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetPanelSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiHideRightPanel = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchActivator = New System.Windows.Forms.Timer(Me.components)
        Me.FormResizeUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIconMouseHover = New System.Windows.Forms.Timer(Me.components)
        Me.cmsSelect = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSelectWhere = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSelectButWhere = New System.Windows.Forms.ToolStripMenuItem
        Me.TrayMenuUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.FormWinStateRestoringReset = New System.Windows.Forms.Timer(Me.components)
        Me.fswWatcher = New System.IO.FileSystemWatcher
        Me.FilesCreatedUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.FilesDeletedUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.FilesRenamedUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFFFR = New System.Windows.Forms.Timer(Me.components)
        Me.cmsFFFRJumpLen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.JumpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tstbJumpLen = New System.Windows.Forms.ToolStripTextBox
        Me.tsmiApplyJumpLen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.SToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFFFRInterval = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FRFFJumpIntervalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TypemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tstbInterval = New System.Windows.Forms.ToolStripTextBox
        Me.tsmiApplyInterval = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.MsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MsToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenuStrip1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.cmsTrayMenu.SuspendLayout()
        Me.cmsFiles.SuspendLayout()
        Me.cmsColors.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.cmsPlstRestrictions.SuspendLayout()
        Me.pnlRightPanel.SuspendLayout()
        CType(Me.pbRightPanelOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRightPanelIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDelete.SuspendLayout()
        Me.cmsOpenWith.SuspendLayout()
        Me.WinampPanel.SuspendLayout()
        CType(Me.pbMan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbNextTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbACC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSearchIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRandom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEnqueuingPaused, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomPanel.SuspendLayout()
        Me.BottomCenterPanel.SuspendLayout()
        CType(Me.pbSelectMore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMoveDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMoveUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDeleteAllBut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbOpenWith, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEditTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbColorsTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGroupChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGroupNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGroupsTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSelectInvert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSelectNone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSelectTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFilesTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbID3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbOpenFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRightPanelOptions.SuspendLayout()
        Me.cmsSelect.SuspendLayout()
        CType(Me.fswWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFFFRJumpLen.SuspendLayout()
        Me.cmsFFFRInterval.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenuStrip1
        '
        Me.MainMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiEdit, Me.tsmiEnqueuing, Me.tsmiView, Me.tsmiHelpMenu, Me.ToolStripMenuItem3, Me.tstbListName, Me.tsmiPlstNameButton, Me.tsmiNowPlaying})
        Me.MainMenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip1.Name = "MainMenuStrip1"
        Me.MainMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainMenuStrip1.Size = New System.Drawing.Size(925, 27)
        Me.MainMenuStrip1.TabIndex = 0
        Me.MainMenuStrip1.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNewList, Me.tsmiOpenList, Me.tsmiSaveList, Me.tsmiSaveListAs, Me.ToolStripSeparator9, Me.tsmiClearList, Me.ToolStripMenuItem8, Me.SynchronizationToolStripMenuItem, Me.ManageMonitoredFoldersToolStripMenuItem, Me.ToolStripSeparator24, Me.tsmiImportFiles, Me.tsmiImportLocation, Me.ToolStripSeparator2, Me.tsmiExitMenu})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(37, 23)
        Me.tsmiFile.Text = "&File"
        '
        'tsmiNewList
        '
        Me.tsmiNewList.Name = "tsmiNewList"
        Me.tsmiNewList.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmiNewList.Size = New System.Drawing.Size(271, 22)
        Me.tsmiNewList.Text = "&New List"
        '
        'tsmiOpenList
        '
        Me.tsmiOpenList.Name = "tsmiOpenList"
        Me.tsmiOpenList.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmiOpenList.Size = New System.Drawing.Size(271, 22)
        Me.tsmiOpenList.Text = "&Open List..."
        '
        'tsmiSaveList
        '
        Me.tsmiSaveList.Name = "tsmiSaveList"
        Me.tsmiSaveList.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmiSaveList.Size = New System.Drawing.Size(271, 22)
        Me.tsmiSaveList.Text = "Save List"
        '
        'tsmiSaveListAs
        '
        Me.tsmiSaveListAs.Name = "tsmiSaveListAs"
        Me.tsmiSaveListAs.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmiSaveListAs.Size = New System.Drawing.Size(271, 22)
        Me.tsmiSaveListAs.Text = "&Save List As..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(268, 6)
        '
        'tsmiClearList
        '
        Me.tsmiClearList.Name = "tsmiClearList"
        Me.tsmiClearList.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.tsmiClearList.Size = New System.Drawing.Size(271, 22)
        Me.tsmiClearList.Text = "Clear List"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(268, 6)
        '
        'SynchronizationToolStripMenuItem
        '
        Me.SynchronizationToolStripMenuItem.Enabled = False
        Me.SynchronizationToolStripMenuItem.Name = "SynchronizationToolStripMenuItem"
        Me.SynchronizationToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SynchronizationToolStripMenuItem.Text = "Synchronization :"
        '
        'ManageMonitoredFoldersToolStripMenuItem
        '
        Me.ManageMonitoredFoldersToolStripMenuItem.Name = "ManageMonitoredFoldersToolStripMenuItem"
        Me.ManageMonitoredFoldersToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ManageMonitoredFoldersToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ManageMonitoredFoldersToolStripMenuItem.Text = "Manage Monitored Folders..."
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(268, 6)
        '
        'tsmiImportFiles
        '
        Me.tsmiImportFiles.Name = "tsmiImportFiles"
        Me.tsmiImportFiles.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmiImportFiles.Size = New System.Drawing.Size(271, 22)
        Me.tsmiImportFiles.Text = "Import &Files..."
        '
        'tsmiImportLocation
        '
        Me.tsmiImportLocation.Name = "tsmiImportLocation"
        Me.tsmiImportLocation.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmiImportLocation.Size = New System.Drawing.Size(271, 22)
        Me.tsmiImportLocation.Text = "Import &Location..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(268, 6)
        '
        'tsmiExitMenu
        '
        Me.tsmiExitMenu.Name = "tsmiExitMenu"
        Me.tsmiExitMenu.Size = New System.Drawing.Size(271, 22)
        Me.tsmiExitMenu.Text = "&Exit"
        '
        'tsmiEdit
        '
        Me.tsmiEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSortTracks, Me.ToolStripSeparator5, Me.tsmiMainMenuSelectAll, Me.tsmiMainMenuDeleteSelected, Me.tsmiMainMenuDeleteAllButSelected, Me.ResetTimesPlayedPropertyToolStripMenuItem, Me.tsmiMainMenuEditTags, Me.ToolStripSeparator6, Me.tsmiUpdateList, Me.ToolStripSeparator19, Me.tsmiRunConfig, Me.tsmiSettings})
        Me.tsmiEdit.Name = "tsmiEdit"
        Me.tsmiEdit.Size = New System.Drawing.Size(39, 23)
        Me.tsmiEdit.Text = "&Edit"
        '
        'tsmiSortTracks
        '
        Me.tsmiSortTracks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ByIndex, Me.ByName, Me.ByAlbum, Me.ByGenre, Me.ByRating, Me.ByTimesPlayed, Me.ByExtension, Me.ToolStripMenuItem1, Me.tsmiAscending, Me.tsmiDescending})
        Me.tsmiSortTracks.Name = "tsmiSortTracks"
        Me.tsmiSortTracks.Size = New System.Drawing.Size(584, 22)
        Me.tsmiSortTracks.Text = "Sort &Tracks"
        '
        'ByIndex
        '
        Me.ByIndex.Checked = True
        Me.ByIndex.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ByIndex.Name = "ByIndex"
        Me.ByIndex.Size = New System.Drawing.Size(160, 22)
        Me.ByIndex.Text = "By &Index"
        Me.ByIndex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ByName
        '
        Me.ByName.Name = "ByName"
        Me.ByName.Size = New System.Drawing.Size(160, 22)
        Me.ByName.Text = "By &Name"
        '
        'ByAlbum
        '
        Me.ByAlbum.Name = "ByAlbum"
        Me.ByAlbum.Size = New System.Drawing.Size(160, 22)
        Me.ByAlbum.Text = "By &Album"
        '
        'ByGenre
        '
        Me.ByGenre.Name = "ByGenre"
        Me.ByGenre.Size = New System.Drawing.Size(160, 22)
        Me.ByGenre.Text = "By &Genre"
        '
        'ByRating
        '
        Me.ByRating.Name = "ByRating"
        Me.ByRating.Size = New System.Drawing.Size(160, 22)
        Me.ByRating.Text = "By &Rating"
        '
        'ByTimesPlayed
        '
        Me.ByTimesPlayed.Name = "ByTimesPlayed"
        Me.ByTimesPlayed.Size = New System.Drawing.Size(160, 22)
        Me.ByTimesPlayed.Text = "By &Times Played"
        '
        'ByExtension
        '
        Me.ByExtension.Name = "ByExtension"
        Me.ByExtension.Size = New System.Drawing.Size(160, 22)
        Me.ByExtension.Text = "By &Extension"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'tsmiAscending
        '
        Me.tsmiAscending.Checked = True
        Me.tsmiAscending.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiAscending.Name = "tsmiAscending"
        Me.tsmiAscending.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAscending.Text = "A&scending"
        '
        'tsmiDescending
        '
        Me.tsmiDescending.Name = "tsmiDescending"
        Me.tsmiDescending.Size = New System.Drawing.Size(160, 22)
        Me.tsmiDescending.Text = "&Descending"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(581, 6)
        '
        'tsmiMainMenuSelectAll
        '
        Me.tsmiMainMenuSelectAll.Name = "tsmiMainMenuSelectAll"
        Me.tsmiMainMenuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmiMainMenuSelectAll.Size = New System.Drawing.Size(584, 22)
        Me.tsmiMainMenuSelectAll.Text = "Select &All"
        '
        'tsmiMainMenuDeleteSelected
        '
        Me.tsmiMainMenuDeleteSelected.Name = "tsmiMainMenuDeleteSelected"
        Me.tsmiMainMenuDeleteSelected.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.tsmiMainMenuDeleteSelected.Size = New System.Drawing.Size(584, 22)
        Me.tsmiMainMenuDeleteSelected.Text = "&Delete Selected"
        '
        'tsmiMainMenuDeleteAllButSelected
        '
        Me.tsmiMainMenuDeleteAllButSelected.Name = "tsmiMainMenuDeleteAllButSelected"
        Me.tsmiMainMenuDeleteAllButSelected.Size = New System.Drawing.Size(584, 22)
        Me.tsmiMainMenuDeleteAllButSelected.Text = "Delete All &But Selected"
        '
        'ResetTimesPlayedPropertyToolStripMenuItem
        '
        Me.ResetTimesPlayedPropertyToolStripMenuItem.Name = "ResetTimesPlayedPropertyToolStripMenuItem"
        Me.ResetTimesPlayedPropertyToolStripMenuItem.Size = New System.Drawing.Size(584, 22)
        Me.ResetTimesPlayedPropertyToolStripMenuItem.Text = "Reset Selected Times Played Values"
        '
        'tsmiMainMenuEditTags
        '
        Me.tsmiMainMenuEditTags.Name = "tsmiMainMenuEditTags"
        Me.tsmiMainMenuEditTags.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmiMainMenuEditTags.Size = New System.Drawing.Size(584, 22)
        Me.tsmiMainMenuEditTags.Text = "&Edit Tags"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(581, 6)
        '
        'tsmiUpdateList
        '
        Me.tsmiUpdateList.Name = "tsmiUpdateList"
        Me.tsmiUpdateList.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.tsmiUpdateList.Size = New System.Drawing.Size(584, 22)
        Me.tsmiUpdateList.Text = "Update List [ Find New Files In Monitored Folders And Update Info About Already L" & _
            "isted ]"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(581, 6)
        '
        'tsmiRunConfig
        '
        Me.tsmiRunConfig.Name = "tsmiRunConfig"
        Me.tsmiRunConfig.Size = New System.Drawing.Size(584, 22)
        Me.tsmiRunConfig.Text = "Run Configuration &Wizard"
        '
        'tsmiSettings
        '
        Me.tsmiSettings.Name = "tsmiSettings"
        Me.tsmiSettings.Size = New System.Drawing.Size(584, 22)
        Me.tsmiSettings.Text = "&Settings"
        '
        'tsmiEnqueuing
        '
        Me.tsmiEnqueuing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiStartEnqueuing, Me.tsmiStopEnqueuing, Me.ToolStripSeparator26, Me.ClearAllRestrictionsEnqEverythingToolStripMenuItem})
        Me.tsmiEnqueuing.Name = "tsmiEnqueuing"
        Me.tsmiEnqueuing.Size = New System.Drawing.Size(76, 23)
        Me.tsmiEnqueuing.Text = "Enqueuing"
        '
        'tsmiStartEnqueuing
        '
        Me.tsmiStartEnqueuing.Name = "tsmiStartEnqueuing"
        Me.tsmiStartEnqueuing.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmiStartEnqueuing.Size = New System.Drawing.Size(275, 22)
        Me.tsmiStartEnqueuing.Text = "Start Auto Enqueuing"
        '
        'tsmiStopEnqueuing
        '
        Me.tsmiStopEnqueuing.Enabled = False
        Me.tsmiStopEnqueuing.Name = "tsmiStopEnqueuing"
        Me.tsmiStopEnqueuing.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmiStopEnqueuing.Size = New System.Drawing.Size(275, 22)
        Me.tsmiStopEnqueuing.Text = "Stop Auto Enqueuing"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(272, 6)
        '
        'ClearAllRestrictionsEnqEverythingToolStripMenuItem
        '
        Me.ClearAllRestrictionsEnqEverythingToolStripMenuItem.Name = "ClearAllRestrictionsEnqEverythingToolStripMenuItem"
        Me.ClearAllRestrictionsEnqEverythingToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.ClearAllRestrictionsEnqEverythingToolStripMenuItem.Text = "Clear All Restrictions (Enq. Everything)"
        '
        'tsmiView
        '
        Me.tsmiView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMainMenuSelectCurr, Me.ToolStripSeparator22, Me.tsmiManualPlaylistWindow, Me.tsmiShowLyrics, Me.tsmiShowPaths, Me.ToolStripSeparator1, Me.tsmiCenterForm, Me.ToolStripSeparator18, Me.tsmiResetFormSize, Me.ResetColumnsSizeToolStripMenuItem, Me.ResetPanelsWidthsToolStripMenuItem, Me.ToolStripMenuItem4, Me.tsmiHideFromTaskbar, Me.tsmiAlwaysShowTrayIcon, Me.ToolStripMenuItem6, Me.tsmiLock})
        Me.tsmiView.Name = "tsmiView"
        Me.tsmiView.Size = New System.Drawing.Size(44, 23)
        Me.tsmiView.Text = "&View"
        '
        'tsmiMainMenuSelectCurr
        '
        Me.tsmiMainMenuSelectCurr.Name = "tsmiMainMenuSelectCurr"
        Me.tsmiMainMenuSelectCurr.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmiMainMenuSelectCurr.Size = New System.Drawing.Size(267, 22)
        Me.tsmiMainMenuSelectCurr.Text = "Select Current Track"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(264, 6)
        '
        'tsmiManualPlaylistWindow
        '
        Me.tsmiManualPlaylistWindow.Name = "tsmiManualPlaylistWindow"
        Me.tsmiManualPlaylistWindow.Size = New System.Drawing.Size(267, 22)
        Me.tsmiManualPlaylistWindow.Text = "Manual Playlist Window"
        '
        'tsmiShowLyrics
        '
        Me.tsmiShowLyrics.Name = "tsmiShowLyrics"
        Me.tsmiShowLyrics.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmiShowLyrics.Size = New System.Drawing.Size(267, 22)
        Me.tsmiShowLyrics.Text = "&Show Lyrics"
        '
        'tsmiShowPaths
        '
        Me.tsmiShowPaths.Name = "tsmiShowPaths"
        Me.tsmiShowPaths.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmiShowPaths.Size = New System.Drawing.Size(267, 22)
        Me.tsmiShowPaths.Text = "Show &Paths"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(264, 6)
        '
        'tsmiCenterForm
        '
        Me.tsmiCenterForm.Name = "tsmiCenterForm"
        Me.tsmiCenterForm.Size = New System.Drawing.Size(267, 22)
        Me.tsmiCenterForm.Text = "&Center Window"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(264, 6)
        '
        'tsmiResetFormSize
        '
        Me.tsmiResetFormSize.Name = "tsmiResetFormSize"
        Me.tsmiResetFormSize.Size = New System.Drawing.Size(267, 22)
        Me.tsmiResetFormSize.Text = "&Reset Window Size"
        '
        'ResetColumnsSizeToolStripMenuItem
        '
        Me.ResetColumnsSizeToolStripMenuItem.Name = "ResetColumnsSizeToolStripMenuItem"
        Me.ResetColumnsSizeToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ResetColumnsSizeToolStripMenuItem.Text = "Reset Columns"
        '
        'ResetPanelsWidthsToolStripMenuItem
        '
        Me.ResetPanelsWidthsToolStripMenuItem.Name = "ResetPanelsWidthsToolStripMenuItem"
        Me.ResetPanelsWidthsToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ResetPanelsWidthsToolStripMenuItem.Text = "Reset Panels Widths"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(264, 6)
        '
        'tsmiHideFromTaskbar
        '
        Me.tsmiHideFromTaskbar.Name = "tsmiHideFromTaskbar"
        Me.tsmiHideFromTaskbar.Size = New System.Drawing.Size(267, 22)
        Me.tsmiHideFromTaskbar.Text = "&Hide From Taskbar When Minimized"
        '
        'tsmiAlwaysShowTrayIcon
        '
        Me.tsmiAlwaysShowTrayIcon.Name = "tsmiAlwaysShowTrayIcon"
        Me.tsmiAlwaysShowTrayIcon.Size = New System.Drawing.Size(267, 22)
        Me.tsmiAlwaysShowTrayIcon.Text = "&Always Show Tray Icon"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(264, 6)
        '
        'tsmiLock
        '
        Me.tsmiLock.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLockAll, Me.ToolStripSeparator4, Me.tsmiLockSize, Me.tsmiLockPos})
        Me.tsmiLock.Name = "tsmiLock"
        Me.tsmiLock.Size = New System.Drawing.Size(267, 22)
        Me.tsmiLock.Text = "&Lock"
        '
        'tsmiLockAll
        '
        Me.tsmiLockAll.Name = "tsmiLockAll"
        Me.tsmiLockAll.Size = New System.Drawing.Size(128, 22)
        Me.tsmiLockAll.Text = "&All / None"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(125, 6)
        '
        'tsmiLockSize
        '
        Me.tsmiLockSize.Name = "tsmiLockSize"
        Me.tsmiLockSize.Size = New System.Drawing.Size(128, 22)
        Me.tsmiLockSize.Text = "&Size"
        '
        'tsmiLockPos
        '
        Me.tsmiLockPos.Name = "tsmiLockPos"
        Me.tsmiLockPos.Size = New System.Drawing.Size(128, 22)
        Me.tsmiLockPos.Text = "&Position"
        '
        'tsmiHelpMenu
        '
        Me.tsmiHelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRunQuickTutorial, Me.tsmiIfYouLikeDPC, Me.tsmiAbout})
        Me.tsmiHelpMenu.Name = "tsmiHelpMenu"
        Me.tsmiHelpMenu.Size = New System.Drawing.Size(44, 23)
        Me.tsmiHelpMenu.Text = "&Help"
        '
        'tsmiRunQuickTutorial
        '
        Me.tsmiRunQuickTutorial.Name = "tsmiRunQuickTutorial"
        Me.tsmiRunQuickTutorial.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiRunQuickTutorial.Size = New System.Drawing.Size(192, 22)
        Me.tsmiRunQuickTutorial.Text = "Run Quick &Tutorial"
        '
        'tsmiIfYouLikeDPC
        '
        Me.tsmiIfYouLikeDPC.Name = "tsmiIfYouLikeDPC"
        Me.tsmiIfYouLikeDPC.Size = New System.Drawing.Size(192, 22)
        Me.tsmiIfYouLikeDPC.Text = "If You Like DPC..."
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(192, 22)
        Me.tsmiAbout.Text = "&About DPC"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(35, 23)
        Me.ToolStripMenuItem3.Text = "&OK"
        '
        'tstbListName
        '
        Me.tstbListName.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tstbListName.AutoSize = False
        Me.tstbListName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tstbListName.MaxLength = 35
        Me.tstbListName.Name = "tstbListName"
        Me.tstbListName.Size = New System.Drawing.Size(150, 22)
        Me.tstbListName.Text = "UnnamedList1"
        Me.tstbListName.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tsmiPlstNameButton
        '
        Me.tsmiPlstNameButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmiPlstNameButton.AutoSize = False
        Me.tsmiPlstNameButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiPlstNameButton.Name = "tsmiPlstNameButton"
        Me.tsmiPlstNameButton.Size = New System.Drawing.Size(65, 23)
        Me.tsmiPlstNameButton.Text = "&List Name:"
        '
        'tsmiNowPlaying
        '
        Me.tsmiNowPlaying.AutoSize = False
        Me.tsmiNowPlaying.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiNowPlaying.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiNowPlaying.Name = "tsmiNowPlaying"
        Me.tsmiNowPlaying.Size = New System.Drawing.Size(100, 23)
        Me.tsmiNowPlaying.Text = "nothing"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslState, Me.tspbProgressBar, Me.tsslProgressLabel, Me.tsslSeparator, Me.ToolStripStatusLabel3, Me.tsmiEnqueuingFilesCount, Me.ToolStripStatusLabel5, Me.tsslFilesCount, Me.tsslFilesQuota, Me.tsslListName, Me.ToolStripStatusLabel2, Me.tsslGroupsCount, Me.tsslGroupsLabel, Me.tssbGroupsNames, Me.ToolStripStatusLabel1, Me.tssbDeleteGroup, Me.tssbAlbums, Me.tssbLyrics})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 667)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(925, 22)
        Me.StatusStrip.TabIndex = 1
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'tsslState
        '
        Me.tsslState.Name = "tsslState"
        Me.tsslState.Size = New System.Drawing.Size(38, 17)
        Me.tsslState.Text = "Saved"
        '
        'tspbProgressBar
        '
        Me.tspbProgressBar.AutoSize = False
        Me.tspbProgressBar.Name = "tspbProgressBar"
        Me.tspbProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.tspbProgressBar.Value = 100
        '
        'tsslProgressLabel
        '
        Me.tsslProgressLabel.AutoSize = False
        Me.tsslProgressLabel.Name = "tsslProgressLabel"
        Me.tsslProgressLabel.Size = New System.Drawing.Size(35, 17)
        Me.tsslProgressLabel.Text = "100%"
        '
        'tsslSeparator
        '
        Me.tsslSeparator.Name = "tsslSeparator"
        Me.tsslSeparator.Size = New System.Drawing.Size(12, 17)
        Me.tsslSeparator.Text = "-"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel3.Text = "Enqueuing"
        '
        'tsmiEnqueuingFilesCount
        '
        Me.tsmiEnqueuingFilesCount.Name = "tsmiEnqueuingFilesCount"
        Me.tsmiEnqueuingFilesCount.Size = New System.Drawing.Size(13, 17)
        Me.tsmiEnqueuingFilesCount.Text = "0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(18, 17)
        Me.ToolStripStatusLabel5.Text = "of"
        '
        'tsslFilesCount
        '
        Me.tsslFilesCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslFilesCount.Name = "tsslFilesCount"
        Me.tsslFilesCount.Size = New System.Drawing.Size(13, 17)
        Me.tsslFilesCount.Text = "0"
        Me.tsslFilesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsslFilesQuota
        '
        Me.tsslFilesQuota.Name = "tsslFilesQuota"
        Me.tsslFilesQuota.Size = New System.Drawing.Size(70, 17)
        Me.tsslFilesQuota.Text = "file/s in list :"
        '
        'tsslListName
        '
        Me.tsslListName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsslListName.Name = "tsslListName"
        Me.tsslListName.Size = New System.Drawing.Size(83, 17)
        Me.tsslListName.Text = "UnnamedList1"
        Me.tsslListName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel2.Text = "-"
        '
        'tsslGroupsCount
        '
        Me.tsslGroupsCount.Name = "tsslGroupsCount"
        Me.tsslGroupsCount.Size = New System.Drawing.Size(13, 17)
        Me.tsslGroupsCount.Text = "0"
        '
        'tsslGroupsLabel
        '
        Me.tsslGroupsLabel.Name = "tsslGroupsLabel"
        Me.tsslGroupsLabel.Size = New System.Drawing.Size(56, 17)
        Me.tsslGroupsLabel.Text = "Group/s :"
        '
        'tssbGroupsNames
        '
        Me.tssbGroupsNames.AutoSize = False
        Me.tssbGroupsNames.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tssbGroupsNames.DropDown = Me.cmsGroupsNames
        Me.tssbGroupsNames.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssbGroupsNames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbGroupsNames.Name = "tssbGroupsNames"
        Me.tssbGroupsNames.Size = New System.Drawing.Size(115, 20)
        Me.tssbGroupsNames.ToolTipText = "List of groups. Click one to select all it's subitems."
        '
        'cmsGroupsNames
        '
        Me.cmsGroupsNames.Name = "cmsGroupsNames"
        Me.cmsGroupsNames.OwnerItem = Me.tssbGroupsNames
        Me.cmsGroupsNames.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsGroupsNames.Size = New System.Drawing.Size(61, 4)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'tssbDeleteGroup
        '
        Me.tssbDeleteGroup.AutoSize = False
        Me.tssbDeleteGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tssbDeleteGroup.DropDown = Me.cmsDeleteGroup
        Me.tssbDeleteGroup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssbDeleteGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbDeleteGroup.Name = "tssbDeleteGroup"
        Me.tssbDeleteGroup.Size = New System.Drawing.Size(100, 20)
        Me.tssbDeleteGroup.ToolTipText = "List of groups. Click one to delete it."
        '
        'cmsDeleteGroup
        '
        Me.cmsDeleteGroup.Name = "cmsDeleteGroup"
        Me.cmsDeleteGroup.OwnerItem = Me.tssbDeleteGroup
        Me.cmsDeleteGroup.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsDeleteGroup.Size = New System.Drawing.Size(61, 4)
        '
        'tssbAlbums
        '
        Me.tssbAlbums.AutoSize = False
        Me.tssbAlbums.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tssbAlbums.DropDownButtonWidth = 0
        Me.tssbAlbums.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssbAlbums.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbAlbums.Name = "tssbAlbums"
        Me.tssbAlbums.Size = New System.Drawing.Size(62, 20)
        '
        'tssbLyrics
        '
        Me.tssbLyrics.AutoSize = False
        Me.tssbLyrics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tssbLyrics.DropDownButtonWidth = 0
        Me.tssbLyrics.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssbLyrics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssbLyrics.Name = "tssbLyrics"
        Me.tssbLyrics.Size = New System.Drawing.Size(58, 20)
        Me.tssbLyrics.ToolTipText = "Show/Hide window with your lyrics."
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.cmsTrayMenu
        '
        'cmsTrayMenu
        '
        Me.cmsTrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTrayShowHide, Me.ToolStripSeparator8, Me.tsmiTrayStartEnq, Me.tsmiTrayStopEnq, Me.ToolStripSeparator20, Me.tsmiTrayNextTrack, Me.tsmiTrayShowCurrTrack, Me.tsmiTrayShowCurrInExplorer, Me.tsmiTrayRating, Me.ToolStripSeparator21, Me.tsmiTrayPlayPause, Me.tsmiTrayStop, Me.tsmiTrayWinampOther, Me.ToolStripSeparator12, Me.tsmiTrayRandom, Me.tsmiTrayRepeat, Me.ToolStripSeparator14, Me.tsmiTrayShowLyrics, Me.tsmiTrayShowPlstWnd, Me.ToolStripSeparator7, Me.tsmiTrayIfYouLikeDPC, Me.tsmiTrayHelp, Me.tsmiTrayExit})
        Me.cmsTrayMenu.Name = "TrayMenu"
        Me.cmsTrayMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsTrayMenu.Size = New System.Drawing.Size(246, 448)
        '
        'tsmiTrayShowHide
        '
        Me.tsmiTrayShowHide.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiTrayShowHide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmiTrayShowHide.Name = "tsmiTrayShowHide"
        Me.tsmiTrayShowHide.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayShowHide.Text = "Show"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(242, 6)
        '
        'tsmiTrayStartEnq
        '
        Me.tsmiTrayStartEnq.BackColor = System.Drawing.SystemColors.Control
        Me.tsmiTrayStartEnq.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiTrayStartEnq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmiTrayStartEnq.Name = "tsmiTrayStartEnq"
        Me.tsmiTrayStartEnq.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayStartEnq.Text = "Start Auto Enqueuing"
        '
        'tsmiTrayStopEnq
        '
        Me.tsmiTrayStopEnq.BackColor = System.Drawing.SystemColors.Control
        Me.tsmiTrayStopEnq.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiTrayStopEnq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmiTrayStopEnq.Name = "tsmiTrayStopEnq"
        Me.tsmiTrayStopEnq.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayStopEnq.Text = "Stop Auto Enqueuing"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(242, 6)
        '
        'tsmiTrayNextTrack
        '
        Me.tsmiTrayNextTrack.BackColor = System.Drawing.SystemColors.Control
        Me.tsmiTrayNextTrack.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiTrayNextTrack.ForeColor = System.Drawing.Color.Blue
        Me.tsmiTrayNextTrack.Name = "tsmiTrayNextTrack"
        Me.tsmiTrayNextTrack.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayNextTrack.Text = "Next Track"
        '
        'tsmiTrayShowCurrTrack
        '
        Me.tsmiTrayShowCurrTrack.BackColor = System.Drawing.SystemColors.Control
        Me.tsmiTrayShowCurrTrack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmiTrayShowCurrTrack.Name = "tsmiTrayShowCurrTrack"
        Me.tsmiTrayShowCurrTrack.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayShowCurrTrack.Text = "Show Current Track In DPC"
        '
        'tsmiTrayShowCurrInExplorer
        '
        Me.tsmiTrayShowCurrInExplorer.Name = "tsmiTrayShowCurrInExplorer"
        Me.tsmiTrayShowCurrInExplorer.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayShowCurrInExplorer.Text = "Show Current Track In Explorer"
        '
        'tsmiTrayRating
        '
        Me.tsmiTrayRating.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTrayRating5, Me.tsmiTrayRating4, Me.tsmiTrayRating3, Me.tsmiTrayRating2, Me.tsmiTrayRating1, Me.tsmiTrayRating0})
        Me.tsmiTrayRating.Name = "tsmiTrayRating"
        Me.tsmiTrayRating.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayRating.Text = "Rate Current Track"
        '
        'tsmiTrayRating5
        '
        Me.tsmiTrayRating5.Name = "tsmiTrayRating5"
        Me.tsmiTrayRating5.Size = New System.Drawing.Size(77, 22)
        Me.tsmiTrayRating5.Text = " "
        '
        'tsmiTrayRating4
        '
        Me.tsmiTrayRating4.Name = "tsmiTrayRating4"
        Me.tsmiTrayRating4.Size = New System.Drawing.Size(77, 22)
        Me.tsmiTrayRating4.Text = " "
        '
        'tsmiTrayRating3
        '
        Me.tsmiTrayRating3.Name = "tsmiTrayRating3"
        Me.tsmiTrayRating3.Size = New System.Drawing.Size(77, 22)
        Me.tsmiTrayRating3.Text = " "
        '
        'tsmiTrayRating2
        '
        Me.tsmiTrayRating2.Name = "tsmiTrayRating2"
        Me.tsmiTrayRating2.Size = New System.Drawing.Size(77, 22)
        Me.tsmiTrayRating2.Text = " "
        '
        'tsmiTrayRating1
        '
        Me.tsmiTrayRating1.Name = "tsmiTrayRating1"
        Me.tsmiTrayRating1.Size = New System.Drawing.Size(77, 22)
        Me.tsmiTrayRating1.Text = " "
        '
        'tsmiTrayRating0
        '
        Me.tsmiTrayRating0.Name = "tsmiTrayRating0"
        Me.tsmiTrayRating0.Size = New System.Drawing.Size(77, 22)
        Me.tsmiTrayRating0.Text = " "
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(242, 6)
        '
        'tsmiTrayPlayPause
        '
        Me.tsmiTrayPlayPause.ForeColor = System.Drawing.Color.Green
        Me.tsmiTrayPlayPause.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayPlayPause.Name = "tsmiTrayPlayPause"
        Me.tsmiTrayPlayPause.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayPlayPause.Text = "Play"
        '
        'tsmiTrayStop
        '
        Me.tsmiTrayStop.ForeColor = System.Drawing.Color.Red
        Me.tsmiTrayStop.Image = CType(resources.GetObject("tsmiTrayStop.Image"), System.Drawing.Image)
        Me.tsmiTrayStop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayStop.Name = "tsmiTrayStop"
        Me.tsmiTrayStop.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayStop.Text = "Stop"
        '
        'tsmiTrayWinampOther
        '
        Me.tsmiTrayWinampOther.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTrayVolumeUp, Me.tsmiTrayVolumeDown, Me.tsmiTrayBalanceLeft, Me.tsmiTrayBalanceRight, Me.tsmiTrayBalanceCenter})
        Me.tsmiTrayWinampOther.Name = "tsmiTrayWinampOther"
        Me.tsmiTrayWinampOther.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayWinampOther.Text = "Winamp Other"
        '
        'tsmiTrayVolumeUp
        '
        Me.tsmiTrayVolumeUp.Name = "tsmiTrayVolumeUp"
        Me.tsmiTrayVolumeUp.Size = New System.Drawing.Size(193, 22)
        Me.tsmiTrayVolumeUp.Text = "Vol +"
        '
        'tsmiTrayVolumeDown
        '
        Me.tsmiTrayVolumeDown.Name = "tsmiTrayVolumeDown"
        Me.tsmiTrayVolumeDown.Size = New System.Drawing.Size(193, 22)
        Me.tsmiTrayVolumeDown.Text = "Vol -"
        '
        'tsmiTrayBalanceLeft
        '
        Me.tsmiTrayBalanceLeft.Name = "tsmiTrayBalanceLeft"
        Me.tsmiTrayBalanceLeft.Size = New System.Drawing.Size(193, 22)
        Me.tsmiTrayBalanceLeft.Text = "Balance L <-"
        '
        'tsmiTrayBalanceRight
        '
        Me.tsmiTrayBalanceRight.Name = "tsmiTrayBalanceRight"
        Me.tsmiTrayBalanceRight.Size = New System.Drawing.Size(193, 22)
        Me.tsmiTrayBalanceRight.Text = "Balance -> R"
        '
        'tsmiTrayBalanceCenter
        '
        Me.tsmiTrayBalanceCenter.Name = "tsmiTrayBalanceCenter"
        Me.tsmiTrayBalanceCenter.Size = New System.Drawing.Size(193, 22)
        Me.tsmiTrayBalanceCenter.Text = "Balance -> CENTER <-"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(242, 6)
        '
        'tsmiTrayRandom
        '
        Me.tsmiTrayRandom.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayRandom.Name = "tsmiTrayRandom"
        Me.tsmiTrayRandom.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayRandom.Text = "Random"
        '
        'tsmiTrayRepeat
        '
        Me.tsmiTrayRepeat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTrayRepeatDisabled, Me.tsmiTrayRepeatTrack, Me.tsmiTrayRepeatAll})
        Me.tsmiTrayRepeat.Image = CType(resources.GetObject("tsmiTrayRepeat.Image"), System.Drawing.Image)
        Me.tsmiTrayRepeat.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayRepeat.Name = "tsmiTrayRepeat"
        Me.tsmiTrayRepeat.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayRepeat.Text = "Repeat"
        '
        'tsmiTrayRepeatDisabled
        '
        Me.tsmiTrayRepeatDisabled.Image = CType(resources.GetObject("tsmiTrayRepeatDisabled.Image"), System.Drawing.Image)
        Me.tsmiTrayRepeatDisabled.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayRepeatDisabled.Name = "tsmiTrayRepeatDisabled"
        Me.tsmiTrayRepeatDisabled.Size = New System.Drawing.Size(171, 24)
        Me.tsmiTrayRepeatDisabled.Text = "Disabled"
        '
        'tsmiTrayRepeatTrack
        '
        Me.tsmiTrayRepeatTrack.Image = CType(resources.GetObject("tsmiTrayRepeatTrack.Image"), System.Drawing.Image)
        Me.tsmiTrayRepeatTrack.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayRepeatTrack.Name = "tsmiTrayRepeatTrack"
        Me.tsmiTrayRepeatTrack.Size = New System.Drawing.Size(171, 24)
        Me.tsmiTrayRepeatTrack.Text = "Enabled [ Track ]"
        '
        'tsmiTrayRepeatAll
        '
        Me.tsmiTrayRepeatAll.Image = CType(resources.GetObject("tsmiTrayRepeatAll.Image"), System.Drawing.Image)
        Me.tsmiTrayRepeatAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayRepeatAll.Name = "tsmiTrayRepeatAll"
        Me.tsmiTrayRepeatAll.Size = New System.Drawing.Size(171, 24)
        Me.tsmiTrayRepeatAll.Text = "Enabled [ All ]"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(242, 6)
        '
        'tsmiTrayShowLyrics
        '
        Me.tsmiTrayShowLyrics.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiTrayShowLyrics.Name = "tsmiTrayShowLyrics"
        Me.tsmiTrayShowLyrics.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayShowLyrics.Text = "Show Lyrics Window"
        '
        'tsmiTrayShowPlstWnd
        '
        Me.tsmiTrayShowPlstWnd.Name = "tsmiTrayShowPlstWnd"
        Me.tsmiTrayShowPlstWnd.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayShowPlstWnd.Text = "Show Playlist Window"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(242, 6)
        '
        'tsmiTrayIfYouLikeDPC
        '
        Me.tsmiTrayIfYouLikeDPC.Name = "tsmiTrayIfYouLikeDPC"
        Me.tsmiTrayIfYouLikeDPC.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayIfYouLikeDPC.Text = "If You Like DPC..."
        '
        'tsmiTrayHelp
        '
        Me.tsmiTrayHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTrayQuickTut, Me.tsmiTrayAboutDPC})
        Me.tsmiTrayHelp.Name = "tsmiTrayHelp"
        Me.tsmiTrayHelp.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayHelp.Text = "Help"
        '
        'tsmiTrayQuickTut
        '
        Me.tsmiTrayQuickTut.Name = "tsmiTrayQuickTut"
        Me.tsmiTrayQuickTut.Size = New System.Drawing.Size(173, 22)
        Me.tsmiTrayQuickTut.Text = "Run Quick &Tutorial"
        '
        'tsmiTrayAboutDPC
        '
        Me.tsmiTrayAboutDPC.Name = "tsmiTrayAboutDPC"
        Me.tsmiTrayAboutDPC.Size = New System.Drawing.Size(173, 22)
        Me.tsmiTrayAboutDPC.Text = "About DPC"
        '
        'tsmiTrayExit
        '
        Me.tsmiTrayExit.Name = "tsmiTrayExit"
        Me.tsmiTrayExit.Size = New System.Drawing.Size(245, 24)
        Me.tsmiTrayExit.Text = "Exit"
        '
        'cmsFiles
        '
        Me.cmsFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpen, Me.tsmiPlayWithWinamp, Me.tsmiAddToPlst, Me.tsmiPlayWith, Me.tsmiShowFolder, Me.ToolStripMenuItem9, Me.tsmiRating, Me.SetColorToolStripMenuItem, Me.tsmiChangeGroup, Me.ToolStripSeparator10, Me.tsmiSelectAll, Me.tsmiInvertSelection, Me.ToolStripSeparator3, Me.tsmiEditTags, Me.tsmiDelete, Me.tsmiDeleteBut, Me.tsmiDeletePermanently, Me.ToolStripSeparator13, Me.tsmiProperties})
        Me.cmsFiles.Name = "cmsFiles"
        Me.cmsFiles.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsFiles.Size = New System.Drawing.Size(245, 358)
        '
        'tsmiOpen
        '
        Me.tsmiOpen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tsmiOpen.Name = "tsmiOpen"
        Me.tsmiOpen.Size = New System.Drawing.Size(244, 22)
        Me.tsmiOpen.Text = "Open"
        '
        'tsmiPlayWithWinamp
        '
        Me.tsmiPlayWithWinamp.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.tsmiPlayWithWinamp.Name = "tsmiPlayWithWinamp"
        Me.tsmiPlayWithWinamp.Size = New System.Drawing.Size(244, 22)
        Me.tsmiPlayWithWinamp.Text = "Play With Winamp"
        '
        'tsmiAddToPlst
        '
        Me.tsmiAddToPlst.ForeColor = System.Drawing.Color.OliveDrab
        Me.tsmiAddToPlst.Name = "tsmiAddToPlst"
        Me.tsmiAddToPlst.Size = New System.Drawing.Size(244, 22)
        Me.tsmiAddToPlst.Text = "Enqueue In Playlist"
        '
        'tsmiPlayWith
        '
        Me.tsmiPlayWith.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChooseYouDefaultApplicationToolStripMenuItem})
        Me.tsmiPlayWith.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tsmiPlayWith.Name = "tsmiPlayWith"
        Me.tsmiPlayWith.Size = New System.Drawing.Size(244, 22)
        Me.tsmiPlayWith.Text = "Open With"
        '
        'ChooseYouDefaultApplicationToolStripMenuItem
        '
        Me.ChooseYouDefaultApplicationToolStripMenuItem.Name = "ChooseYouDefaultApplicationToolStripMenuItem"
        Me.ChooseYouDefaultApplicationToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ChooseYouDefaultApplicationToolStripMenuItem.Text = "Choose an application..."
        '
        'tsmiShowFolder
        '
        Me.tsmiShowFolder.ForeColor = System.Drawing.Color.Black
        Me.tsmiShowFolder.Name = "tsmiShowFolder"
        Me.tsmiShowFolder.Size = New System.Drawing.Size(244, 22)
        Me.tsmiShowFolder.Text = "Show Containing Folder(s)"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(241, 6)
        '
        'tsmiRating
        '
        Me.tsmiRating.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi5Stars, Me.tsmi4Stars, Me.tsmi3Stars, Me.tsmi2Stars, Me.tsmi1Star, Me.tsmi0Stars})
        Me.tsmiRating.Name = "tsmiRating"
        Me.tsmiRating.Size = New System.Drawing.Size(244, 22)
        Me.tsmiRating.Text = "Rating"
        '
        'tsmi5Stars
        '
        Me.tsmi5Stars.BackColor = System.Drawing.SystemColors.Control
        Me.tsmi5Stars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmi5Stars.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmi5Stars.Name = "tsmi5Stars"
        Me.tsmi5Stars.ShortcutKeyDisplayString = ""
        Me.tsmi5Stars.Size = New System.Drawing.Size(67, 22)
        '
        'tsmi4Stars
        '
        Me.tsmi4Stars.BackColor = System.Drawing.SystemColors.Control
        Me.tsmi4Stars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmi4Stars.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmi4Stars.Name = "tsmi4Stars"
        Me.tsmi4Stars.Size = New System.Drawing.Size(67, 22)
        '
        'tsmi3Stars
        '
        Me.tsmi3Stars.BackColor = System.Drawing.SystemColors.Control
        Me.tsmi3Stars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmi3Stars.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmi3Stars.Name = "tsmi3Stars"
        Me.tsmi3Stars.Size = New System.Drawing.Size(67, 22)
        '
        'tsmi2Stars
        '
        Me.tsmi2Stars.BackColor = System.Drawing.SystemColors.Control
        Me.tsmi2Stars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmi2Stars.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmi2Stars.Name = "tsmi2Stars"
        Me.tsmi2Stars.Size = New System.Drawing.Size(67, 22)
        '
        'tsmi1Star
        '
        Me.tsmi1Star.BackColor = System.Drawing.SystemColors.Control
        Me.tsmi1Star.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmi1Star.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmi1Star.Name = "tsmi1Star"
        Me.tsmi1Star.Size = New System.Drawing.Size(67, 22)
        '
        'tsmi0Stars
        '
        Me.tsmi0Stars.BackColor = System.Drawing.SystemColors.Control
        Me.tsmi0Stars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmi0Stars.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmi0Stars.Name = "tsmi0Stars"
        Me.tsmi0Stars.Size = New System.Drawing.Size(67, 22)
        '
        'SetColorToolStripMenuItem
        '
        Me.SetColorToolStripMenuItem.DropDown = Me.cmsColors
        Me.SetColorToolStripMenuItem.Name = "SetColorToolStripMenuItem"
        Me.SetColorToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.SetColorToolStripMenuItem.Text = "Color"
        '
        'cmsColors
        '
        Me.cmsColors.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewUserDefinedColorToolStripMenuItem1, Me.DeleteColorToolStripMenuItem1, Me.ToolStripSeparator17, Me.tsmiNoUserDefinedColors})
        Me.cmsColors.Name = "ContextMenuStrip1"
        Me.cmsColors.OwnerItem = Me.SetColorToolStripMenuItem
        Me.cmsColors.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsColors.Size = New System.Drawing.Size(214, 76)
        '
        'NewUserDefinedColorToolStripMenuItem1
        '
        Me.NewUserDefinedColorToolStripMenuItem1.Name = "NewUserDefinedColorToolStripMenuItem1"
        Me.NewUserDefinedColorToolStripMenuItem1.Size = New System.Drawing.Size(213, 22)
        Me.NewUserDefinedColorToolStripMenuItem1.Text = "New User Defined color..."
        '
        'DeleteColorToolStripMenuItem1
        '
        Me.DeleteColorToolStripMenuItem1.Name = "DeleteColorToolStripMenuItem1"
        Me.DeleteColorToolStripMenuItem1.Size = New System.Drawing.Size(213, 22)
        Me.DeleteColorToolStripMenuItem1.Text = "Delete Color..."
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(210, 6)
        '
        'tsmiNoUserDefinedColors
        '
        Me.tsmiNoUserDefinedColors.Enabled = False
        Me.tsmiNoUserDefinedColors.Name = "tsmiNoUserDefinedColors"
        Me.tsmiNoUserDefinedColors.Size = New System.Drawing.Size(213, 22)
        Me.tsmiNoUserDefinedColors.Text = "- No User Defined Colors -"
        '
        'tsmiChangeGroup
        '
        Me.tsmiChangeGroup.ForeColor = System.Drawing.Color.MediumBlue
        Me.tsmiChangeGroup.Name = "tsmiChangeGroup"
        Me.tsmiChangeGroup.Size = New System.Drawing.Size(244, 22)
        Me.tsmiChangeGroup.Text = "Change Group"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(241, 6)
        '
        'tsmiSelectAll
        '
        Me.tsmiSelectAll.ForeColor = System.Drawing.Color.DarkViolet
        Me.tsmiSelectAll.Name = "tsmiSelectAll"
        Me.tsmiSelectAll.Size = New System.Drawing.Size(244, 22)
        Me.tsmiSelectAll.Text = "Select All"
        '
        'tsmiInvertSelection
        '
        Me.tsmiInvertSelection.ForeColor = System.Drawing.Color.DarkViolet
        Me.tsmiInvertSelection.Name = "tsmiInvertSelection"
        Me.tsmiInvertSelection.Size = New System.Drawing.Size(244, 22)
        Me.tsmiInvertSelection.Text = "Invert Selection"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(241, 6)
        '
        'tsmiEditTags
        '
        Me.tsmiEditTags.ForeColor = System.Drawing.Color.ForestGreen
        Me.tsmiEditTags.Name = "tsmiEditTags"
        Me.tsmiEditTags.Size = New System.Drawing.Size(244, 22)
        Me.tsmiEditTags.Text = "Edit Tags"
        '
        'tsmiDelete
        '
        Me.tsmiDelete.Name = "tsmiDelete"
        Me.tsmiDelete.Size = New System.Drawing.Size(244, 22)
        Me.tsmiDelete.Text = "Delete From List"
        '
        'tsmiDeleteBut
        '
        Me.tsmiDeleteBut.Name = "tsmiDeleteBut"
        Me.tsmiDeleteBut.Size = New System.Drawing.Size(244, 22)
        Me.tsmiDeleteBut.Text = "Delete From List All But Selected"
        '
        'tsmiDeletePermanently
        '
        Me.tsmiDeletePermanently.BackColor = System.Drawing.SystemColors.Control
        Me.tsmiDeletePermanently.ForeColor = System.Drawing.Color.Red
        Me.tsmiDeletePermanently.Name = "tsmiDeletePermanently"
        Me.tsmiDeletePermanently.Size = New System.Drawing.Size(244, 22)
        Me.tsmiDeletePermanently.Text = "Delete Permanently"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(241, 6)
        '
        'tsmiProperties
        '
        Me.tsmiProperties.Name = "tsmiProperties"
        Me.tsmiProperties.Size = New System.Drawing.Size(244, 22)
        Me.tsmiProperties.Text = "Properties"
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        Me.ColorDialog.ShowHelp = True
        '
        'dlgImportFilesDialog
        '
        Me.dlgImportFilesDialog.Multiselect = True
        Me.dlgImportFilesDialog.SupportMultiDottedExtensions = True
        '
        'WinampActivityUpdater
        '
        Me.WinampActivityUpdater.Interval = 1500
        '
        'dlgOpenPlaylistDialog
        '
        Me.dlgOpenPlaylistDialog.Filter = "DPC files|*.dpc|All files|*.*"
        Me.dlgOpenPlaylistDialog.Title = "Open playlist file"
        '
        'dlgSavePlaylistDialog
        '
        Me.dlgSavePlaylistDialog.Filter = "DPC files|*.dpc|All files|*.*"
        Me.dlgSavePlaylistDialog.Title = "Save playlist file"
        '
        'InfoUpdater
        '
        Me.InfoUpdater.Interval = 1000
        '
        'ofdPathToWinamp
        '
        Me.ofdPathToWinamp.Filter = "Winamp EXE|winamp.exe|All files|*.*"
        '
        'VistaStyleUpdater
        '
        Me.VistaStyleUpdater.Interval = 200
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 107)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel1MinSize = 0
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2MinSize = 0
        Me.SplitContainer1.Size = New System.Drawing.Size(925, 506)
        Me.SplitContainer1.SplitterDistance = Me.LeftPanelDefaultWidth
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 9
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TreeView1.HideSelection = False
        Me.TreeView1.HotTracking = True
        Me.TreeView1.ImageKey = "arrow_treeview.png"
        Me.TreeView1.ImageList = Me.TreeViewImageList
        Me.TreeView1.Indent = 15
        Me.TreeView1.ItemHeight = 20
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "nodeAudio"
        TreeNode1.Text = "Audio"
        TreeNode2.Name = "nodeVideo"
        TreeNode2.Text = "Video"
        TreeNode3.Name = "nodeGraphics"
        TreeNode3.Text = "Graphics"
        TreeNode4.ImageKey = "question_icon.png"
        TreeNode4.Name = "nodeOther"
        TreeNode4.SelectedImageKey = "question_icon.png"
        TreeNode4.Text = "Other"
        TreeNode5.ImageKey = "AllFilesIcon.png"
        TreeNode5.Name = "nodeAllFiles"
        TreeNode5.SelectedImageKey = "AllFilesIcon.png"
        TreeNode5.Text = "All Files"
        TreeNode6.Name = "nodePlstRestrAlbums"
        TreeNode6.Text = "Albums"
        TreeNode7.Name = "nodePlstRestrArtists"
        TreeNode7.Text = "Artists"
        TreeNode8.Name = "nodePlstRestrColors"
        TreeNode8.Text = "Colors"
        TreeNode9.Name = "nodePlstRestrGenres"
        TreeNode9.Text = "Genres"
        TreeNode10.ImageIndex = 7
        TreeNode10.Name = "nodePlstRestrGroups"
        TreeNode10.SelectedImageKey = "TagsIcon.png"
        TreeNode10.Text = "Groups"
        TreeNode11.ImageKey = "img1Star.png"
        TreeNode11.Name = "nodePlstRestrRating"
        TreeNode11.SelectedImageKey = "img1Star.png"
        TreeNode11.Text = "Rating"
        TreeNode12.ImageKey = "YearIcon.png"
        TreeNode12.Name = "nodePlstRestrYears"
        TreeNode12.SelectedImageKey = "YearIcon.png"
        TreeNode12.Text = "Years"
        TreeNode13.ImageKey = "FoldersIcon.png"
        TreeNode13.Name = "nodePlstRestrFolders"
        TreeNode13.Text = "Folders"
        TreeNode14.Name = "nodePlstRestr"
        TreeNode14.Text = "Playlist Restrictions"
        TreeNode15.Name = "nodeAlbumsList"
        TreeNode15.Text = "Albums List"
        TreeNode16.ImageKey = "SaveTagsIcon.png"
        TreeNode16.Name = "nodeAddGroup"
        TreeNode16.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TreeNode16.SelectedImageKey = "SaveTagsIcon.png"
        TreeNode16.Text = "Add Group..."
        TreeNode17.ImageKey = "TagsIcon.png"
        TreeNode17.Name = "nodeGroups"
        TreeNode17.SelectedImageKey = "TagsIcon.png"
        TreeNode17.Text = "Groups"
        TreeNode18.Name = "nodeColors"
        TreeNode18.Text = "Colors"
        TreeNode19.ImageKey = "question_icon.png"
        TreeNode19.Name = "nodeArtistUnknown"
        TreeNode19.SelectedImageKey = "question_icon.png"
        TreeNode19.Text = "Unknown"
        TreeNode20.Name = "nodeArtists"
        TreeNode20.Text = "Artists"
        TreeNode21.ImageKey = "question_icon.png"
        TreeNode21.Name = "nodeAlbumUnknown"
        TreeNode21.SelectedImageKey = "question_icon.png"
        TreeNode21.Text = "Unknown"
        TreeNode22.Name = "nodeAlbums"
        TreeNode22.Text = "Albums"
        TreeNode23.ImageKey = "question_icon.png"
        TreeNode23.Name = "nodeGenresUnknown"
        TreeNode23.SelectedImageKey = "question_icon.png"
        TreeNode23.Text = "Unknown"
        TreeNode24.ImageKey = "(default)"
        TreeNode24.Name = "nodeGenres"
        TreeNode24.Text = "Genres"
        TreeNode25.ImageKey = "RecentlyPlayedIcon.png"
        TreeNode25.Name = "nodeMostPlayed"
        TreeNode25.SelectedImageKey = "RecentlyPlayedIcon.png"
        TreeNode25.Text = "Most Played"
        TreeNode26.ImageKey = "img1Star.png"
        TreeNode26.Name = "node5Stars"
        TreeNode26.SelectedImageKey = "img1Star.png"
        TreeNode26.Text = "5 Stars"
        TreeNode27.ImageKey = "img1Star.png"
        TreeNode27.Name = "node4Stars"
        TreeNode27.SelectedImageKey = "img1Star.png"
        TreeNode27.Text = "4 Stars"
        TreeNode28.ImageKey = "img1Star.png"
        TreeNode28.Name = "node3Stars"
        TreeNode28.SelectedImageKey = "img1Star.png"
        TreeNode28.Text = "3 Stars"
        TreeNode29.ImageKey = "img1Star.png"
        TreeNode29.Name = "node2Stars"
        TreeNode29.SelectedImageKey = "img1Star.png"
        TreeNode29.Text = "2 Stars"
        TreeNode30.ImageKey = "img1Star.png"
        TreeNode30.Name = "node1Star"
        TreeNode30.SelectedImageKey = "img1Star.png"
        TreeNode30.Text = "1 Star"
        TreeNode31.ImageKey = "StarInactive.png"
        TreeNode31.Name = "nodeRatingUnclasified"
        TreeNode31.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TreeNode31.SelectedImageKey = "StarInactive.png"
        TreeNode31.Text = "Unclasified"
        TreeNode32.ImageKey = "img1Star.png"
        TreeNode32.Name = "nodeRatings"
        TreeNode32.SelectedImageKey = "img1Star.png"
        TreeNode32.Text = "Ratings"
        TreeNode33.ImageKey = "YearIcon.png"
        TreeNode33.Name = "nodeYearUnknown"
        TreeNode33.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TreeNode33.SelectedImageKey = "YearIcon.png"
        TreeNode33.Text = "Unknown"
        TreeNode34.ImageKey = "YearsIcon.png"
        TreeNode34.Name = "nodeYears"
        TreeNode34.SelectedImageKey = "YearsIcon.png"
        TreeNode34.Text = "Year"
        TreeNode35.Name = "nodeExt"
        TreeNode35.Text = "Extensions"
        TreeNode36.ImageKey = "FoldersIcon.png"
        TreeNode36.Name = "nodeFolders"
        TreeNode36.SelectedImageKey = "FoldersIcon.png"
        TreeNode36.Text = "Folders"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode14, TreeNode15, TreeNode17, TreeNode18, TreeNode20, TreeNode22, TreeNode24, TreeNode25, TreeNode32, TreeNode34, TreeNode35, TreeNode36})
        Me.TreeView1.SelectedImageKey = "arrow_treeview.png"
        Me.TreeView1.ShowLines = False
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(Me.LeftPanelDefaultWidth, 506)
        Me.TreeView1.TabIndex = 9
        '
        'TreeViewImageList
        '
        Me.TreeViewImageList.ImageStream = CType(resources.GetObject("TreeViewImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeViewImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeViewImageList.Images.SetKeyName(0, "arrow_treeview.png")
        Me.TreeViewImageList.Images.SetKeyName(1, "AllFilesIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(2, "FoldersIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(3, "RecentlyPlayedIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(4, "question_icon.png")
        Me.TreeViewImageList.Images.SetKeyName(5, "YearIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(6, "YearsIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(7, "TagsIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(8, "SaveTagsIcon.png")
        Me.TreeViewImageList.Images.SetKeyName(9, "img1Star.png")
        Me.TreeViewImageList.Images.SetKeyName(10, "StarInactive.png")
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Files)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvAlbums)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvPlstRestrictions)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvGroups)
        Me.SplitContainer2.Panel1MinSize = 0
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.pnlRightPanel)
        Me.SplitContainer2.Panel2MinSize = 0
        Me.SplitContainer2.Size = New System.Drawing.Size(768, 506)
        Me.SplitContainer2.SplitterDistance = 658
        Me.SplitContainer2.SplitterWidth = 2
        Me.SplitContainer2.TabIndex = 5
        '
        'Files
        '
        Me.Files.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.Files.AllowColumnReorder = True
        Me.Files.AllowDrop = True
        Me.Files.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Files.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Files.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileID, Me.FileName, Me.FileAlbum, Me.FileGenre, Me.FileRating, Me.Extension, Me.TP})
        Me.Files.ContextMenuStrip = Me.cmsFiles
        Me.Files.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Files.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Files.FullRowSelect = True
        ListViewGroup1.Header = "My Music"
        ListViewGroup1.Name = "My Music"
        Me.Files.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1})
        Me.Files.HideSelection = False
        Me.Files.LabelWrap = False
        Me.Files.Location = New System.Drawing.Point(0, 0)
        Me.Files.Name = "Files"
        Me.Files.ShowItemToolTips = True
        Me.Files.Size = New System.Drawing.Size(658, 506)
        Me.Files.SmallImageList = Me.FilesImageList
        Me.Files.TabIndex = 5
        Me.Files.UseCompatibleStateImageBehavior = False
        Me.Files.View = System.Windows.Forms.View.Details
        '
        'FileID
        '
        Me.FileID.Text = "#"
        Me.FileID.Width = 77
        '
        'FileName
        '
        Me.FileName.Text = "Name"
        Me.FileName.Width = 171
        '
        'FileAlbum
        '
        Me.FileAlbum.Text = "Album"
        Me.FileAlbum.Width = 121
        '
        'FileGenre
        '
        Me.FileGenre.Text = "Genre"
        Me.FileGenre.Width = 83
        '
        'FileRating
        '
        Me.FileRating.Text = "Rating"
        Me.FileRating.Width = 57
        '
        'Extension
        '
        Me.Extension.DisplayIndex = 6
        Me.Extension.Text = "Ext"
        Me.Extension.Width = 49
        '
        'TP
        '
        Me.TP.DisplayIndex = 5
        Me.TP.Text = "TP"
        Me.TP.Width = 29
        '
        'FilesImageList
        '
        Me.FilesImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.FilesImageList.ImageSize = New System.Drawing.Size(24, 24)
        Me.FilesImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvAlbums
        '
        Me.lvAlbums.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.lvAlbums.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lvAlbums.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAlbums.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Artist, Me.Album})
        Me.lvAlbums.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvAlbums.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvAlbums.FullRowSelect = True
        ListViewGroup2.Header = "Albums"
        ListViewGroup2.Name = "Albums"
        Me.lvAlbums.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup2})
        Me.lvAlbums.HideSelection = False
        Me.lvAlbums.LabelWrap = False
        Me.lvAlbums.Location = New System.Drawing.Point(0, 0)
        Me.lvAlbums.MultiSelect = False
        Me.lvAlbums.Name = "lvAlbums"
        Me.lvAlbums.ShowItemToolTips = True
        Me.lvAlbums.Size = New System.Drawing.Size(658, 506)
        Me.lvAlbums.TabIndex = 9
        Me.lvAlbums.UseCompatibleStateImageBehavior = False
        Me.lvAlbums.View = System.Windows.Forms.View.Details
        '
        'Artist
        '
        Me.Artist.Text = "Artist"
        Me.Artist.Width = 200
        '
        'Album
        '
        Me.Album.Text = "Album"
        Me.Album.Width = 300
        '
        'lvPlstRestrictions
        '
        Me.lvPlstRestrictions.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.lvPlstRestrictions.AllowColumnReorder = True
        Me.lvPlstRestrictions.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lvPlstRestrictions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvPlstRestrictions.CheckBoxes = True
        Me.lvPlstRestrictions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7})
        Me.lvPlstRestrictions.ContextMenuStrip = Me.cmsPlstRestrictions
        Me.lvPlstRestrictions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPlstRestrictions.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvPlstRestrictions.ForeColor = System.Drawing.Color.DarkBlue
        Me.lvPlstRestrictions.FullRowSelect = True
        ListViewGroup3.Header = "Playlist by Group/s"
        ListViewGroup3.Name = "groups"
        ListViewGroup4.Header = "Playlist by Color/s"
        ListViewGroup4.Name = "colors"
        ListViewGroup5.Header = "Playlist by Rating"
        ListViewGroup5.Name = "rating"
        ListViewGroup6.Header = "Playlist by Artist/s"
        ListViewGroup6.Name = "artist"
        ListViewGroup7.Header = "Playlist by Album/s"
        ListViewGroup7.Name = "album"
        ListViewGroup8.Header = "Playlist by Genre/s"
        ListViewGroup8.Name = "genre"
        ListViewGroup9.Header = "Playlist by Year/s"
        ListViewGroup9.Name = "year"
        ListViewGroup10.Header = "Playlist by Folder/s"
        ListViewGroup10.Name = "folder"
        Me.lvPlstRestrictions.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6, ListViewGroup7, ListViewGroup8, ListViewGroup9, ListViewGroup10})
        Me.lvPlstRestrictions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPlstRestrictions.HideSelection = False
        Me.lvPlstRestrictions.LabelWrap = False
        Me.lvPlstRestrictions.Location = New System.Drawing.Point(0, 0)
        Me.lvPlstRestrictions.Name = "lvPlstRestrictions"
        Me.lvPlstRestrictions.ShowItemToolTips = True
        Me.lvPlstRestrictions.Size = New System.Drawing.Size(658, 506)
        Me.lvPlstRestrictions.TabIndex = 6
        Me.lvPlstRestrictions.UseCompatibleStateImageBehavior = False
        Me.lvPlstRestrictions.View = System.Windows.Forms.View.Details
        Me.lvPlstRestrictions.Visible = False
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Playlist restrictions"
        Me.ColumnHeader7.Width = 400
        '
        'cmsPlstRestrictions
        '
        Me.cmsPlstRestrictions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckSelected, Me.tsmiPlstRestrUncheckSelected, Me.ToolStripSeparator11, Me.GroupsToolStripMenuItem, Me.ColorsToolStripMenuItem, Me.RatingToolStripMenuItem, Me.ArtistsToolStripMenuItem, Me.AlbumsToolStripMenuItem, Me.GenresToolStripMenuItem, Me.YearsToolStripMenuItem, Me.FoldersToolStripMenuItem, Me.ToolStripSeparator25, Me.CheckEverytingToolStripMenuItem, Me.UncheckEverythingToolStripMenuItem})
        Me.cmsPlstRestrictions.Name = "cmsPlstRestrictions"
        Me.cmsPlstRestrictions.Size = New System.Drawing.Size(180, 280)
        '
        'tsmiPlstRestrCheckSelected
        '
        Me.tsmiPlstRestrCheckSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmiPlstRestrCheckSelected.Name = "tsmiPlstRestrCheckSelected"
        Me.tsmiPlstRestrCheckSelected.Size = New System.Drawing.Size(179, 22)
        Me.tsmiPlstRestrCheckSelected.Text = "Check Selected"
        '
        'tsmiPlstRestrUncheckSelected
        '
        Me.tsmiPlstRestrUncheckSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmiPlstRestrUncheckSelected.Name = "tsmiPlstRestrUncheckSelected"
        Me.tsmiPlstRestrUncheckSelected.Size = New System.Drawing.Size(179, 22)
        Me.tsmiPlstRestrUncheckSelected.Text = "Uncheck Selected"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(176, 6)
        '
        'GroupsToolStripMenuItem
        '
        Me.GroupsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckGroups, Me.tsmiPlstRestrUncheckGroups})
        Me.GroupsToolStripMenuItem.Name = "GroupsToolStripMenuItem"
        Me.GroupsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.GroupsToolStripMenuItem.Text = "Groups"
        '
        'tsmiPlstRestrCheckGroups
        '
        Me.tsmiPlstRestrCheckGroups.Name = "tsmiPlstRestrCheckGroups"
        Me.tsmiPlstRestrCheckGroups.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckGroups.Text = "Check All"
        '
        'tsmiPlstRestrUncheckGroups
        '
        Me.tsmiPlstRestrUncheckGroups.Name = "tsmiPlstRestrUncheckGroups"
        Me.tsmiPlstRestrUncheckGroups.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckGroups.Text = "Uncheck All"
        '
        'ColorsToolStripMenuItem
        '
        Me.ColorsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckColors, Me.tsmiPlstRestrUncheckColors})
        Me.ColorsToolStripMenuItem.Name = "ColorsToolStripMenuItem"
        Me.ColorsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ColorsToolStripMenuItem.Text = "Colors"
        '
        'tsmiPlstRestrCheckColors
        '
        Me.tsmiPlstRestrCheckColors.Name = "tsmiPlstRestrCheckColors"
        Me.tsmiPlstRestrCheckColors.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckColors.Text = "Check All"
        '
        'tsmiPlstRestrUncheckColors
        '
        Me.tsmiPlstRestrUncheckColors.Name = "tsmiPlstRestrUncheckColors"
        Me.tsmiPlstRestrUncheckColors.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckColors.Text = "Uncheck All"
        '
        'RatingToolStripMenuItem
        '
        Me.RatingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckRatings, Me.tsmiPlstRestrUncheckRatings})
        Me.RatingToolStripMenuItem.Name = "RatingToolStripMenuItem"
        Me.RatingToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.RatingToolStripMenuItem.Text = "Ratings"
        '
        'tsmiPlstRestrCheckRatings
        '
        Me.tsmiPlstRestrCheckRatings.Name = "tsmiPlstRestrCheckRatings"
        Me.tsmiPlstRestrCheckRatings.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckRatings.Text = "Check All"
        '
        'tsmiPlstRestrUncheckRatings
        '
        Me.tsmiPlstRestrUncheckRatings.Name = "tsmiPlstRestrUncheckRatings"
        Me.tsmiPlstRestrUncheckRatings.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckRatings.Text = "Uncheck All"
        '
        'ArtistsToolStripMenuItem
        '
        Me.ArtistsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckArtists, Me.tsmiPlstRestrUncheckArtists})
        Me.ArtistsToolStripMenuItem.Name = "ArtistsToolStripMenuItem"
        Me.ArtistsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ArtistsToolStripMenuItem.Text = "Artists"
        '
        'tsmiPlstRestrCheckArtists
        '
        Me.tsmiPlstRestrCheckArtists.Name = "tsmiPlstRestrCheckArtists"
        Me.tsmiPlstRestrCheckArtists.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckArtists.Text = "Check All"
        '
        'tsmiPlstRestrUncheckArtists
        '
        Me.tsmiPlstRestrUncheckArtists.Name = "tsmiPlstRestrUncheckArtists"
        Me.tsmiPlstRestrUncheckArtists.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckArtists.Text = "Uncheck All"
        '
        'AlbumsToolStripMenuItem
        '
        Me.AlbumsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckAlbums, Me.tsmiPlstRestrUncheckAlbums})
        Me.AlbumsToolStripMenuItem.Name = "AlbumsToolStripMenuItem"
        Me.AlbumsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AlbumsToolStripMenuItem.Text = "Albums"
        '
        'tsmiPlstRestrCheckAlbums
        '
        Me.tsmiPlstRestrCheckAlbums.Name = "tsmiPlstRestrCheckAlbums"
        Me.tsmiPlstRestrCheckAlbums.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckAlbums.Text = "Check All"
        '
        'tsmiPlstRestrUncheckAlbums
        '
        Me.tsmiPlstRestrUncheckAlbums.Name = "tsmiPlstRestrUncheckAlbums"
        Me.tsmiPlstRestrUncheckAlbums.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckAlbums.Text = "Uncheck All"
        '
        'GenresToolStripMenuItem
        '
        Me.GenresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckGenres, Me.tsmiPlstRestrUncheckGenres})
        Me.GenresToolStripMenuItem.Name = "GenresToolStripMenuItem"
        Me.GenresToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.GenresToolStripMenuItem.Text = "Genres"
        '
        'tsmiPlstRestrCheckGenres
        '
        Me.tsmiPlstRestrCheckGenres.Name = "tsmiPlstRestrCheckGenres"
        Me.tsmiPlstRestrCheckGenres.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckGenres.Text = "Check All"
        '
        'tsmiPlstRestrUncheckGenres
        '
        Me.tsmiPlstRestrUncheckGenres.Name = "tsmiPlstRestrUncheckGenres"
        Me.tsmiPlstRestrUncheckGenres.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckGenres.Text = "Uncheck All"
        '
        'YearsToolStripMenuItem
        '
        Me.YearsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckYears, Me.tsmiPlstRestrUncheckYears})
        Me.YearsToolStripMenuItem.Name = "YearsToolStripMenuItem"
        Me.YearsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.YearsToolStripMenuItem.Text = "Years"
        '
        'tsmiPlstRestrCheckYears
        '
        Me.tsmiPlstRestrCheckYears.Name = "tsmiPlstRestrCheckYears"
        Me.tsmiPlstRestrCheckYears.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckYears.Text = "Check All"
        '
        'tsmiPlstRestrUncheckYears
        '
        Me.tsmiPlstRestrUncheckYears.Name = "tsmiPlstRestrUncheckYears"
        Me.tsmiPlstRestrUncheckYears.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckYears.Text = "Uncheck All"
        '
        'FoldersToolStripMenuItem
        '
        Me.FoldersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlstRestrCheckFolders, Me.tsmiPlstRestrUncheckFolders})
        Me.FoldersToolStripMenuItem.Name = "FoldersToolStripMenuItem"
        Me.FoldersToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.FoldersToolStripMenuItem.Text = "Folders"
        '
        'tsmiPlstRestrCheckFolders
        '
        Me.tsmiPlstRestrCheckFolders.Name = "tsmiPlstRestrCheckFolders"
        Me.tsmiPlstRestrCheckFolders.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrCheckFolders.Text = "Check All"
        '
        'tsmiPlstRestrUncheckFolders
        '
        Me.tsmiPlstRestrUncheckFolders.Name = "tsmiPlstRestrUncheckFolders"
        Me.tsmiPlstRestrUncheckFolders.Size = New System.Drawing.Size(137, 22)
        Me.tsmiPlstRestrUncheckFolders.Text = "Uncheck All"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(176, 6)
        '
        'CheckEverytingToolStripMenuItem
        '
        Me.CheckEverytingToolStripMenuItem.Name = "CheckEverytingToolStripMenuItem"
        Me.CheckEverytingToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CheckEverytingToolStripMenuItem.Text = "Check Everything"
        '
        'UncheckEverythingToolStripMenuItem
        '
        Me.UncheckEverythingToolStripMenuItem.Name = "UncheckEverythingToolStripMenuItem"
        Me.UncheckEverythingToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.UncheckEverythingToolStripMenuItem.Text = "Uncheck Everything"
        '
        'lvGroups
        '
        Me.lvGroups.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.lvGroups.AllowColumnReorder = True
        Me.lvGroups.AllowDrop = True
        Me.lvGroups.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lvGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvGroups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17})
        Me.lvGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvGroups.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvGroups.FullRowSelect = True
        ListViewGroup11.Header = "My Music"
        ListViewGroup11.Name = "My Music"
        Me.lvGroups.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup11})
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
    End Sub

End Class
