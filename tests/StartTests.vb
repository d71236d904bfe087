Imports System.IO

''' <summary>
''' Tests that change module-wide lists clear them again before they end, so later tests start from
''' empty state.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoadingReadsMainCfgAndSaveConfigWritesItBackUnchanged()
        ' MainForm is a per-thread default instance, so the loaded form, and MainCfgAfterLoad with
        ' it, exist only on the OnUi thread.
        OnUi(Sub()
                 LoadedMainForm()
                 ' Load read every value (the defaults differ, e.g. font size 8, welcome box on) and
                 ' its closing SaveConfig wrote them back unchanged.
                 Assert.Equal(MainCfgLines, MainCfgAfterLoad)
             End Sub)
    End Sub

    <Fact>
    Public Sub PathFunctionsCutAtSlashes()
        ' Worked: "/music/rock/song.mp3" splits at its last slash into "song.mp3" and
        ' "/music/rock", with no trailing slash, and the folder name is that path's last segment,
        ' "rock".
        Assert.Equal("song.mp3", ExtractFileName("/music/rock/song.mp3"))
        Assert.Equal("/music/rock", ExtractFolderPath("/music/rock/song.mp3"))
        Assert.Equal("/music/rock", ExtractPathWOutFileName("/music/rock/song.mp3"))
        Assert.Equal("rock", ExtractFolderName("/music/rock/song.mp3"))
        ' MonitoredFolders is module-wide, so it is emptied before and after these checks.
        MonitoredFolders.Clear()
        MonitoredFolders.Add(New MonitoredFoldersStruct With {.Path = "/music/"})
        ' The stored "/music/" matches "/music" despite its trailing slash, but a subfolder of it
        ' does not count as monitored.
        Assert.True(MonitoredFoldersContainsDir("/music"))
        Assert.False(MonitoredFoldersContainsDir("/music/rock"))
        MonitoredFolders.Clear()
    End Sub

    ''' <summary>
    ''' The first text fills column 0 and each further text becomes a subitem, so Texts(i) is what a
    ''' sorter reads for SortColumn i.
    ''' </summary>
    Private Shared Function Row(ParamArray Texts As String()) As ListViewItem
        Return New ListViewItem(Texts)
    End Function

    <Fact>
    Public Sub SortersCompareNumbersAsNumbersTextIgnoringCaseAndRatingsByStars()
        Dim Sorter As New FilesSorterClass With {.SortColumn = 0, .Order = SortOrder.Ascending}
        ' "9" before "10" shows numbers compare by value; as text, "10" would come first.
        Assert.True(Sorter.Compare(Row("9"), Row("10")) < 0)
        Sorter.SortColumn = 1
        ' "abba" before "Beatles" shows case is ignored; an ordinal comparison would put uppercase
        ' "B" first.
        Assert.True(Sorter.Compare(Row("0", "abba"), Row("0", "Beatles")) < 0)
        Sorter.SortColumn = 4
        ' Column 4 holds ratings as star text, where "-" ranks below "*"; Descending only flips
        ' the sign.
        Assert.True(Sorter.Compare(Row("0", "", "", "", "-"), Row("0", "", "", "", "*")) < 0)
        Sorter.Order = SortOrder.Descending
        Assert.True(Sorter.Compare(Row("0", "", "", "", "-"), Row("0", "", "", "", "*")) > 0)
        Dim Albums As New LvAlbumsSorterClass With {.SortColumn = 1, .Order = SortOrder.Ascending}
        ' Column 0 alone ("X" against "A") would give the opposite sign, so only the chosen column
        ' decides.
        Assert.True(Albums.Compare(Row("X", "b"), Row("A", "C")) < 0)
    End Sub

    <Fact>
    Public Sub EveryKindOfRestrictionCanExcludeATrackAndTheQueueHoldsOnlyAllowedOnes()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ' This empties the tracks and restriction lists the load filled, so the two
                 ' tracks below are indexes 0 and 1.
                 ClearEverything()
                 FilesList.Add(New FilesStruct With {.ID = 1, .Path = "/m/rock/a.mp3", .Artist = "A", .Album = "X", .Genre = "Rock", .Year = "1999", .GroupName = "G1", .Rating = 3})
                 FilesList.Add(New FilesStruct With {.ID = 2, .Path = "/m/jazz/b.mp3", .Artist = "B", .Album = "Y", .Genre = "Jazz", .Year = "2001", .GroupName = "G1", .Rating = 0, .ColorActive = True, .ForeColor = Color.Red})
                 Assert.True(Form.CheckItemRestrictions(0))
                 Assert.True(Form.CheckItemRestrictions(1))

                 ' Each restriction is a value list paired by index with a Boolean list, and False
                 ' bars tracks with that value; artist "B" is barred, so track 1 fails.
                 PlstByArtist.AddRange({"A", "B"}) : PlstByArtistBoolean.AddRange({True, False})
                 Assert.False(Form.CheckItemRestrictions(1))
                 PlstByArtistBoolean(1) = True
                 PlstByFolder.Add("rock") : PlstByFolderBoolean.Add(False)
                 Assert.False(Form.CheckItemRestrictions(0))
                 PlstByFolderBoolean(0) = True
                 ' PlstByRatingBoolean has no value list; it is indexed by the rating itself, so
                 ' index 3 matches track 0's Rating 3.
                 PlstByRatingBoolean(3) = False
                 Assert.False(Form.CheckItemRestrictions(0))
                 PlstByRatingBoolean(3) = True
                 ' Track 1 has an active red colour, matched by this entry; track 0 has none, so
                 ' its outcome follows DefaultColorEnqueuing.
                 PlstByColors.Add(Color.Red) : PlstByColorsBoolean.Add(False)
                 Assert.False(Form.CheckItemRestrictions(1))
                 DefaultColorEnqueuing = False
                 Assert.False(Form.CheckItemRestrictions(0))
                 DefaultColorEnqueuing = True

                 ' Track 1 is still barred by the red entry left at False, so only track 0's path
                 ' remains, keeping its played flag, and the menu count reads 1.
                 EnqueuingList_Name.Add("/m/rock/a.mp3") : EnqueuingList_Played.Add(True)
                 Form.UpdateEnqueuingLists()
                 Assert.Equal({"/m/rock/a.mp3"}, EnqueuingList_Name)
                 Assert.Equal({True}, EnqueuingList_Played)
                 Assert.Equal("1", Form.tsmiEnqueuingFilesCount.Text)
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub WinampStatusFollowsTheStandIn()
        ' RunWinamp waits for the process to exit, so the window and status checks below run after
        ' the /ADD has been handled.
        RunWinamp("/ADD """ & MakeMp3(Path.Combine(NewTempFolder(), "a.mp3")) & """")
        Assert.NotEqual(0, WinAMP_FindWindow())
        Assert.Equal("STOPPED", WinAMP_GetStatus())
        WinAMP_Play()
        Assert.Equal("PLAYING", WinAMP_GetStatus())
        WinAMP_Pause()
        Assert.Equal("PAUSED", WinAMP_GetStatus())
        RunWinamp("/CLOSE")
        Assert.Equal(0, WinAMP_FindWindow())
        ' Once no window is found, the status reads STOPPED instead of failing.
        Assert.Equal("STOPPED", WinAMP_GetStatus())
    End Sub
End Class
