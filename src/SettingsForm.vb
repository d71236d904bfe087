''' <summary>
''' Settings move from the conf_ globals and PathToWinamp into the controls when the form appears,
''' and come back only in btnOK, which also applies them to MainForm's lists, tray menu and the
''' other forms before saving. The nine window opacities share one combo box and one numeric box.
''' The Opacities array holds each opacity while the user switches between windows, so an edit
''' survives until OK copies all nine back. Cancel just closes and leaves the globals as they were.
''' </summary>
Public Class SettingsForm

    ''' <summary>
    ''' The opacities being edited, in the order of cbOpacityForm's items.
    ''' </summary>
    Private Opacities As Integer()

    ''' <summary>
    ''' Each time the form is shown its controls take the current settings; only OK writes them back.
    ''' </summary>
    Private Sub SettingsForm_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Hiding the form also raises VisibleChanged, and leaving here stops a hide from reloading
        ' the controls.
        If Not Visible Then Exit Sub
        Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")
        cbStartWithWindows.Checked = conf_bStartWithWindows
        cbStartMinimized.Checked = conf_bStartMinimized
        cbShowWelcomeBox.Checked = conf_bShowWelcomeBox
        cbShowTray.Checked = conf_bShowTray
        cbHideFromTaskbar.Checked = conf_bHideFromTaskbar
        cbShowPopUps.Checked = conf_bShowPopUps
        cbShowIcons.Checked = conf_bShowIcons
        ' A NumericUpDown throws if given a value outside its Minimum to Maximum, so stored sizes
        ' must fit the box's range.
        nudIconsSize.Value = conf_iIconsSize
        ' btnOK reads these indexes back by position, so index 0 is the main window and index 8 is
        ' the about box.
        Opacities = {conf_iMainFormOpacity, conf_iSettingsOpacity, conf_iImportParamsOpacity, conf_iTagsEditorOpacity, conf_iGroupChoiceOpacity, _
                     conf_iInstalledAppsOpacity, conf_iPathsFormOpacity, conf_iTextInputOpacity, conf_iAboutBoxOpacity}
        ' The combos keep their items between showings, so they are filled only once and reopening
        ' adds no duplicates.
        If cbOpacityForm.Items.Count = 0 Then
            cbOpacityForm.Items.AddRange({"Main window", "Settings", "Import", "Tags editor", "Group choice", "Applications", "Paths", "Text input", "About box"})
            For Each Family As FontFamily In FontFamily.Families
                cbFontName.Items.Add(Family.Name)
            Next
        End If
        ' When the index changes, SelectedIndexChanged already loads Opacities(0). The next line
        ' covers an index that was already 0, where no event fires.
        cbOpacityForm.SelectedIndex = 0
        nudOpacity.Value = Opacities(0)
        tbBackgroundImage.Text = conf_sBackgroundImage
        ' Set as text, so a font name missing from the list still shows.
        cbFontName.Text = conf_sFontName
        nudFontSize.Value = conf_iFontSize
        ShowFontColor(Color.FromArgb(conf_iFontColor))
        tbPathToWinamp.Text = PathToWinamp
    End Sub

    Private Sub cbOpacityForm_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOpacityForm.SelectedIndexChanged
        nudOpacity.Value = Opacities(cbOpacityForm.SelectedIndex)
    End Sub

    Private Sub nudOpacity_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudOpacity.ValueChanged
        ' The guard skips index -1. For example, picking Paths (index 6) and typing 80 stores
        ' Opacities(6) = 80.
        If cbOpacityForm.SelectedIndex >= 0 Then Opacities(cbOpacityForm.SelectedIndex) = CInt(nudOpacity.Value)
    End Sub

    Private Sub btnBrowseBackground_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseBackground.Click
        If ofdBackgroundImage.ShowDialog() = DialogResult.OK Then tbBackgroundImage.Text = ofdBackgroundImage.FileName
    End Sub

    Private Sub btnFontColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFontColor.Click
        ' Until OK, the chosen colour lives only in the button's BackColor, so the dialog starts
        ' from it.
        cdFontColor.Color = btnFontColor.BackColor
        If cdFontColor.ShowDialog() = DialogResult.OK Then ShowFontColor(cdFontColor.Color)
    End Sub

    Private Sub ShowFontColor(ByVal FontColor As Color)
        btnFontColor.BackColor = FontColor
        ' GetBrightness runs from 0 to 1. Navy (0,0,128) gives about 0.25, so its label is white.
        btnFontColor.ForeColor = If(FontColor.GetBrightness < 0.5, Color.White, Color.Black)
    End Sub

    Private Sub btnBrowseWinamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseWinamp.Click
        If MainForm.ofdPathToWinamp.ShowDialog() = DialogResult.OK Then tbPathToWinamp.Text = MainForm.ofdPathToWinamp.FileName
    End Sub

    ''' <summary>
    ''' Applies the settings to the program and saves them to main.cfg. A new icon size or font colour
    ''' lists the files again, so that every row takes it.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' This must be computed before the conf_ values are overwritten, because it compares the
        ' controls against the old settings. Changing the icon size from 16 to 24 makes it True.
        Dim RelistFiles As Boolean = cbShowIcons.Checked <> conf_bShowIcons Or nudIconsSize.Value <> conf_iIconsSize Or btnFontColor.BackColor.ToArgb <> conf_iFontColor
        conf_bStartWithWindows = cbStartWithWindows.Checked
        conf_bStartMinimized = cbStartMinimized.Checked
        conf_bShowWelcomeBox = cbShowWelcomeBox.Checked
        conf_bShowTray = cbShowTray.Checked
        conf_bHideFromTaskbar = cbHideFromTaskbar.Checked
        conf_bShowPopUps = cbShowPopUps.Checked
        conf_bShowIcons = cbShowIcons.Checked
        conf_iIconsSize = CInt(nudIconsSize.Value)
        conf_iMainFormOpacity = Opacities(0) : conf_iSettingsOpacity = Opacities(1) : conf_iImportParamsOpacity = Opacities(2)
        conf_iTagsEditorOpacity = Opacities(3) : conf_iGroupChoiceOpacity = Opacities(4) : conf_iInstalledAppsOpacity = Opacities(5)
        conf_iPathsFormOpacity = Opacities(6) : conf_iTextInputOpacity = Opacities(7) : conf_iAboutBoxOpacity = Opacities(8)
        conf_sBackgroundImage = tbBackgroundImage.Text
        conf_sFontName = cbFontName.Text
        conf_iFontSize = CInt(nudFontSize.Value)
        ' ToArgb keeps alpha too, so Color.FromArgb returns the same colour on the next showing.
        conf_iFontColor = btnFontColor.BackColor.ToArgb
        PathToWinamp = tbPathToWinamp.Text

        UpdateRegistry()
        UpdateFormsOpacityWithConfVars()
        For Each lv As ListView In {MainForm.Files, MainForm.lvGroups, MainForm.lvPlstRestrictions, MainForm.lvAlbums}
            UpdateBackgroundImage(lv)
            UpdateFont(lv)
        Next
        MainForm.tsmiAlwaysShowTrayIcon.Checked = conf_bShowTray
        MainForm.tsmiHideFromTaskbar.Checked = conf_bHideFromTaskbar
        If RelistFiles Then
            ' The new size is set before UpdateColorsControls and UpdateFilesContent run, so the
            ' rebuilt rows use it.
            MainForm.FilesImageList.ImageSize = New Size(conf_iIconsSize, conf_iIconsSize)
            MainForm.UpdateColorsControls()
            UpdateFilesContent()
        End If
        SaveConfig()
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

End Class
