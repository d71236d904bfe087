''' <summary>
''' A dialog that gathers import options and, on OK, writes them into shared ImportParams* variables
''' for the caller to read after it closes. The options are one playlist group, an extension filter
''' and a size filter. Shown resets every input, fills the group list and a preview of up to 1000
''' files, disables MainForm and starts VistaStylesUpdater. FormClosed undoes both of these,
''' whichever button closed the form. ItemCheck keeps at most one group checked, so OK reads only
''' the first checked item.
''' </summary>
Public Class ImportParams
#Region "Fields"

    ''' <summary>
    ''' Handle of lvSelectedGroups that last got the explorer theme; IntPtr.Zero until the first
    ''' tick, so that tick always applies it.
    ''' </summary>
    Private handleLvSelectedGroups As IntPtr = IntPtr.Zero

#End Region

#Region "Methods"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim j As Integer

        ' Answering Yes here does not cancel: it goes on with an empty group, reads the other
        ' options and closes with DialogResult.OK, while No keeps the dialog open.
        If lvSelectedGroups.CheckedItems.Count = 0 Then
            If MessageBox.Show("You haven't selected any group. Cancel importing operation?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ImportParamsCheckedGroup = ""
            End If
        Else
            ' ItemCheck leaves at most one item checked, so index 0 is the only one; SubItems(1)
            ' holds the group name, SubItems(0) its index text.
            ImportParamsCheckedGroup = lvSelectedGroups.CheckedItems(0).SubItems(1).Text
        End If

        ImportParamsExtensions.Clear()
        ' Splits tbExt on ";" without trimming the pieces: "mp3; ;flac;" gives "mp3", " ", "flac",
        ' "" and keeps "mp3" and "flac", but "a; b" keeps " b" with its space.
        If rbOnlySelectedExt.Checked Then
            ImportParamsExtensions.Add("")
            For j = 0 To tbExt.Text.Length - 1
                If Not tbExt.Text(j) = ";" Then
                    ImportParamsExtensions(ImportParamsExtensions.Count - 1) = ImportParamsExtensions(ImportParamsExtensions.Count - 1) & tbExt.Text(j)
                Else
                    ImportParamsExtensions.Add("")
                End If
            Next

            ' Walks backwards so RemoveAt does not shift entries not yet checked; any piece that
            ' is blank after Trim is removed.
            For j = ImportParamsExtensions.Count - 1 To 0 Step -1
                If ImportParamsExtensions(j).Trim = "" Then
                    ImportParamsExtensions.RemoveAt(j)
                End If
            Next
        ElseIf rbOnlyAudio.Checked Then
            For j = 0 To AudioExtList.Length - 1
                ImportParamsExtensions.Add(AudioExtList(j))
            Next
        End If

        ' Text not in the list falls back to Any, as the prefix below falls back to KB.
        Select Case cbSizeMode.Text
            Case "Any"
                ImportParamsSizeMode = ImportSizeMode.Any
            Case "Less Than"
                ImportParamsSizeMode = ImportSizeMode.LessThan
            Case "More Than"
                ImportParamsSizeMode = ImportSizeMode.MoreThan
            Case Else
                ImportParamsSizeMode = ImportSizeMode.Any
        End Select

        Select Case cbSizePrefix.Text
            Case "KB"
                ImportParamsSizePrefix = ImportSizePrefix.KB
            Case "MB"
                ImportParamsSizePrefix = ImportSizePrefix.MB
            Case "GB"
                ImportParamsSizePrefix = ImportSizePrefix.GB
            Case Else
                ImportParamsSizePrefix = ImportSizePrefix.KB
        End Select

        ' An empty value overrides a Less Than or More Than choice with Any.
        If tbSizeValue.Text = "" Then
            ImportParamsSizeValue = 0
            ImportParamsSizeMode = ImportSizeMode.Any
        ElseIf Not IsNumeric(tbSizeValue.Text) Then
            ' Commas alone pass the box's filter but are no number: the dialog stays open.
            MessageBox.Show("""" & tbSizeValue.Text & """ is not a size.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            ' The number is stored as typed; ImportParamsSizePrefix carries its unit.
            ImportParamsSizeValue = CDbl(tbSizeValue.Text)

        End If

        DialogResult = DialogResult.OK
        Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only the group is cleared; the other ImportParams* values keep what they last held.
        ImportParamsCheckedGroup = ""
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub ImportParams_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, undoing what Shown did to MainForm and the timer.
        MainForm.Enabled = True
        VistaStylesUpdater.Enabled = False
    End Sub

    Private Sub ImportParams_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackColor = DarkerCol
        lvSelectedGroups.BackColor = LighterCol
        lbFiles.BackColor = LighterCol
        tbSizeValue.BackColor = LighterCol
        tbExt.BackColor = LighterCol

        lblInfoFiles.ForeColor = TextCol

        lvSelectedGroups.ForeColor = TextCol
        lbFiles.ForeColor = TextCol
        tbExt.ForeColor = TextCol
        tbSizeValue.ForeColor = TextCol

        lblExt.ForeColor = TextCol
        lblExtHelp.ForeColor = TextCol
        lblSize.ForeColor = TextCol
        rbAllExt.ForeColor = TextCol
        rbOnlySelectedExt.ForeColor = TextCol
        rbOnlyAudio.ForeColor = TextCol
    End Sub

    Private Sub VistaStylesUpdater_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles VistaStylesUpdater.Tick

        ' A control can get a new window handle during its life, and the theme and extended style
        ' belong to the old one, so they are set again whenever the handle differs.
        If Not Me.handleLvSelectedGroups = lvSelectedGroups.Handle Then

            Me.handleLvSelectedGroups = lvSelectedGroups.Handle

            SetWindowTheme(lvSelectedGroups.Handle, "explorer", Nothing)

            ' LVS_EX_DOUBLEBUFFER is passed as both the mask and the value, which turns on that
            ' one style and leaves the others as they are.
            SendMessage(CInt(lvSelectedGroups.Handle), LVM_SETEXTENDEDLISTVIEWSTYLE, LVS_EX_DOUBLEBUFFER, LVS_EX_DOUBLEBUFFER)

        End If

    End Sub

    Private Sub lvSelectedGroups_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvSelectedGroups.ItemCheck

        ' Unchecking is always allowed, which is how the list can end up with no group.
        If e.NewValue = CheckState.Unchecked Then
            Exit Sub
        End If

        Dim i As Integer

        ' Unchecking the others raises this event again with Unchecked, which returns at once, so
        ' there is no recursion.
        For i = 0 To lvSelectedGroups.Items.Count - 1
            If Not i = e.Index Then
                lvSelectedGroups.Items(i).Checked = False
            End If
        Next

    End Sub

    Private Sub cbSizeMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSizeMode.SelectedIndexChanged
        ' The size inputs only matter for Less Than and More Than.
        If cbSizeMode.Text = "Any" Then
            tbSizeValue.Enabled = False
            cbSizePrefix.Enabled = False
        Else
            tbSizeValue.Enabled = True
            cbSizePrefix.Enabled = True
        End If
    End Sub

    Private Sub rbOnlySelectedExt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOnlySelectedExt.CheckedChanged
        tbExt.Enabled = rbOnlySelectedExt.Checked
    End Sub

    Private Sub tbSizeValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSizeValue.TextChanged
        Dim i As Integer = 0
        For i = tbSizeValue.Text.Length - 1 To 0 Step -1
            ' Keeps only digits and commas. Setting Text raises this event again, which checks the
            ' shortened text, so this loop stops there.
            If Not Char.IsDigit(tbSizeValue.Text(i)) And Not tbSizeValue.Text(i) = "," Then
                tbSizeValue.Text = tbSizeValue.Text.Remove(i, 1)
                Exit For
            End If

            ' Rewriting Text moves the caret, so it is put back at the end.
            tbSizeValue.Select(tbSizeValue.Text.Length, 0)
        Next
    End Sub

    Private Sub ImportParams_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim i As Integer
        Dim j As Integer
        Dim iFilesQuota As Integer

        cbSizeMode.Text = cbSizeMode.Items(0).ToString
        cbSizePrefix.Text = cbSizePrefix.Items(0).ToString
        tbExt.Text = ""
        tbSizeValue.Text = ""
        rbAllExt.Checked = True

        'desable mainform
        MainForm.Enabled = False

        'populate grp lv
        lvSelectedGroups.Items.Clear()
        ' Item text is the index j and subitem 1 the group name, the layout OK reads.
        For j = 0 To PlstByGroups.Count - 1
            lvSelectedGroups.Items.Add(CStr(j))
            lvSelectedGroups.Items(j).SubItems.Add(PlstByGroups(j))
        Next

        'populate file lb
        lbFiles.Items.Clear()
        ' With 2500 files the box shows 1000 of them plus two note lines, while the label still
        ' reports 2500.
        iFilesQuota = If(ImportParamsFilesList.Count > 1000, 1000, ImportParamsFilesList.Count)
        For i = 0 To iFilesQuota - 1
            lbFiles.Items.Add(ImportParamsFilesList(i))
        Next

        'ellipsisize if too many files found
        If ImportParamsFilesList.Count > 1000 Then
            lbFiles.Items.Add(".....")
            lbFiles.Items.Add("(Found too many files to list it here.)")
        End If

        lblFilesQuota.Text = "Importing " & ImportParamsFilesList.Count & " files"


        ' Started here, once the list has a handle, and stopped again in FormClosed.
        VistaStylesUpdater.Enabled = True
        Text = "Files Importing Options - " & sProgNameShort
    End Sub

    Private Sub lvSelectedGroups_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSelectedGroups.ItemActivate

        Dim j As Integer

        For j = 0 To lvSelectedGroups.Items.Count - 1
            ' Activation checks the selected items; if several are selected, each check through
            ' ItemCheck clears the earlier ones, so only the last selected in list order stays
            ' checked.
            lvSelectedGroups.Items(j).Checked = lvSelectedGroups.Items(j).Selected
        Next
    End Sub

#End Region

End Class
