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
            cmsGroupsNames.Items.Add(GroupName, Nothing, AddressOf GroupNameClicked)
            cmsDeleteGroup.Items.Add(GroupName, Nothing, AddressOf DeleteGroupClicked)
        Next
        tsslGroupsCount.Text = CStr(PlstByGroups.Count)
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
        ' Inverted channels keep each label readable on its own colour, as in cmsColors.
        For Each Node As TreeNode In nodeColors.Nodes
            Node.ForeColor = Color.FromArgb(255 - Node.BackColor.R, 255 - Node.BackColor.G, 255 - Node.BackColor.B)
        Next
        UpdateCmsColors()
    End Sub

    ''' <summary>
    ''' True when the tree's selected node is this node or one of its children.
    ''' </summary>
    Private Function TreeShows(ByVal NodeName As String) As Boolean
        Dim Node As TreeNode = TreeView1.SelectedNode
        Return Node IsNot Nothing AndAlso (Node.Name = NodeName OrElse (Node.Parent IsNot Nothing AndAlso Node.Parent.Name = NodeName))
    End Function

    ''' <summary>
    ''' Moves a listed track into the view's group with this key, or out of the view when the view
    ''' has no such group.
    ''' </summary>
    Private Sub RegroupItem(ByVal Item As ListViewItem, ByVal GroupKey As String)
        If FilesContainsGroup(GroupKey) Then
            Item.Group = Files.Groups(GroupKey)
        Else
            Item.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Asks for a name and adds the group; a name already used is refused.
    ''' </summary>
    Public Sub AddGroup()
        Dim GroupName As String = TextQuery.AskText("New Group", "Name of the new group:")
        If Not AddGroupNamed(GroupName) AndAlso GroupName <> "" Then
            MessageBox.Show("A group named """ & GroupName & """ already exists.", "New Group", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Adds an empty group, enabled for enqueuing. Groups are keyed by name, so an empty name or one
    ''' already used adds nothing and gives False.
    ''' </summary>
    Public Function AddGroupNamed(ByVal GroupName As String) As Boolean
        If GroupName = "" OrElse PlstByGroups.Contains(GroupName) Then Return False
        PlstByGroups.Add(GroupName)
        PlstByGroupsBoolean.Add(True)
        If Not FilesContainsGroup(GroupName) Then Files.Groups.Add(GroupName, GroupName)
        PlstByGroupsForm.UpdatePlstByGroupForm()
        UpdateRtbPlstByGroups()
        UpdateLvPlstRestrictions()
        UpdateGroupsControls()
        ListChanged()
        Return True
    End Function

    ''' <summary>
    ''' Puts the tracks into the group. Views grouped by group name (all files, one group) move or
    ''' drop their rows.
    ''' </summary>
    Public Sub MoveTracksToGroup(ByVal Indexes As List(Of Integer), ByVal GroupName As String)
        Dim ByGroups As Boolean = TreeShows("nodeGroups") OrElse TreeView1.SelectedNode Is TreeView1.Nodes("nodeAllFiles")
        For Each Index As Integer In Indexes
            Dim Track As FilesStruct = FilesList(Index)
            Track.GroupName = GroupName
            FilesList(Index) = Track
            Dim ItemIndex As Integer = FindItemIndexInFiles(FormatID(Track.ID))
            If ByGroups AndAlso ItemIndex >= 0 Then RegroupItem(Files.Items(ItemIndex), GroupName)
        Next
        UpdateGroupsControls()
        ListChanged()
    End Sub

    ''' <summary>
    ''' Removes the group; its tracks go to the imported files' group (created again if needed).
    ''' </summary>
    Public Sub DeleteGroup(ByVal GroupName As String)
        Dim Index As Integer = PlstByGroups.IndexOf(GroupName)
        If Index < 0 Then Exit Sub
        PlstByGroups.RemoveAt(Index)
        PlstByGroupsBoolean.RemoveAt(Index)
        Dim Tracks As New List(Of Integer)
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).GroupName = GroupName Then Tracks.Add(i)
        Next
        If Tracks.Count > 0 Then
            AddGroupNamed(ImportedFilesDefaultGrp)
            MoveTracksToGroup(Tracks, ImportedFilesDefaultGrp)
        End If
        If FilesContainsGroup(GroupName) Then Files.Groups.Remove(Files.Groups(GroupName))
        PlstByGroupsForm.UpdatePlstByGroupForm()
        UpdateRtbPlstByGroups()
        UpdateLvPlstRestrictions()
        UpdateGroupsControls()
        ListChanged()
    End Sub

    ''' <summary>
    ''' An item of cmsDeleteGroup. The imported files' group takes the tracks of deleted groups, so
    ''' it can be deleted only while empty; a group with tracks is deleted after a confirmation.
    ''' </summary>
    Private Sub DeleteGroupClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim GroupName As String = CType(sender, ToolStripItem).Text
        Dim Count As Integer = FilesList.FindAll(Function(f) f.GroupName = GroupName).Count
        CanDeleteGroup = Count = 0 OrElse GroupName <> ImportedFilesDefaultGrp
        If Not CanDeleteGroup Then
            MessageBox.Show("The group " & ImportedFilesDefaultGrp & " takes the tracks of deleted groups: it can be deleted only when it is empty.", "Delete Group", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        CanContinueDeletingGroup = Count = 0 OrElse MessageBox.Show("The " & Count & " track(s) of the group """ & GroupName & """ will be moved to the group " & ImportedFilesDefaultGrp & "." & vbNewLine & "Delete the group?", "Delete Group", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
        If CanContinueDeletingGroup Then DeleteGroup(GroupName)
    End Sub

    ''' <summary>
    ''' An item of cmsGroupsNames: selects the listed tracks of that group.
    ''' </summary>
    Private Sub GroupNameClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim GroupName As String = CType(sender, ToolStripItem).Text
        For Each Item As ListViewItem In Files.Items
            Item.Selected = FilesList(FindIndexByIDInFilesList(CInt(Item.Text))).GroupName = GroupName
        Next
    End Sub

    ''' <summary>
    ''' Moves the selected tracks to the group chosen in AskGroupForm.
    ''' </summary>
    Private Sub ChangeGroupOfSelected()
        Dim Indexes As List(Of Integer) = SelectedFilesListIndexes()
        If Indexes.Count = 0 Then Exit Sub
        AskGroupForm.lvGroup.Items.Clear()
        For Each GroupName As String In PlstByGroups
            AskGroupForm.lvGroup.Items.Add(GroupName)
        Next
        If AskGroupForm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso AskGroupForm.lvGroup.SelectedItems.Count > 0 Then
            MoveTracksToGroup(Indexes, AskGroupForm.lvGroup.SelectedItems(0).Text)
        End If
    End Sub

    ''' <summary>
    ''' Adds the color (once: PlstByColors holds distinct colors), enabled for enqueuing, and paints
    ''' the selected tracks with it.
    ''' </summary>
    Public Sub AddUserColor(ByVal NewColor As Color)
        ' A plain ARGB color, so that it equals the menu item's BackColor whatever the dialog gave.
        NewColor = Color.FromArgb(NewColor.ToArgb)
        If Not PlstByColors.Contains(NewColor) Then
            PlstByColors.Add(NewColor)
            PlstByColorsBoolean.Add(True)
            UpdateRtbPlstByColors()
            UpdateLvPlstRestrictions()
            UpdateColorsControls()
        End If
        ' The user colors are the last items of cmsColors, in PlstByColors order.
        ColorClicked(cmsColors.Items(cmsColors.Items.Count - PlstByColors.Count + PlstByColors.IndexOf(NewColor)), EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Deletes the user colors at these PlstByColors indexes; their tracks go back to the default
    ''' color.
    ''' </summary>
    Public Sub DeleteUserColors(ByVal Indexes As List(Of Integer))
        Indexes.Sort()
        For i As Integer = Indexes.Count - 1 To 0 Step -1
            For t As Integer = 0 To FilesList.Count - 1
                If FilesList(t).ColorActive AndAlso FilesList(t).ForeColor = PlstByColors(Indexes(i)) Then
                    Dim Track As FilesStruct = FilesList(t)
                    Track.ColorActive = False
                    Track.ForeColor = Color.FromArgb(conf_iFontColor)
                    FilesList(t) = Track
                End If
            Next
            PlstByColors.RemoveAt(Indexes(i))
            PlstByColorsBoolean.RemoveAt(Indexes(i))
        Next
        Dim ShowsColors As Boolean = TreeShows("nodeColors")
        UpdateRtbPlstByColors()
        UpdateLvPlstRestrictions()
        UpdateColorsControls()
        If ShowsColors Then
            ' The color groups are keyed by index, which the deletion shifted: list them again.
            TreeView1.SelectedNode = TreeView1.Nodes("nodeColors")
            UpdateFilesColors()
        Else
            For Each Item As ListViewItem In Files.Items
                If Not FilesList(FindIndexByIDInFilesList(CInt(Item.Text))).ColorActive Then Item.ForeColor = Color.FromArgb(conf_iFontColor)
            Next
        End If
        ListChanged()
    End Sub

    ''' <summary>
    ''' Sets the rating of the selected tracks; a view grouped by rating moves their rows.
    ''' </summary>
    Public Sub SetRatingOfSelected(ByVal Rating As Byte)
        Dim ByRating As Boolean = TreeShows("nodeRatings")
        For i As Integer = Files.SelectedItems.Count - 1 To 0 Step -1
            Dim Item As ListViewItem = Files.SelectedItems(i)
            Dim Index As Integer = FindIndexByIDInFilesList(CInt(Item.Text))
            Dim Track As FilesStruct = FilesList(Index)
            Track.Rating = Rating
            FilesList(Index) = Track
            Item.SubItems(4).Text = GetStarsFromRating(Rating)
            If ByRating Then RegroupItem(Item, CStr(Rating))
        Next
        ListChanged()
    End Sub

    Private Sub EditTagsOfSelected()
        Dim Indexes As List(Of Integer) = SelectedFilesListIndexes()
        If Indexes.Count = 0 Then Exit Sub
        TagsEditor.LoadTracks(Indexes)
        TagsEditor.ShowDialog()
    End Sub

    Private Sub pbGroupNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbGroupNew.Click
        pbGroupNew.Image = imgNewGroup
        AddGroup()
    End Sub

    Private Sub pbGroupNew_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbGroupNew.MouseDown
        pbGroupNew.Image = imgNewGroupPressed
    End Sub

    Private Sub pbGroupNew_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbGroupNew.MouseEnter
        pbGroupNew.Image = imgNewGroupHighlight
    End Sub

    Private Sub pbGroupNew_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbGroupNew.MouseLeave
        pbGroupNew.Image = imgNewGroup
    End Sub

    Private Sub pbGroupChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbGroupChange.Click
        pbGroupChange.Image = imgChangeGroup
        ChangeGroupOfSelected()
    End Sub

    Private Sub pbGroupChange_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbGroupChange.MouseDown
        pbGroupChange.Image = imgChangeGroupPressed
    End Sub

    Private Sub pbGroupChange_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbGroupChange.MouseEnter
        pbGroupChange.Image = imgChangeGroupHighlight
    End Sub

    Private Sub pbGroupChange_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbGroupChange.MouseLeave
        pbGroupChange.Image = imgChangeGroup
    End Sub

    Private Sub tsmiChangeGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiChangeGroup.Click
        ChangeGroupOfSelected()
    End Sub

    Private Sub tssbGroupsNames_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tssbGroupsNames.Click
        tssbGroupsNames.ShowDropDown()
    End Sub

    Private Sub tssbDeleteGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tssbDeleteGroup.Click
        tssbDeleteGroup.ShowDropDown()
    End Sub

    Private Sub pbColors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbColors.Click
        cmsColors.Show(pbColors, 0, pbColors.Height)
    End Sub

    Private Sub pbColors_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbColors.MouseDown
        pbColors.Image = imgColorsPressed
    End Sub

    Private Sub pbColors_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbColors.MouseEnter
        pbColors.Image = imgColorsHighlight
    End Sub

    Private Sub pbColors_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbColors.MouseLeave
        pbColors.Image = imgColors
    End Sub

    Private Sub pbColors_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbColors.MouseUp
        pbColors.Image = imgColorsHighlight
    End Sub

    Private Sub NewUserDefinedColorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewUserDefinedColorToolStripMenuItem1.Click
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then AddUserColor(ColorDialog.Color)
    End Sub

    Private Sub DeleteColorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteColorToolStripMenuItem1.Click
        PlstByColorsDelete.UpdateLvColors()
        If PlstByColorsDelete.ShowDialog() = Windows.Forms.DialogResult.OK Then DeleteUserColors(PlstByColorsDelete.CheckedColorIndexes())
    End Sub

    Private Sub lblResetColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblResetColor.Click
        DefaultColorClicked(sender, e)
    End Sub

    ''' <summary>
    ''' The label has no images: its text colour shows hover and press.
    ''' </summary>
    Private Sub lblResetColor_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblResetColor.MouseDown
        lblResetColor.ForeColor = Color.Navy
    End Sub

    Private Sub lblResetColor_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles lblResetColor.MouseEnter
        lblResetColor.ForeColor = Color.DeepSkyBlue
    End Sub

    Private Sub lblResetColor_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lblResetColor.MouseLeave
        lblResetColor.ForeColor = Color.SteelBlue
    End Sub

    Private Sub lblResetColor_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblResetColor.MouseUp
        lblResetColor.ForeColor = Color.DeepSkyBlue
    End Sub

    Private Sub tsmi0Stars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi0Stars.Click
        SetRatingOfSelected(0)
    End Sub

    Private Sub tsmi1Star_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi1Star.Click
        SetRatingOfSelected(1)
    End Sub

    Private Sub tsmi2Stars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi2Stars.Click
        SetRatingOfSelected(2)
    End Sub

    Private Sub tsmi3Stars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi3Stars.Click
        SetRatingOfSelected(3)
    End Sub

    Private Sub tsmi4Stars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi4Stars.Click
        SetRatingOfSelected(4)
    End Sub

    Private Sub tsmi5Stars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi5Stars.Click
        SetRatingOfSelected(5)
    End Sub

    Private Sub ResetTimesPlayedPropertyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetTimesPlayedPropertyToolStripMenuItem.Click
        For Each Item As ListViewItem In Files.SelectedItems
            Dim Index As Integer = FindIndexByIDInFilesList(CInt(Item.Text))
            Dim Track As FilesStruct = FilesList(Index)
            Track.PlayedTimes = 0
            FilesList(Index) = Track
            Item.SubItems(6).Text = "0"
        Next
        ListChanged()
    End Sub

    Private Sub pbID3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbID3.Click
        pbID3.Image = imgID3
        EditTagsOfSelected()
    End Sub

    Private Sub pbID3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbID3.MouseDown
        pbID3.Image = imgID3Pressed
    End Sub

    Private Sub pbID3_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbID3.MouseEnter
        pbID3.Image = imgID3Highlight
    End Sub

    Private Sub pbID3_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbID3.MouseLeave
        pbID3.Image = imgID3
    End Sub

    Private Sub tsmiEditTags_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiEditTags.Click
        EditTagsOfSelected()
    End Sub

    Private Sub tsmiMainMenuEditTags_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMainMenuEditTags.Click
        EditTagsOfSelected()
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
