Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetTimesPlayedPropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
