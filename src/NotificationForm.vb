''' <summary>
''' A pop-up that sits at the bottom-right of the primary screen's working area, fades in, stays for
''' a set time, then fades out and closes itself. ShowWithFadeInAndWait starts a chain of timers:
''' FadeInTimer raises the opacity to 0.9 and then enables WaitTimer. WaitTimer ticks once and
''' enables FadeOutTimer, which lowers the opacity to zero and closes the form. Clicking the close
''' picture skips straight to the fade-out, and three preloaded images are swapped on that picture's
''' mouse events.
''' </summary>
Public Class NotificationForm

    Dim ImgClose As Image = Image.FromFile(Application.StartupPath & "/Graphics/close.png")
    Dim ImgCloseHighlight As Image = Image.FromFile(Application.StartupPath & "/Graphics/close_highlight.png")
    Dim ImgPressed As Image = Image.FromFile(Application.StartupPath & "/Graphics/close_pressed.png")

    Dim StoppedWaitTimer As Boolean = False
    Dim StoppedFadeOutTimer As Boolean = False

    Private Sub NotificationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Aligning the bottom edge with the working area keeps the pop-up above the taskbar, and
        ' the right edge sits 15 pixels in from the working area's right side.
        Top = Screen.PrimaryScreen.WorkingArea.Bottom - Height
        Left = Screen.PrimaryScreen.WorkingArea.Right - Width - 15

        Me.BackColor = DarkerCol
        pbClose.Image = ImgClose
        tbMsg.BackColor = DarkerCol
        tbMsg.ForeColor = TextCol

        Me.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/notification_back.png")
    End Sub
    Private Sub pbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.Click
        ' A fade-in still running would undo the fade-out tick by tick.
        FadeInTimer.Enabled = False
        FadeOutTimer.Enabled = True
    End Sub
    Private Sub pbClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseDown
        pbClose.Image = ImgPressed
    End Sub
    Private Sub pbClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseEnter
        pbClose.Image = ImgCloseHighlight
    End Sub
    Private Sub pbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave
        pbClose.Image = ImgClose
    End Sub

    Private Sub ClosingTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FadeOutTimer.Tick
        ' Each tick removes 0.01, so a fade from 0.9 takes about 90 ticks at the designer-set
        ' interval. Form.Opacity clamps at zero, so the Else branch is eventually reached.
        If Me.Opacity > 0 Then
            Me.Opacity -= 0.01
        Else
            FadeOutTimer.Enabled = False
            Close()
        End If
    End Sub
    Private Sub FadeInTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FadeInTimer.Tick
        ' Stops at 0.9 rather than 1, so the pop-up stays slightly translucent; starting from 0
        ' takes about 90 ticks.
        If Me.Opacity < 0.9 Then
            Me.Opacity += 0.01
        Else
            FadeInTimer.Enabled = False
            ' The wait starts only after the fade-in ends, so the requested duration is measured
            ' from full visibility.
            WaitTimer.Enabled = True
        End If
    End Sub

    Public Sub ShowWithFadeInAndWait(ByVal DurationTimeMs As Integer)
        ' A call during the wait restarts it with the new duration and skips the fade; otherwise
        ' the pop-up fades in and then waits that long.
        WaitTimer.Interval = DurationTimeMs
        ' Turning Enabled off and on resets the countdown, so the pop-up stays for the whole new
        ' duration counted from this call.
        If WaitTimer.Enabled Then
            WaitTimer.Enabled = False
            WaitTimer.Enabled = True
        Else
            ' Zero opacity is set before Show so the form never appears at full strength for a
            ' frame.
            Me.Opacity = 0.0
            Show()

            FadeInTimer.Enabled = True
        End If
    End Sub
    Private Sub WaitTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WaitTimer.Tick
        ' Disabling on the first tick makes the wait fire only once.
        WaitTimer.Enabled = False
        FadeOutTimer.Enabled = True
    End Sub
End Class
