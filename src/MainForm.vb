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

    ''' <summary>
    ''' Every 10 ms: hides the window from the taskbar while minimized when so set, shows the tray icon
    ''' when always wanted or the window is minimized or hidden, keeps a locked window in place and
    ''' size, and records the normal window's bounds for SaveConfig. The last two wait while a restore
    ''' settles (FormWinStateRestoring).
    ''' </summary>
    Private Sub FormResizeUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FormResizeUpdater.Tick
        Dim Minimized As Boolean = WindowState = FormWindowState.Minimized
        Dim InTaskbar As Boolean = Not (Minimized And conf_bHideFromTaskbar)
        If ShowInTaskbar <> InTaskbar Then ShowInTaskbar = InTaskbar
        Dim InTray As Boolean = conf_bShowTray Or Minimized Or Not Visible
        If TrayIcon.Visible <> InTray Then TrayIcon.Visible = InTray
        If WindowState <> FormWindowState.Normal Or FormWinStateRestoring Then Exit Sub
        If conf_bLockPosition And Location <> New Point(conf_iLockedX, conf_iLockedY) Then Location = New Point(conf_iLockedX, conf_iLockedY)
        If conf_bLockSize And Size <> New Size(conf_iMainFormWidth, conf_iMainFormHeight) Then Size = New Size(conf_iMainFormWidth, conf_iMainFormHeight)
        conf_iMainFormLeft = Left : conf_iMainFormTop = Top
        conf_iMainFormWidth = Width : conf_iMainFormHeight = Height
    End Sub

    Private Sub FormWinStateRestoringReset_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FormWinStateRestoringReset.Tick
        FormWinStateRestoringReset.Enabled = False
        FormWinStateRestoring = False
    End Sub

    ''' <summary>
    ''' A list view gets a new handle when its window is made again (ShowInTaskbar does that), and
    ''' then its styles again.
    ''' </summary>
    Private Sub VistaStyleUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles VistaStyleUpdater.Tick
        UpdateStylesOnNewHandle(Files, handleFiles)
        UpdateStylesOnNewHandle(lvGroups, handleLvGroups)
        UpdateStylesOnNewHandle(lvPlstRestrictions, handleLvPlstRestrictions)
        UpdateStylesOnNewHandle(lvAlbums, handleLvAlbums)
    End Sub

    Private Sub UpdateStylesOnNewHandle(ByVal ListViewControl As ListView, ByRef OldHandle As IntPtr)
        If ListViewControl.Handle <> OldHandle Then
            UpdateListViewStyles(ListViewControl)
            OldHandle = ListViewControl.Handle
        End If
    End Sub

    Private Sub tsmiLockAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiLockAll.Click
        Dim Lock As Boolean = Not (conf_bLockPosition And conf_bLockSize)
        tsmiLockPos.Checked = Lock
        tsmiLockSize.Checked = Lock
    End Sub

    Private Sub tsmiLockPos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiLockPos.Click
        tsmiLockPos.Checked = Not tsmiLockPos.Checked
    End Sub

    ''' <summary>
    ''' Locking takes the window's place now; MainForm_Load sets the tick from the saved lock and
    ''' keeps the saved place.
    ''' </summary>
    Private Sub tsmiLockPos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiLockPos.CheckedChanged
        If tsmiLockPos.Checked And Not conf_bLockPosition Then
            conf_iLockedX = Left
            conf_iLockedY = Top
        End If
        conf_bLockPosition = tsmiLockPos.Checked
        tsmiCenterForm.Enabled = Not conf_bLockPosition
        tsmiLockAll.Checked = conf_bLockPosition And conf_bLockSize
    End Sub

    Private Sub tsmiLockSize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiLockSize.Click
        tsmiLockSize.Checked = Not tsmiLockSize.Checked
    End Sub

    Private Sub tsmiLockSize_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiLockSize.CheckedChanged
        If tsmiLockSize.Checked And Not conf_bLockSize And WindowState = FormWindowState.Normal Then
            conf_iMainFormWidth = Width
            conf_iMainFormHeight = Height
        End If
        conf_bLockSize = tsmiLockSize.Checked
        tsmiResetFormSize.Enabled = Not conf_bLockSize
        tsmiLockAll.Checked = conf_bLockPosition And conf_bLockSize
    End Sub

    Private Sub tsmiCenterForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiCenterForm.Click
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) \ 2, (Screen.PrimaryScreen.WorkingArea.Height - Height) \ 2)
    End Sub

    Private Sub tsmiResetFormSize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiResetFormSize.Click
        WindowState = FormWindowState.Normal
        Size = MinimumSize
    End Sub

    Private Sub ResetColumnsSizeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetColumnsSizeToolStripMenuItem.Click
        Dim Widths As Integer() = {DefColumn0Width, DefColumn1Width, DefColumn2Width, DefColumn3Width, DefColumn4Width, DefColumn5Width, DefColumn6Width}
        For i As Integer = 0 To Widths.Length - 1
            Files.Columns(i).Width = Widths(i)
        Next
    End Sub

    Private Sub ResetPanelsWidthsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetPanelsWidthsToolStripMenuItem.Click
        SplitContainer1.SplitterDistance = LeftPanelDefaultWidth
        SplitContainer2.Panel2Collapsed = False
        ResetRightPanelWidth(RightPanelDefaultWidth)
    End Sub

    Private Sub ResetPanelSizeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetPanelSizeToolStripMenuItem.Click
        ResetRightPanelWidth(RightPanelDefaultWidth)
    End Sub

    ''' <summary>
    ''' View, Reset Panels Widths shows it again.
    ''' </summary>
    Private Sub tsmiHideRightPanel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiHideRightPanel.Click
        SplitContainer2.Panel2Collapsed = True
    End Sub

    Private Sub pbRightPanelOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbRightPanelOptions.Click
        cmsRightPanelOptions.Show(pbRightPanelOptions, New Point(0, pbRightPanelOptions.Height))
    End Sub

    Private Sub pbRightPanelOptions_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbRightPanelOptions.MouseDown
        pbRightPanelOptions.Image = imgArrowMorePressed
    End Sub

    Private Sub pbRightPanelOptions_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbRightPanelOptions.MouseEnter
        pbRightPanelOptions.Image = imgArrowMoreHighlight
    End Sub

    Private Sub pbRightPanelOptions_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbRightPanelOptions.MouseLeave
        pbRightPanelOptions.Image = imgArrowMore
    End Sub

    Private Sub pbRightPanelOptions_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbRightPanelOptions.MouseUp
        pbRightPanelOptions.Image = imgArrowMoreHighlight
    End Sub

    Private Sub tsmiAlwaysShowTrayIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAlwaysShowTrayIcon.Click
        conf_bShowTray = Not conf_bShowTray
        tsmiAlwaysShowTrayIcon.Checked = conf_bShowTray
    End Sub

    Private Sub tsmiHideFromTaskbar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiHideFromTaskbar.Click
        conf_bHideFromTaskbar = Not conf_bHideFromTaskbar
        tsmiHideFromTaskbar.Checked = conf_bHideFromTaskbar
    End Sub

    Private Sub tsmiExitMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiExitMenu.Click
        Close()
    End Sub

    Private Sub tsmiTrayExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' An unsaved list with tracks is offered for saving first (File, Save List); Cancel, or a save
    ''' that did not happen, keeps the program open. Then main.cfg is written and the tray icon goes.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not ListSaved And FilesList.Count > 0 Then
            Select Case MessageBox.Show("The list has not been saved. Save it before exiting?", sProgNameShort, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    tsmiSaveList.PerformClick()
                    e.Cancel = Not ListSaved
            End Select
            If e.Cancel Then Exit Sub
        End If
        TurnOffTimers()
        SaveConfig()
        TrayIcon.Visible = False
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

    Private Sub tsmiSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSettings.Click
        SettingsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' A fresh wizard each time, starting at its first page with the current settings.
    ''' </summary>
    Private Sub tsmiRunConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiRunConfig.Click
        ConfigWizardShownOnStartup = False
        ConfigWizard.Dispose()
        ConfigWizard.ShowDialog()
    End Sub

    Private Sub tsmiRunQuickTutorial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiRunQuickTutorial.Click
        Tutorial.Show()
        Tutorial.Activate()
    End Sub

    Private Sub tsmiTrayQuickTut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayQuickTut.Click
        Tutorial.Show()
        Tutorial.Activate()
    End Sub

    Private Sub tsmiAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAbout.Click
        AboutBox.ShowDialog()
    End Sub

    Private Sub tsmiTrayAboutDPC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayAboutDPC.Click
        AboutBox.ShowDialog()
    End Sub

    Private Sub tsmiIfYouLikeDPC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiIfYouLikeDPC.Click
        DonateForm.ShowDialog()
    End Sub

    Private Sub tsmiTrayIfYouLikeDPC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayIfYouLikeDPC.Click
        DonateForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The lyrics window ticks and unticks tsmiShowLyrics itself when shown and closed.
    ''' </summary>
    Private Sub tsmiShowLyrics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiShowLyrics.Click
        ShowOrCloseLyrics()
    End Sub

    Private Sub tsmiTrayShowLyrics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayShowLyrics.Click
        ShowOrCloseLyrics()
    End Sub

    Private Sub ShowOrCloseLyrics()
        If tsmiShowLyrics.Checked Then
            LyricsForm.Close()
        Else
            LyricsForm.Show()
        End If
    End Sub

    Private Sub tsmiManualPlaylistWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiManualPlaylistWindow.Click
        ShowOrHidePlaylistForm()
    End Sub

    Private Sub tsmiTrayShowPlstWnd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayShowPlstWnd.Click
        ShowOrHidePlaylistForm()
    End Sub

    Private Sub ShowOrHidePlaylistForm()
        PlaylistForm.Visible = Not PlaylistForm.Visible
        tsmiManualPlaylistWindow.Checked = PlaylistForm.Visible
        tsmiTrayShowPlstWnd.Checked = PlaylistForm.Visible
    End Sub

    ''' <summary>
    ''' Hide leaves only the tray icon; Show brings the window back, also from minimized, and the lock
    ''' and bounds in FormResizeUpdater wait until the restore has settled.
    ''' </summary>
    Private Sub tsmiTrayShowHide_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayShowHide.Click
        If Visible And WindowState <> FormWindowState.Minimized Then
            Hide()
        Else
            FormWinStateRestoring = True
            FormWinStateRestoringReset.Enabled = True
            Show()
            WindowState = FormWindowState.Normal
            Activate()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the tray menu (and the playlist window's tick) in step with the program.
    ''' </summary>
    Private Sub TrayMenuUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TrayMenuUpdater.Tick
        tsmiTrayShowHide.Text = If(Visible And WindowState <> FormWindowState.Minimized, "Hide", "Show")
        Dim Playing As Boolean = WinAMP_GetStatus() = "PLAYING"
        tsmiTrayPlayPause.Text = If(Playing, "Pause", "Play")
        tsmiTrayPlayPause.Image = If(Playing, imgTrayPause, imgTrayPlay)
        tsmiTrayStartEnq.Enabled = EnqueuingEnabled <> EnqState.Auto
        tsmiTrayStopEnq.Enabled = EnqueuingEnabled = EnqState.Auto
        tsmiTrayRandom.Checked = conf_RandomEnq
        tsmiTrayRepeatDisabled.Checked = conf_RepeatEnq = RepeatEnqEnum.no
        tsmiTrayRepeatTrack.Checked = conf_RepeatEnq = RepeatEnqEnum.track
        tsmiTrayRepeatAll.Checked = conf_RepeatEnq = RepeatEnqEnum.all
        tsmiTrayRating.Enabled = IsWinampActive
        tsmiTrayShowLyrics.Checked = tsmiShowLyrics.Checked
        tsmiManualPlaylistWindow.Checked = PlaylistForm.Visible
        tsmiTrayShowPlstWnd.Checked = PlaylistForm.Visible
    End Sub

    ''' <summary>
    ''' Moving over the tray icon notes the current track and where the mouse is; if the mouse is
    ''' still there when NotifyIconMouseHover ticks, the track is shown in a pop-up.
    ''' </summary>
    Private Sub TrayIcon_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrayIcon.MouseMove
        If Not conf_bShowPopUps Then Exit Sub
        Dim Title As String = WinAMP_GetWindowTitle()
        If Title.EndsWith(" - Winamp") Then Title = Title.Substring(0, Title.Length - " - Winamp".Length)
        NotifyIconTxt = If(Title = "", "Winamp is not running.", Title & vbCrLf & WinAMP_GetStatus())
        NotifyIconMouseLocation = MousePosition
        NotifyIconMouseHover.Enabled = False
        NotifyIconMouseHover.Enabled = True
    End Sub

    Private Sub NotifyIconMouseHover_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles NotifyIconMouseHover.Tick
        NotifyIconMouseHover.Enabled = False
        If MousePosition <> NotifyIconMouseLocation Then Exit Sub
        NotificationForm.lblTitle.Text = sProgNameLong
        NotificationForm.tbMsg.Text = NotifyIconTxt
        NotificationForm.ShowWithFadeInAndWait(5000)
    End Sub

#End Region

End Class
