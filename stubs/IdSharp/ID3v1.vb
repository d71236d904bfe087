' Stand-in for the IdSharp tagging library, built on TagLibSharp: the ID3v1 members the program calls.
Namespace IdSharp.Tagging.ID3v1

    Public Interface IID3v1
        Property Title As String
        Property Artist As String
        Property Album As String
        Property GenreIndex As Integer
        Property Year As String
    End Interface

    Public Class ID3v1Helper

        ' ReadStyle.None: TagLib reads only the tags, not the audio, so a file in which it finds no
        ' MPEG frame still opens.
        Public Shared Function DoesTagExist(path As String) As Boolean
            Using f = TagLib.File.Create(path, TagLib.ReadStyle.None)
                Return (f.TagTypesOnDisk And TagLib.TagTypes.Id3v1) <> 0
            End Using
        End Function

        ' The file's ID3v1 tag, or an empty one when it has none; fields the tag lacks are Nothing.
        Public Shared Function CreateID3v1(path As String) As IID3v1
            Dim tag As New ID3v1Tag
            Using f = TagLib.File.Create(path, TagLib.ReadStyle.None)
                ' TagLib fills a tag the file lacks from the other ID3 tag: read only one on disk.
                If (f.TagTypesOnDisk And TagLib.TagTypes.Id3v1) <> 0 Then
                    Dim t As TagLib.Tag = f.GetTag(TagLib.TagTypes.Id3v1)
                    tag.Title = t.Title
                    tag.Artist = t.FirstPerformer
                    tag.Album = t.Album
                    tag.GenreIndex = TagLib.Genres.AudioToIndex(t.FirstGenre)
                    If t.Year <> 0 Then tag.Year = t.Year.ToString
                End If
            End Using
            Return tag
        End Function

    End Class

    Public Class GenreHelper

        ' The standard ID3v1 genre name for the index; Nothing when out of range.
        Public Shared Function GenreByIndex(index As Integer) As String
            If index < 0 OrElse index > 254 Then Return Nothing
            Return TagLib.Genres.IndexToAudio(CByte(index))
        End Function

    End Class

    Friend Class ID3v1Tag
        Implements IID3v1

        Public Property Title As String Implements IID3v1.Title
        Public Property Artist As String Implements IID3v1.Artist
        Public Property Album As String Implements IID3v1.Album
        Public Property GenreIndex As Integer = 255 Implements IID3v1.GenreIndex
        Public Property Year As String = "" Implements IID3v1.Year

    End Class

End Namespace
