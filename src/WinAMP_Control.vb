''' <summary>
''' Talks to Winamp through its main window ("Winamp v1.x") with the messages Winamp documents for
''' other programs: WM_USER with an IPC id in lParam, and WM_COMMAND with a button id in wParam.
''' Files reach Winamp through its command line (PathToWinamp). With no Winamp window the messages
''' go to handle 0, do nothing and return 0.
''' </summary>
Module WinAMP_Control
    Private Const WinampClass As String = "Winamp v1.x"
    Private Const WM_USER As Integer = &H400
    Private Const WM_COMMAND As Integer = &H111

    Private Const IPC_GETVERSION As Integer = 0
    Private Const IPC_ISPLAYING As Integer = 104
    Private Const IPC_GETOUTPUTTIME As Integer = 105
    Private Const IPC_JUMPTOTIME As Integer = 106
    Private Const IPC_SETPLAYLISTPOS As Integer = 121
    Private Const IPC_SETVOLUME As Integer = 122
    Private Const IPC_SETPANNING As Integer = 123
    Private Const IPC_GETLISTLENGTH As Integer = 124
    Private Const IPC_GETLISTPOS As Integer = 125
    Private Const IPC_GETINFO As Integer = 126
    ''' <summary>
    ''' Given as the value of IPC_SETVOLUME or IPC_SETPANNING, reads the current one instead.
    ''' </summary>
    Private Const IPC_READ As Integer = -666

    Private Const BUTTON_PLAY As Integer = 40045
    Private Const BUTTON_PAUSE As Integer = 40046
    Private Const BUTTON_STOP As Integer = 40047
    Private Const BUTTON_NEXT As Integer = 40048

    ''' <summary>
    ''' The Winamp window handle, 0 when Winamp is not running.
    ''' </summary>
    Public Function WinAMP_FindWindow() As Integer
        Return FindWindow(WinampClass, "")
    End Function

    Private Function IPC(ByVal Id As Integer, Optional ByVal Value As Integer = 0) As Integer
        Return SendMessage(WinAMP_FindWindow(), WM_USER, Value, Id)
    End Function

    Private Sub Command(ByVal Id As Integer)
        SendMessage(WinAMP_FindWindow(), WM_COMMAND, Id, 0)
    End Sub

    ''' <summary>
    ''' "PLAYING", "PAUSED" or "STOPPED" (also when Winamp is not running).
    ''' </summary>
    Public Function WinAMP_GetStatus() As String
        Select Case IPC(IPC_ISPLAYING)
            Case 1
                Return "PLAYING"
            Case 3
                Return "PAUSED"
            Case Else
                Return "STOPPED"
        End Select
    End Function

    ''' <summary>
    ''' The version as Winamp gives it, e.g. &amp;H5066 gives "5.66".
    ''' </summary>
    Public Function WinAMP_GetVersion() As String
        Dim Ver As Integer = IPC(IPC_GETVERSION)
        Return Hex(Ver >> 12) & "." & Hex(Ver And &HFF)
    End Function

    ''' <summary>
    ''' The title of the Winamp window ("N. Track - Winamp"), "" when Winamp is not running.
    ''' </summary>
    Public Function WinAMP_GetWindowTitle() As String
        Dim Buffer As String = Space(512)
        Dim Length As Integer = GetWindowText(WinAMP_FindWindow(), Buffer, Buffer.Length)
        Return Buffer.Substring(0, Math.Max(0, Math.Min(Length, Buffer.Length)))
    End Function

    Public Sub WinAMP_Play()
        Command(BUTTON_PLAY)
    End Sub

    Public Sub WinAMP_Pause()
        Command(BUTTON_PAUSE)
    End Sub

    Public Sub WinAMP_Stop()
        Command(BUTTON_STOP)
    End Sub

    ''' <summary>
    ''' Pauses when playing, plays otherwise (resumes when paused).
    ''' </summary>
    Public Sub WinAMP_PlayPause()
        If WinAMP_GetStatus() = "PLAYING" Then WinAMP_Pause() Else WinAMP_Play()
    End Sub

    ''' <summary>
    ''' Fast forward (or rewind) by conf_FFFRJumpLen seconds, Times over; a rewind stops at the
    ''' track's start.
    ''' </summary>
    Public Sub WinAMP_FFFR(ByVal Forward As Boolean, Optional ByVal Times As Double = 1)
        Dim Position As Integer = WinAMP_GetPosition()
        If Position < 0 Then Exit Sub
        Dim Jump As Integer = CInt(conf_FFFRJumpLen * Times * 1000)
        WinAMP_JumpTo(Math.Max(0, If(Forward, Position + Jump, Position - Jump)))
    End Sub

    ''' <summary>
    ''' The current track as the window title names it ("N. Track - Winamp" gives "Track"), ""
    ''' when Winamp is not running or has no track.
    ''' </summary>
    Public Function WinAMP_GetCurrentTitle() As String
        Dim Title As String = WinAMP_GetWindowTitle()
        If Not Title.EndsWith(" - Winamp") Then Return ""
        Title = Title.Substring(0, Title.Length - " - Winamp".Length)
        Dim Dot As Integer = Title.IndexOf(". ")
        Return If(Dot >= 0, Title.Substring(Dot + 2), Title)
    End Function

    Public Sub WinAMP_Next()
        Command(BUTTON_NEXT)
    End Sub

    ''' <summary>
    ''' Position in the current track in ms, -1 when nothing plays.
    ''' </summary>
    Public Function WinAMP_GetPosition() As Integer
        Return IPC(IPC_GETOUTPUTTIME, 0)
    End Function

    ''' <summary>
    ''' Length of the current track in seconds, -1 when unknown.
    ''' </summary>
    Public Function WinAMP_GetLength() As Integer
        Return IPC(IPC_GETOUTPUTTIME, 1)
    End Function

    Public Sub WinAMP_JumpTo(ByVal Ms As Integer)
        IPC(IPC_JUMPTOTIME, Ms)
    End Sub

    ''' <summary>
    ''' Volume 0 to 255.
    ''' </summary>
    Public Function WinAMP_GetVolume() As Integer
        Return IPC(IPC_SETVOLUME, IPC_READ)
    End Function

    Public Sub WinAMP_SetVolume(ByVal Volume As Integer)
        IPC(IPC_SETVOLUME, Math.Max(0, Math.Min(255, Volume)))
    End Sub

    ''' <summary>
    ''' Panning -127 (left) to 127 (right), 0 centre.
    ''' </summary>
    Public Function WinAMP_GetPanning() As Integer
        Return IPC(IPC_SETPANNING, IPC_READ)
    End Function

    Public Sub WinAMP_SetPanning(ByVal Panning As Integer)
        IPC(IPC_SETPANNING, Math.Max(-127, Math.Min(127, Panning)))
    End Sub

    Public Function WinAMP_GetListLength() As Integer
        Return IPC(IPC_GETLISTLENGTH)
    End Function

    ''' <summary>
    ''' Index (from 0) of the current track in Winamp's playlist.
    ''' </summary>
    Public Function WinAMP_GetListPos() As Integer
        Return IPC(IPC_GETLISTPOS)
    End Function

    Public Sub WinAMP_SetListPos(ByVal Index As Integer)
        IPC(IPC_SETPLAYLISTPOS, Index)
    End Sub

    ''' <summary>
    ''' Sample rate in kHz.
    ''' </summary>
    Public Function WinAMP_GetSampleRate() As Integer
        Return IPC(IPC_GETINFO, 0)
    End Function

    ''' <summary>
    ''' Bitrate in kbps.
    ''' </summary>
    Public Function WinAMP_GetBitrate() As Integer
        Return IPC(IPC_GETINFO, 1)
    End Function

    ''' <summary>
    ''' Adds the file to the end of Winamp's playlist (Winamp's "/ADD" command line).
    ''' </summary>
    Public Sub WinAMP_Enqueue(ByVal PathToFile As String)
        Process.Start(PathToWinamp, "/ADD """ & PathToFile & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' Makes Winamp play the files now, in place of its playlist.
    ''' </summary>
    Public Sub WinAMP_PlayFiles(ByVal PathsToFiles As List(Of String))
        Process.Start(PathToWinamp, """" & String.Join(""" """, PathsToFiles) & """").WaitForExit()
    End Sub
End Module
