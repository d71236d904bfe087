Imports System.IO

''' <summary>
''' Drives the playlist window through its menu items and public methods: layout from the
''' configuration, adding, removing, moving, sorting and shuffling entries, saving and opening M3U
''' and PLS files, and the links back to the main list and to Winamp. Column 3 of lvPlst holds each
''' entry's path, which Paths reads.
''' </summary>
Public Class PlaylistTests
    ''' <summary>
    ''' Runs Body with the playlist window shown (its Load run) and holding these files, then hides
    ''' it again, as main.cfg expects.
    ''' </summary>
    Private Shared Sub WithPlaylist(ByVal Files As String(), ByVal Body As Action(Of PlaylistForm))
        OnUi(Sub()
                 LoadedMainForm()
                 Dim Form As PlaylistForm = DynamicPlaylistCreator.My.MyProject.Forms.PlaylistForm
                 Form.Show()
                 ' Pending window messages from showing the form are processed before the list is
                 ' touched.
                 Application.DoEvents()
                 ' The form is the shared My.Forms instance, so entries left by an earlier test
                 ' are cleared before the given files are added.
                 Form.lvPlst.Items.Clear()
                 Form.AddFiles(Files)
                 Try
                     Body(Form)
                 Finally
                     ' Runs even when an assertion in Body fails, so the next test gets an empty,
                     ' hidden window.
                     Form.lvPlst.Items.Clear()
                     Form.Hide()
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Column 3, in list order: what Manual enqueuing reads.
    ''' </summary>
    Private Shared Function Paths(ByVal Form As PlaylistForm) As String()
        Return Form.lvPlst.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(3).Text).ToArray()
    End Function

    ''' <summary>
    ''' Each row's selection is set from membership, so exactly the given rows end up selected.
    ''' </summary>
    Private Shared Sub SelectOnly(ByVal Form As PlaylistForm, ParamArray Indexes As Integer())
        For Each Item As ListViewItem In Form.lvPlst.Items
            Item.Selected = Indexes.Contains(Item.Index)
        Next
    End Sub

    ''' <summary>
    ''' Puts a library track straight into FilesList with no file behind it; its title "T" &amp; ID
    ''' makes "A - T1" for ID 1.
    ''' </summary>
    Private Shared Sub AddTrack(ByVal ID As Integer, ByVal FilePath As String, ByVal Artist As String, ByVal Album As String)
        FilesList.Add(New FilesStruct With {.ID = ID, .Path = FilePath, .Artist = Artist, .Title = "T" & ID, .Album = Album})
    End Sub

    <Fact>
    Public Sub TheWindowTakesItsPlaceSizeAndColumnWidthsFromTheConfiguration()
        WithPlaylist({}, Sub(Form)
                             ' Position, size and column widths must equal the configuration
                             ' values.
                             Assert.Equal(New Rectangle(conf_iPlstWndPosX, conf_iPlstWndPosY, conf_iPlstWndWidth, conf_iPlstWndHeight), Form.Bounds)
                             Assert.Equal({conf_iPlstWndCol0Width, conf_iPlstWndCol1Width, conf_iPlstWndCol2Width, conf_iPlstWndCol3Width},
                                          Form.lvPlst.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Width))
                         End Sub)
    End Sub

    <Fact>
    Public Sub AddingTwoSelectedDpcTracksAndAnExternalFileListsThree()
        ' The external file is made outside the UI call; only its path is used below.
        Dim External As String = MakeMp3(Path.Combine(NewTempFolder(), "outside.mp3"))
        WithPlaylist({}, Sub(Form)
                             ClearEverything()
                             AddTrack(1, "/m/a.mp3", "A", "X")
                             AddTrack(2, "/m/b.mp3", "B", "Y")
                             AddTrack(3, "/m/c.mp3", "C", "Z")
                             ' Rows for IDs 1 and 3 are added to the main Files list in the
                             ' formatted ID text and selected; Add Internal is expected to add
                             ' exactly those library tracks.
                             For Each ID As Integer In {1, 3}
                                 LoadedMainForm().Files.Items.Add(FormatID(ID)).Selected = True
                             Next
                             Form.tsmiAddInternal.PerformClick()
                             Form.AddFiles({External})
                             Assert.Equal({"/m/a.mp3", "/m/c.mp3", External}, Paths(Form))
                             ' A library entry shows its ID, "Artist - Title" and album.
                             Assert.Equal({"00001", "A - T1", "X"}, Form.lvPlst.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(s) s.Text))
                             ' A file outside the library has no ID and no album, and shows only
                             ' its file name.
                             Assert.Equal({"", "outside.mp3", ""}, Form.lvPlst.Items(2).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(s) s.Text))
                             ' FilesList is cleared again so these path-only tracks do not reach
                             ' later tests.
                             ClearEverything()
                         End Sub)
    End Sub

    <Fact>
    Public Sub RemoveTakesTheSelectedEntriesAndWithNoneSelectedNothing()
        WithPlaylist({"/m/a", "/m/b", "/m/c"}, Sub(Form)
                                                   ' With nothing selected, Remove leaves all three
                                                   ' entries.
                                                   Form.tsmiRemove.PerformClick()
                                                   Assert.Equal(3, Form.lvPlst.Items.Count)
                                                   SelectOnly(Form, 0, 2)
                                                   Form.tsmiRemove.PerformClick()
                                                   Assert.Equal({"/m/b"}, Paths(Form))
                                               End Sub)
    End Sub

    <Fact>
    Public Sub MovingKeepsTheSelectionAndManualEnqueuingReadsTheNewOrder()
        WithPlaylist({"/m/a", "/m/b", "/m/c", "/m/d"}, Sub(Form)
                                                           SelectOnly(Form, 0, 2)
                                                           ' False moves up: "a" cannot rise from the top, so
                                                           ' it stays, while "c" passes "b".
                                                           Form.MoveSelected(False) ' "a" is at the top already
                                                           Assert.Equal({"/m/a", "/m/c", "/m/b", "/m/d"}, Paths(Form))
                                                           ' Down twice from a,c,b,d with rows 0 and 1
                                                           ' selected: the first step gives b,a,c,d and the
                                                           ' second gives b,d,a,c, with the selection following
                                                           ' to rows 2 and 3.
                                                           Form.MoveSelected(True)
                                                           Form.MoveSelected(True)
                                                           Assert.Equal({"/m/b", "/m/d", "/m/a", "/m/c"}, Paths(Form))
                                                           ' To top and to bottom keep the selected entries'
                                                           ' relative order and their selection, which ends on
                                                           ' rows 2 and 3.
                                                           Form.tsmiMoveToTop.PerformClick()
                                                           Assert.Equal({"/m/a", "/m/c", "/m/b", "/m/d"}, Paths(Form))
                                                           Form.tsmiMoveToBottom.PerformClick()
                                                           Assert.Equal({"/m/b", "/m/d", "/m/a", "/m/c"}, Paths(Form))
                                                           Assert.Equal({2, 3}, Form.lvPlst.SelectedIndices.Cast(Of Integer)())
                                                       End Sub)
    End Sub

    <Fact>
    Public Sub SortMenuSortsByIdAuthorAlbumAndFolderBothWays()
        OnUi(Sub()
                 LoadedMainForm()
                 ClearEverything()
                 ' IDs 2, 3, 1, artists Cc, aa, Bb, albums bb, Cc, aa and folders y, x, z, for
                 ' files named a, b and c; the playlist below uses these paths, so each entry has
                 ' library data to sort by.
                 AddTrack(2, "/m/y/a.mp3", "Cc", "bb")
                 AddTrack(3, "/m/x/b.mp3", "aa", "Cc")
                 AddTrack(1, "/m/z/c.mp3", "Bb", "aa")
             End Sub)
        WithPlaylist({"/m/y/a.mp3", "/m/x/b.mp3", "/m/z/c.mp3"},
                     Sub(Form)
                         Dim Check = Sub(Item As ToolStripMenuItem, Expected As String)
                                         Item.PerformClick()
                                         ' p(p.Length - 5) is the character before ".mp3", the
                                         ' file's letter, so each order reads as three letters.
                                         Assert.Equal(Expected, String.Concat(Paths(Form).Select(Function(p) p(p.Length - 5))))
                                     End Sub
                         ' ID ascending: c=1, a=2, b=3 gives "cab"; the second item of each pair
                         ' sorts descending.
                         Check(Form.IDToolStripMenuItem, "cab")
                         Check(Form.IDToolStripMenuItem1, "bac")
                         ' Author ascending gives aa(b), Bb(c), Cc(a) = "bca", so case is ignored;
                         ' an ordinal sort would put "aa" last.
                         Check(Form.AuthorToolStripMenuItem, "bca")
                         Check(Form.AuthorToolStripMenuItem1, "acb")
                         ' Album ascending: aa(c), bb(a), Cc(b) = "cab", again without regard to
                         ' case.
                         Check(Form.AlbumToolStripMenuItem, "cab")
                         Check(Form.AlbumToolStripMenuItem1, "bac")
                         ' Folder ascending: x(b), y(a), z(c) = "bac".
                         Check(Form.FolderToolStripMenuItem, "bac")
                         Check(Form.FolderToolStripMenuItem1, "cab")
                         ClearEverything()
                     End Sub)
    End Sub

    <Fact>
    Public Sub ShuffleKeepsTheEntriesAndReverseReversesThem()
        ' Twenty entries make a shuffle that returns the same order very unlikely (1 in 20!), so
        ' the NotEqual check is stable.
        Dim Files As String() = Enumerable.Range(1, 20).Select(Function(i) "/m/" & i).ToArray()
        WithPlaylist(Files, Sub(Form)
                                Form.tsmiRand.PerformClick()
                                ' Sorted both ways, the lists must match: a shuffle neither loses
                                ' nor duplicates entries.
                                Assert.Equal(Files.OrderBy(Function(f) f), Paths(Form).OrderBy(Function(f) f))
                                Assert.NotEqual(Files, Paths(Form))
                                Dim Shuffled As String() = Paths(Form)
                                Form.tsmiRev.PerformClick()
                                Assert.Equal(Shuffled.Reverse(), Paths(Form))
                            End Sub)
    End Sub

    <Fact>
    Public Sub SavedM3UAndPLSOpenAgainWithTheSameEntries()
        Dim Folder As String = NewTempFolder()
        ' The names hold a space, an "=" and a non-ASCII letter, to check that both formats keep
        ' them through a save and reopen.
        WithPlaylist({"/m/a b.mp3", "/m/c=d.mp3", "/m/é.mp3"}, Sub(Form)
                                                                  Dim Saved As String() = Paths(Form)
                                                                  Form.SavePlaylistAsM3U(Path.Combine(Folder, "l.m3u"))
                                                                  Form.SavePlaylistAsPLS(Path.Combine(Folder, "l.pls"))
                                                                  ' The list is cleared before each reopen, so the
                                                                  ' entries can only come from the saved files.
                                                                  Form.tsmiClrPlst.PerformClick()
                                                                  Assert.Empty(Paths(Form))
                                                                  Form.OpenPlaylist(Path.Combine(Folder, "l.m3u"))
                                                                  Assert.Equal(Saved, Paths(Form))
                                                                  Form.OpenPlaylist(Path.Combine(Folder, "l.pls"))
                                                                  Assert.Equal(Saved, Paths(Form))
                                                              End Sub)
        ' The fifth line of the PLS file must keep everything after the first "=" as the path,
        ' including the "=" inside it.
        Assert.Equal("File2=/m/c=d.mp3", File.ReadAllLines(Path.Combine(Folder, "l.pls"))(4))
    End Sub

    <Fact>
    Public Sub M3UWithRelativePathsAndCommentsOpensTheFilesBesideIt()
        Dim Folder As String = NewTempFolder()
        ' Holds the header, an EXTINF comment, a relative name, a blank line, a subfolder with a
        ' backslash, a parent-folder path and an absolute path.
        File.WriteAllLines(Path.Combine(Folder, "l.m3u"), {"#EXTM3U", "#EXTINF:10,A - B", "a.mp3", "", "sub\b.mp3", "../c.mp3", "/abs/d.mp3"})
        WithPlaylist({}, Sub(Form)
                             Form.OpenPlaylist(Path.Combine(Folder, "l.m3u"))
                             ' Relative paths are resolved beside the playlist, the backslash
                             ' becomes the platform's separator, ".." is resolved to the parent
                             ' folder, the absolute path is kept, and comment and blank lines give
                             ' no entries.
                             Assert.Equal({Path.Combine(Folder, "a.mp3"), Path.Combine(Folder, "sub", "b.mp3"),
                                           Path.Combine(Path.GetDirectoryName(Folder), "c.mp3"), "/abs/d.mp3"}, Paths(Form))
                         End Sub)
    End Sub

    <Fact>
    Public Sub PLSWithMissingEntriesOpensTheOnesThereInNumberOrder()
        Dim Folder As String = NewTempFolder()
        ' Holds a comment, File3 before File1 with File2 and File4 missing, and keys "File" and
        ' "FileX" with no number; NumberOfEntries says 4.
        File.WriteAllLines(Path.Combine(Folder, "l.pls"), {"[playlist]", "; comment", "File3=c.mp3", "File1=/m/a.mp3", "Title1=A",
                                                           "File=x.mp3", "FileX=y.mp3", "NumberOfEntries=4", "Version=2"})
        WithPlaylist({"/m/old"}, Sub(Form)
                                     Form.OpenPlaylist(Path.Combine(Folder, "l.pls"))
                                     ' Opening replaces "/m/old"; only the numbered File keys give
                                     ' entries, ordered by number (1 then 3), and the relative one
                                     ' is resolved beside the playlist.
                                     Assert.Equal({"/m/a.mp3", Path.Combine(Folder, "c.mp3")}, Paths(Form))
                                 End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyListSavesAndOpensEmpty()
        Dim Folder As String = NewTempFolder()
        WithPlaylist({}, Sub(Form)
                             Form.SavePlaylistAsM3U(Path.Combine(Folder, "e.m3u"))
                             Form.SavePlaylistAsPLS(Path.Combine(Folder, "e.pls"))
                             ' An entry is added before each open, so the empty result shows that
                             ' opening replaces the list rather than appending to it.
                             Form.AddFiles({"/m/a"})
                             Form.OpenPlaylist(Path.Combine(Folder, "e.m3u"))
                             Assert.Empty(Paths(Form))
                             Form.AddFiles({"/m/a"})
                             Form.OpenPlaylist(Path.Combine(Folder, "e.pls"))
                             Assert.Empty(Paths(Form))
                         End Sub)
        ' An empty M3U holds only its header line.
        Assert.Equal({"#EXTM3U"}, File.ReadAllLines(Path.Combine(Folder, "e.m3u")))
    End Sub

    <Fact>
    Public Sub SelectInDpcShowsAllFilesAndSelectsTheTrack()
        WithPlaylist({}, Sub(Form)
                             Dim Main As MainForm = LoadedLibrary()
                             ' Another node is viewed first, so Select in DPC must switch the main
                             ' list back to All Files before selecting the track.
                             Pick(Main, "nodeArtists", "Abba")
                             Form.AddFiles({FilesList(1).Path})
                             SelectOnly(Form, 0)
                             Form.tsmiSelectInDPC.PerformClick()
                             Assert.Equal("nodeAllFiles", Main.TreeView1.SelectedNode.Name)
                             ' The entry is FilesList(1)'s path, and the main list must end with
                             ' just that track, ID 2, selected.
                             Assert.Equal("2", Selected(Main))
                         End Sub)
    End Sub

    <Fact>
    Public Sub PlayingAnEntryMakesWinampPlayIt()
        Dim Track As String = MakeMp3(Path.Combine(NewTempFolder(), "played.mp3"))
        WithPlaylist({"/m/a.mp3", Track}, Sub(Form)
                                              ' Winamp is started here and closed with /CLOSE
                                              ' after WithPlaylist returns, outside the UI call.
                                              RunWinamp("")
                                              SelectOnly(Form, 1)
                                              Form.tsmiPlay.PerformClick()
                                              Assert.Equal("PLAYING", WinAMP_GetStatus())
                                              ' The expected title names "played", so the second
                                              ' entry was the one sent, not the unplayable first
                                              ' path.
                                              Assert.Equal("1. played - Winamp", WinAMP_GetWindowTitle())
                                          End Sub)
        RunWinamp("/CLOSE")
    End Sub
End Class
