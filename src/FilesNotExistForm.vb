Public Class FilesNotExistForm
    ''' <summary>
    ''' Indices into FilesList of the listed files that are missing on disk (UpdateNotExistIndexes).
    ''' </summary>
    Public NotExistIndexes As New List(Of Integer)

End Class
