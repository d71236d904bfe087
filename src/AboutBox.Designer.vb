<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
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
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents rtbDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnOKButton As System.Windows.Forms.Button
    Friend WithEvents lblCopyright As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.lblProductName = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.rtbDescription = New System.Windows.Forms.TextBox
        Me.btnOKButton = New System.Windows.Forms.Button
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblLink = New System.Windows.Forms.LinkLabel
        Me.cbLicenseLang = New System.Windows.Forms.ComboBox
        Me.lblLicenseLang = New System.Windows.Forms.Label
        Me.pnlLink = New System.Windows.Forms.Panel
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLink.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.Location = New System.Drawing.Point(12, 12)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(113, 252)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'lblProductName
        '
        Me.lblProductName.AutoSize = True
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.Location = New System.Drawing.Point(137, 12)
        Me.lblProductName.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblProductName.MaximumSize = New System.Drawing.Size(0, 17)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(0, 13)
        Me.lblProductName.TabIndex = 0
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Location = New System.Drawing.Point(137, 33)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblVersion.MaximumSize = New System.Drawing.Size(0, 17)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(0, 13)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Location = New System.Drawing.Point(137, 54)
        Me.lblCopyright.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblCopyright.MaximumSize = New System.Drawing.Size(0, 17)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(0, 13)
        Me.lblCopyright.TabIndex = 0
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtbDescription
        '
        Me.rtbDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbDescription.Location = New System.Drawing.Point(137, 125)
        Me.rtbDescription.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.rtbDescription.Multiline = True
        Me.rtbDescription.Name = "rtbDescription"
        Me.rtbDescription.ReadOnly = True
        Me.rtbDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rtbDescription.Size = New System.Drawing.Size(344, 139)
        Me.rtbDescription.TabIndex = 0
        Me.rtbDescription.TabStop = False
        '
        'btnOKButton
        '
        Me.btnOKButton.BackColor = System.Drawing.Color.Transparent
        Me.btnOKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOKButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOKButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOKButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOKButton.Location = New System.Drawing.Point(386, 392)
        Me.btnOKButton.Name = "btnOKButton"
        Me.btnOKButton.Size = New System.Drawing.Size(95, 23)
        Me.btnOKButton.TabIndex = 0
        Me.btnOKButton.Text = "&OK"
        Me.btnOKButton.UseVisualStyleBackColor = False
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Location = New System.Drawing.Point(137, 75)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblCompanyName.MaximumSize = New System.Drawing.Size(0, 17)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(0, 13)
        Me.lblCompanyName.TabIndex = 0
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 274)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(472, 37)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "If you like this application, you can appreciate my work by donation. To make a d" & _
            "onation visit my webpage."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 311)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(472, 47)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Jeżeli spodobał Ci się mój program, możesz docenić wkład pracy włożony w jego roz" & _
            "wój finansowo wspierając projekt poprzez moją stronę internetową."
        '
        'lblLink
        '
        Me.lblLink.AutoSize = True
        Me.lblLink.BackColor = System.Drawing.Color.Transparent
        Me.lblLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLink.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLink.Location = New System.Drawing.Point(5, 5)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(265, 39)
        Me.lblLink.TabIndex = 2
        Me.lblLink.TabStop = True
        Me.lblLink.Text = "Visit DPC author's webpage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Odwiedź stron" & _
            "ę internetową autora DPC"
        '
        'cbLicenseLang
        '
        Me.cbLicenseLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLicenseLang.FormattingEnabled = True
        Me.cbLicenseLang.Items.AddRange(New Object() {"English", "Polski"})
        Me.cbLicenseLang.Location = New System.Drawing.Point(312, 98)
        Me.cbLicenseLang.Name = "cbLicenseLang"
        Me.cbLicenseLang.Size = New System.Drawing.Size(169, 21)
        Me.cbLicenseLang.TabIndex = 3
        '
        'lblLicenseLang
        '
        Me.lblLicenseLang.AutoSize = True
        Me.lblLicenseLang.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenseLang.ForeColor = System.Drawing.Color.LightGray
        Me.lblLicenseLang.Location = New System.Drawing.Point(134, 101)
        Me.lblLicenseLang.Name = "lblLicenseLang"
        Me.lblLicenseLang.Size = New System.Drawing.Size(172, 13)
        Me.lblLicenseLang.TabIndex = 4
        Me.lblLicenseLang.Text = "License Agreement language"
        '
        'pnlLink
        '
        Me.pnlLink.BackColor = System.Drawing.Color.Lavender
        Me.pnlLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLink.Controls.Add(Me.lblLink)
        Me.pnlLink.Location = New System.Drawing.Point(12, 361)
        Me.pnlLink.Name = "pnlLink"
        Me.pnlLink.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlLink.Size = New System.Drawing.Size(276, 56)
        Me.pnlLink.TabIndex = 5
        '
        'AboutBox
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnOKButton
        Me.ClientSize = New System.Drawing.Size(493, 427)
        Me.Controls.Add(Me.pnlLink)
        Me.Controls.Add(Me.lblLicenseLang)
        Me.Controls.Add(Me.cbLicenseLang)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.lblProductName)
        Me.Controls.Add(Me.btnOKButton)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.rtbDescription)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.Opacity = 0.9
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLink.ResumeLayout(False)
        Me.pnlLink.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLink As System.Windows.Forms.LinkLabel
    Friend WithEvents cbLicenseLang As System.Windows.Forms.ComboBox
    Friend WithEvents lblLicenseLang As System.Windows.Forms.Label
    Friend WithEvents pnlLink As System.Windows.Forms.Panel

End Class
