<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstalledApps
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
        Me.components = New System.ComponentModel.Container
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Installed Applications", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InstalledApps))
        Me.lvApplications = New System.Windows.Forms.ListView
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAddApp = New System.Windows.Forms.Button
        Me.btnDelApp = New System.Windows.Forms.Button
        Me.btnErase = New System.Windows.Forms.Button
        Me.tbInfo = New System.Windows.Forms.TextBox
        Me.ofdSelectDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'lvApplications
        '
        Me.lvApplications.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvApplications.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvApplications.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ListViewGroup1.Header = "Installed Applications"
        ListViewGroup1.Name = "ListViewGroup1"
        Me.lvApplications.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1})
        Me.lvApplications.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvApplications.HotTracking = True
        Me.lvApplications.HoverSelection = True
        Me.lvApplications.LabelWrap = False
        Me.lvApplications.LargeImageList = Me.ImageList
        Me.lvApplications.Location = New System.Drawing.Point(12, 12)
        Me.lvApplications.MultiSelect = False
        Me.lvApplications.Name = "lvApplications"
        Me.lvApplications.Size = New System.Drawing.Size(626, 315)
        Me.lvApplications.SmallImageList = Me.ImageList
        Me.lvApplications.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvApplications.TabIndex = 0
        Me.lvApplications.TileSize = New System.Drawing.Size(600, 50)
        Me.lvApplications.UseCompatibleStateImageBehavior = False
        Me.lvApplications.View = System.Windows.Forms.View.Tile
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "icon.ico")
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(552, 373)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 37)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK, execute files"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(487, 373)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(59, 37)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAddApp
        '
        Me.btnAddApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddApp.Location = New System.Drawing.Point(487, 333)
        Me.btnAddApp.Name = "btnAddApp"
        Me.btnAddApp.Size = New System.Drawing.Size(151, 37)
        Me.btnAddApp.TabIndex = 3
        Me.btnAddApp.Text = "Add new application..."
        Me.btnAddApp.UseVisualStyleBackColor = True
        '
        'btnDelApp
        '
        Me.btnDelApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelApp.Location = New System.Drawing.Point(396, 333)
        Me.btnDelApp.Name = "btnDelApp"
        Me.btnDelApp.Size = New System.Drawing.Size(85, 37)
        Me.btnDelApp.TabIndex = 4
        Me.btnDelApp.Text = "Delete application"
        Me.btnDelApp.UseVisualStyleBackColor = True
        '
        'btnErase
        '
        Me.btnErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnErase.Location = New System.Drawing.Point(396, 373)
        Me.btnErase.Name = "btnErase"
        Me.btnErase.Size = New System.Drawing.Size(85, 37)
        Me.btnErase.TabIndex = 5
        Me.btnErase.Text = "Erase List"
        Me.btnErase.UseVisualStyleBackColor = True
        '
        'tbInfo
        '
        Me.tbInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInfo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tbInfo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tbInfo.ForeColor = System.Drawing.Color.Lime
        Me.tbInfo.Location = New System.Drawing.Point(12, 333)
        Me.tbInfo.Multiline = True
        Me.tbInfo.Name = "tbInfo"
        Me.tbInfo.ReadOnly = True
        Me.tbInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbInfo.Size = New System.Drawing.Size(378, 77)
        Me.tbInfo.TabIndex = 6
        '
        'ofdSelectDialog
        '
        Me.ofdSelectDialog.DefaultExt = "exe"
        Me.ofdSelectDialog.Title = "Select application"
        '
        'InstalledApps
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(650, 422)
        Me.Controls.Add(Me.tbInfo)
        Me.Controls.Add(Me.btnErase)
        Me.Controls.Add(Me.btnDelApp)
        Me.Controls.Add(Me.btnAddApp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lvApplications)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InstalledApps"
        Me.Opacity = 0.9
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Default Applications - DPC"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvApplications As System.Windows.Forms.ListView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAddApp As System.Windows.Forms.Button
    Friend WithEvents btnDelApp As System.Windows.Forms.Button
    Friend WithEvents btnErase As System.Windows.Forms.Button
    Friend WithEvents tbInfo As System.Windows.Forms.TextBox
    Friend WithEvents ofdSelectDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class
