Public Class WelcomeBox

    ''' <summary>
    ''' MainForm_Load shows the box and then sleeps without handling messages, so once mapped the box
    ''' handles its pending messages and paints itself at once.
    ''' </summary>
    Private Sub WelcomeBox_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Refresh()
    End Sub

End Class
