' Runs a multi-page setup wizard whose pages are stacked panels, shown one at a time by bringing
' the current one to the front. The radio buttons and checkboxes are either seeded from the
' current global configuration variables when the wizard is reopened later, or left at their
' designer defaults on first startup. The two final buttons set the tutorial flag and call Finish,
' which copies the choices into the configuration globals, saves them and applies them to the main
' form. ButtonFinishClicked is shared with the closing handler so that a completed wizard closes
' without the cancel prompt.
Option Strict On
Public Class ConfigWizard

    Dim BackImagePath As String = ""
    Dim ButtonFinishClicked As Boolean = False

    Private Sub ConfigCreator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Panel1.BringToFront()
        Me.Text = sProgNameShort & " Configuration Wizard"
        Me.Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")
        lblTitle.Text = "Welcome to " & sProgNameShort

        ' The icon file is loaded as an Image, scaled to the picture box size, and then disposed,
        ' so only the thumbnail copy stays in use and the file is released.
        Dim myBmp As Image = Image.FromFile(Application.StartupPath & "/Graphics/icon0.ico")

        pbIcon.Image = myBmp.GetThumbnailImage(pbIcon.Width, pbIcon.Height, Nothing, Nothing)
        myBmp.Dispose()

    End Sub

    Private Sub ConfigWizard_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The cancel prompt is skipped during a Windows shutdown and after Finish has run, because
        ' Finish closes the form itself.
        If e.CloseReason = CloseReason.WindowsShutDown Or ButtonFinishClicked Then Exit Sub
        ' The prompt only guards the first-startup run; when the wizard is reopened later, closing
        ' it just discards the edits.
        If Not ConfigWizardShownOnStartup Then Exit Sub
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to quit the configuration wizard? All preferences will be set to defalt.", "Cancel the configuration wizard ?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If result = DialogResult.No Then
            e.Cancel = True
        Else
            ' Answering Yes lets the close go ahead and reports Cancel to whoever showed the form
            ' as a dialog.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Panel2.BringToFront()
        ' The single Cancel button is moved onto whichever panel is in front, so it stays visible
        ' on every page.
        btnCancel.Parent = Panel2
    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        Panel1.BringToFront()
        btnCancel.Parent = Panel1
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        If ofdBackImage.ShowDialog() = DialogResult.OK Then
            BackImagePath = ofdBackImage.FileName
        End If

    End Sub

    Private Sub rbYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBackImageYes.CheckedChanged
        ' The second page's Next button is enabled once either back-image radio button changes
        ' state, so the user has to make a choice first.
        btnNext2.Enabled = True
        btnBrowse.Enabled = rbBackImageYes.Checked
    End Sub

    Private Sub rbNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBackImageNo.CheckedChanged
        btnNext2.Enabled = True
    End Sub

    Private Sub btnNext2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext2.Click
        Panel3.BringToFront()
        btnCancel.Parent = Panel3
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        Panel2.BringToFront()
        btnCancel.Parent = Panel2

    End Sub

    Private Sub btnNext3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext3.Click
        Panel4.BringToFront()
        btnCancel.Parent = Panel4
    End Sub

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        Panel3.BringToFront()
        btnCancel.Parent = Panel3
    End Sub


    Private Sub cbOpacityEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOpacityEnabled.CheckedChanged
        ' The form previews the same setting that Finish stores: 0.9 here matches the stored value
        ' of 90 percent.
        Me.Opacity = If(cbOpacityEnabled.Checked, 0.9, 1)
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ConfigWizard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' On first startup the controls keep their designer defaults; otherwise they mirror the
        ' saved configuration.
        If Not ConfigWizardShownOnStartup Then
            cbStartWithWindows.Checked = conf_bStartWithWindows
            cbShowWelcomeBox.Checked = conf_bShowWelcomeBox
            cbStartMinimized.Checked = conf_bStartMinimized
            ' Setting these radio buttons raises their CheckedChanged handlers, which also enables
            ' Next and the Browse button.
            rbBackImageYes.Checked = Not conf_sBackgroundImage = ""
            rbBackImageNo.Checked = Not rbBackImageYes.Checked
            If rbBackImageYes.Checked Then
                ofdBackImage.FileName = conf_sBackgroundImage
            Else
                ofdBackImage.FileName = ""
            End If
            rbHideToTray.Checked = conf_bHideFromTaskbar
            rbKeepInTaskbar.Checked = Not rbHideToTray.Checked
            rbTrayAlwaysVisible.Checked = conf_bShowTray
            rbTrayVisibleOnlyWhenMinimized.Checked = Not rbTrayAlwaysVisible.Checked
        End If

        ' The flag is reset each time the form is shown, so a reused instance asks for
        ' confirmation again.
        ButtonFinishClicked = False

    End Sub


    Private Sub Finish()

        conf_bHideFromTaskbar = rbHideToTray.Checked
        conf_bShowTray = rbTrayAlwaysVisible.Checked
        conf_bShowWelcomeBox = cbShowWelcomeBox.Checked
        conf_bStartMinimized = cbStartMinimized.Checked
        conf_bStartWithWindows = cbStartWithWindows.Checked
        ' If Yes is selected but no file was picked, the file name is empty and no background
        ' image is stored.
        conf_sBackgroundImage = If(rbBackImageYes.Checked And ofdBackImage.FileName <> "", ofdBackImage.FileName, "")
        ' Lock, paths and last-playlist settings are reset on every finish, not just the first
        ' one.
        conf_bLockPosition = False
        conf_bLockSize = False
        conf_bShowPaths = False
        conf_sLastOpenedPlst = ""

        If cbOpacityEnabled.Checked Then

            conf_iAboutBoxOpacity = 90
            conf_iGroupChoiceOpacity = 90
            conf_iImportParamsOpacity = 90
            conf_iInstalledAppsOpacity = 90
            conf_iMainFormOpacity = 90
            conf_iPathsFormOpacity = 90
            conf_iSettingsOpacity = 90
            conf_iTagsEditorOpacity = 90
            conf_iTextInputOpacity = 90

        Else

            conf_iAboutBoxOpacity = 100
            conf_iGroupChoiceOpacity = 100
            conf_iImportParamsOpacity = 100
            conf_iInstalledAppsOpacity = 100
            conf_iMainFormOpacity = 100
            conf_iPathsFormOpacity = 100
            conf_iSettingsOpacity = 100
            conf_iTagsEditorOpacity = 100
            conf_iTextInputOpacity = 100

        End If

        SaveConfig()

        ' On first startup the taskbar visibility is left unchanged here.
        If Not ConfigWizardShownOnStartup Then
            ' Example: with hide-to-tray chosen and the main form minimized, it leaves the
            ' taskbar; with the main form restored, it stays in the taskbar.
            If conf_bHideFromTaskbar And MainForm.WindowState = FormWindowState.Minimized Then
                MainForm.ShowInTaskbar = False
            Else
                MainForm.ShowInTaskbar = True
            End If
        End If

        ' The tray icon is shown when always-visible is chosen, or whenever the main form is
        ' currently minimized.
        If conf_bShowTray Then
            MainForm.TrayIcon.Visible = True
        Else
            If MainForm.WindowState = FormWindowState.Minimized Then
                MainForm.TrayIcon.Visible = True
            Else
                MainForm.TrayIcon.Visible = False
            End If
        End If
        MainForm.tsmiAlwaysShowTrayIcon.Checked = conf_bShowTray
        MainForm.tsmiHideFromTaskbar.Checked = conf_bHideFromTaskbar

        ' Each saved setting is pushed to the registry, the forms' opacity and the background
        ' image of all three list views.
        UpdateRegistry()
        UpdateFormsOpacityWithConfVars()
        UpdateBackgroundImage(MainForm.Files)
        UpdateBackgroundImage(MainForm.lvGroups)
        UpdateBackgroundImage(MainForm.lvPlstRestrictions)

        ' Set before Hide and Close so the FormClosing handler exits without prompting.
        ButtonFinishClicked = True
        Me.Hide()

        ' On first startup the donate form is shown modally with its first-run labels, and then
        ' those labels are restored to their normal text.
        If ConfigWizardShownOnStartup Then
            DonateForm.lblFirstTime.Visible = True
            DonateForm.lblTitle.Text = "Welcome to " & sProgNameLong
            DonateForm.TopMost = True
            DonateForm.ShowDialog()
            conf_bFirstRun = False
            DonateForm.TopMost = False
            DonateForm.lblTitle.Text = "Support DPC development"
            DonateForm.lblFirstTime.Visible = False
        End If

        If ShowTutorialOnStartup Then
            Tutorial.Show()
        End If

        ' Close comes after the modal donate dialog and the tutorial launch, so both are opened
        ' while this form still exists.
        Me.Close()

    End Sub

    Private Sub btnFirstTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstTime.Click
        ' The flag is read inside Finish, so it has to be set before the call.
        ShowTutorialOnStartup = True
        Call Finish()
    End Sub

    Private Sub btnAlreadyKnow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlreadyKnow.Click
        ShowTutorialOnStartup = False
        Call Finish()
    End Sub

End Class
