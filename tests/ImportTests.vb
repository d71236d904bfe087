Imports System.IO

Public Class ImportTests
    Private Shared Sub SetImportParams(ByVal Group As String, ByVal Paths As String(), ByVal ParamArray Extensions As String())
        ' Sets the shared import settings that ImportFiles reads. The size mode is reset to Any,
        ' so a test that wants a size filter sets it after this call.
        ImportParamsFilesList.Clear() : ImportParamsFilesList.AddRange(Paths)
        ImportParamsCheckedGroup = Group
        ImportParamsExtensions.Clear() : ImportParamsExtensions.AddRange(Extensions)
        ImportParamsSizeMode = ImportSizeMode.Any
    End Sub

    <Fact>
    Public Sub ImportPutsTaggedAndUntaggedFilesOfTheChosenExtensionsIntoTheChosenGroupOnce()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ClearEverything()
                 ' The target group exists before the import, so the group count stays at 1
                 ' afterwards.
                 PlstByGroups.Add("Rock") : PlstByGroupsBoolean.Add(True)
                 Dim Dir As String = NewTempFolder()
                 ' Four candidates: two tagged files, one of them with its extension in upper
                 ' case, an untagged file, and a text file whose extension is not chosen.
                 Dim Paths As String() = {MakeMp3(Path.Combine(Dir, "a.mp3"), "Song A", "Artist A", "Album A", "Rock", 1999),
                                          MakeMp3(Path.Combine(Dir, "b.MP3"), "Song B", "Artist B", "Album B", "Jazz", 2001),
                                          MakeMp3(Path.Combine(Dir, "plain.mp3")), Path.Combine(Dir, "notes.txt")}
                 ' The text file is written here because it is the only path not made by MakeMp3.
                 File.WriteAllText(Paths(3), "not audio")
                 SetImportParams("Rock", Paths, "mp3")
                 ' Three are imported: "b.MP3" matches "mp3" despite its case, and notes.txt is
                 ' left out by its extension.
                 Assert.Equal(3, Form.ImportFiles())
                 ' The untagged file gives empty strings for each tag field.
                 Assert.Equal({"Song A", "Song B", ""}, FilesList.ConvertAll(Function(f) f.Title))
                 Assert.Equal({"Artist A", "Artist B", ""}, FilesList.ConvertAll(Function(f) f.Artist))
                 Assert.Equal({"Album A", "Album B", ""}, FilesList.ConvertAll(Function(f) f.Album))
                 Assert.Equal({"Rock", "Jazz", ""}, FilesList.ConvertAll(Function(f) f.Genre))
                 Assert.Equal({"1999", "2001", ""}, FilesList.ConvertAll(Function(f) f.Year))
                 ' Every file goes to the chosen group Rock, even "Song B", whose genre is Jazz.
                 Assert.True(FilesList.TrueForAll(Function(f) f.GroupName = "Rock"))
                 Assert.Equal({"Rock"}, PlstByGroups)
                 Assert.Equal(3, Form.Files.Items.Count)
                 ' IDs show zero-padded to five digits, so the third file's row reads "00003".
                 Assert.Equal("plain.mp3", Form.Files.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "00003").SubItems(1).Text)
                 Assert.Equal("3", Form.tsslFilesCount.Text)
                 Assert.Equal("1", Form.tsslGroupsCount.Text)
                 Assert.Equal("100%", Form.tsslProgressLabel.Text)
                 Assert.False(Form.ListSaved)
                 ' The same files again: all are listed already.
                 Assert.Equal(0, Form.ImportFiles())
                 ' The paths match files already listed, so nothing is added twice.
                 Assert.Equal(3, FilesList.Count)
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub SizeFilterKeepsFilesLessOrMoreThanTheValueInItsUnit()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ClearEverything()
                 Dim Dir As String = NewTempFolder()
                 Dim Small As String = MakeMp3(Path.Combine(Dir, "small.mp3"))
                 Dim Big As String = Path.Combine(Dir, "big.wav")
                 ' New Byte(10 * 1024) has upper bound 10240, so the file is 10241 bytes. That is
                 ' above 5 KB whether a KB is 1000 or 1024 bytes.
                 File.WriteAllBytes(Big, New Byte(10 * 1024) {})
                 ' No extensions are passed, and both files still reach the size filter, so only
                 ' size decides here.
                 SetImportParams("G", {Small, Big})
                 ImportParamsSizeMode = ImportSizeMode.MoreThan : ImportParamsSizeValue = 5 : ImportParamsSizePrefix = ImportSizePrefix.KB
                 ' More than 5 KB keeps only the big file.
                 Assert.Equal(1, Form.ImportFiles())
                 Assert.Equal(Big, FilesList(0).Path)
                 ' Less than 5 MB accepts both, but the big file is already listed, so only the
                 ' small one is added, at index 1.
                 ImportParamsSizeMode = ImportSizeMode.LessThan : ImportParamsSizePrefix = ImportSizePrefix.MB
                 Assert.Equal(1, Form.ImportFiles())
                 Assert.Equal(Small, FilesList(1).Path)
                 ' The dialog's size box: pasted text keeps its digits; commas alone are refused at OK.
                 Dim Dialog As ImportParams = DynamicPlaylistCreator.My.MyProject.Forms.ImportParams
                 Dialog.tbSizeValue.Text = "1ab"
                 Assert.Equal("1", Dialog.tbSizeValue.Text)
                 ' A checked group is supplied so that the refusal at OK comes from the size box.
                 Dialog.lvSelectedGroups.Items.Add("0").SubItems.Add("G")
                 Dialog.lvSelectedGroups.Items(0).Checked = True
                 Dialog.tbSizeValue.Text = ",,"
                 ' AnswerNextMessage answers the next message with OK and collects its caption. A
                 ' single "Warning" and a result other than OK show that ",," was refused.
                 Dim Captions As List(Of String) = AnswerNextMessage(DialogResult.OK)
                 Raise(Dialog.btnOK, "OnClick")
                 Assert.Equal({"Warning"}, Captions)
                 Assert.NotEqual(DialogResult.OK, Dialog.DialogResult)
                 ' The dialog is disposed so the next use of its default instance starts with
                 ' fresh values.
                 Dialog.Dispose()
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub MonitoredFolderAndItsSubfolderPickUpNewDeletedAndRenamedFiles()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ClearEverything()
                 Dim Dir As String = NewTempFolder()
                 Dim SubDir As String = Directory.CreateDirectory(Path.Combine(Dir, "sub")).FullName
                 ' Adding the folder with subfolders succeeds. The same path with a trailing
                 ' separator counts as the same folder and is refused.
                 Assert.True(Form.AddMonitoredFolder(Dir, True))
                 Assert.False(Form.AddMonitoredFolder(Dir & Path.DirectorySeparatorChar, True))
                 ' Two watchers for one folder with one subfolder.
                 Assert.Equal(2, FSWatchers.Count)
                 Dim NewFile As String = MakeMp3(Path.Combine(SubDir, "new.mp3"), "New", "Someone")
                 ' Watcher events are handled through the message loop, so PumpUntil keeps it
                 ' running until the new file is listed, in the default group for imported files
                 ' and with its tag title.
                 PumpUntil(Function() FindIndexByPathInFilesList(NewFile) >= 0)
                 Assert.Equal(ImportedFilesDefaultGrp, FilesList(0).GroupName)
                 Assert.Equal("New", FilesList(0).Title)
                 Assert.Equal("1", Form.tsslFilesCount.Text)
                 Dim Renamed As String = Path.Combine(SubDir, "renamed.mp3")
                 File.Move(NewFile, Renamed)
                 ' A rename keeps the file at index 0 under its new path, and deleting it removes
                 ' it from both the list and the view.
                 PumpUntil(Function() FindIndexByPathInFilesList(Renamed) = 0)
                 File.Delete(Renamed)
                 PumpUntil(Function() FilesList.Count = 0)
                 Assert.Equal(0, Form.Files.Items.Count)
                 ' A file gone again before its events are handled (a temporary one) is skipped.
                 FSWatch_NewFileFound(Nothing, New FileSystemEventArgs(WatcherChangeTypes.Created, SubDir, "gone.tmp"))
                 FSWatch_FileRenamed(Nothing, New RenamedEventArgs(WatcherChangeTypes.Renamed, SubDir, "gone.mp3", "gone.tmp"))
                 Assert.Empty(FilesCreatedList)
                 Assert.Empty(FilesRenamedList)
                 ' Renamed from a name never listed, as a download from x.part: added. Mono's watcher here
                 ' reports a rename as a deletion and a creation, so the rename is given as a watcher gives it.
                 Dim Downloaded As String = MakeMp3(Path.Combine(NewTempFolder(), "x.mp3"))
                 ' The entry goes straight into the rename queue. Its old path was never listed,
                 ' so the file is added as new.
                 FilesRenamedList.Add(New FileRenamedStruct With {.OldPath = Path.ChangeExtension(Downloaded, "part"), .NewPath = Downloaded})
                 PumpUntil(Function() FindIndexByPathInFilesList(Downloaded) = 0)
                 ' Removing the only monitored folder also drops its watchers.
                 DynamicPlaylistCreator.My.MyProject.Forms.MonitoredFoldersForm.RemoveFolder(0)
                 Assert.Empty(MonitoredFolders)
                 Assert.Empty(FSWatchers)
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub UpdateListAddsUnlistedFilesRereadsTagsAndFindsMissingOnes()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ClearEverything()
                 Dim Dir As String = NewTempFolder()
                 Dim Listed As String = MakeMp3(Path.Combine(Dir, "listed.mp3"), "Old Title")
                 Dim Missing As String = MakeMp3(Path.Combine(Dir, "missing.mp3"))
                 AppendFileToList(Listed)
                 AppendFileToList(Missing)
                 File.Delete(Missing)
                 ' MakeMp3 on the listed path rewrites its tags after listing, so only a reread
                 ' gives "New Title".
                 MakeMp3(Listed, "New Title")
                 Dim Unlisted As String = MakeMp3(Path.Combine(Dir, "unlisted.mp3"))
                 ' Monitored without a watcher: only Update List looks at the folders here; one is gone.
                 MonitoredFolders.Add(New MonitoredFoldersStruct With {.Path = Dir, .Subfolders = False})
                 MonitoredFolders.Add(New MonitoredFoldersStruct With {.Path = Path.Combine(Dir, "gone"), .Subfolders = False})
                 ' Update List rereads the tags of listed files, adds unlisted.mp3 from the
                 ' monitored folder and gets past the folder that does not exist.
                 Form.UpdateList()
                 ' Cleared at once, so no later step finds folders that have no watchers.
                 MonitoredFolders.Clear()
                 Assert.Equal("New Title", FilesList(0).Title)
                 Assert.True(FindIndexByPathInFilesList(Unlisted) >= 0)
                 ' The deleted file is the only one found missing. Removing it leaves the other
                 ' two in their order.
                 UpdateNotExistIndexes()
                 Assert.Equal({FindIndexByPathInFilesList(Missing)}, DynamicPlaylistCreator.My.MyProject.Forms.FilesNotExistForm.NotExistIndexes)
                 DynamicPlaylistCreator.My.MyProject.Forms.FilesNotExistForm.RemoveMissingFiles()
                 Assert.Equal({Listed, Unlisted}, FilesList.ConvertAll(Function(f) f.Path))
                 Assert.Equal("2", Form.tsslFilesCount.Text)
                 ClearEverything()
             End Sub)
    End Sub
End Class
