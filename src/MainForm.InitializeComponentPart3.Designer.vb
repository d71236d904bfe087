Imports System
Imports IdSharp.Tagging.ID3v1
Imports IdSharp.Tagging.ID3v2
Imports IdSharp.Tagging.ID3v2.FrameClasses
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.IO.File
Imports System.IO.Directory
Imports IdSharp
Imports System.Collections.Generic

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "InitializeComponentPart3"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Me.pbSelectAll.Size = New System.Drawing.Size(59, 52)
        Me.pbSelectAll.TabIndex = 15
        Me.pbSelectAll.TabStop = False
        '
        'pbSelectTab
        '
        Me.pbSelectTab.BackColor = System.Drawing.Color.Transparent
        Me.pbSelectTab.Location = New System.Drawing.Point(206, 0)
        Me.pbSelectTab.Name = "pbSelectTab"
        Me.pbSelectTab.Size = New System.Drawing.Size(20, 52)
        Me.pbSelectTab.TabIndex = 14
        Me.pbSelectTab.TabStop = False
        '
        'pbFilesTab
        '
        Me.pbFilesTab.BackColor = System.Drawing.Color.Transparent
        Me.pbFilesTab.Location = New System.Drawing.Point(3, 0)
        Me.pbFilesTab.Name = "pbFilesTab"
        Me.pbFilesTab.Size = New System.Drawing.Size(20, 52)
        Me.pbFilesTab.TabIndex = 13
        Me.pbFilesTab.TabStop = False
        '
        'pbID3
        '
        Me.pbID3.BackColor = System.Drawing.Color.Transparent
        Me.pbID3.Location = New System.Drawing.Point(792, 0)
        Me.pbID3.Name = "pbID3"
        Me.pbID3.Size = New System.Drawing.Size(59, 52)
        Me.pbID3.TabIndex = 12
        Me.pbID3.TabStop = False
        '
        'pbDelete
        '
        Me.pbDelete.BackColor = System.Drawing.Color.Transparent
        Me.pbDelete.Location = New System.Drawing.Point(137, 0)
        Me.pbDelete.Name = "pbDelete"
        Me.pbDelete.Size = New System.Drawing.Size(45, 52)
        Me.pbDelete.TabIndex = 8
        Me.pbDelete.TabStop = False
        '
        'pbOpenFile
        '
        Me.pbOpenFile.BackColor = System.Drawing.Color.Transparent
        Me.pbOpenFile.Location = New System.Drawing.Point(23, 0)
        Me.pbOpenFile.Name = "pbOpenFile"
        Me.pbOpenFile.Size = New System.Drawing.Size(59, 52)
        Me.pbOpenFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbOpenFile.TabIndex = 9
        Me.pbOpenFile.TabStop = False
        '
        'pbColors
        '
        Me.pbColors.Location = New System.Drawing.Point(698, 2)
        Me.pbColors.Name = "pbColors"
        Me.pbColors.Size = New System.Drawing.Size(68, 34)
        Me.pbColors.TabIndex = 22
        Me.pbColors.TabStop = False
        '
        'cmsRightPanelOptions
        '
        Me.cmsRightPanelOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetPanelSizeToolStripMenuItem, Me.tsmiHideRightPanel})
        Me.cmsRightPanelOptions.Name = "cmsRightPanelOptions"
        Me.cmsRightPanelOptions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsRightPanelOptions.ShowImageMargin = False
        Me.cmsRightPanelOptions.Size = New System.Drawing.Size(133, 48)
        '
        'ResetPanelSizeToolStripMenuItem
        '
        Me.ResetPanelSizeToolStripMenuItem.Name = "ResetPanelSizeToolStripMenuItem"
        Me.ResetPanelSizeToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.ResetPanelSizeToolStripMenuItem.Text = "Reset Panel Size"
        '
        'tsmiHideRightPanel
        '
        Me.tsmiHideRightPanel.Name = "tsmiHideRightPanel"
        Me.tsmiHideRightPanel.Size = New System.Drawing.Size(132, 22)
        Me.tsmiHideRightPanel.Text = "Hide This Panel"
        '
        'SearchActivator
        '
        Me.SearchActivator.Interval = 1000
        '
        'FormResizeUpdater
        '
        Me.FormResizeUpdater.Interval = 10
        '
        'NotifyIconMouseHover
        '
        Me.NotifyIconMouseHover.Interval = 1300
        '
        'cmsSelect
        '
        Me.cmsSelect.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSelectWhere, Me.tsmiSelectButWhere})
        Me.cmsSelect.Name = "cmsSelect"
        Me.cmsSelect.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsSelect.Size = New System.Drawing.Size(224, 48)
        '
        'tsmiSelectWhere
        '
        Me.tsmiSelectWhere.Name = "tsmiSelectWhere"
        Me.tsmiSelectWhere.Size = New System.Drawing.Size(223, 22)
        Me.tsmiSelectWhere.Text = "Select Where..."
        '
        'tsmiSelectButWhere
        '
        Me.tsmiSelectButWhere.Name = "tsmiSelectButWhere"
        Me.tsmiSelectButWhere.Size = New System.Drawing.Size(223, 22)
        Me.tsmiSelectButWhere.Text = "Select All But These Where..."
        '
        'FormWinStateRestoringReset
        '
        Me.FormWinStateRestoringReset.Interval = 5000
        '
        'fswWatcher
        '
        Me.fswWatcher.EnableRaisingEvents = True
        Me.fswWatcher.SynchronizingObject = Me
        '
        'FilesCreatedUpdater
        '
        Me.FilesCreatedUpdater.Enabled = True
        Me.FilesCreatedUpdater.Interval = 1000
        '
        'FilesDeletedUpdater
        '
        Me.FilesDeletedUpdater.Enabled = True
        Me.FilesDeletedUpdater.Interval = 1000
        '
        'FilesRenamedUpdater
        '
        Me.FilesRenamedUpdater.Enabled = True
        Me.FilesRenamedUpdater.Interval = 1000
        '
        'tmrFFFR
        '
        Me.tmrFFFR.Interval = 500
        '
        'cmsFFFRJumpLen
        '
        Me.cmsFFFRJumpLen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JumpToolStripMenuItem, Me.ToolStripMenuItem2, Me.tstbJumpLen, Me.tsmiApplyJumpLen, Me.ToolStripSeparator23, Me.SToolStripMenuItem21, Me.SToolStripMenuItem22, Me.SToolStripMenuItem23, Me.SToolStripMenuItem24, Me.SToolStripMenuItem25, Me.SToolStripMenuItem, Me.SToolStripMenuItem1, Me.SToolStripMenuItem2, Me.SToolStripMenuItem3, Me.SToolStripMenuItem4, Me.SToolStripMenuItem5, Me.SToolStripMenuItem6, Me.SToolStripMenuItem7, Me.SToolStripMenuItem8, Me.SToolStripMenuItem9, Me.SToolStripMenuItem10, Me.SToolStripMenuItem11, Me.SToolStripMenuItem12, Me.SToolStripMenuItem13, Me.SToolStripMenuItem14, Me.SToolStripMenuItem15, Me.SToolStripMenuItem16})
        Me.cmsFFFRJumpLen.Name = "cmsFFFR"
        Me.cmsFFFRJumpLen.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cmsFFFRJumpLen.Size = New System.Drawing.Size(183, 585)
        '
        'JumpToolStripMenuItem
        '
        Me.JumpToolStripMenuItem.Enabled = False
        Me.JumpToolStripMenuItem.Name = "JumpToolStripMenuItem"
        Me.JumpToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.JumpToolStripMenuItem.Text = "FR / FF Jump Lenght"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Enabled = False
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem2.Text = "Type [s] :"
        '
        'tstbJumpLen
        '
        Me.tstbJumpLen.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tstbJumpLen.Name = "tstbJumpLen"
        Me.tstbJumpLen.Size = New System.Drawing.Size(100, 23)
        '
        'tsmiApplyJumpLen
        '
        Me.tsmiApplyJumpLen.ForeColor = System.Drawing.Color.Blue
        Me.tsmiApplyJumpLen.Name = "tsmiApplyJumpLen"
        Me.tsmiApplyJumpLen.Size = New System.Drawing.Size(182, 22)
        Me.tsmiApplyJumpLen.Text = "Apply"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(179, 6)
        '
        'SToolStripMenuItem21
        '
        Me.SToolStripMenuItem21.Name = "SToolStripMenuItem21"
        Me.SToolStripMenuItem21.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem21.Text = "0,1s"
        '
        'SToolStripMenuItem22
        '
        Me.SToolStripMenuItem22.Name = "SToolStripMenuItem22"
        Me.SToolStripMenuItem22.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem22.Text = "0,25s"
        '
        'SToolStripMenuItem23
        '
        Me.SToolStripMenuItem23.Name = "SToolStripMenuItem23"
        Me.SToolStripMenuItem23.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem23.Text = "0,5s"
        '
        'SToolStripMenuItem24
        '
        Me.SToolStripMenuItem24.Name = "SToolStripMenuItem24"
        Me.SToolStripMenuItem24.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem24.Text = "0,75s"
        '
        'SToolStripMenuItem25
        '
        Me.SToolStripMenuItem25.Name = "SToolStripMenuItem25"
        Me.SToolStripMenuItem25.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem25.Text = "1s"
        '
        'SToolStripMenuItem
        '
        Me.SToolStripMenuItem.Name = "SToolStripMenuItem"
        Me.SToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem.Text = "2s"
        '
        'SToolStripMenuItem1
        '
        Me.SToolStripMenuItem1.Name = "SToolStripMenuItem1"
        Me.SToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem1.Text = "3s"
        '
        'SToolStripMenuItem2
        '
        Me.SToolStripMenuItem2.Name = "SToolStripMenuItem2"
        Me.SToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem2.Text = "4s"
        '
        'SToolStripMenuItem3
        '
        Me.SToolStripMenuItem3.Name = "SToolStripMenuItem3"
        Me.SToolStripMenuItem3.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem3.Text = "5s"
        '
        'SToolStripMenuItem4
        '
        Me.SToolStripMenuItem4.Name = "SToolStripMenuItem4"
        Me.SToolStripMenuItem4.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem4.Text = "10s"
        '
        'SToolStripMenuItem5
        '
        Me.SToolStripMenuItem5.Name = "SToolStripMenuItem5"
        Me.SToolStripMenuItem5.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem5.Text = "15s"
        '
        'SToolStripMenuItem6
        '
        Me.SToolStripMenuItem6.Name = "SToolStripMenuItem6"
        Me.SToolStripMenuItem6.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem6.Text = "20s"
        '
        'SToolStripMenuItem7
        '
        Me.SToolStripMenuItem7.Name = "SToolStripMenuItem7"
        Me.SToolStripMenuItem7.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem7.Text = "25s"
        '
        'SToolStripMenuItem8
        '
        Me.SToolStripMenuItem8.Name = "SToolStripMenuItem8"
        Me.SToolStripMenuItem8.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem8.Text = "30s"
        '
        'SToolStripMenuItem9
        '
        Me.SToolStripMenuItem9.Name = "SToolStripMenuItem9"
        Me.SToolStripMenuItem9.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem9.Text = "40s"
        '
        'SToolStripMenuItem10
        '
        Me.SToolStripMenuItem10.Name = "SToolStripMenuItem10"
        Me.SToolStripMenuItem10.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem10.Text = "50s"
        '
        'SToolStripMenuItem11
        '
        Me.SToolStripMenuItem11.Name = "SToolStripMenuItem11"
        Me.SToolStripMenuItem11.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem11.Text = "60s"
        '
        'SToolStripMenuItem12
        '
        Me.SToolStripMenuItem12.Name = "SToolStripMenuItem12"
        Me.SToolStripMenuItem12.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem12.Text = "90s"
        '
        'SToolStripMenuItem13
        '
        Me.SToolStripMenuItem13.Name = "SToolStripMenuItem13"
        Me.SToolStripMenuItem13.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem13.Text = "120s"
        '
        'SToolStripMenuItem14
        '
        Me.SToolStripMenuItem14.Name = "SToolStripMenuItem14"
        Me.SToolStripMenuItem14.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem14.Text = "180s"
        '
        'SToolStripMenuItem15
        '
        Me.SToolStripMenuItem15.Name = "SToolStripMenuItem15"
        Me.SToolStripMenuItem15.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem15.Text = "240s"
        '
        'SToolStripMenuItem16
        '
        Me.SToolStripMenuItem16.Name = "SToolStripMenuItem16"
        Me.SToolStripMenuItem16.Size = New System.Drawing.Size(182, 22)
        Me.SToolStripMenuItem16.Text = "360s"
        '
        'cmsFFFRInterval
        '
        Me.cmsFFFRInterval.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FRFFJumpIntervalToolStripMenuItem, Me.TypemsToolStripMenuItem, Me.tstbInterval, Me.tsmiApplyInterval, Me.ToolStripMenuItem5, Me.MsToolStripMenuItem, Me.MsToolStripMenuItem12, Me.MsToolStripMenuItem13, Me.MsToolStripMenuItem14, Me.MsToolStripMenuItem15, Me.MsToolStripMenuItem1, Me.MsToolStripMenuItem2, Me.MsToolStripMenuItem3, Me.MsToolStripMenuItem4, Me.MsToolStripMenuItem5, Me.MsToolStripMenuItem6, Me.MsToolStripMenuItem7, Me.MsToolStripMenuItem8, Me.MsToolStripMenuItem9, Me.MsToolStripMenuItem10, Me.MsToolStripMenuItem11, Me.SToolStripMenuItem17, Me.SToolStripMenuItem18, Me.SToolStripMenuItem19, Me.SToolStripMenuItem20})
        Me.cmsFFFRInterval.Name = "cmsFFFRInterval"
        Me.cmsFFFRInterval.Size = New System.Drawing.Size(185, 541)
        '
        'FRFFJumpIntervalToolStripMenuItem
        '
        Me.FRFFJumpIntervalToolStripMenuItem.Enabled = False
        Me.FRFFJumpIntervalToolStripMenuItem.Name = "FRFFJumpIntervalToolStripMenuItem"
        Me.FRFFJumpIntervalToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.FRFFJumpIntervalToolStripMenuItem.Text = "FR / FF Jump Interval"
        '
        'TypemsToolStripMenuItem
        '
        Me.TypemsToolStripMenuItem.Enabled = False
        Me.TypemsToolStripMenuItem.Name = "TypemsToolStripMenuItem"
        Me.TypemsToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.TypemsToolStripMenuItem.Text = "Type [ms] :"
        '
        'tstbInterval
        '
        Me.tstbInterval.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tstbInterval.Name = "tstbInterval"
        Me.tstbInterval.Size = New System.Drawing.Size(100, 23)
        '
        'tsmiApplyInterval
        '
        Me.tsmiApplyInterval.ForeColor = System.Drawing.Color.Blue
        Me.tsmiApplyInterval.Name = "tsmiApplyInterval"
        Me.tsmiApplyInterval.Size = New System.Drawing.Size(184, 22)
        Me.tsmiApplyInterval.Text = "Apply"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(181, 6)
        '
        'MsToolStripMenuItem
        '
        Me.MsToolStripMenuItem.Name = "MsToolStripMenuItem"
        Me.MsToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem.Text = "50ms"
        '
        'MsToolStripMenuItem12
        '
        Me.MsToolStripMenuItem12.Name = "MsToolStripMenuItem12"
        Me.MsToolStripMenuItem12.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem12.Text = "60ms"
        '
        'MsToolStripMenuItem13
        '
        Me.MsToolStripMenuItem13.Name = "MsToolStripMenuItem13"
        Me.MsToolStripMenuItem13.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem13.Text = "70ms"
        '
        'MsToolStripMenuItem14
        '
        Me.MsToolStripMenuItem14.Name = "MsToolStripMenuItem14"
        Me.MsToolStripMenuItem14.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem14.Text = "80ms"
        '
        'MsToolStripMenuItem15
        '
        Me.MsToolStripMenuItem15.Name = "MsToolStripMenuItem15"
        Me.MsToolStripMenuItem15.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem15.Text = "90ms"
        '
        'MsToolStripMenuItem1
        '
        Me.MsToolStripMenuItem1.Name = "MsToolStripMenuItem1"
        Me.MsToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem1.Text = "100ms"
        '
        'MsToolStripMenuItem2
        '
        Me.MsToolStripMenuItem2.Name = "MsToolStripMenuItem2"
        Me.MsToolStripMenuItem2.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem2.Text = "200ms"
        '
        'MsToolStripMenuItem3
        '
        Me.MsToolStripMenuItem3.Name = "MsToolStripMenuItem3"
        Me.MsToolStripMenuItem3.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem3.Text = "300ms"
        '
        'MsToolStripMenuItem4
        '
        Me.MsToolStripMenuItem4.Name = "MsToolStripMenuItem4"
        Me.MsToolStripMenuItem4.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem4.Text = "400ms"
        '
        'MsToolStripMenuItem5
        '
        Me.MsToolStripMenuItem5.Name = "MsToolStripMenuItem5"
        Me.MsToolStripMenuItem5.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem5.Text = "500ms"
        '
        'MsToolStripMenuItem6
        '
        Me.MsToolStripMenuItem6.Name = "MsToolStripMenuItem6"
        Me.MsToolStripMenuItem6.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem6.Text = "750ms"
        '
        'MsToolStripMenuItem7
        '
        Me.MsToolStripMenuItem7.Name = "MsToolStripMenuItem7"
        Me.MsToolStripMenuItem7.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem7.Text = "1,0s"
        '
        'MsToolStripMenuItem8
        '
        Me.MsToolStripMenuItem8.Name = "MsToolStripMenuItem8"
        Me.MsToolStripMenuItem8.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem8.Text = "1,5s"
        '
        'MsToolStripMenuItem9
        '
        Me.MsToolStripMenuItem9.Name = "MsToolStripMenuItem9"
        Me.MsToolStripMenuItem9.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem9.Text = "2,0s"
        '
        'MsToolStripMenuItem10
        '
        Me.MsToolStripMenuItem10.Name = "MsToolStripMenuItem10"
        Me.MsToolStripMenuItem10.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem10.Text = "2,5s"
        '
        'MsToolStripMenuItem11
        '
        Me.MsToolStripMenuItem11.Name = "MsToolStripMenuItem11"
        Me.MsToolStripMenuItem11.Size = New System.Drawing.Size(184, 22)
        Me.MsToolStripMenuItem11.Text = "3,0s"
        '
        'SToolStripMenuItem17
        '
        Me.SToolStripMenuItem17.Name = "SToolStripMenuItem17"
        Me.SToolStripMenuItem17.Size = New System.Drawing.Size(184, 22)
        Me.SToolStripMenuItem17.Text = "3,5s"
        '
        'SToolStripMenuItem18
        '
        Me.SToolStripMenuItem18.Name = "SToolStripMenuItem18"
        Me.SToolStripMenuItem18.Size = New System.Drawing.Size(184, 22)
        Me.SToolStripMenuItem18.Text = "4,0s"
        '
        'SToolStripMenuItem19
        '
        Me.SToolStripMenuItem19.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SToolStripMenuItem19.Name = "SToolStripMenuItem19"
        Me.SToolStripMenuItem19.Size = New System.Drawing.Size(184, 22)
        Me.SToolStripMenuItem19.Text = "4,5s"
        '
        'SToolStripMenuItem20
        '
        Me.SToolStripMenuItem20.Name = "SToolStripMenuItem20"
        Me.SToolStripMenuItem20.Size = New System.Drawing.Size(184, 22)
        Me.SToolStripMenuItem20.Text = "5,0s"
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(925, 689)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlBottomPanel)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.WinampPanel)
        Me.Controls.Add(Me.MainMenuStrip1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MainMenuStrip = Me.MainMenuStrip1
        Me.MinimumSize = New System.Drawing.Size(941, 725)
        Me.Name = "MainForm"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Dynamic Playlist Creator"
        Me.MainMenuStrip1.ResumeLayout(False)
        Me.MainMenuStrip1.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.cmsTrayMenu.ResumeLayout(False)
        Me.cmsFiles.ResumeLayout(False)
        Me.cmsColors.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.cmsPlstRestrictions.ResumeLayout(False)
        Me.pnlRightPanel.ResumeLayout(False)
        CType(Me.pbRightPanelOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRightPanelIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDelete.ResumeLayout(False)
        Me.cmsOpenWith.ResumeLayout(False)
        Me.WinampPanel.ResumeLayout(False)
        Me.WinampPanel.PerformLayout()
        CType(Me.pbMan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbNextTrack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbACC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSearchIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRandom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEnqueuingPaused, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomPanel.ResumeLayout(False)
        Me.BottomCenterPanel.ResumeLayout(False)
        CType(Me.pbSelectMore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMoveDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMoveUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDeleteAllBut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbOpenWith, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEditTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbColorsTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGroupChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGroupNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGroupsTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSelectInvert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSelectNone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSelectTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFilesTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbID3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbOpenFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRightPanelOptions.ResumeLayout(False)
        Me.cmsSelect.ResumeLayout(False)
        CType(Me.fswWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFFFRJumpLen.ResumeLayout(False)
        Me.cmsFFFRJumpLen.PerformLayout()
        Me.cmsFFFRInterval.ResumeLayout(False)
        Me.cmsFFFRInterval.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
