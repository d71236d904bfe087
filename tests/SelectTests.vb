Imports System.IO

''' <summary>
''' Runs the main list's selection and deletion commands on the five-track library from
''' LoadedLibrary; Selected and Listed give track IDs as comma-separated text. Picture-box buttons
''' have no PerformClick, so their protected OnClick is raised by name through Raise.
''' </summary>
Public Class SelectTests
    <Fact>
    Public Sub SelectAllNoneInvertAndMoveSelectWhatTheySay()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Form.tsmiMainMenuSelectAll.PerformClick()
                 Assert.Equal("1,2,3,4,5", Selected(Form))
                 Raise(Form.pbSelectNone, "OnClick", EventArgs.Empty)
                 Assert.Equal("", Selected(Form))
                 ' Row 1 is ID 2, so inverting gives every other ID.
                 Form.Files.Items(1).Selected = True
                 Raise(Form.pbSelectInvert, "OnClick", EventArgs.Empty)
                 Assert.Equal("1,3,4,5", Selected(Form))
                 ' From several selected rows, moving up leaves one row selected; it stays on the
                 ' top row, ID 1, on a second try, and moving down then selects ID 2.
                 Raise(Form.pbMoveUp, "OnClick", EventArgs.Empty)
                 Assert.Equal("1", Selected(Form))
                 Raise(Form.pbMoveUp, "OnClick", EventArgs.Empty)
                 Assert.Equal("1", Selected(Form))
                 Raise(Form.pbMoveDown, "OnClick", EventArgs.Empty)
                 Assert.Equal("2", Selected(Form))
             End Sub)
    End Sub

    <Fact>
    Public Sub InAViewWithGroupsMovingFollowsTheRowsOnScreenAndDeletingGoesOn()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Form.AddGroupNamed("My Music")
                 Form.MoveTracksToGroup(New List(Of Integer) From {0, 2}, "My Music")
                 Pick(Form, "nodeAllFiles")
                 ' On screen: [Imported] holds 2, 4, 5, then My Music 1, 3.
                 Form.Files.Items(4).Selected = True
                 Raise(Form.pbMoveDown, "OnClick", EventArgs.Empty)
                 Assert.Equal("1", Selected(Form))
                 Raise(Form.pbSelectNone, "OnClick", EventArgs.Empty)
                 ' With nothing selected, deleting all but the selection removes nothing.
                 Form.tsmiMainMenuDeleteAllButSelected.PerformClick()
                 Assert.Equal(5, FilesList.Count)
                 Form.Files.FocusedItem = Form.Files.Items(2)
                 Form.tsmiMainMenuSelectAll.PerformClick()
                 ' Select all followed by delete empties both FilesList and Files across both
                 ' groups.
                 Form.tsmiMainMenuDeleteSelected.PerformClick()
                 Assert.Empty(FilesList)
                 Assert.Equal(0, Form.Files.Items.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub SelectWhereAppliesToTheNodePickedNextAndEscapeDropsIt()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 Form.tsmiSelectWhere.PerformClick()
                 Pick(Form, "nodeArtists", "Beatles")
                 ' Select Where selects the picked artist's tracks and returns the view to All
                 ' Files rather than staying on that artist.
                 Assert.Equal("2,3", Selected(Form))
                 Assert.Equal("nodeAllFiles", Form.TreeView1.SelectedNode.Name)
                 Form.tsmiSelectButWhere.PerformClick()
                 Pick(Form, "node5Stars")
                 ' ID 2 is the only 5-star track, so "all but where" selects every other ID.
                 Assert.Equal("1,3,4,5", Selected(Form))
                 Form.tsmiSelectWhere.PerformClick()
                 ' Escape drops the pending Select Where, so the next pick just lists the artist's
                 ' tracks.
                 Raise(Form.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                 Pick(Form, "nodeArtists", "Beatles")
                 Assert.Equal("2,3", Listed(Form))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeletingSelectedTracksKeepsTheOthersWithTheirIDsAndTheCountsFollow()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 ' With nothing selected, the command deletes nothing and the list stays saved.
                 Form.tsmiMainMenuDeleteSelected.PerformClick()
                 Assert.Equal(5, FilesList.Count)
                 Assert.True(Form.ListSaved)
                 Form.Files.Items(1).Selected = True
                 Form.Activate()
                 Form.tbSearch.Text = "abc"
                 Form.tbSearch.Focus()
                 Form.tbSearch.SelectionStart = 0
                 Form.tsmiMainMenuDeleteSelected.PerformClick()
                 ' With the search box focused, the command deletes the character after the caret
                 ' ("abc" to "bc") and leaves the tracks alone.
                 Assert.Equal("bc", Form.tbSearch.Text)
                 Assert.Equal(5, FilesList.Count)
                 Form.tstbListName.Focus()
                 Form.tstbListName.SelectAll()
                 ' The Delete key in the list name box clears its selected text and deletes no
                 ' tracks.
                 PressKey(Form.tstbListName.TextBox, Keys.Delete)
                 Assert.Equal("", Form.tstbListName.Text)
                 Assert.Equal(5, FilesList.Count)
                 Form.tsmiPlstNameButton.PerformClick()
                 Form.tbSearch.Text = ""
                 ' Stopped so the search change just made does not refilter the list later in the
                 ' test.
                 Form.SearchActivator.Stop()
                 Form.Files.Focus()
                 Form.Files.Items(1).Selected = True
                 Form.Files.Items(2).Selected = True
                 ' Rows 1 and 2 (IDs 2 and 3) go; the rest keep IDs 1, 4 and 5, unrenumbered, and
                 ' the only Beatles tracks go with them, taking the node along.
                 PressKey(Form.Files, Keys.Delete)
                 Assert.Equal("1,4,5", Listed(Form))
                 Assert.Equal({1, 4, 5}, FilesList.Select(Function(f) f.ID))
                 Assert.Equal("3", Form.tsslFilesCount.Text)
                 Assert.False(Form.ListSaved)
                 Assert.DoesNotContain("Beatles", Form.TreeView1.Nodes("nodeArtists").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                 Form.Files.Items(0).Selected = True
                 Form.tsmiMainMenuDeleteAllButSelected.PerformClick()
                 Assert.Equal({1}, FilesList.Select(Function(f) f.ID))
                 Assert.Equal("1", Listed(Form))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteWhereAndDeleteAllButTheseWhereRemoveByThePickedNode()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 ' Picking Rock next deletes its tracks (IDs 2 and 3); picking Unknown after
                 ' Delete All But These Where keeps only that artist's IDs 4 and 5.
                 Form.tsmiDeleteMenuDeleteWhere.PerformClick()
                 Pick(Form, "nodeGenres", "Rock")
                 Assert.Equal("1,4,5", Listed(Form))
                 Form.tsmiDeleteMenuDeleteButWhere.PerformClick()
                 Pick(Form, "nodeArtists", "Unknown")
                 Assert.Equal({4, 5}, FilesList.Select(Function(f) f.ID))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeletePermanentlyRemovesTheFileAndKeepsTheQueueInStep()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedLibrary()
                 ' Auto enqueuing fills the queue lists, which must still match FilesList after
                 ' the deletion; it is set back to Off because this state is shared with other
                 ' tests.
                 EnqueuingEnabled = EnqState.Auto
                 Form.UpdateEnqueuingLists()
                 Dim Gone As String = FilesList(3).Path
                 Form.Files.Items(3).Selected = True
                 Form.DeleteSelectedTracks(True)
                 EnqueuingEnabled = EnqState.Off
                 ' The file leaves the disk and its path is recorded as deleted permanently.
                 Assert.False(File.Exists(Gone))
                 Assert.Contains(Gone, FilesDeletedPermInDPC)
                 Assert.Equal({1, 2, 3, 5}, FilesList.Select(Function(f) f.ID))
                 Assert.Equal(FilesList.Select(Function(f) f.Path), EnqueuingList_Name)
                 Assert.Equal(4, EnqueuingList_Played.Count)
             End Sub)
    End Sub
End Class
