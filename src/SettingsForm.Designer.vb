<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cbStartWithWindows = New System.Windows.Forms.CheckBox
        Me.cbStartMinimized = New System.Windows.Forms.CheckBox
        Me.cbShowWelcomeBox = New System.Windows.Forms.CheckBox
        Me.cbShowTray = New System.Windows.Forms.CheckBox
        Me.cbHideFromTaskbar = New System.Windows.Forms.CheckBox
        Me.cbShowPopUps = New System.Windows.Forms.CheckBox
        Me.cbShowIcons = New System.Windows.Forms.CheckBox
        Me.nudIconsSize = New System.Windows.Forms.NumericUpDown
        Me.lblOpacity = New System.Windows.Forms.Label
        Me.cbOpacityForm = New System.Windows.Forms.ComboBox
        Me.nudOpacity = New System.Windows.Forms.NumericUpDown
        Me.lblBackgroundImage = New System.Windows.Forms.Label
        Me.tbBackgroundImage = New System.Windows.Forms.TextBox
        Me.btnBrowseBackground = New System.Windows.Forms.Button
        Me.lblFont = New System.Windows.Forms.Label
        Me.cbFontName = New System.Windows.Forms.ComboBox
        Me.nudFontSize = New System.Windows.Forms.NumericUpDown
        Me.btnFontColor = New System.Windows.Forms.Button
        Me.lblPathToWinamp = New System.Windows.Forms.Label
        Me.tbPathToWinamp = New System.Windows.Forms.TextBox
        Me.btnBrowseWinamp = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ofdBackgroundImage = New System.Windows.Forms.OpenFileDialog
        Me.cdFontColor = New System.Windows.Forms.ColorDialog
        CType(Me.nudIconsSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbStartWithWindows
        '
        Me.cbStartWithWindows.AutoSize = True
        Me.cbStartWithWindows.Location = New System.Drawing.Point(12, 12)
        Me.cbStartWithWindows.Text = "Start with Windows"
        Me.cbStartWithWindows.Name = "cbStartWithWindows"
        Me.cbStartWithWindows.TabIndex = 0
        '
        'cbStartMinimized
        '
        Me.cbStartMinimized.AutoSize = True
        Me.cbStartMinimized.Location = New System.Drawing.Point(12, 35)
        Me.cbStartMinimized.Text = "Start minimized"
        Me.cbStartMinimized.Name = "cbStartMinimized"
        Me.cbStartMinimized.TabIndex = 1
        '
        'cbShowWelcomeBox
        '
        Me.cbShowWelcomeBox.AutoSize = True
        Me.cbShowWelcomeBox.Location = New System.Drawing.Point(12, 58)
        Me.cbShowWelcomeBox.Text = "Show the welcome box at start"
        Me.cbShowWelcomeBox.Name = "cbShowWelcomeBox"
        Me.cbShowWelcomeBox.TabIndex = 2
        '
        'cbShowTray
        '
        Me.cbShowTray.AutoSize = True
        Me.cbShowTray.Location = New System.Drawing.Point(12, 81)
        Me.cbShowTray.Text = "Always show the tray icon"
        Me.cbShowTray.Name = "cbShowTray"
        Me.cbShowTray.TabIndex = 3
        '
        'cbHideFromTaskbar
        '
        Me.cbHideFromTaskbar.AutoSize = True
        Me.cbHideFromTaskbar.Location = New System.Drawing.Point(12, 104)
        Me.cbHideFromTaskbar.Text = "Hide from the taskbar when minimized"
        Me.cbHideFromTaskbar.Name = "cbHideFromTaskbar"
        Me.cbHideFromTaskbar.TabIndex = 4
        '
        'cbShowPopUps
        '
        Me.cbShowPopUps.AutoSize = True
        Me.cbShowPopUps.Location = New System.Drawing.Point(12, 127)
        Me.cbShowPopUps.Text = "Show pop-ups over the tray icon"
        Me.cbShowPopUps.Name = "cbShowPopUps"
        Me.cbShowPopUps.TabIndex = 5
        '
        'cbShowIcons
        '
        Me.cbShowIcons.AutoSize = True
        Me.cbShowIcons.Location = New System.Drawing.Point(12, 150)
        Me.cbShowIcons.Text = "Show file icons, size:"
        Me.cbShowIcons.Name = "cbShowIcons"
        Me.cbShowIcons.TabIndex = 6
        '
        'nudIconsSize
        '
        Me.nudIconsSize.Location = New System.Drawing.Point(170, 149)
        Me.nudIconsSize.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nudIconsSize.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.nudIconsSize.Size = New System.Drawing.Size(50, 20)
        Me.nudIconsSize.Value = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nudIconsSize.Name = "nudIconsSize"
        Me.nudIconsSize.TabIndex = 7
        '
        'lblOpacity
        '
        Me.lblOpacity.AutoSize = True
        Me.lblOpacity.Location = New System.Drawing.Point(12, 184)
        Me.lblOpacity.Text = "Opacity (%) of:"
        Me.lblOpacity.Name = "lblOpacity"
        Me.lblOpacity.TabIndex = 8
        '
        'cbOpacityForm
        '
        Me.cbOpacityForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOpacityForm.Location = New System.Drawing.Point(110, 181)
        Me.cbOpacityForm.Size = New System.Drawing.Size(150, 21)
        Me.cbOpacityForm.Name = "cbOpacityForm"
        Me.cbOpacityForm.TabIndex = 9
        '
        'nudOpacity
        '
        Me.nudOpacity.Location = New System.Drawing.Point(270, 181)
        Me.nudOpacity.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudOpacity.Size = New System.Drawing.Size(50, 20)
        Me.nudOpacity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudOpacity.Name = "nudOpacity"
        Me.nudOpacity.TabIndex = 10
        '
        'lblBackgroundImage
        '
        Me.lblBackgroundImage.AutoSize = True
        Me.lblBackgroundImage.Location = New System.Drawing.Point(12, 214)
        Me.lblBackgroundImage.Text = "Background image:"
        Me.lblBackgroundImage.Name = "lblBackgroundImage"
        Me.lblBackgroundImage.TabIndex = 11
        '
        'tbBackgroundImage
        '
        Me.tbBackgroundImage.Location = New System.Drawing.Point(110, 211)
        Me.tbBackgroundImage.Size = New System.Drawing.Size(210, 20)
        Me.tbBackgroundImage.Name = "tbBackgroundImage"
        Me.tbBackgroundImage.TabIndex = 12
        '
        'btnBrowseBackground
        '
        Me.btnBrowseBackground.Location = New System.Drawing.Point(330, 210)
        Me.btnBrowseBackground.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseBackground.Text = "Browse..."
        Me.btnBrowseBackground.Name = "btnBrowseBackground"
        Me.btnBrowseBackground.TabIndex = 13
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.Location = New System.Drawing.Point(12, 244)
        Me.lblFont.Text = "Font:"
        Me.lblFont.Name = "lblFont"
        Me.lblFont.TabIndex = 14
        '
        'cbFontName
        '
        Me.cbFontName.Location = New System.Drawing.Point(110, 241)
        Me.cbFontName.Size = New System.Drawing.Size(150, 21)
        Me.cbFontName.Name = "cbFontName"
        Me.cbFontName.TabIndex = 15
        '
        'nudFontSize
        '
        Me.nudFontSize.Location = New System.Drawing.Point(270, 241)
        Me.nudFontSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudFontSize.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.nudFontSize.Size = New System.Drawing.Size(50, 20)
        Me.nudFontSize.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudFontSize.Name = "nudFontSize"
        Me.nudFontSize.TabIndex = 16
        '
        'btnFontColor
        '
        Me.btnFontColor.Location = New System.Drawing.Point(330, 240)
        Me.btnFontColor.Size = New System.Drawing.Size(75, 23)
        Me.btnFontColor.Text = "Colour..."
        Me.btnFontColor.UseVisualStyleBackColor = False
        Me.btnFontColor.Name = "btnFontColor"
        Me.btnFontColor.TabIndex = 17
        '
        'lblPathToWinamp
        '
        Me.lblPathToWinamp.AutoSize = True
        Me.lblPathToWinamp.Location = New System.Drawing.Point(12, 274)
        Me.lblPathToWinamp.Text = "Path to Winamp:"
        Me.lblPathToWinamp.Name = "lblPathToWinamp"
        Me.lblPathToWinamp.TabIndex = 18
        '
        'tbPathToWinamp
        '
        Me.tbPathToWinamp.Location = New System.Drawing.Point(110, 271)
        Me.tbPathToWinamp.Size = New System.Drawing.Size(210, 20)
        Me.tbPathToWinamp.Name = "tbPathToWinamp"
        Me.tbPathToWinamp.TabIndex = 19
        '
        'btnBrowseWinamp
        '
        Me.btnBrowseWinamp.Location = New System.Drawing.Point(330, 270)
        Me.btnBrowseWinamp.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseWinamp.Text = "Browse..."
        Me.btnBrowseWinamp.Name = "btnBrowseWinamp"
        Me.btnBrowseWinamp.TabIndex = 20
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(249, 311)
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 21
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(330, 311)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 22
        '
        'ofdBackgroundImage
        '
        Me.ofdBackgroundImage.Filter = "Images|*.bmp;*.jpg;*.jpeg;*.png;*.gif|All files|*.*"
        '
        'cdFontColor
        '
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 346)
        Me.Controls.Add(Me.cbStartWithWindows)
        Me.Controls.Add(Me.cbStartMinimized)
        Me.Controls.Add(Me.cbShowWelcomeBox)
        Me.Controls.Add(Me.cbShowTray)
        Me.Controls.Add(Me.cbHideFromTaskbar)
        Me.Controls.Add(Me.cbShowPopUps)
        Me.Controls.Add(Me.cbShowIcons)
        Me.Controls.Add(Me.nudIconsSize)
        Me.Controls.Add(Me.lblOpacity)
        Me.Controls.Add(Me.cbOpacityForm)
        Me.Controls.Add(Me.nudOpacity)
        Me.Controls.Add(Me.lblBackgroundImage)
        Me.Controls.Add(Me.tbBackgroundImage)
        Me.Controls.Add(Me.btnBrowseBackground)
        Me.Controls.Add(Me.lblFont)
        Me.Controls.Add(Me.cbFontName)
        Me.Controls.Add(Me.nudFontSize)
        Me.Controls.Add(Me.btnFontColor)
        Me.Controls.Add(Me.lblPathToWinamp)
        Me.Controls.Add(Me.tbPathToWinamp)
        Me.Controls.Add(Me.btnBrowseWinamp)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.nudIconsSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbStartWithWindows As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowWelcomeBox As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowTray As System.Windows.Forms.CheckBox
    Friend WithEvents cbHideFromTaskbar As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowPopUps As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowIcons As System.Windows.Forms.CheckBox
    Friend WithEvents nudIconsSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOpacity As System.Windows.Forms.Label
    Friend WithEvents cbOpacityForm As System.Windows.Forms.ComboBox
    Friend WithEvents nudOpacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBackgroundImage As System.Windows.Forms.Label
    Friend WithEvents tbBackgroundImage As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseBackground As System.Windows.Forms.Button
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents cbFontName As System.Windows.Forms.ComboBox
    Friend WithEvents nudFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnFontColor As System.Windows.Forms.Button
    Friend WithEvents lblPathToWinamp As System.Windows.Forms.Label
    Friend WithEvents tbPathToWinamp As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseWinamp As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ofdBackgroundImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cdFontColor As System.Windows.Forms.ColorDialog
End Class
