''' <summary>
''' Manage Monitored Folders: lists MonitoredFolders, adds one (with its Subfolders flag) and
''' removes one; the watchers follow each change.
''' </summary>
Public Class MonitoredFoldersForm

    Private Sub MonitoredFoldersForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        UpdateLvFolders()
    End Sub

    ''' <summary>
    ''' The list is rebuilt from MonitoredFolders each time, so row i always shows entry i, and
    ''' btnRemove depends on this when it passes a row index to RemoveFolder.
    ''' </summary>
    Private Sub UpdateLvFolders()
        lvFolders.Items.Clear()
        For Each Folder As MonitoredFoldersStruct In MonitoredFolders
            lvFolders.Items.Add(Folder.Path).SubItems.Add(If(Folder.Subfolders, "Yes", "No"))
        Next
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        If fbdFolder.ShowDialog() = DialogResult.OK Then
            ' The list is redrawn only after a confirmed dialog; a cancelled one changes nothing.
            MainForm.AddMonitoredFolder(fbdFolder.SelectedPath, cbSubfolders.Checked)
            UpdateLvFolders()
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        ' With several rows selected, only the first selected one is removed.
        If lvFolders.SelectedIndices.Count > 0 Then RemoveFolder(lvFolders.SelectedIndices(0))
    End Sub

    Public Sub RemoveFolder(ByVal Index As Integer)
        ' Index must lie within MonitoredFolders, or RemoveAt throws; UpdateFSWatchers and
        ' ListChanged run afterwards, so both see the shortened list.
        MonitoredFolders.RemoveAt(Index)
        UpdateFSWatchers()
        MainForm.ListChanged()
        UpdateLvFolders()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
