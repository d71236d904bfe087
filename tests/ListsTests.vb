Imports System.IO

Public Class ListsTests
    ''' <summary>
    ''' A list with something in every part, named and saved to a file whose name has spaces and
    ''' non-ASCII characters.
    ''' </summary>
    Private Shared Function SavedSampleList(ByVal Form As MainForm) As String
        ' The All Files node is selected before the lists are filled.
        Form.TreeView1.SelectedNode = Form.TreeView1.Nodes("nodeAllFiles")
        ClearEverything()
        Dim Folder As String = NewTempFolder()
        ' The first entry sets every field, with non-ASCII characters, an ampersand, and a path
        ' with a space and an en dash. The second has empty tags, ID 5 after ID 1 and the default
        ' font color. A save and open must keep each field as it is.
        FilesList.Add(New FilesStruct With {.ID = 1, .Title = "Żółć & tea", .Artist = "Björk", .Album = "Début", .Genre = "Pop", .Rating = 4, .PlayedTimes = 7,
                                            .Path = Path.Combine(Folder, "my songs", "Björk – 01.mp3"), .GroupName = "My Music", .ForeColor = Color.FromArgb(255, 10, 20), .ColorActive = True, .Year = "1993"})
        FilesList.Add(New FilesStruct With {.ID = 5, .Title = "", .Artist = "", .Album = "", .Genre = "", .Path = "/m/b.ogg", .GroupName = "Old stuff",
                                            .ForeColor = Color.FromArgb(conf_iFontColor), .Year = ""})
        ' Each restriction kind gets flags, some on and some off, so a reopened list shows whether
        ' each flag came back.
        PlstByGroups.AddRange({"My Music", "Old stuff"}) : PlstByGroupsBoolean.AddRange({True, False})
        PlstByColors.Add(Color.FromArgb(255, 10, 20)) : PlstByColorsBoolean.Add(False)
        DefaultColorEnqueuing = False
        PlstByArtist.Add("Björk") : PlstByArtistBoolean.Add(False)
        PlstByYear.Add("1993") : PlstByYearBoolean.Add(True)
        ' Rating flag 2 is off. Reopened, the six rating flags read True, True, False, True, True,
        ' True.
        PlstByRatingBoolean(2) = False
        MonitoredFolders.Add(New MonitoredFoldersStruct With {.Path = Folder, .Subfolders = True})
        Form.tstbListName.Text = "Música de fiesta"
        ' The typed name is applied before saving, so it is written with the list.
        Form.tsmiPlstNameButton.PerformClick()
        Dim ListFile As String = Path.Combine(Folder, "lista de música.dpc")
        Assert.True(Form.SaveList(ListFile))
        Return ListFile
    End Function

    <Fact>
    Public Sub SaveThenNewListThenOpenGivesBackTheWholeList()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim ListFile As String = SavedSampleList(Form)
                 ' Copies are taken because the next steps empty the shared lists. The copies hold
                 ' the values to compare after opening.
                 Dim Files As New List(Of FilesStruct)(FilesList)
                 Dim Folders As New List(Of MonitoredFoldersStruct)(MonitoredFolders)
                 Dim Artists As New List(Of String)(PlstByArtist)
                 Dim ArtistFlags As New List(Of Boolean)(PlstByArtistBoolean)
                 Dim Years As New List(Of String)(PlstByYear)
                 Assert.Contains("Björk", Artists)
                 Assert.True(Form.ListSaved)
                 Assert.Equal("Saved", Form.tsslState.Text)

                 ' New List clears files, groups, folders and the view, names the list
                 ' UnnamedList1 and forgets the last opened file.
                 Form.tsmiNewList.PerformClick()
                 Assert.Empty(FilesList)
                 Assert.Empty(PlstByGroups)
                 Assert.Empty(MonitoredFolders)
                 Assert.Equal(0, Form.Files.Items.Count)
                 Assert.Equal("UnnamedList1 - " & sProgNameShort, Form.Text)
                 Assert.Equal("", conf_sLastOpenedPlst)

                 Form.OpenList(ListFile)
                 ' Structures compare field by field, so a change to any title, color, ID or path
                 ' on the round trip fails here.
                 Assert.Equal(Files, FilesList)
                 Assert.Equal({"My Music", "Old stuff"}, PlstByGroups)
                 Assert.Equal({True, False}, PlstByGroupsBoolean)
                 Assert.Equal({Color.FromArgb(255, 10, 20)}, PlstByColors)
                 Assert.Equal({False}, PlstByColorsBoolean)
                 Assert.False(DefaultColorEnqueuing)
                 Assert.Equal(Artists, PlstByArtist)
                 Assert.Equal(ArtistFlags, PlstByArtistBoolean)
                 Assert.False(PlstByArtistBoolean(PlstByArtist.IndexOf("Björk")))
                 Assert.Equal(Years, PlstByYear)
                 Assert.Equal({True, True, False, True, True, True}, PlstByRatingBoolean)
                 Assert.Equal(Folders, MonitoredFolders)
                 Assert.Equal("Música de fiesta", Form.tsslListName.Text)
                 Assert.Equal("Música de fiesta", Form.lblListName.Text)
                 Assert.Equal(2, Form.Files.Items.Count)
                 ' The groups node has one child per group, in saved order.
                 Assert.Equal("Old stuff", Form.TreeView1.Nodes("nodeGroups").Nodes(1).Text)
                 Assert.Equal(ListFile, conf_sLastOpenedPlst)
                 ' A freshly opened list counts as saved.
                 Assert.True(Form.ListSaved)
                 Form.tsmiNewList.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub TheEnqueuingCountFollowsTheOpenedListAndNewList()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim ListFile As String = SavedSampleList(Form)
                 ' Clearing all restrictions before saving stores a list where both files are
                 ' allowed.
                 Form.ClearAllRestrictionsEnqEverythingToolStripMenuItem.PerformClick()
                 Assert.True(Form.SaveList(ListFile))
                 ' Unchecking every rating leaves no file allowed, so the count is 0 until the
                 ' open brings back the saved restrictions.
                 Form.tsmiPlstRestrUncheckRatings.PerformClick()
                 Assert.Equal("0", Form.tsmiEnqueuingFilesCount.Text)
                 Form.OpenList(ListFile)
                 Assert.Equal("2", Form.tsmiEnqueuingFilesCount.Text)
                 ' A new list has no files, so its count is 0.
                 Form.tsmiNewList.PerformClick()
                 Assert.Equal("0", Form.tsmiEnqueuingFilesCount.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub AFileThatIsNotAListOrIsCutShortIsRefusedAndTheOpenListKept()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim ListFile As String = SavedSampleList(Form)
                 Dim Lines As String() = File.ReadAllLines(ListFile)
                 Dim Cut As String = ListFile & ".cut"
                 ' The cut copy keeps all but the last three lines of the saved list. The text
                 ' file has no list format at all.
                 File.WriteAllLines(Cut, Lines.Take(Lines.Length - 3))
                 Dim NotAList As String = Path.Combine(Path.GetDirectoryName(ListFile), "notes.txt")
                 File.WriteAllText(NotAList, "shopping" & vbNewLine & "milk")
                 For Each Damaged As String In {Cut, NotAList}
                     ' Each open shows one "Error" message, answered with OK, and leaves the open
                     ' list, its name and the last opened path as they were.
                     Dim Captions As List(Of String) = AnswerNextMessage(DialogResult.OK)
                     Form.OpenList(Damaged)
                     Assert.Equal({"Error"}, Captions)
                     Assert.Equal(2, FilesList.Count)
                     Assert.Equal("Música de fiesta", Form.tsslListName.Text)
                     Assert.Equal(ListFile, conf_sLastOpenedPlst)
                 Next
                 Form.tsmiNewList.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub NewAndClearAskFirstWhenTheListIsUnsavedAndClearKeepsNameAndFile()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim ListFile As String = SavedSampleList(Form)
                 ' ListChanged marks the list unsaved, so New asks first, and answering No keeps
                 ' both files.
                 Form.ListChanged()
                 Dim Captions As List(Of String) = AnswerNextMessage(DialogResult.No)
                 Form.tsmiNewList.PerformClick()
                 Assert.Single(Captions)
                 Assert.Equal(2, FilesList.Count)

                 ' Clear asks too. Yes empties the files but keeps the list's name and file, and
                 ' leaves the list unsaved.
                 Captions = AnswerNextMessage(DialogResult.Yes)
                 Form.tsmiClearList.PerformClick()
                 Assert.Single(Captions)
                 Assert.Empty(FilesList)
                 Assert.Equal("Música de fiesta", Form.tsslListName.Text)
                 Assert.Equal(ListFile, conf_sLastOpenedPlst)
                 Assert.False(Form.ListSaved)

                 ' Yes to New drops the file name and gives an empty, saved list.
                 AnswerNextMessage(DialogResult.Yes)
                 Form.tsmiNewList.PerformClick()
                 Assert.Equal("", conf_sLastOpenedPlst)
                 Assert.True(Form.ListSaved)
             End Sub)
    End Sub

    <Fact>
    Public Sub RenamingAppliesTheTypedNameEverywhereAndAnEmptyNameIsIgnored()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ClearEverything()
                 ' The typed name has outer spaces, curly apostrophes and an umlaut. It is applied
                 ' trimmed to the status bar, title and label, and the list becomes not saved.
                 Form.tstbListName.Text = "  Rock ’n’ Roll Ünd Mehr "
                 Form.ToolStripMenuItem3.PerformClick()
                 Assert.Equal("Rock ’n’ Roll Ünd Mehr", Form.tsslListName.Text)
                 Assert.Equal("Rock ’n’ Roll Ünd Mehr - " & sProgNameShort, Form.Text)
                 Assert.Equal("Rock ’n’ Roll Ünd Mehr", Form.lblListName.Text)
                 Assert.Equal("Not Saved", Form.tsslState.Text)
                 ' A name of spaces only is ignored, and the box gets the current name back.
                 Form.tstbListName.Text = " "
                 Form.tsmiPlstNameButton.PerformClick()
                 Assert.Equal("Rock ’n’ Roll Ünd Mehr", Form.tstbListName.Text)
                 ClearEverything()
             End Sub)
    End Sub
End Class
