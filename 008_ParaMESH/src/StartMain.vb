Imports System.IO
Imports System.Net

''' <summary>
''' Startup module that compares a version number read from the server with the one in the local
''' start file, offers to download and run a newer update, and then launches the core program.
''' </summary>
Module StartMain
    ' _Store: InternetCache is "" under Mono, then the temp path; on Windows the rooted InternetCache wins
    Private _
        _Address As String = My.Settings.Address,
        _Client As String = "",
        _ParaMESH As String = "core/ParaMESH_IO.exe",
        _Server As String = "",
        _Start As String = "ParaMESH_Start.txt",
        _Store As String = Path.Combine(Path.GetTempPath(), Environment.GetFolderPath(Environment.SpecialFolder.InternetCache), "ParaMESH_Update.exe"),
        _Success As Boolean = True,
        _Wait As WaitForm = New WaitForm()
    ''' <summary>
    ''' Public and shared so that WaitForm can check IsBusy and refuse to close while a download is
    ''' still running.
    ''' </summary>
    Public _
        _Site As WebClient = New WebClient()
    ''' <summary>
    ''' On_Complete sets both flags. Acquire's wait loop polls _Finished, and _Downloaded records
    ''' whether the transfer ended without an error or a cancel.
    ''' </summary>
    Private _
        _Finished As Boolean = False,
        _Downloaded As Boolean = False

    ''' <summary>
    ''' The update check runs only when the start file exists in the current directory. The core
    ''' program is launched only if _Success is still True, so a failed install leads to the second
    ''' message instead of the launch.
    ''' </summary>
    Public Sub Main()
        _
            If (File.Exists(_Start)) Then Update()

        _
            If (_Success AndAlso File.Exists(_ParaMESH)) Then
            Using _
                Application = New Process()
                With _
                    Application
                    With _
                        .StartInfo
                        ' The full path is resolved first so that the working directory becomes
                        ' the core folder, not the launcher's folder.
                        .FileName = Path.GetFullPath(_ParaMESH)
                        .WorkingDirectory = Path.GetDirectoryName(.FileName)
                    End With
                    .Start()
                End With
            End Using
        ElseIf Not(File.Exists(_ParaMESH)) Then
            MsgBox("Your ParaMESH installation is corrupt.  Please reinstall the " _
                   & "application.  Visit ParaMESH online to download the installation files.")
            Try
                Process.Start("http://www.paramesh.example/")
            Catch e As Exception
            End Try
        Else
            If (MsgBox("The update could not be installed.  Visit ParaMESH online to download " _
                           & "and manually install the update if this problem persists.  " _
                           & "Click OK to visit ParaMESH online.", MsgBoxStyle.OkCancel, "ParaMESH") = MsgBoxResult.Ok) Then
                Try
                    Process.Start("http://www.paramesh.example/")
                Catch e As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Update wires this handler to the client's progress event, and it copies the 0 to 100
    ''' percentage straight onto the wait form's bar.
    ''' </summary>
    Public Sub On_Update(sender As Object, e As DownloadProgressChangedEventArgs)
        _
            _
            _Wait.Bar_Status.Value = e.ProgressPercentage
    End Sub

    Private Sub On_Complete(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        _Downloaded = e.Error Is Nothing AndAlso Not e.Cancelled
        _Finished = True
    End Sub

    ''' <summary>
    ''' If the user answers No, nothing is downloaded and the current _Success (True by default) is
    ''' returned, so Main still launches the program.
    ''' </summary>
    Public Function Acquire() As Boolean
        _
            _
            If (MsgBox("An update for ParaMESH is available.  Would you like to install it?", _
                       MsgBoxStyle.YesNo, "ParaMESH") = MsgBoxResult.Yes) Then
            With _
                _Wait
                .Show()
                .Box_Message.Text = "Please wait while ParaMESH downloads the update..."
            End With
            Try
                With _
                    _Site
                    .DownloadFileAsync(
                        New Uri(_Address & "/ParaMESH_Update." & _Server.ToString() & ".exe"), _Store)
                    ' DoEvents keeps the form and the client's events running on this thread. The
                    ' loop ends only once the completion handler has set _Finished and the client
                    ' is no longer busy. An exception here returns False without clearing
                    ' _Success.
                    While _
                        (.IsBusy OrElse Not _Finished)
                        _
                            _
                            Application.DoEvents()
                    End While
                End With
            Catch e As Exception
                Return False
            End Try
            ' A missing or zero-length file is treated like a failed download, and it sets
            ' _Success to False.
            If (_Downloaded AndAlso File.Exists(_Store) AndAlso New FileInfo(_Store).Length > 0) Then
                With _
                    _Wait
                    .Box_Message.Text = "Please wait while ParaMESH installs the update..."
                    Try
                        With _
                            .BackgroundWorker1
                            ' The worker runs the downloaded file and waits for it to exit. The
                            ' loop below keeps the UI responsive until the install finishes.
                            .RunWorkerAsync(_Store)
                            While _
                                _
                                (.IsBusy)
                                _
                                    Application.DoEvents()
                            End While
                        End With
                        .Hide()
                    Catch e As Exception
                        _Success = False
                        Return False
                    End Try
                End With
                Try
                    ' A failure to delete is ignored, so the program still launches.
                    File.Delete(_Store)
                Catch e As Exception
                End Try
            Else
                _Success = False
            End If
        End If
        Return _Success
    End Function

    ''' <summary>
    ''' The handlers are attached before any download can start. If either version line cannot be
    ''' read, the method exits quietly with _Success unchanged, and Main goes on to the normal
    ''' launch.
    ''' </summary>
    Public Sub Update()
        AddHandler _Site.DownloadProgressChanged, AddressOf On_Update
        AddHandler _Site.DownloadFileCompleted, AddressOf On_Complete
        Try
            Using _
                Value As StreamReader = New StreamReader(_Site.OpenRead(_Address & "/" & _Start))
                With _
                    Value
                    _Server = .ReadLine()
                    .Close()
                End With
            End Using
        Catch e As Exception
            Exit Sub
        End Try
        Try
            Using _
                Value As StreamReader = New StreamReader(_Start)
                With _
                    Value
                    _Client = .ReadLine()
                    .Close()
                End With
            End Using
        Catch e As Exception
            Exit Sub
        End Try
        _
            ' For example, a server line of "1.2" and a client line of "1.1" compare as 1.2 > 1.1,
            ' so Acquire runs. Equal, lower, empty or non-numeric values skip the update.
            If (Len(_Server) > 0 AndAlso IsNumeric(_Server) And Len(_Client) > 0 AndAlso IsNumeric(_Client) AndAlso Convert.ToDouble(_Server) > Convert.ToDouble(_Client)) Then _
            _Success = Acquire()
    End Sub

End Module
