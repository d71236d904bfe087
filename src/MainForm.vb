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
        lvwFilesSorter.SortColumn = 6
        Files.Sort()
    End Sub

    Public Sub ByDescending_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiDescending.Click
        lvwFilesSorter.Order = SortOrder.Descending
        Files.Sort()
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
        UpdateRestrictionValues()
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

    ''' <summary>
    ''' Next entry of the manual playlist window to enqueue in Manual mode.
    ''' </summary>
    Private ManualEnqIndex As Integer
    Private EnqRandom As New Random

    ''' <summary>
    ''' Fills the value lists of the restrictions from FilesList: a new value is enabled, a value
    ''' still in use keeps its flag, a value no track has any more is dropped. Folders are matched
    ''' by ExtractFolderName, as CheckItemRestrictions and the folders view do.
    ''' </summary>
    Public Sub UpdateRestrictionValues()
        UpdateRestrictionValues(PlstByArtist, PlstByArtistBoolean, Function(f) f.Artist)
        UpdateRestrictionValues(PlstByAlbum, PlstByAlbumBoolean, Function(f) f.Album)
        UpdateRestrictionValues(PlstByGenre, PlstByGenreBoolean, Function(f) f.Genre)
        UpdateRestrictionValues(PlstByYear, PlstByYearBoolean, Function(f) f.Year)
        UpdateRestrictionValues(PlstByFolder, PlstByFolderBoolean, Function(f) ExtractFolderName(f.Path))
    End Sub

    Private Sub UpdateRestrictionValues(ByVal Values As List(Of String), ByVal Flags As List(Of Boolean), ByVal ValueOf As Func(Of FilesStruct, String))
        Dim OldValues As New List(Of String)(Values)
        Dim OldFlags As New List(Of Boolean)(Flags)
        Values.Clear()
        Flags.Clear()
        For Each f As FilesStruct In FilesList
            Dim Value As String = ValueOf(f)
            If Not Values.Contains(Value) Then
                Dim OldIndex As Integer = OldValues.IndexOf(Value)
                Values.Add(Value)
                Flags.Add(OldIndex < 0 OrElse OldFlags(OldIndex))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the flag a Playlist Restrictions row stands for (its group tells the kind, its text the
    ''' value). False when the flag already had that value.
    ''' </summary>
    Private Function SetRestrictionFlag(ByVal Item As ListViewItem, ByVal Value As Boolean) As Boolean
        Dim Flags As List(Of Boolean) = Nothing
        Dim Index As Integer = -1
        Select Case Item.Group.Name
            Case "artist" : Flags = PlstByArtistBoolean : Index = PlstByArtist.IndexOf(Item.Text)
            Case "album" : Flags = PlstByAlbumBoolean : Index = PlstByAlbum.IndexOf(Item.Text)
            Case "genre" : Flags = PlstByGenreBoolean : Index = PlstByGenre.IndexOf(Item.Text)
            Case "year" : Flags = PlstByYearBoolean : Index = PlstByYear.IndexOf(Item.Text)
            Case "folder" : Flags = PlstByFolderBoolean : Index = PlstByFolder.IndexOf(Item.Text)
            Case "groups" : Flags = PlstByGroupsBoolean : Index = PlstByGroups.IndexOf(Item.Text)
            ' "Unclasified" gives 0, "N Stars" gives N.
            Case "rating" : Flags = PlstByRatingBoolean : Index = CInt(Val(Item.Text))
            Case "colors"
                If Not Item.Text.Contains("#") Then
                    If DefaultColorEnqueuing = Value Then Return False
                    DefaultColorEnqueuing = Value
                    Return True
                End If
                Flags = PlstByColorsBoolean : Index = CInt(Item.Text.Split("#"c)(1))
        End Select
        If Index < 0 OrElse Flags(Index) = Value Then Return False
        Flags(Index) = Value
        Return True
    End Function

    ''' <summary>
    ''' After restriction flags changed: the state boxes, the two restriction windows, the view (all
    ''' but the list the user checked in) and the queue with its count follow.
    ''' </summary>
    Public Sub RestrictionsChanged(Optional ByVal CheckedIn As ListView = Nothing)
        UpdateRtbPlstByColors()
        UpdateRtbPlstByGroups()
        If PlstByColorsForm.Visible AndAlso CheckedIn IsNot PlstByColorsForm.lvColors Then PlstByColorsForm.UpdatePlstByColorsForm()
        If PlstByGroupsForm.Visible AndAlso CheckedIn IsNot PlstByGroupsForm.lvGroups Then PlstByGroupsForm.UpdatePlstByGroupForm()
        If CheckedIn IsNot lvPlstRestrictions Then
            LvPlstRestrictionsUpdating = True
            UpdateLvPlstRestrictions()
            LvPlstRestrictionsUpdating = False
        End If
        ListChanged()
        If EnqueuingEnabled <> EnqState.Auto Then UpdateEnqueuingLists()
    End Sub

    Private Sub SetAllFlags(ByVal Flags As List(Of Boolean), ByVal Value As Boolean)
        For i As Integer = 0 To Flags.Count - 1
            Flags(i) = Value
        Next
        If Flags Is PlstByColorsBoolean Then DefaultColorEnqueuing = Value
        RestrictionsChanged()
    End Sub

    ''' <summary>
    ''' Checks or unchecks rows of the Playlist Restrictions view and their flags.
    ''' </summary>
    Private Sub SetRestrictionItems(ByVal Items As IEnumerable, ByVal Value As Boolean)
        LvPlstRestrictionsUpdating = True
        For Each Item As ListViewItem In Items
            SetRestrictionFlag(Item, Value)
            Item.Checked = Value
        Next
        LvPlstRestrictionsUpdating = False
        RestrictionsChanged(lvPlstRestrictions)
    End Sub

    Private Sub lvPlstRestrictions_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvPlstRestrictions.ItemChecked
        If LvPlstRestrictionsUpdating OrElse Not SetRestrictionFlag(e.Item, e.Item.Checked) Then Exit Sub
        RestrictionsChanged(lvPlstRestrictions)
    End Sub

    Private Sub tsmiPlstRestrCheckSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckSelected.Click
        SetRestrictionItems(lvPlstRestrictions.SelectedItems, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckSelected.Click
        SetRestrictionItems(lvPlstRestrictions.SelectedItems, False)
    End Sub

    Private Sub CheckEverytingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEverytingToolStripMenuItem.Click
        SetRestrictionItems(lvPlstRestrictions.Items, True)
    End Sub

    Private Sub UncheckEverythingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UncheckEverythingToolStripMenuItem.Click
        SetRestrictionItems(lvPlstRestrictions.Items, False)
    End Sub

    Private Sub ClearAllRestrictionsEnqEverythingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearAllRestrictionsEnqEverythingToolStripMenuItem.Click
        For Each Flags As List(Of Boolean) In {PlstByArtistBoolean, PlstByAlbumBoolean, PlstByGenreBoolean, PlstByYearBoolean, PlstByFolderBoolean, PlstByGroupsBoolean, PlstByRatingBoolean}
            For i As Integer = 0 To Flags.Count - 1
                Flags(i) = True
            Next
        Next
        SetAllFlags(PlstByColorsBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrCheckArtists_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckArtists.Click
        SetAllFlags(PlstByArtistBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckArtists_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckArtists.Click
        SetAllFlags(PlstByArtistBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckAlbums_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckAlbums.Click
        SetAllFlags(PlstByAlbumBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckAlbums_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckAlbums.Click
        SetAllFlags(PlstByAlbumBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckGenres_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckGenres.Click
        SetAllFlags(PlstByGenreBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckGenres_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckGenres.Click
        SetAllFlags(PlstByGenreBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckYears_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckYears.Click
        SetAllFlags(PlstByYearBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckYears_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckYears.Click
        SetAllFlags(PlstByYearBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckFolders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckFolders.Click
        SetAllFlags(PlstByFolderBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckFolders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckFolders.Click
        SetAllFlags(PlstByFolderBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckGroups_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckGroups.Click
        SetAllFlags(PlstByGroupsBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckGroups_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckGroups.Click
        SetAllFlags(PlstByGroupsBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckRatings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckRatings.Click
        SetAllFlags(PlstByRatingBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckRatings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckRatings.Click
        SetAllFlags(PlstByRatingBoolean, False)
    End Sub

    Private Sub tsmiPlstRestrCheckColors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrCheckColors.Click
        SetAllFlags(PlstByColorsBoolean, True)
    End Sub

    Private Sub tsmiPlstRestrUncheckColors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstRestrUncheckColors.Click
        SetAllFlags(PlstByColorsBoolean, False)
    End Sub

    Private Sub btnAllColors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllColors.Click
        SetAllFlags(PlstByColorsBoolean, True)
    End Sub

    Private Sub btnAllGroups_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllGroups.Click
        SetAllFlags(PlstByGroupsBoolean, True)
    End Sub

    ''' <summary>
    ''' The restriction windows open below their button the first time, later where they were left.
    ''' </summary>
    Private Sub btnPlstByCol_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlstByCol.Click
        PlstByColorsForm.UpdatePlstByColorsForm()
        If PlstByColorsFormFirstShow Then
            PlstByColorsForm.StartPosition = FormStartPosition.Manual
            PlstByColorsForm.Location = btnPlstByCol.PointToScreen(New Point(0, btnPlstByCol.Height))
            PlstByColorsFormFirstShow = False
        End If
        PlstByColorsForm.Show(Me)
        PlstByColorsForm.BringToFront()
    End Sub

    Private Sub btnPlstByGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlstByGroup.Click
        PlstByGroupsForm.UpdatePlstByGroupForm()
        If PlstByGroupFormFirstShow Then
            PlstByGroupsForm.StartPosition = FormStartPosition.Manual
            PlstByGroupsForm.Location = btnPlstByGroup.PointToScreen(New Point(0, btnPlstByGroup.Height))
            PlstByGroupFormFirstShow = False
        End If
        PlstByGroupsForm.Show(Me)
        PlstByGroupsForm.BringToFront()
    End Sub

    Private Sub rtbPlstByColors_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbPlstByColors.TextChanged
        LeftRtbPlstByColorsAlign()
    End Sub

    ''' <summary>
    ''' The count turns red when the restrictions allow no track.
    ''' </summary>
    Private Sub tsmiEnqueuingFilesCount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiEnqueuingFilesCount.TextChanged
        tsmiEnqueuingFilesCount.ForeColor = If(tsmiEnqueuingFilesCount.Text = "0", Color.Red, SystemColors.ControlText)
    End Sub

    ''' <summary>
    ''' Enqueuing needs the Winamp executable: when its path is unknown the user is asked for it.
    ''' </summary>
    Private Function WinampPathKnown() As Boolean
        If Not IO.File.Exists(PathToWinamp) AndAlso ofdPathToWinamp.ShowDialog() = DialogResult.OK Then
            PathToWinamp = ofdPathToWinamp.FileName
        End If
        Return IO.File.Exists(PathToWinamp)
    End Function

    ''' <summary>
    ''' In Auto mode with no track allowed, or in Manual mode with an empty playlist window, the
    ''' mode is turned off with a message (True); otherwise False.
    ''' </summary>
    Private Function NothingToEnqueue() As Boolean
        Dim Reason As String
        If EnqueuingEnabled = EnqState.Auto AndAlso EnqueuingList_Name.Count = 0 Then
            SetAutoEnqInactive()
            Reason = "no track passes the playlist restrictions."
        ElseIf EnqueuingEnabled = EnqState.Manual AndAlso PlaylistForm.lvPlst.Items.Count = 0 Then
            SetManualEnqInactive()
            Reason = "the manual playlist is empty."
        Else
            Return False
        End If
        MessageBox.Show("There is nothing to enqueue: " & Reason, sProgNameShort, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True
    End Function

    ''' <summary>
    ''' The path of the next track, "" when there is none: the last one again with Repeat Track; in
    ''' Manual mode the playlist window's next entry; in Auto mode the first not yet played track of
    ''' the queue (a random one with Random). With Repeat All the end of the list starts it again.
    ''' </summary>
    Private Function NextTrackPath() As String
        If conf_RepeatEnq = RepeatEnqEnum.track AndAlso LastPlayedSongPath <> "" Then Return LastPlayedSongPath
        If EnqueuingEnabled = EnqState.Manual Then
            If ManualEnqIndex >= PlaylistForm.lvPlst.Items.Count AndAlso conf_RepeatEnq = RepeatEnqEnum.all Then ManualEnqIndex = 0
            If ManualEnqIndex >= PlaylistForm.lvPlst.Items.Count Then Return ""
            ManualEnqIndex += 1
            Return PlaylistForm.lvPlst.Items(ManualEnqIndex - 1).SubItems(3).Text
        End If
        Dim Ready As List(Of String) = PrepareReadyToPlayTracks()
        If Ready.Count = 0 AndAlso conf_RepeatEnq = RepeatEnqEnum.all Then
            For i As Integer = 0 To EnqueuingList_Played.Count - 1
                EnqueuingList_Played(i) = False
            Next
            Ready = PrepareReadyToPlayTracks()
        End If
        ReachedEndOfList = (Ready.Count = 0)
        If ReachedEndOfList Then Return ""
        Return Ready(If(conf_RandomEnq, EnqRandom.Next(Ready.Count), 0))
    End Function

    ''' <summary>
    ''' Adds the track to Winamp's playlist, marks it played in the queue, counts it in its
    ''' PlayedTimes (also in Files) and remembers it as the last played one.
    ''' </summary>
    Private Sub EnqueueTrack(ByVal PathToFile As String)
        WinAMP_Enqueue(PathToFile)
        Dim Index As Integer = EnqueuingList_Name.IndexOf(PathToFile)
        If Index >= 0 Then EnqueuingList_Played(Index) = True
        LastPlayedSongPath = PathToFile
        Index = FindIndexByPathInFilesList(PathToFile)
        If Index >= 0 Then
            Dim tmpStruct As FilesStruct = FilesList(Index)
            tmpStruct.PlayedTimes += 1
            FilesList(Index) = tmpStruct
            Dim ItemIndex As Integer = FindItemIndexInFiles(FormatID(tmpStruct.ID))
            If ItemIndex >= 0 Then Files.Items(ItemIndex).SubItems(6).Text = CStr(tmpStruct.PlayedTimes)
            ListChanged()
        End If
        SavePlaylistBackup()
    End Sub

    Private Function EnqueueNextTrack() As Boolean
        Dim PathToFile As String = NextTrackPath()
        If PathToFile = "" Then Return False
        EnqueueTrack(PathToFile)
        Return True
    End Function

    ''' <summary>
    ''' Winamp plays the entry after its current one, enqueuing the next track first when there is
    ''' none (Next Track); when Winamp is not playing (Starting), the newly enqueued track.
    ''' </summary>
    Private Sub PlayNextTrack(Optional ByVal Starting As Boolean = False)
        If EnqueuingEnabled = EnqState.Off OrElse NothingToEnqueue() Then Exit Sub
        If Starting Then
            If WinampCurrentlyPlayingOrPaused() OrElse Not EnqueueNextTrack() Then Exit Sub
            WinAMP_SetListPos(WinAMP_GetListLength() - 1)
        Else
            If WinAMP_GetListPos() >= WinAMP_GetListLength() - 1 AndAlso Not EnqueueNextTrack() Then Exit Sub
            WinAMP_Next()
        End If
        WinAMP_Play()
    End Sub

    Public Sub StartAutoEnqueuing()
        If Not WinampPathKnown() Then Exit Sub
        If EnqueuingEnabled = EnqState.Manual Then SetManualEnqInactive()
        EnqueuingEnabled = EnqState.Auto
        pbAuto.Image = imgAutoOn
        tsmiStartEnqueuing.Enabled = False
        tsmiStopEnqueuing.Enabled = True
        tsmiTrayStartEnq.Enabled = False
        tsmiTrayStopEnq.Enabled = True
        UpdateEnqueuingLists()
        PlayNextTrack(True)
    End Sub

    Public Sub StartManualEnqueuing()
        If Not WinampPathKnown() Then Exit Sub
        If EnqueuingEnabled = EnqState.Auto Then SetAutoEnqInactive()
        EnqueuingEnabled = EnqState.Manual
        pbMan.Image = imgManOn
        ManualEnqIndex = 0
        PlayNextTrack(True)
    End Sub

    ''' <summary>
    ''' Keeps Winamp's queue filled: while enqueuing is on and not paused, the next track is added
    ''' whenever Winamp is on the last entry of its playlist.
    ''' </summary>
    Private Sub WinampActivityUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles WinampActivityUpdater.Tick
        If EnqueuingEnabled = EnqState.Off OrElse EnqueuingPaused OrElse Scrolling OrElse WinAMP_FindWindow() = 0 Then Exit Sub
        If NothingToEnqueue() Then Exit Sub
        If WinAMP_GetListPos() >= WinAMP_GetListLength() - 1 Then EnqueueNextTrack()
    End Sub

    Private Sub pbAuto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbAuto.Click
        If EnqueuingEnabled = EnqState.Auto Then SetAutoEnqInactive() Else StartAutoEnqueuing()
    End Sub

    Private Sub pbAuto_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbAuto.MouseEnter
        pbAuto.Image = If(EnqueuingEnabled = EnqState.Auto, imgAutoOnHighlight, imgAutoHighlight)
    End Sub

    Private Sub pbAuto_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbAuto.MouseDown
        pbAuto.Image = If(EnqueuingEnabled = EnqState.Auto, imgAutoOnPressed, imgAutoPressed)
    End Sub

    Private Sub pbAuto_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbAuto.MouseUp
        pbAuto.Image = If(EnqueuingEnabled = EnqState.Auto, imgAutoOnHighlight, imgAutoHighlight)
    End Sub

    Private Sub pbAuto_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbAuto.MouseLeave
        pbAuto.Image = If(EnqueuingEnabled = EnqState.Auto, imgAutoOn, imgAuto)
    End Sub

    Private Sub pbMan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbMan.Click
        If EnqueuingEnabled = EnqState.Manual Then SetManualEnqInactive() Else StartManualEnqueuing()
    End Sub

    Private Sub pbMan_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbMan.MouseEnter
        pbMan.Image = If(EnqueuingEnabled = EnqState.Manual, imgManOnHighlight, imgManHighlight)
    End Sub

    Private Sub pbMan_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbMan.MouseDown
        pbMan.Image = If(EnqueuingEnabled = EnqState.Manual, imgManOnPressed, imgManPressed)
    End Sub

    Private Sub pbMan_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbMan.MouseUp
        pbMan.Image = If(EnqueuingEnabled = EnqState.Manual, imgManOnHighlight, imgManHighlight)
    End Sub

    Private Sub pbMan_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbMan.MouseLeave
        pbMan.Image = If(EnqueuingEnabled = EnqState.Manual, imgManOn, imgMan)
    End Sub

    Private Sub tsmiStartEnqueuing_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiStartEnqueuing.Click, tsmiTrayStartEnq.Click
        StartAutoEnqueuing()
    End Sub

    Private Sub tsmiStopEnqueuing_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiStopEnqueuing.Click, tsmiTrayStopEnq.Click
        SetAutoEnqInactive()
    End Sub

    Private Sub pbEnqueuingPaused_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbEnqueuingPaused.Click
        EnqueuingPaused = Not EnqueuingPaused
        pbEnqueuingPaused.Image = If(EnqueuingPaused, ImgPaused, ImgPlaying)
    End Sub

    Private Sub pbNextTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbNextTrack.Click, tsmiTrayNextTrack.Click
        PlayNextTrack()
    End Sub

    Private Sub pbNextTrack_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbNextTrack.MouseEnter
        pbNextTrack.Image = imgNextTrackHighlight
    End Sub

    Private Sub pbNextTrack_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbNextTrack.MouseDown
        pbNextTrack.Image = imgNextTrackPressed
    End Sub

    Private Sub pbNextTrack_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbNextTrack.MouseUp
        pbNextTrack.Image = imgNextTrackHighlight
    End Sub

    Private Sub pbNextTrack_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbNextTrack.MouseLeave
        pbNextTrack.Image = imgNextTrack
    End Sub

    Private Sub btnRandom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRandom.Click, lblRandom.Click, tsmiTrayRandom.Click
        If conf_RandomEnq Then SetRandomOff() Else SetRandomOn()
    End Sub

    ''' <summary>
    ''' Cycles No-Repeat, Repeat Track, Repeat All.
    ''' </summary>
    Private Sub btnRepeat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRepeat.Click, lblRepeat.Click
        Select Case conf_RepeatEnq
            Case RepeatEnqEnum.no : SetRepeatTrack()
            Case RepeatEnqEnum.track : SetRepeatAll()
            Case Else : SetRepeatNo()
        End Select
    End Sub

    Private Sub tsmiTrayRepeatDisabled_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayRepeatDisabled.Click
        SetRepeatNo()
    End Sub

    Private Sub tsmiTrayRepeatTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayRepeatTrack.Click
        SetRepeatTrack()
    End Sub

    Private Sub tsmiTrayRepeatAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayRepeatAll.Click
        SetRepeatAll()
    End Sub

    ''' <summary>
    ''' Enqueues the tracks selected in Files at once, in the view's order.
    ''' </summary>
    Private Sub tsmiAddToPlst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAddToPlst.Click
        If Not WinampPathKnown() Then Exit Sub
        For Each Index As Integer In SelectedFilesListIndexes()
            EnqueueTrack(FilesList(Index).Path)
        Next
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
