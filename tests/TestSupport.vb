Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading

''' <summary>
''' The program's forms are default instances, one per thread, and its state is module-wide, as in
''' the running program. So every test body runs on one thread (OnUi), where MainForm is loaded
''' once from a main.cfg in the test HOME (tests/run gives each run a fresh HOME).
''' </summary>
Friend Module TestSupport
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub OnUi(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Body()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         Done.Set()
                     End Try
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Public ReadOnly ConfigFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "DPC", "Config")

    ''' <summary>
    ''' A main.cfg as SaveConfig writes it: no welcome box, Winamp's path already asked for.
    ''' </summary>
    Public ReadOnly MainCfgLines As String() = {
        "False", "False", "False", "False", "False", "True", "False",
        "100", "100", "100", "100", "100", "100", "100", "100", "100",
        "False", "", "", "Verdana", "9", CStr(Color.Black.ToArgb), "0", "0", "True",
        "10", "10", "941", "725", "155", "130", "False", "True", "16",
        "77", "0", "171", "1", "121", "2", "83", "3", "57", "4", "49", "5", "29", "6",
        "0", "False", "True", "500", "5", "True",
        "False", "100", "100", "416", "500", "85", "135", "100", "80",
        "0", "1", "0", "1"}

    ''' <summary>
    ''' main.cfg as the first MainForm_Load left it (it ends with SaveConfig).
    ''' </summary>
    Public MainCfgAfterLoad As String()

    ''' <summary>
    ''' MainForm, loaded on the first call. Call on the UI thread (OnUi).
    ''' </summary>
    Public Function LoadedMainForm() As MainForm
        ' As My.Application does at start; without them Mono's ListView shows no groups.
        Application.EnableVisualStyles()
        Dim Form As MainForm = DynamicPlaylistCreator.My.MyProject.Forms.MainForm
        If Not Form.Visible Then
            Directory.CreateDirectory(ConfigFolder)
            If Not File.Exists(Path.Combine(ConfigFolder, "main.cfg")) Then
                File.WriteAllLines(Path.Combine(ConfigFolder, "main.cfg"), MainCfgLines)
            End If
            ' An exception in an event handler fails the test that raised the event.
            AddHandler Application.ThreadException, Sub(s, e) Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(e.Exception).Throw()
            Form.Show()
            Application.DoEvents()
            If MainCfgAfterLoad Is Nothing Then MainCfgAfterLoad = File.ReadAllLines(Path.Combine(ConfigFolder, "main.cfg"))
        End If
        Return Form
    End Function

    ''' <summary>
    ''' A path in this repository, found upwards from the test assembly.
    ''' </summary>
    Public Function RepoPath(ByVal Relative As String) As String
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(Dir, "stubs"))
            Dir = Path.GetDirectoryName(Dir.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return Path.Combine(Dir, Relative)
    End Function

    ''' <summary>
    ''' A folder of its own for a test's files.
    ''' </summary>
    Public Function NewTempFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "dpc-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' A small MP3 (five MPEG-1 Layer III frames) tagged through TagLib with an ID3v2 tag, or no
    ''' tag when Title is Nothing.
    ''' </summary>
    Public Function MakeMp3(ByVal PathToFile As String, Optional ByVal Title As String = Nothing, Optional ByVal Artist As String = "",
                            Optional ByVal Album As String = "", Optional ByVal Genre As String = "", Optional ByVal Year As UInteger = 0) As String
        Dim Frame(416) As Byte
        Frame(0) = &HFF : Frame(1) = &HFB : Frame(2) = &H90 : Frame(3) = &H64
        Using FS As New FileStream(PathToFile, FileMode.Create)
            For i As Integer = 1 To 5
                FS.Write(Frame, 0, Frame.Length)
            Next
        End Using
        If Title IsNot Nothing Then
            Using f = TagLib.File.Create(PathToFile)
                Dim t As TagLib.Tag = f.GetTag(TagLib.TagTypes.Id3v2, True)
                t.Title = Title
                t.Performers = {Artist}
                t.Album = Album
                t.Genres = {Genre}
                t.Year = Year
                f.RemoveTags(TagLib.TagTypes.Id3v1)
                f.Save()
            End Using
        End If
        Return PathToFile
    End Function

    ''' <summary>
    ''' Starts the Winamp stand-in with its state in a fresh folder and the given arguments.
    ''' </summary>
    Public Sub RunWinamp(ByVal Arguments As String)
        If Environment.GetEnvironmentVariable("DPC_WINAMP_DIR") Is Nothing Then
            Environment.SetEnvironmentVariable("DPC_WINAMP_DIR", NewTempFolder())
        End If
        PathToWinamp = RepoPath("stubs/windows/bin/winamp")
        Process.Start(PathToWinamp, Arguments).WaitForExit()
    End Sub
End Module
