Imports System.IO

Public Class OpenTracksTests
    ''' <summary>
    ''' A folder on PATH whose xdg-open, the desktop's opener, records what it is given in
    ''' "opened" next to it.
    ''' </summary>
    Private Shared ReadOnly OpenerFolder As String = MakeOpener()

    Private Shared Function MakeOpener() As String
        Dim Folder As String = NewTempFolder()
        Recorder(Path.Combine(Folder, "xdg-open"))
        ' The folder goes first on PATH, before a ":" separator, so a lookup of xdg-open by name
        ' finds this script before the system's.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Folder
    End Function

    ''' <summary>
    ''' A script that writes its arguments, one a line, to "opened" in its folder.
    ''' </summary>
    Private Shared Function Recorder(ByVal ScriptPath As String) As String
        ' printf '%s\n' "$@" writes each argument on its own line, so a path with spaces stays one
        ' line. Appending with ">>" lets several launches add to one file.
        File.WriteAllText(ScriptPath, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" >> ""$(dirname ""$0"")/opened""" & vbLf)
        ' Waiting for chmod makes sure the script is executable before anything runs it.
        Process.Start("chmod", "+x """ & ScriptPath & """").WaitForExit()
        Return ScriptPath
    End Function

    Private Shared Function Recorded(ByVal Folder As String) As String()
        Dim Log As String = Path.Combine(Folder, "opened")
        ' Launched programs run on their own, so this polls up to 50 times at 100 ms, five seconds
        ' in all, for the log to appear. It then waits 100 ms more so further lines can land, and
        ' returns an empty array if there is no log.
        For i As Integer = 1 To 50
            If File.Exists(Log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Threading.Thread.Sleep(100)
        Return If(File.Exists(Log), File.ReadAllLines(Log), New String() {})
    End Function

    ''' <summary>
    ''' An empty library but for these tracks, all selected in Files.
    ''' </summary>
    Private Shared Function WithSelectedTracks(ParamArray Paths As String()) As MainForm
        Dim Form As MainForm = LoadedMainForm()
        ClearEverything()
        ' Removes the previous test's log, so Recorded sees only this test's launches.
        File.Delete(Path.Combine(OpenerFolder, "opened"))
        For Each PathToFile As String In Paths
            AppendFileToList(PathToFile)
        Next
        For Each Item As ListViewItem In Form.Files.Items
            ' Every row is selected, so the commands act on all the given paths.
            Item.Selected = True
        Next
        Return Form
    End Function

    <Fact>
    Public Sub OpenRunsTheChosenApplicationWithTheTracksAndPicturesWithTheSystemsOpener()
        OnUi(Sub()
                 Dim Folder As String = NewTempFolder()
                 ' The track name has a space, to check that it reaches the player as one
                 ' argument.
                 Dim Track As String = MakeMp3(Path.Combine(Folder, "a b.mp3"), "A")
                 Dim Picture As String = Path.Combine(Folder, "cover.png")
                 File.WriteAllBytes(Picture, {0})
                 Dim Form As MainForm = WithSelectedTracks(Track, Picture)
                 Dim App As String = Recorder(Path.Combine(NewTempFolder(), "player"))
                 ' The applications file lists a name and then a path, and the selected path is
                 ' the recorder. Open runs it with the track, while the picture goes to xdg-open.
                 File.WriteAllLines(ConfigDir & ApplicationsFile, {"player", App})
                 InstalledApps.sSelectedAppPath = App
                 Form.tsmiOpen.PerformClick()
                 Assert.Equal({Track}, Recorded(Path.GetDirectoryName(App)))
                 Assert.Equal({Picture}, Recorded(OpenerFolder))

                 ' Without the applications file and with only the track selected, the Open menu
                 ' hands the track to the system opener.
                 File.Delete(ConfigDir & ApplicationsFile)
                 Form.Files.Items(1).Selected = False
                 File.Delete(Path.Combine(OpenerFolder, "opened"))
                 Form.tsmiOpenMenuOpen.PerformClick()
                 Assert.Equal({Track}, Recorded(OpenerFolder))
                 ' Chosen in the window: an application deleted there and added again under the same file
                 ' name from another folder runs from that folder, and is saved so.
                 Dim Other As String = Recorder(Path.Combine(NewTempFolder(), "player"))
                 ' The file is written back naming the first player, which the window then
                 ' deletes.
                 File.WriteAllLines(ConfigDir & ApplicationsFile, {"player", App})
                 Dim Apps As InstalledApps = DynamicPlaylistCreator.My.MyProject.Forms.InstalledApps
                 Apps.Show()
                 Apps.lvApplications.Items(0).Selected = True
                 Raise(Apps.btnDelApp, "OnClick")
                 ' Add opens a modal file dialog. This timer finds it and stops, so it acts once.
                 ' It then types Other's path into the editable combo box and presses the button
                 ' whose text contains "Open".
                 Dim t As New Timer With {.Interval = 200}
                 AddHandler t.Tick, Sub()
                                        Dim Dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                        If Dialog Is Nothing Then Exit Sub
                                        t.Stop()
                                        For Each c As Control In AllControls(Dialog)
                                            If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = Other
                                        Next
                                        For Each c As Control In AllControls(Dialog)
                                            If TypeOf c Is Button AndAlso c.Text.Contains("Open") Then CType(c, Button).PerformClick()
                                        Next
                                    End Sub
                 t.Start()
                 ' Raise returns once the dialog closes. The new entry is then selected and
                 ' confirmed with OK.
                 Raise(Apps.btnAddApp, "OnClick")
                 Apps.lvApplications.Items(0).Selected = True
                 Raise(Apps.btnOK, "OnClick")
                 Form.tsmiOpen.PerformClick()
                 ' Open now runs the player from Other's folder, and the file holds the same name
                 ' with the new path.
                 Assert.Equal({Track}, Recorded(Path.GetDirectoryName(Other)))
                 Assert.Equal({"player", Other}, File.ReadAllLines(ConfigDir & ApplicationsFile))
                 ' The selected application is shared, so it is reset for later tests.
                 InstalledApps.sSelectedAppPath = ""
                 ClearEverything()
             End Sub)
    End Sub

    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth first, each parent before its children, so controls
        ' nested in panels of the dialog are reached.
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    <Fact>
    Public Sub PlayWithWinampMakesItPlayTheSelectedTracks()
        OnUi(Sub()
                 Dim Folder As String = NewTempFolder()
                 Dim Form As MainForm = WithSelectedTracks(MakeMp3(Path.Combine(Folder, "a.mp3"), "A"), MakeMp3(Path.Combine(Folder, "b.mp3"), "B"))
                 ' RunWinamp("") starts Winamp. Play with Winamp gives it both tracks and plays
                 ' the first, whose title and path the assertions check.
                 RunWinamp("")
                 Form.tsmiPlayWithWinamp.PerformClick()
                 Assert.Equal("PLAYING", WinAMP_GetStatus())
                 Assert.Equal(2, WinAMP_GetListLength())
                 Assert.Equal("1. a - Winamp", WinAMP_GetWindowTitle())
                 Assert.Equal(Path.Combine(Folder, "a.mp3"), LastPlayedSongPath)
                 ' Winamp is closed and the shared path cleared, so later tests start without
                 ' them.
                 RunWinamp("/CLOSE")
                 LastPlayedSongPath = ""
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub ShowFolderOpensEachContainingFolderOnce()
        OnUi(Sub()
                 Dim Folder As String = NewTempFolder()
                 Dim Form As MainForm = WithSelectedTracks(MakeMp3(Path.Combine(Folder, "a.mp3"), "A"), MakeMp3(Path.Combine(Folder, "b.mp3"), "B"))
                 ' Both tracks share one folder, so the opener is started once with it.
                 Form.tsmiShowFolder.PerformClick()
                 Assert.Equal({Folder}, Recorded(OpenerFolder))
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub PropertiesPassesTheFileToShellExecuteEx()
        OnUi(Sub()
                 Dim Track As String = MakeMp3(Path.Combine(NewTempFolder(), "a.mp3"), "A")
                 Dim Form As MainForm = WithSelectedTracks(Track)
                 Dim Log As String = Path.Combine(NewTempFolder(), "shell.log")
                 ' The expected log line is the verb "properties", a tab, and the track path.
                 Environment.SetEnvironmentVariable("DPC_SHELL_LOG", Log)
                 Form.tsmiProperties.PerformClick()
                 Assert.Equal({"properties" & vbTab & Track}, File.ReadAllLines(Log))
                 ClearEverything()
             End Sub)
    End Sub

    <Fact>
    Public Sub NothingSelectedDoesNothingAndAMissingFileIsReportedNotOpened()
        OnUi(Sub()
                 Dim Track As String = MakeMp3(Path.Combine(NewTempFolder(), "gone.mp3"), "A")
                 Dim Form As MainForm = WithSelectedTracks(Track)
                 ' With nothing selected, Open and Show Folder start nothing.
                 Form.Files.SelectedItems.Clear()
                 Form.tsmiOpen.PerformClick()
                 Form.tsmiShowFolder.PerformClick()
                 Form.Files.Items(0).Selected = True
                 ' The file is deleted after it is selected, so Open finds it gone. It opens
                 ' nothing and shows a notification naming the path, which waits 5000 ms.
                 File.Delete(Track)
                 Form.tsmiOpen.PerformClick()
                 Assert.Empty(Recorded(OpenerFolder))
                 Dim Pop As NotificationForm = DynamicPlaylistCreator.My.MyProject.Forms.NotificationForm
                 Assert.Contains(Track, Pop.tbMsg.Text)
                 Assert.Equal(5000, Pop.WaitTimer.Interval)
                 ' Its close button, clicked while it still fades in, fades it out and closes it.
                 PumpUntil(Function() Pop.Opacity >= 0.3)
                 Raise(Pop.pbClose, "OnClick")
                 PumpUntil(Function() Not Pop.Visible)
                 ClearEverything()
             End Sub)
    End Sub
End Class
