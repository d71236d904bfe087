<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportParams
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.lvSelectedGroups = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.lblFilesQuota = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.VistaStylesUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.lbFiles = New System.Windows.Forms.ListBox
        Me.lblExt = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.rbAllExt = New System.Windows.Forms.RadioButton
        Me.rbOnlySelectedExt = New System.Windows.Forms.RadioButton
        Me.cbSizeMode = New System.Windows.Forms.ComboBox
        Me.cbSizePrefix = New System.Windows.Forms.ComboBox
        Me.tbSizeValue = New System.Windows.Forms.TextBox
        Me.lblInfoFiles = New System.Windows.Forms.Label
        Me.tbExt = New System.Windows.Forms.TextBox
        Me.lblExtHelp = New System.Windows.Forms.Label
        Me.rbOnlyAudio = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.Lime
        Me.btnOK.Location = New System.Drawing.Point(455, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(158, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'lvSelectedGroups
        '
        Me.lvSelectedGroups.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvSelectedGroups.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.lvSelectedGroups.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lvSelectedGroups.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSelectedGroups.CheckBoxes = True
        Me.lvSelectedGroups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvSelectedGroups.Dock = System.Windows.Forms.DockStyle.Left
        Me.lvSelectedGroups.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvSelectedGroups.ForeColor = System.Drawing.Color.White
        Me.lvSelectedGroups.FullRowSelect = True
        Me.lvSelectedGroups.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvSelectedGroups.HideSelection = False
        Me.lvSelectedGroups.Location = New System.Drawing.Point(0, 0)
        Me.lvSelectedGroups.MultiSelect = False
        Me.lvSelectedGroups.Name = "lvSelectedGroups"
        Me.lvSelectedGroups.ShowGroups = False
        Me.lvSelectedGroups.Size = New System.Drawing.Size(280, 475)
        Me.lvSelectedGroups.TabIndex = 6
        Me.lvSelectedGroups.UseCompatibleStateImageBehavior = False
        Me.lvSelectedGroups.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "#"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Group Name"
        Me.ColumnHeader2.Width = 220
        '
        'lblFilesQuota
        '
        Me.lblFilesQuota.ForeColor = System.Drawing.Color.Yellow
        Me.lblFilesQuota.Location = New System.Drawing.Point(455, 358)
        Me.lblFilesQuota.Name = "lblFilesQuota"
        Me.lblFilesQuota.Size = New System.Drawing.Size(158, 50)
        Me.lblFilesQuota.TabIndex = 7
        Me.lblFilesQuota.Text = "Importing 0 files"
        Me.lblFilesQuota.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.Red
        Me.btnCancel.Location = New System.Drawing.Point(455, 411)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(158, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'VistaStylesUpdater
        '
        Me.VistaStylesUpdater.Interval = 10
        '
        'lbFiles
        '
        Me.lbFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lbFiles.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbFiles.FormattingEnabled = True
        Me.lbFiles.Location = New System.Drawing.Point(304, 28)
        Me.lbFiles.Name = "lbFiles"
        Me.lbFiles.ScrollAlwaysVisible = True
        Me.lbFiles.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lbFiles.Size = New System.Drawing.Size(309, 238)
        Me.lbFiles.TabIndex = 9
        '
        'lblExt
        '
        Me.lblExt.AutoSize = True
        Me.lblExt.BackColor = System.Drawing.Color.Transparent
        Me.lblExt.Location = New System.Drawing.Point(301, 278)
        Me.lblExt.Name = "lblExt"
        Me.lblExt.Size = New System.Drawing.Size(62, 13)
        Me.lblExt.TabIndex = 10
        Me.lblExt.Text = "Extension"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.BackColor = System.Drawing.Color.Transparent
        Me.lblSize.Location = New System.Drawing.Point(452, 278)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(31, 13)
        Me.lblSize.TabIndex = 11
        Me.lblSize.Text = "Size"
        '
        'rbAllExt
        '
        Me.rbAllExt.AutoSize = True
        Me.rbAllExt.BackColor = System.Drawing.Color.Transparent
        Me.rbAllExt.Checked = True
        Me.rbAllExt.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbAllExt.Location = New System.Drawing.Point(304, 302)
        Me.rbAllExt.Name = "rbAllExt"
        Me.rbAllExt.Size = New System.Drawing.Size(104, 17)
        Me.rbAllExt.TabIndex = 12
        Me.rbAllExt.TabStop = True
        Me.rbAllExt.Text = "All Extensions"
        Me.rbAllExt.UseVisualStyleBackColor = False
        '
        'rbOnlySelectedExt
        '
        Me.rbOnlySelectedExt.AutoSize = True
        Me.rbOnlySelectedExt.BackColor = System.Drawing.Color.Transparent
        Me.rbOnlySelectedExt.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbOnlySelectedExt.Location = New System.Drawing.Point(304, 368)
        Me.rbOnlySelectedExt.Name = "rbOnlySelectedExt"
        Me.rbOnlySelectedExt.Size = New System.Drawing.Size(109, 17)
        Me.rbOnlySelectedExt.TabIndex = 13
        Me.rbOnlySelectedExt.Text = "Only Selected:"
        Me.rbOnlySelectedExt.UseVisualStyleBackColor = False
        '
        'cbSizeMode
        '
        Me.cbSizeMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSizeMode.FormattingEnabled = True
        Me.cbSizeMode.Items.AddRange(New Object() {"Any", "Less Than", "More Than"})
        Me.cbSizeMode.Location = New System.Drawing.Point(455, 302)
        Me.cbSizeMode.Name = "cbSizeMode"
        Me.cbSizeMode.Size = New System.Drawing.Size(158, 21)
        Me.cbSizeMode.TabIndex = 14
        '
        'cbSizePrefix
        '
        Me.cbSizePrefix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSizePrefix.Enabled = False
        Me.cbSizePrefix.FormattingEnabled = True
        Me.cbSizePrefix.Items.AddRange(New Object() {"KB", "MB", "GB"})
        Me.cbSizePrefix.Location = New System.Drawing.Point(558, 334)
        Me.cbSizePrefix.Name = "cbSizePrefix"
        Me.cbSizePrefix.Size = New System.Drawing.Size(55, 21)
        Me.cbSizePrefix.TabIndex = 15
        '
        'tbSizeValue
        '
        Me.tbSizeValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSizeValue.Enabled = False
        Me.tbSizeValue.Location = New System.Drawing.Point(455, 334)
        Me.tbSizeValue.Name = "tbSizeValue"
        Me.tbSizeValue.Size = New System.Drawing.Size(97, 21)
        Me.tbSizeValue.TabIndex = 16
        '
        'lblInfoFiles
        '
        Me.lblInfoFiles.AutoSize = True
        Me.lblInfoFiles.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoFiles.Location = New System.Drawing.Point(301, 9)
        Me.lblInfoFiles.Name = "lblInfoFiles"
        Me.lblInfoFiles.Size = New System.Drawing.Size(173, 13)
        Me.lblInfoFiles.TabIndex = 4
        Me.lblInfoFiles.Text = "DPC has found following files"
        '
        'tbExt
        '
        Me.tbExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbExt.Enabled = False
        Me.tbExt.Location = New System.Drawing.Point(304, 395)
        Me.tbExt.Name = "tbExt"
        Me.tbExt.Size = New System.Drawing.Size(130, 21)
        Me.tbExt.TabIndex = 17
        '
        'lblExtHelp
        '
        Me.lblExtHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblExtHelp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblExtHelp.Location = New System.Drawing.Point(286, 428)
        Me.lblExtHelp.Name = "lblExtHelp"
        Me.lblExtHelp.Size = New System.Drawing.Size(163, 55)
        Me.lblExtHelp.TabIndex = 18
        Me.lblExtHelp.Text = "For more than 1 extension, use separator "";""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e.g: mp3;wma;wav;avi"
        '
        'rbOnlyAudio
        '
        Me.rbOnlyAudio.AutoSize = True
        Me.rbOnlyAudio.BackColor = System.Drawing.Color.Transparent
        Me.rbOnlyAudio.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbOnlyAudio.Location = New System.Drawing.Point(304, 335)
        Me.rbOnlyAudio.Name = "rbOnlyAudio"
        Me.rbOnlyAudio.Size = New System.Drawing.Size(116, 17)
        Me.rbOnlyAudio.TabIndex = 19
        Me.rbOnlyAudio.TabStop = True
        Me.rbOnlyAudio.Text = "Only Audio Files"
        Me.rbOnlyAudio.UseVisualStyleBackColor = False
        '
        'ImportParams
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(625, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.rbOnlyAudio)
        Me.Controls.Add(Me.lblExtHelp)
        Me.Controls.Add(Me.tbExt)
        Me.Controls.Add(Me.tbSizeValue)
        Me.Controls.Add(Me.cbSizePrefix)
        Me.Controls.Add(Me.cbSizeMode)
        Me.Controls.Add(Me.rbOnlySelectedExt)
        Me.Controls.Add(Me.rbAllExt)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.lblExt)
        Me.Controls.Add(Me.lbFiles)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblFilesQuota)
        Me.Controls.Add(Me.lvSelectedGroups)
        Me.Controls.Add(Me.lblInfoFiles)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportParams"
        Me.Opacity = 0.9
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Files Importing Options - DPC"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lvSelectedGroups As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblFilesQuota As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents VistaStylesUpdater As Timer
    Friend WithEvents lbFiles As ListBox
    Friend WithEvents lblExt As Label
    Friend WithEvents lblSize As Label
    Friend WithEvents rbAllExt As RadioButton
    Friend WithEvents rbOnlySelectedExt As System.Windows.Forms.RadioButton
    Friend WithEvents cbSizeMode As System.Windows.Forms.ComboBox
    Friend WithEvents cbSizePrefix As System.Windows.Forms.ComboBox
    Friend WithEvents tbSizeValue As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoFiles As Label
    Friend WithEvents tbExt As System.Windows.Forms.TextBox
    Friend WithEvents lblExtHelp As System.Windows.Forms.Label
    Friend WithEvents rbOnlyAudio As System.Windows.Forms.RadioButton
End Class
