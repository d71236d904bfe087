''' <summary>
''' Dialog that shows a group list, colours itself at load from shared colour values, and closes
''' with an OK or Cancel result for the caller to read; double-clicking a selected row acts as OK.
''' </summary>
Public Class AskGroupForm

#Region "Form Events"

#Region "Control Events"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult alone closes a form shown with ShowDialog; the explicit Close also
        ' covers other display modes.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "Form Level"

    Private Sub AskGroupForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = DarkerCol
        lvGroup.BackColor = LighterCol
        Me.ForeColor = TextCol
        lvGroup.ForeColor = TextCol
        lblHeader.ForeColor = TextCol
        btnCancel.ForeColor = TextCol
        btnOK.ForeColor = TextCol
        Me.Text = "Choose a Group - " & sProgNameShort
    End Sub

#End Region

#End Region

    Private Sub lvGroup_DoubleClick(sender As Object, e As EventArgs) Handles lvGroup.DoubleClick
        ' Only a double-click that leaves a row selected counts as OK, so clicking empty space
        ' keeps the dialog open.
        If lvGroup.SelectedItems.Count > 0 Then
            OK_Button_Click(Me, New EventArgs)
        End If
    End Sub
End Class
