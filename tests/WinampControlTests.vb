Imports System.IO

''' <summary>
''' Most tests load the shared MainForm, start Winamp with one track, raise control events by hand
''' through Raise, and end with /CLOSE so no Winamp window outlives the test.
''' </summary>
Public Class WinampControlTests
    ''' <summary>
    ''' A left click at height 5; the bar tests vary only X, the bars' position along their width.
    ''' </summary>
    Private Shared Function AtX(ByVal X As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, X, 5, 0)
    End Function

    ''' <summary>
    ''' Winamp running with one track of 2,000,001 bytes: 125 s at 128 kbit/s.
    ''' </summary>
    Private Shared Function LoadedWithWinampPlaying() As MainForm
        Dim Form As MainForm = LoadedMainForm()
        Dim Track As String = Path.Combine(NewTempFolder(), "long.mp3")
        ' The array has 2,000,001 zero bytes, so the file is a run of zeros of exactly that size
        ' rather than real MP3 frames.
        File.WriteAllBytes(Track, New Byte(2000000) {})
        RunWinamp("""" & Track & """")
        ' One tick lets the form register the newly started Winamp before the test drives it.
        Raise(Form.StatusUpdater, "OnTick")
        Return Form
    End Function

    <Fact>
    Public Sub TransportButtonsAndTrayDriveWinampAndThePanelShowsItsState()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 ' A tick is raised after each button so the labels show the new state at once,
                 ' without waiting for the timer.
                 Raise(Form.pbStop, "OnClick")
                 Raise(Form.StatusUpdater, "OnTick")
                 Assert.Equal("STOPPED", Form.lblStatus.Text)
                 Raise(Form.pbPlay, "OnClick")
                 Raise(Form.StatusUpdater, "OnTick")
                 Assert.Equal("PLAYING", Form.lblStatus.Text)
                 ' The now-playing item shows the file name without folder or extension, and the
                 ' tray item offers Pause while playing.
                 Assert.Equal("WinAMP 5.66", Form.WinAMPStatus.Text)
                 Assert.Equal("long", Form.tsmiNowPlaying.Text)
                 Assert.Equal("Pause", Form.tsmiTrayPlayPause.Text)
                 Raise(Form.pbPause, "OnClick")
                 Raise(Form.StatusUpdater, "OnTick")
                 Assert.Equal("PAUSED", Form.lblStatus.Text)
                 ' From PAUSED the tray item resumes; this is read from Winamp because no tick has
                 ' refreshed the label.
                 Form.tsmiTrayPlayPause.PerformClick()
                 Assert.Equal("PLAYING", WinAMP_GetStatus())

                 ' Worked: 65,000 ms is 1:05 of the 125 s track, so the remaining 125 − 65 = 60 s
                 ' shows as "-1:00" and the total as "2:05".
                 WinAMP_JumpTo(65000)
                 Raise(Form.InfoUpdater, "OnTick")
                 Assert.Equal("1:05", Form.lblTime.Text)
                 Assert.Equal("2:05", Form.lblTotal.Text)
                 Assert.Equal("-1:00", Form.lblRemaining.Text)
                 Assert.Equal("1/1", Form.lblTrackPos.Text)
                 Assert.Equal("128", Form.lblKBPS.Text)
                 Assert.Equal("44", Form.lblKHZ.Text)
                 Form.tsmiTrayStop.PerformClick()
                 Assert.Equal("STOPPED", WinAMP_GetStatus())
                 ' Closed here so that no Winamp window remains for tests that expect none.
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub WithoutWinampThePanelSaysSoAndTheControlsDoNoHarm()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 ' With Winamp gone, the ticks below must switch every status label to its
                 ' no-Winamp text.
                 RunWinamp("/CLOSE")
                 Raise(Form.StatusUpdater, "OnTick")
                 Raise(Form.InfoUpdater, "OnTick")
                 Assert.Equal("Couldn't find WinAMP", Form.WinAMPStatus.Text)
                 Assert.Equal("STOPPED", Form.lblStatus.Text)
                 Assert.Equal("nothing", Form.tsmiNowPlaying.Text)
                 Assert.Equal("n/p", Form.lblTrackPos.Text)
                 ' These must neither throw, which would fail the test through the ThreadException
                 ' handler, nor start Winamp again, as FindWindow still returning 0 shows.
                 Raise(Form.pbPlay, "OnClick")
                 Raise(Form.pbFF, "OnClick")
                 Form.tsmiTrayVolumeUp.PerformClick()
                 Assert.Equal(0, WinAMP_FindWindow())
             End Sub)
    End Sub

    <Fact>
    Public Sub DraggingThePositionBarSeeksWhereItIsReleased()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 Dim Width As Integer = Form.pbPosition.Width
                 ' The press at half width starts a drag, and moving to a quarter width updates
                 ' lblTime before any seek.
                 Raise(Form.pbPosition, "OnMouseDown", AtX(Width \ 2))
                 Raise(Form.pbPosition, "OnMouseMove", AtX(Width \ 4))
                 ' Worked: with Width 200, 50 / 200 × 125 × 1000 = 31,250 ms, so the label reads
                 ' HHMMSS(31) and after release Winamp must be between 31,250 and 32,250 ms.
                 Dim Expected As Integer = CInt((Width \ 4) / Width * 125 * 1000)
                 Assert.Equal(HHMMSS(Expected \ 1000), Form.lblTime.Text)
                 Raise(Form.pbPosition, "OnMouseUp", AtX(Width \ 4))
                 Assert.InRange(WinAMP_GetPosition(), Expected, Expected + 1000)
                 ' The release must also reset the module-wide Scrolling flag.
                 Assert.False(Scrolling)
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub VolumeAndBalanceFollowTheirBarsAndTheTrayItems()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 ' The middle of the bar maps to about half of Winamp's 0–255 volume range, about
                 ' 127, hence 120–135, and the label to about 50 percent.
                 Raise(Form.pbVolume, "OnMouseDown", AtX(Form.pbVolume.Width \ 2))
                 Raise(Form.pbVolume, "OnMouseUp", AtX(Form.pbVolume.Width \ 2))
                 Assert.InRange(WinAMP_GetVolume(), 120, 135)
                 Assert.InRange(CInt(Val(Form.lblVolume.Text)), 47, 53)
                 ' Volume Up raises it by roughly 25, into 145–160.
                 Form.tsmiTrayVolumeUp.PerformClick()
                 Assert.InRange(WinAMP_GetVolume(), 145, 160)

                 ' X = 0 is the far left, so panning reaches its minimum, -127, and the label
                 ' reads "L".
                 Raise(Form.pbBalance, "OnMouseDown", AtX(0))
                 Raise(Form.pbBalance, "OnMouseUp", AtX(0))
                 Assert.Equal(-127, WinAMP_GetPanning())
                 Assert.Equal("L", Form.lblBalance.Text)
                 Form.tsmiTrayBalanceCenter.PerformClick()
                 Assert.Equal("C", Form.lblBalance.Text)
                 ' From centre, Right moves panning to 32 ("C-R") and Left then back to 0, so the
                 ' tray items step by 32 instead of jumping to the ends.
                 Form.tsmiTrayBalanceRight.PerformClick()
                 Assert.Equal(32, WinAMP_GetPanning())
                 Assert.Equal("C-R", Form.lblBalance.Text)
                 Form.tsmiTrayBalanceLeft.PerformClick()
                 Assert.Equal(0, WinAMP_GetPanning())
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub HoldingFFJumpsTheJumpLengthEveryTickAndFasterWithAcceleration()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 ' This item sets a 2 s jump, as the label shows.
                 Form.SToolStripMenuItem.PerformClick()
                 Assert.Equal("2s", Form.lblFFFRJumpLen.Text)
                 ' pbACC toggles, so forcing the flag on first guarantees this click turns
                 ' acceleration off.
                 conf_ACC_ON = True
                 Raise(Form.pbACC, "OnClick")
                 Assert.False(conf_ACC_ON)

                 Dim Before As Integer = WinAMP_GetPosition()
                 ' With acceleration off, five ticks while held jump 5 × 2 s = 10 s; the range
                 ' shows the Click raised before release adds no sixth jump, and release stops the
                 ' timer.
                 Raise(Form.pbFF, "OnMouseDown", AtX(1))
                 For i As Integer = 1 To 5
                     Raise(Form.tmrFFFR, "OnTick")
                 Next
                 Raise(Form.pbFF, "OnClick")
                 Raise(Form.pbFF, "OnMouseUp", AtX(1))
                 Assert.False(Form.tmrFFFR.Enabled)
                 Assert.InRange(WinAMP_GetPosition() - Before, 10000, 10500)

                 Raise(Form.pbACC, "OnClick")
                 Before = WinAMP_GetPosition()
                 Raise(Form.pbFF, "OnMouseDown", AtX(1))
                 For i As Integer = 1 To 5
                     Raise(Form.tmrFFFR, "OnTick")
                 Next
                 Raise(Form.pbFF, "OnMouseUp", AtX(1))
                 ' 1 + 1 + 1 + 1 + 2 jump lengths
                 Assert.InRange(WinAMP_GetPosition() - Before, 12000, 12500)

                 Before = WinAMP_GetPosition()
                 ' A press with no tick between down and up jumps back once, one 2 s length.
                 Raise(Form.pbFR, "OnMouseDown", AtX(1))
                 Raise(Form.pbFR, "OnClick")
                 Raise(Form.pbFR, "OnMouseUp", AtX(1))
                 Assert.InRange(Before - WinAMP_GetPosition(), 1500, 2000)
                 Before = WinAMP_GetPosition()
                 ' PlaylistForm's FF button uses the same module-wide jump length.
                 Raise(DynamicPlaylistCreator.My.MyProject.Forms.PlaylistForm.pbFF, "OnClick")
                 Assert.InRange(WinAMP_GetPosition() - Before, 2000, 2500)
                 ' A 360 s jump back from a position well under that stops at the start of the
                 ' track, hence 0–500 ms.
                 conf_FFFRJumpLen = 360
                 Raise(Form.pbFR, "OnMouseDown", AtX(1))
                 Raise(Form.pbFR, "OnClick")
                 Raise(Form.pbFR, "OnMouseUp", AtX(1))
                 Assert.InRange(WinAMP_GetPosition(), 0, 500)
                 ' This puts the jump length back before Winamp closes, as the interval test also
                 ' does at its end.
                 Form.SToolStripMenuItem3.PerformClick()
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub IntervalAndJumpLengthKeepTheirLimitsAndRefuseWhatIsNotANumber()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 ' The label shows whole seconds and fractions with the current culture's decimal
                 ' separator, hence (1.5).ToString.
                 Form.MsToolStripMenuItem8.PerformClick()
                 Assert.Equal(1500, Form.tmrFFFR.Interval)
                 Assert.Equal((1.5).ToString & "s", Form.lblFFFRInterval.Text)
                 ' 20 ms is below the allowed minimum and is raised to 50, which the label shows
                 ' in milliseconds.
                 Form.tstbInterval.Text = "20"
                 Form.tsmiApplyInterval.PerformClick()
                 Assert.Equal(50, conf_FFFRInterval)
                 Assert.Equal("50ms", Form.lblFFFRInterval.Text)
                 ' A number too large for an Integer is clamped to 5000 ms instead of being
                 ' refused.
                 Form.tstbInterval.Text = "99999999999"
                 Form.tsmiApplyInterval.PerformClick()
                 Assert.Equal(5000, Form.tmrFFFR.Interval)
                 ' Empty, decimal, negative and non-numeric texts are all refused by both boxes,
                 ' so interval 5000 and jump length 5.0 stay as they were.
                 For Each Wrong As String In {"", "1.5", "-3", "abc"}
                     Form.tstbInterval.Text = Wrong
                     Form.tsmiApplyInterval.PerformClick()
                     Form.tstbJumpLen.Text = Wrong
                     Form.tsmiApplyJumpLen.PerformClick()
                 Next
                 Assert.Equal(5000, conf_FFFRInterval)
                 Assert.Equal(5.0, conf_FFFRJumpLen)
                 ' 1000 s is capped at the 360 s maximum.
                 Form.tstbJumpLen.Text = "1000"
                 Form.tsmiApplyJumpLen.PerformClick()
                 Assert.Equal("360s", Form.lblFFFRJumpLen.Text)
                 ' This item gives a jump of 0.1 s, so the length is held in fractional seconds.
                 Form.SToolStripMenuItem21.PerformClick()
                 Assert.Equal(0.1, conf_FFFRJumpLen)
                 ' These two items restore interval and jump length for later tests, and the
                 ' NotificationForm is closed so no extra window stays open.
                 Form.MsToolStripMenuItem5.PerformClick()
                 Form.SToolStripMenuItem3.PerformClick()
                 DynamicPlaylistCreator.My.MyProject.Forms.NotificationForm.Close()
             End Sub)
    End Sub
End Class
