Imports System.IO
Imports System.Threading

''' <summary>
''' These tests change module-wide settings and main.cfg, so each puts them back, in Finally where
''' an assertion could fail first, before later tests use the same MainForm.
''' </summary>
Public Class WindowsTests
    ''' <summary>
    ''' The main.cfg that MainForm loads and SaveConfig writes.
    ''' </summary>
    Private Shared ReadOnly MainCfg As String = Path.Combine(ConfigFolder, "main.cfg")

    ''' <summary>
    ''' Handles the form's messages, its timers' ticks among them, for about Ms milliseconds.
    ''' </summary>
    Private Shared Sub Pump(ByVal Ms As Integer)
        ' DoEvents with short sleeps lets timer ticks arrive as messages on this thread; a plain
        ' Sleep would block them.
        Dim Until As Date = Date.Now.AddMilliseconds(Ms)
        While Date.Now < Until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    <Fact>
    Public Sub SettingsOkAppliesTheFontAndOpacityAndSavesThemToMainCfg()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim Settings As New SettingsForm
                 Settings.Show()
                 ' The test main.cfg holds font size 9 at index 20, and the form starts from it.
                 Assert.Equal(9D, Settings.nudFontSize.Value)
                 Settings.nudFontSize.Value = 12
                 ' Index 0 picks MainForm's opacity, so 80 becomes Opacity 0.8 and "80" at
                 ' main.cfg index 7.
                 Settings.cbOpacityForm.SelectedIndex = 0
                 Settings.nudOpacity.Value = 80
                 Settings.btnOK.PerformClick()
                 Try
                     Assert.False(Settings.Visible)
                     Assert.Equal(12.0F, Form.Files.Font.Size)
                     Assert.Equal(0.8, Form.Opacity, 2)
                     Dim Lines As String() = File.ReadAllLines(MainCfg)
                     Assert.Equal("80", Lines(7))
                     Assert.Equal("12", Lines(20))
                 Finally
                     ' The same update and save path restores font 9 and opacity 100, so a failed
                     ' assertion still leaves main.cfg as other tests expect.
                     conf_iFontSize = 9
                     conf_iMainFormOpacity = 100
                     UpdateFont(Form.Files)
                     UpdateFormsOpacityWithConfVars()
                     SaveConfig()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub SettingsCancelKeepsEveryValue()
        OnUi(Sub()
                 LoadedMainForm()
                 ' Saving first makes Before the lines the program itself writes now, not a file
                 ' left by an earlier test.
                 SaveConfig()
                 Dim Before As String() = File.ReadAllLines(MainCfg)
                 Dim OldPathToWinamp As String = PathToWinamp
                 Dim Settings As New SettingsForm
                 Settings.Show()
                 ' Setting 50 for each choice changes the opacity held for every form the combo
                 ' lists.
                 For i As Integer = 0 To Settings.cbOpacityForm.Items.Count - 1
                     Settings.cbOpacityForm.SelectedIndex = i
                     Settings.nudOpacity.Value = 50
                 Next
                 ' Only the form's direct controls are changed: each check box flipped, each
                 ' number box at its maximum, and each text box given new text.
                 For Each c As Control In Settings.Controls
                     If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = Not DirectCast(c, CheckBox).Checked
                     If TypeOf c Is NumericUpDown Then DirectCast(c, NumericUpDown).Value = DirectCast(c, NumericUpDown).Maximum
                     If TypeOf c Is TextBox Then c.Text = "/changed"
                 Next
                 Settings.cbFontName.Text = "Changed"
                 Settings.btnFontColor.BackColor = Color.Red
                 Settings.btnCancel.PerformClick()
                 Assert.False(Settings.Visible)
                 ' PathToWinamp is module-wide, so Cancel must also leave it as it was.
                 Assert.Equal(OldPathToWinamp, PathToWinamp)
                 SaveConfig()
                 ' Cancel must discard every edit, so a new save gives identical lines.
                 Assert.Equal(Before, File.ReadAllLines(MainCfg))
             End Sub)
    End Sub

    <Fact>
    Public Sub TheViewMenusTrayAndTaskbarTicksFollowTheWizard()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim Wizard As New ConfigWizard
                 Wizard.Show()
                 Application.DoEvents()
                 ' Each radio button is set against the current setting, so finishing the wizard
                 ' changes both values and the menu ticks must follow.
                 Wizard.cbOpacityEnabled.Checked = False
                 Wizard.rbTrayAlwaysVisible.Checked = Not conf_bShowTray
                 Wizard.rbHideToTray.Checked = Not conf_bHideFromTaskbar
                 Wizard.btnAlreadyKnow.PerformClick()
                 Try
                     ' Ticks are compared with the settings after the wizard, not fixed values, so
                     ' the test holds whichever way they started.
                     Assert.Equal(conf_bShowTray, Form.tsmiAlwaysShowTrayIcon.Checked)
                     Assert.Equal(conf_bHideFromTaskbar, Form.tsmiHideFromTaskbar.Checked)
                 Finally
                     ' Each click turns its setting back and sets its tick from it.
                     Form.tsmiAlwaysShowTrayIcon.PerformClick()
                     Form.tsmiHideFromTaskbar.PerformClick()
                     SaveConfig()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub LockedPositionPutsAMovedWindowBack()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim Place As Point = Form.Location
                 ' The first click locks the position and greys Center Form while locked.
                 Form.tsmiLockPos.PerformClick()
                 Try
                     Assert.True(conf_bLockPosition)
                     Assert.False(Form.tsmiCenterForm.Enabled)
                     ' Within 200 ms of handled messages, the form must put itself back at the
                     ' locked place.
                     Form.Location = New Point(Place.X + 40, Place.Y + 30)
                     Pump(200)
                     Assert.Equal(Place, Form.Location)
                 Finally
                     Form.tsmiLockPos.PerformClick()
                     ' The locked coordinates are zeroed after unlocking so they are not carried
                     ' into later tests or saves.
                     conf_iLockedX = 0 : conf_iLockedY = 0
                 End Try
                 Assert.False(conf_bLockPosition)
                 Assert.True(Form.tsmiCenterForm.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub LockAllHoldsTheSizeWhenResized()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim Bounds As Size = Form.Size
                 ' Lock All sets both locks and the tick at once, and greys Reset Form Size.
                 Form.tsmiLockAll.PerformClick()
                 Try
                     Assert.True(conf_bLockSize And conf_bLockPosition And Form.tsmiLockAll.Checked)
                     Assert.False(Form.tsmiResetFormSize.Enabled)
                     Form.Size = New Size(Bounds.Width + 50, Bounds.Height + 40)
                     Pump(200)
                     Assert.Equal(Bounds, Form.Size)
                 Finally
                     Form.tsmiLockAll.PerformClick()
                     conf_iLockedX = 0 : conf_iLockedY = 0
                 End Try
                 ' A second click clears both locks and the tick together.
                 Assert.False(conf_bLockSize Or conf_bLockPosition Or Form.tsmiLockAll.Checked)
             End Sub)
    End Sub

    <Fact>
    Public Sub ResetColumnsRestoresTheDefaultWidths()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ' Width 10 differs from every default, so the reset must visibly change each of
                 ' the seven columns.
                 For i As Integer = 0 To 6
                     Form.Files.Columns(i).Width = 10
                 Next
                 Form.ResetColumnsSizeToolStripMenuItem.PerformClick()
                 Assert.Equal({DefColumn0Width, DefColumn1Width, DefColumn2Width, DefColumn3Width, DefColumn4Width, DefColumn5Width, DefColumn6Width},
                              Enumerable.Range(0, 7).Select(Function(i) Form.Files.Columns(i).Width).ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub PlaylistWindowItemsShowAndHideItAndKeepTheirTicksInStep()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Dim Playlist As PlaylistForm = DynamicPlaylistCreator.My.MyProject.Forms.PlaylistForm
                 Dim Place As Point = Playlist.Location
                 ' The menu item and the tray item show one state: either one shows the playlist
                 ' window and ticks both.
                 Form.tsmiManualPlaylistWindow.PerformClick()
                 Assert.True(Playlist.Visible)
                 Assert.True(Form.tsmiManualPlaylistWindow.Checked And Form.tsmiTrayShowPlstWnd.Checked)
                 ' Hiding the window itself must untick both items once messages are handled, so
                 ' the ticks follow the window and not just the menu clicks.
                 Playlist.Hide()
                 Pump(300)
                 Assert.False(Form.tsmiManualPlaylistWindow.Checked Or Form.tsmiTrayShowPlstWnd.Checked)
                 Form.tsmiTrayShowPlstWnd.PerformClick()
                 Assert.True(Playlist.Visible And Form.tsmiManualPlaylistWindow.Checked)
                 Form.tsmiTrayShowPlstWnd.PerformClick()
                 Assert.False(Playlist.Visible Or Form.tsmiTrayShowPlstWnd.Checked)
                 Playlist.Location = Place
             End Sub)
    End Sub

    <Fact>
    Public Sub TutorialWalksItsStepsWithNextAndBack()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Form.tsmiRunQuickTutorial.PerformClick()
                 Dim Tutorial As Tutorial = DynamicPlaylistCreator.My.MyProject.Forms.Tutorial
                 Assert.True(Tutorial.Visible)
                 ' Step 1 of 5 starts with Back disabled, and Back from step 2 must bring step 1's
                 ' text back.
                 Assert.Equal("Step 1 of 5", Tutorial.lblStep.Text)
                 Assert.False(Tutorial.btnBack.Enabled)
                 Dim First As String = Tutorial.lblText.Text
                 Tutorial.btnNext.PerformClick()
                 Assert.Equal("Step 2 of 5", Tutorial.lblStep.Text)
                 Assert.NotEqual(First, Tutorial.lblText.Text)
                 Tutorial.btnBack.PerformClick()
                 Assert.Equal(First, Tutorial.lblText.Text)
                 Tutorial.btnClose.PerformClick()
                 Assert.False(Tutorial.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub LyricsBeingEditedAreSavedAfterAnotherIsAddedAndKeptInLyricsCfg()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ' Deleting lyrics.cfg starts the test from an empty lyrics store.
                 File.Delete(Path.Combine(ConfigFolder, "lyrics.cfg"))
                 Form.tsmiShowLyrics.PerformClick()
                 Dim Lyrics As LyricsForm = DynamicPlaylistCreator.My.MyProject.Forms.LyricsForm
                 Lyrics.tbTitleAdd.Text = "A" : Lyrics.rtbNewLyrics.Text = "one"
                 Raise(Lyrics.btnAdd, "OnClick")
                 ' A's edited text is not saved before B is added; the file later still shows A
                 ' with both lines, so adding keeps the pending edit.
                 Lyrics.cbEdit.SelectedIndex = 0
                 Lyrics.rtbEdit.Text = "one" & vbLf & "two"
                 Lyrics.tbTitleAdd.Text = "B"
                 Raise(Lyrics.btnAdd, "OnClick")
                 Raise(Lyrics.btnSave, "OnClick")
                 Lyrics.Close()
                 ' The counts 3 and 1 equal the lines each entry takes with its title: A, one,
                 ' two, then just B.
                 Assert.Equal({"3", "A", "one", "two", "1", "B"}, File.ReadAllLines(Path.Combine(ConfigFolder, "lyrics.cfg")))
                 ' Closing the lyrics window must also untick Show Lyrics.
                 Assert.False(Form.tsmiShowLyrics.Checked)
             End Sub)
    End Sub

    ''' <summary>
    ''' Exit closes MainForm, so the test loads it again afterwards for the other tests.
    ''' </summary>
    <Fact>
    Public Sub ExitSavesMainCfgAndRemovesTheTrayIcon()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ' Emptying the lists first means the exit's save writes only settings, which must
                 ' equal MainCfgLines.
                 ClearEverything()
                 ' With main.cfg deleted, the file checked below can only come from Exit.
                 File.Delete(MainCfg)
                 Form.tsmiExitMenu.PerformClick()
                 ' Exit disposes the default instance, so LoadedMainForm then gets a new form and
                 ' loads it from the file just written.
                 Assert.True(Form.IsDisposed)
                 Assert.False(Form.TrayIcon.Visible)
                 Assert.Equal(MainCfgLines, File.ReadAllLines(MainCfg))
                 LoadedMainForm()
                 ' The second load added a second set of rating flags, which a program only loads once.
                 PlstByRatingBoolean.RemoveRange(6, PlstByRatingBoolean.Count - 6)
                 ' At start nothing is enqueued, so Stop Auto Enqueuing is greyed.
                 Assert.False(LoadedMainForm().tsmiStopEnqueuing.Enabled)
             End Sub)
    End Sub
End Class
