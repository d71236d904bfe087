Imports System.IO
Imports System.Reflection

''' <summary>
''' A small library for the browse and select tests: IDs 1 to 5, with different artists, albums,
''' genres, years, ratings, times played and extensions (4 is an untagged mp3, 5 a text file).
''' </summary>
Friend Module LibraryFixture
    ''' <summary>
    ''' Builds the same five-track library for every test. It clears shared state, adds the files,
    ''' sets fixed ratings and play counts, refreshes the count and the tree, shows All Files and
    ''' sorts column 0 ascending, so the list starts as 1,2,3,4,5.
    ''' </summary>
    Public Function LoadedLibrary() As MainForm
        Dim Form As MainForm = LoadedMainForm()
        ' The shared state is emptied first; the tests below expect these five files to get IDs 1
        ' to 5.
        ClearEverything()
        ' An empty search box keeps the filter from hiding any track.
        Form.tbSearch.Text = ""
        Dim Dir As String = NewTempFolder()
        AppendFileToList(MakeMp3(Path.Combine(Dir, "a.mp3"), "Alpha", "Abba", "Gold", "Pop", 1992))
        AppendFileToList(MakeMp3(Path.Combine(Dir, "b.mp3"), "Beta", "Beatles", "Help", "Rock", 1965))
        AppendFileToList(MakeMp3(Path.Combine(Dir, "c.mp3"), "Gamma", "Beatles", "Abbey", "Rock", 1969))
        ' Made with no tag values, so the tree files it under Unknown as artist and year.
        AppendFileToList(MakeMp3(Path.Combine(Dir, "d.mp3")))
        ' A non-audio file, listed under Other and under the extension txt.
        File.WriteAllText(Path.Combine(Dir, "e.txt"), "text")
        AppendFileToList(Path.Combine(Dir, "e.txt"))
        ' Index i takes the i-th value of each array: ID 2 (index 1) gets rating 5 and 9 plays,
        ' and ID 3 gets rating 0 and 0 plays.
        For i As Integer = 0 To 4
            Dim Track As FilesStruct = FilesList(i)
            Track.Rating = {3, 5, 0, 1, 0}(i)
            Track.PlayedTimes = {2, 9, 0, 4, 1}(i)
            FilesList(i) = Track
        Next
        ' Runs one tick of the count timer now, instead of waiting for it.
        Raise(Form.FilesCountChangesUpdater, "OnTick", EventArgs.Empty)
        Form.UpdateTreeCategories()
        Pick(Form, "nodeAllFiles")
        ' Column 0 holds the ID, so this order gives the 1,2,3,4,5 the tests start from.
        Form.SortFiles(0, SortOrder.Ascending)
        Return Form
    End Function

    ''' <summary>
    ''' Selects a top node of the tree, or its child with that text, as a click does.
    ''' </summary>
    Public Sub Pick(ByVal Form As MainForm, ByVal NodeName As String, Optional ByVal ChildText As String = Nothing)
        ' Find searches the whole tree, and (0) takes the first match, so an unknown node name
        ' throws here; First likewise throws when no child has that text.
        Dim Node As TreeNode = Form.TreeView1.Nodes.Find(NodeName, True)(0)
        If ChildText IsNot Nothing Then Node = Node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = ChildText)
        ' Re-selecting the node that is already selected raises no new selection, so it is cleared
        ' first and every pick reloads the list.
        If Form.TreeView1.SelectedNode Is Node Then Form.TreeView1.SelectedNode = Nothing
        Form.TreeView1.SelectedNode = Node
    End Sub

    ''' <summary>
    ''' The IDs listed in Files, in the list's order, e.g. "2,3".
    ''' </summary>
    Public Function Listed(ByVal Form As MainForm) As String
        ' Column 0 text is read as the ID; CInt drops leading zeros, so a padded "00002" comes out
        ' as 2.
        Return String.Join(",", Form.Files.Items.Cast(Of ListViewItem).Select(Function(i) CInt(i.Text)))
    End Function

    ''' <summary>
    ''' Like Listed, but takes only the selected rows, e.g. "3" when just ID 3 is selected.
    ''' </summary>
    Public Function Selected(ByVal Form As MainForm) As String
        Return String.Join(",", Form.Files.Items.Cast(Of ListViewItem).Where(Function(i) i.Selected).Select(Function(i) CInt(i.Text)))
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as the user's action does.
    ''' </summary>
    Public Sub Raise(ByVal Target As Object, ByVal OnMethod As String, Optional ByVal e As EventArgs = Nothing)
        ' Looks up the method by name among non-public instance methods and passes e, or
        ' EventArgs.Empty when e is Nothing. A misspelt name makes GetMethod return Nothing, and
        ' the Invoke then throws.
        Target.GetType().GetMethod(OnMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' A key pressed in a control, as the message loop hands it on: first to the shortcuts, then to the control.
    ''' </summary>
    Public Sub PressKey(ByVal Target As Control, ByVal Key As Keys)
        ' &H100 is WM_KEYDOWN; the key code goes in wParam and lParam stays zero.
        Dim KeyDown As Message = Message.Create(Target.Handle, &H100, New IntPtr(Key), IntPtr.Zero)
        ' PreProcessMessage returns True when a shortcut took the key, and then the control itself
        ' never gets it.
        If Not Target.PreProcessMessage(KeyDown) Then Target.WindowTarget.OnMessage(KeyDown)
    End Sub

    ''' <summary>
    ''' Runs the UI thread's messages (watcher events, timer ticks) until Done holds.
    ''' </summary>
    Public Sub PumpUntil(ByVal Done As Func(Of Boolean))
        ' The 15-second limit keeps a condition that never comes true from hanging the run; the
        ' Assert below then fails the test.
        Dim Until As Date = Now.AddSeconds(15)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            ' Waits 50 ms between passes so timers can come due without a busy loop.
            Threading.Thread.Sleep(50)
        End While
        Assert.True(Done())
    End Sub

    ''' <summary>
    ''' Answers the next message box (a timer on the UI thread ticks inside its modal loop) and
    ''' collects its caption, so a test sees whether one was shown.
    ''' </summary>
    Public Function AnswerNextMessage(ByVal Answer As DialogResult) As List(Of String)
        ' The list is returned at once and filled later by the timer, inside the message box's
        ' modal loop; the caller reads it after the call that showed the box returns.
        Dim Captions As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each Box As Form In Application.OpenForms
                                   If Box.GetType.Name <> "MessageBoxForm" Then Continue For
                                   ' Stops on the first box found, so each call answers one
                                   ' message.
                                   t.Stop()
                                   Captions.Add(Box.Text)
                                   ' Setting DialogResult closes the modal box with that answer.
                                   Box.DialogResult = Answer
                                   Exit For
                               Next
                           End Sub
        t.Start()
        Return Captions
    End Function
End Module

''' <summary>
''' Each test runs on the UI thread through OnUi, and most start from LoadedLibrary's five tracks.
''' </summary>
Public Class BrowseTests
    <Fact>
    Public Sub EachTreeNodeListsTheTracksItNamesAndEmptyTagsAreUnknown()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Assert.Equal("1,2,3,4,5", Listed(Form))
                 ' Each case holds the node name, the child text (Nothing for the node itself) and
                 ' the expected IDs; IDs 4 and 5 have no artist, so both fall under Unknown.
                 Dim Cases As String()() = {
                     ({"nodeAudio", Nothing, "1,2,3,4"}), ({"nodeOther", Nothing, "5"}), ({"nodeArtists", "Beatles", "2,3"}),
                     ({"nodeArtists", "Unknown", "4,5"}), ({"nodeAlbums", "Gold", "1"}), ({"nodeGenres", "Rock", "2,3"}),
                     ({"nodeYears", "1965", "2"}), ({"nodeExt", "txt", "5"}), ({"nodeGroups", ImportedFilesDefaultGrp, "1,2,3,4,5"}),
                     ({"nodeColors", "Default", "1,2,3,4,5"})}
                 For Each c As String() In Cases
                     Pick(Form, c(0), c(1))
                     Assert.Equal(c(2), Listed(Form))
                 Next
                 ' Only ID 2 has a rating of 5 (ratings are 3,5,0,1,0 for IDs 1 to 5).
                 Form.TreeView1.SelectedNode = Form.TreeView1.Nodes("nodeRatings").Nodes("node5Stars")
                 Assert.Equal("2", Listed(Form))
                 ' Child order is checked too: Unknown comes first, then the names in order.
                 Assert.Equal({"Unknown", "Abba", "Beatles"}, Form.TreeView1.Nodes("nodeArtists").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                 Assert.Equal({"Unknown", "1965", "1969", "1992"}, Form.TreeView1.Nodes("nodeYears").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                 ' The albums list takes the middle place of the track list, and picking a folder
                 ' brings the track list back.
                 Pick(Form, "nodeAlbumsList")
                 Assert.True(Form.lvAlbums.Visible)
                 Assert.False(Form.Files.Visible)
                 ' Uses the first folder's own text, because the temp folder's name differs on
                 ' every run; all five files lie in it.
                 Pick(Form, "nodeFolders", Form.TreeView1.Nodes("nodeFolders").Nodes(0).Text)
                 Assert.True(Form.Files.Visible)
                 Assert.Equal("1,2,3,4,5", Listed(Form))
             End Sub)
    End Sub

    <Fact>
    Public Sub SortItemsAndHeaderClicksOrderTheListAndDescendingReversesIt()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 ' Each sort item must leave neighbouring rows in non-decreasing order by the
                 ' sorter's own Compare; checking only pairs allows tied rows in any order.
                 For Each Item As ToolStripMenuItem In {Form.ByName, Form.ByAlbum, Form.ByGenre, Form.ByRating, Form.ByExtension, Form.ByTimesPlayed, Form.ByIndex}
                     Item.PerformClick()
                     For i As Integer = 1 To Form.Files.Items.Count - 1
                         Assert.True(lvwFilesSorter.Compare(Form.Files.Items(i - 1), Form.Files.Items(i)) <= 0, Item.Text)
                     Next
                 Next
                 ' The last item clicked, ByIndex, gives back ID order.
                 Assert.Equal("1,2,3,4,5", Listed(Form))
                 Form.tsmiDescending.PerformClick()
                 Assert.Equal("5,4,3,2,1", Listed(Form))
                 Form.ByTimesPlayed.PerformClick()
                 ' Play counts are 2,9,0,4,1 for IDs 1 to 5; sorted descending this gives 9 (ID
                 ' 2), 4 (ID 4), 2 (ID 1), 1 (ID 5) and 0 (ID 3).
                 Assert.Equal("2,4,1,5,3", Listed(Form))
                 Form.tsmiAscending.PerformClick()
                 ' Ascending is the exact reverse, because no two counts are equal.
                 Assert.Equal("3,5,1,4,2", Listed(Form))
                 ' A header click on column 0 sorts it ascending after the play-count sort; a
                 ' second click on the same column flips it to descending.
                 Raise(Form.Files, "OnColumnClick", New ColumnClickEventArgs(0))
                 Assert.Equal("1,2,3,4,5", Listed(Form))
                 Raise(Form.Files, "OnColumnClick", New ColumnClickEventArgs(0))
                 Assert.Equal("5,4,3,2,1", Listed(Form))
                 Assert.Equal(SortOrder.Descending, lvwFilesSorter.Order)
             End Sub)
    End Sub

    <Fact>
    Public Sub MostPlayedSortsByTimesPlayedAndLeavingItRestoresTheSort()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 ' Column 1 descending is the sort expected back after leaving Most Played, which
                 ' sorts by play count.
                 Form.SortFiles(1, SortOrder.Descending)
                 Pick(Form, "nodeMostPlayed")
                 Assert.Equal("2,4,1,5,3", Listed(Form))
                 ' A search run inside Most Played must not stop the earlier sort from coming back
                 ' when the view changes.
                 Form.tbSearch.Text = "a"
                 Raise(Form.pbSearchIcon, "OnClick", EventArgs.Empty)
                 Pick(Form, "nodeAudio")
                 Assert.Equal(1, lvwFilesSorter.SortColumn)
                 Assert.Equal(SortOrder.Descending, lvwFilesSorter.Order)
                 Form.tbSearch.Text = ""
             End Sub)
    End Sub

    <Fact>
    Public Sub SearchLeavesMatchingTracksOnceTypingPausesAndClearingBringsAllBack()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Form.tbSearch.Text = "GAM"
                 ' Typing only starts the delay timer, so the list stays full until the timer
                 ' fires.
                 Assert.True(Form.SearchActivator.Enabled)
                 Assert.Equal("1,2,3,4,5", Listed(Form))
                 Dim Start As Date = Now
                 ' Pumps messages for up to 5 s so the timer can tick and run the search.
                 While Form.SearchActivator.Enabled And (Now - Start).TotalSeconds < 5
                     Application.DoEvents()
                     Threading.Thread.Sleep(20)
                 End While
                 ' Only Gamma (ID 3) contains GAM when case is ignored.
                 Assert.Equal("3", Listed(Form))
                 Form.tbSearch.Text = ""
                 ' A click on the icon runs the search at once, without waiting for the timer.
                 Raise(Form.pbSearchIcon, "OnClick", EventArgs.Empty)
                 Assert.Equal("1,2,3,4,5", Listed(Form))
             End Sub)
    End Sub

    ''' <summary>
    ''' These Xlib calls need libX11 and a running X display.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal Name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal Display As IntPtr) As Integer
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal Display As IntPtr) As IntPtr
    Private Declare Function XTranslateCoordinates Lib "libX11.so.6" (ByVal Display As IntPtr, ByVal Source As IntPtr, ByVal Target As IntPtr, ByVal X As Integer, ByVal Y As Integer,
                                                                      ByRef TargetX As Integer, ByRef TargetY As Integer, ByRef Child As IntPtr) As Integer

    ''' <summary>
    ''' A click goes to the topmost window under it (the X server's): there the search icon's.
    ''' </summary>
    <Fact>
    Public Sub TheSearchIconLiesAboveTheSearchBoxSoItTakesClicks()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim Display As IntPtr = XOpenDisplay(IntPtr.Zero)
                 ' A point 7 px inside the icon, in screen coordinates.
                 Dim Click As Point = Form.pbSearchIcon.PointToScreen(New Point(7, 7))
                 Dim Window As IntPtr = Form.WinampPanel.Handle, Child As IntPtr, X, Y As Integer
                 Dim Under As New List(Of IntPtr)
                 ' Each call returns the child of Window that lies under the point. Walking down
                 ' until there is no child collects the windows from the panel down to the topmost
                 ' one at the click.
                 While XTranslateCoordinates(Display, XDefaultRootWindow(Display), Window, Click.X, Click.Y, X, Y, Child) <> 0 AndAlso Child <> IntPtr.Zero
                     Window = Child
                     Under.Add(Child)
                 End While
                 XCloseDisplay(Display)
                 ' The icon's window must be on that path, so it gets the click rather than the
                 ' search box.
                 Assert.Contains(Form.pbSearchIcon.Handle, Under)
             End Sub)
    End Sub

    <Fact>
    Public Sub SearchMatchesTagsPaddedIDAndTheFileNameOnlyOfUntaggedTracks()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 ' Sets the search text and returns the FilesList indexes (from 0) that pass the
                 ' filter; each index is one less than the ID.
                 Dim Matching = Function(Text As String)
                                    Form.tbSearch.Text = Text
                                    Return String.Join(",", Enumerable.Range(0, FilesList.Count).Where(Function(i) SearchFilterMatches(i)))
                                End Function
                 ' Only index 3, the untagged mp3, matches ".mp3": its file name is searched,
                 ' while the tagged files' names are not.
                 Assert.Equal("3", Matching(".mp3"))
                 ' "00002" is ID 2 padded to five digits, which is index 1.
                 Assert.Equal("1", Matching("00002"))
                 ' Case is ignored, so "rOCK" finds both Rock genres.
                 Assert.Equal("1,2", Matching("rOCK"))
                 Assert.Equal("0,1,2,3,4", Matching(""))
             End Sub)
    End Sub

    <Fact>
    Public Sub AlbumsListDoubleClickShowsThatAlbumsTracks()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Pick(Form, "nodeAlbumsList")
                 ' Three named albums, plus one for the two files that have no album.
                 Assert.Equal(4, Form.lvAlbums.Items.Count)
                 ' Found by the album text in column 1 rather than by position in the list.
                 Dim Help As ListViewItem = Form.lvAlbums.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "Help")
                 Help.Selected = True
                 Assert.Equal(Help.Index, Form.LvAlbumsSelectedIndex)
                 ' A double-click selects that album's node and switches back to the track list.
                 Raise(Form.lvAlbums, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal("Help", Form.TreeView1.SelectedNode.Text)
                 Assert.True(Form.Files.Visible)
                 Assert.Equal("2", Listed(Form))
             End Sub)
    End Sub

    <Fact>
    Public Sub SelectingOneTrackShowsItsTagsInTheRightPanel()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Form.Files.Items(1).Selected = True
                 ' With a single track selected, the help header gives way to the tag labels.
                 Assert.False(Form.lblHelpHeader.Visible)
                 Assert.Equal({"Beta", "Beatles", "Help", "Rock", "1965"}, {Form.lblTitle.Text, Form.lblArtist.Text, Form.lblAlbum.Text, Form.lblGenre.Text, Form.lblYear.Text})
                 Assert.Contains("Tag: ID3v2", Form.rtbInfo.Text)
                 Form.Files.Items(1).Selected = False
                 Form.Files.Items(3).Selected = True
                 ' ID 4, the untagged mp3, reports no tag.
                 Assert.Contains("Tag: none", Form.rtbInfo.Text)
                 Form.Files.Items(0).Selected = True
                 ' ID 4 stays selected, so this makes two selected tracks, and the help header
                 ' returns.
                 Assert.True(Form.lblHelpHeader.Visible)
             End Sub)
    End Sub
    <Fact>
    Public Sub SelectCurrentShowsAndSelectsWinampsTrackAndShowPathsTogglesThePathsWindow()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Pick(Form, "nodeArtists", "Abba")
                 ' Marks ID 3's path as the last played song; ID 3 is not in the Abba listing.
                 LastPlayedSongPath = FilesList(2).Path
                 Form.tsmiMainMenuSelectCurr.PerformClick()
                 ' ID 3 is outside the current listing, so Select Current switches to All Files to
                 ' show and select it.
                 Assert.Equal("nodeAllFiles", Form.TreeView1.SelectedNode.Name)
                 Assert.Equal("3", Selected(Form))
                 ' Show Paths toggles: the first click shows the paths window and checks the item,
                 ' and the second click unchecks it.
                 Form.tsmiShowPaths.PerformClick()
                 Assert.True(DynamicPlaylistCreator.My.MyProject.Forms.PathsForm.Visible)
                 Assert.True(Form.tsmiShowPaths.Checked)
                 Form.tsmiShowPaths.PerformClick()
                 Assert.False(Form.tsmiShowPaths.Checked)
             End Sub)
    End Sub
End Class
