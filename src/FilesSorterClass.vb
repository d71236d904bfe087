''' <summary>
''' Sorts the Files list view by the text of column SortColumn in Order. Texts that are both
''' numbers compare as numbers, others as text ignoring case; in the rating column "-" (unrated)
''' comes before the stars.
''' </summary>
Public Class FilesSorterClass
    Implements IComparer

    Public SortColumn As Integer
    Public Order As SortOrder

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim TextX As String = CType(x, ListViewItem).SubItems(SortColumn).Text
        Dim TextY As String = CType(y, ListViewItem).SubItems(SortColumn).Text
        Dim Result As Integer
        If IsNumeric(TextX) And IsNumeric(TextY) Then
            Result = CDbl(TextX).CompareTo(CDbl(TextY))
        ElseIf SortColumn = 4 Then
            Result = TextX.Replace("-", "").Length.CompareTo(TextY.Replace("-", "").Length)
        Else
            Result = String.Compare(TextX, TextY, True)
        End If
        Select Case Order
            Case SortOrder.Ascending
                Return Result
            Case SortOrder.Descending
                Return -Result
            Case Else
                Return 0
        End Select
    End Function
End Class
