<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LyricsForm
    Inherits System.Windows.Forms.Form

    'The Form overrides dispose to clean up the component list.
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageRead = New System.Windows.Forms.TabPage()
        Me.rtbLyricsRead = New System.Windows.Forms.RichTextBox()
        Me.pnlRead = New System.Windows.Forms.Panel()
        Me.cbTitleRead = New System.Windows.Forms.ComboBox()
        Me.TabPageAdd = New System.Windows.Forms.TabPage()
        Me.rtbNewLyrics = New System.Windows.Forms.RichTextBox()
        Me.pnlAdd = New System.Windows.Forms.Panel()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tbTitleAdd = New System.Windows.Forms.TextBox()
        Me.TabPageEdit = New System.Windows.Forms.TabPage()
        Me.rtbEdit = New System.Windows.Forms.RichTextBox()
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cbEdit = New System.Windows.Forms.ComboBox()
        Me.TabPageRemove = New System.Windows.Forms.TabPage()
        Me.rtbRemove = New System.Windows.Forms.RichTextBox()
        Me.pnlRemove = New System.Windows.Forms.Panel()
        Me.cbTitleRemove = New System.Windows.Forms.ComboBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.TabPageFullList = New System.Windows.Forms.TabPage()
        Me.lvLyrics = New System.Windows.Forms.ListView()
        Me.TabControl1.SuspendLayout()
        Me.TabPageRead.SuspendLayout()
        Me.pnlRead.SuspendLayout()
        Me.TabPageAdd.SuspendLayout()
        Me.pnlAdd.SuspendLayout()
        Me.TabPageEdit.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.TabPageRemove.SuspendLayout()
        Me.pnlRemove.SuspendLayout()
        Me.TabPageFullList.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPageRead)
        Me.TabControl1.Controls.Add(Me.TabPageAdd)
        Me.TabControl1.Controls.Add(Me.TabPageEdit)
        Me.TabControl1.Controls.Add(Me.TabPageRemove)
        Me.TabControl1.Controls.Add(Me.TabPageFullList)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(499, 516)
        Me.TabControl1.TabIndex = 2
        '
        'TabPageRead
        '
        Me.TabPageRead.Controls.Add(Me.rtbLyricsRead)
        Me.TabPageRead.Controls.Add(Me.pnlRead)
        Me.TabPageRead.Location = New System.Drawing.Point(4, 25)
        Me.TabPageRead.Name = "TabPageRead"
        Me.TabPageRead.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRead.Size = New System.Drawing.Size(491, 487)
        Me.TabPageRead.TabIndex = 0
        Me.TabPageRead.Text = "Read"
        Me.TabPageRead.UseVisualStyleBackColor = True
        '
        'rtbLyricsRead
        '
        Me.rtbLyricsRead.BackColor = System.Drawing.Color.GhostWhite
        Me.rtbLyricsRead.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbLyricsRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtbLyricsRead.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLyricsRead.Location = New System.Drawing.Point(3, 30)
        Me.rtbLyricsRead.Name = "rtbLyricsRead"
        Me.rtbLyricsRead.ReadOnly = True
        Me.rtbLyricsRead.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbLyricsRead.Size = New System.Drawing.Size(485, 454)
        Me.rtbLyricsRead.TabIndex = 1
        Me.rtbLyricsRead.Text = ""
        '
        'pnlRead
        '
        Me.pnlRead.BackColor = System.Drawing.Color.Transparent
        Me.pnlRead.Controls.Add(Me.cbTitleRead)
        Me.pnlRead.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRead.Location = New System.Drawing.Point(3, 3)
        Me.pnlRead.Name = "pnlRead"
        Me.pnlRead.Size = New System.Drawing.Size(485, 27)
        Me.pnlRead.TabIndex = 2
        '
        'cbTitleRead
        '
        Me.cbTitleRead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitleRead.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbTitleRead.FormattingEnabled = True
        Me.cbTitleRead.Location = New System.Drawing.Point(5, 3)
        Me.cbTitleRead.Name = "cbTitleRead"
        Me.cbTitleRead.Size = New System.Drawing.Size(475, 21)
        Me.cbTitleRead.TabIndex = 0
        '
        'TabPageAdd
        '
        Me.TabPageAdd.Controls.Add(Me.rtbNewLyrics)
        Me.TabPageAdd.Controls.Add(Me.pnlAdd)
        Me.TabPageAdd.Location = New System.Drawing.Point(4, 25)
        Me.TabPageAdd.Name = "TabPageAdd"
        Me.TabPageAdd.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdd.Size = New System.Drawing.Size(491, 487)
        Me.TabPageAdd.TabIndex = 1
        Me.TabPageAdd.Text = "Add"
        Me.TabPageAdd.UseVisualStyleBackColor = True
        '
        'rtbNewLyrics
        '
        Me.rtbNewLyrics.BackColor = System.Drawing.Color.GhostWhite
        Me.rtbNewLyrics.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNewLyrics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNewLyrics.Location = New System.Drawing.Point(3, 30)
        Me.rtbNewLyrics.Name = "rtbNewLyrics"
        Me.rtbNewLyrics.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbNewLyrics.Size = New System.Drawing.Size(485, 454)
        Me.rtbNewLyrics.TabIndex = 4
        Me.rtbNewLyrics.Text = ""
        '
        'pnlAdd
        '
        Me.pnlAdd.BackColor = System.Drawing.Color.Transparent
        Me.pnlAdd.Controls.Add(Me.btnAdd)
        Me.pnlAdd.Controls.Add(Me.lblTitle)
        Me.pnlAdd.Controls.Add(Me.tbTitleAdd)
        Me.pnlAdd.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAdd.Location = New System.Drawing.Point(3, 3)
        Me.pnlAdd.Name = "pnlAdd"
        Me.pnlAdd.Size = New System.Drawing.Size(485, 27)
        Me.pnlAdd.TabIndex = 14
        '
        'btnAdd
        '
        Me.btnAdd.Enabled = False
        Me.btnAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.ForeColor = System.Drawing.Color.Lime
        Me.btnAdd.Location = New System.Drawing.Point(404, 2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(76, 22)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(5, 7)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(31, 13)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "Title"
        '
        'tbTitleAdd
        '
        Me.tbTitleAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTitleAdd.Location = New System.Drawing.Point(42, 3)
        Me.tbTitleAdd.Name = "tbTitleAdd"
        Me.tbTitleAdd.Size = New System.Drawing.Size(356, 21)
        Me.tbTitleAdd.TabIndex = 12
        '
        'TabPageEdit
        '
        Me.TabPageEdit.Controls.Add(Me.rtbEdit)
        Me.TabPageEdit.Controls.Add(Me.pnlEdit)
        Me.TabPageEdit.Location = New System.Drawing.Point(4, 25)
        Me.TabPageEdit.Name = "TabPageEdit"
        Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEdit.Size = New System.Drawing.Size(491, 487)
        Me.TabPageEdit.TabIndex = 3
        Me.TabPageEdit.Text = "Edit"
        Me.TabPageEdit.UseVisualStyleBackColor = True
        '
        'rtbEdit
        '
        Me.rtbEdit.BackColor = System.Drawing.Color.GhostWhite
        Me.rtbEdit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbEdit.Location = New System.Drawing.Point(3, 30)
        Me.rtbEdit.Name = "rtbEdit"
        Me.rtbEdit.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbEdit.Size = New System.Drawing.Size(485, 454)
        Me.rtbEdit.TabIndex = 2
        Me.rtbEdit.Text = ""
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.Color.Transparent
        Me.pnlEdit.Controls.Add(Me.btnSave)
        Me.pnlEdit.Controls.Add(Me.cbEdit)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEdit.Location = New System.Drawing.Point(3, 3)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(485, 27)
        Me.pnlEdit.TabIndex = 14
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Blue
        Me.btnSave.Location = New System.Drawing.Point(404, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 22)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cbEdit
        '
        Me.cbEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEdit.FormattingEnabled = True
        Me.cbEdit.Location = New System.Drawing.Point(5, 3)
        Me.cbEdit.Name = "cbEdit"
        Me.cbEdit.Size = New System.Drawing.Size(393, 21)
        Me.cbEdit.TabIndex = 0
        '
        'TabPageRemove
        '
        Me.TabPageRemove.Controls.Add(Me.rtbRemove)
        Me.TabPageRemove.Controls.Add(Me.pnlRemove)
        Me.TabPageRemove.Location = New System.Drawing.Point(4, 25)
        Me.TabPageRemove.Name = "TabPageRemove"
        Me.TabPageRemove.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRemove.Size = New System.Drawing.Size(491, 487)
        Me.TabPageRemove.TabIndex = 4
        Me.TabPageRemove.Text = "Remove"
        Me.TabPageRemove.UseVisualStyleBackColor = True
        '
        'rtbRemove
        '
        Me.rtbRemove.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.rtbRemove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbRemove.Location = New System.Drawing.Point(3, 30)
        Me.rtbRemove.Name = "rtbRemove"
        Me.rtbRemove.ReadOnly = True
        Me.rtbRemove.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbRemove.Size = New System.Drawing.Size(485, 454)
        Me.rtbRemove.TabIndex = 14
        Me.rtbRemove.Text = ""
        '
        'pnlRemove
        '
        Me.pnlRemove.BackColor = System.Drawing.Color.Transparent
        Me.pnlRemove.Controls.Add(Me.cbTitleRemove)
        Me.pnlRemove.Controls.Add(Me.btnRemove)
        Me.pnlRemove.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRemove.Location = New System.Drawing.Point(3, 3)
        Me.pnlRemove.Name = "pnlRemove"
        Me.pnlRemove.Size = New System.Drawing.Size(485, 27)
        Me.pnlRemove.TabIndex = 15
        '
        'cbTitleRemove
        '
        Me.cbTitleRemove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitleRemove.FormattingEnabled = True
        Me.cbTitleRemove.Location = New System.Drawing.Point(5, 3)
        Me.cbTitleRemove.Name = "cbTitleRemove"
        Me.cbTitleRemove.Size = New System.Drawing.Size(393, 21)
        Me.cbTitleRemove.TabIndex = 13
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.ForeColor = System.Drawing.Color.Red
        Me.btnRemove.Location = New System.Drawing.Point(404, 2)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(76, 22)
        Me.btnRemove.TabIndex = 12
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'TabPageFullList
        '
        Me.TabPageFullList.Controls.Add(Me.lvLyrics)
        Me.TabPageFullList.Location = New System.Drawing.Point(4, 25)
        Me.TabPageFullList.Name = "TabPageFullList"
        Me.TabPageFullList.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFullList.Size = New System.Drawing.Size(491, 487)
        Me.TabPageFullList.TabIndex = 5
        Me.TabPageFullList.Text = "Full list"
        Me.TabPageFullList.UseVisualStyleBackColor = True
        '
        'lvLyrics
        '
        Me.lvLyrics.BackColor = System.Drawing.Color.GhostWhite
        Me.lvLyrics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvLyrics.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvLyrics.FullRowSelect = True
        Me.lvLyrics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvLyrics.Location = New System.Drawing.Point(3, 3)
        Me.lvLyrics.MultiSelect = False
        Me.lvLyrics.Name = "lvLyrics"
        Me.lvLyrics.ShowGroups = False
        Me.lvLyrics.Size = New System.Drawing.Size(485, 481)
        Me.lvLyrics.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvLyrics.TabIndex = 0
        Me.lvLyrics.UseCompatibleStateImageBehavior = False
        Me.lvLyrics.View = System.Windows.Forms.View.List
        '
        'LyricsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(499, 516)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "LyricsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lyrics - DPC"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageRead.ResumeLayout(False)
        Me.pnlRead.ResumeLayout(False)
        Me.TabPageAdd.ResumeLayout(False)
        Me.pnlAdd.ResumeLayout(False)
        Me.pnlAdd.PerformLayout()
        Me.TabPageEdit.ResumeLayout(False)
        Me.pnlEdit.ResumeLayout(False)
        Me.TabPageRemove.ResumeLayout(False)
        Me.pnlRemove.ResumeLayout(False)
        Me.TabPageFullList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageRead As System.Windows.Forms.TabPage
    Friend WithEvents rtbLyricsRead As System.Windows.Forms.RichTextBox
    Friend WithEvents cbTitleRead As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageAdd As System.Windows.Forms.TabPage
    Friend WithEvents rtbNewLyrics As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageRemove As System.Windows.Forms.TabPage
    Friend WithEvents TabPageFullList As System.Windows.Forms.TabPage
    Friend WithEvents cbTitleRemove As System.Windows.Forms.ComboBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents tbTitleAdd As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents rtbRemove As System.Windows.Forms.RichTextBox
    Friend WithEvents lvLyrics As System.Windows.Forms.ListView
    Friend WithEvents rtbEdit As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cbEdit As System.Windows.Forms.ComboBox
    Friend WithEvents pnlRead As System.Windows.Forms.Panel
    Friend WithEvents pnlAdd As System.Windows.Forms.Panel
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents pnlRemove As System.Windows.Forms.Panel

End Class
