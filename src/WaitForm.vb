''' <summary>
''' Colours the wait window from the shared theme values when it loads.
''' </summary>
Public Class WaitForm

    Private Sub WaitForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.BackColor = DarkerCol
        lblMessage.ForeColor = TextCol
    End Sub

End Class
