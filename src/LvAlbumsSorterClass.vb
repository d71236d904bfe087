''' <summary>
''' Sorts lvAlbums (artist, album) by column SortColumn in Order, as FilesSorterClass does.
''' </summary>
Public Class LvAlbumsSorterClass
    Inherits FilesSorterClass
End Class
