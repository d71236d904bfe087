''' <summary>
''' Shows a donation window whose icon, background and button images are read from the application's
''' Graphics folder on load. Dragging the form background or the title label moves the window:
''' MouseDown stores the cursor's offset from the form corner, each MouseMove repositions the form
''' by that offset, and MouseUp ends the drag. The close picture box swaps among three preloaded
''' images for its normal, hover and pressed states.
''' </summary>
Public Class DonateForm
    ''' <summary>
    ''' MoveForm does nothing unless this is True, which holds only between a MouseDown and the
    ''' matching MouseUp.
    ''' </summary>
    Dim MovingForm As Boolean = False
    Dim MovingX As Integer = 0
    Dim MovingY As Integer = 0
    Dim imgClose As Image
    Dim imgCloseHighlight As Image
    Dim imgClosePressed As Image

    Private Sub Webpage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Icon
        Me.Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")

        ' Background
        Me.BackgroundImage = Image.FromFile(Application.StartupPath & "/Graphics/donate_form_back.png")

        ' Close button
        imgClose = Image.FromFile(Application.StartupPath & "/Graphics/close.png")
        imgCloseHighlight = Image.FromFile(Application.StartupPath & "/Graphics/close_highlight.png")
        imgClosePressed = Image.FromFile(Application.StartupPath & "/Graphics/close_pressed.png")
        pbClose.Image = imgClose

        ' Logo
        pbLogo.Image = Image.FromFile(Application.StartupPath & "/Graphics/DPC_AboutBox_Logo.png")

        ' Shows the first-time label once: the shared flag is cleared here, so a later load hides
        ' the label unless something sets the flag again.
        If conf_bFirstRun Then
            conf_bFirstRun = False
            lblFirstTime.Visible = True
        Else
            lblFirstTime.Visible = False
        End If
    End Sub

    Private Sub StartMovingForm()
        MovingForm = True
        ' The offset stays fixed for the whole drag so the form keeps the point it was grabbed by.
        ' For example, cursor X 500 with Left 300 gives MovingX 200, and a cursor X of 550 then
        ' puts Left at 350.
        MovingX = MousePosition.X - Me.Left
        MovingY = MousePosition.Y - Me.Top
    End Sub

    Private Sub MoveForm()
        If MovingForm Then
            Me.Left = MousePosition.X - MovingX
            Me.Top = MousePosition.Y - MovingY
        End If
    End Sub

    Private Sub StopMovingForm()
        MovingForm = False
    End Sub

    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub pbClose_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseDown
        pbClose.Image = imgClosePressed
    End Sub

    Private Sub pbClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.MouseEnter
        pbClose.Image = imgCloseHighlight
    End Sub

    Private Sub pbClose_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseUp
        ' Returns to the highlight image, not the plain one, since the cursor is usually still
        ' over the button after a click; MouseLeave restores the plain image.
        pbClose.Image = imgCloseHighlight
    End Sub

    Private Sub pbClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave
        pbClose.Image = imgClose
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the donation page through the shell, so the user's default browser handles it.
        Process.Start("http://donate.example/donate.php")
    End Sub

    Private Sub DonateForm_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        StartMovingForm()
    End Sub

    Private Sub DonateForm_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        MoveForm()
    End Sub

    Private Sub DonateForm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        StopMovingForm()
    End Sub

    ''' <summary>
    ''' Title label events call the same drag steps because mouse events over the label go to the
    ''' label, not to the form.
    ''' </summary>
    Private Sub lblTitle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseDown
        StartMovingForm()
    End Sub

    Private Sub lblTitle_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseMove
        MoveForm()
    End Sub

    Private Sub lblTitle_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseUp
        StopMovingForm()
    End Sub


End Class
