' Each test starts the program at its entry point, on a thread of its own, as the program starts,
' with the stand-ins' environment variables, and works its window through Invoke.
Public Class RecorderTests
    Implements IDisposable

    Private ReadOnly nowPlaying As String = IO.Path.GetTempFileName()
    Private program As Threading.Thread

    Public Sub New()
        Environment.SetEnvironmentVariable("ITUNES_NOWPLAYING", nowPlaying)
        ' Environment variables are process-wide, so each test resets them; a cleared WAVEIN_WAV
        ' makes the recording input silent unless the test sets a file.
        Environment.SetEnvironmentVariable("WAVEIN_WAV", Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToArray copies the list first, since closing forms changes Application.OpenForms;
        ' BeginInvoke runs Close on the program's own thread, and it needs a created handle.
        For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(open) open.IsHandleCreated).ToArray()
            form.BeginInvoke(New Action(AddressOf form.Close))
        Next
        ' A program thread that hasn't ended within 10 s fails the test instead of leaving a
        ' window behind.
        If program IsNot Nothing Then Assert.True(program.Join(10000))
    End Sub

    ' Polls until found gives something other than Nothing, for 10 s at the most.
    Private Shared Function WaitFor(Of T)(ByVal found As Func(Of T)) As T
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While watch.ElapsedMilliseconds < 10000
            Dim value As T = found()
            ' A value type is never Nothing, so callers that wait on a Boolean map it to a string
            ' or Nothing first.
            If value IsNot Nothing Then Return value
            Threading.Thread.Sleep(100)
        End While
        Throw New TimeoutException()
    End Function

    Private Shared Function OpenForm(ByVal text As String) As Form
        Return WaitFor(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(form) form.Text = text AndAlso form.IsHandleCreated))
    End Function

    Private Sub Run()
        ' Main runs on this thread, which owns the program's windows and message loop; the test
        ' thread reaches them only through Invoke and BeginInvoke.
        program = New Threading.Thread(Sub() GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, Nothing))
        program.Start()
    End Sub

    Private Function Start() As frmMain
        Run()
        ' Waiting for the handle matters because Invoke fails on a form whose handle isn't created
        ' yet.
        Return WaitFor(Function() Application.OpenForms.OfType(Of frmMain).FirstOrDefault(Function(form) form.IsHandleCreated))
    End Function

    Private Shared Function OnWindow(Of T)(ByVal window As Form, ByVal read As Func(Of T)) As T
        ' Invoke runs read on the window's thread and returns Object, which is cast back to T.
        Return CType(window.Invoke(read), T)
    End Function

    ' A looped input whose left channel peaks at 80% of full scale and its right at 40%.
    Private Shared Function LoudWav() As String
        Dim path As String = IO.Path.GetTempFileName()
        Using wav As New IO.BinaryWriter(IO.File.Create(path))
            wav.Write("RIFF".ToCharArray())
            ' 4410 frames of 4 bytes each (two 16-bit channels) is 0.1 s at 44100 Hz; the RIFF
            ' size is the 36 header bytes after it plus the data.
            wav.Write(36 + 4 * 4410)
            wav.Write("WAVEfmt ".ToCharArray())
            wav.Write(16)
            wav.Write(CShort(1))
            wav.Write(CShort(2))
            wav.Write(44100)
            wav.Write(4 * 44100)
            wav.Write(CShort(4))
            wav.Write(CShort(16))
            wav.Write("data".ToCharArray())
            wav.Write(4 * 4410)
            For frame As Integer = 0 To 4409
                Dim sign As Short = If(frame Mod 100 < 50, 1S, -1S)
                wav.Write(sign * 26214S)
                wav.Write(sign * 13107S)
            Next
        End Using
        Return path
    End Function

    Private Shared Function Needles(ByVal window As frmMain) As Double()
        Return OnWindow(window, Function() New Double() {
            window.GaugeControl2.CircularScales("Scale1").Pointers(0).Value,
            window.GaugeControl3.CircularScales("Scale1").Pointers(0).Value})
    End Function

    <Fact>
    Public Sub StartsBehindTheTrial()
        Dim window As frmMain = Start()
        Assert.EndsWith("- Trial", OnWindow(window, Function() window.Text))
        Assert.True(OnWindow(window, Function() window.LinkLabel1.Visible))
        Assert.Equal("Left Right", OnWindow(window, Function() window.Label3.Text & " " & window.Label7.Text))
    End Sub

    <Fact>
    Public Sub NeedlesFollowTheInput()
        Dim window As frmMain = Start()
        Threading.Thread.Sleep(1000)
        Assert.Equal(New Double() {0, 0}, Needles(window))
        window.Invoke(New Action(AddressOf window.Close))
        Assert.True(program.Join(10000))

        Environment.SetEnvironmentVariable("WAVEIN_WAV", LoudWav())
        window = Start()
        Threading.Thread.Sleep(1000)
        Assert.Equal(New Double() {79, 39}, Needles(window))
    End Sub

    <Fact>
    Public Sub EndsWhenITunesIsNotInstalled()
        Environment.SetEnvironmentVariable("ITUNES_NOWPLAYING", Nothing)
        Dim thrown As Exception = Nothing
        Dim record As New Threading.ThreadExceptionEventHandler(Sub(sender, e) thrown = e.Exception)
        AddHandler Application.ThreadException, record
        Run()
        ' The test expects a window titled Error and, once it is closed, the program thread to end
        ' with nothing reaching Application.ThreadException.
        Dim message As Form = OpenForm("Error")
        message.Invoke(New Action(AddressOf message.Close))
        Assert.True(program.Join(10000))
        RemoveHandler Application.ThreadException, record
        Assert.Null(thrown)
    End Sub

    <Fact>
    Public Sub AboutOpensAndItsButtonClosesIt()
        Dim window As frmMain = Start()
        window.BeginInvoke(New Action(AddressOf window.ButtonItem1.PerformClick))
        Dim about As about = DirectCast(OpenForm("About"), about)
        ' about_Load builds this text from the assembly's title and version.
        Assert.Equal("iTunes Preview Recorder" & vbCrLf & "Version 1.0.0.0", OnWindow(about, Function() about.Label1.Text))
        about.Invoke(New Action(AddressOf about.Button1.PerformClick))
        WaitFor(Function() If(about.Visible, Nothing, "closed"))
    End Sub

    Private Shared Function Preview(ByVal fileName As String) As String
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "iTunes Previews", fileName)
    End Function

    Private Shared Function Status(ByVal window As frmMain) As String
        Return OnWindow(window, Function() window.LabelItem1.Text)
    End Function

    <Fact>
    Public Sub RecordsAPreviewIntoATaggedMp3OnlyWhenSwitchedOn()
        Environment.SetEnvironmentVariable("WAVEIN_WAV", LoudWav())
        Dim mp3 As String = Preview("Artist_A - Song A.mp3")
        ' A file left by an earlier run would otherwise pass the existence checks.
        If IO.File.Exists(mp3) Then IO.File.Delete(mp3)
        Dim window As frmMain = Start()
        ' The slash in the artist becomes an underscore in the file name, while the tag keeps it;
        ' Performers is joined back with a slash to compare.
        IO.File.WriteAllLines(nowPlaying, {"Song A", "Artist/A", "Album A"})
        Threading.Thread.Sleep(1000)
        Assert.False(IO.File.Exists(mp3))

        window.Invoke(New Action(AddressOf window.SwitchButtonItem1.PerformClick))
        Threading.Thread.Sleep(3000)
        IO.File.WriteAllText(nowPlaying, "")
        WaitFor(Function() If(Status(window).StartsWith("Saved"), "saved", Nothing))
        Dim tagged As TagLib.File = TagLib.File.Create(mp3)
        Assert.Equal({"Song A", "Artist/A", "Album A"}, {tagged.Tag.Title, String.Join("/", tagged.Tag.Performers), tagged.Tag.Album})
        Assert.InRange(tagged.Properties.Duration.TotalSeconds, 2.5, 3.5)
        IO.File.Delete(mp3)
    End Sub

    <Fact>
    Public Sub APreviewStillPlayingEndsAtItsLengthOnceAndSwitchingOffStopsFlashing()
        Dim window As frmMain = Start()
        ' With Timer4 set to 1 s, the test expects a track that keeps playing to be saved after
        ' about 1 s, hence the 0.5 to 1.5 s range, and only once.
        window.Invoke(New Action(Sub() window.Timer4.Interval = 1000))
        window.Invoke(New Action(AddressOf window.SwitchButtonItem1.PerformClick))
        Assert.True(OnWindow(window, Function() window.Timer3.Enabled))
        IO.File.WriteAllLines(nowPlaying, {"Song B", "Artist B", "Album B"})
        Threading.Thread.Sleep(3000)
        Assert.StartsWith("Saved Artist B - Song B.mp3", Status(window))
        Dim mp3 As String = Preview("Artist B - Song B.mp3")
        Assert.InRange(TagLib.File.Create(mp3).Properties.Duration.TotalSeconds, 0.5, 1.5)
        IO.File.Delete(mp3)

        window.Invoke(New Action(AddressOf window.SwitchButtonItem1.PerformClick))
        Assert.Equal("Automatic recording is off", Status(window))
        Assert.False(OnWindow(window, Function() window.Timer3.Enabled))
    End Sub

    <Fact>
    Public Sub HelpReturnsAndItsFileStandsBesideTheProgram()
        Dim window As frmMain = Start()
        ' Invoke blocks until the click handler returns, so the 5 s wait fails the test on a
        ' handler that never returns instead of hanging it.
        Assert.True(Task.Run(Sub() window.Invoke(New Action(AddressOf window.ButtonItem2.PerformClick))).Wait(5000))
        Assert.True(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "itunesrecorder.chm")))
    End Sub

    <Fact>
    Public Sub SoundControlRunsTheControlPanel()
        ' A Rundll32.exe first on PATH that runs the stand-in and keeps what it says in a file.
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim said As String = IO.Path.Combine(folder, "said")
        ' Resolved from the test's output folder up to the repository's stubs/path folder.
        Dim standIn As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/path/Rundll32.exe"))
        IO.File.WriteAllText(IO.Path.Combine(folder, "Rundll32.exe"), "#!/bin/sh" & vbLf & """" & standIn & """ ""$@"" > """ & said & """" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(folder, "Rundll32.exe")).WaitForExit()
        ' Prepending the folder makes this script the Rundll32.exe found first on PATH.
        Environment.SetEnvironmentVariable("PATH", folder & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Dim window As frmMain = Start()
        window.Invoke(New Action(AddressOf window.ButtonItem3.PerformClick))
        Assert.EndsWith("shell32.dll,Control_RunDLL mmsys.cpl", WaitFor(Function() If(IO.File.Exists(said), IO.File.ReadAllLines(said).FirstOrDefault(), Nothing)))
    End Sub
End Class
