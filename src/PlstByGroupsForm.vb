Public Class PlstByGroupsForm
    Private Updating As Boolean

    ''' <summary>
    ''' Lists every group with its enqueuing flag checked as in PlstByGroupsBoolean.
    ''' </summary>
    Public Sub UpdatePlstByGroupForm()
        Updating = True
        lvGroups.Items.Clear()
        For i As Integer = 0 To PlstByGroups.Count - 1
            lvGroups.Items.Add(PlstByGroups(i)).Checked = PlstByGroupsBoolean(i)
        Next
        Updating = False
    End Sub

    Private Sub lvGroups_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvGroups.ItemChecked
        If Updating Then Exit Sub
        PlstByGroupsBoolean(e.Item.Index) = e.Item.Checked
        MainForm.RestrictionsChanged(lvGroups)
    End Sub

    ''' <summary>
    ''' Closing only hides the window, so it opens again where it was left.
    ''' </summary>
    Private Sub PlstByGroupsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
