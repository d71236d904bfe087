<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Private Variables And Declares"

    ''' <summary>
    ''' Components added to this container are disposed together with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tsmiClearList As ToolStripMenuItem
    Friend WithEvents cmsGroupsNames As ContextMenuStrip
    Friend WithEvents cmsDeleteGroup As ContextMenuStrip
    Friend WithEvents pbRightPanelOptions As PictureBox
    Friend WithEvents cmsRightPanelOptions As ContextMenuStrip
    Friend WithEvents ResetPanelSizeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmiHideRightPanel As ToolStripMenuItem
    Friend WithEvents lblPlayedTimes As Label
    Friend WithEvents lblGroups As Label
    Friend WithEvents tsmiChangeGroup As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents tsmiRating As ToolStripMenuItem
    Friend WithEvents tsmi5Stars As ToolStripMenuItem
    Friend WithEvents tsmi4Stars As ToolStripMenuItem
    Friend WithEvents tsmi3Stars As ToolStripMenuItem
    Friend WithEvents tsmi2Stars As ToolStripMenuItem
    Friend WithEvents tsmi1Star As ToolStripMenuItem
    Friend WithEvents tsmi0Stars As ToolStripMenuItem
    Friend WithEvents SetColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ByRating As ToolStripMenuItem
    Friend WithEvents lvGroups As ListView
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents tsmiSaveList As ToolStripMenuItem
    Friend WithEvents ByTimesPlayed As ToolStripMenuItem
    Friend WithEvents TP As ColumnHeader
    Friend WithEvents SearchActivator As System.Windows.Forms.Timer
    Friend WithEvents FormResizeUpdater As System.Windows.Forms.Timer
    Friend WithEvents lblColorsTop As System.Windows.Forms.Label
    Friend WithEvents lblGroupsTop As System.Windows.Forms.Label
    Friend WithEvents tsmiEnqueuing As ToolStripMenuItem
    Friend WithEvents tsmiStartEnqueuing As ToolStripMenuItem
    Friend WithEvents tsmiStopEnqueuing As ToolStripMenuItem
    Friend WithEvents pbMoveUp As PictureBox
    Friend WithEvents pbMoveDown As PictureBox
    Friend WithEvents FilesImageList As ImageList
    Friend WithEvents tsmiOpen As ToolStripMenuItem
    Friend WithEvents cmsPlstRestrictions As ContextMenuStrip
    Friend WithEvents tsmiPlstRestrCheckSelected As ToolStripMenuItem
    Friend WithEvents tsmiPlstRestrUncheckSelected As ToolStripMenuItem
    Friend WithEvents ArtistsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlbumsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GenresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RatingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColorsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents tsmiPlstRestrCheckColors As ToolStripMenuItem

    ''' <summary>
    ''' Private compile-time constant, like the one below; only code in this class can read it.
    ''' </summary>
    Private Const LeftPanelDefaultWidth As Integer = 155
    Private Const RightPanelDefaultWidth As Integer = 130
    ''' <summary>
    ''' Private Const, so it is fixed at compile time and visible only inside this class.
    ''' </summary>
    Private Const lblHelpHeaderText As String = "Click on a track to see information about it here."
    Private tmrFFFRMode As MainForm.tmrFFFRModeStruct
    ''' <summary>
    ''' A Double that starts at 0.
    ''' </summary>
    Private tmrFFFRCount As Double
    Private WinampVer As String
    Private WinampState As String
    Private WinampSongName As String
    ''' <summary>
    ''' Holds 0 until assigned. Dividing by it before then gives Infinity or NaN with /, and throws
    ''' DivideByZeroException with \.
    ''' </summary>
    Private TrackLenght As Integer
    ''' <summary>
    ''' Starts at 0 rather than -1, so before anything assigns it, it already points at the first
    ''' row. It is Public, so code outside this class can change it.
    ''' </summary>
    Public LvAlbumsSelectedIndex As Integer
    Private NotifyIconTxt As String
    Private NotifyIconMouseLocation As System.Drawing.Point
    ''' <summary>
    ''' Holds Nothing until assigned, as does the ID3v2 field below, so each use needs a Nothing
    ''' check.
    ''' </summary>
    Private idsID3v1 As IdSharp.Tagging.ID3v1.IID3v1
    Private idsID3v2 As IdSharp.Tagging.ID3v2.IID3v2
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Private FormWinStateRestoring As Boolean
    ''' <summary>
    ''' Public and starts at 0, so other classes can read and overwrite the stored count.
    ''' </summary>
    Public OldFilesItemsCount As Integer
    Private OldGroupsCount As Integer
    ''' <summary>
    ''' Starts as Nothing, not an empty string. The VB = operator treats the two as equal, but
    ''' String.Equals and .Length do not.
    ''' </summary>
    Private OldPlstName As String
    ''' <summary>
    ''' Starts as Nothing, with the same comparison rule as the field above.
    ''' </summary>
    Private OldLastOpenPlst As String
    Private OldColorsCount As Integer
    ''' <summary>
    ''' Public and False at start.
    ''' </summary>
    Public ListSaved As Boolean
    ''' <summary>
    ''' Public and False at start; any class in the program can raise or clear it.
    ''' </summary>
    Public DoingDragDropByDPC As Boolean
    Private pbAccToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' IntPtr.Zero until assigned, as are the handle fields below it; a zero handle refers to no
    ''' window.
    ''' </summary>
    Private handleFiles As IntPtr
    Private handlePbVolume As IntPtr
    Private handleTreeView1 As IntPtr
    Private handleLvPlstRestrictions As IntPtr
    Private handleLvGroups As IntPtr
    Private handleLvAlbums As IntPtr
    ''' <summary>
    ''' Graphics implements IDisposable and holds GDI+ resources for as long as it is kept in this
    ''' field.
    ''' </summary>
    Private PositionTrackerGraphics As System.Drawing.Graphics
    ''' <summary>
    ''' Every image field holds Nothing until it is loaded. Image implements IDisposable, so
    ''' replacing one leaves the previous instance to be disposed.
    ''' </summary>
    Private ImgPaused As System.Drawing.Image
    Private ImgPlaying As System.Drawing.Image
    Public imgTssbLyrics_active As System.Drawing.Image
    Public imgTssbLyrics_inactive As System.Drawing.Image
    ''' <summary>
    ''' Also a Graphics object, with the same disposal rule as PositionTrackerGraphics.
    ''' </summary>
    Private BalanceGraphics As System.Drawing.Graphics
    ''' <summary>
    ''' Most button images come in sets of three fields: plain, Highlight and Pressed.
    ''' </summary>
    Public imgArrowUp As System.Drawing.Image
    Public imgArrowUpHighlight As System.Drawing.Image
    Public imgArrowUpPressed As System.Drawing.Image
    Public imgArrowDown As System.Drawing.Image
    Public imgArrowDownHighlight As System.Drawing.Image
    Public imgArrowDownPressed As System.Drawing.Image
    Public imgGroupNames As System.Drawing.Image
    Public imgRandom_active As System.Drawing.Image
    Public imgRandom_inactive As System.Drawing.Image
    Public imgRepeat_inactive As System.Drawing.Image
    Public imgRepeat_track As System.Drawing.Image
    Public imgRepeat_all As System.Drawing.Image
    Public imgWinampPlay As System.Drawing.Image
    Public imgWinampPlayHighlight As System.Drawing.Image
    Public imgWinampPlayPressed As System.Drawing.Image
    Public imgWinampPause As System.Drawing.Image
    Public imgWinampPauseHighlight As System.Drawing.Image
    Public imgWinampPausePressed As System.Drawing.Image
    Public imgWinampStop As System.Drawing.Image
    Public imgWinampStopHighlight As System.Drawing.Image
    Public imgWinampStopPressed As System.Drawing.Image
    Public imgWinampFR As System.Drawing.Image
    Public imgWinampFRHighlight As System.Drawing.Image
    Public imgWinampFRPressed As System.Drawing.Image
    Public imgWinampFF As System.Drawing.Image
    Public imgWinampFFHighlight As System.Drawing.Image
    Public imgWinampFFPressed As System.Drawing.Image
    Public imgOpen As System.Drawing.Image
    Public imgOpenHighlight As System.Drawing.Image
    Public imgOpenPressed As System.Drawing.Image
    Public imgArrowMore As System.Drawing.Image
    Public imgArrowMoreHighlight As System.Drawing.Image
    Public imgArrowMorePressed As System.Drawing.Image
    Public imgSelectAll As System.Drawing.Image
    Public imgSelectAllHighlight As System.Drawing.Image
    Public imgSelectAllPressed As System.Drawing.Image
    Public imgSelectNone As System.Drawing.Image
    Public imgSelectNoneHighlight As System.Drawing.Image
    Public imgSelectNonePressed As System.Drawing.Image
    Public imgSelectInvert As System.Drawing.Image
    Public imgSelectInvertHighlight As System.Drawing.Image
    Public imgSelectInvertPressed As System.Drawing.Image
    Public imgNewGroup As System.Drawing.Image
    Public imgNewGroupHighlight As System.Drawing.Image
    Public imgNewGroupPressed As System.Drawing.Image
    Public imgChangeGroup As System.Drawing.Image
    Public imgChangeGroupHighlight As System.Drawing.Image
    Public imgChangeGroupPressed As System.Drawing.Image
    Public imgColors As System.Drawing.Image
    Public imgColorsHighlight As System.Drawing.Image
    Public imgColorsPressed As System.Drawing.Image
    Public imgID3 As System.Drawing.Image
    Public imgID3Highlight As System.Drawing.Image
    Public imgID3Pressed As System.Drawing.Image
    Public imgRightPanelBack As System.Drawing.Image
    Public imgRightPanelIcon As System.Drawing.Image
    Public imgArrowTreeview As System.Drawing.Image
    Public imgArrowRed As System.Drawing.Image
    Public img5Stars As System.Drawing.Image
    Public img4Stars As System.Drawing.Image
    Public img3Stars As System.Drawing.Image
    Public img2Stars As System.Drawing.Image
    Public img1Star As System.Drawing.Image
    Public img0Stars As System.Drawing.Image
    Public imgDelete As System.Drawing.Image
    Public imgDeleteHighlight As System.Drawing.Image
    Public imgDeletePressed As System.Drawing.Image
    Public imgZoom As System.Drawing.Image
    Public imgDeleteIcon As System.Drawing.Image
    Public imgCheck As System.Drawing.Image
    Public imgUncheck As System.Drawing.Image
    Public imgBalanceTrack As System.Drawing.Image
    Public imgFoldersIcon As System.Drawing.Image
    Public imgGroupsIcon As System.Drawing.Image
    Public imgTrayPlay As System.Drawing.Image
    Public imgTrayPause As System.Drawing.Image
    Public imgInfo As System.Drawing.Image
    Public imgNewList As System.Drawing.Image
    Public imgArrowBlue As System.Drawing.Image
    Public imgTrayCurr As System.Drawing.Image
    Public imgTrayVolume As System.Drawing.Image
    Public imgTrayVolumeUp As System.Drawing.Image
    Public imgTrayVolumeDown As System.Drawing.Image
    Public imgTrayBalanceLeft As System.Drawing.Image
    Public imgTrayBalanceRight As System.Drawing.Image
    Public imgTrayBalanceCenter As System.Drawing.Image
    Public imgTrayExplorer As System.Drawing.Image
    Public imgTrayStar As System.Drawing.Image
    Public imgStartEnq As System.Drawing.Image
    Public imgStopEnq As System.Drawing.Image
    Public imgExitIcon As System.Drawing.Image
    Public imgSortIcon As System.Drawing.Image
    Public imgSortAscending As System.Drawing.Image
    Public imgSortDescending As System.Drawing.Image
    Public imgCenterWindow As System.Drawing.Image
    Public imgResetSize As System.Drawing.Image
    Public imgLockIcon As System.Drawing.Image
    Public imgID3Icon As System.Drawing.Image
    Public imgHelpIcon As System.Drawing.Image
    Public imgPathsIcon As System.Drawing.Image
    Public imgLyricsIcon As System.Drawing.Image
    Public imgFolderIcon As System.Drawing.Image
    Public imgSaveIcon As System.Drawing.Image
    Public imgSaveAsIcon As System.Drawing.Image
    Public imgUpdateIcon As System.Drawing.Image
    Public imgClearList As System.Drawing.Image
    Public imgImportFilesIcon As System.Drawing.Image
    Public imgImportFolderIcon As System.Drawing.Image
    Public imgTick As System.Drawing.Image
    Public imgTrayRandomActive As System.Drawing.Image
    Public imgTrayRandomInactive As System.Drawing.Image
    Public imgACCOff As System.Drawing.Image
    Public imgACCOffHighlight As System.Drawing.Image
    Public imgACCOffPressed As System.Drawing.Image
    Public imgACCOn As System.Drawing.Image
    Public imgACCOnHighlight As System.Drawing.Image
    Public imgACCOnPressed As System.Drawing.Image
    Public imgPositionLong As System.Drawing.Image
    ''' <summary>
    ''' From here down the images are Private, unlike the Public ones above, so only MainForm code
    ''' can read or replace them.
    ''' </summary>
    Private imgNextTrack As System.Drawing.Image
    Private imgNextTrackHighlight As System.Drawing.Image
    Private imgNextTrackPressed As System.Drawing.Image
    Private imgAuto As System.Drawing.Image
    Private imgAutoHighlight As System.Drawing.Image
    Private imgAutoPressed As System.Drawing.Image
    Private imgAutoOn As System.Drawing.Image
    Private imgAutoOnHighlight As System.Drawing.Image
    Private imgAutoOnPressed As System.Drawing.Image
    Private imgMan As System.Drawing.Image
    Private imgManHighlight As System.Drawing.Image
    Private imgManPressed As System.Drawing.Image
    Private imgManOn As System.Drawing.Image
    Private imgManOnHighlight As System.Drawing.Image
    Private imgManOnPressed As System.Drawing.Image
    Private imgAlbumsStatusBar As System.Drawing.Image
#End Region

#Region "Start, Exit And Layout"

    Public Structure tmrFFFRModeStruct
        Dim Forward As Boolean
    End Structure

    ''' <summary>
    ''' The periodic timers: every view rebuild stops them first and starts them again at its end.
    ''' </summary>
    Public Sub TurnOnTimers()
        SetPeriodicTimers(True)
    End Sub

    Public Sub TurnOffTimers()
        SetPeriodicTimers(False)
    End Sub

    Private Sub SetPeriodicTimers(ByVal Enabled As Boolean)
        For Each tmr As Timer In {FilesCreatedUpdater, FilesDeletedUpdater, FilesRenamedUpdater, FilesCountChangesUpdater, _
                                  StatusUpdater, InfoUpdater, WinampActivityUpdater, TrayMenuUpdater, VistaStyleUpdater, FormResizeUpdater}
            tmr.Enabled = Enabled
        Next
    End Sub

    ''' <summary>
    ''' The right panel is SplitContainer2's fixed Panel2, so its width is set through the splitter.
    ''' </summary>
    Public Sub ResetRightPanelWidth(ByVal PanelWidth As Integer)
        SplitContainer2.SplitterDistance = Math.Max(0, SplitContainer2.Width - PanelWidth)
    End Sub

#End Region

#Region "Import And Monitored Folders"

#End Region

#Region "Browse And Sort"

    ''' <summary>
    ''' Column 6 of Files holds the times played (see AddItem).
    ''' </summary>
    Public Sub ByTimesPlayedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByTimesPlayed.Click
        SortFiles(6, lvwFilesSorter.Order)
    End Sub

    Public Sub ByDescending_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDescending.Click
        SortFiles(lvwFilesSorter.SortColumn, SortOrder.Descending)
    End Sub

    ''' <summary>
    ''' Sorts Files by a column (0 ID, 1 name, 2 album, 3 genre, 4 rating, 5 extension, 6 times
    ''' played, as AddItem fills them) in an order; SaveConfig keeps both.
    ''' </summary>
    Public Sub SortFiles(ByVal Column As Integer, ByVal Order As SortOrder)
        lvwFilesSorter.SortColumn = Column
        lvwFilesSorter.Order = Order
        Files.ListViewItemSorter = lvwFilesSorter
        Files.Sort()
    End Sub

    Private Sub ByIndex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByIndex.Click
        SortFiles(0, lvwFilesSorter.Order)
    End Sub

    Private Sub ByName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByName.Click
        SortFiles(1, lvwFilesSorter.Order)
    End Sub

    Private Sub ByAlbum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByAlbum.Click
        SortFiles(2, lvwFilesSorter.Order)
    End Sub

    Private Sub ByGenre_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByGenre.Click
        SortFiles(3, lvwFilesSorter.Order)
    End Sub

    Private Sub ByRating_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByRating.Click
        SortFiles(4, lvwFilesSorter.Order)
    End Sub

    Private Sub ByExtension_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ByExtension.Click
        SortFiles(5, lvwFilesSorter.Order)
    End Sub

    Private Sub tsmiAscending_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAscending.Click
        SortFiles(lvwFilesSorter.SortColumn, SortOrder.Ascending)
    End Sub

    ''' <summary>
    ''' The menu's checks show the sort in use, whatever set it (a header click, Most Played, the
    ''' saved configuration).
    ''' </summary>
    Private Sub tsmiSortTracks_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSortTracks.DropDownOpening
        Dim ByColumn As ToolStripMenuItem() = {ByIndex, ByName, ByAlbum, ByGenre, ByRating, ByExtension, ByTimesPlayed}
        For i As Integer = 0 To ByColumn.Length - 1
            ByColumn(i).Checked = (i = lvwFilesSorter.SortColumn)
        Next
        tsmiAscending.Checked = (lvwFilesSorter.Order <> SortOrder.Descending)
        tsmiDescending.Checked = (lvwFilesSorter.Order = SortOrder.Descending)
    End Sub

    ''' <summary>
    ''' A click on the sorted column's header reverses the order; on another header it sorts by
    ''' that column in the same order.
    ''' </summary>
    Private Sub Files_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles Files.ColumnClick
        SortFiles(e.Column, NextSortOrder(lvwFilesSorter, e.Column))
    End Sub

    Private Sub lvAlbums_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lvAlbums.ColumnClick
        lvwLvAlbumsSorter.Order = NextSortOrder(lvwLvAlbumsSorter, e.Column)
        lvwLvAlbumsSorter.SortColumn = e.Column
        lvAlbums.ListViewItemSorter = lvwLvAlbumsSorter
        lvAlbums.Sort()
    End Sub

    Private Function NextSortOrder(ByVal Sorter As FilesSorterClass, ByVal Column As Integer) As SortOrder
        If Sorter.Order = SortOrder.None Then Return SortOrder.Ascending
        If Column <> Sorter.SortColumn Then Return Sorter.Order
        Return If(Sorter.Order = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
    End Function

    ''' <summary>
    ''' The tree is the main navigation: each node lists its tracks (UpdateFilesContent).
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        ListFiles()
    End Sub

    ''' <summary>
    ''' Lists the selected node's tracks (UpdateFilesContent); the right panel follows, and the
    ''' focus goes back from the wait window to the tree or the search box the user works in.
    ''' </summary>
    Private Sub ListFiles()
        Dim HadFocus As Control = If(tbSearch.Focused, tbSearch, If(TreeView1.Focused, CType(TreeView1, Control), Nothing))
        UpdateFilesContent()
        ShowTrackInfo()
        If HadFocus IsNot Nothing Then
            Activate()
            HadFocus.Focus()
        End If
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        UpdateTreeCategories()
    End Sub

    ''' <summary>
    ''' Fills the children of the tree's categories with the values found in FilesList, sorted, an
    ''' empty value shown as "Unknown" (UpdateFilesByArtist and its siblings map it back to "").
    ''' Children whose value remains keep their node, so a selected child stays selected.
    ''' </summary>
    Public Sub UpdateTreeCategories()
        TreeView1.BeginUpdate()
        FillCategoryNode("nodeArtists", Function(f) f.Artist)
        FillCategoryNode("nodeAlbums", Function(f) f.Album)
        FillCategoryNode("nodeGenres", Function(f) f.Genre)
        FillCategoryNode("nodeYears", Function(f) f.Year)
        FillCategoryNode("nodeExt", Function(f) ExtractFileExtension(f.Path))
        FillCategoryNode("nodeFolders", Function(f) ExtractFolderName(f.Path))
        TreeView1.EndUpdate()
    End Sub

    Private Sub FillCategoryNode(ByVal NodeName As String, ByVal Value As Func(Of FilesStruct, String))
        Dim Category As TreeNode = TreeView1.Nodes(NodeName)
        Dim Values As List(Of String) = FilesList.Select(Value).Distinct().ToList()
        Values.Sort()
        Values = Values.Select(Function(v) If(v = "", "Unknown", v)).Distinct().ToList()
        For i As Integer = Category.Nodes.Count - 1 To 0 Step -1
            If Not Values.Contains(Category.Nodes(i).Text) Then Category.Nodes.RemoveAt(i)
        Next
        For i As Integer = 0 To Values.Count - 1
            If i >= Category.Nodes.Count OrElse Category.Nodes(i).Text <> Values(i) Then Category.Nodes.Insert(i, Values(i), Values(i))
        Next
    End Sub

    ''' <summary>
    ''' The count changes with the list: the tree's categories and the groups' counts follow. The
    ''' designer sets the labels before the tree exists, hence IsHandleCreated.
    ''' </summary>
    Private Sub tsslFilesCount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsslFilesCount.TextChanged
        If Not IsHandleCreated Then Exit Sub
        UpdateTreeCategories()
        For Each Item As ListViewItem In lvGroups.Items
            Item.SubItems(1).Text = CStr(FilesList.FindAll(Function(f) f.GroupName = Item.Text).Count)
        Next
    End Sub

    Private Sub tsslGroupsCount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsslGroupsCount.TextChanged
        If IsHandleCreated Then UpdateGroupsControls()
    End Sub

    Private Sub lvAlbums_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvAlbums.SelectedIndexChanged
        If lvAlbums.SelectedIndices.Count > 0 Then LvAlbumsSelectedIndex = lvAlbums.SelectedIndices(0)
    End Sub

    ''' <summary>
    ''' Shows the album's tracks by selecting its node under Albums.
    ''' </summary>
    Private Sub lvAlbums_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvAlbums.DoubleClick
        If lvAlbums.SelectedItems.Count = 0 Then Exit Sub
        Dim Album As String = lvAlbums.SelectedItems(0).SubItems(1).Text
        UpdateTreeCategories()
        For Each Node As TreeNode In TreeView1.Nodes("nodeAlbums").Nodes
            If Node.Text = If(Album = "", "Unknown", Album) Then TreeView1.SelectedNode = Node
        Next
    End Sub

    ''' <summary>
    ''' Typing restarts SearchActivator, so the list is filtered (SearchFilterMatches, in AddItem)
    ''' once the user pauses.
    ''' </summary>
    Private Sub tbSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbSearch.TextChanged
        SearchActivator.Stop()
        SearchActivator.Start()
    End Sub

    Private Sub SearchActivator_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchActivator.Tick
        SearchActivator.Stop()
        ListFiles()
    End Sub

    Private Sub pbSearchIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSearchIcon.Click
        SearchActivator.Stop()
        tbSearch.Focus()
        ListFiles()
    End Sub

    ''' <summary>
    ''' The search box (and its icon inside it) lights up under the mouse and while it has focus.
    ''' </summary>
    Private Sub SetSearchLook(ByVal Lit As Boolean)
        tbSearch.BackColor = If(Lit, LighterCol, Color.FromArgb(15, 15, 20))
        tbSearch.ForeColor = If(Lit, TextCol, Color.SteelBlue)
        pbSearchIcon.BackColor = tbSearch.BackColor
    End Sub

    Private Sub tbSearch_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles tbSearch.Enter
        SetSearchLook(True)
    End Sub

    Private Sub tbSearch_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbSearch.Leave
        SetSearchLook(False)
    End Sub

    Private Sub tbSearch_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles tbSearch.MouseEnter
        SetSearchLook(True)
    End Sub

    Private Sub tbSearch_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles tbSearch.MouseLeave
        SetSearchLook(tbSearch.Focused)
    End Sub

    Private Sub Files_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Files.SelectedIndexChanged
        ShowTrackInfo()
    End Sub

    ''' <summary>
    ''' With one track selected the right panel shows its tags, read from the file through IdSharp
    ''' (ID3v2, else ID3v1; the list's values when the file has no tag or cannot be read), and its
    ''' details in rtbInfo; otherwise the help text.
    ''' </summary>
    Private Sub ShowTrackInfo()
        lblHelpHeader.Visible = (Files.SelectedItems.Count <> 1)
        If Files.SelectedItems.Count <> 1 Then Exit Sub
        Dim Index As Integer = FindIndexByIDInFilesList(CInt(Files.SelectedItems(0).Text))
        If Index < 0 Then Exit Sub
        Dim Track As FilesStruct = FilesList(Index)
        Dim Tags As String() = {Track.Title, Track.Artist, Track.Album, Track.Genre, Track.Year}
        Dim TagName As String = "none"
        idsID3v1 = Nothing
        idsID3v2 = Nothing
        Try
            If IdSharp.Tagging.ID3v2.ID3v2Helper.DoesTagExist(Track.Path) Then
                idsID3v2 = IdSharp.Tagging.ID3v2.ID3v2Helper.CreateID3v2(Track.Path)
                Tags = {idsID3v2.Title, idsID3v2.Artist, idsID3v2.Album, idsID3v2.Genre, idsID3v2.Year}
                TagName = "ID3v2"
            ElseIf IdSharp.Tagging.ID3v1.ID3v1Helper.DoesTagExist(Track.Path) Then
                idsID3v1 = IdSharp.Tagging.ID3v1.ID3v1Helper.CreateID3v1(Track.Path)
                Tags = {idsID3v1.Title, idsID3v1.Artist, idsID3v1.Album, IdSharp.Tagging.ID3v1.GenreHelper.GenreByIndex(idsID3v1.GenreIndex), idsID3v1.Year}
                TagName = "ID3v1"
            End If
        Catch ex As Exception
            ' Not a file TagLib reads, or gone from disk: the list's values stay.
        End Try
        lblTitle.Text = Tags(0)
        lblArtist.Text = Tags(1)
        lblAlbum.Text = Tags(2)
        lblGenre.Text = Tags(3)
        lblYear.Text = Tags(4)
        lblPlayedTimes.Text = "Played " & Track.PlayedTimes & " times"
        lblGroups.Text = Track.GroupName
        rtbInfo.Text = "ID: " & FormatID(Track.ID) & vbLf & "Rating: " & GetStarsFromRating(Track.Rating) & vbLf & "Tag: " & TagName & vbLf & _
                       "File: " & ExtractFileName(Track.Path) & vbLf & "Folder: " & ExtractPathWOutFileName(Track.Path) & vbLf & _
                       If(IO.File.Exists(Track.Path), "Size: " & (New IO.FileInfo(Track.Path).Length \ 1024) & " KB", "Missing from disk")
    End Sub

    Private Sub Files_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Files.DoubleClick
        OpenSelectedFiles()
    End Sub

    ''' <summary>
    ''' The right button on a track that is not selected selects it alone, so cmsFiles (the list's
    ''' context menu) acts on it; on empty space the selection stays.
    ''' </summary>
    Private Sub Files_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Files.MouseDown
        Dim Item As ListViewItem = Files.GetItemAt(e.X, e.Y)
        If e.Button = MouseButtons.Right AndAlso Item IsNot Nothing AndAlso Not Item.Selected Then
            SelectFilesWhere(Function(i) i Is Item)
        End If
    End Sub

    Private Sub Files_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Files.MouseUp
        If e.Button = MouseButtons.Right AndAlso Not cmsFiles.Visible Then cmsFiles.Show(Files, e.Location)
    End Sub

    ''' <summary>
    ''' Selects the track Winamp plays (LastPlayedSongPath), listing all files when the current
    ''' view does not hold it.
    ''' </summary>
    Private Sub tsmiMainMenuSelectCurr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMainMenuSelectCurr.Click
        Dim Index As Integer = FindIndexByPathInFilesList(LastPlayedSongPath)
        If Index < 0 Then Exit Sub
        Dim ID As String = FormatID(FilesList(Index).ID)
        If FindItemIndexInFiles(ID) < 0 Then TreeView1.SelectedNode = TreeView1.Nodes("nodeAllFiles")
        SelectFilesWhere(Function(Item) Item.Text = ID)
        If FindItemIndexInFiles(ID) >= 0 Then Files.Items(FindItemIndexInFiles(ID)).EnsureVisible()
        Files.Focus()
    End Sub

    Private Sub tsmiShowPaths_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiShowPaths.Click
        If PathsForm.Visible Then
            PathsForm.Close()
        Else
            PathsForm.Show()
        End If
    End Sub

#End Region

#Region "Select And Remove"

    ''' <summary>
    ''' FilesList indexes of the tracks selected in Files, in the view's order.
    ''' </summary>
    Public Function SelectedFilesListIndexes() As List(Of Integer)
        Dim Indexes As New List(Of Integer)
        For Each Item As ListViewItem In Files.SelectedItems
            Indexes.Add(FindIndexByIDInFilesList(CInt(Item.Text)))
        Next
        Return Indexes
    End Function

    ''' <summary>
    ''' Selects exactly the rows of Files that pass the rule.
    ''' </summary>
    Private Sub SelectFilesWhere(ByVal Rule As Func(Of ListViewItem, Boolean))
        Files.BeginUpdate()
        For Each Item As ListViewItem In Files.Items
            Item.Selected = Rule(Item)
        Next
        Files.EndUpdate()
    End Sub

    ''' <summary>
    ''' Moves the selection one row up (-1) or down (+1) in Files; with nothing selected, down
    ''' starts at the first row and up at the last.
    ''' </summary>
    Private Sub MoveSelection(ByVal Direction As Integer)
        If Files.Items.Count = 0 Then Exit Sub
        Dim Index As Integer
        If Files.SelectedIndices.Count = 0 Then
            Index = If(Direction > 0, 0, Files.Items.Count - 1)
        Else
            Index = Math.Max(0, Math.Min(Files.Items.Count - 1, Files.SelectedIndices(If(Direction > 0, Files.SelectedIndices.Count - 1, 0)) + Direction))
        End If
        SelectFilesWhere(Function(Item) Item.Index = Index)
        Files.Items(Index).EnsureVisible()
    End Sub

    ''' <summary>
    ''' Removes the selected tracks from FilesList and the views (the other tracks keep their IDs);
    ''' FromDisk also deletes the files, first noting them in FilesDeletedPermInDPC so that the
    ''' folder watcher does not report them. A file that cannot be deleted stays listed.
    ''' </summary>
    Public Sub DeleteSelectedTracks(ByVal FromDisk As Boolean)
        Dim Paths As New List(Of String)
        For Each Index As Integer In SelectedFilesListIndexes()
            Paths.Add(FilesList(Index).Path)
        Next
        If Paths.Count = 0 Then Exit Sub
        Files.BeginUpdate()
        For Each PathToFile As String In Paths
            If FromDisk Then
                FilesDeletedPermInDPC.Add(PathToFile)
                Try
                    IO.File.Delete(PathToFile)
                Catch ex As Exception
                    FilesDeletedPermInDPC.Remove(PathToFile)
                    MessageBox.Show("Couldn't delete " & PathToFile & vbNewLine & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Continue For
                End Try
            End If
            DeleteFileFromList(PathToFile)
        Next
        Files.EndUpdate()
        tsslFilesCount.Text = CStr(FilesList.Count)
        ListChanged()
    End Sub

    Private Sub DeleteAllButSelected()
        SelectFilesWhere(Function(Item) Not Item.Selected)
        DeleteSelectedTracks(False)
    End Sub

    Private Sub DeletePermanentlyAsked()
        If Files.SelectedItems.Count = 0 Then Exit Sub
        If MessageBox.Show("Delete the " & Files.SelectedItems.Count & " selected file(s) from the disk? This cannot be undone.", "Delete Permanently", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            DeleteSelectedTracks(True)
        End If
    End Sub

    ''' <summary>
    ''' True while a '...Where' item waits for the user to pick a tree node; the tree turns light
    ''' yellow meanwhile. Escape, or focus leaving the tree, drops it.
    ''' </summary>
    Private SelectionPending As Boolean

    Private Sub SetSelectionPending(ByVal Pending As Boolean)
        SelectionPending = Pending
        TreeView1.BackColor = If(Pending, Color.LightYellow, Color.FromArgb(240, 240, 250))
        If Pending Then TreeView1.Focus()
    End Sub

    Private Sub StartSelectionMenusAction(ByVal Action As SelectionMenusActionEnum)
        SelectionMenusAction = Action
        SetSelectionPending(True)
    End Sub

    ''' <summary>
    ''' The rule a track passes to be listed under the node, as UpdateFilesContent lists it; a top
    ''' node of the tree holds every track; Nothing for nodes that list no tracks (restrictions,
    ''' Add Group...).
    ''' </summary>
    Private Function NodeFilter(ByVal Node As TreeNode) As Func(Of FilesStruct, Boolean)
        Dim Value As String = If(Node.Text = "Unknown", "", Node.Text)
        If Node.Parent Is Nothing Then Return If(Node.Name = "nodePlstRestr", Nothing, Function(f As FilesStruct) True)
        Select Case Node.Parent.Name
            Case "nodeAllFiles"
                Return Function(f)
                           Dim Ext As String = ExtractFileExtension(f.Path).ToLower
                           Dim Kinds As Boolean() = {ArrayContains(AudioExtList, Ext), ArrayContains(VideoExtList, Ext), ArrayContains(GraphicsExtList, Ext)}
                           Dim Kind As Integer = Array.IndexOf({"nodeAudio", "nodeVideo", "nodeGraphics"}, Node.Name)
                           Return If(Kind >= 0, Kinds(Kind), Not Kinds.Contains(True))
                       End Function
            Case "nodeArtists" : Return Function(f) f.Artist = Value
            Case "nodeAlbums" : Return Function(f) f.Album = Value
            Case "nodeGenres" : Return Function(f) f.Genre = Value
            Case "nodeYears" : Return Function(f) f.Year = Value
            Case "nodeExt" : Return Function(f) ExtractFileExtension(f.Path) = Value
            Case "nodeFolders" : Return Function(f) ExtractFolderName(f.Path) = Node.Text
            Case "nodeRatings" : Return Function(f) f.Rating = 5 - Node.Index
            Case "nodeColors"
                If Node.Name = "default" Then Return Function(f) Not f.ColorActive
                Return Function(f) f.ColorActive AndAlso f.ForeColor.ToArgb = Node.BackColor.ToArgb
            Case "nodeGroups"
                If Node.Name = "nodeAddGroup" Then Return Nothing
                Return Function(f) f.GroupName = Node.Text
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Ends a pending '...Where' action on the picked node: among the tracks listed in Files it
    ''' selects those under the node (smaSelect), or all others (smaSelectBut), and the delete
    ''' actions then remove that selection from the list.
    ''' </summary>
    Private Sub ApplySelectionMenusAction(ByVal Node As TreeNode)
        SetSelectionPending(False)
        Dim Filter As Func(Of FilesStruct, Boolean) = NodeFilter(Node)
        If Filter Is Nothing Then Exit Sub
        Dim Inverse As Boolean = (SelectionMenusAction = SelectionMenusActionEnum.smaSelectBut Or SelectionMenusAction = SelectionMenusActionEnum.smaDeleteBut)
        SelectFilesWhere(Function(Item) Filter(FilesList(FindIndexByIDInFilesList(CInt(Item.Text)))) Xor Inverse)
        If SelectionMenusAction = SelectionMenusActionEnum.smaDelete Or SelectionMenusAction = SelectionMenusActionEnum.smaDeleteBut Then
            DeleteSelectedTracks(False)
        End If
        Files.Focus()
    End Sub

    ''' <summary>
    ''' While an action is pending, picking a node applies it and the view stays as it is.
    ''' </summary>
    Private Sub TreeView1_BeforeSelect(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        If SelectionPending AndAlso e.Node IsNot Nothing Then
            e.Cancel = True
            ApplySelectionMenusAction(e.Node)
        End If
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' The node already selected raises no BeforeSelect.
        If SelectionPending AndAlso e.Node Is TreeView1.SelectedNode Then ApplySelectionMenusAction(e.Node)
    End Sub

    Private Sub TreeView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TreeView1.KeyDown
        If e.KeyCode = Keys.Escape Then SetSelectionPending(False)
    End Sub

    Private Sub TreeView1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TreeView1.Leave
        SetSelectionPending(False)
    End Sub

    Private Sub tsmiSelectWhere_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSelectWhere.Click
        StartSelectionMenusAction(SelectionMenusActionEnum.smaSelect)
    End Sub

    Private Sub tsmiSelectButWhere_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSelectButWhere.Click
        StartSelectionMenusAction(SelectionMenusActionEnum.smaSelectBut)
    End Sub

    Private Sub tsmiDeleteMenuDeleteWhere_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeleteMenuDeleteWhere.Click
        StartSelectionMenusAction(SelectionMenusActionEnum.smaDelete)
    End Sub

    Private Sub tsmiDeleteMenuDeleteButWhere_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeleteMenuDeleteButWhere.Click
        StartSelectionMenusAction(SelectionMenusActionEnum.smaDeleteBut)
    End Sub

    Private Sub tsmiSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSelectAll.Click
        SelectFilesWhere(Function(Item) True)
    End Sub

    ''' <summary>
    ''' Ctrl+A; in the search box it selects the box's text.
    ''' </summary>
    Private Sub tsmiMainMenuSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMainMenuSelectAll.Click
        If tbSearch.Focused Then
            tbSearch.SelectAll()
        Else
            SelectFilesWhere(Function(Item) True)
        End If
    End Sub

    Private Sub tsmiInvertSelection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiInvertSelection.Click
        SelectFilesWhere(Function(Item) Not Item.Selected)
    End Sub

    Private Sub tsmiDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDelete.Click
        DeleteSelectedTracks(False)
    End Sub

    Private Sub tsmiDeleteMenuDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeleteMenuDelete.Click
        DeleteSelectedTracks(False)
    End Sub

    ''' <summary>
    ''' The Delete key. The shortcut takes the key from the search box, so there it deletes text.
    ''' </summary>
    Private Sub tsmiMainMenuDeleteSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMainMenuDeleteSelected.Click
        If tbSearch.Focused Then
            If tbSearch.SelectionLength = 0 AndAlso tbSearch.SelectionStart < tbSearch.TextLength Then tbSearch.SelectionLength = 1
            tbSearch.SelectedText = ""
        Else
            DeleteSelectedTracks(False)
        End If
    End Sub

    Private Sub tsmiDeleteBut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeleteBut.Click
        DeleteAllButSelected()
    End Sub

    Private Sub tsmiDeleteMenuDeleteButSel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeleteMenuDeleteButSel.Click
        DeleteAllButSelected()
    End Sub

    Private Sub tsmiMainMenuDeleteAllButSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMainMenuDeleteAllButSelected.Click
        DeleteAllButSelected()
    End Sub

    Private Sub tsmiDeletePermanently_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeletePermanently.Click
        DeletePermanentlyAsked()
    End Sub

    Private Sub tsmiDeleteMenuDeletePerm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDeleteMenuDeletePerm.Click
        DeletePermanentlyAsked()
    End Sub

    Private Sub pbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.Click
        DeleteSelectedTracks(False)
    End Sub

    Private Sub pbDelete_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbDelete.MouseDown
        pbDelete.Image = imgDeletePressed
    End Sub

    Private Sub pbDelete_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.MouseEnter
        pbDelete.Image = imgDeleteHighlight
    End Sub

    Private Sub pbDelete_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbDelete.MouseUp
        pbDelete.Image = imgDeleteHighlight
    End Sub

    Private Sub pbDelete_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbDelete.MouseLeave
        pbDelete.Image = imgDelete
    End Sub

    Private Sub pbDeleteAllBut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbDeleteAllBut.Click
        cmsDelete.Show(pbDeleteAllBut, 0, pbDeleteAllBut.Height)
    End Sub

    Private Sub pbDeleteAllBut_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbDeleteAllBut.MouseDown
        pbDeleteAllBut.Image = imgArrowMorePressed
    End Sub

    Private Sub pbDeleteAllBut_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbDeleteAllBut.MouseEnter
        pbDeleteAllBut.Image = imgArrowMoreHighlight
    End Sub

    Private Sub pbDeleteAllBut_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbDeleteAllBut.MouseUp
        pbDeleteAllBut.Image = imgArrowMoreHighlight
    End Sub

    Private Sub pbDeleteAllBut_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbDeleteAllBut.MouseLeave
        pbDeleteAllBut.Image = imgArrowMore
    End Sub

    Private Sub pbMoveUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbMoveUp.Click
        MoveSelection(-1)
    End Sub

    Private Sub pbMoveUp_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbMoveUp.MouseDown
        pbMoveUp.Image = imgArrowUpPressed
    End Sub

    Private Sub pbMoveUp_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbMoveUp.MouseEnter
        pbMoveUp.Image = imgArrowUpHighlight
    End Sub

    Private Sub pbMoveUp_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbMoveUp.MouseUp
        pbMoveUp.Image = imgArrowUpHighlight
    End Sub

    Private Sub pbMoveUp_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbMoveUp.MouseLeave
        pbMoveUp.Image = imgArrowUp
    End Sub

    Private Sub pbMoveDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbMoveDown.Click
        MoveSelection(1)
    End Sub

    Private Sub pbMoveDown_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbMoveDown.MouseDown
        pbMoveDown.Image = imgArrowDownPressed
    End Sub

    Private Sub pbMoveDown_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbMoveDown.MouseEnter
        pbMoveDown.Image = imgArrowDownHighlight
    End Sub

    Private Sub pbMoveDown_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbMoveDown.MouseUp
        pbMoveDown.Image = imgArrowDownHighlight
    End Sub

    Private Sub pbMoveDown_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbMoveDown.MouseLeave
        pbMoveDown.Image = imgArrowDown
    End Sub

    Private Sub pbSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectAll.Click
        SelectFilesWhere(Function(Item) True)
    End Sub

    Private Sub pbSelectAll_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectAll.MouseDown
        pbSelectAll.Image = imgSelectAllPressed
    End Sub

    Private Sub pbSelectAll_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectAll.MouseEnter
        pbSelectAll.Image = imgSelectAllHighlight
    End Sub

    Private Sub pbSelectAll_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectAll.MouseUp
        pbSelectAll.Image = imgSelectAllHighlight
    End Sub

    Private Sub pbSelectAll_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectAll.MouseLeave
        pbSelectAll.Image = imgSelectAll
    End Sub

    Private Sub pbSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectNone.Click
        SelectFilesWhere(Function(Item) False)
    End Sub

    Private Sub pbSelectNone_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectNone.MouseDown
        pbSelectNone.Image = imgSelectNonePressed
    End Sub

    Private Sub pbSelectNone_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectNone.MouseEnter
        pbSelectNone.Image = imgSelectNoneHighlight
    End Sub

    Private Sub pbSelectNone_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectNone.MouseUp
        pbSelectNone.Image = imgSelectNoneHighlight
    End Sub

    Private Sub pbSelectNone_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectNone.MouseLeave
        pbSelectNone.Image = imgSelectNone
    End Sub

    Private Sub pbSelectInvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectInvert.Click
        SelectFilesWhere(Function(Item) Not Item.Selected)
    End Sub

    Private Sub pbSelectInvert_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectInvert.MouseDown
        pbSelectInvert.Image = imgSelectInvertPressed
    End Sub

    Private Sub pbSelectInvert_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectInvert.MouseEnter
        pbSelectInvert.Image = imgSelectInvertHighlight
    End Sub

    Private Sub pbSelectInvert_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectInvert.MouseUp
        pbSelectInvert.Image = imgSelectInvertHighlight
    End Sub

    Private Sub pbSelectInvert_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectInvert.MouseLeave
        pbSelectInvert.Image = imgSelectInvert
    End Sub

    Private Sub pbSelectMore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectMore.Click
        cmsSelect.Show(pbSelectMore, 0, pbSelectMore.Height)
    End Sub

    Private Sub pbSelectMore_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectMore.MouseDown
        pbSelectMore.Image = imgArrowMorePressed
    End Sub

    Private Sub pbSelectMore_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectMore.MouseEnter
        pbSelectMore.Image = imgArrowMoreHighlight
    End Sub

    Private Sub pbSelectMore_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbSelectMore.MouseUp
        pbSelectMore.Image = imgArrowMoreHighlight
    End Sub

    Private Sub pbSelectMore_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbSelectMore.MouseLeave
        pbSelectMore.Image = imgArrowMore
    End Sub

#End Region

#Region "Organise"

    ''' <summary>
    ''' True when Files has a group with this key.
    ''' </summary>
    Public Function FilesContainsGroup(ByVal GroupKey As String) As Boolean
        Return Files.Groups(GroupKey) IsNot Nothing
    End Function

    ''' <summary>
    ''' Rebuilds what lists the groups: the children of the tree's Groups node (Add Group... stays
    ''' last), the Groups view with each group's files count, and the groups and delete-group menus.
    ''' </summary>
    Public Sub UpdateGroupsControls()
        Dim nodeGroups As TreeNode = TreeView1.Nodes("nodeGroups")
        For i As Integer = nodeGroups.Nodes.Count - 1 To 0 Step -1
            If nodeGroups.Nodes(i).Name <> "nodeAddGroup" Then nodeGroups.Nodes.RemoveAt(i)
        Next
        lvGroups.Items.Clear()
        cmsGroupsNames.Items.Clear()
        cmsDeleteGroup.Items.Clear()
        For i As Integer = 0 To PlstByGroups.Count - 1
            Dim GroupName As String = PlstByGroups(i)
            nodeGroups.Nodes.Insert(i, GroupName, GroupName)
            lvGroups.Items.Add(GroupName).SubItems.Add(CStr(FilesList.FindAll(Function(f) f.GroupName = GroupName).Count))
            cmsGroupsNames.Items.Add(GroupName)
            cmsDeleteGroup.Items.Add(GroupName)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the children of the tree's Colors node: "default" for the font color, then one node
    ''' per user color, named by its index in PlstByColors as the color groups are; and cmsColors.
    ''' </summary>
    Public Sub UpdateColorsControls()
        Dim nodeColors As TreeNode = TreeView1.Nodes("nodeColors")
        nodeColors.Nodes.Clear()
        nodeColors.Nodes.Add("default", "Default").BackColor = Color.FromArgb(conf_iFontColor)
        For i As Integer = 0 To PlstByColors.Count - 1
            nodeColors.Nodes.Add(CStr(i), "#" & i).BackColor = PlstByColors(i)
        Next
        UpdateCmsColors()
    End Sub

#End Region

#Region "Lists"

    ''' <summary>
    ''' After any change to the list: it is no longer saved, and the Auto queue follows the change.
    ''' </summary>
    Public Sub ListChanged()
        ListSaved = False
        tsslState.Text = "Not Saved"
        If EnqueuingEnabled = EnqState.Auto Then UpdateEnqueuingLists()
    End Sub

    Public Sub OpenList(ByVal PathToList As String)
    End Sub

#End Region

#Region "Enqueuing"

    ''' <summary>
    ''' True when the track passes every kind of restriction. A value that has no entry in its
    ''' PlstByX list is not restricted.
    ''' </summary>
    Public Function CheckItemRestrictions(ByVal FilesListIndex As Integer) As Boolean
        With FilesList(FilesListIndex)
            If Not RestrictionAllows(PlstByArtist, PlstByArtistBoolean, .Artist) Then Return False
            If Not RestrictionAllows(PlstByAlbum, PlstByAlbumBoolean, .Album) Then Return False
            If Not RestrictionAllows(PlstByGenre, PlstByGenreBoolean, .Genre) Then Return False
            If Not RestrictionAllows(PlstByYear, PlstByYearBoolean, .Year) Then Return False
            If Not RestrictionAllows(PlstByFolder, PlstByFolderBoolean, ExtractFolderName(.Path)) Then Return False
            If Not RestrictionAllows(PlstByGroups, PlstByGroupsBoolean, .GroupName) Then Return False
            If .Rating < PlstByRatingBoolean.Count AndAlso Not PlstByRatingBoolean(.Rating) Then Return False
            If .ColorActive Then
                Return RestrictionAllows(PlstByColors, PlstByColorsBoolean, .ForeColor)
            End If
            Return DefaultColorEnqueuing
        End With
    End Function

    Private Function RestrictionAllows(Of T)(ByVal Values As List(Of T), ByVal Flags As List(Of Boolean), ByVal Value As T) As Boolean
        Dim index As Integer = Values.IndexOf(Value)
        Return index < 0 OrElse Flags(index)
    End Function

    ''' <summary>
    ''' Rebuilds the queue from FilesList under the restrictions, in FilesList order. A path already
    ''' in the queue keeps its Played flag.
    ''' </summary>
    Public Sub UpdateEnqueuingLists()
        Dim OldNames As New List(Of String)(EnqueuingList_Name)
        Dim OldPlayed As New List(Of Boolean)(EnqueuingList_Played)
        EnqueuingList_Name.Clear()
        EnqueuingList_Played.Clear()
        For i As Integer = 0 To FilesList.Count - 1
            If CheckItemRestrictions(i) Then
                Dim OldIndex As Integer = OldNames.IndexOf(FilesList(i).Path)
                EnqueuingList_Name.Add(FilesList(i).Path)
                EnqueuingList_Played.Add(OldIndex >= 0 AndAlso OldPlayed(OldIndex))
            End If
        Next
        tsmiEnqueuingFilesCount.Text = CStr(EnqueuingList_Name.Count)
    End Sub

    Public Sub SetAutoEnqInactive()
        EnqueuingEnabled = EnqState.Off
        pbAuto.Image = imgAuto
        tsmiStartEnqueuing.Enabled = True
        tsmiStopEnqueuing.Enabled = False
        tsmiTrayStartEnq.Enabled = True
        tsmiTrayStopEnq.Enabled = False
    End Sub

    Public Sub SetManualEnqInactive()
        EnqueuingEnabled = EnqState.Off
        pbMan.Image = imgMan
    End Sub

    Public Sub SetRandomOn()
        conf_RandomEnq = True
        btnRandom.Image = imgRandom_active
        lblRandom.Text = "Random On"
        tsmiTrayRandom.Image = imgTrayRandomActive
    End Sub

    Public Sub SetRandomOff()
        conf_RandomEnq = False
        btnRandom.Image = imgRandom_inactive
        lblRandom.Text = "Random Off"
        tsmiTrayRandom.Image = imgTrayRandomInactive
    End Sub

    Public Sub SetRepeatNo()
        SetRepeat(RepeatEnqEnum.no, imgRepeat_inactive, "No-Repeat")
    End Sub

    Public Sub SetRepeatTrack()
        SetRepeat(RepeatEnqEnum.track, imgRepeat_track, "Repeat Track")
    End Sub

    Public Sub SetRepeatAll()
        SetRepeat(RepeatEnqEnum.all, imgRepeat_all, "Repeat All")
    End Sub

    Private Sub SetRepeat(ByVal Mode As RepeatEnqEnum, ByVal Img As Image, ByVal Text As String)
        conf_RepeatEnq = Mode
        btnRepeat.Image = Img
        lblRepeat.Text = Text
        tsmiTrayRepeatDisabled.Checked = (Mode = RepeatEnqEnum.no)
        tsmiTrayRepeatTrack.Checked = (Mode = RepeatEnqEnum.track)
        tsmiTrayRepeatAll.Checked = (Mode = RepeatEnqEnum.all)
    End Sub

#End Region

#Region "Winamp Control"

    Private Sub StatusUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles StatusUpdater.Tick
        IsWinampActive = WinAMP_FindWindow() <> 0
        If IsWinampActive Then
            WinAMPStatus.Text = "WinAMP " & WinAMP_GetVersion()
        Else
            WinAMPStatus.Text = "Couldn't find WinAMP"
        End If
        lblStatus.Text = WinAMP_GetStatus()
    End Sub

#End Region

#Region "Open Tracks"

    Public Sub OpenSelectedFiles()
    End Sub

#End Region

#Region "Windows And Tray"

#End Region

End Class
