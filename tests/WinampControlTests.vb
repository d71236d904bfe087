Imports System.IO
Imports System.Reflection

Public Class WinampControlTests
    ''' <summary>
    ''' Raises a control's or timer's event the way Windows Forms does, through its OnX method.
    ''' </summary>
    Private Shared Sub Fire(ByVal Target As Object, ByVal Method As String, Optional ByVal Args As EventArgs = Nothing)
        Target.GetType().GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, {If(Args, EventArgs.Empty)})
    End Sub

    Private Shared Function AtX(ByVal X As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, X, 5, 0)
    End Function

    ''' <summary>
    ''' Winamp running with one track of 2,000,001 bytes: 125 s at 128 kbit/s.
    ''' </summary>
    Private Shared Function LoadedWithWinampPlaying() As MainForm
        Dim Form As MainForm = LoadedMainForm()
        Dim Track As String = Path.Combine(NewTempFolder(), "long.mp3")
        File.WriteAllBytes(Track, New Byte(2000000) {})
        RunWinamp("""" & Track & """")
        Fire(Form.StatusUpdater, "OnTick")
        Return Form
    End Function

    <Fact>
    Public Sub TransportButtonsAndTrayDriveWinampAndThePanelShowsItsState()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 Fire(Form.pbStop, "OnClick")
                 Fire(Form.StatusUpdater, "OnTick")
                 Assert.Equal("STOPPED", Form.lblStatus.Text)
                 Fire(Form.pbPlay, "OnClick")
                 Fire(Form.StatusUpdater, "OnTick")
                 Assert.Equal("PLAYING", Form.lblStatus.Text)
                 Assert.Equal("WinAMP 5.66", Form.WinAMPStatus.Text)
                 Assert.Equal("long", Form.tsmiNowPlaying.Text)
                 Assert.Equal("Pause", Form.tsmiTrayPlayPause.Text)
                 Fire(Form.pbPause, "OnClick")
                 Fire(Form.StatusUpdater, "OnTick")
                 Assert.Equal("PAUSED", Form.lblStatus.Text)
                 Form.tsmiTrayPlayPause.PerformClick()
                 Assert.Equal("PLAYING", WinAMP_GetStatus())

                 WinAMP_JumpTo(65000)
                 Fire(Form.InfoUpdater, "OnTick")
                 Assert.Equal("1:05", Form.lblTime.Text)
                 Assert.Equal("2:05", Form.lblTotal.Text)
                 Assert.Equal("-1:00", Form.lblRemaining.Text)
                 Assert.Equal("1/1", Form.lblTrackPos.Text)
                 Assert.Equal("128", Form.lblKBPS.Text)
                 Assert.Equal("44", Form.lblKHZ.Text)
                 Form.tsmiTrayStop.PerformClick()
                 Assert.Equal("STOPPED", WinAMP_GetStatus())
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub WithoutWinampThePanelSaysSoAndTheControlsDoNoHarm()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 RunWinamp("/CLOSE")
                 Fire(Form.StatusUpdater, "OnTick")
                 Fire(Form.InfoUpdater, "OnTick")
                 Assert.Equal("Couldn't find WinAMP", Form.WinAMPStatus.Text)
                 Assert.Equal("STOPPED", Form.lblStatus.Text)
                 Assert.Equal("nothing", Form.tsmiNowPlaying.Text)
                 Assert.Equal("n/p", Form.lblTrackPos.Text)
                 Fire(Form.pbPlay, "OnClick")
                 Fire(Form.pbFF, "OnClick")
                 Form.tsmiTrayVolumeUp.PerformClick()
                 Assert.Equal(0, WinAMP_FindWindow())
             End Sub)
    End Sub

    <Fact>
    Public Sub DraggingThePositionBarSeeksWhereItIsReleased()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 Dim Width As Integer = Form.pbPosition.Width
                 Fire(Form.pbPosition, "OnMouseDown", AtX(Width \ 2))
                 Fire(Form.pbPosition, "OnMouseMove", AtX(Width \ 4))
                 Dim Expected As Integer = CInt((Width \ 4) / Width * 125 * 1000)
                 Assert.Equal(HHMMSS(Expected \ 1000), Form.lblTime.Text)
                 Fire(Form.pbPosition, "OnMouseUp", AtX(Width \ 4))
                 Assert.InRange(WinAMP_GetPosition(), Expected, Expected + 1000)
                 Assert.False(Scrolling)
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub VolumeAndBalanceFollowTheirBarsAndTheTrayItems()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedWithWinampPlaying()
                 Fire(Form.pbVolume, "OnMouseDown", AtX(Form.pbVolume.Width \ 2))
                 Fire(Form.pbVolume, "OnMouseUp", AtX(Form.pbVolume.Width \ 2))
                 Assert.InRange(WinAMP_GetVolume(), 120, 135)
                 Assert.InRange(CInt(Val(Form.lblVolume.Text)), 47, 53)
                 Form.tsmiTrayVolumeUp.PerformClick()
                 Assert.InRange(WinAMP_GetVolume(), 145, 160)

                 Fire(Form.pbBalance, "OnMouseDown", AtX(0))
                 Fire(Form.pbBalance, "OnMouseUp", AtX(0))
                 Assert.Equal(-127, WinAMP_GetPanning())
                 Assert.Equal("L", Form.lblBalance.Text)
                 Form.tsmiTrayBalanceCenter.PerformClick()
                 Assert.Equal("C", Form.lblBalance.Text)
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
                 Form.SToolStripMenuItem.PerformClick()
                 Assert.Equal("2s", Form.lblFFFRJumpLen.Text)
                 conf_ACC_ON = True
                 Fire(Form.pbACC, "OnClick")
                 Assert.False(conf_ACC_ON)

                 Dim Before As Integer = WinAMP_GetPosition()
                 Fire(Form.pbFF, "OnMouseDown", AtX(1))
                 For i As Integer = 1 To 5
                     Fire(Form.tmrFFFR, "OnTick")
                 Next
                 Fire(Form.pbFF, "OnClick")
                 Fire(Form.pbFF, "OnMouseUp", AtX(1))
                 Assert.False(Form.tmrFFFR.Enabled)
                 Assert.InRange(WinAMP_GetPosition() - Before, 10000, 10500)

                 Fire(Form.pbACC, "OnClick")
                 Before = WinAMP_GetPosition()
                 Fire(Form.pbFF, "OnMouseDown", AtX(1))
                 For i As Integer = 1 To 5
                     Fire(Form.tmrFFFR, "OnTick")
                 Next
                 Fire(Form.pbFF, "OnMouseUp", AtX(1))
                 ' 1 + 1 + 1 + 1 + 2 jump lengths
                 Assert.InRange(WinAMP_GetPosition() - Before, 12000, 12500)

                 Before = WinAMP_GetPosition()
                 Fire(Form.pbFR, "OnMouseDown", AtX(1))
                 Fire(Form.pbFR, "OnClick")
                 Fire(Form.pbFR, "OnMouseUp", AtX(1))
                 Assert.InRange(Before - WinAMP_GetPosition(), 1500, 2000)
                 Before = WinAMP_GetPosition()
                 Fire(DynamicPlaylistCreator.My.MyProject.Forms.PlaylistForm.pbFF, "OnClick")
                 Assert.InRange(WinAMP_GetPosition() - Before, 2000, 2500)
                 conf_FFFRJumpLen = 360
                 Fire(Form.pbFR, "OnMouseDown", AtX(1))
                 Fire(Form.pbFR, "OnClick")
                 Fire(Form.pbFR, "OnMouseUp", AtX(1))
                 Assert.InRange(WinAMP_GetPosition(), 0, 500)
                 Form.SToolStripMenuItem3.PerformClick()
                 RunWinamp("/CLOSE")
             End Sub)
    End Sub

    <Fact>
    Public Sub IntervalAndJumpLengthKeepTheirLimitsAndRefuseWhatIsNotANumber()
        OnUi(Sub()
                 Dim Form As MainForm = LoadedMainForm()
                 Form.MsToolStripMenuItem8.PerformClick()
                 Assert.Equal(1500, Form.tmrFFFR.Interval)
                 Assert.Equal((1.5).ToString & "s", Form.lblFFFRInterval.Text)
                 Form.tstbInterval.Text = "20"
                 Form.tsmiApplyInterval.PerformClick()
                 Assert.Equal(50, conf_FFFRInterval)
                 Assert.Equal("50ms", Form.lblFFFRInterval.Text)
                 Form.tstbInterval.Text = "99999999999"
                 Form.tsmiApplyInterval.PerformClick()
                 Assert.Equal(5000, Form.tmrFFFR.Interval)
                 For Each Wrong As String In {"", "1.5", "-3", "abc"}
                     Form.tstbInterval.Text = Wrong
                     Form.tsmiApplyInterval.PerformClick()
                     Form.tstbJumpLen.Text = Wrong
                     Form.tsmiApplyJumpLen.PerformClick()
                 Next
                 Assert.Equal(5000, conf_FFFRInterval)
                 Assert.Equal(5.0, conf_FFFRJumpLen)
                 Form.tstbJumpLen.Text = "1000"
                 Form.tsmiApplyJumpLen.PerformClick()
                 Assert.Equal("360s", Form.lblFFFRJumpLen.Text)
                 Form.SToolStripMenuItem21.PerformClick()
                 Assert.Equal(0.1, conf_FFFRJumpLen)
                 Form.MsToolStripMenuItem5.PerformClick()
                 Form.SToolStripMenuItem3.PerformClick()
                 DynamicPlaylistCreator.My.MyProject.Forms.NotificationForm.Close()
             End Sub)
    End Sub
End Class
