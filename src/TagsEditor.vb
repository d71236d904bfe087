Public Class TagsEditor

    ''' <summary>
    ''' FilesList indexes of the tracks being edited, and the values the boxes were loaded with: only
    ''' the boxes changed from these are written, so several tracks keep their other fields.
    ''' </summary>
    Private Indexes As New List(Of Integer)
    Private Loaded As String()

    Private Function Boxes() As TextBox()
        Return {tbTitle, tbArtist, tbAlbum, tbGenre, tbYear}
    End Function

    ''' <summary>
    ''' Fills the boxes from the first of the tracks.
    ''' </summary>
    Public Sub LoadTracks(ByVal FilesListIndexes As List(Of Integer))
        Indexes = FilesListIndexes
        With FilesList(Indexes(0))
            Loaded = {.Title, .Artist, .Album, .Genre, .Year}
        End With
        For i As Integer = 0 To 4
            Boxes()(i).Text = Loaded(i)
        Next
        lblTracks.Text = If(Indexes.Count = 1, ExtractFileName(FilesList(Indexes(0)).Path), Indexes.Count & " tracks")
    End Sub

    ''' <summary>
    ''' Writes the changed fields into each track's ID3v2 tag and FilesList entry; the right panel, the
    ''' tree's categories and the listed tracks then show them.
    ''' </summary>
    Public Sub SaveTags()
        For Each Index As Integer In Indexes
            Dim Track As FilesStruct = FilesList(Index)
            Dim Values As String() = {Track.Title, Track.Artist, Track.Album, Track.Genre, Track.Year}
            For i As Integer = 0 To 4
                If Boxes()(i).Text <> Loaded(i) Then Values(i) = Boxes()(i).Text
            Next
            Dim Tag As IdSharp.Tagging.ID3v2.IID3v2 = IdSharp.Tagging.ID3v2.ID3v2Helper.CreateID3v2(Track.Path)
            Tag.Title = Values(0) : Tag.Artist = Values(1) : Tag.Album = Values(2) : Tag.Genre = Values(3) : Tag.Year = Values(4)
            Tag.Save(Track.Path)
            Track.Title = Values(0) : Track.Artist = Values(1) : Track.Album = Values(2) : Track.Genre = Values(3) : Track.Year = Values(4)
            FilesList(Index) = Track
        Next
        MainForm.ShowTrackInfo()
        MainForm.UpdateTreeCategories()
        UpdateFilesContent()
        MainForm.ListChanged()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            SaveTags()
        Catch ex As Exception
            MessageBox.Show("Failed while saving tags." & vbNewLine & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TagsEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.BackColor = DarkerCol
        Me.ForeColor = TextCol
        Me.Text = "Tags Editor - " & sProgNameShort
    End Sub

End Class
