''' <summary>
''' A paged help window that shows one text at a time from a fixed array and keeps the shown index
''' in CurrentStep. Load sets the icon and shows the first text. Back and Next move the index by one
''' through ShowStep, which is where the labels and the two buttons are updated. Back and Next are
''' disabled at either end, so a click cannot go past the first or last text.
''' </summary>
Public Class Tutorial

    ''' <summary>
    ''' One text per step, each about one part of the main window.
    ''' </summary>
    Private ReadOnly Steps As String() = {
        "The tree on the left lists your library: all files, playlist restrictions, albums, groups, colours, artists, genres, the most played, ratings, years, extensions and folders. Click a category to list its tracks.",
        "The list in the middle shows the tracks of the chosen category. Double-click a track to open it; right-click it to play it with Winamp, rate it, colour it, move it to a group, edit its tags or remove it. The panel on the right tells about the track you click.",
        "Import tracks with File, Import Files or Import Location, and keep your library as a list with File, Save List. Edit, Settings changes how DPC looks and starts; the View menu shows the other windows and locks or resets this one.",
        "The Winamp panel at the top shows what Winamp is doing and plays, pauses, stops and winds the current track, with its position, the volume and the balance. Plst selection by Colors and Groups picks the colours and groups to enqueue; Random and Repeat set the order.",
        "The Enqueuing menu starts and stops filling Winamp's queue from your list, under the playlist restrictions. The tray icon's menu does the same and more while DPC is hidden."}
    ''' <summary>
    ''' Index of the text on screen; only ShowStep sets it, and Back and Next read it to find the
    ''' neighbouring step.
    ''' </summary>
    Private CurrentStep As Integer

    Private Sub Tutorial_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The icon is read at run time from the Graphics folder beside the executable.
        Icon = New Icon(Application.StartupPath & "\Graphics\icon0.ico")
        ShowStep(0)
    End Sub

    Private Sub ShowStep(ByVal StepIndex As Integer)
        CurrentStep = StepIndex
        ' Counts from 1 for the reader: with five texts, index 0 shows "Step 1 of 5" and index 4
        ' shows "Step 5 of 5".
        lblStep.Text = "Step " & (StepIndex + 1) & " of " & Steps.Length
        lblText.Text = Steps(StepIndex)
        ' Back is disabled on the first step and Next on the last, so the handlers below only ever
        ' pass indexes inside Steps.
        btnBack.Enabled = StepIndex > 0
        btnNext.Enabled = StepIndex < Steps.Length - 1
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
        ShowStep(CurrentStep - 1)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        ShowStep(CurrentStep + 1)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
