Public Class PlstByGroupsForm

    ''' <summary>
    ''' Lists every group with its enqueuing flag checked as in PlstByGroupsBoolean.
    ''' </summary>
    Public Sub UpdatePlstByGroupForm()
        lvGroups.Items.Clear()
        For i As Integer = 0 To PlstByGroups.Count - 1
            lvGroups.Items.Add(PlstByGroups(i)).Checked = PlstByGroupsBoolean(i)
        Next
    End Sub

End Class
