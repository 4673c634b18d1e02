Imports System.IO

''' <summary>
''' The launcher (008, out/ParaMESH.exe) started as a user starts it, in a temporary install folder,
''' against the local update server (stubs/update). The update stand-in doubles as core/ParaMESH_IO.exe:
''' it writes ParaMESH_Start.txt into its working directory. Its message boxes are clicked with xdotool,
''' so no other test may show windows meanwhile.
''' </summary>
<CollectionDefinition("Launcher", DisableParallelization:=True), Collection("Launcher")>
Public Class LauncherTests
    Implements IDisposable

    ''' <summary>
    ''' Four folders above the test binaries' base directory. The launcher, its configuration and
    ''' the update stubs are read from out/ and stubs/ below it.
    ''' </summary>
    Private Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ''' <summary>
    ''' A new random folder under the system temp path for each test instance. Dispose deletes it
    ''' with everything the launcher wrote there.
    ''' </summary>
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Server is set only by tests that call Serve, and Launcher only by Start. Either may still be
    ''' Nothing when Dispose runs.
    ''' </summary>
    Private Server, Launcher As Process

    ''' <summary>
    ''' Lays out an install: the launcher at the root and the update executable as
    ''' core/ParaMESH_IO.exe. Starting the program therefore makes core/ParaMESH_Start.txt appear,
    ''' which is the sign every test polls for.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Install, "core"))
        File.Copy(Path.Combine(Repo, "out", "ParaMESH.exe"), Path.Combine(Install, "ParaMESH.exe"))
        File.Copy(Path.Combine(Repo, "stubs", "update", "ParaMESH_Update.1.4.exe"), Path.Combine(Install, "core", "ParaMESH_IO.exe"))
    End Sub

    <Fact>
    Public Sub WithoutStartFileTheProgramStartsInCore()
        ' No ParaMESH_Start.txt exists at the install root and no server runs, so the launcher has
        ' no version to compare before starting the program.
        Start()
        Assert.True(Written(Path.Combine(Install, "core", "ParaMESH_Start.txt")))
    End Sub

    <Fact>
    Public Sub NewerVersionIsAskedDownloadedAndInstalledBeforeTheProgramStarts()
        ' The root start file holds an older version than the one the test expects to be
        ' installed. After the Yes click it must read "1.4".
        File.WriteAllText(Path.Combine(Install, "ParaMESH_Start.txt"), "1.3")
        Serve(Path.Combine(Repo, "stubs", "update"))
        Start()
        Click("Yes")
        ' WaitForExit returns False if the launcher still runs after 30 s, which fails the test.
        ' Dispose then kills the process.
        Assert.True(Launcher.WaitForExit(30000))
        ' Trim ignores a trailing line break in what the launcher wrote.
        Assert.Equal("1.4", File.ReadAllText(Path.Combine(Install, "ParaMESH_Start.txt")).Trim())
        Assert.True(Written(Path.Combine(Install, "core", "ParaMESH_Start.txt")))
    End Sub

    <Fact>
    Public Sub SameVersionStartsTheProgramWithoutAsking()
        ' No Click follows, so the test passes only if the launcher starts the program without
        ' waiting on a message box.
        File.WriteAllText(Path.Combine(Install, "ParaMESH_Start.txt"), "1.4")
        Serve(Path.Combine(Repo, "stubs", "update"))
        Start()
        Assert.True(Written(Path.Combine(Install, "core", "ParaMESH_Start.txt")))
    End Sub

    <Fact>
    Public Sub AnEmptyStartFileStartsTheProgramWithoutAsking()
        ' An empty start file is expected to be treated like a matching version, with no question
        ' asked.
        File.WriteAllText(Path.Combine(Install, "ParaMESH_Start.txt"), "")
        Serve(Path.Combine(Repo, "stubs", "update"))
        Start()
        Assert.True(Written(Path.Combine(Install, "core", "ParaMESH_Start.txt")))
    End Sub

    <Fact>
    Public Sub FailedDownloadShowsItsMessageAndStartsNothing()
        ' The site folder holds only a start file naming version 9. The server answers 404 to any
        ' other file the launcher requests, so the download after Yes cannot succeed.
        File.WriteAllText(Path.Combine(Install, "ParaMESH_Start.txt"), "1.3")
        Directory.CreateDirectory(Path.Combine(Install, "site"))
        File.WriteAllText(Path.Combine(Install, "site", "ParaMESH_Start.txt"), "9")
        Serve(Path.Combine(Install, "site"))
        Start()
        Click("Yes")
        ' Cancel dismisses the message that the failed download shows.
        Click("Cancel")
        Assert.True(Launcher.WaitForExit(30000))
        ' Checked only after the launcher has exited, so a late start of the program cannot slip
        ' past.
        Assert.False(File.Exists(Path.Combine(Install, "core", "ParaMESH_Start.txt")))
    End Sub

    <Fact>
    Public Sub MissingProgramShowsTheCorruptInstallationMessage()
        ' With the program removed, the launcher finds nothing to start in core/.
        File.Delete(Path.Combine(Install, "core", "ParaMESH_IO.exe"))
        Start()
        Click("OK")
        Assert.True(Launcher.WaitForExit(30000))
    End Sub

    ' Serves Folder on a free local port and points the launcher's Address setting at it.
    Private Sub Serve(ByVal Folder As String)
        ' Binding port 0 lets the OS pick a free port. The listener is stopped again before
        ' python3 binds that same port.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        ' Python's built-in http.server serves Folder on the loopback address only.
        Server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & Port & " --bind 127.0.0.1 --directory """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim Config As String = File.ReadAllText(Path.Combine(Repo, "out", "ParaMESH.exe.config"))
        ' Replace changes the configuration only where it holds exactly this address. Any other
        ' text leaves the launcher pointed at its usual server.
        File.WriteAllText(Path.Combine(Install, "ParaMESH.exe.config"), Config.Replace("http://www.paramesh.example/paramesh/update", "http://127.0.0.1:" & Port))
        ' Polls up to 100 times at 100 ms, about 10 s, until a TCP connection succeeds. If none
        ' does, the loop ends without an error and the test goes on.
        For Attempt As Integer = 1 To 100
            Try
                Using New Net.Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit Sub
            Catch e As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Private Sub Start()
        ' The working directory is the install folder, so the launcher finds its configuration and
        ' start file beside itself.
        Dim Info As New ProcessStartInfo("mono", "ParaMESH.exe") With {.UseShellExecute = False, .WorkingDirectory = Install}
        ' On Mono, Path.GetTempPath reads TMPDIR, so temporary files the launcher makes land in
        ' the install folder and are deleted with it.
        Info.EnvironmentVariables("TMPDIR") = Install
        Launcher = Process.Start(Info)
    End Sub

    ' Clicks the button named Name once it shows (Mono gives each button an X window named by its text).
    Private Shared Sub Click(ByVal Name As String)
        ' --sync makes xdotool wait until a visible window matches. The ^ and $ anchors make the
        ' name match exactly, not any window whose title merely contains it.
        Dim Search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --sync --onlyvisible --name ^" & Name & "$") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' If no window appears within 20 s, the search is killed. ReadLine then yields nothing and
        ' the assertion reports the button's name.
        If Not Search.WaitForExit(20000) Then Search.Kill()
        Dim Window As String = Search.StandardOutput.ReadLine()
        Assert.False(String.IsNullOrEmpty(Window), Name & " was never shown")
        ' Only the first matching window id is used. The pointer moves 10 px into it and presses
        ' button 1.
        Process.Start("xdotool", "mousemove --window " & Window & " 10 10 click 1").WaitForExit()
        ' Gives the dialog time to react to the click before the next search or assertion.
        Threading.Thread.Sleep(500)
    End Sub

    ''' <summary>
    ''' Polls 200 times at 100 ms, about 20 s, and returns as soon as the file exists. The parameter
    ''' named File hides System.IO.File, hence the full name.
    ''' </summary>
    Private Shared Function Written(ByVal File As String) As Boolean
        For Attempt As Integer = 1 To 200
            If System.IO.File.Exists(File) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The array may hold Nothing. Only processes that exist and still run are killed before
        ' the install folder is removed.
        For Each Started As Process In {Launcher, Server}
            If Started IsNot Nothing AndAlso Not Started.HasExited Then Started.Kill()
        Next
        Directory.Delete(Install, True)
    End Sub

End Class
