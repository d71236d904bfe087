<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PathsForm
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
        Me.lvPaths = New System.Windows.Forms.ListView
        Me.FilesPathsID = New System.Windows.Forms.ColumnHeader
        Me.FilesPathsName = New System.Windows.Forms.ColumnHeader
        Me.FilesPathsPath = New System.Windows.Forms.ColumnHeader
        Me.VistaStyleUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.tmrSearch = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lvPaths
        '
        Me.lvPaths.BackColor = System.Drawing.Color.Lavender
        Me.lvPaths.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvPaths.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FilesPathsID, Me.FilesPathsName, Me.FilesPathsPath})
        Me.lvPaths.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPaths.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvPaths.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.lvPaths.FullRowSelect = True
        Me.lvPaths.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPaths.Location = New System.Drawing.Point(0, 21)
        Me.lvPaths.Name = "lvPaths"
        Me.lvPaths.ShowGroups = False
        Me.lvPaths.Size = New System.Drawing.Size(616, 409)
        Me.lvPaths.TabIndex = 0
        Me.lvPaths.UseCompatibleStateImageBehavior = False
        Me.lvPaths.View = System.Windows.Forms.View.Details
        '
        'FilesPathsID
        '
        Me.FilesPathsID.Text = "#"
        Me.FilesPathsID.Width = 52
        '
        'FilesPathsName
        '
        Me.FilesPathsName.Text = "Name"
        Me.FilesPathsName.Width = 180
        '
        'FilesPathsPath
        '
        Me.FilesPathsPath.Text = "Path"
        Me.FilesPathsPath.Width = 354
        '
        'tbSearch
        '
        Me.tbSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tbSearch.ForeColor = System.Drawing.Color.DimGray
        Me.tbSearch.Location = New System.Drawing.Point(0, 0)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(616, 21)
        Me.tbSearch.TabIndex = 1
        Me.tbSearch.Text = "Search..."
        '
        'tmrSearch
        '
        Me.tmrSearch.Interval = 1000
        '
        'PathsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 430)
        Me.Controls.Add(Me.lvPaths)
        Me.Controls.Add(Me.tbSearch)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PathsForm"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Paths - DPC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvPaths As System.Windows.Forms.ListView
    Friend WithEvents FilesPathsID As System.Windows.Forms.ColumnHeader
    Friend WithEvents FilesPathsName As System.Windows.Forms.ColumnHeader
    Friend WithEvents FilesPathsPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents VistaStyleUpdater As System.Windows.Forms.Timer
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents tmrSearch As System.Windows.Forms.Timer
End Class
