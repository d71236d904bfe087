<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TagsEditor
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tbTitle = New System.Windows.Forms.TextBox()
        Me.lblArtist = New System.Windows.Forms.Label()
        Me.tbArtist = New System.Windows.Forms.TextBox()
        Me.lblAlbum = New System.Windows.Forms.Label()
        Me.tbAlbum = New System.Windows.Forms.TextBox()
        Me.lblGenre = New System.Windows.Forms.Label()
        Me.tbGenre = New System.Windows.Forms.TextBox()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.tbYear = New System.Windows.Forms.TextBox()
        Me.lblTracks = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTracks
        '
        Me.lblTracks.AutoSize = True
        Me.lblTracks.Location = New System.Drawing.Point(12, 12)
        Me.lblTracks.Name = "lblTracks"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 43)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "Title:"
        '
        'tbTitle
        '
        Me.tbTitle.Location = New System.Drawing.Point(80, 40)
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.Size = New System.Drawing.Size(268, 20)
        Me.tbTitle.TabIndex = 0
        '
        'lblArtist
        '
        Me.lblArtist.AutoSize = True
        Me.lblArtist.Location = New System.Drawing.Point(12, 73)
        Me.lblArtist.Name = "lblArtist"
        Me.lblArtist.Text = "Artist:"
        '
        'tbArtist
        '
        Me.tbArtist.Location = New System.Drawing.Point(80, 70)
        Me.tbArtist.Name = "tbArtist"
        Me.tbArtist.Size = New System.Drawing.Size(268, 20)
        Me.tbArtist.TabIndex = 1
        '
        'lblAlbum
        '
        Me.lblAlbum.AutoSize = True
        Me.lblAlbum.Location = New System.Drawing.Point(12, 103)
        Me.lblAlbum.Name = "lblAlbum"
        Me.lblAlbum.Text = "Album:"
        '
        'tbAlbum
        '
        Me.tbAlbum.Location = New System.Drawing.Point(80, 100)
        Me.tbAlbum.Name = "tbAlbum"
        Me.tbAlbum.Size = New System.Drawing.Size(268, 20)
        Me.tbAlbum.TabIndex = 2
        '
        'lblGenre
        '
        Me.lblGenre.AutoSize = True
        Me.lblGenre.Location = New System.Drawing.Point(12, 133)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.Text = "Genre:"
        '
        'tbGenre
        '
        Me.tbGenre.Location = New System.Drawing.Point(80, 130)
        Me.tbGenre.Name = "tbGenre"
        Me.tbGenre.Size = New System.Drawing.Size(268, 20)
        Me.tbGenre.TabIndex = 3
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(12, 163)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Text = "Year:"
        '
        'tbYear
        '
        Me.tbYear.Location = New System.Drawing.Point(80, 160)
        Me.tbYear.Name = "tbYear"
        Me.tbYear.Size = New System.Drawing.Size(268, 20)
        Me.tbYear.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(186, 202)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(78, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(270, 202)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'TagsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 240)
        Me.Controls.Add(Me.lblTracks)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.tbTitle)
        Me.Controls.Add(Me.lblArtist)
        Me.Controls.Add(Me.tbArtist)
        Me.Controls.Add(Me.lblAlbum)
        Me.Controls.Add(Me.tbAlbum)
        Me.Controls.Add(Me.lblGenre)
        Me.Controls.Add(Me.tbGenre)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.tbYear)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TagsEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tags Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTracks As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tbTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblArtist As System.Windows.Forms.Label
    Friend WithEvents tbArtist As System.Windows.Forms.TextBox
    Friend WithEvents lblAlbum As System.Windows.Forms.Label
    Friend WithEvents tbAlbum As System.Windows.Forms.TextBox
    Friend WithEvents lblGenre As System.Windows.Forms.Label
    Friend WithEvents tbGenre As System.Windows.Forms.TextBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents tbYear As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
