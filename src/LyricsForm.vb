''' <summary>
''' Keeps a set of titled lyrics in memory and lets the user read, add, edit and remove them on
''' separate tabs, saving them to lyrics.cfg in ConfigDir. Load reads the file into LyricsList and
''' FormClosed writes all of it back, so changes reach disk only when the form closes. Adding and
''' removing are followed by UpdateFieldsFromLyricsList, which rebuilds the combos and list view
''' from LyricsList; the combo handlers then look entries up by SelectedIndex. Shown and FormClosed
''' switch MainForm's lyrics button image and menu check, and resizing or changing tabs re-lays out
''' each tab's title row.
''' </summary>
Public Class LyricsForm

    Dim LyricsList As New List(Of List(Of String))   'A list contating the titles and the lyrics. If the 2dim is 0 it contains the lyrics title, else the line's. '

    ''' <summary>
    ''' Combo items are added in LyricsList order, so a combo's SelectedIndex is also the LyricsList
    ''' index. lvLyrics sorts ascending, so its order can differ. The entry being edited stays
    ''' selected in cbEdit with its unsaved text; once it is removed, Save is off.
    ''' </summary>
    Private Sub UpdateFieldsFromLyricsList()
        ' Captured before Items.Clear resets the selection, so the entry being edited and its
        ' unsaved text can be put back after the rebuild.
        Dim EditedTitle As Object = cbEdit.SelectedItem
        Dim EditedText As String = rtbEdit.Text
        cbTitleRead.Items.Clear()
        cbTitleRemove.Items.Clear()
        cbEdit.Items.Clear()
        lvLyrics.Clear()
        Dim title As String
        For i As Integer = 0 To LyricsList.Count - 1
            title = LyricsList(i)(0)
            cbTitleRead.Items.Add(title)
            cbTitleRemove.Items.Add(title)
            cbEdit.Items.Add(title)
            lvLyrics.Items.Add(title)
        Next
        ' Setting SelectedItem raises cbEdit_SelectedIndexChanged, which reloads the stored lines
        ' into rtbEdit; restoring EditedText afterwards brings back the unsaved text. If the title
        ' is gone or was Nothing, SelectedIndex stays -1.
        cbEdit.SelectedItem = EditedTitle
        rtbEdit.Text = EditedText
        btnSave.Enabled = cbEdit.SelectedIndex >= 0
    End Sub

    Private Sub LyricsForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Colours'
        Me.BackColor = DarkerCol
        TabPageRead.BackColor = DarkerCol
        TabPageAdd.BackColor = DarkerCol
        TabPageEdit.BackColor = DarkerCol
        TabPageRemove.BackColor = DarkerCol
        TabPageFullList.BackColor = DarkerCol
        '--------------------------------'
        rtbLyricsRead.BackColor = LighterCol
        rtbNewLyrics.BackColor = LighterCol
        rtbEdit.BackColor = LighterCol
        rtbRemove.BackColor = LighterCol
        lvLyrics.BackColor = LighterCol
        tbTitleAdd.BackColor = LighterCol
        lblTitle.BackColor = Color.Transparent
        '--------------------------------'
        Me.ForeColor = TextCol
        TabPageRead.ForeColor = TextCol
        TabPageAdd.ForeColor = TextCol
        TabPageEdit.ForeColor = TextCol
        TabPageRemove.ForeColor = TextCol
        TabPageFullList.ForeColor = TextCol
        '----------------------------------'
        rtbLyricsRead.ForeColor = TextCol
        rtbNewLyrics.ForeColor = TextCol
        rtbEdit.ForeColor = TextCol
        rtbRemove.ForeColor = TextCol
        lvLyrics.ForeColor = TextCol
        tbTitleAdd.ForeColor = TextCol
        lblTitle.ForeColor = TextCol
        '----------------------------------'

        Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")

        ' The file holds one block per entry: a line with the entry's element count, then that
        ' many lines, the first being the title. For example "3", "Song", "line a", "line b"
        ' becomes LyricsList(j) = {Song, line a, line b}.
        If IO.File.Exists(ConfigDir & "lyrics.cfg") Then
            Dim SR As New IO.StreamReader(ConfigDir & "lyrics.cfg")

            Dim j As Integer = 0
            LyricsList.Clear()

            While Not SR.EndOfStream

                LyricsList.Add(New List(Of String))

                ' The count includes the title line, matching what FormClosed writes.
                Dim count As Integer = CInt(SR.ReadLine())
                For i As Integer = 0 To count - 1
                    LyricsList(j).Add(SR.ReadLine())
                Next

                j += 1
            End While

            SR.Close()
        End If

        UpdateFieldsFromLyricsList()

    End Sub

    Private Sub LyricsForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

        ' The StreamWriter overwrites the file, writing every entry in the same count-then-lines
        ' format that Load reads.
        Dim SW As New IO.StreamWriter(ConfigDir & "lyrics.cfg")

        For i As Integer = 0 To LyricsList.Count - 1
            SW.WriteLine(LyricsList(i).Count)
            For j As Integer = 0 To LyricsList(i).Count - 1
                SW.WriteLine(LyricsList(i)(j))
            Next
        Next

        SW.Flush()
        SW.Close()

        ' Reverses what LyricsForm_Shown set on MainForm.
        MainForm.tssbLyrics.Image = MainForm.imgTssbLyrics_inactive
        MainForm.tsmiShowLyrics.Checked = False

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The comparison is exact and, under Option Compare Binary, case-sensitive, so "Song" and
        ' "song" count as different titles.
        Dim Already_Exists As Boolean = False
        For i As Integer = 0 To LyricsList.Count - 1
            If LyricsList(i)(0) = tbTitleAdd.Text Then
                Already_Exists = True
            End If
        Next
        If Already_Exists Then
            MessageBox.Show("Lyric: """ & tbTitleAdd.Text & """ already exists!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' An empty title adds nothing, but the fields below are still cleared;
            ' tbTitleAdd_TextChanged normally keeps btnAdd disabled then.
            If tbTitleAdd.Text <> "" Then
                LyricsList.Add(New List(Of String))
                Dim index As Integer = LyricsList.Count - 1
                LyricsList(index).Add(tbTitleAdd.Text)
                ' Each line of the box becomes its own element after the title, so N lines give an
                ' entry with Count N+1.
                For i As Integer = 0 To rtbNewLyrics.Lines.Length - 1
                    LyricsList(index).Add(rtbNewLyrics.Lines(i))
                Next
            End If
            tbTitleAdd.Text = ""
            rtbNewLyrics.Clear()
            UpdateFieldsFromLyricsList()
        End If
    End Sub

    ''' <summary>
    ''' Also runs when btnAdd's own text changes; either way Enabled follows the title box.
    ''' </summary>
    Private Sub tbTitleAdd_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbTitleAdd.TextChanged, btnAdd.TextChanged
        If tbTitleAdd.Text = "" Then
            btnAdd.Enabled = False
        Else : btnAdd.Enabled = True
        End If
    End Sub

    Private Sub cbTitleRemove_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTitleRemove.SelectedIndexChanged
        rtbRemove.Clear()
        Dim index As Integer = cbTitleRemove.SelectedIndex
        ' Element 0 is the title, so the text starts at 1; newlines go only between lines, so the
        ' box's Lines match the stored elements.
        For i As Integer = 1 To LyricsList(index).Count - 1
            rtbRemove.AppendText(LyricsList(index)(i))
            If i < LyricsList(index).Count - 1 Then rtbRemove.AppendText(vbNewLine)
        Next
    End Sub

    Private Sub cbTitleRead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTitleRead.SelectedIndexChanged
        rtbLyricsRead.Clear()
        Dim index As Integer = cbTitleRead.SelectedIndex
        ' Same rebuild as on the remove tab, for the read tab.
        For i As Integer = 1 To LyricsList(index).Count - 1
            rtbLyricsRead.AppendText(LyricsList(index)(i))
            If i < LyricsList(index).Count - 1 Then rtbLyricsRead.AppendText(vbNewLine)
        Next
    End Sub

    ''' <summary>
    ''' Enables Remove only while the combo shows text; btnRemove_Click itself uses SelectedIndex.
    ''' </summary>
    Private Sub cbTitleRemove_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbTitleRemove.TextChanged
        If cbTitleRemove.Text <> "" Then
            btnRemove.Enabled = True
        Else
            btnRemove.Enabled = False
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click
        tbTitleAdd.Focus()
        tbTitleAdd.SelectAll()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim index As Integer = cbTitleRemove.SelectedIndex
        ' Later entries shift down by one, so the combo indices are stale until the rebuild below;
        ' the index checks that follow rely on those old indices and must run before it.
        LyricsList.RemoveAt(index)
        btnRemove.Enabled = False
        ' Clearing rtbEdit here means the rebuild restores empty text instead of the removed
        ' entry's lines.
        If cbEdit.SelectedIndex = index Then rtbEdit.Clear()
        If cbTitleRead.SelectedIndex = index Then rtbLyricsRead.Clear()
        rtbRemove.Clear()
        UpdateFieldsFromLyricsList()
    End Sub

    Private Sub cbEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEdit.SelectedIndexChanged
        ' Text is empty when the selection was cleared, as by btnSave_Click or the rebuild, so
        ' Save is turned off and rtbEdit is left as it is.
        If cbEdit.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
            rtbEdit.Clear()
            Dim index As Integer = cbEdit.SelectedIndex
            For i As Integer = 1 To LyricsList(index).Count - 1
                rtbEdit.AppendText(LyricsList(index)(i))
                If i < LyricsList(index).Count - 1 Then rtbEdit.AppendText(vbNewLine)
            Next
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Rewrites the entry in place: the combo text becomes element 0 and each rtbEdit line
        ' follows, as in btnAdd_Click.
        Dim index As Integer = cbEdit.SelectedIndex
        LyricsList(index).Clear()
        LyricsList(index).Add(cbEdit.Text)
        For i As Integer = 0 To rtbEdit.Lines.Length - 1
            LyricsList(index).Add(rtbEdit.Lines(i))
        Next
        ' Read and remove views showing the same title are updated directly, since their combos
        ' are not reloaded here.
        If cbTitleRead.Text = cbEdit.Text Then
            rtbLyricsRead.Text = rtbEdit.Text
        End If
        If cbTitleRemove.Text = cbEdit.Text Then
            rtbRemove.Text = rtbEdit.Text
        End If
        ' Clearing the selection raises cbEdit_SelectedIndexChanged with empty text, which also
        ' turns Save off.
        cbEdit.SelectedItem = Nothing
        rtbEdit.Text = ""
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Marks the lyrics button and menu item on MainForm as active while this form is open.
    ''' </summary>
    Private Sub LyricsForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        MainForm.tssbLyrics.Image = MainForm.imgTssbLyrics_active
        MainForm.tsmiShowLyrics.Checked = True
    End Sub

    Private Sub UpdateSizeOfControls()
        ' Each combo fills its panel minus its button and a margin, with the button placed just
        ' right of it; a 300-wide pnlRemove and 75-wide btnRemove give a 209-wide combo and the
        ' button at Left 220.
        cbTitleRemove.Width = pnlRemove.Width - btnRemove.Width - 16
        btnRemove.Left = cbTitleRemove.Width + 11
        cbEdit.Width = pnlEdit.Width - btnSave.Width - 16
        btnSave.Left = cbEdit.Width + 11
        cbTitleRead.Width = pnlRead.Width - 10
        ' On the add tab the label, text box and button share one row; the box takes what is left
        ' after the label, the button and 22 pixels of gaps.
        tbTitleAdd.Width = pnlAdd.Width - lblTitle.Width - btnAdd.Width - 22
        btnAdd.Left = lblTitle.Width + tbTitleAdd.Width + 17
    End Sub

    Private Sub LyricsForm_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        UpdateSizeOfControls()
    End Sub

    ''' <summary>
    ''' Also runs on tab change, so a tab's row is laid out when it is shown and not only when the
    ''' form is resized.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        UpdateSizeOfControls()
    End Sub

End Class
