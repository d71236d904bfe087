Imports System.IO

''' <summary>
''' Each test runs on the UI thread through OnUi and starts from WithTracks, then changes groups,
''' colours, ratings, play counts or tags through MainForm. It then checks that the shared lists
''' (FilesList, PlstByGroups, PlstByColors and their Boolean companions) and every view of them
''' agree.
''' </summary>
Public Class OrganiseTests

    ''' <summary>
    ''' An empty library with these tracks imported (tagged "Title i" by "Artist i"), all files shown.
    ''' </summary>
    Private Shared Function WithTracks(ByVal Count As Integer) As MainForm
        Dim Form As MainForm = LoadedMainForm()
        ClearEverything()
        ' All Files is selected before the import so the appended tracks get rows in Files, which
        ' Row and SelectTracks need.
        Form.TreeView1.SelectedNode = Form.TreeView1.Nodes("nodeAllFiles")
        Dim Folder As String = NewTempFolder()
        For i As Integer = 1 To Count
            ' FilesList index k holds track k+1, so index 0 is "Title 1" by "Artist 1" in t1.mp3;
            ' later assertions such as "Artist 1" and "Band - Title 1" rely on this.
            AppendFileToList(MakeMp3(Path.Combine(Folder, "t" & i & ".mp3"), "Title " & i, "Artist " & i))
        Next
        Return Form
    End Function

    ''' <summary>
    ''' Looks a row up by the track's formatted ID rather than by position, so it still finds the
    ''' right row after sorting or grouping reorders Files; the track must be listed in the current
    ''' view.
    ''' </summary>
    Private Shared Function Row(ByVal Form As MainForm, ByVal FilesListIndex As Integer) As ListViewItem
        Return Form.Files.Items(FindItemIndexInFiles(FormatID(FilesList(FilesListIndex).ID)))
    End Function

    ''' <summary>
    ''' Every row is deselected first, so the commands that read the Files selection act on exactly
    ''' the given FilesList indexes.
    ''' </summary>
    Private Shared Sub SelectTracks(ByVal Form As MainForm, ParamArray FilesListIndexes As Integer())
        For Each Item As ListViewItem In Form.Files.Items
            Item.Selected = False
        Next
        For Each i As Integer In FilesListIndexes
            Row(Form, i).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' One group must appear once in PlstByGroupsBoolean, lvGroups and both context menus; the tree
    ''' holds one node more, the Add Group node that the first test finds last.
    ''' </summary>
    Private Shared Sub AssertGroupsInStep(ByVal Form As MainForm)
        Assert.Equal(PlstByGroups.Count, PlstByGroupsBoolean.Count)
        Assert.Equal(PlstByGroups.Count + 1, Form.TreeView1.Nodes("nodeGroups").Nodes.Count)
        Assert.Equal(PlstByGroups.Count, Form.lvGroups.Items.Count)
        Assert.Equal(PlstByGroups.Count, Form.cmsGroupsNames.Items.Count)
        Assert.Equal(PlstByGroups.Count, Form.cmsDeleteGroup.Items.Count)
    End Sub

    <Fact>
    Public Sub NewGroupIsListedEverywhereAndAnEmptyOrUsedNameIsRefused()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(1)
                 ' Marked saved first, so the later False proves that adding a group marks the
                 ' list unsaved.
                 Form.ListSaved = True
                 Assert.True(Form.AddGroupNamed("Rock"))
                 ' The imported-files group exists from the start, and the new group is appended
                 ' after it.
                 Assert.Equal({ImportedFilesDefaultGrp, "Rock"}, PlstByGroups)
                 Assert.Equal("Rock", Form.TreeView1.Nodes("nodeGroups").Nodes(1).Text)
                 Assert.Equal("nodeAddGroup", Form.TreeView1.Nodes("nodeGroups").LastNode.Name)
                 Assert.True(Form.FilesContainsGroup("Rock"))
                 Assert.Equal("2", Form.tsslGroupsCount.Text)
                 Assert.False(Form.ListSaved)
                 AssertGroupsInStep(Form)

                 ' A duplicate name and an empty name both return False and leave the two groups
                 ' and all views unchanged.
                 Assert.False(Form.AddGroupNamed("Rock"))
                 Assert.False(Form.AddGroupNamed(""))
                 Assert.Equal(2, PlstByGroups.Count)
                 AssertGroupsInStep(Form)
             End Sub)
    End Sub

    <Fact>
    Public Sub MovedTracksShowInTheirNewGroup()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(3)
                 Form.AddGroupNamed("Rock")
                 ' Indexes 0 and 2 are tracks 1 and 3; track 2 must keep the default group.
                 SelectTracks(Form, 0, 2)
                 Form.MoveTracksToGroup(Form.SelectedFilesListIndexes(), "Rock")
                 Assert.Equal({"Rock", ImportedFilesDefaultGrp, "Rock"}, FilesList.Select(Function(f) f.GroupName))
                 Assert.Equal("Rock", Row(Form, 0).Group.Name)
                 Assert.Equal("Rock", Row(Form, 2).Group.Name)
                 ' The second column of lvGroups is the group's track count: two moved tracks give
                 ' "2".
                 Assert.Equal("2", Form.lvGroups.FindItemWithText("Rock").SubItems(1).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ChangingGroupsKeepsTheViewedGroupAndAsksForNoNewGroup()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(2)
                 Form.AddGroupNamed("My Music")
                 Form.AddGroupNamed("Favourites")
                 Form.MoveTracksToGroup(New List(Of Integer) From {0, 1}, "Favourites")
                 Dim Favourites As TreeNode = Form.TreeView1.Nodes("nodeGroups").Nodes("Favourites")
                 Form.TreeView1.SelectedNode = Favourites
                 Dim Asked As Integer = 0
                 ' Polls every 100 ms and closes the TextQuery prompt if it is shown, so a prompt
                 ' could not hang the test, and counts it so the test can assert that none was
                 ' asked for.
                 Dim Closer As New Timer With {.Interval = 100, .Enabled = True}
                 AddHandler Closer.Tick, Sub()
                                             If Not DynamicPlaylistCreator.My.MyProject.Forms.TextQuery.Visible Then Exit Sub
                                             DynamicPlaylistCreator.My.MyProject.Forms.TextQuery.Close()
                                             Asked += 1
                                         End Sub
                 SelectTracks(Form, 0)
                 ' Track 1 leaves the viewed group Favourites, so the view stays on that node and
                 ' now lists only track 2.
                 Form.MoveTracksToGroup(Form.SelectedFilesListIndexes(), "My Music")
                 Assert.Same(Favourites, Form.TreeView1.SelectedNode)
                 Assert.Equal(1, Form.Files.Items.Count)
                 ' The viewed group, the last, deleted: the Groups view, not Add Group...
                 Form.DeleteGroup("Favourites")
                 ' The timer is disposed before Asked is read, so no later tick can change it.
                 Closer.Dispose()
                 Assert.Equal(0, Asked)
                 Assert.Equal("nodeGroups", Form.TreeView1.SelectedNode.Name)
             End Sub)
    End Sub

    <Fact>
    Public Sub DeletedGroupsTracksGoToTheImportedGroupWhichComesBackIfDeleted()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(2)
                 Form.AddGroupNamed("Rock")
                 Form.MoveTracksToGroup(New List(Of Integer) From {0, 1}, "Rock")
                 ' Both tracks are already in Rock, so deleting the imported group moves nothing
                 ' and leaves Rock as the only group.
                 Form.DeleteGroup(ImportedFilesDefaultGrp)
                 Assert.Equal({"Rock"}, PlstByGroups)
                 ' Deleting the last remaining group sends its tracks to the imported group, which
                 ' is created again, so the list is not left with no group.
                 Form.DeleteGroup("Rock")
                 Assert.Equal({ImportedFilesDefaultGrp}, PlstByGroups)
                 Assert.Equal(2, FilesList.Count)
                 Assert.All(FilesList, Sub(f) Assert.Equal(ImportedFilesDefaultGrp, f.GroupName))
                 Assert.False(Form.FilesContainsGroup("Rock"))
                 Assert.Equal(ImportedFilesDefaultGrp, Row(Form, 1).Group.Name)
                 AssertGroupsInStep(Form)
             End Sub)
    End Sub

    <Fact>
    Public Sub NewColorPaintsTheSelectedTracksOnceAddedAndListsThemUnderColors()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(2)
                 ' Red is first added with track 2 selected, then the same ARGB value is added
                 ' with track 1 selected. Color.Red and Color.FromArgb(255, 0, 0) are not equal as
                 ' Color values (one is a known colour), so the single expected entry shows that
                 ' colours are matched by ARGB; this is also why ARGB values are compared below.
                 SelectTracks(Form, 1)
                 Form.AddUserColor(Color.Red)
                 SelectTracks(Form, 0)
                 Form.AddUserColor(Color.FromArgb(255, 0, 0))
                 Assert.Equal(1, PlstByColors.Count)
                 Assert.Equal({True}, PlstByColorsBoolean)
                 Assert.All(FilesList, Sub(f) Assert.True(f.ColorActive AndAlso f.ForeColor.ToArgb = Color.Red.ToArgb))
                 Assert.Equal(Color.Red.ToArgb, Row(Form, 0).ForeColor.ToArgb)
                 ' Colour nodes are keyed by the colour's index in PlstByColors as text, so the
                 ' first colour is node "0".
                 Assert.Equal(Color.Red.ToArgb, Form.TreeView1.Nodes("nodeColors").Nodes("0").BackColor.ToArgb)
                 ' UpdateFilesColors lists the tracks by colour, each colour as a Files group
                 ' keyed like its node.
                 UpdateFilesColors()
                 Assert.Equal(2, Form.Files.Groups("0").Items.Count)
                 Assert.False(Form.ListSaved)
             End Sub)
    End Sub

    <Fact>
    Public Sub DeletedColorsTracksGoBackToTheDefaultColor()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(2)
                 SelectTracks(Form, 0)
                 Form.AddUserColor(Color.Red)
                 SelectTracks(Form, 1)
                 Form.AddUserColor(Color.Blue)
                 ' The delete dialog lists the colours keyed by index; checking "0" (Red) makes
                 ' CheckedColorIndexes return that index for DeleteUserColors.
                 Dim Dialog As PlstByColorsDelete = DynamicPlaylistCreator.My.MyProject.Forms.PlstByColorsDelete
                 Dialog.UpdateLvColors()
                 Dialog.lvColors.Items("0").Checked = True
                 Form.DeleteUserColors(Dialog.CheckedColorIndexes())
                 Assert.Equal({Color.Blue.ToArgb}, PlstByColors.Select(Function(c) c.ToArgb))
                 Assert.Equal(1, PlstByColorsBoolean.Count)
                 Assert.False(FilesList(0).ColorActive)
                 ' An uncoloured track is drawn in the configured font colour.
                 Assert.Equal(Color.FromArgb(conf_iFontColor), Row(Form, 0).ForeColor)
                 Assert.True(FilesList(1).ColorActive)
                 ' The tree is expected to hold two nodes under Colors with one colour left.
                 Assert.Equal(2, Form.TreeView1.Nodes("nodeColors").Nodes.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub RatingShowsStarsAndListsTheTracksUnderTheirRating()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(3)
                 SelectTracks(Form, 0, 1)
                 ' Four stars go to tracks 1 and 2; the unselected track 3 keeps 0.
                 Form.tsmi4Stars.PerformClick()
                 Assert.Equal({4, 4, 0}, FilesList.Select(Function(f) CInt(f.Rating)))
                 ' Column 4 shows one asterisk for each star.
                 Assert.Equal("****", Row(Form, 0).SubItems(4).Text)
                 Assert.False(Form.ListSaved)
                 SelectTracks(Form, 2)
                 Form.tsmi1Star.PerformClick()
                 ' After the 1-star click, the info panel shows the selected track 3's rating as
                 ' one asterisk ending in a line feed.
                 Assert.Contains("Rating: *" & vbLf, Form.rtbInfo.Text)
                 ' Listing by rating 4 shows only the two 4-star tracks.
                 UpdateFilesByRating(4)
                 Assert.Equal(2, Form.Files.Items.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub ResetTimesPlayedZeroesOnlyTheSelectedTracks()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(2)
                 For i As Integer = 0 To 1
                     ' Each element is read out, changed and stored back in FilesList, so both
                     ' tracks start at 7 plays and the reset shows on the selected one alone.
                     Dim Track As FilesStruct = FilesList(i)
                     Track.PlayedTimes = 7
                     FilesList(i) = Track
                 Next
                 SelectTracks(Form, 1)
                 Form.ResetTimesPlayedPropertyToolStripMenuItem.PerformClick()
                 Assert.Equal({7, 0}, FilesList.Select(Function(f) f.PlayedTimes))
                 ' Column 6 shows the times played.
                 Assert.Equal("0", Row(Form, 1).SubItems(6).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub EditedTagsAreWrittenToTheFilesAndTheListKeepingUnchangedFields()
        OnUi(Sub()
                 Dim Form As MainForm = WithTracks(3)
                 Dim Editor As TagsEditor = DynamicPlaylistCreator.My.MyProject.Forms.TagsEditor
                 ' Two tracks with different artists are loaded; the artist box is expected to
                 ' show the first track's artist.
                 Editor.LoadTracks(New List(Of Integer) From {0, 1})
                 Assert.Equal("Artist 1", Editor.tbArtist.Text)
                 Editor.tbArtist.Text = "Band"
                 ' Only the changed artist is written, so each track keeps its own title in the
                 ' file and in the list.
                 Editor.SaveTags()
                 For i As Integer = 0 To 1
                     ' The file is reopened with TagLib to check what was written to disk, not
                     ' just the in-memory list.
                     Using f = TagLib.File.Create(FilesList(i).Path)
                         Assert.Equal("Band", f.Tag.FirstPerformer)
                         Assert.Equal("Title " & (i + 1), f.Tag.Title)
                     End Using
                     Assert.Equal("Band", FilesList(i).Artist)
                     ' Column 1 shows "Artist - Title".
                     Assert.Equal("Band - Title " & (i + 1), Row(Form, i).SubItems(1).Text)
                 Next
                 Assert.False(Form.ListSaved)
                 ' In Artists > Band, one track's artist changed: it leaves the list, the tree and the right panel follow.
                 Form.TreeView1.SelectedNode = Form.TreeView1.Nodes("nodeArtists").Nodes("Band")
                 SelectTracks(Form, 0)
                 Editor.LoadTracks(New List(Of Integer) From {0})
                 Editor.tbArtist.Text = "Solo"
                 Editor.SaveTags()
                 ' Artists left with no tracks lose their node, and "Solo" gets one.
                 Assert.Equal({"Artist 3", "Band", "Solo"}, Form.TreeView1.Nodes("nodeArtists").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                 ' Only track 2 (index 1) is still "Band", so it alone stays listed under the
                 ' viewed node.
                 Assert.Equal({FormatID(FilesList(1).ID)}, Form.Files.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                 ' The right panel follows the edited track 1 and shows its new artist.
                 Assert.Equal("Solo", Form.lblArtist.Text)
             End Sub)
    End Sub
End Class
