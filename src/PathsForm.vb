''' <summary>
''' A window that lists FilesList entries by ID, display name and full path, filtered by a search
''' box. Opening and closing it tick or untick the main form's menu item, set conf_bShowPaths and
''' save the config, so the saved setting tracks whether the window is open. Typing restarts
''' tmrSearch, whose tick does one rebuild, so a burst of keystrokes causes one refresh. The text
''' "Search..." acts both as a placeholder and as "no filter". VistaStyleUpdater polls the list
''' view's handle and reapplies UpdateListViewStyles each time the handle changes.
''' </summary>
Public Class PathsForm

    ''' <summary>
    ''' Starts at zero, so the first updater tick always applies the styles.
    ''' </summary>
    Private handleLvPaths As IntPtr = IntPtr.Zero

    Private Sub PathsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "Paths - " & sProgNameShort
        Icon = New System.Drawing.Icon(Windows.Forms.Application.StartupPath & "\Graphics\icon0.ico")
        BackColor = DarkerCol
    End Sub
    Private Sub PathsForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        MainForm.tsmiShowPaths.Checked = True
        conf_bShowPaths = True
        SaveConfig()

        UpdateListView()
        VistaStyleUpdater.Enabled = True
    End Sub
    Private Sub PathsForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VistaStyleUpdater.Enabled = False
        MainForm.tsmiShowPaths.Checked = False
        conf_bShowPaths = False
        SaveConfig()
    End Sub

    Public Sub UpdateListView()
        ' BeginUpdate and EndUpdate hold off redrawing until the whole list has been rebuilt.
        lvPaths.BeginUpdate()
        lvPaths.Items.Clear()
        ' n counts only rows actually added, so the stripes alternate among visible rows: if only
        ' entries 0 and 2 match, they become rows 0 and 1, and the first is GhostWhite.
        Dim n As Integer = 0

        For j = 0 To FilesList.Count - 1
            ' Entries with both tags empty are shown and matched by file name and path. Entries
            ' with either tag set take the other branch, so a missing artist shows as " - Title".
            If FilesList.Item(j).Title = "" And FilesList.Item(j).Artist = "" Then
                Dim filename As String = ExtractFileName(FilesList.Item(j).Path)
                ' Matching ignores case through ToLower. The placeholder matches everything, and
                ' so does an empty box, since Contains("") is true.
                If filename.ToLower.Contains(tbSearch.Text.ToLower) Or FilesList.Item(j).Path.ToLower.Contains(tbSearch.Text.ToLower) Or tbSearch.Text = "Search..." Then
                    Dim lvitm0 As New ListViewItem(FormatID(FilesList.Item(j).ID))
                    lvitm0.SubItems.Add(filename)
                    lvitm0.SubItems.Add(FilesList.Item(j).Path)
                    If n Mod 2 = 0 Then
                        lvitm0.BackColor = System.Drawing.Color.GhostWhite
                    End If
                    lvPaths.Items.Add(lvitm0)
                    n += 1
                End If
            Else
                If FilesList.Item(j).Title.ToLower.Contains(tbSearch.Text.ToLower) Or FilesList.Item(j).Artist.ToLower.Contains(tbSearch.Text.ToLower) Or _
                    FilesList.Item(j).Path.ToLower.Contains(tbSearch.Text.ToLower) Or tbSearch.Text = "Search..." Then
                    Dim lvitm0 As New ListViewItem(FormatID(FilesList.Item(j).ID))
                    lvitm0.SubItems.Add(FilesList.Item(j).Artist & " - " & FilesList.Item(j).Title)
                    lvitm0.SubItems.Add(FilesList.Item(j).Path)
                    If n Mod 2 = 0 Then
                        lvitm0.BackColor = System.Drawing.Color.GhostWhite
                    End If
                    lvPaths.Items.Add(lvitm0)
                    n += 1
                End If
            End If
        Next j

        lvPaths.EndUpdate()
    End Sub
    Private Sub VistaStyleUpdater_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles VistaStyleUpdater.Tick
        ' A recreated handle loses the styles applied earlier, so comparing handles catches each
        ' recreation.
        If handleLvPaths <> lvPaths.Handle Then
            handleLvPaths = lvPaths.Handle
            UpdateListViewStyles(lvPaths)
        End If
    End Sub
    Private Sub tbSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearch.TextChanged
        ' Setting the placeholder in tbSearch_Leave lands here and does not start tmrSearch.
        ' Clearing it in tbSearch_Enter takes the Else branch, which triggers a rebuild with an
        ' empty filter.
        If tbSearch.Text = "Search..." Then
            tbSearch.ForeColor = System.Drawing.Color.DimGray
            tbSearch.Font = New Drawing.Font(tbSearch.Font, Drawing.FontStyle.Italic)
        Else
            tbSearch.ForeColor = System.Drawing.Color.Black
            tbSearch.Font = New Drawing.Font(tbSearch.Font, Drawing.FontStyle.Regular)
            tmrSearch.Enabled = False
            tmrSearch.Enabled = True
        End If
    End Sub
    Private Sub tmrSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSearch.Tick
        UpdateListView()
        ' Disabling after the rebuild makes each restart of the timer yield a single refresh.
        tmrSearch.Enabled = False
    End Sub
    Private Sub tbSearch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearch.Enter
        If tbSearch.Text = "Search..." Then
            tbSearch.Text = ""
            tbSearch.Focus()
        End If
    End Sub
    Private Sub tbSearch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearch.Leave
        ' The placeholder comes back only when the box was left empty, so a real search term is
        ' kept.
        If tbSearch.Text = "" Then
            tbSearch.Text = "Search..."
            tbSearch.ForeColor = System.Drawing.Color.DimGray
            tbSearch.Font = New Drawing.Font(tbSearch.Font, Drawing.FontStyle.Italic)
        End If
    End Sub
End Class
