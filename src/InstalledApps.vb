' Lets the user pick an application to open the files selected in MainForm, and maintains the list
' of those applications. scDefaultApps is a flat list of pairs, file name at an even index and
' full path right after it, and every handler finds a path by IndexOf(name) + 1. The list view
' shows only the names. UpdateIcons must be rerun after the list changes so each row's icon index
' matches the rebuilt image list. Closing the form writes the pairs back to applications.cfg.
Imports System.IO

Public Class InstalledApps
    ''' <summary>
    ''' Pairs of file name then full path; with duplicate names, IndexOf finds only the first pair.
    ''' </summary>
    Public Shared scDefaultApps As New List(Of String)
    ''' <summary>
    ''' Stays empty unless OK is pressed with a row selected.
    ''' </summary>
    Public Shared sSelectedAppPath As String
    Sub UpdateIcons()
        Dim ico As Icon
        Dim I As Integer
        Dim sIcPath, sFilename As String
        ' Rebuilds the images from scratch, so indexes line up with the current rows.
        ImageList.Images.Clear()
        For I = 0 To lvApplications.Items.Count - 1
            sFilename = lvApplications.Items(I).Text
            sIcPath = scDefaultApps(scDefaultApps.IndexOf(sFilename) + 1)
            ico = GetIcon(sIcPath)
            If ico IsNot Nothing Then : ImageList.Images.Add(ico) : End If
            lvApplications.SmallImageList = ImageList
            lvApplications.LargeImageList = ImageList
            ' An icon is added only when GetIcon returns one, so the row points at the last image
            ' added or at -1 for none.
            lvApplications.Items(I).ImageIndex = If(ico Is Nothing, -1, ImageList.Images.Count - 1)
        Next
    End Sub

    Private Sub InstalledApps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        scDefaultApps.Clear()
        sSelectedAppPath = ""
        scDefaultApps = GetDefaultApps()
        lvApplications.Clear()
        Dim i As Integer
        ' Step 2 visits only the names at even indexes and skips the paths.
        For i = 0 To scDefaultApps.Count - 1 Step 2
            lvApplications.Items.Add(scDefaultApps(i))
        Next
        tbInfo.Clear()
        tbInfo.AppendText("Select application, which will open files:" & ControlChars.NewLine)
        For Each item As ListViewItem In MainForm.Files.SelectedItems
            ' SubItems(1) means each selected row of MainForm.Files must have at least two
            ' columns.
            tbInfo.AppendText(item.Text & " | " & item.SubItems(1).Text & ControlChars.NewLine)
        Next
        ofdSelectDialog.InitialDirectory = Environment.GetEnvironmentVariable("ProgramFiles")
        Call UpdateIcons()

        Me.BackColor = DarkerCol
        Me.ForeColor = TextCol
        lvApplications.BackColor = LighterCol
        lvApplications.ForeColor = TextCol
        tbInfo.BackColor = LighterCol
        tbInfo.ForeColor = TextCol
        btnAddApp.ForeColor = TextCol
        btnCancel.ForeColor = TextCol
        btnDelApp.ForeColor = TextCol
        btnErase.ForeColor = TextCol
        btnOK.ForeColor = TextCol
        Me.Text = "Default Applications - " & sProgNameShort
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lvApplications.SelectedItems.Count = 0 Then
            ' Answering Yes closes the form with no path chosen; No keeps it open.
            If MessageBox.Show("None of applications were selected. Abort Execution?", "Warning", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) _
                               = Windows.Forms.DialogResult.No Then Exit Sub
        Else
            Dim s As String = lvApplications.SelectedItems.Item(0).Text
            ' The path sits right after its name, e.g. name at 4 gives path at 5.
            Dim i As Integer = scDefaultApps.IndexOf(s) + 1
            sSelectedAppPath = scDefaultApps(i)
        End If
        Call UpdateIcons()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelApp.Click
        If lvApplications.SelectedItems.Count > 0 Then
            ' Its pair goes too, so an application added later under the same file name is found
            ' by its own path.
            scDefaultApps.RemoveRange(scDefaultApps.IndexOf(lvApplications.SelectedItems.Item(0).Text), 2)
            lvApplications.SelectedItems.Item(0).Remove()
        End If
        Call UpdateIcons()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErase.Click
        lvApplications.Items.Clear()
        scDefaultApps.Clear()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddApp.Click
        ' Show FILE Selection dialog:
        If ofdSelectDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim selectedPath As String = ofdSelectDialog.FileName
        ' Keeps the text after the last separator, e.g. "C:\Tools\app.exe" gives "app.exe".
        Dim fileName As String = selectedPath.Remove(0, selectedPath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
        lvApplications.Items.Add(fileName)
        ' Name first and then path, so the pair order the lookups rely on holds.
        scDefaultApps.Add(fileName)
        scDefaultApps.Add(selectedPath)
        Call UpdateIcons()
    End Sub

    Private Sub InstalledApps_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim i As Integer
        Dim PFile As StreamWriter
        ' Overwrites the file on every close, whether OK or Cancel closed the form.
        PFile = New StreamWriter(ConfigDir & "applications.cfg")
        For Each item As ListViewItem In lvApplications.Items
            ' Each row becomes two lines, name and then path, the same pair layout as
            ' scDefaultApps.
            PFile.WriteLine(item.Text)
            i = scDefaultApps.IndexOf(item.Text) + 1
            PFile.WriteLine(scDefaultApps(i))
        Next
        PFile.Flush()
        PFile.Close()
    End Sub
End Class
