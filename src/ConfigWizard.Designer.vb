<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigWizard
    Inherits System.Windows.Forms.Form

    'Form je povozit k uvolnní prostoru komponent.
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

    'Vyžaduje Windows Form Designer.
    Private components As System.ComponentModel.IContainer

    'POZNÁMKA: následující procedura je vyžadována Návrhářem Windows Form.
    'Její úpravy je možné provádt v Návrháři Windows Form.  
    'Neupravujte editor kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlTopPanel = New System.Windows.Forms.Panel()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbStartWithWindows = New System.Windows.Forms.CheckBox()
        Me.cbShowWelcomeBox = New System.Windows.Forms.CheckBox()
        Me.cbStartMinimized = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblBackImageWarning = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbOpacityEnabled = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rbBackImageNo = New System.Windows.Forms.RadioButton()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbBackImageYes = New System.Windows.Forms.RadioButton()
        Me.btnNext2 = New System.Windows.Forms.Button()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.ofdBackImage = New System.Windows.Forms.OpenFileDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rbKeepInTaskbar = New System.Windows.Forms.RadioButton()
        Me.rbHideToTray = New System.Windows.Forms.RadioButton()
        Me.rbTrayVisibleOnlyWhenMinimized = New System.Windows.Forms.RadioButton()
        Me.rbTrayAlwaysVisible = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnBack3 = New System.Windows.Forms.Button()
        Me.btnNext3 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnAlreadyKnow = New System.Windows.Forms.Button()
        Me.btnFirstTime = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnBack4 = New System.Windows.Forms.Button()
        Me.pnlTopPanel.SuspendLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopPanel
        '
        Me.pnlTopPanel.BackColor = System.Drawing.Color.White
        Me.pnlTopPanel.Controls.Add(Me.pbIcon)
        Me.pnlTopPanel.Controls.Add(Me.lblHeader)
        Me.pnlTopPanel.Controls.Add(Me.lblTitle)
        Me.pnlTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopPanel.Name = "pnlTopPanel"
        Me.pnlTopPanel.Size = New System.Drawing.Size(615, 73)
        Me.pnlTopPanel.TabIndex = 0
        '
        'pbIcon
        '
        Me.pbIcon.Location = New System.Drawing.Point(555, 12)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(48, 48)
        Me.pbIcon.TabIndex = 2
        Me.pbIcon.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(13, 41)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(483, 16)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "This is a configuration wizard. It helps you to configure the application."
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(154, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Welcome to DPC"
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(528, 294)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "Next >"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(447, 294)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 2
        Me.btnBack.Text = "< Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(12, 294)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(24, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Would you like to:"
        '
        'cbStartWithWindows
        '
        Me.cbStartWithWindows.AutoSize = True
        Me.cbStartWithWindows.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbStartWithWindows.Location = New System.Drawing.Point(27, 51)
        Me.cbStartWithWindows.Name = "cbStartWithWindows"
        Me.cbStartWithWindows.Size = New System.Drawing.Size(170, 18)
        Me.cbStartWithWindows.TabIndex = 5
        Me.cbStartWithWindows.Text = "Start DPC with Windows"
        Me.cbStartWithWindows.UseVisualStyleBackColor = True
        '
        'cbShowWelcomeBox
        '
        Me.cbShowWelcomeBox.AutoSize = True
        Me.cbShowWelcomeBox.Checked = True
        Me.cbShowWelcomeBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowWelcomeBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowWelcomeBox.Location = New System.Drawing.Point(27, 91)
        Me.cbShowWelcomeBox.Name = "cbShowWelcomeBox"
        Me.cbShowWelcomeBox.Size = New System.Drawing.Size(204, 18)
        Me.cbShowWelcomeBox.TabIndex = 6
        Me.cbShowWelcomeBox.Text = "Show welcome box on startup"
        Me.cbShowWelcomeBox.UseVisualStyleBackColor = True
        '
        'cbStartMinimized
        '
        Me.cbStartMinimized.AutoSize = True
        Me.cbStartMinimized.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbStartMinimized.Location = New System.Drawing.Point(27, 131)
        Me.cbStartMinimized.Name = "cbStartMinimized"
        Me.cbStartMinimized.Size = New System.Drawing.Size(151, 18)
        Me.cbStartMinimized.TabIndex = 7
        Me.cbStartMinimized.Text = "Start DPC minimized"
        Me.cbStartMinimized.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbStartWithWindows)
        Me.Panel1.Controls.Add(Me.cbShowWelcomeBox)
        Me.Panel1.Controls.Add(Me.cbStartMinimized)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Location = New System.Drawing.Point(0, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(615, 329)
        Me.Panel1.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblBackImageWarning)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cbOpacityEnabled)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.rbBackImageNo)
        Me.Panel2.Controls.Add(Me.btnBrowse)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.rbBackImageYes)
        Me.Panel2.Controls.Add(Me.btnNext2)
        Me.Panel2.Controls.Add(Me.btnBack2)
        Me.Panel2.Location = New System.Drawing.Point(0, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(615, 329)
        Me.Panel2.TabIndex = 10
        '
        'lblBackImageWarning
        '
        Me.lblBackImageWarning.ForeColor = System.Drawing.Color.Red
        Me.lblBackImageWarning.Location = New System.Drawing.Point(317, 53)
        Me.lblBackImageWarning.Name = "lblBackImageWarning"
        Me.lblBackImageWarning.Size = New System.Drawing.Size(286, 55)
        Me.lblBackImageWarning.TabIndex = 12
        Me.lblBackImageWarning.Text = "Warning: On Windows XP there can be a problem with background image - it won't be" & _
            " static, but will scroll with items."
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(269, 70)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Note:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If your background im" & _
            "age is dark, you can set font color to more bright in Edit->Settings."
        '
        'cbOpacityEnabled
        '
        Me.cbOpacityEnabled.AutoSize = True
        Me.cbOpacityEnabled.Checked = True
        Me.cbOpacityEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOpacityEnabled.Location = New System.Drawing.Point(27, 168)
        Me.cbOpacityEnabled.Name = "cbOpacityEnabled"
        Me.cbOpacityEnabled.Size = New System.Drawing.Size(230, 17)
        Me.cbOpacityEnabled.TabIndex = 10
        Me.cbOpacityEnabled.Text = "Enable opacity in all DPC's windows"
        Me.cbOpacityEnabled.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Appearance effects:"
        '
        'rbBackImageNo
        '
        Me.rbBackImageNo.AutoSize = True
        Me.rbBackImageNo.Location = New System.Drawing.Point(27, 91)
        Me.rbBackImageNo.Name = "rbBackImageNo"
        Me.rbBackImageNo.Size = New System.Drawing.Size(125, 17)
        Me.rbBackImageNo.TabIndex = 8
        Me.rbBackImageNo.TabStop = True
        Me.rbBackImageNo.Text = "No, leave it blank"
        Me.rbBackImageNo.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Location = New System.Drawing.Point(206, 48)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(87, 23)
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(24, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(323, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Would you like to set a background image to your list ?"
        '
        'rbBackImageYes
        '
        Me.rbBackImageYes.AutoSize = True
        Me.rbBackImageYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBackImageYes.Location = New System.Drawing.Point(27, 51)
        Me.rbBackImageYes.Name = "rbBackImageYes"
        Me.rbBackImageYes.Size = New System.Drawing.Size(177, 18)
        Me.rbBackImageYes.TabIndex = 5
        Me.rbBackImageYes.TabStop = True
        Me.rbBackImageYes.Text = "Yes, import it from file ->"
        Me.rbBackImageYes.UseVisualStyleBackColor = True
        '
        'btnNext2
        '
        Me.btnNext2.Enabled = False
        Me.btnNext2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext2.Location = New System.Drawing.Point(528, 294)
        Me.btnNext2.Name = "btnNext2"
        Me.btnNext2.Size = New System.Drawing.Size(75, 23)
        Me.btnNext2.TabIndex = 4
        Me.btnNext2.Text = "Next >"
        Me.btnNext2.UseVisualStyleBackColor = True
        '
        'btnBack2
        '
        Me.btnBack2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack2.Location = New System.Drawing.Point(447, 294)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(75, 23)
        Me.btnBack2.TabIndex = 3
        Me.btnBack2.Text = "< Back"
        Me.btnBack2.UseVisualStyleBackColor = True
        '
        'ofdBackImage
        '
        Me.ofdBackImage.Filter = "Image Files|*.jpg;*.bmp;*.png;*.gif|All files|*.*"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.rbTrayVisibleOnlyWhenMinimized)
        Me.Panel3.Controls.Add(Me.rbTrayAlwaysVisible)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.btnBack3)
        Me.Panel3.Controls.Add(Me.btnNext3)
        Me.Panel3.Location = New System.Drawing.Point(0, 79)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(615, 329)
        Me.Panel3.TabIndex = 9
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rbKeepInTaskbar)
        Me.Panel5.Controls.Add(Me.rbHideToTray)
        Me.Panel5.Location = New System.Drawing.Point(20, 40)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(173, 85)
        Me.Panel5.TabIndex = 13
        '
        'rbKeepInTaskbar
        '
        Me.rbKeepInTaskbar.AutoSize = True
        Me.rbKeepInTaskbar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbKeepInTaskbar.Location = New System.Drawing.Point(7, 51)
        Me.rbKeepInTaskbar.Name = "rbKeepInTaskbar"
        Me.rbKeepInTaskbar.Size = New System.Drawing.Size(121, 18)
        Me.rbKeepInTaskbar.TabIndex = 11
        Me.rbKeepInTaskbar.Text = "Keep in taskbar"
        Me.rbKeepInTaskbar.UseVisualStyleBackColor = True
        '
        'rbHideToTray
        '
        Me.rbHideToTray.AutoSize = True
        Me.rbHideToTray.Checked = True
        Me.rbHideToTray.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHideToTray.Location = New System.Drawing.Point(7, 11)
        Me.rbHideToTray.Name = "rbHideToTray"
        Me.rbHideToTray.Size = New System.Drawing.Size(98, 18)
        Me.rbHideToTray.TabIndex = 10
        Me.rbHideToTray.TabStop = True
        Me.rbHideToTray.Text = "Hide to tray"
        Me.rbHideToTray.UseVisualStyleBackColor = True
        '
        'rbTrayVisibleOnlyWhenMinimized
        '
        Me.rbTrayVisibleOnlyWhenMinimized.AutoSize = True
        Me.rbTrayVisibleOnlyWhenMinimized.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbTrayVisibleOnlyWhenMinimized.Location = New System.Drawing.Point(27, 208)
        Me.rbTrayVisibleOnlyWhenMinimized.Name = "rbTrayVisibleOnlyWhenMinimized"
        Me.rbTrayVisibleOnlyWhenMinimized.Size = New System.Drawing.Size(234, 18)
        Me.rbTrayVisibleOnlyWhenMinimized.TabIndex = 12
        Me.rbTrayVisibleOnlyWhenMinimized.TabStop = True
        Me.rbTrayVisibleOnlyWhenMinimized.Text = "Visible only when DPC is minimized"
        Me.rbTrayVisibleOnlyWhenMinimized.UseVisualStyleBackColor = True
        '
        'rbTrayAlwaysVisible
        '
        Me.rbTrayAlwaysVisible.AutoSize = True
        Me.rbTrayAlwaysVisible.Checked = True
        Me.rbTrayAlwaysVisible.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbTrayAlwaysVisible.Location = New System.Drawing.Point(27, 168)
        Me.rbTrayAlwaysVisible.Name = "rbTrayAlwaysVisible"
        Me.rbTrayAlwaysVisible.Size = New System.Drawing.Size(111, 18)
        Me.rbTrayAlwaysVisible.TabIndex = 11
        Me.rbTrayAlwaysVisible.TabStop = True
        Me.rbTrayAlwaysVisible.Text = "Always visible"
        Me.rbTrayAlwaysVisible.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(24, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Tray icon:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(24, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "When minimized:"
        '
        'btnBack3
        '
        Me.btnBack3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack3.Location = New System.Drawing.Point(447, 294)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(75, 23)
        Me.btnBack3.TabIndex = 6
        Me.btnBack3.Text = "< Back"
        Me.btnBack3.UseVisualStyleBackColor = True
        '
        'btnNext3
        '
        Me.btnNext3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext3.Location = New System.Drawing.Point(528, 294)
        Me.btnNext3.Name = "btnNext3"
        Me.btnNext3.Size = New System.Drawing.Size(75, 23)
        Me.btnNext3.TabIndex = 5
        Me.btnNext3.Text = "Next >"
        Me.btnNext3.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.btnAlreadyKnow)
        Me.Panel4.Controls.Add(Me.btnFirstTime)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.btnBack4)
        Me.Panel4.Location = New System.Drawing.Point(0, 79)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(615, 329)
        Me.Panel4.TabIndex = 11
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(528, 294)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Next >"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnAlreadyKnow
        '
        Me.btnAlreadyKnow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAlreadyKnow.Location = New System.Drawing.Point(24, 99)
        Me.btnAlreadyKnow.Name = "btnAlreadyKnow"
        Me.btnAlreadyKnow.Size = New System.Drawing.Size(234, 32)
        Me.btnAlreadyKnow.TabIndex = 13
        Me.btnAlreadyKnow.Text = "No, I already know how DPC works."
        Me.btnAlreadyKnow.UseVisualStyleBackColor = True
        '
        'btnFirstTime
        '
        Me.btnFirstTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFirstTime.Location = New System.Drawing.Point(24, 51)
        Me.btnFirstTime.Name = "btnFirstTime"
        Me.btnFirstTime.Size = New System.Drawing.Size(234, 32)
        Me.btnFirstTime.TabIndex = 12
        Me.btnFirstTime.Text = "Yes, I use DPC for first time!"
        Me.btnFirstTime.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(24, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(275, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Would you like to start the DPC quick tutorial ?"
        '
        'btnBack4
        '
        Me.btnBack4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack4.Location = New System.Drawing.Point(447, 294)
        Me.btnBack4.Name = "btnBack4"
        Me.btnBack4.Size = New System.Drawing.Size(75, 23)
        Me.btnBack4.TabIndex = 7
        Me.btnBack4.Text = "< Back"
        Me.btnBack4.UseVisualStyleBackColor = True
        '
        'ConfigWizard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(615, 408)
        Me.Controls.Add(Me.pnlTopPanel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ConfigWizard"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DPC Configuration Wizard"
        Me.TopMost = True
        Me.pnlTopPanel.ResumeLayout(False)
        Me.pnlTopPanel.PerformLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTopPanel As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbStartWithWindows As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowWelcomeBox As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnNext2 As System.Windows.Forms.Button
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents rbBackImageNo As System.Windows.Forms.RadioButton
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbBackImageYes As System.Windows.Forms.RadioButton
    Friend WithEvents ofdBackImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents btnNext3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbTrayVisibleOnlyWhenMinimized As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrayAlwaysVisible As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbOpacityEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents rbKeepInTaskbar As System.Windows.Forms.RadioButton
    Friend WithEvents rbHideToTray As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnAlreadyKnow As System.Windows.Forms.Button
    Friend WithEvents btnFirstTime As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblBackImageWarning As System.Windows.Forms.Label

End Class
