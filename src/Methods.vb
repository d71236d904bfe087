' Holds the application's shared state and the routines that act on it: the media library in
' FilesList, the enqueuing restriction lists, the configuration variables and the Win32
' declarations the forms use. UpdateFilesContent maps the selected tree node to one view builder.
' That builder clears the Files list view, creates its groups and passes FilesList indexes to
' AddItem, which applies the search filter and formats the row. File system watchers only queue
' paths, while AppendFileToList, DeleteFileFromList and ChangePathInList change FilesList and the
' Files view together. SaveConfig writes the settings one per line, so their order is the file
' format.
Imports System.Runtime.InteropServices

''' <summary>
''' Module members are single shared instances: every form and routine that names FilesList, a
''' PlstBy list or a conf_ variable reads and writes the same object, so a change made from one form
''' is seen by all others.
''' </summary>
Friend Module Methods
    ''' <summary>
    ''' The file names are joined to ConfigDir by plain concatenation (ConfigDir &amp;
    ''' MainConfigFile), so ConfigDir has to end with a directory separator for the paths to land
    ''' inside that folder.
    ''' </summary>
    Public Const MainConfigFile As String = "main.cfg"
    Public Const ApplicationsFile As String = "applications.cfg"
    Public Const LyricsFile As String = "lyrics.cfg"
    Public Const PlaylistBackupFile As String = "plst.m3u"
    Public Const sProgIconPath As String = "icon0.ico"
    Public Const DI_NORMAL As Integer = 3

    ''' <summary>
    ''' enqueuingNone and enqueuingAll are the texts UpdateRtbPlstByColors and UpdateRtbPlstByGroups
    ''' show when no value, or every value, of a restriction is enabled.
    ''' </summary>
    Public Const enqueuingAll As String = "ENQUEUING ALL"
    Public Const enqueuingNone As String = "ENQUEUING NONE"
    Public Const enqueuingActive As String = "Enqueuing Active"
    Public Const enqueuingInactive As String = "Enqueuing Inactive"
    ''' <summary>
    ''' Default GroupName of AppendFileToList; the group is created on first use like any other
    ''' group.
    ''' </summary>
    Public Const ImportedFilesDefaultGrp As String = "[Imported]"

    Public ReadOnly LighterCol As Color = Color.FromArgb(52, 57, 75)
    Public ReadOnly DarkerCol As Color = Color.FromArgb(37, 43, 64)
    Public ReadOnly TextCol As Color = Color.FromArgb(237, 238, 243)
    Public ReadOnly VistaBack As Color = Color.FromArgb(240, 240, 240)

    ''' <summary>
    ''' Default widths for the seven Files columns 0 to 6. AddItem fills exactly seven columns (ID,
    ''' name, album, genre, stars, extension, times played), and SaveConfig stores the live width
    ''' and display position of each.
    ''' </summary>
    Public Const DefColumn0Width As Integer = 77
    Public Const DefColumn1Width As Integer = 171
    Public Const DefColumn2Width As Integer = 121
    Public Const DefColumn3Width As Integer = 83
    Public Const DefColumn4Width As Integer = 57
    Public Const DefColumn5Width As Integer = 49
    Public Const DefColumn6Width As Integer = 29

    ''' <summary>
    ''' One library entry. Being a Structure, FilesList(i) returns a copy, so a field cannot be
    ''' assigned through the list directly: a change is made on a local copy and stored back with
    ''' FilesList(i) = copy, as DefaultColorClicked and ChangePathInList do.
    ''' </summary>
    Public Structure FilesStruct
        ''' <summary>
        ''' ID is the stable key: it is shown zero-padded in column 0 (FormatID) and is how a row is
        ''' traced back to its entry, since FilesList positions shift when an entry is removed.
        ''' </summary>
        Dim ID As Integer
        Dim Title As String
        Dim Artist As String
        Dim Album As String
        Dim Genre As String
        ''' <summary>
        ''' 0 means unrated; the views and restrictions handle 0 to 5, and GetStarsFromRating turns
        ''' 3 into "***".
        ''' </summary>
        Dim Rating As Byte
        Dim PlayedTimes As Integer
        Dim Path As String
        Dim GroupName As String
        ''' <summary>
        ''' ForeColor counts only while ColorActive is True; AddItem and UpdateFilesColors treat an
        ''' entry with ColorActive False as default-colored whatever ForeColor holds.
        ''' </summary>
        Dim ForeColor As Color
        Dim ColorActive As Boolean
        ''' <summary>
        ''' Year is text; "" stands for an unknown year and is grouped as Unknown in the views.
        ''' </summary>
        Dim Year As String
    End Structure
    ''' <summary>
    ''' Positions in this list are what AddItem, UpdateNotExistIndexes and the view builders pass
    ''' around; they hold only until the next Add or RemoveAt, whereas IDs survive both.
    ''' </summary>
    Public FilesList As New List(Of FilesStruct)

    ''' <summary>
    ''' A monitored folder; with Subfolders True, UpdateFSWatchers also watches every folder below
    ''' it, with one watcher per folder.
    ''' </summary>
    Public Structure MonitoredFoldersStruct
        Dim Path As String
        Dim Subfolders As Boolean
    End Structure
    Public MonitoredFolders As New List(Of MonitoredFoldersStruct)

    Public Structure PlayedTimesStruct
        Dim ID As Integer
        Dim PlayedTimes As Integer
    End Structure

    ''' <summary>
    ''' Old and new full path of one rename event, queued by FSWatch_FileRenamed in
    ''' FilesRenamedList.
    ''' </summary>
    Public Structure FileRenamedStruct
        Dim OldPath As String
        Dim NewPath As String
    End Structure

    Public Enum SelectionMenusActionEnum
        smaSelect = 0
        smaSelectBut = 1
        smaDelete = 2
        smaDeleteBut = 3
    End Enum

    Public ConfigDir As String = ""
    Public PathToWinamp As String = ""
    Public MyDocuments As String = ""

    Public Enum RepeatEnqEnum As Byte
        no = 0
        track = 1
        all = 2
    End Enum
    Public conf_RepeatEnq As RepeatEnqEnum = RepeatEnqEnum.no
    Public conf_RandomEnq As Boolean = False
    Public conf_ACC_ON As Boolean = True
    ''' <summary>
    ''' conf_FFFRInterval is not what SaveConfig stores in its slot: it writes
    ''' MainForm.tmrFFFR.Interval, the timer's live interval.
    ''' </summary>
    Public conf_FFFRInterval As Integer = 500
    Public conf_FFFRJumpLen As Double = 5

    ''' <summary>
    ''' The playlist window values here are not what SaveConfig writes; it stores PlaylistForm's
    ''' live Visible, Left, Top, Width, Height and lvPlst column widths in their place.
    ''' </summary>
    Public conf_bShowPlstWnd As Boolean = False
    Public conf_iPlstWndPosX As Integer
    Public conf_iPlstWndPosY As Integer
    Public conf_iPlstWndWidth As Integer
    Public conf_iPlstWndHeight As Integer
    Public conf_iPlstWndCol0Width As Integer
    Public conf_iPlstWndCol1Width As Integer
    Public conf_iPlstWndCol2Width As Integer
    Public conf_iPlstWndCol3Width As Integer

    ''' <summary>
    ''' Comparers for the Files and lvAlbums views. The builders attach lvwFilesSorter after filling
    ''' the view, SaveConfig stores SortColumn and Order of both, and UpdateFilesContent swaps
    ''' lvwFilesSorter's settings when the most-played view is entered or left.
    ''' </summary>
    Public lvwFilesSorter As New FilesSorterClass
    Public lvwLvAlbumsSorter As New LvAlbumsSorterClass
    ''' <summary>
    ''' The two enqueuing lists are parallel: entry i of EnqueuingList_Played belongs to entry i of
    ''' EnqueuingList_Name, so they are cleared together (ClearEverything), and
    ''' PrepareReadyToPlayTracks indexes Played with Name's indexes.
    ''' </summary>
    Public EnqueuingList_Name As New List(Of String) 'names of files to be enqueud
    Public EnqueuingList_Played As New List(Of Boolean) 'true if file was already played, false if is ready to be played
    ''' <summary>
    ''' Every watcher made by UpdateFSWatchers and AddSubfolderFSWatch is kept here, so the next
    ''' UpdateFSWatchers can dispose it.
    ''' </summary>
    Public FSWatchers As New List(Of IO.FileSystemWatcher)
    ''' <summary>
    ''' Each PlstBy value list has a Boolean list of the same length at the same indexes. A color's
    ''' index in PlstByColors is its number: it is shown as "#i" and is the Files group key in the
    ''' Colors views.
    ''' </summary>
    Public PlstByColors As New List(Of Color) 'list of DISTINCT colors for restrictions
    Public PlstByColorsBoolean As New List(Of Boolean) 'for restrictions
    ''' <summary>
    ''' PlstByGroups keeps group names in the order they were created; AppendFileToList adds a new
    ''' name and its True flag together, which keeps the pair aligned.
    ''' </summary>
    Public PlstByGroups As New List(Of String)
    Public PlstByGroupsBoolean As New List(Of Boolean)
    ''' <summary>
    ''' Counts as one more enabled color in UpdateRtbPlstByColors and is shown as the DEFAULT row in
    ''' the restrictions view.
    ''' </summary>
    Public DefaultColorEnqueuing As Boolean = True 'is default color enqueuing active
    ''' <summary>
    ''' Artist, album, genre, folder and year restrictions use "" for the untagged value;
    ''' UpdateLvPlstRestrictions lists that entry first and the rest sorted.
    ''' </summary>
    Public PlstByArtist As New List(Of String)
    Public PlstByArtistBoolean As New List(Of Boolean)
    Public PlstByAlbum As New List(Of String)
    Public PlstByAlbumBoolean As New List(Of Boolean)
    Public PlstByGenre As New List(Of String)
    Public PlstByGenreBoolean As New List(Of Boolean)
    Public PlstByFolder As New List(Of String)
    Public PlstByFolderBoolean As New List(Of Boolean)
    Public PlstByYear As New List(Of String)
    Public PlstByYearBoolean As New List(Of Boolean) 'true means files assigned with this value will be enqueued, false is inverted
    ''' <summary>
    ''' No value list: the index is the rating itself, 0 (unrated) to 5, so this list must already
    ''' hold six entries before ClearEverything or UpdateLvPlstRestrictions index it.
    ''' </summary>
    Public PlstByRatingBoolean As New List(Of Boolean)
    Public SelectionMenusAction As SelectionMenusActionEnum
    Public LastPlayedSongPath As String = ""
    Public CanDeleteGroup As Boolean = True
    Public CanContinueDeletingGroup As Boolean
    Public LvPlstRestrictionsUpdating As Boolean = False

    Public EnqueuingAllColors As Boolean = True 'true if no color restriction is present
    Public EnqueuingAllGroups As Boolean = True 'true if no group restriction is present
    Public ReachedEndOfList As Boolean = False


    Public Scrolling As Boolean = False 'is user dragging slider to scroll thru song? (disables enqueuing)
    Public VolumeScrolling As Boolean = False
    Public BalanceScrolling As Boolean = False
    Public TrackPos As Integer = 0 'curr track pos

    ''' <summary>
    ''' Built once when the module initializes, from the product version of the running application.
    ''' </summary>
    Public sProgNameShort As String = "DPC " & Application.ProductVersion
    Public sProgNameLong As String = "Dynamic Playlist Creator " & Application.ProductVersion

    ''' <summary>
    ''' Auto is the state in which AddItem marks rows that pass the restrictions in bold and
    ''' UpdateLvPlstRestrictions rebuilds the enqueuing lists; ClearEverything switches Auto or
    ''' Manual to inactive through MainForm.
    ''' </summary>
    Public Enum EnqState
        Auto = 0
        Manual = 1
        Off = 2
    End Enum
    Public EnqueuingEnabled As EnqState = EnqState.Off
    Public EnqueuingPaused As Boolean = False
    Public IsWinampActive As Boolean = False
    ''' <summary>
    ''' The FSWatch_ handlers append to FilesCreatedList, FilesDeletedList and FilesRenamedList;
    ''' nothing in this module removes entries from them.
    ''' </summary>
    Public FilesCreatedList As New List(Of String)
    Public FilesCreatedListBuffer As New List(Of String)
    Public FilesDeletedList As New List(Of String)
    Public FilesDeletedListBuffer As New List(Of String)
    Public FilesRenamedList As New List(Of FileRenamedStruct)
    Public FilesRenamedListBuffer As New List(Of FileRenamedStruct)
    ''' <summary>
    ''' Paths whose next delete event should not be queued: FSWatch_FileDeleted drops one event per
    ''' listed occurrence and removes that occurrence.
    ''' </summary>
    Public FilesDeletedPermInDPC As New List(Of String)

    Public PlstByColorsFormFirstShow As Boolean = True
    Public PlstByGroupFormFirstShow As Boolean = True
    Public ShowTutorialOnStartup As Boolean = False
    Public ConfigWizardShownOnStartup As Boolean = False
    Public ImgWelcomeBoxBackground As Image
    Public ToolTip1 As New ToolTip 'for rtb

    Public ImportParamsFilesList As New List(Of String)
    Public ImportParamsCheckedGroup As String 'choosen group for import
    Public ImportParamsExtensions As New List(Of String)
    ''' <summary>
    ''' Sort column and order in force before the most-played view took over; UpdateFilesContent
    ''' saves them on entering that view and restores them on leaving it. SortingMostPlayed tells
    ''' whether that view is active.
    ''' </summary>
    Public SortingBeforeMostPlayedOrder As SortOrder = SortOrder.None
    Public SortingBeforeMostPlayedColumn As Integer = 0
    Public SortingMostPlayed As Boolean = False

    Public Enum ImportSizeMode
        Any
        LessThan
        MoreThan
    End Enum
    Public ImportParamsSizeMode As ImportSizeMode
    Public ImportParamsSizeValue As Double
    Public Enum ImportSizePrefix
        KB
        MB
        GB
    End Enum
    Public ImportParamsSizePrefix As ImportSizePrefix

    ''' <summary>
    ''' Extensions are lowercase and without the dot, matched with ArrayContains against
    ''' ExtractFileExtension(...).ToLower. Repeats (aac, m4a) do no harm to the lookup. asf is in
    ''' both this list and VideoExtList, so an .asf file appears in the Audio and the Video views
    ''' and not in Other.
    ''' </summary>
    Public AudioExtList As String() = {"mp3", "flac", "wav", "wave", "wma", "aac", "m4a", "cda", "mid", "midi", "rmi", "kar", "miz", _
                                       "mp1", "mp2", "aac", "ogg", "asf", "aif", "aiff", "mpa", "ra", "sng", "m2a", "m4a"}
    Public VideoExtList As String() = {"mpg", "mpeg", "avi", "wmv", "mp4", "divx", "flv", "m2v", "mov", "3pg", "3gp2", "3gpp", "3g2", _
                                       "asx", "dat", "dvx", "flc", "m4v", "swf", "wmx", "wvx", "asf"}
    ''' <summary>
    ''' GraphicsExtList decides the Graphics view and, together with the two lists above, what falls
    ''' into the Other view.
    ''' </summary>
    Public GraphicsExtList As String() = {"gif", "jpg", "jpeg", "bmp", "wmf", "png"}
    Public GraphicsOpenableExt As String() = {"gif", "jpg", "jpeg", "bmp", "wmf", "png"}
    ''' <summary>
    ''' Passed by reference as lParam of LVM_SETBKIMAGE and marshaled field by field in declaration
    ''' order, so the fields must keep this order and these types.
    ''' </summary>
    Private Structure LVBKIMAGE
        Dim ulFlags As Integer
        Dim hbm As IntPtr
        Dim pszImage As String
        Dim cchImageMax As Integer
        Dim xOffsetPercent As Integer
        Dim yOffsetPercent As Integer
    End Structure
    ''' <summary>
    ''' Separate alias of SendMessage whose lParam is a ByRef LVBKIMAGE; Auto lets the platform
    ''' choose the character set used for pszImage.
    ''' </summary>
    Private Declare Auto Function SendMessage1 Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByRef lParam As LVBKIMAGE) As IntPtr
    ''' <summary>
    ''' Message and flags for SetListViewBackgroundImage: the image source is given as a file name
    ''' or URL string, and the image is tiled.
    ''' </summary>
    Private Const LVM_SETBKIMAGE As Integer = 4164
    Private Const LVBKIF_SOURCE_URL As Integer = 2
    Private Const LVBKIF_STYLE_TILE As Integer = 16
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, _
       ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' Takes the window handle as Integer; UpdateListViewStyles converts ListView.Handle with CInt
    ''' for it.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" _
      (ByVal hwnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Public Const LVM_FIRST As Integer = &H1000
    ''' <summary>
    ''' For this message wParam is the mask of styles to change and lParam their new values, so
    ''' passing LVS_EX_DOUBLEBUFFER for both turns on double buffering and leaves the other extended
    ''' styles as they were.
    ''' </summary>
    Public Const LVM_SETEXTENDEDLISTVIEWSTYLE As Integer = LVM_FIRST + 54
    Public Const LVS_EX_DOUBLEBUFFER As Integer = &H10000
    Public Const PBS_SMOOTHREVERSE As Integer = &H10
    Public Const PBST_NORMAL As Integer = &H1
    Public Const PBST_ERROR As Integer = &H2
    Public Const PBST_PAUSED As Integer = &H3
    Public Const PBM_SETSTATE As Integer = 1040


    ''' <summary>
    ''' A Class rather than a Structure, so ShellExecuteEx receives it by reference and can write
    ''' results such as hProcess back into it; Sequential layout keeps the field order the native
    ''' call expects. The caller sets cbSize.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Class SHELLEXECUTEINFO ' shell open functions
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As IntPtr
        Public lpVerb As String
        Public lpFile As String
        Public lpParameters As String
        Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As Integer
        Public lpIDList As Integer
        Public lpClass As String
        Public hkeyClass As Integer
        Public dwHotKey As Integer
        Public hIcon As Integer
        Public hProcess As Integer
    End Class
    ''' <summary>
    ''' Applying the "explorer" subapp name with no id list gives a control the Explorer visual
    ''' style; UpdateListViewStyles calls it only on NT 6 and later.
    ''' </summary>
    <DllImport("uxtheme", CharSet:=CharSet.Unicode)> _
    Public Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal textSubAppName As String, ByVal textSubIdList As String) As Integer
    End Function
    Public Class Win32Shell ' shell open functions
        <DllImport("shell32.dll")> _
        Public Shared Function ShellExecuteEx(<[In](), Out()> ByVal execInfo As SHELLEXECUTEINFO) As Boolean
        End Function
        ''' <summary>
        ''' Mask and show values intended for the fMask and nShow fields of SHELLEXECUTEINFO.
        ''' </summary>
        Public Const SEE_MASK_INVOKEIDLIST As Integer = 12
        Public Const SW_SHOW As Integer = 5
    End Class

    ''' <summary>
    ''' UpdateLvAlbums builds one of these per distinct album; the artist is taken from the first
    ''' file found with that album.
    ''' </summary>
    Public Structure AlbumArtist 'for lvAlbums
        Dim Artist As String
        Dim Album As String
    End Structure

#Region "Configuration"

    ''' <summary>
    ''' Each conf_ variable has a line in main.cfg written by SaveConfig. Values also held by
    ''' controls (splitters, Files columns, sorting) are read from the controls at save time rather
    ''' than from these variables.
    ''' </summary>
    Public conf_bStartWithWindows As Boolean
    Public conf_bStartMinimized As Boolean
    Public conf_bShowWelcomeBox As Boolean
    Public conf_bLockPosition As Boolean
    Public conf_bLockSize As Boolean
    Public conf_bShowTray As Boolean
    Public conf_bHideFromTaskbar As Boolean
    Public conf_iMainFormOpacity As Integer
    Public conf_iSettingsOpacity As Integer
    Public conf_iImportParamsOpacity As Integer
    Public conf_iTagsEditorOpacity As Integer
    Public conf_iGroupChoiceOpacity As Integer
    Public conf_iInstalledAppsOpacity As Integer
    Public conf_iPathsFormOpacity As Integer
    Public conf_iTextInputOpacity As Integer
    Public conf_iAboutBoxOpacity As Integer
    Public conf_bShowPaths As Boolean
    Public conf_sBackgroundImage As String = ""
    Public conf_sLastOpenedPlst As String = ""
    Public conf_sFontName As String = "Verdana"
    Public conf_iFontSize As Integer = 8
    Public conf_iFontColor As Integer = Color.Black.ToArgb
    Public conf_iLockedX As Integer
    Public conf_iLockedY As Integer
    Public conf_bToldAboutNoWinampPath As Boolean = False
    Public conf_iMainFormLeft As Integer
    Public conf_iMainFormTop As Integer
    Public conf_iMainFormWidth As Integer
    Public conf_iMainFormHeight As Integer
    Public conf_iSplitter1Pos As Integer
    Public conf_iSplitter2Pos As Integer
    Public conf_bFirstRun As Boolean
    Public conf_bShowIcons As Boolean
    Public conf_iIconsSize As Integer
    Public conf_iColumn0Width As Integer
    ''' <summary>
    ''' Each DI variable holds a column's DisplayIndex, its on-screen position, which SaveConfig
    ''' writes right after that column's width.
    ''' </summary>
    Public conf_iColumn0DI As Integer
    Public conf_iColumn1Width As Integer
    Public conf_iColumn1DI As Integer
    Public conf_iColumn2Width As Integer
    Public conf_iColumn2DI As Integer
    Public conf_iColumn3Width As Integer
    Public conf_iColumn3DI As Integer
    Public conf_iColumn4Width As Integer
    Public conf_iColumn4DI As Integer
    Public conf_iColumn5Width As Integer
    Public conf_iColumn5DI As Integer
    Public conf_iColumn6Width As Integer
    Public conf_iColumn6DI As Integer
    Public conf_bShowPopUps As Boolean = True

    Public conf_iLvAlbumsColumnSort As Integer
    Public conf_oLvAlbumsSortOrder As SortOrder
    Public conf_iFilesColumnSort As Integer
    Public conf_oFilesSortOrder As SortOrder

#End Region

#Region "Functions"

    ''' <summary>
    ''' Returns one entry per line of applications.cfg, in file order, empty lines included. A
    ''' missing file gives an empty list. On a read error a warning is shown and the list holds the
    ''' lines read before the error, since the result variable is filled as the file is read.
    ''' </summary>
    Public Function GetDefaultApps() As List(Of String)
        GetDefaultApps = New List(Of String)
        Try
            Dim line As String
            If IO.File.Exists(ConfigDir & ApplicationsFile) Then
                Dim SR As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(ConfigDir & ApplicationsFile)
                While Not SR.EndOfStream
                    line = SR.ReadLine
                    GetDefaultApps.Add(line)
                End While
                SR.Close()
                SR.Dispose()
            End If
        Catch Ex As Exception
            MessageBox.Show("Error while reading data from file: ""applications.cfg""" & vbNewLine & Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function
    ''' <summary>
    ''' Tiles the image named by BackgroundImageFileName behind the list view by sending
    ''' LVM_SETBKIMAGE. UpdateBackgroundImage passes Nothing when no image is configured;
    ''' Len(Nothing) is 0, so cchImageMax is 0 then.
    ''' </summary>
    Public Sub SetListViewBackgroundImage(ByVal lvListView As ListView, ByVal BackgroundImageFileName As String)
        'background image for listview
        Dim sStruct As New LVBKIMAGE

        sStruct.pszImage = BackgroundImageFileName
        sStruct.cchImageMax = Len(sStruct.pszImage)
        sStruct.ulFlags = LVBKIF_SOURCE_URL Or LVBKIF_STYLE_TILE
        SendMessage1(lvListView.Handle, LVM_SETBKIMAGE, IntPtr.Zero, sStruct)
    End Sub
    ''' <summary>
    ''' Overwrites main.cfg with one value per line. The line order is the only format, so a reader
    ''' has to read the values in this exact order, and a new setting has to be added at the same
    ''' position on both sides. MainForm and PlaylistForm must exist, as several values are read
    ''' from their controls.
    ''' </summary>
    Public Sub SaveConfig()
        If Not IO.File.Exists(ConfigDir & MainConfigFile) Then
            Dim FS As New IO.FileStream(ConfigDir & MainConfigFile, IO.FileMode.CreateNew, IO.FileAccess.Write)
            FS.Flush()
            FS.Close()
            FS.Dispose()
        End If
        ' The StreamWriter replaces any earlier content; Booleans are written as True or False and
        ' numbers as text.
        Dim SW As New IO.StreamWriter(ConfigDir & MainConfigFile)
        With SW
            .WriteLine(conf_bStartWithWindows)
            .WriteLine(conf_bStartMinimized)
            .WriteLine(conf_bShowWelcomeBox)
            .WriteLine(conf_bLockPosition)
            .WriteLine(conf_bLockSize)
            .WriteLine(conf_bShowTray)
            .WriteLine(conf_bHideFromTaskbar)
            .WriteLine(conf_iMainFormOpacity)
            .WriteLine(conf_iSettingsOpacity)
            .WriteLine(conf_iImportParamsOpacity)
            .WriteLine(conf_iTagsEditorOpacity)
            .WriteLine(conf_iGroupChoiceOpacity)
            .WriteLine(conf_iInstalledAppsOpacity)
            .WriteLine(conf_iPathsFormOpacity)
            .WriteLine(conf_iTextInputOpacity)
            .WriteLine(conf_iAboutBoxOpacity)
            .WriteLine(conf_bShowPaths)
            .WriteLine(conf_sBackgroundImage)
            .WriteLine(conf_sLastOpenedPlst)
            .WriteLine(conf_sFontName)
            .WriteLine(conf_iFontSize)
            .WriteLine(conf_iFontColor)
            .WriteLine(conf_iLockedX)
            .WriteLine(conf_iLockedY)
            .WriteLine(conf_bToldAboutNoWinampPath)
            .WriteLine(conf_iMainFormLeft)
            .WriteLine(conf_iMainFormTop)
            .WriteLine(conf_iMainFormWidth)
            .WriteLine(conf_iMainFormHeight)
            ' Left splitter stored as its distance from the left edge.
            .WriteLine(MainForm.SplitContainer1.SplitterDistance)
            ' Right splitter stored as the size of the right panel: Width 800 with
            ' SplitterDistance 600 writes 200, a value that stays meaningful when the container
            ' width changes.
            .WriteLine(MainForm.SplitContainer2.Width - MainForm.SplitContainer2.SplitterDistance)
            .WriteLine(conf_bFirstRun)
            .WriteLine(conf_bShowIcons)
            .WriteLine(conf_iIconsSize)
            ' Width and DisplayIndex of Files columns 0 to 6, interleaved: width of 0, position of
            ' 0, width of 1, and so on up to column 6.
            .WriteLine(MainForm.Files.Columns(0).Width)
            .WriteLine(MainForm.Files.Columns(0).DisplayIndex)
            .WriteLine(MainForm.Files.Columns(1).Width)
            .WriteLine(MainForm.Files.Columns(1).DisplayIndex)
            .WriteLine(MainForm.Files.Columns(2).Width)
            .WriteLine(MainForm.Files.Columns(2).DisplayIndex)
            .WriteLine(MainForm.Files.Columns(3).Width)
            .WriteLine(MainForm.Files.Columns(3).DisplayIndex)
            .WriteLine(MainForm.Files.Columns(4).Width)
            .WriteLine(MainForm.Files.Columns(4).DisplayIndex)
            .WriteLine(MainForm.Files.Columns(5).Width)
            .WriteLine(MainForm.Files.Columns(5).DisplayIndex)
            .WriteLine(MainForm.Files.Columns(6).Width)
            .WriteLine(MainForm.Files.Columns(6).DisplayIndex)
            .WriteLine(conf_RepeatEnq)
            .WriteLine(conf_RandomEnq)
            .WriteLine(conf_ACC_ON)
            ' Interval of the running timer, not conf_FFFRInterval.
            .WriteLine(MainForm.tmrFFFR.Interval)
            .WriteLine(conf_FFFRJumpLen)
            .WriteLine(conf_bShowPopUps)
            ' Live state of the playlist window and of its four lvPlst columns, written in place
            ' of the conf_ playlist variables.
            .WriteLine(PlaylistForm.Visible)
            .WriteLine(PlaylistForm.Left)
            .WriteLine(PlaylistForm.Top)
            .WriteLine(PlaylistForm.Width)
            .WriteLine(PlaylistForm.Height)
            .WriteLine(PlaylistForm.lvPlst.Columns(0).Width)
            .WriteLine(PlaylistForm.lvPlst.Columns(1).Width)
            .WriteLine(PlaylistForm.lvPlst.Columns(2).Width)
            .WriteLine(PlaylistForm.lvPlst.Columns(3).Width)
            ' Sort settings come last: lvAlbums column and order, then Files column and order.
            .WriteLine(lvwLvAlbumsSorter.SortColumn)
            .WriteLine(lvwLvAlbumsSorter.Order)
            .WriteLine(lvwFilesSorter.SortColumn)
            .WriteLine(lvwFilesSorter.Order)
            .Flush()
            .Close()
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Returns the icon the shell associates with the file; any exception, such as a missing file,
    ''' gives Nothing, which the caller has to expect.
    ''' </summary>
    Public Function GetIcon(ByVal sResource As String) As Icon
        Try
            Return Icon.ExtractAssociatedIcon(sResource)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' True when the status text is exactly "PLAYING" or "PAUSED"; any other text, a stopped player
    ''' for instance, gives False.
    ''' </summary>
    Public Function WinampCurrentlyPlayingOrPaused() As Boolean
        Dim WinampStat As String = WinAMP_Control.WinAMP_GetStatus
        Return (WinampStat = "PLAYING") Or (WinampStat = "PAUSED")

    End Function
    ''' <summary>
    ''' Formats a duration: 3725 gives "1:02:05", 125 gives "2:05", 7 gives "0:07". Minutes are
    ''' padded only when hours are present. Because seconds is ByRef, a negative value is set to 0
    ''' in the caller's variable too.
    ''' </summary>
    Public Function HHMMSS(ByRef seconds As Integer) As String
        If seconds < 0 Then
            seconds = 0
        End If
        Dim hours As Integer
        Dim minutes As Integer
        Dim secs As Integer
        ' Integer division (\) drops partial units: 3725 \ 3600 = 1 hour, 3725 \ 60 = 62, minus 60
        ' gives 2 minutes, and 3725 - 62 * 60 leaves 5 seconds.
        hours = seconds \ 3600
        minutes = (seconds \ 60) - (hours * 60)
        secs = seconds - ((hours * 60 + minutes) * 60)


        Dim minStr As String = Right("00" & minutes, 2)
        Dim secStr As String = Right("00" & secs, 2)

        If hours > 0 Then
            HHMMSS = hours & ":" & minStr & ":" & secStr
        ElseIf minutes > 0 Then
            HHMMSS = minutes & ":" & secStr
        Else
            HHMMSS = "0:" & secStr
        End If
    End Function
    ''' <summary>
    ''' Keeps the order of EnqueuingList_Name; EnqueuingList_Played has to be at least as long, as
    ''' it is indexed with the same i.
    ''' </summary>
    Public Function PrepareReadyToPlayTracks() As List(Of String)
        'return a list containing files that were not played yet
        PrepareReadyToPlayTracks = New List(Of String)
        For i As Integer = 0 To EnqueuingList_Name.Count - 1
            If EnqueuingList_Played(i) = False Then
                PrepareReadyToPlayTracks.Add(EnqueuingList_Name(i))
            End If
        Next
    End Function
    ''' <summary>
    ''' Counts the True entries; an empty list gives 0.
    ''' </summary>
    Public Function SumBooleansTrue(ByVal Where As List(Of Boolean)) As Integer
        'sum all booleans that are true in Where list
        SumBooleansTrue = 0
        For i As Integer = 0 To Where.Count - 1
            If Where(i) = True Then
                SumBooleansTrue += 1
            End If
        Next
    End Function
    ''' <summary>
    ''' SelectAll first so the alignment reaches every paragraph; Select(0, 0) then collapses the
    ''' selection to the start so no text stays highlighted.
    ''' </summary>
    Public Sub CenterRtbPlstByColorsAlign()
        With MainForm
            .rtbPlstByColors.SelectAll()
            .rtbPlstByColors.SelectionAlignment = HorizontalAlignment.Center
            .rtbPlstByColors.Select(0, 0)
        End With
    End Sub
    Public Sub LeftRtbPlstByColorsAlign()
        With MainForm
            .rtbPlstByColors.SelectAll()
            .rtbPlstByColors.SelectionAlignment = HorizontalAlignment.Left
            .rtbPlstByColors.Select(0, 0)
        End With
    End Sub
    ''' <summary>
    ''' Shows the color restriction as swatches: one space per enabled color, each with its own
    ''' background. DefaultColorEnqueuing counts as an extra color, so ALL needs every user color
    ''' plus the default: with 3 user colors, SelectCount 4 gives ALL. With no user colors, default
    ''' on gives ALL (1 = 0 + 1) and default off gives NONE.
    ''' </summary>
    Public Sub UpdateRtbPlstByColors()
        Dim SelectCount As Integer
        Dim i As Integer
        Dim arrayCounter As Integer
        Dim a As Integer
        With MainForm
            .rtbPlstByColors.Text = ""
            SelectCount = SumBooleansTrue(PlstByColorsBoolean)
            If DefaultColorEnqueuing Then SelectCount += 1
            If SelectCount = 0 Then
                .rtbPlstByColors.ForeColor = Color.Lime
                .rtbPlstByColors.Text = enqueuingNone
            ElseIf SelectCount = PlstByColorsBoolean.Count + 1 Then
                .rtbPlstByColors.ForeColor = Color.Lime
                .rtbPlstByColors.Text = enqueuingAll
            Else
                'Number of spaces to insert:
                For i = 1 To SumBooleansTrue(PlstByColorsBoolean)
                    .rtbPlstByColors.Text &= " "
                Next
                'Default FW color:
                If DefaultColorEnqueuing = True Then
                    'set default color at first index
                    arrayCounter = 1
                    .rtbPlstByColors.Text &= " "
                    ' The default swatch takes position 0, so user swatches start at arrayCounter
                    ' 1.
                    .rtbPlstByColors.Select(0, 1)
                    .rtbPlstByColors.SelectionBackColor = Color.FromArgb(conf_iFontColor)
                Else
                    arrayCounter = 0
                End If
                ' arrayCounter advances only on enabled colors, so swatches sit side by side with
                ' no gaps left for disabled ones.
                For a = 0 To PlstByColorsBoolean.Count - 1
                    If PlstByColorsBoolean(a) = True Then
                        .rtbPlstByColors.Select(arrayCounter, 1)
                        .rtbPlstByColors.SelectionBackColor = PlstByColors(a)
                        arrayCounter += 1
                    End If
                Next
            End If
        End With
        ' Runs after every branch, so the NONE and ALL texts are centered as well.
        CenterRtbPlstByColorsAlign()
    End Sub
    ''' <summary>
    ''' Shows the enabled groups as one comma-separated line in PlstByGroups order: A, B, C with
    ''' flags True, False, True give "A, C". An empty PlstByGroups meets the first test and shows
    ''' NONE. The old tooltip is disposed first and a new one is made only in the partial case, so
    ''' ALL and NONE show no tooltip.
    ''' </summary>
    Public Sub UpdateRtbPlstByGroups()
        Dim SelectCount As Integer
        Dim RtbText As String = ""
        ToolTip1.Dispose()
        SelectCount = SumBooleansTrue(PlstByGroupsBoolean)
        If SelectCount = 0 Then
            RtbText = enqueuingNone
        ElseIf SelectCount = PlstByGroupsBoolean.Count Then
            RtbText = enqueuingAll
        Else
            Dim first As Boolean = True
            For i As Integer = 0 To PlstByGroupsBoolean.Count - 1
                If PlstByGroupsBoolean(i) = True Then
                    If first = False Then
                        RtbText &= ", "
                    End If
                    first = False
                    RtbText &= PlstByGroups(i)
                End If
            Next
            ToolTip1 = New ToolTip
            ToolTip1.SetToolTip(MainForm.rtbPlstByGroups, RtbText)
        End If
        MainForm.rtbPlstByGroups.Text = RtbText
    End Sub
    ''' <summary>
    ''' Rebuilds the colors context menu: items from index 3 onward are removed except
    ''' tsmiNoUserDefinedColors, then a Default item and one blank item per PlstByColors entry are
    ''' added. The loop runs backwards so RemoveAt does not shift items it has yet to visit.
    ''' </summary>
    Public Sub UpdateCmsColors()
        With MainForm
            For i As Integer = .cmsColors.Items.Count - 1 To 3 Step -1
                If .cmsColors.Items(i) IsNot .tsmiNoUserDefinedColors Then .cmsColors.Items.RemoveAt(i)
            Next

            Dim tsmi As New ToolStripMenuItem("Default", Nothing, AddressOf DefaultColorClicked)
            Dim clr As Color = Color.FromArgb(conf_iFontColor)
            tsmi.BackColor = clr
            ' The text color is the inverse of the background so the label stays readable: a black
            ' font color gives white text, and (10, 200, 30) gives (245, 55, 225).
            tsmi.ForeColor = Color.FromArgb(255 - clr.R, 255 - clr.G, 255 - clr.B)
            .cmsColors.Items.Add(tsmi)
            If PlstByColors.Count = 0 Then
                .tsmiNoUserDefinedColors.Visible = True
            Else
                .tsmiNoUserDefinedColors.Visible = False
                For i As Integer = 0 To PlstByColors.Count - 1
                    ' These items carry no text; ColorClicked takes the color from the clicked
                    ' item's BackColor.
                    tsmi = New ToolStripMenuItem("   ", Nothing, AddressOf ColorClicked)
                    tsmi.BackColor = PlstByColors(i)
                    .cmsColors.Items.Add(tsmi)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Puts the selected rows back to the default color: the row's ForeColor becomes the font color
    ''' and the entry's ColorActive False. While a Colors tree node is selected, a row moves to the
    ''' "default" group if the view has one, or leaves the view otherwise. Expects a selected tree
    ''' node.
    ''' </summary>
    Public Sub DefaultColorClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim selNode As Boolean = False
        If MainForm.TreeView1.SelectedNode.Name = "nodeColors" Then
            selNode = True
        ElseIf MainForm.TreeView1.SelectedNode.Parent IsNot Nothing Then
            If MainForm.TreeView1.SelectedNode.Parent.Name = "nodeColors" Then
                selNode = True
            End If
        End If
        With MainForm
            ' Runs backwards because removing a row also removes it from SelectedItems.
            For i As Integer = .Files.SelectedItems.Count - 1 To 0 Step -1
                .Files.SelectedItems(i).ForeColor = Color.FromArgb(conf_iFontColor)
                ' Row text is the zero-padded ID, converted to Integer for the lookup: "00042"
                ' finds ID 42. Every selected row is expected to belong to an entry in FilesList,
                ' as index is used without a check.
                Dim index As Integer = FindIndexByIDInFilesList(.Files.SelectedItems(i).Text)
                Dim tmpStruct As FilesStruct = FilesList(index)
                tmpStruct.ForeColor = Color.FromArgb(conf_iFontColor)
                tmpStruct.ColorActive = False
                FilesList(index) = tmpStruct
                If selNode Then
                    If MainForm.FilesContainsGroup("default") Then
                        .Files.SelectedItems(i).Group = .Files.Groups("default")
                    Else
                        .Files.SelectedItems(i).Remove()
                    End If
                End If
            Next
        End With
        MainForm.ListChanged()
    End Sub
    ''' <summary>
    ''' Applies the clicked menu color to the selected rows and sets ColorActive True. While a
    ''' Colors tree node is selected, a row moves to the group named by the color's index in
    ''' PlstByColors (index 2 gives group "2", the key UpdateFilesColors uses) when the view has it,
    ''' or leaves the view; a color absent from PlstByColors leaves the row where it is.
    ''' </summary>
    Public Sub ColorClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim a As Integer = 0
        Dim selNode As Boolean = False
        If MainForm.TreeView1.SelectedNode.Name = "nodeColors" Then
            selNode = True
        ElseIf MainForm.TreeView1.SelectedNode.Parent IsNot Nothing Then
            If MainForm.TreeView1.SelectedNode.Parent.Name = "nodeColors" Then
                selNode = True
            End If
        End If

        With MainForm
            ' Finds the clicked item's position a in cmsColors by comparing sender with each item;
            ' a is then used to read that item's BackColor.
            While Not sender.Equals(.cmsColors.Items(a)) And (a < .cmsColors.Items.Count)
                a += 1
            End While
            For i As Integer = .Files.SelectedItems.Count - 1 To 0 Step -1
                .Files.SelectedItems(i).ForeColor = .cmsColors.Items(a).BackColor
                Dim index As Integer = FindIndexByIDInFilesList(.Files.SelectedItems(i).Text)
                Dim tmpStruct As FilesStruct = FilesList(index)
                tmpStruct.ForeColor = .cmsColors.Items(a).BackColor
                tmpStruct.ColorActive = True
                FilesList(index) = tmpStruct
                If selNode Then
                    ' ForeColor was just set to the menu color, so this looks up that color's
                    ' index.
                    Dim indexOf As Integer = PlstByColors.IndexOf(.Files.SelectedItems(i).ForeColor)
                    If indexOf >= 0 Then
                        If MainForm.FilesContainsGroup(CStr(indexOf)) Then
                            .Files.SelectedItems(i).Group = .Files.Groups(CStr(indexOf))
                        Else
                            .Files.SelectedItems(i).Remove()
                        End If
                    End If
                End If
            Next
        End With
        MainForm.ListChanged()
    End Sub
    ''' <summary>
    ''' True when every character is a digit by Char.IsDigit, which accepts any Unicode decimal
    ''' digit; "12a" gives False. An empty string returns True, as the loop never runs.
    ''' </summary>
    Public Function IsNumber(ByVal Text As String) As Boolean
        IsNumber = True
        For i As Integer = 0 To Text.Length - 1
            If Not Char.IsDigit(Text(i)) Then
                IsNumber = False
            End If
        Next
    End Function
    ''' <summary>
    ''' Resets to an empty, unnamed, saved list. It turns active enqueuing off, empties the view,
    ''' FilesList and the restriction and enqueuing lists, and re-enables every rating and the
    ''' default color. It then refreshes the color menu, the two restriction boxes and the
    ''' restrictions view from the emptied lists. Timers stay off in between, and MonitoredFolders
    ''' and the watchers are left as they are.
    ''' </summary>
    Public Sub ClearEverything()
        ShowWaitForm("Clearing list, please wait...")
        MainForm.TurnOffTimers()
        If EnqueuingEnabled = EnqState.Auto Then
            MainForm.SetAutoEnqInactive()
        End If
        If EnqueuingEnabled = EnqState.Manual Then
            MainForm.SetManualEnqInactive()
        End If
        With MainForm
            .Files.Items.Clear()
            .Files.Groups.Clear()
            .tsslListName.Text = "UnnamedList1"
            .tstbListName.Text = "UnnamedList1"
        End With
        FilesList.Clear()
        PlstByColors.Clear()
        PlstByColorsBoolean.Clear()
        PlstByGroups.Clear()
        PlstByGroupsBoolean.Clear()
        PlstByAlbum.Clear()
        PlstByAlbumBoolean.Clear()
        PlstByArtist.Clear()
        PlstByArtistBoolean.Clear()
        PlstByGenre.Clear()
        PlstByGenreBoolean.Clear()
        PlstByFolder.Clear()
        PlstByFolderBoolean.Clear()
        ' Sets ratings 0 to 5 back to enabled; PlstByRatingBoolean must already hold at least six
        ' entries.
        Dim i As Byte = 0
        Do
            PlstByRatingBoolean(i) = True
            i += 1
        Loop Until i > 5
        PlstByYear.Clear()
        PlstByYearBoolean.Clear()
        DefaultColorEnqueuing = True
        EnqueuingList_Name.Clear()
        EnqueuingList_Played.Clear()
        PlstByColorsDelete.lvColors.Items.Clear()
        PlstByColorsForm.lvColors.Items.Clear()
        PlstByGroupsForm.lvGroups.Items.Clear()
        ' The refreshes come after the lists are cleared so the controls draw the empty state: the
        ' group box shows ENQUEUING NONE because PlstByGroups is empty, and the color box
        ' ENQUEUING ALL because only the default color is left and it is on.
        UpdateCmsColors()
        UpdateRtbPlstByColors()
        UpdateRtbPlstByGroups()
        UpdateLvPlstRestrictions()
        MainForm.TurnOnTimers()
        HideWaitForm()
        MainForm.ListSaved = True
        MainForm.tsslState.Text = "Saved"
    End Sub
    ''' <summary>
    ''' Refresh paints the form and the label at once, so the message is visible before the caller
    ''' starts its work on this same thread.
    ''' </summary>
    Public Sub ShowWaitForm(ByVal sMessage As String)
        WaitForm.Show()
        WaitForm.lblMessage.Text = sMessage
        WaitForm.BringToFront()
        WaitForm.Refresh()
        WaitForm.lblMessage.Refresh()
    End Sub
    Public Sub HideWaitForm()
        WaitForm.Close()
    End Sub

    ''' <summary>
    ''' Cuts at the last separator: "C:\music\a.mp3" gives "C:\music", and "C:\a.mp3" gives "C:". A
    ''' path with no separator, or whose only one is at position 0 as in "\a.mp3", comes back
    ''' unchanged.
    ''' </summary>
    Public Function ExtractPathWOutFileName(ByVal FullPath As String) As String
        Dim ffSlash As Integer = FullPath.LastIndexOf(IO.Path.DirectorySeparatorChar)
        If ffSlash > 0 Then
            Return FullPath.Remove(ffSlash, FullPath.Length - ffSlash)
        Else
            Return FullPath
        End If
    End Function
    ''' <summary>
    ''' Collects the files of DirPath and, recursively, of every folder below it, depth first: a
    ''' folder's own files come before those of its subfolders. Files with the System or Temporary
    ''' attribute are skipped. Any exception ends that folder's scan quietly, and what it found
    ''' until then is kept.
    ''' </summary>
    Public Function GetFilesInSubDirectories(ByVal DirPath As String) As List(Of String)
        Dim FoundFiles As New List(Of String)
        Try
            Dim FileAttribs As IO.FileAttributes
            For Each Path As String In IO.Directory.GetFiles(DirPath)
                Dim FileInf As New IO.FileInfo(Path)
                FileAttribs = FileInf.Attributes
                ' Bit tests on the attribute flags: a file marked both Hidden and System is still
                ' skipped, while one marked only Hidden is kept.
                If Not ((FileAttribs And IO.FileAttributes.System) = IO.FileAttributes.System) And Not ((FileAttribs And IO.FileAttributes.Temporary) = IO.FileAttributes.Temporary) Then
                    FoundFiles.Add(Path)
                End If
            Next
            If IO.Directory.GetDirectories(DirPath).Length = 0 Then
                Return FoundFiles
            Else
                For Each Dir As String In IO.Directory.GetDirectories(DirPath)
                    FoundFiles.AddRange(GetFilesInSubDirectories(Dir))
                Next
            End If
        Catch Ex As Exception
        End Try
        Threading.Thread.CurrentThread.Join(0)
        Return FoundFiles
    End Function
    ''' <summary>
    ''' Returns the highest ID plus one, or 1 for an empty list. Gaps are not filled, but the top ID
    ''' becomes free again when its entry is removed: IDs 1, 2, 5 give 6, and after 5 is removed
    ''' they give 3.
    ''' </summary>
    Public Function FindNextFreeID() As Integer
        Dim HighestID As Integer = 0
        Dim CurID As Integer
        For i As Integer = 0 To FilesList.Count - 1
            CurID = FilesList(i).ID
            If CurID > HighestID Then
                HighestID = CurID
            End If
        Next
        Return HighestID + 1
    End Function
    ''' <summary>
    ''' Adds or removes the current user's startup value pointing at this executable, following
    ''' conf_bStartWithWindows. CreateSubKey also opens the key when it exists, and DeleteValue with
    ''' False does not fail when the value is absent; any other failure is shown in a message box.
    ''' </summary>
    Public Sub UpdateRegistry()
        Try
            Dim RK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run")
            If conf_bStartWithWindows = True Then
                RK.SetValue("DynamicPlaylistCreator", Application.ExecutablePath)
            Else
                RK.DeleteValue("DynamicPlaylistCreator", False)
            End If
            RK.Flush()
            RK.Close()
            RK = Nothing
        Catch ex As Exception
            MessageBox.Show("Failed, while modyfing the system registry in sub key:" & vbCrLf & _
                            "HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Run" & vbCrLf & _
                            ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Settings hold percentages; dividing by 100 gives the 0 to 1 range of Form.Opacity, so 85
    ''' becomes 0.85.
    ''' </summary>
    Public Sub UpdateFormsOpacityWithConfVars()
        MainForm.Opacity = conf_iMainFormOpacity / 100
        SettingsForm.Opacity = conf_iSettingsOpacity / 100
        ImportParams.Opacity = conf_iImportParamsOpacity / 100
        TagsEditor.Opacity = conf_iTagsEditorOpacity / 100
        AskGroupForm.Opacity = conf_iGroupChoiceOpacity / 100
        InstalledApps.Opacity = conf_iInstalledAppsOpacity / 100
        PathsForm.Opacity = conf_iPathsFormOpacity / 100
        TextQuery.Opacity = conf_iTextInputOpacity / 100
        AboutBox.Opacity = conf_iAboutBoxOpacity / 100
    End Sub
    ''' <summary>
    ''' Sets the configured image only while the list view has no BackgroundImage of its own; an
    ''' empty setting passes Nothing to SetListViewBackgroundImage. Any exception is reported in a
    ''' message box.
    ''' </summary>
    Public Sub UpdateBackgroundImage(ByVal Where As ListView)
        Try
            If Not conf_sBackgroundImage = "" Then
                If Where.BackgroundImage Is Nothing Then
                    SetListViewBackgroundImage(Where, conf_sBackgroundImage)
                End If
            Else
                SetListViewBackgroundImage(Where, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show("Failed while loading background image." & vbNewLine & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Fills NotExistIndexes with the FilesList positions, ascending, of entries whose file is
    ''' missing; they stay valid only until FilesList changes.
    ''' </summary>
    Public Sub UpdateNotExistIndexes()
        FilesNotExistForm.NotExistIndexes.Clear()
        For i As Integer = 0 To FilesList.Count - 1
            If Not IO.File.Exists(FilesList(i).Path) Then
                FilesNotExistForm.NotExistIndexes.Add(i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shows the missing-files dialog modally, and only when UpdateNotExistIndexes found at least
    ''' one entry.
    ''' </summary>
    Public Sub MakeSureListedFilesExists()
        UpdateNotExistIndexes()
        If FilesNotExistForm.NotExistIndexes.Count > 0 Then
            FilesNotExistForm.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Returns the position in the Files view of the row whose text equals ID, or -1. ID must be in
    ''' padded form, "00042" rather than "42", and a row left out by the search or by the current
    ''' view is not found.
    ''' </summary>
    Public Function FindItemIndexInFiles(ByVal ID As String) As Integer
        For i As Integer = 0 To MainForm.Files.Items.Count - 1
            If MainForm.Files.Items(i).Text = ID Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Applies the configured font name, size and color to the given list view; a new Font object
    ''' is made on each call.
    ''' </summary>
    Public Sub UpdateFont(ByVal Where As ListView)
        Where.Font = New Font(conf_sFontName, conf_iFontSize, FontStyle.Regular)
        Where.ForeColor = Color.FromArgb(conf_iFontColor)
    End Sub
    ''' <summary>
    ''' Linear search by ID; returns "" when no entry has it.
    ''' </summary>
    Public Function FindPathByIDInFilesList(ByVal ID As Integer) As String
        FindPathByIDInFilesList = ""
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).ID = ID Then
                Return FilesList(i).Path
            End If
        Next
    End Function
    ''' <summary>
    ''' Linear search by ID; returns -1 when no entry has it. A String argument such as a row's
    ''' "00042" is converted to 42 on the call.
    ''' </summary>
    Public Function FindIndexByIDInFilesList(ByVal ID As Integer) As Integer
        FindIndexByIDInFilesList = -1
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).ID = ID Then
                Return i
            End If
        Next
    End Function
    ''' <summary>
    ''' 0 gives "-", and any other rating gives that many asterisks: 3 gives "***".
    ''' </summary>
    Public Function GetStarsFromRating(ByVal Rating As Byte) As String
        GetStarsFromRating = ""
        If Rating = 0 Then
            Return "-"
        End If
        For i As Integer = 1 To Rating
            GetStarsFromRating &= "*"
        Next
    End Function
#Region "Extract"
    ''' <summary>
    ''' "C:\m\a.mp3" gives "a.mp3". With no separator LastIndexOf is -1, Remove(0, 0) removes
    ''' nothing and the whole string comes back.
    ''' </summary>
    Public Function ExtractFileName(ByVal Path As String) As String
        Return Path.Remove(0, Path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
    End Function
    ''' <summary>
    ''' "C:\m\a.mp3" gives "C:\m". Without a separator the index is -1 and Remove throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Function ExtractFolderPath(ByVal Path As String) As String
        Return Path.Remove(Path.LastIndexOf(IO.Path.DirectorySeparatorChar), Path.Length - Path.LastIndexOf(IO.Path.DirectorySeparatorChar))
    End Function
    ''' <summary>
    ''' "song.MP3" gives "MP3". Case is kept, so callers lowercase before comparing with the
    ''' extension lists. No dot in the file name gives "", even in a folder "my.music".
    ''' </summary>
    Public Function ExtractFileExtension(ByVal Path As String) As String
        ' The dot must come after the last separator; "song." gives "" and "a\.hidden" gives
        ' "hidden".
        If Path.LastIndexOf(".") > Path.LastIndexOf(IO.Path.DirectorySeparatorChar) Then
            Return Path.Remove(0, Path.LastIndexOf(".") + 1)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' "C:\music\rock\a.mp3" gives "rock" and "C:\a.mp3" gives "C:"; like ExtractFolderPath, it
    ''' needs at least one separator.
    ''' </summary>
    Public Function ExtractFolderName(ByVal Path As String) As String 'returns folder name of the given file path
        Dim FileFullPath As String = Path.Remove(Path.LastIndexOf(IO.Path.DirectorySeparatorChar), Path.Length - Path.LastIndexOf(IO.Path.DirectorySeparatorChar))
        Return FileFullPath.Remove(0, FileFullPath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
    End Function
#End Region
    ''' <summary>
    ''' True when DirPath equals a monitored folder after one trailing separator is dropped from
    ''' each, so "C:\m\" matches "C:\m". The comparison is exact and case-sensitive, and a folder
    ''' below a monitored one does not match.
    ''' </summary>
    Public Function MonitoredFoldersContainsDir(ByVal DirPath As String) As Boolean
        Dim s As String
        For i As Integer = 0 To MonitoredFolders.Count - 1
            Dim s2 As String
            If Not MonitoredFolders(i).Path.EndsWith(IO.Path.DirectorySeparatorChar) Then
                s2 = MonitoredFolders(i).Path
            Else
                s2 = MonitoredFolders(i).Path.Remove(MonitoredFolders(i).Path.Length - 1, 1)
            End If
            If DirPath.EndsWith(IO.Path.DirectorySeparatorChar) Then
                s = DirPath.Remove(DirPath.Length - 1, 1)
            Else
                s = DirPath
            End If
            If s2 = s Then
                Return True
            End If
        Next
        Return False
    End Function
#Region "Update Files Content"
    ''' <summary>
    ''' Top-level nodes are matched by Name. For other nodes the parent's Name picks the view and
    ''' the node's Text is the value to filter by. The wait form is closed on every path.
    ''' </summary>
    Public Sub UpdateFilesContent() 'updates files listview with selected tree node
        ShowWaitForm("Listing files...")
        ' With no selected node there is nothing to show.
        If MainForm.TreeView1.SelectedNode Is Nothing Then
            HideWaitForm()
            Exit Sub
        End If
        ' Entering the most-played view saves the current sort column and order (not again while
        ' the view is refreshed, e.g. by a search), then sorts by times played, descending, through
        ' the menu handlers; it lists all files. Leaving that view restores the saved sort.
        If MainForm.TreeView1.SelectedNode.Name = "nodeMostPlayed" Then
            If Not SortingMostPlayed Then
                SortingBeforeMostPlayedColumn = lvwFilesSorter.SortColumn
                SortingBeforeMostPlayedOrder = lvwFilesSorter.Order
            End If
            SortingMostPlayed = True
            ShowFiles()
            MainForm.ByTimesPlayedToolStripMenuItem_Click(MainForm, New EventArgs)
            MainForm.ByDescending_Click(MainForm, New EventArgs)
        Else
            If SortingMostPlayed Then
                SortingMostPlayed = False
                ' Restored before the builders below run, so the view they attach the sorter to
                ' sorts with the earlier column and order.
                lvwFilesSorter.Order = SortingBeforeMostPlayedOrder
                lvwFilesSorter.SortColumn = SortingBeforeMostPlayedColumn
            End If
        End If
        ' Each builder is preceded by the Show routine of the list view it fills;
        ' UpdateLvPlstRestrictions returns at once unless lvPlstRestrictions is visible.
        Select Case MainForm.TreeView1.SelectedNode.Name
            Case "nodeAllFiles", "nodeMostPlayed"
                ShowFiles()
                UpdateFilesAll()
            Case "nodeAudio"
                ShowFiles()
                UpdateFilesAudio()
            Case "nodeVideo"
                ShowFiles()
                UpdateFilesVideo()
            Case "nodeGraphics"
                ShowFiles()
                UpdateFilesGraphics()
            Case "nodeOther"
                ShowFiles()
                UpdateFilesOther()
            Case "nodePlstRestr"
                ShowPlstRestrictions()
                UpdateLvPlstRestrictions()
            Case "nodeGroups"
                ShowGroups()
            Case "nodeColors"
                ShowFiles()
                UpdateFilesColors()
            Case "nodeArtists"
                ShowFiles()
                UpdateFilesArtists()
            Case "nodeAlbums"
                ShowFiles()
                UpdateFilesAlbums()
            Case "nodeAlbumsList"
                ShowLvAlbums()
                UpdateLvAlbums()
            Case "nodeGenres"
                ShowFiles()
                UpdateFilesGenres()
            Case "nodeFolders"
                ShowFiles()
                UpdateFilesFolders()
            Case "nodeYears"
                ShowFiles()
                UpdateFilesYears()
            Case "nodeRatings"
                ShowFiles()
                UpdateFilesRatings()
            Case "nodeExt"
                ShowFiles()
                UpdateFilesExt()
            ' A top-level node not listed above has no parent and leaves the view as it is.
            Case Else
                If MainForm.TreeView1.SelectedNode.Parent IsNot Nothing Then
                    Select Case MainForm.TreeView1.SelectedNode.Parent.Name
                        Case "nodeArtists"
                            ShowFiles()
                            UpdateFilesByArtist(MainForm.TreeView1.SelectedNode.Text)
                        Case "nodeAlbums"
                            ShowFiles()
                            UpdateFilesByAlbum(MainForm.TreeView1.SelectedNode.Text)
                        Case "nodeGenres"
                            ShowFiles()
                            UpdateFilesByGenre(MainForm.TreeView1.SelectedNode.Text)
                        Case "nodeYears"
                            ShowFiles()
                            UpdateFilesByYear(MainForm.TreeView1.SelectedNode.Text)
                        Case "nodeGroups"
                            ' The child named nodeAddGroup is not a group, so no group view is
                            ' built for it.
                            If Not MainForm.TreeView1.SelectedNode.Name = "nodeAddGroup" Then
                                ShowFiles()
                                UpdateFilesByGroup(MainForm.TreeView1.SelectedNode.Text)
                            End If
                        Case "nodeColors"
                            ShowFiles()
                            ' A child named "default", in any case, filters by the font color; any
                            ' other color node filters by its own BackColor.
                            If Not MainForm.TreeView1.SelectedNode.Name.ToLower = "default" Then
                                UpdateFilesByColor(MainForm.TreeView1.SelectedNode.BackColor)
                            Else
                                UpdateFilesByColor(Color.FromArgb(conf_iFontColor))
                            End If
                        Case "nodePlstRestr"
                            ShowPlstRestrictions()
                            UpdateLvPlstRestrictions()
                        Case "nodeFolders"
                            ShowFiles()
                            UpdateFilesByFolder(MainForm.TreeView1.SelectedNode.Text)
                        Case "nodeExt"
                            ShowFiles()
                            UpdateFilesByExt(MainForm.TreeView1.SelectedNode.Text)
                        Case "nodeRatings"
                            ShowFiles()
                            ' Rating nodes are matched by Name; an unmatched name leaves the
                            ' previous rows in place.
                            Select Case MainForm.TreeView1.SelectedNode.Name
                                Case "node5Stars"
                                    UpdateFilesByRating(5)
                                Case "node4Stars"
                                    UpdateFilesByRating(4)
                                Case "node3Stars"
                                    UpdateFilesByRating(3)
                                Case "node2Stars"
                                    UpdateFilesByRating(2)
                                Case "node1Star"
                                    UpdateFilesByRating(1)
                                Case "nodeRatingUnclasified"
                                    UpdateFilesByRating(0)
                            End Select
                        ' Children of any other parent show every file.
                        Case Else
                            ShowFiles()
                            UpdateFilesAll()
                    End Select
                End If
        End Select
        HideWaitForm()
    End Sub
    ''' <summary>
    ''' Each Show routine leaves exactly one of the four list views visible; other code tests that
    ''' visibility, as UpdateLvPlstRestrictions does.
    ''' </summary>
    Public Sub ShowFiles()
        With MainForm
            .Files.Visible = True
            .lvPlstRestrictions.Visible = False
            .lvGroups.Visible = False
            .lvAlbums.Visible = False
        End With
    End Sub
    Public Sub ShowPlstRestrictions()
        With MainForm
            .Files.Visible = False
            .lvPlstRestrictions.Visible = True
            .lvGroups.Visible = False
            .lvAlbums.Visible = False
        End With
    End Sub
    Public Sub ShowGroups()
        With MainForm
            .Files.Visible = False
            .lvPlstRestrictions.Visible = False
            .lvGroups.Visible = True
            .lvAlbums.Visible = False
        End With
    End Sub
    Public Sub ShowLvAlbums()
        With MainForm
            .Files.Visible = False
            .lvPlstRestrictions.Visible = False
            .lvGroups.Visible = False
            .lvAlbums.Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Fills lvPlstRestrictions with one checkable row per restriction value: all eight categories
    ''' when the restrictions node itself is selected, or the one category of a selected child.
    ''' Returns at once when the view is hidden, and needs a selected tree node. In Auto mode the
    ''' enqueuing lists are rebuilt afterwards.
    ''' </summary>
    Public Sub UpdateLvPlstRestrictions()
        If MainForm.lvPlstRestrictions.Visible = False Then
            Exit Sub
        End If
        ' Called before any PlstBy list below is read.
        MainForm.UpdateRestrictionValues()
        Dim tmpLvi As ListViewItem
        Dim AlbumSel As Boolean = False
        Dim ArtistsSel As Boolean = False
        Dim ColorsSel As Boolean = False
        Dim FoldersSel As Boolean = False
        Dim GenresSel As Boolean = False
        Dim GroupsSel As Boolean = False
        Dim RatingSel As Boolean = False
        Dim YearsSel As Boolean = False
        With MainForm
            If .TreeView1.SelectedNode.Name = "nodePlstRestr" Then
                AlbumSel = True
                ArtistsSel = True
                ColorsSel = True
                FoldersSel = True
                GenresSel = True
                GroupsSel = True
                RatingSel = True
                YearsSel = True
            ElseIf .TreeView1.SelectedNode.Parent IsNot Nothing Then
                If .TreeView1.SelectedNode.Parent.Name = "nodePlstRestr" Then
                    Select Case .TreeView1.SelectedNode.Name
                        Case "nodePlstRestrAlbums"
                            AlbumSel = True
                        Case "nodePlstRestrArtists"
                            ArtistsSel = True
                        Case "nodePlstRestrColors"
                            ColorsSel = True
                        Case "nodePlstRestrGenres"
                            GenresSel = True
                        Case "nodePlstRestrGroups"
                            GroupsSel = True
                        Case "nodePlstRestrRating"
                            RatingSel = True
                        Case "nodePlstRestrYears"
                            YearsSel = True
                        Case "nodePlstRestrFolders"
                            FoldersSel = True
                    End Select
                End If
            End If
        End With
        ShowWaitForm("Preparing list of playlist restrictions...")
        MainForm.lvPlstRestrictions.Items.Clear()
        With MainForm
            ' Text categories follow one pattern: the "" value first, then the others sorted. Each
            ' checkbox comes from the Boolean at the value's position in the unsorted list, found
            ' with IndexOf, so values are expected to be distinct: a repeated value gets the flag
            ' of its first occurrence.
            If AlbumSel Then
                Dim tmpList As New List(Of String)
                For i As Integer = 0 To PlstByAlbum.Count - 1
                    If Not PlstByAlbum(i) = "" Then
                        tmpList.Add(PlstByAlbum(i))
                    End If
                Next
                tmpList.Sort()
                If PlstByAlbum.IndexOf("") >= 0 Then
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = ""
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("album")
                    tmpLvi.Checked = PlstByAlbumBoolean(PlstByAlbum.IndexOf(""))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                End If
                For i As Integer = 0 To tmpList.Count - 1
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = tmpList(i)
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("album")
                    tmpLvi.Checked = PlstByAlbumBoolean(PlstByAlbum.IndexOf(tmpList(i)))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            If ArtistsSel Then
                Dim tmpList As New List(Of String)
                For i As Integer = 0 To PlstByArtist.Count - 1
                    If Not PlstByArtist(i) = "" Then
                        tmpList.Add(PlstByArtist(i))
                    End If
                Next
                tmpList.Sort()
                If PlstByArtist.IndexOf("") >= 0 Then
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = ""
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("artist")
                    tmpLvi.Checked = PlstByArtistBoolean(PlstByArtist.IndexOf(""))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                End If
                For i As Integer = 0 To tmpList.Count - 1
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = tmpList(i)
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("artist")
                    tmpLvi.Checked = PlstByArtistBoolean(PlstByArtist.IndexOf(tmpList(i)))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            ' The DEFAULT row carries DefaultColorEnqueuing and is followed by one row per user
            ' color.
            If ColorsSel Then
                Dim DefaultColorLvi As New ListViewItem("||=->> DEFAULT")
                DefaultColorLvi.Checked = DefaultColorEnqueuing
                DefaultColorLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                DefaultColorLvi.Font = New Font(.lvPlstRestrictions.Font, FontStyle.Italic)
                DefaultColorLvi.Group = .lvPlstRestrictions.Groups("colors")
                .lvPlstRestrictions.Items.Add(DefaultColorLvi)
                For i As Integer = 0 To PlstByColors.Count - 1
                    ' A user color equal to the font color is skipped, because the DEFAULT row
                    ' already stands for it.
                    If Not PlstByColors(i).ToArgb = conf_iFontColor Then
                        tmpLvi = New ListViewItem
                        ' The label keeps the original index, so numbering can have gaps: if
                        ' PlstByColors(1) is the font color, the rows read #0, #2.
                        tmpLvi.Text = "||=->> #" & i
                        tmpLvi.ForeColor = PlstByColors(i)
                        tmpLvi.Group = .lvPlstRestrictions.Groups("colors")
                        tmpLvi.Checked = PlstByColorsBoolean(i)
                        .lvPlstRestrictions.Items.Add(tmpLvi)
                    End If
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            If GenresSel Then
                Dim tmpList As New List(Of String)
                For i As Integer = 0 To PlstByGenre.Count - 1
                    If Not PlstByGenre(i) = "" Then
                        tmpList.Add(PlstByGenre(i))
                    End If
                Next
                tmpList.Sort()
                If PlstByGenre.IndexOf("") >= 0 Then
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = ""
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("genre")
                    tmpLvi.Checked = PlstByGenreBoolean(PlstByGenre.IndexOf(""))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                End If
                For i As Integer = 0 To tmpList.Count - 1
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = tmpList(i)
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("genre")
                    tmpLvi.Checked = PlstByGenreBoolean(PlstByGenre.IndexOf(tmpList(i)))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            ' Groups are listed in PlstByGroups order, unsorted, each checked from the flag at the
            ' same index.
            If GroupsSel Then
                For i As Integer = 0 To PlstByGroups.Count - 1
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = PlstByGroups(i)
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("groups")
                    tmpLvi.Checked = PlstByGroupsBoolean(i)
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            If RatingSel Then
                ' Ratings have fixed rows 0 to 5, with 0 shown as Unclasified, each checked from
                ' PlstByRatingBoolean(i).
                For i As Integer = 0 To 5
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = If(i = 0, "Unclasified", i & " Stars")
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("rating")
                    tmpLvi.Font = New Font(.lvPlstRestrictions.Font, FontStyle.Bold)
                    tmpLvi.Checked = PlstByRatingBoolean(i)
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            If YearsSel Then
                Dim tmpList As New List(Of String)
                For i As Integer = 0 To PlstByYear.Count - 1
                    If Not PlstByYear(i) = "" Then
                        tmpList.Add(PlstByYear(i))
                    End If
                Next
                tmpList.Sort()
                If PlstByYear.IndexOf("") >= 0 Then
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = ""
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("year")
                    tmpLvi.Checked = PlstByYearBoolean(PlstByYear.IndexOf(""))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                End If
                For i As Integer = 0 To tmpList.Count - 1
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = tmpList(i)
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("year")
                    tmpLvi.Checked = PlstByYearBoolean(PlstByYear.IndexOf(tmpList(i)))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
            If FoldersSel Then
                Dim tmpList As New List(Of String)
                For i As Integer = 0 To PlstByFolder.Count - 1
                    If Not PlstByFolder(i) = "" Then
                        tmpList.Add(PlstByFolder(i))
                    End If
                Next
                tmpList.Sort()
                If PlstByFolder.IndexOf("") >= 0 Then
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = ""
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("folder")
                    tmpLvi.Checked = PlstByFolderBoolean(PlstByFolder.IndexOf(""))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                End If
                For i As Integer = 0 To tmpList.Count - 1
                    tmpLvi = New ListViewItem
                    tmpLvi.Text = tmpList(i)
                    tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
                    tmpLvi.Group = .lvPlstRestrictions.Groups("folder")
                    tmpLvi.Checked = PlstByFolderBoolean(PlstByFolder.IndexOf(tmpList(i)))
                    .lvPlstRestrictions.Items.Add(tmpLvi)
                Next
                System.Threading.Thread.CurrentThread.Join(0)
            End If
        End With
        HideWaitForm()
        ' In Auto mode the enqueuing lists are rebuilt after the rows are drawn.
        If EnqueuingEnabled = EnqState.Auto Then
            MainForm.UpdateEnqueuingLists()
        End If
    End Sub
    ''' <summary>
    ''' Shows every file, grouped by its GroupName under groups made from PlstByGroups and sorted by
    ''' name. The builders share one pattern: timers off, sorter detached so rows go in unsorted,
    ''' rows and groups cleared and groups made, rows added through AddItem, then the sorter
    ''' attached and the view sorted once, and timers back on.
    ''' </summary>
    Public Sub UpdateFilesAll()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim sorted As New List(Of String)
        For i As Integer = 0 To PlstByGroups.Count - 1
            sorted.Add(PlstByGroups(i))
        Next
        sorted.Sort()
        For i As Integer = 0 To sorted.Count - 1
            MainForm.Files.Groups.Add(sorted(i), sorted(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            ' AddItem puts the row in the group whose key equals GroupName and skips it when the
            ' search text does not match.
            AddItem(i, FilesList(i).GroupName)
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Files whose lowercased extension is in AudioExtList, so "MP3" counts as audio.
    ''' </summary>
    Public Sub UpdateFilesAudio()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        MainForm.Files.Groups.Add("audio", "Audio Files")
        Dim ext As String
        For i As Integer = 0 To FilesList.Count - 1
            ext = ExtractFileExtension(FilesList(i).Path)
            If ArrayContains(AudioExtList, ext.ToLower) Then
                AddItem(i, "audio")
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    Public Sub UpdateFilesVideo()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        MainForm.Files.Groups.Add("video", "Video Files")
        Dim ext As String
        For i As Integer = 0 To FilesList.Count - 1
            ext = ExtractFileExtension(FilesList(i).Path)
            If ArrayContains(VideoExtList, ext.ToLower) Then
                AddItem(i, "video")
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    Public Sub UpdateFilesGraphics()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        MainForm.Files.Groups.Add("graphics", "Graphic Files")
        Dim ext As String
        For i As Integer = 0 To FilesList.Count - 1
            ext = ExtractFileExtension(FilesList(i).Path)
            If ArrayContains(GraphicsExtList, ext.ToLower) Then
                AddItem(i, "graphics")
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    Public Sub UpdateFilesOther()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        MainForm.Files.Groups.Add("other", "Other Files")
        Dim ext As String
        For i As Integer = 0 To FilesList.Count - 1
            ext = ExtractFileExtension(FilesList(i).Path)
            ' Other holds whatever none of the three lists claims, including files with no
            ' extension.
            If Not ArrayContains(GraphicsExtList, ext.ToLower) And Not ArrayContains(AudioExtList, ext.ToLower) And Not ArrayContains(VideoExtList, ext.ToLower) Then
                AddItem(i, "other")
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' One group per distinct artist, sorted by name; the "" artist gets the key "" and the label
    ''' Artists: Unknown. Rows use the raw artist as their group key, so each row lands in its own
    ''' artist's group. Distinct values are collected in first-seen order before sorting.
    ''' </summary>
    Public Sub UpdateFilesArtists()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To FilesList.Count - 1
            If Not tmpList.Contains(FilesList(i).Artist) Then
                tmpList.Add(FilesList(i).Artist)
            End If
        Next
        Dim sortedList As List(Of String) = tmpList.ToArray.ToList
        sortedList.Sort()
        For i As Integer = 0 To sortedList.Count - 1
            If sortedList(i) = "" Then
                MainForm.Files.Groups.Add("", "Artists: Unknown")
                Continue For
            End If
            MainForm.Files.Groups.Add(sortedList(i), "Artists: " & sortedList(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, FilesList(i).Artist)
        Next
        MainForm.Files.Sort()
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same pattern as UpdateFilesArtists, keyed by album.
    ''' </summary>
    Public Sub UpdateFilesAlbums()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To FilesList.Count - 1
            If Not tmpList.Contains(FilesList(i).Album) Then
                tmpList.Add(FilesList(i).Album)
            End If
        Next
        Dim sortedList As List(Of String) = tmpList.ToArray.ToList
        sortedList.Sort()
        For i As Integer = 0 To sortedList.Count - 1
            If sortedList(i) = "" Then
                MainForm.Files.Groups.Add("", "Albums: Unknown")
                Continue For
            End If
            MainForm.Files.Groups.Add(sortedList(i), "Albums: " & sortedList(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, FilesList(i).Album)
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same pattern as UpdateFilesArtists, keyed by genre.
    ''' </summary>
    Public Sub UpdateFilesGenres()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To FilesList.Count - 1
            If Not tmpList.Contains(FilesList(i).Genre) Then
                tmpList.Add(FilesList(i).Genre)
            End If
        Next
        Dim sortedList As List(Of String) = tmpList.ToArray.ToList
        sortedList.Sort()
        For i As Integer = 0 To sortedList.Count - 1
            If sortedList(i) = "" Then
                MainForm.Files.Groups.Add("", "Genres: Unknown")
                Continue For
            End If
            MainForm.Files.Groups.Add(sortedList(i), "Genres: " & sortedList(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, FilesList(i).Genre)
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same pattern, keyed by ExtractFileExtension, which keeps case: "MP3" and "mp3" form two
    ''' separate groups.
    ''' </summary>
    Public Sub UpdateFilesExt()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To FilesList.Count - 1
            If Not tmpList.Contains(ExtractFileExtension(FilesList(i).Path)) Then
                tmpList.Add(ExtractFileExtension(FilesList(i).Path))
            End If
        Next
        Dim sortedList As List(Of String) = tmpList.ToArray.ToList
        sortedList.Sort()
        For i As Integer = 0 To sortedList.Count - 1
            If sortedList(i) = "" Then
                MainForm.Files.Groups.Add("", "Extensions: Unknown")
                Continue For
            End If
            MainForm.Files.Groups.Add(sortedList(i), "Extensions: " & sortedList(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, ExtractFileExtension(FilesList(i).Path))
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same pattern, keyed by the Year text.
    ''' </summary>
    Public Sub UpdateFilesYears()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To FilesList.Count - 1
            If Not tmpList.Contains(FilesList(i).Year) Then
                tmpList.Add(FilesList(i).Year)
            End If
        Next
        Dim sortedList As List(Of String) = tmpList.ToArray.ToList
        sortedList.Sort()
        For i As Integer = 0 To sortedList.Count - 1
            If sortedList(i) = "" Then
                MainForm.Files.Groups.Add("", "Years: Unknown")
                Continue For
            End If
            MainForm.Files.Groups.Add(sortedList(i), "Years: " & sortedList(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, FilesList(i).Year)
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Six fixed groups, highest rating first, keyed "5" to "0"; the Byte rating is turned into
    ''' that key text when it is passed to AddItem.
    ''' </summary>
    Public Sub UpdateFilesRatings()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        With MainForm.Files.Groups
            .Add("5", "Ratings: *****")
            .Add("4", "Ratings: ****")
            .Add("3", "Ratings: ***")
            .Add("2", "Ratings: **")
            .Add("1", "Ratings: *")
            .Add("0", "Ratings: Unclasified")
        End With
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, FilesList(i).Rating)
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Groups by the name of the folder directly holding the file, not its full path, so
    ''' "C:\a\rock\x.mp3" and "D:\b\rock\y.mp3" share the group "rock".
    ''' </summary>
    Public Sub UpdateFilesFolders()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To FilesList.Count - 1
            If Not tmpList.Contains(ExtractFolderName(FilesList(i).Path)) Then
                tmpList.Add(ExtractFolderName(FilesList(i).Path))
            End If
        Next
        Dim sortedList As List(Of String) = tmpList.ToArray.ToList
        sortedList.Sort()
        For i As Integer = 0 To sortedList.Count - 1
            If sortedList(i) = "" Then
                MainForm.Files.Groups.Add("", "Folders: Unknown")
                Continue For
            End If
            MainForm.Files.Groups.Add(sortedList(i), "Folders: " & sortedList(i))
        Next
        For i As Integer = 0 To FilesList.Count - 1
            AddItem(i, ExtractFolderName(FilesList(i).Path))
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Shows one artist. The text "Unknown" is matched against "" (untagged), so a file whose
    ''' artist tag is literally "Unknown" is not listed here. The group key is the text received,
    ''' and rows are added under it.
    ''' </summary>
    Public Sub UpdateFilesByArtist(ByVal Artist As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpVar As String
        If Artist = "Unknown" Then
            tmpVar = ""
        Else
            tmpVar = Artist
        End If
        MainForm.Files.Groups.Add(Artist, "Artists: " & Artist)
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Artist = tmpVar Then
                AddItem(i, Artist)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same as UpdateFilesByArtist for albums, including the "Unknown" mapping to "".
    ''' </summary>
    Public Sub UpdateFilesByAlbum(ByVal Album As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpVar As String
        If Album = "Unknown" Then
            tmpVar = ""
        Else
            tmpVar = Album
        End If
        MainForm.Files.Groups.Add(Album, "Albums: " & Album)
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Album = tmpVar Then
                AddItem(i, Album)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same as UpdateFilesByArtist for genres, including the "Unknown" mapping to "".
    ''' </summary>
    Public Sub UpdateFilesByGenre(ByVal Genre As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpVar As String
        If Genre = "Unknown" Then
            tmpVar = ""
        Else
            tmpVar = Genre
        End If
        MainForm.Files.Groups.Add(Genre, "Genres: " & Genre)
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Genre = tmpVar Then
                AddItem(i, Genre)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Matches on the folder name alone (ExtractFolderName), so same-named folders in different
    ''' places are shown together; there is no Unknown mapping here.
    ''' </summary>
    Public Sub UpdateFilesByFolder(ByVal FolderPath As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        MainForm.Files.Groups.Add(FolderPath, "Folders: " & FolderPath)
        For i As Integer = 0 To FilesList.Count - 1
            If ExtractFolderName(FilesList(i).Path) = FolderPath Then
                AddItem(i, FolderPath)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Files with exactly this rating, under a group keyed "0" to "5"; 0 is labeled Unclasified and
    ''' other ratings by stars.
    ''' </summary>
    Public Sub UpdateFilesByRating(ByVal Rating As Byte)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        If Rating = 0 Then
            MainForm.Files.Groups.Add(CStr(Rating), "Ratings: Unclasified")
        Else
            MainForm.Files.Groups.Add(CStr(Rating), "Ratings: " & GetStarsFromRating(Rating))
        End If
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Rating = Rating Then
                AddItem(i, CStr(Rating))
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Same as UpdateFilesByArtist for years, with "Unknown" matching an empty Year.
    ''' </summary>
    Public Sub UpdateFilesByYear(ByVal SelYear As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpVar As String
        If SelYear = "Unknown" Then
            tmpVar = ""
        Else
            tmpVar = SelYear
        End If
        MainForm.Files.Groups.Add(SelYear, "Years: " & SelYear)
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Year = tmpVar Then
                AddItem(i, SelYear)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Makes groups "0" to "n-1", one per PlstByColors index, plus "default". Uncolored entries go
    ''' to default, and a colored entry goes to the group of its color's index. A color missing from
    ''' PlstByColors gives IndexOf -1 and the key "-1", which no group has.
    ''' </summary>
    Public Sub UpdateFilesColors()
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpList As New List(Of String)
        For i As Integer = 0 To PlstByColors.Count - 1
            If Not tmpList.Contains(CStr(i)) Then
                tmpList.Add(CStr(i))
            End If
        Next
        For i As Integer = 0 To tmpList.Count - 1
            MainForm.Files.Groups.Add(tmpList(i), "Colors: #" & tmpList(i))
        Next
        MainForm.Files.Groups.Add("default", "Colors: Default")
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).ColorActive = False Then
                AddItem(i, "default")
            Else
                AddItem(i, CStr(PlstByColors.IndexOf(FilesList(i).ForeColor)))
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' When SelColor has the font color's ARGB value, uncolored entries are shown. Otherwise
    ''' entries whose ForeColor equals SelColor are shown, under the key of its index in
    ''' PlstByColors.
    ''' </summary>
    Public Sub UpdateFilesByColor(ByVal SelColor As Color)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpcolorindex As Integer
        If SelColor.ToArgb = conf_iFontColor Then
            MainForm.Files.Groups.Add("default", "Colors: Default")
            For i As Integer = 0 To FilesList.Count - 1
                If FilesList(i).ColorActive = False Then
                    AddItem(i, "default")
                End If
            Next
        Else
            tmpcolorindex = PlstByColors.IndexOf(SelColor)
            MainForm.Files.Groups.Add(CStr(tmpcolorindex), "Colors: #" & PlstByColors.IndexOf(SelColor))
            For i As Integer = 0 To FilesList.Count - 1
                If FilesList(i).ForeColor = SelColor Then
                    AddItem(i, CStr(tmpcolorindex))
                End If
            Next
        End If
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' One extension, matched with case kept; "Unknown" stands for files with no extension.
    ''' </summary>
    Public Sub UpdateFilesByExt(ByVal Ext As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        Dim tmpVar As String
        If Ext = "Unknown" Then
            tmpVar = ""
        Else
            tmpVar = Ext
        End If
        MainForm.Files.Groups.Add(Ext, "Extensions: " & Ext)
        For i As Integer = 0 To FilesList.Count - 1
            If ExtractFileExtension(FilesList(i).Path) = tmpVar Then
                AddItem(i, Ext)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Files whose GroupName equals GroupName exactly.
    ''' </summary>
    Public Sub UpdateFilesByGroup(ByVal GroupName As String)
        MainForm.TurnOffTimers()
        MainForm.Files.ListViewItemSorter = Nothing
        MainForm.Files.Items.Clear()
        MainForm.Files.Groups.Clear()
        MainForm.Files.Groups.Add(GroupName, "Groups: " & GroupName)
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).GroupName = GroupName Then
                AddItem(i, GroupName)
            End If
        Next
        MainForm.Files.ListViewItemSorter = lvwFilesSorter
        MainForm.Files.Sort()
        MainForm.TurnOnTimers()
    End Sub
    ''' <summary>
    ''' Linear search by album name only; artists are not compared.
    ''' </summary>
    Public Function AlbumsArtistStructContainsAlbum(ByRef ListOfStruct As List(Of AlbumArtist), ByVal AlbumName As String) As Boolean
        For i As Integer = 0 To ListOfStruct.Count - 1
            If ListOfStruct(i).Album = AlbumName Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Lists one row per distinct album name (exact match), with the artist of the first file in
    ''' FilesList that has it, so the same album name by two artists gives one row, and the "" album
    ''' is listed too. After sorting, the row at LvAlbumsSelectedIndex is selected and scrolled into
    ''' view when that index is in range. The index is a position, so after the files change it may
    ''' point at a different album.
    ''' </summary>
    Public Sub UpdateLvAlbums()
        MainForm.TurnOffTimers()
        MainForm.lvAlbums.ListViewItemSorter = Nothing
        MainForm.lvAlbums.Items.Clear()
        Dim albumsList As New List(Of AlbumArtist)
        For i As Integer = 0 To FilesList.Count - 1
            If AlbumsArtistStructContainsAlbum(albumsList, FilesList(i).Album) = False Then
                Dim tmpStruct As New AlbumArtist
                tmpStruct.Album = FilesList(i).Album
                tmpStruct.Artist = FilesList(i).Artist
                albumsList.Add(tmpStruct)

            End If
        Next
        For i As Integer = 0 To albumsList.Count - 1
            Dim tmpLvi As New ListViewItem(albumsList(i).Artist)
            tmpLvi.SubItems.Add(albumsList(i).Album)
            tmpLvi.ForeColor = Color.FromArgb(conf_iFontColor)
            MainForm.lvAlbums.Items.Add(tmpLvi)
        Next
        MainForm.lvAlbums.ListViewItemSorter = lvwLvAlbumsSorter
        MainForm.lvAlbums.Sort()
        If MainForm.LvAlbumsSelectedIndex >= 0 AndAlso MainForm.LvAlbumsSelectedIndex <= MainForm.lvAlbums.Items.Count - 1 Then
            MainForm.lvAlbums.Items(MainForm.LvAlbumsSelectedIndex).Selected = True
            MainForm.lvAlbums.Items(MainForm.LvAlbumsSelectedIndex).EnsureVisible()
        End If
        MainForm.TurnOnTimers()
    End Sub

#End Region

    ''' <summary>
    ''' Zero-pads the ID to five characters: 42 gives "00042". Longer numbers come back unpadded
    ''' because the loop then runs no times, so 123456 stays "123456". Rows show this text, and
    ''' lookups compare against it.
    ''' </summary>
    Public Function FormatID(ByVal ID As Integer) As String
        FormatID = ID
        For i As Integer = 1 To 5 - FormatID.Length
            FormatID = "0" & FormatID
        Next
    End Function
    ''' <summary>
    ''' Case-insensitive substring test of the search box against album, artist, genre, padded ID
    ''' and title; an empty box matches everything. The file name is tried only when artist and
    ''' title are both empty, which is when AddItem shows it. Searching "004" matches ID 4
    ''' ("00004"), IDs 40 to 49 and 400 to 499, among others.
    ''' </summary>
    Public Function SearchFilterMatches(ByVal FilesListIndex As Integer) As Boolean
        With MainForm
            If .tbSearch.Text = "" Then
                Return True
            End If
            If FilesList(FilesListIndex).Album.ToLower.Contains(.tbSearch.Text.ToLower) Then
                Return True
            End If
            If FilesList(FilesListIndex).Artist.ToLower.Contains(.tbSearch.Text.ToLower) Then
                Return True
            End If
            If FilesList(FilesListIndex).Genre.ToLower.Contains(.tbSearch.Text.ToLower) Then
                Return True
            End If
            If FormatID(FilesList(FilesListIndex).ID).ToLower.Contains(.tbSearch.Text.ToLower) Then
                Return True
            End If
            If FilesList(FilesListIndex).Title.ToLower.Contains(.tbSearch.Text.ToLower) Then
                Return True
            End If
            If (FilesList(FilesListIndex).Artist = "") And (FilesList(FilesListIndex).Title = "") Then 'if file has no tagged artist and title
                If ExtractFileName(FilesList(FilesListIndex).Path).ToLower.Contains(.tbSearch.Text.ToLower) Then
                    Return True
                End If
            End If
        End With
        Return False
    End Function
    ''' <summary>
    ''' Adds FilesList(FilesListIndex) as a row of seven columns: padded ID, "artist - title" (or
    ''' the file name when both are empty), album, genre, stars, extension and times played. Rows
    ''' failing the search are skipped. The group GroupName must already exist in the view for the
    ''' row to join it. In Auto mode, a row passing MainForm.CheckItemRestrictions is bold.
    ''' </summary>
    Public Sub AddItem(ByVal FilesListIndex As Integer, ByVal GroupName As String)
        If Not (SearchFilterMatches(FilesListIndex)) Then Exit Sub
        Dim LVwItem As New ListViewItem(FormatID(FilesList(FilesListIndex).ID))
        If (FilesList(FilesListIndex).Artist = "") And (FilesList(FilesListIndex).Title = "") Then 'if file has no tagged artist and title
            LVwItem.SubItems.Add(ExtractFileName(FilesList(FilesListIndex).Path))
        Else
            LVwItem.SubItems.Add(FilesList(FilesListIndex).Artist & " - " & FilesList(FilesListIndex).Title)
        End If
        LVwItem.SubItems.Add(FilesList(FilesListIndex).Album)
        LVwItem.SubItems.Add(FilesList(FilesListIndex).Genre)
        LVwItem.SubItems.Add(GetStarsFromRating(FilesList(FilesListIndex).Rating))
        LVwItem.SubItems.Add(ExtractFileExtension(FilesList(FilesListIndex).Path))
        LVwItem.SubItems.Add(CStr(FilesList(FilesListIndex).PlayedTimes))

        If Methods.EnqueuingEnabled = EnqState.Auto Then
            If MainForm.CheckItemRestrictions(FilesListIndex) Then LVwItem.Font = New Font(MainForm.Files.Font, FontStyle.Bold)
        End If


        If FilesList(FilesListIndex).ColorActive = True Then
            LVwItem.ForeColor = FilesList(FilesListIndex).ForeColor
        Else
            LVwItem.ForeColor = Color.FromArgb(conf_iFontColor)

        End If
        LVwItem.Group = MainForm.Files.Groups.Item(GroupName)
        UpdateIconForItem(LVwItem, FilesList(FilesListIndex).Path)
        MainForm.Files.Items.Add(LVwItem)
        Threading.Thread.CurrentThread.Join(0)
    End Sub
    ''' <summary>
    ''' Icons are cached in FilesImageList under the extension, so the first file of an extension
    ''' supplies the icon for later ones. When adding fails, the key is still set and the next file
    ''' with that extension tries again. Does nothing while icons are turned off.
    ''' </summary>
    Public Sub UpdateIconForItem(ByRef lviItem As ListViewItem, ByVal PathToFile As String)
        If conf_bShowIcons = True Then
            Dim ext As String = ExtractFileExtension(PathToFile)
            If Not MainForm.FilesImageList.Images.ContainsKey(ext) Then
                Try
                    MainForm.FilesImageList.Images.Add(ext, GetIcon(PathToFile))
                Catch ex As Exception

                End Try
            End If
            lviItem.ImageKey = ext
        End If
    End Sub
    ''' <summary>
    ''' Keeps the saved window usable. The size is raised to MinimumSize, and the position is
    ''' centered on the primary screen's working area when at most 50 pixels would stay visible at
    ''' the left or top, or when the window starts within 10 pixels of the right or bottom edge.
    ''' Example: width 600 and left -560 gives -560 &lt;= -550, so left becomes (working width -
    ''' 600) / 2.
    ''' </summary>
    Public Sub CheckMainFormSizeConfs()
        With MainForm
            If conf_iMainFormWidth < .MinimumSize.Width Then
                conf_iMainFormWidth = .MinimumSize.Width
            End If
            If conf_iMainFormHeight < .MinimumSize.Height Then
                conf_iMainFormHeight = .MinimumSize.Height
            End If
            If conf_iMainFormLeft <= -conf_iMainFormWidth + 50 Then
                conf_iMainFormLeft = CInt((Screen.PrimaryScreen.WorkingArea.Width - conf_iMainFormWidth) / 2)
            End If
            If conf_iMainFormTop <= -conf_iMainFormHeight + 50 Then
                conf_iMainFormTop = CInt((Screen.PrimaryScreen.WorkingArea.Height - conf_iMainFormHeight) / 2)
            End If
            If conf_iMainFormLeft >= Screen.PrimaryScreen.WorkingArea.Width - 10 Then
                conf_iMainFormLeft = CInt((Screen.PrimaryScreen.WorkingArea.Width - conf_iMainFormWidth) / 2)
            End If
            If conf_iMainFormTop >= Screen.PrimaryScreen.WorkingArea.Height - 10 Then
                conf_iMainFormTop = CInt((Screen.PrimaryScreen.WorkingArea.Height - conf_iMainFormHeight) / 2)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Keeps the characters whose Asc code is 32 to 126, in order, and drops NUL and control
    ''' characters such as tab (9) and line feed (10); AppendFileToList applies it to tag text
    ''' before storing it.
    ''' </summary>
    Public Function FixString(ByVal InStr As String) As String
        'characters allowed in FixString: ASCII 32 to 126
        FixString = ""
        Dim i As Integer
        Dim n As Integer
        For i = 0 To InStr.Length - 1
            If InStr(i) <> ChrW(0) Then
                n = 0
                n = Asc(InStr(i))
                If n >= 32 And n <= 126 Then
                    FixString = FixString & InStr(i)
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Explorer visual style on NT 6 and later, and double buffering on any system.
    ''' </summary>
    Public Sub UpdateListViewStyles(ByRef ListViewControl As ListView)

        If (Environment.OSVersion.Platform = PlatformID.Win32NT) And (Environment.OSVersion.Version.Major >= 6) Then
            SetWindowTheme(ListViewControl.Handle, "explorer", Nothing)
        End If
        SendMessage(CInt(ListViewControl.Handle), LVM_SETEXTENDEDLISTVIEWSTYLE, LVS_EX_DOUBLEBUFFER, LVS_EX_DOUBLEBUFFER)
    End Sub
    ''' <summary>
    ''' Tests membership with Equals, which for strings is exact and case-sensitive, so callers
    ''' lowercase first. Where must not contain Nothing.
    ''' </summary>
    Public Function ArrayContains(ByVal Where As Object(), ByVal What As Object) As Boolean
        For i As Integer = 0 To Where.Length - 1
            If Where(i).Equals(What) Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Creates a non-recursive watcher for each folder in where, after first doing the same
    ''' recursively for all folders below it, so the deepest folders are added first. An exception
    ''' from GetDirectories, for a folder without access for instance, reaches the caller.
    ''' </summary>
    Public Sub AddSubfolderFSWatch(ByVal where As String())
        For i As Integer = 0 To where.Length - 1
            AddSubfolderFSWatch(IO.Directory.GetDirectories(where(i)))
            Dim fs As New IO.FileSystemWatcher(where(i))
            fs.SynchronizingObject = MainForm
            AddHandler fs.Created, AddressOf FSWatch_NewFileFound
            AddHandler fs.Deleted, AddressOf FSWatch_FileDeleted
            AddHandler fs.Renamed, AddressOf FSWatch_FileRenamed
            fs.EnableRaisingEvents = True
            FSWatchers.Add(fs)
        Next
    End Sub
    ''' <summary>
    ''' Each monitored folder gets one watcher, which sees only entries directly in that folder, and
    ''' with Subfolders one more for each folder below it. The old watchers are disposed, so a
    ''' folder no longer monitored raises nothing.
    ''' </summary>
    Public Sub UpdateFSWatchers()
        For Each fs As IO.FileSystemWatcher In FSWatchers
            fs.Dispose()
        Next
        FSWatchers.Clear()
        For i As Integer = 0 To MonitoredFolders.Count - 1
            ' A monitored folder removed from disk (say, since the list was saved) is not watched.
            If Not IO.Directory.Exists(MonitoredFolders(i).Path) Then Continue For
            Dim fs As New IO.FileSystemWatcher(MonitoredFolders(i).Path)
            fs.SynchronizingObject = MainForm
            AddHandler fs.Created, AddressOf FSWatch_NewFileFound
            AddHandler fs.Deleted, AddressOf FSWatch_FileDeleted
            AddHandler fs.Renamed, AddressOf FSWatch_FileRenamed
            fs.EnableRaisingEvents = True
            FSWatchers.Add(fs)
            If MonitoredFolders(i).Subfolders Then AddSubfolderFSWatch(IO.Directory.GetDirectories(MonitoredFolders(i).Path))
        Next
    End Sub
    ''' <summary>
    ''' Adds PathToFile to the library unless an entry with exactly the same path, case included,
    ''' already exists. New entries go to GroupName ("[Imported]" unless given), unrated, never played
    ''' and uncolored.
    ''' </summary>
    Public Sub AppendFileToList(ByVal PathToFile As String, Optional ByVal GroupName As String = ImportedFilesDefaultGrp)
        Dim FileExists As Boolean = False
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Path = PathToFile Then
                FileExists = True
                Exit For
            End If
        Next
        If Not FileExists Then ' avoids duplicates in DPC

            Dim exten As String = ExtractFileExtension(PathToFile)
            Dim newID As Integer = FindNextFreeID()
            Dim tmpFilesStruct As New FilesStruct
            ' The group is created on first use, both in the view and in the parallel
            ' PlstByGroups lists, enabled for enqueuing, and the group controls are refreshed.
            If Not PlstByGroups.Contains(GroupName) Then
                MainForm.Files.Groups.Add(GroupName, GroupName)
                ' The status bar shows the view's group count after the new group is added.
                MainForm.tsslGroupsCount.Text = MainForm.Files.Groups.Count
                PlstByGroups.Add(GroupName)
                PlstByGroupsBoolean.Add(True)
                If Not PlstByGroupsForm Is Nothing Then
                    PlstByGroupsForm.UpdatePlstByGroupForm()
                End If
                UpdateRtbPlstByGroups()
                UpdateLvPlstRestrictions()
                MainForm.UpdateGroupsControls()
            End If
            Dim tmpID3v1 As IdSharp.Tagging.ID3v1.IID3v1
            Dim tmpID3v2 As IdSharp.Tagging.ID3v2.IID3v2
            ' Only .mp3 files, in any case, are read for tags; other files get empty tags.
            If exten.ToLower <> "mp3" Then
                With tmpFilesStruct
                    .ID = newID
                    .Title = ""
                    .Artist = ""
                    .Album = ""
                    .Genre = ""
                    .Rating = 0
                    .PlayedTimes = 0
                    .Path = PathToFile
                    .GroupName = GroupName
                    .ForeColor = Color.FromArgb(conf_iFontColor)
                    .ColorActive = False
                    .Year = ""
                End With
            Else 'mp3
                Dim tagExists As Boolean
                ' A failed first check is retried once after three seconds; a second failure
                ' propagates to the caller.
                Try
                    tagExists = IdSharp.Tagging.ID3v2.ID3v2Helper.DoesTagExist(PathToFile)
                Catch ex As Exception
                    Threading.Thread.Sleep(3000)
                    tagExists = IdSharp.Tagging.ID3v2.ID3v2Helper.DoesTagExist(PathToFile)
                End Try
                ' An ID3v2 tag is preferred; ID3v1 is read only when no ID3v2 tag exists.
                If tagExists Then
                    tmpID3v2 = IdSharp.Tagging.ID3v2.ID3v2Helper.CreateID3v2(PathToFile)
                    With tmpFilesStruct
                        .ID = newID
                        .Title = tmpID3v2.Title
                        .Artist = tmpID3v2.Artist
                        .Album = tmpID3v2.Album
                        .Genre = tmpID3v2.Genre

                        ' Tag fields can be Nothing, which becomes ""; present values are passed
                        ' through FixString.
                        If .Title Is Nothing Then
                            .Title = ""
                        Else
                            .Title = FixString(.Title)
                        End If
                        If .Artist Is Nothing Then
                            .Artist = ""
                        Else
                            .Artist = FixString(.Artist)
                        End If
                        If .Album Is Nothing Then
                            .Album = ""
                        Else
                            .Album = FixString(.Album)
                        End If
                        If .Genre Is Nothing Then
                            .Genre = ""
                        Else
                            .Genre = FixString(.Genre)
                        End If

                        .Rating = 0
                        .PlayedTimes = 0
                        .Path = PathToFile
                        .GroupName = GroupName
                        .ForeColor = Color.FromArgb(conf_iFontColor)
                        .ColorActive = False
                        ' VB treats Nothing as equal to "" in this comparison, so a missing year
                        ' also yields "".
                        If tmpID3v2.Year <> "" Then
                            .Year = tmpID3v2.Year
                        Else
                            .Year = ""
                        End If
                    End With
                ElseIf IdSharp.Tagging.ID3v1.ID3v1Helper.DoesTagExist(PathToFile) Then
                    tmpID3v1 = IdSharp.Tagging.ID3v1.ID3v1Helper.CreateID3v1(PathToFile)
                    With tmpFilesStruct
                        .ID = newID
                        .Title = tmpID3v1.Title
                        .Artist = tmpID3v1.Artist
                        .Album = tmpID3v1.Album
                        ' ID3v1 stores a genre number, which GenreHelper turns into a name.
                        .Genre = IdSharp.Tagging.ID3v1.GenreHelper.GenreByIndex(tmpID3v1.GenreIndex)

                        If .Title Is Nothing Then
                            .Title = ""
                        Else
                            .Title = FixString(.Title)
                        End If
                        If .Artist Is Nothing Then
                            .Artist = ""
                        Else
                            .Artist = FixString(.Artist)
                        End If
                        If .Album Is Nothing Then
                            .Album = ""
                        Else
                            .Album = FixString(.Album)
                        End If
                        If .Genre Is Nothing Then
                            .Genre = ""
                        Else
                            .Genre = FixString(.Genre)
                        End If

                        .Rating = 0
                        .PlayedTimes = 0
                        .Path = PathToFile
                        .GroupName = GroupName
                        .ForeColor = Color.FromArgb(conf_iFontColor)
                        .ColorActive = False
                        If tmpID3v1.Year <> "" Then
                            .Year = tmpID3v1.Year
                        Else
                            .Year = ""
                        End If
                    End With
                Else
                    With tmpFilesStruct
                        .ID = newID
                        .Title = ""
                        .Artist = ""
                        .Album = ""
                        .Genre = ""
                        .Rating = 0
                        .PlayedTimes = 0
                        .Path = PathToFile
                        .GroupName = GroupName
                        .ForeColor = Color.FromArgb(conf_iFontColor)
                        .ColorActive = False
                        .Year = ""
                    End With
                End If
            End If
            FilesList.Add(tmpFilesStruct)
            ' The new entry is found by its ID, which FindNextFreeID made unique.
            AddItem(FindIndexByIDInFilesList(tmpFilesStruct.ID), tmpFilesStruct.GroupName)
            ' Re-sorts with whatever sorter the view has attached.
            MainForm.Files.Sort()
        End If
        Threading.Thread.CurrentThread.Join(0)
    End Sub
    ''' <summary>
    ''' Exact, case-sensitive path search; returns -1 when absent.
    ''' </summary>
    Public Function FindIndexByPathInFilesList(ByVal sPath As String) As Integer
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Path = sPath Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Removes the first row showing the entry's padded ID, if one is shown, then the entry itself.
    ''' Later FilesList positions shift down by one, so stored positions such as NotExistIndexes go
    ''' stale.
    ''' </summary>
    Public Sub DeleteFileFromList(ByVal PathToFile As String) 'this function only deletes it from list, no instead from hard disk
        Dim index As Integer = FindIndexByPathInFilesList(PathToFile)
        If index >= 0 Then
            For i As Integer = 0 To MainForm.Files.Items.Count - 1
                If MainForm.Files.Items(i).Text = FormatID(FilesList(index).ID) Then
                    MainForm.Files.Items(i).Remove()
                    Exit For
                End If
            Next
            FilesList.RemoveAt(index)
        End If
    End Sub
    ''' <summary>
    ''' Updates the first entry with PathBefore, keeping its ID, tags and group. The displayed name
    ''' is updated only for untagged entries, the only rows that show the file name.
    ''' </summary>
    Public Sub ChangePathInList(ByVal PathBefore As String, ByVal PathAfter As String)
        Dim tmpFilesStruct As FilesStruct
        For i As Integer = 0 To FilesList.Count - 1
            If FilesList(i).Path = PathBefore Then
                tmpFilesStruct = FilesList(i)
                tmpFilesStruct.Path = PathAfter
                If tmpFilesStruct.Artist = "" And tmpFilesStruct.Title = "" Then
                    For x As Integer = 0 To MainForm.Files.Items.Count - 1
                        If MainForm.Files.Items(x).Text = FormatID(tmpFilesStruct.ID) Then
                            MainForm.Files.Items(x).SubItems(1).Text = ExtractFileName(tmpFilesStruct.Path)
                        End If
                    Next
                End If
                FilesList(i) = tmpFilesStruct
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The handlers only add paths to the pending lists; they do not touch FilesList or any
    ''' control. The watchers raise them on MainForm's thread (SynchronizingObject), so the
    ''' updater timers there never meet a list that another thread is filling.
    ''' </summary>
    Public Sub FSWatch_NewFileFound(ByVal sender As Object, ByVal e As IO.FileSystemEventArgs)
        ' Exists is False for a folder and for a file already gone again, as a temporary one.
        If IO.File.Exists(e.FullPath) Then
            FilesCreatedList.Add(e.FullPath)
        End If
    End Sub
    ''' <summary>
    ''' Deletions are queued unless the path is listed in FilesDeletedPermInDPC. A listed occurrence
    ''' absorbs this one event and is removed, so a path listed once that is deleted twice queues
    ''' only the second event.
    ''' </summary>
    Public Sub FSWatch_FileDeleted(ByVal sender As Object, ByVal e As IO.FileSystemEventArgs)
        If Not FilesDeletedPermInDPC.Contains(e.FullPath) Then
            FilesDeletedList.Add(e.FullPath)

        Else
            FilesDeletedPermInDPC.Remove(e.FullPath)
        End If
    End Sub
    ''' <summary>
    ''' Queued only when the new path is an existing file, so folder renames are not queued.
    ''' </summary>
    Public Sub FSWatch_FileRenamed(ByVal sender As Object, ByVal e As IO.RenamedEventArgs)
        If IO.File.Exists(e.FullPath) Then
            Dim tmpFileStruct As FileRenamedStruct
            tmpFileStruct.NewPath = e.FullPath
            tmpFileStruct.OldPath = e.OldFullPath
            FilesRenamedList.Add(tmpFileStruct)

        End If
    End Sub
    ''' <summary>
    ''' Writes the current playlist as plst.m3u in ConfigDir through PlaylistForm.
    ''' </summary>
    Public Sub SavePlaylistBackup()
        PlaylistForm.SavePlaylistAsM3U(ConfigDir & PlaylistBackupFile)
    End Sub
#End Region
End Module
