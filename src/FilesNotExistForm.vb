Public Class FilesNotExistForm
    ''' <summary>
    ''' Indices into FilesList of the listed files that are missing on disk (UpdateNotExistIndexes).
    ''' </summary>
    Public NotExistIndexes As New List(Of Integer)

    Private Sub FilesNotExistForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        lbFiles.Items.Clear()
        For Each i As Integer In NotExistIndexes
            lbFiles.Items.Add(FilesList(i).Path)
        Next
    End Sub

    ''' <summary>
    ''' Removes the missing files from the list only (they are not on disk anyway). The paths are
    ''' taken first, because every removal shifts the indexes after it.
    ''' </summary>
    Public Sub RemoveMissingFiles()
        For Each PathToFile As String In NotExistIndexes.ConvertAll(Function(i) FilesList(i).Path)
            DeleteFileFromList(PathToFile)
        Next
        NotExistIndexes.Clear()
        MainForm.ListFilesChanged()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        RemoveMissingFiles()
        Close()
    End Sub

    Private Sub btnKeep_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKeep.Click
        Close()
    End Sub

End Class
