Public Class PlstByColorsForm
    Private Updating As Boolean

    ''' <summary>
    ''' Lists the default (font) color first, then every user color by its index in PlstByColors,
    ''' each checked as it is enqueued.
    ''' </summary>
    Public Sub UpdatePlstByColorsForm()
        Updating = True
        lvColors.Items.Clear()
        Dim Item As New ListViewItem("Default")
        Item.BackColor = Color.FromArgb(conf_iFontColor)
        Item.Checked = DefaultColorEnqueuing
        lvColors.Items.Add(Item)
        For i As Integer = 0 To PlstByColors.Count - 1
            Item = New ListViewItem("#" & i)
            Item.BackColor = PlstByColors(i)
            Item.Checked = PlstByColorsBoolean(i)
            lvColors.Items.Add(Item)
        Next
        Updating = False
    End Sub

    Private Sub lvColors_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvColors.ItemChecked
        If Updating Then Exit Sub
        If e.Item.Index = 0 Then
            DefaultColorEnqueuing = e.Item.Checked
        Else
            PlstByColorsBoolean(e.Item.Index - 1) = e.Item.Checked
        End If
        MainForm.RestrictionsChanged(lvColors)
    End Sub

    ''' <summary>
    ''' Closing only hides the window, so it opens again where it was left.
    ''' </summary>
    Private Sub PlstByColorsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
