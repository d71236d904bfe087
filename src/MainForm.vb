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

    Private Const LeftPanelDefaultWidth As Integer = 155
    Private Const RightPanelDefaultWidth As Integer = 130
    Private Const lblHelpHeaderText As String = "Click on a track to see information about it here."
    Private tmrFFFRMode As MainForm.tmrFFFRModeStruct
    Private tmrFFFRCount As Double
    Private WinampVer As String
    Private WinampState As String
    Private WinampSongName As String
    Private TrackLength As Integer
    Public LvAlbumsSelectedIndex As Integer
    Private NotifyIconTxt As String
    Private NotifyIconMouseLocation As System.Drawing.Point
    Private idsID3v1 As IdSharp.Tagging.ID3v1.IID3v1
    Private idsID3v2 As IdSharp.Tagging.ID3v2.IID3v2
    Private FormWinStateRestoring As Boolean
    Public OldFilesItemsCount As Integer
    Private OldGroupsCount As Integer
    Private OldPlstName As String
    Private OldLastOpenPlst As String
    Private OldColorsCount As Integer
    Public ListSaved As Boolean
    Public DoingDragDropByDPC As Boolean
    Private pbAccToolTip As System.Windows.Forms.ToolTip
    Private handleFiles As IntPtr
    Private handlePbVolume As IntPtr
    Private handleTreeView1 As IntPtr
    Private handleLvPlstRestrictions As IntPtr
    Private handleLvGroups As IntPtr
    Private handleLvAlbums As IntPtr
    Private PositionTrackerGraphics As System.Drawing.Graphics
    Private ImgPaused As System.Drawing.Image
    Private ImgPlaying As System.Drawing.Image
    Public imgTssbLyrics_active As System.Drawing.Image
    Public imgTssbLyrics_inactive As System.Drawing.Image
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

    Private Sub tsmiImportFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiImportFiles.Click
        If dlgImportFilesDialog.ShowDialog() = DialogResult.OK Then ImportWithParams(dlgImportFilesDialog.FileNames)
    End Sub

    ''' <summary>
    ''' The folder's files, subfolders included; once imported, the folder is monitored with its
    ''' subfolders.
    ''' </summary>
    Private Sub tsmiImportLocation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiImportLocation.Click
        If dlgFolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        If ImportWithParams(GetFilesInSubDirectories(dlgFolderBrowserDialog.SelectedPath)) Then
            AddMonitoredFolder(dlgFolderBrowserDialog.SelectedPath, True)
        End If
    End Sub

    ''' <summary>
    ''' Asks the import options (ImportParams) for these files and imports them. False when the
    ''' dialog was cancelled or no group was chosen: then nothing is imported, and the user is told.
    ''' </summary>
    Private Function ImportWithParams(ByVal Paths As IEnumerable(Of String)) As Boolean
        ImportParamsFilesList.Clear()
        ImportParamsFilesList.AddRange(Paths)
        If ImportParams.ShowDialog() <> DialogResult.OK OrElse ImportParamsCheckedGroup = "" Then
            MessageBox.Show("Importing cancelled: no files were imported.", sProgNameShort, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        ImportFiles()
        Return True
    End Function

    ''' <summary>
    ''' Imports the files of ImportParamsFilesList that pass the extension and size filters into
    ''' ImportParamsCheckedGroup; returns how many were added (listed paths are not added twice).
    ''' </summary>
    Public Function ImportFiles() As Integer
        Dim Count As Integer = 0
        For i As Integer = 0 To ImportParamsFilesList.Count - 1
            Dim PathToFile As String = ImportParamsFilesList(i)
            If ImportFiltersAllow(PathToFile) AndAlso FindIndexByPathInFilesList(PathToFile) < 0 Then
                AppendFileToList(PathToFile, ImportParamsCheckedGroup)
                Count += 1
            End If
            tsslProgressLabel.Text = ((i + 1) * 100 \ ImportParamsFilesList.Count) & "%"
            StatusStrip.Refresh()
        Next
        If Count > 0 Then ListFilesChanged()
        Return Count
    End Function

    ''' <summary>
    ''' An empty extension list allows every extension (compared without case); the size is compared
    ''' in the chosen unit (KB, MB, GB).
    ''' </summary>
    Private Function ImportFiltersAllow(ByVal PathToFile As String) As Boolean
        Dim Ext As String = ExtractFileExtension(ExtractFileName(PathToFile))
        If ImportParamsExtensions.Count > 0 AndAlso Not ImportParamsExtensions.Exists(Function(x) String.Equals(x.Trim, Ext, StringComparison.OrdinalIgnoreCase)) Then Return False
        Dim Size As Double = New IO.FileInfo(PathToFile).Length / 1024 ^ (ImportParamsSizePrefix + 1)
        Select Case ImportParamsSizeMode
            Case ImportSizeMode.LessThan
                Return Size < ImportParamsSizeValue
            Case ImportSizeMode.MoreThan
                Return Size > ImportParamsSizeValue
        End Select
        Return True
    End Function

    ''' <summary>
    ''' After tracks were added to, removed from or moved in FilesList: the views, the groups, the
    ''' counts and the saved state follow.
    ''' </summary>
    Public Sub ListFilesChanged()
        UpdateFilesContent()
        UpdateGroupsControls()
        FilesCountChangesUpdater_Tick(Me, EventArgs.Empty)
        ListChanged()
    End Sub

    ''' <summary>
    ''' Monitors Folder (with its subfolders when asked) from now on; False when it already is.
    ''' </summary>
    Public Function AddMonitoredFolder(ByVal Folder As String, ByVal Subfolders As Boolean) As Boolean
        If MonitoredFoldersContainsDir(Folder) Then Return False
        MonitoredFolders.Add(New MonitoredFoldersStruct With {.Path = Folder, .Subfolders = Subfolders})
        UpdateFSWatchers()
        ListChanged()
        Return True
    End Function

    Private Sub ManageMonitoredFoldersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ManageMonitoredFoldersToolStripMenuItem.Click
        MonitoredFoldersForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Moves what the watchers buffered in List into Buffer; True when there is something to apply.
    ''' </summary>
    Private Function TakeBuffered(Of T)(ByVal List As List(Of T), ByVal Buffer As List(Of T)) As Boolean
        Buffer.Clear()
        Buffer.AddRange(List)
        List.Clear()
        Return Buffer.Count > 0
    End Function

    ''' <summary>
    ''' New files in monitored folders go to the "[Imported]" group; one already gone is skipped.
    ''' </summary>
    Private Sub FilesCreatedUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FilesCreatedUpdater.Tick
        If Not TakeBuffered(FilesCreatedList, FilesCreatedListBuffer) Then Exit Sub
        Dim Count As Integer = FilesList.Count
        For Each PathToFile As String In FilesCreatedListBuffer
            If IO.File.Exists(PathToFile) Then AppendFileToList(PathToFile)
        Next
        If FilesList.Count <> Count Then ListFilesChanged()
    End Sub

    Private Sub FilesDeletedUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FilesDeletedUpdater.Tick
        If Not TakeBuffered(FilesDeletedList, FilesDeletedListBuffer) Then Exit Sub
        Dim Count As Integer = FilesList.Count
        For Each PathToFile As String In FilesDeletedListBuffer
            DeleteFileFromList(PathToFile)
        Next
        If FilesList.Count <> Count Then ListFilesChanged()
    End Sub

    Private Sub FilesRenamedUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FilesRenamedUpdater.Tick
        If Not TakeBuffered(FilesRenamedList, FilesRenamedListBuffer) Then Exit Sub
        Dim Changed As Boolean = False
        For Each Renamed As FileRenamedStruct In FilesRenamedListBuffer
            If FindIndexByPathInFilesList(Renamed.OldPath) >= 0 Then
                ChangePathInList(Renamed.OldPath, Renamed.NewPath)
                Changed = True
            ElseIf IO.File.Exists(Renamed.NewPath) Then
                AppendFileToList(Renamed.NewPath)
                Changed = True
            End If
        Next
        If Changed Then ListFilesChanged()
    End Sub

    ''' <summary>
    ''' tsslFilesCount holds the number of tracks in the list, tsslGroupsCount the number of groups.
    ''' </summary>
    Private Sub FilesCountChangesUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FilesCountChangesUpdater.Tick
        If FilesList.Count <> OldFilesItemsCount Then
            OldFilesItemsCount = FilesList.Count
            tsslFilesCount.Text = CStr(FilesList.Count)
        End If
        If PlstByGroups.Count <> OldGroupsCount Then
            OldGroupsCount = PlstByGroups.Count
            tsslGroupsCount.Text = CStr(PlstByGroups.Count)
        End If
    End Sub

    ''' <summary>
    ''' The progress bar follows the percentage shown in tsslProgressLabel ("45%").
    ''' </summary>
    Private Sub tsslProgressLabel_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsslProgressLabel.TextChanged
        tspbProgressBar.Value = Math.Min(100, CInt(Val(tsslProgressLabel.Text)))
    End Sub

    ''' <summary>
    ''' Update List: adds the files of the monitored folders that are not listed yet, reads the tags
    ''' of the listed files again, then offers to remove the listed files missing on disk.
    ''' </summary>
    Private Sub tsmiUpdateList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiUpdateList.Click
        UpdateList()
        MakeSureListedFilesExists()
    End Sub

    Public Sub UpdateList()
        For Each Folder As MonitoredFoldersStruct In MonitoredFolders
            If Not IO.Directory.Exists(Folder.Path) Then Continue For
            For Each PathToFile As String In If(Folder.Subfolders, GetFilesInSubDirectories(Folder.Path), New List(Of String)(IO.Directory.GetFiles(Folder.Path)))
                AppendFileToList(PathToFile)
            Next
        Next
        For i As Integer = 0 To FilesList.Count - 1
            ReadTagsAgain(i)
        Next
        ListFilesChanged()
    End Sub

    ''' <summary>
    ''' Reads the tags of a listed MP3 file that still exists again, as AppendFileToList does: the
    ''' ID3v2 tag, else the ID3v1 tag, else none.
    ''' </summary>
    Private Sub ReadTagsAgain(ByVal FilesListIndex As Integer)
        Dim Entry As FilesStruct = FilesList(FilesListIndex)
        If ExtractFileExtension(Entry.Path).ToLower <> "mp3" OrElse Not IO.File.Exists(Entry.Path) Then Exit Sub
        Dim Tags As String() = {"", "", "", "", ""}
        If IdSharp.Tagging.ID3v2.ID3v2Helper.DoesTagExist(Entry.Path) Then
            Dim Tag As IdSharp.Tagging.ID3v2.IID3v2 = IdSharp.Tagging.ID3v2.ID3v2Helper.CreateID3v2(Entry.Path)
            Tags = {Tag.Title, Tag.Artist, Tag.Album, Tag.Genre, Tag.Year}
        ElseIf IdSharp.Tagging.ID3v1.ID3v1Helper.DoesTagExist(Entry.Path) Then
            Dim Tag As IdSharp.Tagging.ID3v1.IID3v1 = IdSharp.Tagging.ID3v1.ID3v1Helper.CreateID3v1(Entry.Path)
            Tags = {Tag.Title, Tag.Artist, Tag.Album, IdSharp.Tagging.ID3v1.GenreHelper.GenreByIndex(Tag.GenreIndex), Tag.Year}
        End If
        Entry.Title = FixString(If(Tags(0), ""))
        Entry.Artist = FixString(If(Tags(1), ""))
        Entry.Album = FixString(If(Tags(2), ""))
        Entry.Genre = FixString(If(Tags(3), ""))
        Entry.Year = If(Tags(4), "")
        FilesList(FilesListIndex) = Entry
    End Sub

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
    ''' The tree is the main navigation: each node lists its tracks (UpdateFilesContent). The Groups
    ''' node's "Add Group..." child asks for a new group, then the Groups view is shown.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If e.Node.Name = "nodeAddGroup" Then
            AddGroup()
            TreeView1.SelectedNode = TreeView1.Nodes("nodeGroups")
        Else
            ListFiles()
        End If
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
    Public Sub ShowTrackInfo()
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
            ' Not a file IdSharp reads, or gone from disk: the list's values stay.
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
    ''' Selects the track Winamp plays (CurrentTrackPath), listing all files when the current
    ''' view does not hold it.
    ''' </summary>
    Private Sub tsmiMainMenuSelectCurr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMainMenuSelectCurr.Click
        SelectCurrentTrack()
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
    ''' Moves the selection one row up (-1) or down (+1) in Files, in the rows' order on screen
    ''' (with groups shown, not the items' order); with nothing selected, down starts at the first
    ''' row and up at the last.
    ''' </summary>
    Private Sub MoveSelection(ByVal Direction As Integer)
        If Files.Items.Count = 0 Then Exit Sub
        Dim Rows As List(Of ListViewItem) = Files.Items.Cast(Of ListViewItem).OrderBy(Function(Item) Item.Bounds.Top).ToList()
        Dim Index As Integer
        If Files.SelectedIndices.Count = 0 Then
            Index = If(Direction > 0, 0, Rows.Count - 1)
        Else
            Index = Math.Max(0, Math.Min(Rows.Count - 1, If(Direction > 0, Rows.FindLastIndex(Function(Item) Item.Selected), Rows.FindIndex(Function(Item) Item.Selected)) + Direction))
        End If
        SelectFilesWhere(Function(Item) Item Is Rows(Index))
        Rows(Index).EnsureVisible()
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
        FilesCountChangesUpdater_Tick(Me, EventArgs.Empty)
        ListChanged()
    End Sub

    Private Sub DeleteAllButSelected()
        If Files.SelectedItems.Count = 0 Then Exit Sub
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
    ''' Rebuilds what lists the groups: the children of the tree's Groups node (a remaining group keeps
    ''' its node, so the view stays; a viewed group that is gone shows the Groups view, not Add
    ''' Group...; Add Group... stays last), the Groups view with each group's files count, and the
    ''' groups and delete-group menus.
    ''' </summary>
    Public Sub UpdateGroupsControls()
        Dim nodeGroups As TreeNode = TreeView1.Nodes("nodeGroups")
        If TreeShows("nodeGroups") AndAlso Not PlstByGroups.Contains(TreeView1.SelectedNode.Name) Then TreeView1.SelectedNode = nodeGroups
        For i As Integer = nodeGroups.Nodes.Count - 1 To 0 Step -1
            If nodeGroups.Nodes(i).Name <> "nodeAddGroup" AndAlso Not PlstByGroups.Contains(nodeGroups.Nodes(i).Name) Then nodeGroups.Nodes.RemoveAt(i)
        Next
        lvGroups.Items.Clear()
        cmsGroupsNames.Items.Clear()
        cmsDeleteGroup.Items.Clear()
        For i As Integer = 0 To PlstByGroups.Count - 1
            Dim GroupName As String = PlstByGroups(i)
            If Not nodeGroups.Nodes.Cast(Of TreeNode).Any(Function(n) n.Name = GroupName) Then nodeGroups.Nodes.Insert(i, GroupName, GroupName)
            lvGroups.Items.Add(GroupName).SubItems.Add(CStr(FilesList.FindAll(Function(f) f.GroupName = GroupName).Count))
            cmsGroupsNames.Items.Add(GroupName, Nothing, AddressOf GroupNameClicked)
            cmsDeleteGroup.Items.Add(GroupName, Nothing, AddressOf DeleteGroupClicked)
        Next
        tsslGroupsCount.Text = CStr(PlstByGroups.Count)
        UpdateRtbPlstByGroups()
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
        UpdateRtbPlstByColors()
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
        ShowTrackInfo()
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
    ''' After any change to the list: it is no longer saved, and the queue and its count follow the
    ''' change.
    ''' </summary>
    Public Sub ListChanged()
        ListSaved = False
        tsslState.Text = "Not Saved"
        UpdateEnqueuingLists()
    End Sub

    ''' <summary>
    ''' Opens a list file written by SaveList. A file that is not a list is refused with a message
    ''' and the open list is kept.
    ''' </summary>
    Public Sub OpenList(ByVal PathToList As String)
        If Not LoadList(PathToList) Then
            MessageBox.Show("""" & PathToList & """ is not a list file or is damaged. The open list is kept.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Const ListFileHeader As String = "DPC list 1"
    Private lblListNameToolTip As New ToolTip

    ''' <summary>
    ''' The sections after the tracks, each a count and then one value line and one flag line per
    ''' entry: groups, artists, albums, genres, folders, years, colors (as ARGB numbers) and the
    ''' monitored folders (the flag is Subfolders).
    ''' </summary>
    Private Function ListSections() As List(Of String)()
        Return {PlstByGroups, PlstByArtist, PlstByAlbum, PlstByGenre, PlstByFolder, PlstByYear, _
                PlstByColors.ConvertAll(Function(c) CStr(c.ToArgb)), MonitoredFolders.ConvertAll(Function(m) m.Path)}
    End Function

    Private Function ListSectionFlags() As List(Of Boolean)()
        Return {PlstByGroupsBoolean, PlstByArtistBoolean, PlstByAlbumBoolean, PlstByGenreBoolean, PlstByFolderBoolean, PlstByYearBoolean, _
                PlstByColorsBoolean, MonitoredFolders.ConvertAll(Function(m) m.Subfolders)}
    End Function

    ''' <summary>
    ''' Writes the list as UTF-8 text, one value a line in the order LoadList reads it, like
    ''' main.cfg: header, name, default color enqueuing, tracks (12 lines each), sections, ratings.
    ''' </summary>
    Public Function SaveList(ByVal PathToList As String) As Boolean
        Try
            Using SW As New IO.StreamWriter(PathToList, False, New System.Text.UTF8Encoding(False))
                SW.WriteLine(ListFileHeader)
                SW.WriteLine(tsslListName.Text)
                SW.WriteLine(DefaultColorEnqueuing)
                SW.WriteLine(FilesList.Count)
                For Each f As FilesStruct In FilesList
                    For Each Value As Object In New Object() {f.ID, f.Title, f.Artist, f.Album, f.Genre, f.Rating, f.PlayedTimes, f.Path, f.GroupName, f.ForeColor.ToArgb, f.ColorActive, f.Year}
                        SW.WriteLine(Value)
                    Next
                Next
                Dim Flags As List(Of Boolean)() = ListSectionFlags()
                Dim Sections As List(Of String)() = ListSections()
                For k As Integer = 0 To Sections.Length - 1
                    SW.WriteLine(Sections(k).Count)
                    For i As Integer = 0 To Sections(k).Count - 1
                        SW.WriteLine(Sections(k)(i))
                        SW.WriteLine(Flags(k)(i))
                    Next
                Next
                SW.WriteLine(PlstByRatingBoolean.Count)
                PlstByRatingBoolean.ForEach(AddressOf SW.WriteLine)
            End Using
        Catch ex As Exception
            MessageBox.Show("Error while saving the list to """ & PathToList & """" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
        conf_sLastOpenedPlst = PathToList
        ListSaved = True
        tsslState.Text = "Saved"
        Return True
    End Function

    ''' <summary>
    ''' A line of a list file; the end of the file where a value is due means the file is damaged.
    ''' </summary>
    Private Function ReadListLine(ByVal SR As IO.StreamReader) As String
        ReadListLine = SR.ReadLine
        If ReadListLine Is Nothing Then Throw New IO.EndOfStreamException
    End Function

    ''' <summary>
    ''' Reads the whole file into new lists first and replaces the open list only when every value
    ''' was read; returns False, the open list untouched, for a file that is not a list.
    ''' </summary>
    Public Function LoadList(ByVal PathToList As String) As Boolean
        Dim Name As String
        Dim DefColor As Boolean
        Dim NewFiles As New List(Of FilesStruct)
        Dim Sections(7) As List(Of String)
        Dim Flags(7) As List(Of Boolean)
        Dim Ratings As New List(Of Boolean)
        Dim Colors As List(Of Color)
        Dim Folders As New List(Of MonitoredFoldersStruct)
        Try
            Using SR As New IO.StreamReader(PathToList, System.Text.Encoding.UTF8)
                If SR.ReadLine <> ListFileHeader Then Return False
                Name = ReadListLine(SR)
                DefColor = CBool(ReadListLine(SR))
                For i As Integer = 1 To CInt(ReadListLine(SR))
                    Dim f As New FilesStruct
                    f.ID = CInt(ReadListLine(SR))
                    f.Title = ReadListLine(SR)
                    f.Artist = ReadListLine(SR)
                    f.Album = ReadListLine(SR)
                    f.Genre = ReadListLine(SR)
                    f.Rating = CByte(ReadListLine(SR))
                    f.PlayedTimes = CInt(ReadListLine(SR))
                    f.Path = ReadListLine(SR)
                    f.GroupName = ReadListLine(SR)
                    f.ForeColor = Color.FromArgb(CInt(ReadListLine(SR)))
                    f.ColorActive = CBool(ReadListLine(SR))
                    f.Year = ReadListLine(SR)
                    NewFiles.Add(f)
                Next
                For k As Integer = 0 To 7
                    Sections(k) = New List(Of String)
                    Flags(k) = New List(Of Boolean)
                    For i As Integer = 1 To CInt(ReadListLine(SR))
                        Sections(k).Add(ReadListLine(SR))
                        Flags(k).Add(CBool(ReadListLine(SR)))
                    Next
                Next
                For i As Integer = 1 To CInt(ReadListLine(SR))
                    Ratings.Add(CBool(ReadListLine(SR)))
                Next
            End Using
            Colors = Sections(6).ConvertAll(Function(s) Color.FromArgb(CInt(s)))
            For i As Integer = 0 To Sections(7).Count - 1
                Folders.Add(New MonitoredFoldersStruct With {.Path = Sections(7)(i), .Subfolders = Flags(7)(i)})
            Next
        Catch ex As Exception
            Return False
        End Try
        FilesList.Clear()
        FilesList.AddRange(NewFiles)
        Dim OldSections As List(Of String)() = ListSections()
        Dim OldFlags As List(Of Boolean)() = ListSectionFlags()
        For k As Integer = 0 To 5
            OldSections(k).Clear()
            OldSections(k).AddRange(Sections(k))
            OldFlags(k).Clear()
            OldFlags(k).AddRange(Flags(k))
        Next
        PlstByColors.Clear()
        PlstByColors.AddRange(Colors)
        PlstByColorsBoolean.Clear()
        PlstByColorsBoolean.AddRange(Flags(6))
        MonitoredFolders.Clear()
        MonitoredFolders.AddRange(Folders)
        PlstByRatingBoolean.Clear()
        PlstByRatingBoolean.AddRange(Ratings)
        DefaultColorEnqueuing = DefColor
        tsslListName.Text = Name
        UpdateListViews()
        conf_sLastOpenedPlst = PathToList
        ListSaved = True
        tsslState.Text = "Saved"
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds every view of the list after it was opened or emptied.
    ''' </summary>
    Private Sub UpdateListViews()
        UpdateGroupsControls()
        UpdateColorsControls()
        If TreeView1.SelectedNode Is Nothing Then UpdateFilesAll() Else UpdateFilesContent()
        UpdateRtbPlstByColors()
        UpdateRtbPlstByGroups()
        UpdateLvPlstRestrictions()
        UpdateFSWatchers()
        UpdateEnqueuingLists()
    End Sub

    ''' <summary>
    ''' True when the list is saved or the user agrees to lose its changes.
    ''' </summary>
    Private Function ListMayBeDiscarded() As Boolean
        Return ListSaved OrElse MessageBox.Show("The list """ & tsslListName.Text & """ is not saved. Discard its changes?", sProgNameShort, _
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
    End Function

    ''' <summary>
    ''' ClearEverything leaves the monitored folders and the tree as they are.
    ''' </summary>
    Private Sub EmptyList()
        ClearEverything()
        MonitoredFolders.Clear()
        UpdateListViews()
    End Sub

    ''' <summary>
    ''' A new list has no file yet: the first Save List asks for one.
    ''' </summary>
    Private Sub tsmiNewList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiNewList.Click
        If Not ListMayBeDiscarded() Then Exit Sub
        EmptyList()
        conf_sLastOpenedPlst = ""
    End Sub

    ''' <summary>
    ''' Empties the list but keeps its name and file, so it now differs from the saved file.
    ''' </summary>
    Private Sub tsmiClearList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiClearList.Click
        If Not ListMayBeDiscarded() Then Exit Sub
        Dim Name As String = tsslListName.Text
        EmptyList()
        tsslListName.Text = Name
        ListChanged()
    End Sub

    Private Sub tsmiOpenList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOpenList.Click
        If ListMayBeDiscarded() AndAlso dlgOpenPlaylistDialog.ShowDialog() = DialogResult.OK Then
            OpenList(dlgOpenPlaylistDialog.FileName)
            SaveConfig()
        End If
    End Sub

    Private Sub tsmiSaveList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSaveList.Click
        If conf_sLastOpenedPlst = "" Then
            tsmiSaveListAs_Click(sender, e)
        ElseIf SaveList(conf_sLastOpenedPlst) Then
            SaveConfig()
        End If
    End Sub

    Private Sub tsmiSaveListAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSaveListAs.Click
        dlgSavePlaylistDialog.FileName = tsslListName.Text
        If dlgSavePlaylistDialog.ShowDialog() = DialogResult.OK AndAlso SaveList(dlgSavePlaylistDialog.FileName) Then SaveConfig()
    End Sub

    ''' <summary>
    ''' Applies the typed name; an empty one puts the current name back in the box.
    ''' </summary>
    Private Sub tsmiPlstNameButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlstNameButton.Click
        Dim Name As String = tstbListName.Text.Trim
        If Name = "" OrElse Name = tsslListName.Text Then
            tstbListName.Text = tsslListName.Text
        Else
            tsslListName.Text = Name
            ListChanged()
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem3.Click
        tsmiPlstNameButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The list's name shows in the status bar, the window title, the Winamp panel and the name box.
    ''' </summary>
    Private Sub tsslListName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsslListName.TextChanged
        Me.Text = tsslListName.Text & " - " & sProgNameShort
        lblListName.Text = tsslListName.Text
        tstbListName.Text = tsslListName.Text
    End Sub

    ''' <summary>
    ''' The label and ListSaved go together; the designer's "Saved" makes a fresh empty list saved.
    ''' </summary>
    Private Sub tsslState_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsslState.TextChanged
        ListSaved = (tsslState.Text = "Saved")
        tsslState.ForeColor = If(ListSaved, SystemColors.ControlText, Color.Red)
    End Sub

    ''' <summary>
    ''' The label is narrow: its tooltip shows the whole name.
    ''' </summary>
    Private Sub lblListName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblListName.TextChanged
        lblListNameToolTip.SetToolTip(lblListName, lblListName.Text)
    End Sub

    ''' <summary>
    ''' Clicking the name in the Winamp panel starts renaming in the name box.
    ''' </summary>
    Private Sub lblListName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblListName.Click
        tstbListName.Focus()
        tstbListName.SelectAll()
    End Sub

    ''' <summary>
    ''' Under Mono the name box's text field is only as wide as the name it was laid out with; a click
    ''' on the rest of the box lands on the menu bar, and must focus the box too.
    ''' </summary>
    Private Sub MainMenuStrip1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainMenuStrip1.MouseUp
        If New Rectangle(tstbListName.Bounds.Location, tstbListName.Size).Contains(e.Location) Then lblListName_Click(sender, e)
    End Sub

    ''' <summary>
    ''' In the list-name box Delete and Ctrl+A edit the name, as in any text box; the Edit menu's shortcuts
    ''' for them act on the tracks. Under Mono the menu item's shortcut moves the focus from the box to the
    ''' menu bar before its Click runs, so the box's focus is tested here, before the shortcuts.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If tstbListName.Focused AndAlso (keyData = Keys.Delete OrElse keyData = (Keys.Control Or Keys.A)) Then Return False
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub lblListName_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles lblListName.MouseEnter
        lblListName.ForeColor = Color.White
    End Sub

    Private Sub lblListName_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblListName.MouseDown
        lblListName.ForeColor = Color.Green
    End Sub

    Private Sub lblListName_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblListName.MouseUp
        lblListName.ForeColor = Color.White
    End Sub

    Private Sub lblListName_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lblListName.MouseLeave
        lblListName.ForeColor = Color.Lime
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
        Dim Played As New HashSet(Of String)
        For i As Integer = 0 To EnqueuingList_Name.Count - 1
            If EnqueuingList_Played(i) Then Played.Add(EnqueuingList_Name(i))
        Next
        EnqueuingList_Name.Clear()
        EnqueuingList_Played.Clear()
        For i As Integer = 0 To FilesList.Count - 1
            If CheckItemRestrictions(i) Then
                EnqueuingList_Name.Add(FilesList(i).Path)
                EnqueuingList_Played.Add(Played.Contains(FilesList(i).Path))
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
    ''' The tracks the program put into Winamp's playlist, in its order: they end that playlist.
    ''' </summary>
    Private WinampListPaths As New List(Of String)

    ''' <summary>
    ''' Winamp's list position when the program last looked (every tick, and after Next Track);
    ''' with Repeat Track, Winamp moving on from it by one entry by itself is sent back to it.
    ''' </summary>
    Private WinampListPosSeen As Integer = -1

    ''' <summary>
    ''' The track Winamp plays, found by its list position among WinampListPaths, and kept in
    ''' LastPlayedSongPath; the last one found when Winamp plays none of them.
    ''' </summary>
    Private Function CurrentTrackPath() As String
        Dim Index As Integer = WinAMP_GetListPos() - WinAMP_GetListLength() + WinampListPaths.Count
        If Index >= 0 AndAlso Index < WinampListPaths.Count Then LastPlayedSongPath = WinampListPaths(Index)
        Return LastPlayedSongPath
    End Function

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
        If conf_RepeatEnq = RepeatEnqEnum.track AndAlso CurrentTrackPath() <> "" Then Return LastPlayedSongPath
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
    ''' PlayedTimes (also in Files) and notes it in WinampListPaths.
    ''' </summary>
    Private Sub EnqueueTrack(ByVal PathToFile As String)
        WinAMP_Enqueue(PathToFile)
        Dim Index As Integer = EnqueuingList_Name.IndexOf(PathToFile)
        If Index >= 0 Then EnqueuingList_Played(Index) = True
        WinampListPaths.Add(PathToFile)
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
        WinampListPosSeen = WinAMP_GetListPos()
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
        Dim PosSeen As Integer = WinampListPosSeen
        WinampListPosSeen = WinAMP_GetListPos()
        If EnqueuingEnabled = EnqState.Off OrElse EnqueuingPaused OrElse Scrolling OrElse WinAMP_FindWindow() = 0 Then Exit Sub
        If NothingToEnqueue() Then Exit Sub
        If conf_RepeatEnq = RepeatEnqEnum.track AndAlso WinampListPosSeen = PosSeen + 1 Then
            WinampListPosSeen = PosSeen
            WinAMP_SetListPos(PosSeen)
            WinAMP_Play()
        End If
        If WinampListPosSeen >= WinAMP_GetListLength() - 1 Then EnqueueNextTrack()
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
        Dim Playing As Boolean = (lblStatus.Text = "PLAYING")
        If tsmiTrayPlayPause.Text <> If(Playing, "Pause", "Play") Then
            tsmiTrayPlayPause.Text = If(Playing, "Pause", "Play")
            tsmiTrayPlayPause.Image = If(Playing, imgTrayPause, imgTrayPlay)
        End If
        Dim Title As String = WinAMP_GetCurrentTitle()
        tsmiNowPlaying.Text = If(Title = "", "nothing", Title)
    End Sub

    ''' <summary>
    ''' Once a second: time, length, remaining, place in Winamp's playlist, bitrate and sample
    ''' rate, and the volume and balance unless the user is dragging them.
    ''' </summary>
    Private Sub InfoUpdater_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles InfoUpdater.Tick
        TrackLength = Math.Max(0, WinAMP_GetLength())
        If Not Scrolling Then TrackPos = Math.Max(0, WinAMP_GetPosition())
        lblTime.Text = HHMMSS(TrackPos \ 1000)
        lblTotal.Text = HHMMSS(TrackLength)
        lblRemaining.Text = "-" & HHMMSS(TrackLength - TrackPos \ 1000)
        lblTrackPos.Text = If(IsWinampActive, (WinAMP_GetListPos() + 1) & "/" & WinAMP_GetListLength(), "n/p")
        lblKBPS.Text = CStr(WinAMP_GetBitrate())
        lblKHZ.Text = CStr(WinAMP_GetSampleRate())
        If Not Scrolling Then DrawPositionTracker(If(TrackLength > 0, TrackPos / (TrackLength * 1000), 0))
        If IsWinampActive And Not VolumeScrolling Then ShowVolume(WinAMP_GetVolume())
        If IsWinampActive And Not BalanceScrolling Then ShowBalance(WinAMP_GetPanning())
    End Sub

    ''' <summary>
    ''' pbPosition shows the played part of the track, drawn through PositionTrackerGraphics into
    ''' a picture of the box's size that it keeps.
    ''' </summary>
    Private Sub DrawPositionTracker(ByVal Fraction As Double)
        If PositionTrackerGraphics Is Nothing Then
            pbPosition.Image = New Bitmap(pbPosition.Width, pbPosition.Height)
            PositionTrackerGraphics = Graphics.FromImage(pbPosition.Image)
        End If
        PositionTrackerGraphics.Clear(Color.Transparent)
        PositionTrackerGraphics.DrawImage(imgPositionLong, 0, 0, pbPosition.Width, pbPosition.Height)
        PositionTrackerGraphics.DrawRectangle(Pens.SteelBlue, 0, 4, pbPosition.Width - 1, pbPosition.Height - 9)
        PositionTrackerGraphics.FillRectangle(Brushes.SteelBlue, 0, 4, CInt(Math.Min(1, Fraction) * pbPosition.Width), pbPosition.Height - 8)
        pbPosition.Invalidate()
    End Sub

    Private Sub ShowVolume(ByVal Volume As Integer)
        pbVolume.Value = Math.Max(0, Math.Min(255, Volume))
        lblVolume.Text = CInt(pbVolume.Value / 255 * 100) & "%"
    End Sub

    Private Sub SetVolume(ByVal Volume As Integer)
        WinAMP_SetVolume(Volume)
        ShowVolume(Volume)
    End Sub

    ''' <summary>
    ''' The balance mark on pbBalance (BalanceGraphics) and lblBalance: L, C-L, C, C-R or R.
    ''' </summary>
    Private Sub ShowBalance(ByVal Panning As Integer)
        Panning = Math.Max(-127, Math.Min(127, Panning))
        Dim X As Integer = CInt((Panning + 127) / 254 * (pbBalance.Width - 5))
        BalanceGraphics.Clear(WinampPanel.BackColor)
        BalanceGraphics.DrawLine(Pens.SteelBlue, 0, pbBalance.Height \ 2, pbBalance.Width, pbBalance.Height \ 2)
        BalanceGraphics.DrawImage(imgBalanceTrack, X, 0, 5, pbBalance.Height)
        BalanceGraphics.FillRectangle(Brushes.SteelBlue, X, 2, 5, pbBalance.Height - 4)
        Select Case Panning
            Case Is < -63 : lblBalance.Text = "L"
            Case Is < -8 : lblBalance.Text = "C-L"
            Case Is <= 8 : lblBalance.Text = "C"
            Case Is <= 63 : lblBalance.Text = "C-R"
            Case Else : lblBalance.Text = "R"
        End Select
    End Sub

    Private Sub SetBalance(ByVal Panning As Integer)
        WinAMP_SetPanning(Panning)
        ShowBalance(Panning)
    End Sub

    Private Sub pbPlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPlay.Click
        WinAMP_Play()
    End Sub

    Private Sub pbPlay_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPlay.MouseDown
        pbPlay.Image = imgWinampPlayPressed
    End Sub

    Private Sub pbPlay_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbPlay.MouseEnter
        pbPlay.Image = imgWinampPlayHighlight
    End Sub

    Private Sub pbPlay_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbPlay.MouseLeave
        pbPlay.Image = imgWinampPlay
    End Sub

    Private Sub pbPlay_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPlay.MouseUp
        pbPlay.Image = imgWinampPlayHighlight
    End Sub

    Private Sub pbPause_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPause.Click
        WinAMP_Pause()
    End Sub

    Private Sub pbPause_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPause.MouseDown
        pbPause.Image = imgWinampPausePressed
    End Sub

    Private Sub pbPause_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbPause.MouseEnter
        pbPause.Image = imgWinampPauseHighlight
    End Sub

    Private Sub pbPause_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbPause.MouseLeave
        pbPause.Image = imgWinampPause
    End Sub

    Private Sub pbPause_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPause.MouseUp
        pbPause.Image = imgWinampPauseHighlight
    End Sub

    Private Sub pbStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbStop.Click
        WinAMP_Stop()
    End Sub

    Private Sub pbStop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbStop.MouseDown
        pbStop.Image = imgWinampStopPressed
    End Sub

    Private Sub pbStop_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbStop.MouseEnter
        pbStop.Image = imgWinampStopHighlight
    End Sub

    Private Sub pbStop_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbStop.MouseLeave
        pbStop.Image = imgWinampStop
    End Sub

    Private Sub pbStop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbStop.MouseUp
        pbStop.Image = imgWinampStopHighlight
    End Sub

    Private Sub tsmiTrayPlayPause_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayPlayPause.Click
        WinAMP_PlayPause()
    End Sub

    Private Sub tsmiTrayStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayStop.Click
        WinAMP_Stop()
    End Sub

    ''' <summary>
    ''' Holding pbFF or pbFR runs tmrFFFR; tmrFFFRCount counts its jumps, so that a click that
    ''' ended before the first tick still jumps once.
    ''' </summary>
    Private Sub StartFFFR(ByVal Forward As Boolean)
        tmrFFFRMode.Forward = Forward
        tmrFFFRCount = 0
        tmrFFFR.Enabled = True
    End Sub

    ''' <summary>
    ''' With acceleration on, every 4 jumps of one press make the jump one jump length longer.
    ''' </summary>
    Private Sub tmrFFFR_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrFFFR.Tick
        WinAMP_FFFR(tmrFFFRMode.Forward, If(conf_ACC_ON, 1 + Math.Floor(tmrFFFRCount / 4), 1))
        tmrFFFRCount += 1
    End Sub

    Private Sub pbFF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbFF.Click
        If tmrFFFRCount = 0 Then WinAMP_FFFR(True)
    End Sub

    Private Sub pbFF_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbFF.MouseDown
        pbFF.Image = imgWinampFFPressed
        StartFFFR(True)
    End Sub

    Private Sub pbFF_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbFF.MouseEnter
        pbFF.Image = imgWinampFFHighlight
    End Sub

    Private Sub pbFF_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbFF.MouseLeave
        pbFF.Image = imgWinampFF
    End Sub

    Private Sub pbFF_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbFF.MouseUp
        pbFF.Image = imgWinampFFHighlight
        tmrFFFR.Enabled = False
    End Sub

    Private Sub pbFR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbFR.Click
        If tmrFFFRCount = 0 Then WinAMP_FFFR(False)
    End Sub

    Private Sub pbFR_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbFR.MouseDown
        pbFR.Image = imgWinampFRPressed
        StartFFFR(False)
    End Sub

    Private Sub pbFR_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbFR.MouseEnter
        pbFR.Image = imgWinampFRHighlight
    End Sub

    Private Sub pbFR_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbFR.MouseLeave
        pbFR.Image = imgWinampFR
    End Sub

    Private Sub pbFR_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbFR.MouseUp
        pbFR.Image = imgWinampFRHighlight
        tmrFFFR.Enabled = False
    End Sub

    Private Sub pbACC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbACC.Click
        conf_ACC_ON = Not conf_ACC_ON
        pbACC.Image = If(conf_ACC_ON, imgACCOnHighlight, imgACCOffHighlight)
    End Sub

    Private Sub pbACC_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbACC.MouseDown
        pbACC.Image = If(conf_ACC_ON, imgACCOnPressed, imgACCOffPressed)
    End Sub

    Private Sub pbACC_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbACC.MouseEnter
        pbACC.Image = If(conf_ACC_ON, imgACCOnHighlight, imgACCOffHighlight)
    End Sub

    Private Sub pbACC_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbACC.MouseLeave
        pbACC.Image = If(conf_ACC_ON, imgACCOn, imgACCOff)
    End Sub

    Private Sub pbACC_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbACC.MouseUp
        pbACC.Image = If(conf_ACC_ON, imgACCOnHighlight, imgACCOffHighlight)
    End Sub

    ''' <summary>
    ''' The interval is kept within the menu's range, 50 ms to 5 s, and shown as MainForm_Load
    ''' shows it.
    ''' </summary>
    Private Sub SetFFFRInterval(ByVal Ms As Double)
        conf_FFFRInterval = CInt(Math.Max(50, Math.Min(5000, Ms)))
        tmrFFFR.Interval = conf_FFFRInterval
        lblFFFRInterval.Text = If(conf_FFFRInterval >= 1000, (conf_FFFRInterval / 1000).ToString & "s", conf_FFFRInterval & "ms")
    End Sub

    ''' <summary>
    ''' The jump length is kept within the menu's range, 0.1 s to 360 s.
    ''' </summary>
    Private Sub SetFFFRJumpLen(ByVal Seconds As Double)
        conf_FFFRJumpLen = Math.Max(0.1, Math.Min(360, Seconds))
        lblFFFRJumpLen.Text = conf_FFFRJumpLen.ToString & "s"
    End Sub

    ''' <summary>
    ''' The interval menu's items read "50ms" or "1,5s".
    ''' </summary>
    Private Sub MsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MsToolStripMenuItem.Click, _
            MsToolStripMenuItem1.Click, MsToolStripMenuItem2.Click, MsToolStripMenuItem3.Click, MsToolStripMenuItem4.Click, _
            MsToolStripMenuItem5.Click, MsToolStripMenuItem6.Click, MsToolStripMenuItem7.Click, MsToolStripMenuItem8.Click, _
            MsToolStripMenuItem9.Click, MsToolStripMenuItem10.Click, MsToolStripMenuItem11.Click, MsToolStripMenuItem12.Click, _
            MsToolStripMenuItem13.Click, MsToolStripMenuItem14.Click, MsToolStripMenuItem15.Click, SToolStripMenuItem17.Click, _
            SToolStripMenuItem18.Click, SToolStripMenuItem19.Click, SToolStripMenuItem20.Click
        Dim Text As String = CType(sender, ToolStripMenuItem).Text.Replace(",", ".")
        SetFFFRInterval(If(Text.EndsWith("ms"), Val(Text), Val(Text) * 1000))
    End Sub

    ''' <summary>
    ''' The jump length menu's items read "0,25s" or "2s".
    ''' </summary>
    Private Sub SToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SToolStripMenuItem.Click, _
            SToolStripMenuItem1.Click, SToolStripMenuItem2.Click, SToolStripMenuItem3.Click, SToolStripMenuItem4.Click, _
            SToolStripMenuItem5.Click, SToolStripMenuItem6.Click, SToolStripMenuItem7.Click, SToolStripMenuItem8.Click, _
            SToolStripMenuItem9.Click, SToolStripMenuItem10.Click, SToolStripMenuItem11.Click, SToolStripMenuItem12.Click, _
            SToolStripMenuItem13.Click, SToolStripMenuItem14.Click, SToolStripMenuItem15.Click, SToolStripMenuItem16.Click, _
            SToolStripMenuItem21.Click, SToolStripMenuItem22.Click, SToolStripMenuItem23.Click, SToolStripMenuItem24.Click, _
            SToolStripMenuItem25.Click
        SetFFFRJumpLen(Val(CType(sender, ToolStripMenuItem).Text.Replace(",", ".")))
    End Sub

    ''' <summary>
    ''' A typed value must be a whole number (IsNumber); anything else is refused, left selected
    ''' in its box, with a note.
    ''' </summary>
    Private Function TypedNumberAccepted(ByVal Box As ToolStripTextBox) As Boolean
        If Box.Text <> "" AndAlso IsNumber(Box.Text) Then Return True
        Box.SelectAll()
        Notify("""" & Box.Text & """ is not a whole number.")
        Return False
    End Function

    Private Sub tsmiApplyInterval_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiApplyInterval.Click
        If TypedNumberAccepted(tstbInterval) Then SetFFFRInterval(Val(tstbInterval.Text))
    End Sub

    Private Sub tsmiApplyJumpLen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiApplyJumpLen.Click
        If TypedNumberAccepted(tstbJumpLen) Then SetFFFRJumpLen(Val(tstbJumpLen.Text))
    End Sub

    Private Sub lblFFFRInterval_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblFFFRInterval.Click, lblI.Click
        cmsFFFRInterval.Show(CType(sender, Control), New Point(0, CType(sender, Control).Height))
    End Sub

    Private Sub lblFFFRJumpLen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblFFFRJumpLen.Click, lblL.Click
        cmsFFFRJumpLen.Show(CType(sender, Control), New Point(0, CType(sender, Control).Height))
    End Sub

    ''' <summary>
    ''' Pressing on pbPosition starts a seek (Scrolling): the time follows the mouse and Winamp
    ''' jumps there when the button is released.
    ''' </summary>
    Private Sub pbPosition_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPosition.MouseDown
        TrackLength = WinAMP_GetLength()
        Scrolling = TrackLength > 0
        pbPosition_MouseMove(sender, e)
    End Sub

    Private Sub pbPosition_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPosition.MouseMove
        If Not Scrolling Then Exit Sub
        Dim Fraction As Double = Math.Max(0, Math.Min(1, e.X / pbPosition.Width))
        TrackPos = CInt(Fraction * TrackLength * 1000)
        lblTime.Text = HHMMSS(TrackPos \ 1000)
        DrawPositionTracker(Fraction)
    End Sub

    Private Sub pbPosition_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbPosition.MouseUp
        If Scrolling Then WinAMP_JumpTo(TrackPos)
        Scrolling = False
    End Sub

    Private Sub pbVolume_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbVolume.MouseDown
        VolumeScrolling = True
        pbVolume_MouseMove(sender, e)
    End Sub

    Private Sub pbVolume_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbVolume.MouseMove
        If VolumeScrolling Then SetVolume(CInt(Math.Max(0, Math.Min(1, e.X / pbVolume.Width)) * 255))
    End Sub

    Private Sub pbVolume_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbVolume.MouseUp
        VolumeScrolling = False
    End Sub

    Private Sub pbBalance_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbBalance.MouseDown
        BalanceScrolling = True
        pbBalance_MouseMove(sender, e)
    End Sub

    Private Sub pbBalance_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbBalance.MouseMove
        If BalanceScrolling Then SetBalance(CInt(Math.Max(0, Math.Min(1, e.X / pbBalance.Width)) * 254) - 127)
    End Sub

    Private Sub pbBalance_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbBalance.MouseUp
        BalanceScrolling = False
    End Sub

    Private Sub tsmiTrayVolumeUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayVolumeUp.Click
        SetVolume(Math.Min(255, WinAMP_GetVolume() + 25))
    End Sub

    Private Sub tsmiTrayVolumeDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayVolumeDown.Click
        SetVolume(Math.Max(0, WinAMP_GetVolume() - 25))
    End Sub

    Private Sub tsmiTrayBalanceLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayBalanceLeft.Click
        SetBalance(Math.Max(-127, WinAMP_GetPanning() - 32))
    End Sub

    Private Sub tsmiTrayBalanceRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayBalanceRight.Click
        SetBalance(Math.Min(127, WinAMP_GetPanning() + 32))
    End Sub

    Private Sub tsmiTrayBalanceCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayBalanceCenter.Click
        SetBalance(0)
    End Sub

    ''' <summary>
    ''' Selects the current track (or PathToTrack) in Files, switching to All Files when the view does not show it.
    ''' </summary>
    Friend Sub SelectCurrentTrack(Optional ByVal PathToTrack As String = Nothing)
        Dim Index As Integer = FindIndexByPathInFilesList(If(PathToTrack, CurrentTrackPath()))
        If Index < 0 Then Exit Sub
        Dim ID As String = FormatID(FilesList(Index).ID)
        If FindItemIndexInFiles(ID) < 0 Then
            TreeView1.SelectedNode = TreeView1.Nodes("nodeAllFiles")
            If FindItemIndexInFiles(ID) < 0 Then UpdateFilesContent()
        End If
        Dim Row As Integer = FindItemIndexInFiles(ID)
        If Row < 0 Then Exit Sub
        Files.SelectedItems.Clear()
        Files.Items(Row).Selected = True
        Files.Items(Row).EnsureVisible()
        Files.Focus()
    End Sub

    Private Sub tsmiNowPlaying_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiNowPlaying.Click
        SelectCurrentTrack()
    End Sub

    Private Sub tsmiTrayRating0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayRating0.Click, _
            tsmiTrayRating1.Click, tsmiTrayRating2.Click, tsmiTrayRating3.Click, tsmiTrayRating4.Click, tsmiTrayRating5.Click
        Dim Index As Integer = FindIndexByPathInFilesList(CurrentTrackPath())
        If Index < 0 Then Exit Sub
        Dim Track As FilesStruct = FilesList(Index)
        Track.Rating = CByte(Array.IndexOf({tsmiTrayRating0, tsmiTrayRating1, tsmiTrayRating2, tsmiTrayRating3, tsmiTrayRating4, tsmiTrayRating5}, sender))
        FilesList(Index) = Track
        Dim Row As Integer = FindItemIndexInFiles(FormatID(Track.ID))
        If Row >= 0 Then Files.Items(Row).SubItems(4).Text = GetStarsFromRating(Track.Rating)
        ShowTrackInfo()
        ListChanged()
    End Sub

#End Region

#Region "Open Tracks"

    ''' <summary>
    ''' Opens the selected tracks with the application chosen in InstalledApps while
    ''' applications.cfg still lists it, all in one run; otherwise, and always for pictures, each
    ''' with the system's default program.
    ''' </summary>
    Public Sub OpenSelectedFiles()
        Dim AppPath As String = InstalledApps.sSelectedAppPath
        Dim UseApp As Boolean = AppPath <> "" AndAlso GetDefaultApps().Contains(AppPath)
        Dim ForApp As New List(Of String)
        For Each PathToFile As String In SelectedExistingPaths()
            If UseApp And Not ArrayContains(GraphicsOpenableExt, ExtractFileExtension(PathToFile).ToLower) Then
                ForApp.Add(PathToFile)
            Else
                ShellOpen(PathToFile)
            End If
        Next
        If ForApp.Count > 0 Then RunProgram(AppPath, """" & String.Join(""" """, ForApp) & """")
    End Sub

    ''' <summary>
    ''' Tells the user something without stopping the program: the pop-up at the bottom right.
    ''' </summary>
    Private Sub Notify(ByVal Message As String)
        NotificationForm.tbMsg.Text = Message
        NotificationForm.ShowWithFadeInAndWait(5000)
    End Sub

    ''' <summary>
    ''' Paths of the selected tracks (or of Selected) whose files exist; the missing ones are reported.
    ''' </summary>
    Private Function SelectedExistingPaths(Optional ByVal Selected As IEnumerable(Of String) = Nothing) As List(Of String)
        Dim Paths As New List(Of String)
        Dim Missing As New List(Of String)
        For Each FilePath As String In If(Selected, SelectedFilesListIndexes().Select(Function(Index) FilesList(Index).Path))
            If IO.File.Exists(FilePath) Then Paths.Add(FilePath) Else Missing.Add(FilePath)
        Next
        If Missing.Count > 0 Then Notify("File(s) not found:" & vbNewLine & String.Join(vbNewLine, Missing))
        Return Paths
    End Function

    ''' <summary>
    ''' A program that cannot be started is reported, not thrown.
    ''' </summary>
    Private Sub RunProgram(ByVal FileName As String, ByVal Arguments As String)
        Try
            Process.Start(FileName, Arguments)
        Catch ex As Exception
            Notify("Couldn't run " & FileName & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a file or folder with the system's default program. Mono's shell execute does not
    ''' open documents, so there the desktop's opener, xdg-open, is run with it.
    ''' </summary>
    Private Sub ShellOpen(ByVal PathToOpen As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            RunProgram("xdg-open", """" & PathToOpen & """")
        Else
            RunProgram(PathToOpen, "")
        End If
    End Sub

    ''' <summary>
    ''' InstalledApps picks the application ("OK, execute files"), and the selected tracks open
    ''' with it.
    ''' </summary>
    Private Sub OpenSelectedFilesWith()
        If Files.SelectedItems.Count = 0 Then Exit Sub
        InstalledApps.ShowDialog()
        If InstalledApps.sSelectedAppPath <> "" Then OpenSelectedFiles()
    End Sub

    Friend Sub PlaySelectedFilesWithWinamp(Optional ByVal Selected As IEnumerable(Of String) = Nothing)
        Dim Paths As List(Of String) = SelectedExistingPaths(Selected)
        If Paths.Count = 0 Then Exit Sub
        Try
            WinAMP_PlayFiles(Paths)
            WinampListPaths = Paths
            LastPlayedSongPath = Paths(0)
        Catch ex As Exception
            Notify("Couldn't start Winamp (""" & PathToWinamp & """): " & ex.Message)
        End Try
    End Sub

    Private Sub pbOpenFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpenFile.Click
        OpenSelectedFiles()
    End Sub

    Private Sub pbOpenFile_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbOpenFile.MouseDown
        pbOpenFile.Image = imgOpenPressed
    End Sub

    Private Sub pbOpenFile_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpenFile.MouseEnter
        pbOpenFile.Image = imgOpenHighlight
    End Sub

    Private Sub pbOpenFile_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpenFile.MouseLeave
        pbOpenFile.Image = imgOpen
    End Sub

    Private Sub pbOpenFile_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbOpenFile.MouseUp
        pbOpenFile.Image = imgOpenHighlight
    End Sub

    Private Sub pbOpenWith_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpenWith.Click
        cmsOpenWith.Show(pbOpenWith, New Point(0, pbOpenWith.Height))
    End Sub

    Private Sub pbOpenWith_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbOpenWith.MouseDown
        pbOpenWith.Image = imgArrowMorePressed
    End Sub

    Private Sub pbOpenWith_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpenWith.MouseEnter
        pbOpenWith.Image = imgArrowMoreHighlight
    End Sub

    Private Sub pbOpenWith_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbOpenWith.MouseLeave
        pbOpenWith.Image = imgArrowMore
    End Sub

    Private Sub pbOpenWith_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbOpenWith.MouseUp
        pbOpenWith.Image = imgArrowMoreHighlight
    End Sub

    Private Sub tsmiOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOpen.Click, tsmiOpenMenuOpen.Click
        OpenSelectedFiles()
    End Sub

    Private Sub tsmiOpenMenuOpenWith_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOpenMenuOpenWith.Click, _
            ChooseYouDefaultApplicationToolStripMenuItem.Click
        OpenSelectedFilesWith()
    End Sub

    Private Sub tsmiPlayWithWinamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiPlayWithWinamp.Click, tsmiOpenMenuPlayWinamp.Click
        PlaySelectedFilesWithWinamp()
    End Sub

    Private Sub tsmiShowFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiShowFolder.Click
        For Each Folder As String In SelectedExistingPaths().ConvertAll(AddressOf ExtractFolderPath).Distinct()
            ShellOpen(Folder)
        Next
    End Sub

    Private Sub tsmiTrayShowCurrInExplorer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayShowCurrInExplorer.Click
        If IO.File.Exists(CurrentTrackPath()) Then ShellOpen(ExtractFolderPath(LastPlayedSongPath))
    End Sub

    Private Sub tsmiTrayShowCurrTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTrayShowCurrTrack.Click
        Show()
        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
        Activate()
        SelectCurrentTrack()
    End Sub

    ''' <summary>
    ''' The shell's properties window of each selected file (the "properties" verb).
    ''' </summary>
    Private Sub tsmiProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiProperties.Click
        For Each PathToFile As String In SelectedExistingPaths()
            Dim Info As New SHELLEXECUTEINFO
            Info.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(Info)
            Info.fMask = Win32Shell.SEE_MASK_INVOKEIDLIST
            Info.lpVerb = "properties"
            Info.lpFile = PathToFile
            Info.nShow = Win32Shell.SW_SHOW
            Win32Shell.ShellExecuteEx(Info)
        Next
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
