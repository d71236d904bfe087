Public Class PlstByColorsForm
    Private Updating As Boolean

    ''' <summary>
    ''' Lists the default (font) color first, then every user color by its index in PlstByColors,
    ''' each checked as it is enqueued.
    ''' </summary>
    Public Sub UpdatePlstByColorsForm()
        Updating = True
        lvColors.Items.Clear()
        AddColor("Default", Color.FromArgb(conf_iFontColor), DefaultColorEnqueuing)
        For i As Integer = 0 To PlstByColors.Count - 1
            AddColor("#" & i, PlstByColors(i), PlstByColorsBoolean(i))
        Next
        Updating = False
    End Sub

    ''' <summary>
    ''' A row on its color, its text in the inverted color so that it stays readable.
    ''' </summary>
    Private Sub AddColor(ByVal Text As String, ByVal Clr As Color, ByVal Checked As Boolean)
        Dim Item As New ListViewItem(Text)
        Item.BackColor = Clr
        Item.ForeColor = Color.FromArgb(255 - Clr.R, 255 - Clr.G, 255 - Clr.B)
        Item.Checked = Checked
        lvColors.Items.Add(Item)
    End Sub

    Private Sub lvColors_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvColors.ItemChecked
        If Updating Then Exit Sub
        If e.Item.Index = 0 Then
            DefaultColorEnqueuing = e.Item.Checked
        Else
            PlstByColorsBoolean(e.Item.Index - 1) = e.Item.Checked
        End If
        MainForm.RestrictionsChanged(lvColors)
    End Sub

    ''' <summary>
    ''' Closing only hides the window, so it opens again where it was left.
    ''' </summary>
    Private Sub PlstByColorsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
