Imports System.IO

''' <summary>
''' Enqueuing into the Winamp stand-in: its playlist file is what Winamp received. Tracks last
''' about a minute, so only EndCurrentTrack moves Winamp on.
''' </summary>
Public Class EnqueuingTests
    Implements IDisposable

    ''' <summary>
    ''' Gives the tests the project's default form instances, so a test reaches the same
    ''' PlstByGroupsForm, PlstByColorsForm and PlaylistForm objects as any other code that goes
    ''' through My.Forms.
    ''' </summary>
    Private Shared ReadOnly Property Forms As DynamicPlaylistCreator.My.MyProject.MyForms
        Get
            Return DynamicPlaylistCreator.My.MyProject.Forms
        End Get
    End Property

    Private Shared Sub Tick(ByVal Form As MainForm)
        ' Runs WinampActivityUpdater's tick handler through Raise, so one call is exactly one poll
        ' of Winamp, at a point the test chooses rather than whenever the timer interval elapses.
        Raise(Form.WinampActivityUpdater, "OnTick")
    End Sub

    Private Shared Function Received() As String()
        ' Each path Winamp received is one line of the file "playlist" in the folder named by
        ' DPC_WINAMP_DIR. A missing file means nothing was sent yet, and it is returned as an
        ' empty array so assertions can still compare against it.
        Dim List As String = Path.Combine(Environment.GetEnvironmentVariable("DPC_WINAMP_DIR"), "playlist")
        Return If(File.Exists(List), File.ReadAllLines(List), New String() {})
    End Function

    Private Shared Sub EndCurrentTrack()
        ' Winamp reports length in seconds and jumps in milliseconds. A 60-second track gives (60
        ' + 1) * 1000 = 61000 ms, one second past its end.
        WinAMP_JumpTo((WinAMP_GetLength() + 1) * 1000)
    End Sub

    ''' <summary>
    ''' Winamp closed with an empty playlist, as the other tests expect it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit creates a new instance of the class for each fact and disposes it afterwards, so
        ' this runs after every test here, whether it passed or failed.
        CloseWinamp()
    End Sub

    Private Shared Sub CloseWinamp()
        ' Winamp is closed before its files are removed. Deleting "playlist" and "state" leaves
        ' the next start with nothing queued, and File.Delete does nothing when a file is already
        ' absent.
        RunWinamp("/CLOSE")
        For Each Name As String In {"playlist", "state"}
            File.Delete(Path.Combine(Environment.GetEnvironmentVariable("DPC_WINAMP_DIR"), Name))
        Next
    End Sub

    ''' <summary>
    ''' A new library of one track per artist (year 2000 + index), Winamp closed
    ''' and empty, no random, no repeat.
    ''' </summary>
    Private Shared Function Library(ByVal Form As MainForm, ParamArray Artists As String()) As List(Of String)
        ' The shared lists and settings are cleared first, so nothing from an earlier test is
        ' counted.
        ClearEverything()
        CloseWinamp()
        Dim Folder As String = NewTempFolder()
        Dim Paths As New List(Of String)
        ' Each index i gives a file i.mp3 titled "Ti" by Artists(i), genre Rock, year 2000 + i.
        ' With "A", "B", "A" the years are 2000, 2001 and 2002, which lets a test exclude exactly
        ' T(1) by its year 2001.
        For i As Integer = 0 To Artists.Length - 1
            Paths.Add(MakeMp3(Path.Combine(Folder, i & ".mp3"), "T" & i, Artists(i), "Al", "Rock", CUInt(2000 + i)))
            Using FS As New FileStream(Paths(i), FileMode.Open)
                ' Each file is grown to 1,000,000 bytes before it is listed. The class summary's
                ' minute-long tracks rest on this size, so no track ends by itself during a test.
                FS.SetLength(1000000)
            End Using
            ' Files are listed in index order, so FilesList(i) and the returned Paths(i) describe
            ' the same track.
            AppendFileToList(Paths(i))
        Next
        ' These are shared settings. Resetting random, repeat, pause and the last played path
        ' keeps one test's toggles from changing the next test's order of tracks.
        Form.SetRandomOff()
        Form.SetRepeatNo()
        EnqueuingPaused = False
        LastPlayedSongPath = ""
        Return Paths
    End Function

    Private Shared Function ShowRestrictions(ByVal Form As MainForm) As ListView
        ' The restrictions node is selected before the view is built and filled, so the list view
        ' holds the artist and year groups that Row searches.
        Form.TreeView1.SelectedNode = Form.TreeView1.Nodes("nodePlstRestr")
        ShowPlstRestrictions()
        UpdateLvPlstRestrictions()
        Return Form.lvPlstRestrictions
    End Function

    Private Shared Function Row(ByVal View As ListView, ByVal Group As String, ByVal Text As String) As ListViewItem
        ' First throws when no row in that group has that text, so a misspelt group or value fails
        ' the test at once instead of checking nothing.
        Return View.Items.Cast(Of ListViewItem).First(Function(i) i.Group.Name = Group AndAlso i.Text = Text)
    End Function

    <Fact>
    Public Sub UncheckingAnArtistInTheViewLeavesOnlyTheOtherArtistsTracksForAuto()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "B", "A")
                 ' With artists A, B, A, clearing B leaves the flags in artist order {True, False}
                 ' and two allowed files, T(0) and T(2).
                 Row(ShowRestrictions(Form), "artist", "B").Checked = False
                 Assert.Equal({True, False}, PlstByArtistBoolean)
                 Assert.Equal("2", Form.tsmiEnqueuingFilesCount.Text)
                 Raise(Form.pbAuto, "OnClick")
                 Assert.Equal(EnqState.Auto, EnqueuingEnabled)
                 ' Three rounds of poll and track end: the first two send and finish T(0) and
                 ' T(2). The third finds nothing allowed left, so T(1) is not sent and the end of
                 ' the list is flagged.
                 For i As Integer = 1 To 3
                     Tick(Form)
                     EndCurrentTrack()
                 Next
                 Assert.Equal({T(0), T(2)}, Received())
                 ' T(0) was sent once, so it counts one play.
                 Assert.Equal(1, FilesList(0).PlayedTimes)
                 Assert.True(ReachedEndOfList)
                 ' Switches the main view back to Files, so later tests start from that view.
                 ShowFiles()
             End Sub)
    End Sub

    <Fact>
    Public Sub AutoAddsTheNextTrackWhenWinampReachesItsLastEntryUntilStopped()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A", "A", "A")
                 ' Starting sends only the first track and makes Winamp play it.
                 Form.tsmiStartEnqueuing.PerformClick()
                 Assert.Equal({T(0)}, Received())
                 Assert.Equal("PLAYING", WinAMP_GetStatus())
                 ' Two polls are needed here before T(1) is added behind the still playing T(0),
                 ' so a next entry is queued before the current one ends.
                 Tick(Form)
                 Tick(Form)
                 Assert.Equal({T(0), T(1)}, Received())
                 ' Ending T(0) moves Winamp onto T(1), its last entry, and the next poll adds
                 ' T(2).
                 EndCurrentTrack()
                 Tick(Form)
                 Assert.Equal({T(0), T(1), T(2)}, Received())
                 ' After Stop, Winamp reaching its last entry adds nothing, and the playlist stays
                 ' at three.
                 Form.tsmiStopEnqueuing.PerformClick()
                 EndCurrentTrack()
                 Tick(Form)
                 Assert.Equal(3, Received().Length)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrayRatingRatesTheTrackWinampPlaysAndNowPlayingSelectsIt()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A", "A")
                 ' StartAutoEnqueuing sends T(0), and one poll queues T(1) behind it.
                 Form.StartAutoEnqueuing()
                 Tick(Form)
                 Assert.Equal({T(0), T(1)}, Received())
                 ' Tray rating 4 rates T(0), the playing track. It shows four stars in the info
                 ' box and marks the list unsaved.
                 Form.Files.Items(0).Selected = True
                 Form.tsmiTrayRating4.PerformClick()
                 Assert.Equal(4, FilesList(0).Rating)
                 Assert.Contains("Rating: ****", Form.rtbInfo.Text)
                 Assert.False(Form.ListSaved)
                 ' Now Playing selects T(0)'s row, whose fifth column, SubItems(4), shows the new
                 ' rating.
                 Form.tsmiNowPlaying.PerformClick()
                 Assert.Equal({0}, Form.SelectedFilesListIndexes())
                 Assert.Equal("****", Form.Files.SelectedItems(0).SubItems(4).Text)
                 ' Repeat Track, switched on while T(0) plays and T(1) is queued, repeats T(0).
                 Raise(Form.btnRepeat, "OnClick")
                 ' Winamp would go on to T(1). With repeat on, the next poll puts it back at
                 ' position 0.
                 EndCurrentTrack()
                 Tick(Form)
                 Assert.Equal(0, WinAMP_GetListPos())
                 ' Repeat is a shared setting, so it is switched off again before the next test.
                 Form.SetRepeatNo()
             End Sub)
    End Sub

    <Fact>
    Public Sub NextTrackPlaysTheQueuedEntryOrEnqueuesOneAtOnce()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A", "A")
                 ' After the start and one poll, T(1) is already queued behind T(0).
                 Form.StartAutoEnqueuing()
                 Tick(Form)
                 ' Next Track with an entry waiting jumps Winamp to it, at position 1, and
                 ' enqueues nothing.
                 Form.tsmiTrayNextTrack.PerformClick()
                 Assert.Equal({T(0), T(1)}, Received())
                 Assert.Equal(1, WinAMP_GetListPos())
                 ' At the last entry nothing is waiting, so Next Track enqueues T(2) at once and
                 ' plays it from position 2.
                 Raise(Form.pbNextTrack, "OnClick")
                 Assert.Equal({T(0), T(1), T(2)}, Received())
                 Assert.Equal(2, WinAMP_GetListPos())
                 Assert.Equal("PLAYING", WinAMP_GetStatus())
             End Sub)
    End Sub

    <Fact>
    Public Sub RandomEnqueuesEveryAllowedTrackOnceInAnotherOrder()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ' Eight files by one artist, so none is restricted and only the random order
                 ' matters.
                 Dim T As List(Of String) = Library(Form, "A", "A", "A", "A", "A", "A", "A", "A")
                 Raise(Form.btnRandom, "OnClick")
                 Assert.True(conf_RandomEnq)
                 Form.StartAutoEnqueuing()
                 ' Start and the eight clicks together send eight entries, one per track, as the
                 ' sorted comparison below requires.
                 For i As Integer = 1 To 8
                     Form.tsmiTrayNextTrack.PerformClick()
                 Next
                 ' Comparing sorted copies checks that each track was sent exactly once, whatever
                 ' the order. The next assertion checks that the order is not the library order.
                 Assert.Equal(T.OrderBy(Function(p) p), Received().OrderBy(Function(p) p))
                 Assert.NotEqual(T, Received())
                 ' The tray item toggles random off again, so the shared setting does not leak
                 ' into later tests.
                 Form.tsmiTrayRandom.PerformClick()
                 Assert.False(conf_RandomEnq)
             End Sub)
    End Sub

    <Fact>
    Public Sub RepeatTrackEnqueuesTheSameTrackAgain()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A")
                 ' One click on the repeat label goes from no repeat to repeating the track.
                 Raise(Form.lblRepeat, "OnClick")
                 Assert.Equal(RepeatEnqEnum.track, conf_RepeatEnq)
                 Form.StartAutoEnqueuing()
                 ' Next Track with track repeat sends T(0) again instead of T(1), and each send
                 ' counts as a play, giving 2.
                 Form.tsmiTrayNextTrack.PerformClick()
                 Assert.Equal({T(0), T(0)}, Received())
                 Assert.Equal(2, FilesList(0).PlayedTimes)
             End Sub)
    End Sub

    <Fact>
    Public Sub AtTheEndOfTheListOnlyRepeatAllStartsItAgain()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A")
                 ' With two tracks and no repeat, Start sends T(0) and the first click T(1). The
                 ' second click adds nothing and flags the end of the list.
                 Form.StartAutoEnqueuing()
                 Form.tsmiTrayNextTrack.PerformClick()
                 Form.tsmiTrayNextTrack.PerformClick()
                 Assert.Equal({T(0), T(1)}, Received())
                 Assert.True(ReachedEndOfList)
                 ' After Repeat All, the next click starts again from T(0) and clears the end
                 ' flag.
                 Form.tsmiTrayRepeatAll.PerformClick()
                 Form.tsmiTrayNextTrack.PerformClick()
                 Assert.Equal({T(0), T(1), T(0)}, Received())
                 Assert.False(ReachedEndOfList)
             End Sub)
    End Sub

    <Fact>
    Public Sub PausedEnqueuingAddsNothingUntilResumed()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A")
                 Form.StartAutoEnqueuing()
                 ' Pausing toggles the shared flag, and a poll while paused leaves Winamp with
                 ' T(0) alone.
                 Raise(Form.pbEnqueuingPaused, "OnClick")
                 Assert.True(EnqueuingPaused)
                 Tick(Form)
                 Assert.Equal({T(0)}, Received())
                 ' The second click resumes, and the next poll adds T(1) as usual.
                 Raise(Form.pbEnqueuingPaused, "OnClick")
                 Tick(Form)
                 Assert.Equal({T(0), T(1)}, Received())
             End Sub)
    End Sub

    <Fact>
    Public Sub EnqueueInPlaylistSendsTheSelectedTracksAtOnce()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "B", "C")
                 ' FormatID gives the text of FilesList(1)'s row, so every row but T(1)'s is
                 ' selected.
                 For Each Item As ListViewItem In Form.Files.Items
                     Item.Selected = (Item.Text <> FormatID(FilesList(1).ID))
                 Next
                 ' Add to playlist sends the selected rows straight to Winamp without switching
                 ' enqueuing on. Their order is not checked, hence the sort.
                 Form.tsmiAddToPlst.PerformClick()
                 Assert.Equal({T(0), T(2)}, Received().OrderBy(Function(p) p))
                 Assert.Equal(EnqState.Off, EnqueuingEnabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub OneExcludingKindIsEnoughAndNoRestrictionAllowsEverything()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "A", "A")
                 ' With no restriction set, every listed track is allowed, in list order.
                 Form.UpdateEnqueuingLists()
                 Assert.Equal(T, EnqueuingList_Name)
                 Dim View As ListView = ShowRestrictions(Form)
                 ' Clearing the selection first makes the menu command act on the 2001 row alone.
                 View.SelectedItems.Clear()
                 Row(View, "year", "2001").Selected = True
                 ' Unchecking one year, 2001, is enough to drop T(1), even though its artist is
                 ' still allowed.
                 Form.tsmiPlstRestrUncheckSelected.PerformClick()
                 Assert.False(Row(View, "year", "2001").Checked)
                 Assert.Equal({T(0), T(2)}, EnqueuingList_Name)
                 Form.StartAutoEnqueuing()
                 ' Three Next Track clicks send nothing beyond T(0) and T(2), the only allowed
                 ' tracks.
                 For i As Integer = 1 To 3
                     Form.tsmiTrayNextTrack.PerformClick()
                 Next
                 Assert.Equal({T(0), T(2)}, Received())
                 ShowFiles()
             End Sub)
    End Sub

    <Fact>
    Public Sub NothingAllowedStopsWithAMessageInsteadOfLooping()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Library(Form, "A", "B")
                 ShowRestrictions(Form)
                 ' With everything unchecked no track is allowed, and the count shows 0.
                 Form.UncheckEverythingToolStripMenuItem.PerformClick()
                 Assert.Equal("0", Form.tsmiEnqueuingFilesCount.Text)
                 Dim Closed As Integer = 0
                 ' Clicking Auto here shows a modal message. Its nested message loop still fires
                 ' this WinForms timer, which closes each modal form it finds and counts it, so
                 ' Raise returns instead of blocking.
                 Dim Closer As New Timer With {.Interval = 100, .Enabled = True}
                 AddHandler Closer.Tick, Sub()
                                             For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                                 Dialog.Close()
                                                 Closed += 1
                                             Next
                                         End Sub
                 Raise(Form.pbAuto, "OnClick")
                 ' The timer is disposed before the checks, so it cannot close a later dialog.
                 Closer.Dispose()
                 ' Exactly one message was shown, enqueuing stays off and Winamp received nothing,
                 ' rather than the code trying again and again.
                 Assert.Equal(1, Closed)
                 Assert.Equal(EnqState.Off, EnqueuingEnabled)
                 Assert.Empty(Received())
                 ' Clearing all restrictions brings both tracks back into the count.
                 Form.ClearAllRestrictionsEnqEverythingToolStripMenuItem.PerformClick()
                 Assert.Equal("2", Form.tsmiEnqueuingFilesCount.Text)
                 ShowFiles()
             End Sub)
    End Sub

    <Fact>
    Public Sub GroupAndColorWindowsSetTheirFlagsAndAllEnablesEverything()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Library(Form, "A")
                 Raise(Form.btnPlstByGroup, "OnClick")
                 ' Unchecking the only group clears its flag, sets the groups text to
                 ' enqueuingNone and drops the count to 0.
                 Forms.PlstByGroupsForm.lvGroups.Items(0).Checked = False
                 Assert.False(PlstByGroupsBoolean(0))
                 Assert.Equal(enqueuingNone, Form.rtbPlstByGroups.Text)
                 Assert.Equal("0", Form.tsmiEnqueuingFilesCount.Text)
                 ' All Groups checks the group again in the open window.
                 Raise(Form.btnAllGroups, "OnClick")
                 Assert.True(Forms.PlstByGroupsForm.lvGroups.Items(0).Checked)
                 Raise(Form.btnPlstByCol, "OnClick")
                 ' Item 0 of the colors window is tied to DefaultColorEnqueuing, so unchecking it
                 ' clears that flag and the count.
                 Forms.PlstByColorsForm.lvColors.Items(0).Checked = False
                 Assert.False(DefaultColorEnqueuing)
                 Assert.Equal("0", Form.tsmiEnqueuingFilesCount.Text)
                 ' All Colors restores the flag, the colors text and a count of 1.
                 Raise(Form.btnAllColors, "OnClick")
                 Assert.True(DefaultColorEnqueuing)
                 Assert.Equal(enqueuingAll, Form.rtbPlstByColors.Text)
                 Assert.Equal("1", Form.tsmiEnqueuingFilesCount.Text)
                 ' Both windows are closed so their default instances do not carry this test's
                 ' items into later tests.
                 Forms.PlstByGroupsForm.Close()
                 Forms.PlstByColorsForm.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ManualModeEnqueuesThePlaylistWindowsEntriesInOrder()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim T As List(Of String) = Library(Form, "A", "B")
                 ' Counting down adds T(1) first, so the window's order is the reverse of the
                 ' library order. The path goes in the fourth column.
                 For i As Integer = 1 To 0 Step -1
                     Forms.PlaylistForm.lvPlst.Items.Add(New ListViewItem({"", "", "", T(i)}))
                 Next
                 ' Manual mode takes tracks from the playlist window, not the library. One poll
                 ' sends both in the window's order.
                 Raise(Form.pbMan, "OnClick")
                 Assert.Equal(EnqState.Manual, EnqueuingEnabled)
                 Tick(Form)
                 Assert.Equal({T(1), T(0)}, Received())
                 ' A second click on the same button turns enqueuing off.
                 Raise(Form.pbMan, "OnClick")
                 Assert.Equal(EnqState.Off, EnqueuingEnabled)
                 ' The window's items are cleared because its default instance stays for later
                 ' tests.
                 Forms.PlaylistForm.lvPlst.Items.Clear()
             End Sub)
    End Sub
End Class
