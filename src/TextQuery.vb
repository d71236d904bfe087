Public Class TextQuery

    ''' <summary>
    ''' Shows the dialog with this title and question; returns the entered text trimmed, or "" when
    ''' cancelled.
    ''' </summary>
    Public Function AskText(ByVal Title As String, ByVal Question As String) As String
        Me.Text = Title & " - " & sProgNameShort
        lblQuestion.Text = Question
        tbText.Text = ""
        ActiveControl = tbText
        If ShowDialog() = Windows.Forms.DialogResult.OK Then Return tbText.Text.Trim
        Return ""
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextQuery_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Theme colours as in AskGroupForm.
        Me.BackColor = DarkerCol
        Me.ForeColor = TextCol
        tbText.BackColor = LighterCol
        tbText.ForeColor = TextCol
    End Sub

End Class
