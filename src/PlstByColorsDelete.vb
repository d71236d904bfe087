Public Class PlstByColorsDelete

    ''' <summary>
    ''' Lists the user colours, each keyed by its index in PlstByColors and painted in its colour.
    ''' </summary>
    Public Sub UpdateLvColors()
        lvColors.Items.Clear()
        For i As Integer = 0 To PlstByColors.Count - 1
            lvColors.Items.Add(CStr(i), "#" & i, "").BackColor = PlstByColors(i)
        Next
    End Sub

    ''' <summary>
    ''' PlstByColors indexes of the checked colours.
    ''' </summary>
    Public Function CheckedColorIndexes() As List(Of Integer)
        Dim Indexes As New List(Of Integer)
        For Each Item As ListViewItem In lvColors.Items
            If Item.Checked Then Indexes.Add(CInt(Item.Name))
        Next
        Return Indexes
    End Function

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PlstByColorsDelete_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.BackColor = DarkerCol
        Me.ForeColor = TextCol
        Me.Text = "Delete Colors - " & sProgNameShort
    End Sub

End Class
