' Builds the main window's starting state in one long Load handler, in three phases. First it puts
' default values in every configuration variable. Then it reads main.cfg from the DPC\Config
' folder under My Documents, one value per line, or runs the configuration wizard when that file
' is absent. Last, it applies those values to window geometry, list view columns, menus, images,
' the Winamp path, sorting, playback modes and the playlist and paths windows, then saves the
' configuration. The order matters: every applying step reads variables the earlier phases filled,
' so a new setting needs a default, a read position in main.cfg and an apply step.
Imports IdSharp.AudioInfo
Imports IdSharp.Tagging.ID3v2
Imports System.ComponentModel.TypeConverter
Imports Microsoft.Win32
Imports System.IO
Imports System.Threading

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Runs once when the form first loads. The form may be hidden during this handler to show the
    ''' welcome box, and it is shown again near the end before its window state is set from the
    ''' configuration.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'Setting configuration variables to default values
        conf_bStartWithWindows = False
        ' These defaults are assigned before main.cfg is opened, so any setting the file lacks, or
        ' that comes after a line that fails to convert, keeps the value given here.
        conf_bStartMinimized = False
        conf_bShowWelcomeBox = True
        conf_bLockPosition = False
        conf_bLockSize = False
        conf_bShowTray = True
        conf_bHideFromTaskbar = False
        ' Each dialog has its own opacity setting. All of them are pushed to their forms later by
        ' UpdateFormsOpacityWithConfVars, after the file has been read.
        conf_iMainFormOpacity = 90
        conf_iSettingsOpacity = 90
        conf_iImportParamsOpacity = 90
        conf_iTagsEditorOpacity = 90
        conf_iGroupChoiceOpacity = 90
        conf_iInstalledAppsOpacity = 90
        conf_iPathsFormOpacity = 90
        conf_iTextInputOpacity = 90
        conf_iAboutBoxOpacity = 90
        conf_bShowPaths = False
        conf_sBackgroundImage = ""
        conf_sLastOpenedPlst = ""
        conf_sFontName = "Verdana"
        conf_iFontSize = 8
        ' The colour is kept as a single ARGB integer, so it reads back from main.cfg with CInt
        ' like any other number.
        conf_iFontColor = Color.Black.ToArgb
        conf_iLockedX = 0
        conf_iLockedY = 0
        conf_bToldAboutNoWinampPath = False

        'Configuration variables dependent on screen displaying properties

        conf_iMainFormLeft = (Screen.PrimaryScreen.WorkingArea.Width - MinimumSize.Width) / 2
        ' The default window position centres the minimum-sized form in the primary screen's
        ' working area. For example, a 1920-pixel-wide working area and an 800-pixel minimum width
        ' give a left edge of (1920 - 800) / 2 = 560.
        conf_iMainFormTop = (Screen.PrimaryScreen.WorkingArea.Height - MinimumSize.Height) / 2
        conf_iMainFormWidth = MinimumSize.Width
        conf_iMainFormHeight = MinimumSize.Height
        ' Default positions for the two splitters. Splitter 2 is later applied through
        ' ResetRightPanelWidth, and splitter 1 is applied directly as SplitterDistance.
        conf_iSplitter1Pos = LeftPanelDefaultWidth
        conf_iSplitter2Pos = RightPanelDefaultWidth
        conf_bFirstRun = True
        conf_bShowIcons = True
        conf_iIconsSize = 24

        ' Default column widths for the seven columns of the Files list view, indexes 0 to 6. The
        ' same seven columns are touched again when the stored widths and display indexes are
        ' applied.
        conf_iColumn0Width = DefColumn0Width
        conf_iColumn1Width = DefColumn1Width
        conf_iColumn2Width = DefColumn2Width
        conf_iColumn3Width = DefColumn3Width
        conf_iColumn4Width = DefColumn4Width
        conf_iColumn5Width = DefColumn5Width
        conf_iColumn6Width = DefColumn6Width

        'Storing actual DisplayIndex values in sCFG variables - in case user doesn't alter columns order, nothing will change.
        conf_iColumn0DI = Files.Columns(0).DisplayIndex
        ' Display indexes are captured from the designer layout here, before main.cfg can
        ' overwrite them. Without a config file, reapplying them later leaves the column order
        ' unchanged.
        conf_iColumn1DI = Files.Columns(1).DisplayIndex
        conf_iColumn2DI = Files.Columns(2).DisplayIndex
        conf_iColumn3DI = Files.Columns(3).DisplayIndex
        conf_iColumn4DI = Files.Columns(4).DisplayIndex
        conf_iColumn5DI = Files.Columns(5).DisplayIndex
        conf_iColumn6DI = Files.Columns(6).DisplayIndex

        'Setting default value for other configuration variables
        conf_RepeatEnq = RepeatEnqEnum.no
        ' The repeat, random and acceleration settings are applied later through SetRepeat*,
        ' SetRandom* and the pbACC image choice.
        conf_RandomEnq = False
        conf_ACC_ON = True

        ' The interval is later given to tmrFFFR.Interval, so it is in milliseconds. The jump
        ' length is shown with an "s" suffix in lblFFFRJumpLen.
        conf_FFFRInterval = 500
        conf_FFFRJumpLen = 5.0

        conf_bShowPopUps = True

        conf_bShowPlstWnd = False
        ' The playlist window's default bounds come from its current size, centred in the primary
        ' working area in the same way as the main form.
        conf_iPlstWndPosX = (Screen.PrimaryScreen.WorkingArea.Width - PlaylistForm.Width) / 2
        conf_iPlstWndPosY = (Screen.PrimaryScreen.WorkingArea.Height - PlaylistForm.Height) / 2
        conf_iPlstWndWidth = PlaylistForm.Width
        conf_iPlstWndHeight = PlaylistForm.Height

        ' Default widths for the four columns of PlaylistForm.lvPlst. They are applied at the end
        ' of this handler.
        conf_iPlstWndCol0Width = 55
        conf_iPlstWndCol1Width = 135
        conf_iPlstWndCol2Width = 100
        conf_iPlstWndCol3Width = 80

        ' Column 0 in ascending order is the default sort for both the albums list and the Files
        ' list. These values go into the sorter objects before the sorters are attached.
        conf_iLvAlbumsColumnSort = 0
        conf_oLvAlbumsSortOrder = SortOrder.Ascending
        conf_iFilesColumnSort = 0
        conf_oFilesSortOrder = SortOrder.Ascending

        'Configuration - load from file
        MyDocuments = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' ConfigDir ends with a backslash, so file names such as main.cfg are appended to it
        ' directly.
        ConfigDir = MyDocuments & "\DPC\Config\"

        ' The DPC folder is created before its Config subfolder, so both exist before main.cfg is
        ' opened and before SaveConfig runs at the end of this handler.
        If Not My.Computer.FileSystem.DirectoryExists(MyDocuments & "\DPC") Then
            My.Computer.FileSystem.CreateDirectory(MyDocuments & "\DPC")
        End If

        If Not My.Computer.FileSystem.DirectoryExists(ConfigDir) Then
            My.Computer.FileSystem.CreateDirectory(ConfigDir)
        End If

        ' main.cfg is positional: each ReadLine takes the next line, so the sequence of reads
        ' below defines the file layout. Inserting or reordering a read shifts every value after
        ' it.
        If File.Exists(ConfigDir & "main.cfg") Then
            ' The reader is closed in the Finally block whether or not the reads succeed.
            Dim ConfFile As New StreamReader(ConfigDir & "main.cfg")
            Try
                With ConfFile
                    ' The settings in this first block are read without a Nothing check. The block
                    ' runs from the start-up flags through the seven column width and display
                    ' index pairs.
                    conf_bStartWithWindows = CBool(.ReadLine)
                    conf_bStartMinimized = CBool(.ReadLine)
                    conf_bShowWelcomeBox = CBool(.ReadLine)
                    conf_bLockPosition = CBool(.ReadLine)
                    conf_bLockSize = CBool(.ReadLine)

                    conf_bShowTray = CBool(.ReadLine)
                    conf_bHideFromTaskbar = CBool(.ReadLine)

                    ' Nine opacity values follow, one per form, in the same order as their
                    ' defaults.
                    conf_iMainFormOpacity = CInt(.ReadLine)
                    conf_iSettingsOpacity = CInt(.ReadLine)
                    conf_iImportParamsOpacity = CInt(.ReadLine)
                    conf_iTagsEditorOpacity = CInt(.ReadLine)
                    conf_iGroupChoiceOpacity = CInt(.ReadLine)
                    conf_iInstalledAppsOpacity = CInt(.ReadLine)
                    conf_iPathsFormOpacity = CInt(.ReadLine)
                    conf_iTextInputOpacity = CInt(.ReadLine)
                    conf_iAboutBoxOpacity = CInt(.ReadLine)

                    conf_bShowPaths = CBool(.ReadLine)
                    conf_sBackgroundImage = .ReadLine
                    conf_sLastOpenedPlst = .ReadLine

                    conf_sFontName = .ReadLine
                    conf_iFontSize = CInt(.ReadLine)

                    ' The font colour line holds the ARGB integer stored in the default above.
                    conf_iFontColor = CInt(.ReadLine)

                    conf_iLockedX = CInt(.ReadLine)
                    conf_iLockedY = CInt(.ReadLine)

                    conf_bToldAboutNoWinampPath = CBool(.ReadLine)

                    ' Stored main window bounds and splitter positions replace the centred
                    ' defaults computed earlier.
                    conf_iMainFormLeft = CInt(.ReadLine)
                    conf_iMainFormTop = CInt(.ReadLine)
                    conf_iMainFormWidth = CInt(.ReadLine)
                    conf_iMainFormHeight = CInt(.ReadLine)
                    conf_iSplitter1Pos = CInt(.ReadLine)
                    conf_iSplitter2Pos = CInt(.ReadLine)
                    conf_bFirstRun = CBool(.ReadLine)
                    conf_bShowIcons = CBool(.ReadLine)
                    conf_iIconsSize = CInt(.ReadLine)

                    ' Unlike the defaults, the file interleaves each column's width with its
                    ' display index: width 0, index 0, width 1, index 1, and so on up to column 6.
                    conf_iColumn0Width = CInt(.ReadLine)
                    conf_iColumn0DI = CInt(.ReadLine)
                    conf_iColumn1Width = CInt(.ReadLine)
                    conf_iColumn1DI = CInt(.ReadLine)
                    conf_iColumn2Width = CInt(.ReadLine)
                    conf_iColumn2DI = CInt(.ReadLine)
                    conf_iColumn3Width = CInt(.ReadLine)
                    conf_iColumn3DI = CInt(.ReadLine)
                    conf_iColumn4Width = CInt(.ReadLine)
                    conf_iColumn4DI = CInt(.ReadLine)
                    conf_iColumn5Width = CInt(.ReadLine)
                    conf_iColumn5DI = CInt(.ReadLine)
                    conf_iColumn6Width = CInt(.ReadLine)
                    conf_iColumn6DI = CInt(.ReadLine)

                    ' Every setting from here on is optional. When the file ends early, ReadLine
                    ' returns Nothing, the assignment is skipped and the default stays. A file
                    ' with fewer trailing lines therefore still loads.
                    Dim tmp = Nothing

                    tmp = .ReadLine
                    ' The repeat mode is stored as its numeric enum value and converted back
                    ' through CByte.
                    If Not tmp Is Nothing Then conf_RepeatEnq = CByte(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_RandomEnq = CBool(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_ACC_ON = CBool(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    ' A stored interval replaces the 500 ms default. tmrFFFR.Interval later
                    ' receives this value as is.
                    If Not tmp Is Nothing Then conf_FFFRInterval = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    ' The jump length goes through CDbl, so fractional values such as 2.5 are
                    ' kept.
                    If Not tmp Is Nothing Then conf_FFFRJumpLen = CDbl(tmp)

                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_bShowPopUps = CBool(tmp)

                    tmp = Nothing
                    tmp = .ReadLine
                    ' Seven playlist window values follow: visibility, position X and Y, width,
                    ' height, and then four column widths.
                    If Not tmp Is Nothing Then conf_bShowPlstWnd = CBool(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndPosX = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndPosY = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndWidth = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndHeight = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndCol0Width = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndCol1Width = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndCol2Width = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iPlstWndCol3Width = CInt(tmp)

                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iLvAlbumsColumnSort = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    ' Sort orders are stored as the integer value of the SortOrder enum and
                    ' assigned back from CInt.
                    If Not tmp Is Nothing Then conf_oLvAlbumsSortOrder = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_iFilesColumnSort = CInt(tmp)
                    tmp = Nothing
                    tmp = .ReadLine
                    If Not tmp Is Nothing Then conf_oFilesSortOrder = CInt(tmp)
                End With
            Catch ex As Exception
                ' A conversion error stops reading at the failing line. Values read before it stay
                ' loaded and all later ones keep their defaults. Start-up then continues with that
                ' mix.
                MessageBox.Show("Failed to read the configuration file (main.cfg)" + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on both paths, so the file handle is released before the wizard or any
                ' later step touches the configuration folder.
                ConfFile.Close()
                ConfFile.Dispose()
            End Try
        Else
            ' With no main.cfg, the modal configuration wizard runs on top of the defaults set
            ' above. ConfigWizardShownOnStartup records that it was opened from here.
            ConfigWizardShownOnStartup = True
            ConfigWizard.ShowDialog()
        End If

        'Now, when conf_bShowwelcomebox is loaded we can show wb but in case the user prev turned it off we don't need a 1.5s delay. 
        'So, wb will be shown only if conf_b is true.
        'Loading welcome logo from file now, so there will be minimal delay between showing it and form leaving.
        ImgWelcomeBoxBackground = Image.FromFile(Application.StartupPath & "/Graphics/DPC_welcome_logo.png")
        ' The welcome box appears only when the loaded setting allows it. The main form is hidden
        ' first so that only the welcome box is visible during the pause.
        If conf_bShowWelcomeBox Then
            Me.Hide()
            WelcomeBox.BackgroundImage = ImgWelcomeBoxBackground
            WelcomeBox.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - WelcomeBox.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - WelcomeBox.Height) / 2)
            WelcomeBox.Show()
            ' The sleep blocks the UI thread for 1.5 seconds with the welcome box on screen. The
            ' rest of the loading runs after it, and the box is closed near the end of this
            ' handler.
            Thread.Sleep(1500)
        End If

        ' The configured icon size is used for both dimensions of the Files image list. The
        ' default of 24 gives 24×24 images.
        FilesImageList.ImageSize = New Size(conf_iIconsSize, conf_iIconsSize)

        'Loading actually icon used for tray icon
        TrayIcon.Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")
        Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")

        ' The tray icon's visibility and the two tray-related menu checks follow the loaded
        ' settings.
        TrayIcon.Visible = conf_bShowTray
        tsmiAlwaysShowTrayIcon.Checked = conf_bShowTray
        tsmiHideFromTaskbar.Checked = conf_bHideFromTaskbar

        ' An empty setting means no background image, so SetListViewBackgroundImage is called only
        ' for a non-empty path.
        If conf_sBackgroundImage <> "" Then SetListViewBackgroundImage(Files, conf_sBackgroundImage)

        Me.Text = "UnnamedList1 - " & sProgNameShort

        dlgImportFilesDialog.Title = sProgNameShort                ' setting dialog's title

        'Set font for Files ListView
        UpdateFont(Files)
        ' The same font update is applied to the three other list views as to Files.
        UpdateFont(lvGroups)
        UpdateFont(lvPlstRestrictions)
        UpdateFont(lvAlbums)

        ' PlstByGroups and PlstByGroupsBoolean are filled in pairs, so the same index in both
        ' lists refers to the same group. "My Music" starts enabled.
        PlstByGroups.Add("My Music")
        PlstByGroupsBoolean.Add(True)

        ' IsWinampActive records whether the Winamp window was found at start-up. The status text
        ' is changed only when it was not found.
        If WinAMP_FindWindow() Then
            IsWinampActive = True
        Else
            WinAMPStatus.Text = "Couldn't find WinAMP"
            IsWinampActive = False
        End If

        UpdateRegistry()

        ' The lock-size check ends up equal to conf_bLockSize. Reset size is disabled while the
        ' size is locked, and centre window is disabled while the position is locked.
        If conf_bLockSize Then
            tsmiLockSize.Checked = True
        Else
            tsmiLockSize.Checked = False
        End If
        tsmiLockSize.Checked = conf_bLockSize
        If conf_bLockSize Then
            tsmiResetFormSize.Enabled = False
        Else
            tsmiResetFormSize.Enabled = True
        End If
        tsmiLockPos.Checked = conf_bLockPosition
        If conf_bLockPosition Then
            tsmiCenterForm.Enabled = False
        Else
            tsmiCenterForm.Enabled = True
        End If
        ' Lock all is shown checked only when both the position lock and the size lock are on.
        If conf_bLockPosition And conf_bLockSize Then
            tsmiLockAll.Checked = True
        Else
            tsmiLockAll.Checked = False
        End If

        'Change opacity for each form to configuration variable's value
        UpdateFormsOpacityWithConfVars()

        'Check if main form's size doesn't exceed field of display
        CheckMainFormSizeConfs()
        ' The stored bounds are applied only after CheckMainFormSizeConfs, so any change it makes
        ' to these variables is what reaches the form.
        Me.Location = New Point(conf_iMainFormLeft, conf_iMainFormTop)

        Me.Size = New Size(conf_iMainFormWidth, conf_iMainFormHeight)
        ' The form size is set before the splitters, because a SplitterDistance must fit inside
        ' the container's current size and WinForms throws when it does not.
        ResetRightPanelWidth(conf_iSplitter2Pos)
        SplitContainer1.SplitterDistance = conf_iSplitter1Pos

        ' Adds six enabled flags to PlstByRatingBoolean, one for each index from 0 to 5, which
        ' matches the 0 to 5 star rating menu items.
        For i = 0 To 5
            PlstByRatingBoolean.Add(True)
        Next

        'Reading path to winamp
        Dim subKey As RegistryKey = My.Computer.Registry.ClassesRoot.OpenSubKey("Winamp.File\shell\Play\command", False)
        ' Opens the Winamp.File play command under HKEY_CLASSES_ROOT read-only. OpenSubKey returns
        ' Nothing when the key does not exist.
        Dim sKeyValue As Object = Nothing
        ' Both statements after Then belong to the single-line If, so Close runs only when the key
        ' was opened. GetValue("") reads the key's default value.
        If Not subKey Is Nothing Then sKeyValue = subKey.GetValue("") : subKey.Close()

        If Not sKeyValue Is Nothing Then
            Dim bIndexPos As Integer

            ' The command value normally looks like "C:\Program Files\Winamp\winamp.exe" "%1";
            ' dropping the leading quote and cutting at the next quote leaves C:\Program
            ' Files\Winamp\winamp.exe. A value with no quote (or an empty one) is kept as it is.
            PathToWinamp = sKeyValue.ToString()
            If PathToWinamp.StartsWith("""") Then PathToWinamp = PathToWinamp.Remove(0, 1)
            bIndexPos = PathToWinamp.IndexOf(CChar(""""))
            ' Everything from the first remaining quote to the end is removed. This is what drops
            ' the trailing argument part of the command.
            If bIndexPos >= 0 Then PathToWinamp = PathToWinamp.Remove(bIndexPos, PathToWinamp.Length - bIndexPos)
        Else
            PathToWinamp = ""
            ' Without a registry value, the path is empty and the warning is shown once.
            ' conf_bToldAboutNoWinampPath is the flag read from main.cfg, so later runs skip the
            ' message after the flag has been saved.
            If Not conf_bToldAboutNoWinampPath Then
                MessageBox.Show("Path to Winamp executable file could not be found! You won't be able to turn on enqueuing unless you type this path manually.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                conf_bToldAboutNoWinampPath = True
            End If
        End If

        ' Both enqueuing summary boxes start in the "nothing enqueued" state.
        rtbPlstByColors.Text = "ENQUEUING NONE"
        rtbPlstByGroups.Text = "ENQUEUING NONE"

        ' Intervals of 1000 ms or more are shown in seconds. For example, 1500 gives (1500 / 1000)
        ' = 1.5, shown as "1.5s", while 500 is shown as "500ms".
        lblFFFRInterval.Text = If(conf_FFFRInterval >= 1000, (conf_FFFRInterval / 1000).ToString & "s", conf_FFFRInterval & "ms")
        lblFFFRJumpLen.Text = conf_FFFRJumpLen.ToString & "s"
        ' WinForms timers reject an Interval below 1, so a zero or negative value stored in
        ' main.cfg would throw here.
        tmrFFFR.Interval = conf_FFFRInterval

        'Column widths are loaded from config vars
        Files.Columns(0).Width = conf_iColumn0Width
        ' Each column gets its width first and then its display index. Because the indexes may
        ' come from the file, the column order the user saved is restored.
        Files.Columns(0).DisplayIndex = conf_iColumn0DI
        Files.Columns(1).Width = conf_iColumn1Width
        Files.Columns(1).DisplayIndex = conf_iColumn1DI
        Files.Columns(2).Width = conf_iColumn2Width
        Files.Columns(2).DisplayIndex = conf_iColumn2DI
        Files.Columns(3).Width = conf_iColumn3Width
        Files.Columns(3).DisplayIndex = conf_iColumn3DI
        Files.Columns(4).Width = conf_iColumn4Width
        Files.Columns(4).DisplayIndex = conf_iColumn4DI
        Files.Columns(5).Width = conf_iColumn5Width
        Files.Columns(5).DisplayIndex = conf_iColumn5DI
        Files.Columns(6).Width = conf_iColumn6Width
        Files.Columns(6).DisplayIndex = conf_iColumn6DI

        'Graphics object is created (for drawing balance with pixels)
        Try
            ' BalanceGraphics draws on the pbBalance picture box through its window handle. It is
            ' created inside this Try, so a failure here is reported with the same message as a
            ' missing image.
            BalanceGraphics = Graphics.FromHwnd(Me.pbBalance.Handle)

            ' The images are loaded one at a time. The first file that fails to load ends the
            ' block, and later fields in the list are not assigned by this handler.
            ImgPaused = Image.FromFile(Application.StartupPath & "/Graphics/pause.png")
            ImgPlaying = Image.FromFile(Application.StartupPath & "/Graphics/play.png")

            tssbDeleteGroup.Image = Image.FromFile(Application.StartupPath & "/Graphics/del_group.png")
            imgTssbLyrics_active = Image.FromFile(Application.StartupPath & "/Graphics/L_active.png")
            imgTssbLyrics_inactive = Image.FromFile(Application.StartupPath & "/Graphics/L_inactive.png")
            imgGroupNames = Image.FromFile(Application.StartupPath & "/Graphics/G.png")
            imgArrowUp = Image.FromFile(Application.StartupPath & "/Graphics/arrow_up.png")
            imgArrowUpHighlight = Image.FromFile(Application.StartupPath & "/Graphics/arrow_up_highlight.png")
            imgArrowUpPressed = Image.FromFile(Application.StartupPath & "/Graphics/arrow_up_pressed.png")
            imgArrowDown = Image.FromFile(Application.StartupPath & "/Graphics/arrow_down.png")
            imgArrowDownHighlight = Image.FromFile(Application.StartupPath & "/Graphics/arrow_down_highlight.png")
            imgArrowDownPressed = Image.FromFile(Application.StartupPath & "/Graphics/arrow_down_pressed.png")
            imgRandom_active = Image.FromFile(Application.StartupPath & "/Graphics/random_active.png")
            imgRandom_inactive = Image.FromFile(Application.StartupPath & "/Graphics/random_inactive.png")
            imgRepeat_all = Image.FromFile(Application.StartupPath & "/Graphics/repeat_all.png")
            imgRepeat_inactive = Image.FromFile(Application.StartupPath & "/Graphics/repeat_inactive.png")
            imgRepeat_track = Image.FromFile(Application.StartupPath & "/Graphics/repeat_track.png")
            imgWinampPlay = Image.FromFile(Application.StartupPath & "/Graphics/winamp_play.png")
            imgWinampPlayHighlight = Image.FromFile(Application.StartupPath & "/Graphics/winamp_play_highlight.png")
            imgWinampPlayPressed = Image.FromFile(Application.StartupPath & "/Graphics/winamp_play_pressed.png")
            imgWinampPause = Image.FromFile(Application.StartupPath & "/Graphics/winamp_pause.png")
            imgWinampPauseHighlight = Image.FromFile(Application.StartupPath & "/Graphics/winamp_pause_highlight.png")
            imgWinampPausePressed = Image.FromFile(Application.StartupPath & "/Graphics/winamp_pause_pressed.png")
            imgWinampStop = Image.FromFile(Application.StartupPath & "/Graphics/winamp_stop.png")
            imgWinampStopHighlight = Image.FromFile(Application.StartupPath & "/Graphics/winamp_stop_highlight.png")
            imgWinampStopPressed = Image.FromFile(Application.StartupPath & "/Graphics/winamp_stop_pressed.png")
            imgWinampFR = Image.FromFile(Application.StartupPath & "/Graphics/winamp_fr.png")
            imgWinampFRHighlight = Image.FromFile(Application.StartupPath & "/Graphics/winamp_fr_highlight.png")
            imgWinampFRPressed = Image.FromFile(Application.StartupPath & "/Graphics/winamp_fr_pressed.png")
            imgWinampFF = Image.FromFile(Application.StartupPath & "/Graphics/winamp_ff.png")
            imgWinampFFHighlight = Image.FromFile(Application.StartupPath & "/Graphics/winamp_ff_highlight.png")
            imgWinampFFPressed = Image.FromFile(Application.StartupPath & "/Graphics/winamp_ff_pressed.png")
            imgOpen = Image.FromFile(Application.StartupPath & "/Graphics/open.png")
            imgOpenHighlight = Image.FromFile(Application.StartupPath & "/Graphics/open_highlight.png")
            imgOpenPressed = Image.FromFile(Application.StartupPath & "/Graphics/open_pressed.png")
            imgArrowMore = Image.FromFile(Application.StartupPath & "/Graphics/arrow_more.png")
            imgArrowMoreHighlight = Image.FromFile(Application.StartupPath & "/Graphics/arrow_more_highlight.png")
            imgArrowMorePressed = Image.FromFile(Application.StartupPath & "/Graphics/arrow_more_pressed.png")
            imgSelectAll = Image.FromFile(Application.StartupPath & "/Graphics/select_all.png")
            imgSelectAllHighlight = Image.FromFile(Application.StartupPath & "/Graphics/select_all_highlight.png")
            imgSelectAllPressed = Image.FromFile(Application.StartupPath & "/Graphics/select_all_pressed.png")
            imgSelectNone = Image.FromFile(Application.StartupPath & "/Graphics/select_none.png")
            imgSelectNoneHighlight = Image.FromFile(Application.StartupPath & "/Graphics/select_none_highlight.png")
            imgSelectNonePressed = Image.FromFile(Application.StartupPath & "/Graphics/select_none_pressed.png")
            imgSelectInvert = Image.FromFile(Application.StartupPath & "/Graphics/select_invert.png")
            imgSelectInvertHighlight = Image.FromFile(Application.StartupPath & "/Graphics/select_invert_highlight.png")
            imgSelectInvertPressed = Image.FromFile(Application.StartupPath & "/Graphics/select_invert_pressed.png")
            imgNewGroup = Image.FromFile(Application.StartupPath & "/Graphics/group_new.png")
            imgNewGroupHighlight = Image.FromFile(Application.StartupPath & "/Graphics/group_new_highlight.png")
            imgNewGroupPressed = Image.FromFile(Application.StartupPath & "/Graphics/group_new_pressed.png")
            imgChangeGroup = Image.FromFile(Application.StartupPath & "/Graphics/group_change.png")
            imgChangeGroupHighlight = Image.FromFile(Application.StartupPath & "/Graphics/group_change_highlight.png")
            imgChangeGroupPressed = Image.FromFile(Application.StartupPath & "/Graphics/group_change_pressed.png")
            imgColors = Image.FromFile(Application.StartupPath & "/Graphics/colors.png")
            imgColorsHighlight = Image.FromFile(Application.StartupPath & "/Graphics/colors_highlight.png")
            imgColorsPressed = Image.FromFile(Application.StartupPath & "/Graphics/colors_pressed.png")
            imgID3 = Image.FromFile(Application.StartupPath & "/Graphics/id3.png")
            imgID3Highlight = Image.FromFile(Application.StartupPath & "/Graphics/id3_highlight.png")
            imgID3Pressed = Image.FromFile(Application.StartupPath & "/Graphics/id3_pressed.png")
            imgRightPanelBack = Image.FromFile(Application.StartupPath & "/Graphics/right_panel_back.jpg")
            imgRightPanelIcon = Image.FromFile(Application.StartupPath & "/Graphics/icon_tracks.png")
            imgArrowTreeview = Image.FromFile(Application.StartupPath & "/Graphics/arrow_treeview.png")
            imgArrowRed = Image.FromFile(Application.StartupPath & "/Graphics/arrow_red.png")
            img5Stars = Image.FromFile(Application.StartupPath & "/Graphics/img5Stars.png")
            img4Stars = Image.FromFile(Application.StartupPath & "/Graphics/img4Stars.png")
            img3Stars = Image.FromFile(Application.StartupPath & "/Graphics/img3Stars.png")
            img2Stars = Image.FromFile(Application.StartupPath & "/Graphics/img2Stars.png")
            img1Star = Image.FromFile(Application.StartupPath & "/Graphics/img1Star.png")
            img0Stars = Image.FromFile(Application.StartupPath & "/Graphics/StarInactive.png")
            imgDelete = Image.FromFile(Application.StartupPath & "/Graphics/delete.png")
            imgDeleteHighlight = Image.FromFile(Application.StartupPath & "/Graphics/delete_highlight.png")
            imgDeletePressed = Image.FromFile(Application.StartupPath & "/Graphics/delete_pressed.png")
            imgZoom = Image.FromFile(Application.StartupPath & "/Graphics/zoom.png")
            imgDeleteIcon = Image.FromFile(Application.StartupPath & "/Graphics/delete_icon.png")
            imgCheck = Image.FromFile(Application.StartupPath & "/Graphics/check.png")
            imgUncheck = Image.FromFile(Application.StartupPath & "/Graphics/uncheck.png")
            imgBalanceTrack = Image.FromFile(Application.StartupPath & "/Graphics/balance_track.png")
            imgFoldersIcon = Image.FromFile(Application.StartupPath & "/Graphics/FoldersIcon.png")
            imgGroupsIcon = Image.FromFile(Application.StartupPath & "/Graphics/TagsIcon.png")
            imgTrayPlay = Image.FromFile(Application.StartupPath & "/Graphics/tray_play.png")
            imgTrayPause = Image.FromFile(Application.StartupPath & "/Graphics/tray_pause.png")
            imgInfo = Image.FromFile(Application.StartupPath & "/Graphics/info.png")
            imgNewList = Image.FromFile(Application.StartupPath & "/Graphics/new_list.png")
            imgArrowBlue = Image.FromFile(Application.StartupPath & "/Graphics/arrow_blue.png")
            imgTrayCurr = Image.FromFile(Application.StartupPath & "/Graphics/tray_curr.png")
            imgTrayVolume = Image.FromFile(Application.StartupPath & "/Graphics/tray_volume.png")
            imgTrayVolumeUp = Image.FromFile(Application.StartupPath & "/Graphics/tray_volume_up.png")
            imgTrayVolumeDown = Image.FromFile(Application.StartupPath & "/Graphics/tray_volume_down.png")
            imgTrayBalanceLeft = Image.FromFile(Application.StartupPath & "/Graphics/tray_balance_left.png")
            imgTrayBalanceRight = Image.FromFile(Application.StartupPath & "/Graphics/tray_balance_right.png")
            imgTrayBalanceCenter = Image.FromFile(Application.StartupPath & "/Graphics/tray_balance_center.png")
            imgTrayExplorer = Image.FromFile(Application.StartupPath & "/Graphics/tray_explorer.png")
            imgTrayStar = Image.FromFile(Application.StartupPath & "/Graphics/tray_star.png")
            imgStartEnq = Image.FromFile(Application.StartupPath & "/Graphics/tray_start_enq.png")
            imgStopEnq = Image.FromFile(Application.StartupPath & "/Graphics/tray_stop_enq.png")
            imgExitIcon = Image.FromFile(Application.StartupPath & "/Graphics/exit_icon.png")
            imgSortIcon = Image.FromFile(Application.StartupPath & "/Graphics/sort_icon.png")
            imgSortAscending = Image.FromFile(Application.StartupPath & "/Graphics/sort_icon_ascending.png")
            imgSortDescending = Image.FromFile(Application.StartupPath & "/Graphics/sort_icon_descending.png")
            imgCenterWindow = Image.FromFile(Application.StartupPath & "/Graphics/center_window.png")
            imgResetSize = Image.FromFile(Application.StartupPath & "/Graphics/reset_size.png")
            imgLockIcon = Image.FromFile(Application.StartupPath & "/Graphics/lock_icon.png")
            imgID3Icon = Image.FromFile(Application.StartupPath & "/Graphics/id3_icon.png")
            imgHelpIcon = Image.FromFile(Application.StartupPath & "/Graphics/help_icon.png")
            imgLyricsIcon = Image.FromFile(Application.StartupPath & "/Graphics/tray_lyrics.png")
            imgPathsIcon = Image.FromFile(Application.StartupPath & "/Graphics/tray_paths.png")
            imgFolderIcon = Image.FromFile(Application.StartupPath & "/Graphics/folder_icon.png")
            imgSaveIcon = Image.FromFile(Application.StartupPath & "/Graphics/save_icon.png")
            imgSaveAsIcon = Image.FromFile(Application.StartupPath & "/Graphics/save_as_icon.png")
            imgUpdateIcon = Image.FromFile(Application.StartupPath & "/Graphics/update_icon.png")
            imgClearList = Image.FromFile(Application.StartupPath & "/Graphics/clear_list.png")
            imgImportFilesIcon = Image.FromFile(Application.StartupPath & "/Graphics/import_files_icon.png")
            imgImportFolderIcon = Image.FromFile(Application.StartupPath & "/Graphics/import_folder_icon.png")
            imgTick = Image.FromFile(Application.StartupPath & "/Graphics/tick.png")
            imgTrayRandomActive = Image.FromFile(Application.StartupPath & "/Graphics/tray_random_active.png")
            imgTrayRandomInactive = Image.FromFile(Application.StartupPath & "/Graphics/tray_random_inactive.png")
            imgACCOff = Image.FromFile(Application.StartupPath & "/Graphics/acc_off.png")
            imgACCOffHighlight = Image.FromFile(Application.StartupPath & "/Graphics/acc_off_highlight.png")
            imgACCOffPressed = Image.FromFile(Application.StartupPath & "/Graphics/acc_off_pressed.png")
            imgACCOn = Image.FromFile(Application.StartupPath & "/Graphics/acc_on.png")
            imgACCOnHighlight = Image.FromFile(Application.StartupPath & "/Graphics/acc_on_highlight.png")
            imgACCOnPressed = Image.FromFile(Application.StartupPath & "/Graphics/acc_on_pressed.png")
            imgPositionLong = Image.FromFile(Application.StartupPath & "/Graphics/position_back_long.png")
            imgNextTrack = Image.FromFile(Application.StartupPath & "/Graphics/next_track.png")
            imgNextTrackHighlight = Image.FromFile(Application.StartupPath & "/Graphics/next_track_highlight.png")
            imgNextTrackPressed = Image.FromFile(Application.StartupPath & "/Graphics/next_track_pressed.png")
            imgAuto = Image.FromFile(Application.StartupPath & "/Graphics/auto.png")
            imgAutoHighlight = Image.FromFile(Application.StartupPath & "/Graphics/auto_highlight.png")
            imgAutoPressed = Image.FromFile(Application.StartupPath & "/Graphics/auto_pressed.png")
            imgMan = Image.FromFile(Application.StartupPath & "/Graphics/man.png")
            imgManHighlight = Image.FromFile(Application.StartupPath & "/Graphics/man_highlight.png")
            imgManPressed = Image.FromFile(Application.StartupPath & "/Graphics/man_pressed.png")
            imgAutoOn = Image.FromFile(Application.StartupPath & "/Graphics/auto_on.png")
            imgAutoOnHighlight = Image.FromFile(Application.StartupPath & "/Graphics/auto_on_highlight.png")
            imgAutoOnPressed = Image.FromFile(Application.StartupPath & "/Graphics/auto_on_pressed.png")
            imgManOn = Image.FromFile(Application.StartupPath & "/Graphics/man_on.png")
            imgManOnHighlight = Image.FromFile(Application.StartupPath & "/Graphics/man_on_highlight.png")
            imgManOnPressed = Image.FromFile(Application.StartupPath & "/Graphics/man_on_pressed.png")
            imgAlbumsStatusBar = Image.FromFile(Application.StartupPath & "/Graphics/albums_status_bar.png")

            ' Background images for the Winamp panel and the bottom panel are stretched to fill
            ' the panel.
            WinampPanel.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/winamp_control_back.png")
            WinampPanel.BackgroundImageLayout = ImageLayout.Stretch

            pbBalance.Image = Image.FromFile(Application.StartupPath & "/Graphics/balance_back.png")

            pnlBottomPanel.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/bottom_panel_back.png")
            pnlBottomPanel.BackgroundImageLayout = ImageLayout.Stretch

            ' Each tab picture box is given its own image directly, without keeping it in a field.
            pbFilesTab.Image = Image.FromFile(Application.StartupPath & "/Graphics/files.png")
            pbSelectTab.Image = Image.FromFile(Application.StartupPath & "/Graphics/select_img.png")
            pbGroupsTab.Image = Image.FromFile(Application.StartupPath & "/Graphics/groups_img.png")
            pbColorsTab.Image = Image.FromFile(Application.StartupPath & "/Graphics/colors_img.png")
            pbEditTab.Image = Image.FromFile(Application.StartupPath & "/Graphics/edit_img.png")

        Catch ex As Exception
            ' One generic message covers any failure in the block above. Loading then continues
            ' with whatever images were assigned before the failure.
            MessageBox.Show("One or more files are missing. Please reinstall DPC!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Initializing Images
        tssbLyrics.Image = imgTssbLyrics_inactive
        ' Controls get their initial images from the fields loaded above. Lyrics, random and
        ' repeat start with their inactive images. SetRandom* and SetRepeat* later update random
        ' and repeat to match the configuration.
        tssbGroupsNames.Image = imgGroupNames
        pbEnqueuingPaused.Image = ImgPlaying
        pbMoveUp.Image = imgArrowUp
        pbMoveDown.Image = imgArrowDown
        btnRandom.Image = imgRandom_inactive
        btnRepeat.Image = imgRepeat_inactive

        ' The Winamp control buttons start with their normal images. The highlight and pressed
        ' variants loaded above are kept in fields for other handlers.
        pbPlay.Image = imgWinampPlay
        pbPause.Image = imgWinampPause
        pbStop.Image = imgWinampStop
        pbFR.Image = imgWinampFR
        pbFF.Image = imgWinampFF
        pbOpenFile.Image = imgOpen
        pbOpenWith.Image = imgArrowMore
        pbDeleteAllBut.Image = imgArrowMore
        pbSelectAll.Image = imgSelectAll
        pbSelectNone.Image = imgSelectNone
        pbSelectInvert.Image = imgSelectInvert
        pbSelectMore.Image = imgArrowMore
        pbGroupNew.Image = imgNewGroup
        pbGroupChange.Image = imgChangeGroup
        pbColors.Image = imgColors
        pbID3.Image = imgID3

        pnlRightPanel.BackgroundImage = imgRightPanelBack
        pnlRightPanel.BackgroundImageLayout = ImageLayout.None
        pbRightPanelIcon.Image = imgRightPanelIcon
        pbRightPanelOptions.Image = imgArrowMore

        ' Each rating menu item uses the star image for its level, from 0 to 5 stars.
        tsmi0Stars.Image = img0Stars
        tsmi1Star.Image = img1Star
        tsmi2Stars.Image = img2Stars
        tsmi3Stars.Image = img3Stars
        tsmi4Stars.Image = img4Stars
        tsmi5Stars.Image = img5Stars

        pbDelete.Image = imgDelete
        pbSearchIcon.Image = imgZoom
        pbSearchIcon.BringToFront() ' it lies inside the search box, which under Mono would otherwise take its clicks

        ' Every check-all restriction item gets the same check image, and every uncheck-all item
        ' gets the same uncheck image.
        tsmiPlstRestrCheckAlbums.Image = imgCheck
        tsmiPlstRestrCheckArtists.Image = imgCheck
        tsmiPlstRestrCheckColors.Image = imgCheck
        tsmiPlstRestrCheckGenres.Image = imgCheck
        tsmiPlstRestrCheckGroups.Image = imgCheck
        tsmiPlstRestrCheckRatings.Image = imgCheck
        tsmiPlstRestrCheckSelected.Image = imgCheck
        tsmiPlstRestrCheckYears.Image = imgCheck
        tsmiPlstRestrCheckFolders.Image = imgCheck

        tsmiPlstRestrUncheckAlbums.Image = imgUncheck
        tsmiPlstRestrUncheckArtists.Image = imgUncheck
        tsmiPlstRestrUncheckColors.Image = imgUncheck
        tsmiPlstRestrUncheckGenres.Image = imgUncheck
        tsmiPlstRestrUncheckGroups.Image = imgUncheck
        tsmiPlstRestrUncheckRatings.Image = imgUncheck
        tsmiPlstRestrUncheckSelected.Image = imgUncheck
        tsmiPlstRestrUncheckYears.Image = imgUncheck
        tsmiPlstRestrUncheckFolders.Image = imgUncheck

        tsmiSelectWhere.Image = imgArrowTreeview
        tsmiSelectButWhere.Image = imgArrowTreeview
        tsmiDeleteMenuDelete.Image = imgArrowRed
        tsmiDeleteMenuDeleteButSel.Image = imgArrowRed
        tsmiDeleteMenuDeleteButWhere.Image = imgArrowRed
        tsmiDeleteMenuDeletePerm.Image = imgDeleteIcon
        tsmiDeleteMenuDeleteWhere.Image = imgArrowRed
        tsmiDeletePermanently.Image = imgDeleteIcon
        tsmiRating.Image = img1Star
        tsmiShowFolder.Image = imgFoldersIcon
        tsmiChangeGroup.Image = imgGroupsIcon
        tsmiDelete.Image = imgArrowRed
        tsmiDeleteBut.Image = imgArrowRed
        tsmiOpen.Image = imgArrowTreeview
        tsmiPlayWithWinamp.Image = imgArrowTreeview
        tsmiPlayWith.Image = imgArrowTreeview
        tsmiShowFolder.Image = imgArrowTreeview
        tsmiAbout.Image = imgInfo
        ' ImageScaling.None draws the image at its own size rather than resizing it to the menu's
        ' image size. The same setting is repeated for most menu items below.
        tsmiAbout.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayAboutDPC.Image = imgInfo
        tsmiTrayAboutDPC.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayNextTrack.Image = imgArrowBlue
        tsmiTrayNextTrack.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayShowCurrTrack.Image = imgTrayCurr
        tsmiTrayShowCurrTrack.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating.Image = imgTrayStar
        tsmiTrayRating.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating0.Image = img0Stars
        tsmiTrayRating0.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating1.Image = img1Star
        tsmiTrayRating1.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating2.Image = img2Stars
        tsmiTrayRating2.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating3.Image = img3Stars
        tsmiTrayRating3.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating4.Image = img4Stars
        tsmiTrayRating4.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRating5.Image = img5Stars
        tsmiTrayRating5.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayWinampOther.Image = imgTrayVolume
        tsmiTrayWinampOther.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayVolumeUp.Image = imgTrayVolumeUp
        tsmiTrayVolumeUp.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayVolumeDown.Image = imgTrayVolumeDown
        tsmiTrayVolumeDown.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayBalanceLeft.Image = imgTrayBalanceLeft
        tsmiTrayBalanceLeft.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayBalanceRight.Image = imgTrayBalanceRight
        tsmiTrayBalanceRight.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayShowCurrInExplorer.Image = imgTrayExplorer
        tsmiTrayShowCurrInExplorer.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayStartEnq.Image = imgStartEnq
        tsmiTrayStartEnq.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayStopEnq.Image = imgStopEnq
        tsmiTrayStopEnq.ImageScaling = ToolStripItemImageScaling.None
        tsmiStartEnqueuing.Image = imgStartEnq
        tsmiStartEnqueuing.ImageScaling = ToolStripItemImageScaling.None
        tsmiStopEnqueuing.Image = imgStopEnq
        tsmiStopEnqueuing.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayExit.Image = imgExitIcon
        tsmiTrayExit.ImageScaling = ToolStripItemImageScaling.None
        tsmiExitMenu.Image = imgExitIcon
        tsmiExitMenu.ImageScaling = ToolStripItemImageScaling.None
        tsmiSortTracks.Image = imgSortIcon
        tsmiSortTracks.ImageScaling = ToolStripItemImageScaling.None
        tsmiAscending.Image = imgSortAscending
        tsmiAscending.ImageScaling = ToolStripItemImageScaling.None
        tsmiDescending.Image = imgSortDescending
        tsmiDescending.ImageScaling = ToolStripItemImageScaling.None
        tsmiCenterForm.Image = imgCenterWindow
        tsmiCenterForm.ImageScaling = ToolStripItemImageScaling.None
        tsmiResetFormSize.Image = imgResetSize
        tsmiResetFormSize.ImageScaling = ToolStripItemImageScaling.None
        tsmiLock.Image = imgLockIcon
        tsmiLock.ImageScaling = ToolStripItemImageScaling.None
        tsmiLockPos.Image = imgCenterWindow
        tsmiLockPos.ImageScaling = ToolStripItemImageScaling.None
        tsmiLockSize.Image = imgResetSize
        tsmiLockSize.ImageScaling = ToolStripItemImageScaling.None
        tsmiMainMenuDeleteAllButSelected.Image = imgArrowRed
        tsmiMainMenuDeleteAllButSelected.ImageScaling = ToolStripItemImageScaling.None
        tsmiMainMenuDeleteSelected.Image = imgArrowRed
        tsmiMainMenuDeleteSelected.ImageScaling = ToolStripItemImageScaling.None
        tsmiMainMenuSelectAll.Image = imgArrowTreeview
        tsmiMainMenuSelectAll.ImageScaling = ToolStripItemImageScaling.None
        tsmiMainMenuEditTags.Image = imgID3Icon
        tsmiMainMenuEditTags.ImageScaling = ToolStripItemImageScaling.None
        tsmiRunQuickTutorial.Image = imgHelpIcon
        tsmiRunQuickTutorial.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayQuickTut.Image = imgHelpIcon
        tsmiTrayQuickTut.ImageScaling = ToolStripItemImageScaling.None
        tsmiMainMenuSelectCurr.Image = imgTrayCurr
        tsmiMainMenuSelectCurr.ImageScaling = ToolStripItemImageScaling.None
        tsmiShowLyrics.Image = imgLyricsIcon
        tsmiShowLyrics.ImageScaling = ToolStripItemImageScaling.None
        tsmiShowPaths.Image = imgPathsIcon
        tsmiShowPaths.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayShowLyrics.Image = imgLyricsIcon
        tsmiTrayShowLyrics.ImageScaling = ToolStripItemImageScaling.None
        tsmiNewList.Image = imgNewList
        tsmiNewList.ImageScaling = ToolStripItemImageScaling.None
        tsmiOpenList.Image = imgFolderIcon
        tsmiOpenList.ImageScaling = ToolStripItemImageScaling.None
        tsmiSaveList.Image = imgSaveIcon
        tsmiSaveList.ImageScaling = ToolStripItemImageScaling.None
        tsmiSaveListAs.Image = imgSaveAsIcon
        tsmiSaveListAs.ImageScaling = ToolStripItemImageScaling.None
        tsmiClearList.Image = imgClearList
        tsmiClearList.ImageScaling = ToolStripItemImageScaling.None
        tsmiUpdateList.Image = imgUpdateIcon
        tsmiUpdateList.ImageScaling = ToolStripItemImageScaling.None
        tsmiImportFiles.Image = imgImportFilesIcon
        tsmiImportFiles.ImageScaling = ToolStripItemImageScaling.None
        tsmiImportLocation.Image = imgImportFolderIcon
        tsmiImportLocation.ImageScaling = ToolStripItemImageScaling.None
        tsmiIfYouLikeDPC.Image = imgTick
        tsmiIfYouLikeDPC.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayIfYouLikeDPC.Image = imgTick
        tsmiTrayIfYouLikeDPC.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayBalanceCenter.Image = imgTrayBalanceCenter
        tsmiTrayBalanceCenter.ImageScaling = ToolStripItemImageScaling.None
        tsmiTrayRandom.Image = imgTrayRandomActive
        tsmiTrayRandom.ImageScaling = ToolStripItemImageScaling.None

        ' These two items keep the default image scaling.
        tsmiApplyInterval.Image = imgArrowBlue
        tsmiApplyJumpLen.Image = imgArrowBlue

        pbPosition.Image = imgPositionLong
        pbNextTrack.Image = imgNextTrack
        pbAuto.Image = imgAuto
        pbMan.Image = imgMan
        tssbAlbums.Image = imgAlbumsStatusBar

        ' The acceleration button image follows the loaded conf_ACC_ON value.
        If conf_ACC_ON Then
            pbACC.Image = imgACCOn
        Else
            pbACC.Image = imgACCOff
        End If


        'Load conf vars into sorter objects and sort List Views accordingly
        lvwFilesSorter.SortColumn = conf_iFilesColumnSort
        ' SortColumn and Order are set before the sorter is attached. WinForms sorts a list view
        ' when ListViewItemSorter is assigned, so the first sort already uses the loaded settings.
        lvwFilesSorter.Order = conf_oFilesSortOrder
        Files.ListViewItemSorter = lvwFilesSorter

        lvwLvAlbumsSorter.SortColumn = conf_iLvAlbumsColumnSort
        lvwLvAlbumsSorter.Order = conf_oLvAlbumsSortOrder
        lvAlbums.ListViewItemSorter = lvwLvAlbumsSorter

        ' The last playlist is reopened only if its file still exists. Otherwise the path is
        ' cleared, so the configuration saved at the end of this method no longer points at the
        ' missing file.
        If conf_sLastOpenedPlst <> "" Then
            If File.Exists(conf_sLastOpenedPlst) Then
                OpenList(conf_sLastOpenedPlst)
            Else
                conf_sLastOpenedPlst = ""
            End If
        End If

        ' The random mode is applied through its setter so that the related controls match the
        ' loaded value.
        If conf_RandomEnq Then
            SetRandomOn()
        Else
            SetRandomOff()
        End If

        ' A stored repeat value outside the three enum members matches no Case, so none of the
        ' three setters runs.
        Select Case conf_RepeatEnq
            Case RepeatEnqEnum.all
                SetRepeatAll()
            Case RepeatEnqEnum.no
                SetRepeatNo()
            Case RepeatEnqEnum.track
                SetRepeatTrack()
        End Select

        'Hide WelcomeBox
        If WelcomeBox.Visible Then
            ' The welcome box is visible only if it was shown above. Closing it here comes after
            ' the list and the modes have been loaded, so the user sees the finished form.
            WelcomeBox.Close()
            WelcomeBox.Dispose()
        End If
        ' This reverses the Hide done for the welcome box. Without the welcome box the form was
        ' never hidden, and the call is skipped.
        If Not Me.Visible Then Me.Show()

        ' A new ToolTip instance gives the acceleration button its help text.
        pbAccToolTip = New ToolTip
        pbAccToolTip.SetToolTip(pbACC, "Fast Rewind / Fast Forward acceleration.")

        'In Windows versions older than Vista special color is used 
        If Environment.OSVersion.Version.Major < 6 Then
            ' Version major numbers below 6 are the releases before Vista, such as XP at 5.x. On
            ' those, the form, the main menu and the status strip use the VistaBack colour.
            Me.BackColor = VistaBack
            MainMenuStrip1.BackColor = VistaBack
            StatusStrip.BackColor = VistaBack
        End If

        ' Selecting the "nodeAllFiles" node and then calling ShowFiles starts the file view on
        ' that node.
        TreeView1.SelectedNode = TreeView1.Nodes("nodeAllFiles")

        ShowFiles()

        ' The window state is set after the form is shown, so a minimized start still creates the
        ' window first and then minimizes it.
        If conf_bStartMinimized Then
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        TurnOnTimers()

        'PathsForm is shown if necessary.
        PathsForm.Visible = conf_bShowPaths
        ' The paths window's visibility and its menu check both come from conf_bShowPaths.
        tsmiShowPaths.Checked = conf_bShowPaths

        'Playlist window is shown and placed according to configuration
        PlaylistForm.Visible = conf_bShowPlstWnd
        ' The playlist window's bounds and column widths come from the loaded or default values.
        ' These include the centred position computed earlier when main.cfg did not supply them.
        PlaylistForm.Left = conf_iPlstWndPosX
        PlaylistForm.Top = conf_iPlstWndPosY
        PlaylistForm.Width = conf_iPlstWndWidth
        PlaylistForm.Height = conf_iPlstWndHeight
        ' The four lvPlst columns are set by index 0 to 3 and match the four stored widths.
        PlaylistForm.lvPlst.Columns(0).Width = conf_iPlstWndCol0Width
        PlaylistForm.lvPlst.Columns(1).Width = conf_iPlstWndCol1Width
        PlaylistForm.lvPlst.Columns(2).Width = conf_iPlstWndCol2Width
        PlaylistForm.lvPlst.Columns(3).Width = conf_iPlstWndCol3Width

        'Configuration is saved to main.cfg file
        SaveConfig()
        ' Runs after SaveConfig, which is called on the line above, so main.cfg is rewritten
        ' before the colour controls and file system watchers are updated.
        UpdateColorsControls()

        UpdateFSWatchers()

        lblPlstSelectionBy.Focus()
    End Sub

End Class
