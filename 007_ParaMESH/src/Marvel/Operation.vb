' Runs the application's long operations from the UI thread with one pattern: disable the open
' forms, show a WaitForm, start one of its background workers with a command string such as "READ"
' or "SAVESESSION", pump messages until the worker is no longer busy, then close or hide the wait
' form and re-enable the forms. Nested classes group working-directory tasks, file-existence
' checks, moving a restore file, session load and save, and dialog display. All of them read and
' change the shared Definition.Store, whose Directory, Save and Optimize values decide which
' branch runs. Freeze and Unfreeze are called as a pair around each blocking step, and Unfreeze
' re-enables every disabled form.
Imports System.IO
Namespace Marvel
Public Class Operation

    ''' <summary>
    ''' Asks to confirm only when a working folder is set and Save is on. Otherwise there is
    ''' nothing to lose, and closing goes ahead.
    ''' </summary>
    Public Shared Function CloseApplication() As Boolean
        With Definition.Store
            If .Directory.Length > 0 And .Save Then
                Return [Call].YesNo("00B08")
            End If
        End With
        Return True
    End Function
    ''' <summary>
    ''' Runs the "CLOSE" command on the configuration worker behind a wait form, whose text is
    ''' looked up in the store's message list. It may then restart the application, but only after
    ''' the user confirms.
    ''' </summary>
    Public Shared Sub CloseApplication(ByVal Form As Windows.Forms.Form, ByVal Restart As Boolean)
        Using Wait As New WaitForm(Definition.Store.MessageList.Item("00C05").Message)
            With Wait
                .Show(Form)
                With .Ext_Configuration
                    .RunWorkerAsync("CLOSE")
                    ' DoEvents keeps the wait form painted and lets the worker's events reach the
                    ' UI thread. The loop ends only after the worker has finished, so the Using
                    ' block disposes the wait form afterwards.
                    Do While .IsBusy
                        Windows.Forms.Application.DoEvents()
                    Loop
                End With
                .Close()
            End With
        End Using
        ' With AndAlso, the restart question is asked only when Restart is True.
        If Restart AndAlso [Call].YesNo("00B17", False) Then
            ' Clearing Save makes CloseApplication() return True without asking, so the save
            ' prompt is not raised again while the application restarts.
            Definition.Store.Save = False
            Windows.Forms.Application.Restart()
        End If
    End Sub
    ''' <summary>
    ''' Exits without going through CloseApplication(), so no confirmation is asked.
    ''' </summary>
    Public Shared Sub ForceShutDown()
        Windows.Forms.Application.Exit()
    End Sub
    ''' <summary>
    ''' Disables every open form that has a border and is not a WaitForm. Borderless forms and the
    ''' wait dialog stay usable. An exception on one form is swallowed so that the remaining forms
    ''' are still handled.
    ''' </summary>
    Public Shared Sub Freeze()
        For Each ChildForm As Windows.Forms.Form In Windows.Forms.Application.OpenForms
            Try
                If Not ChildForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None And Not TypeOf ChildForm Is WaitForm Then
                    ChildForm.Enabled() = False
                End If
            Catch Exception As System.Exception
            End Try
        Next ChildForm
    End Sub
    ''' <summary>
    ''' Store.Start is set before the worker runs the "START" command. No Freeze happens here, and
    ''' the wait text is literal rather than a message key.
    ''' </summary>
    Public Shared Sub Start(ByVal Form As Windows.Forms.Form)
        Definition.Store.Start = True
        Using Wait As New WaitForm("Please wait while ParaMESH is configured...")
            With Wait
                .Show(Form)
                With .Ext_Configuration
                    .RunWorkerAsync("START")
                    Do While .IsBusy
                        Windows.Forms.Application.DoEvents()
                    Loop
                End With
                .Close()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Re-enables any disabled open form, even one that Freeze did not disable. A per-form
    ''' exception is ignored in the same way as in Freeze.
    ''' </summary>
    Public Shared Sub Unfreeze()
        For Each ChildForm As Windows.Forms.Form In Windows.Forms.Application.OpenForms
            Try
                If Not ChildForm.Enabled Then
                    ChildForm.Enabled = True
                End If
            Catch Exception As System.Exception
            End Try
        Next ChildForm
    End Sub
    ''' <summary>
    ''' Runs the "ALL" command on the verify worker while other forms are frozen. The wait form is
    ''' hidden rather than closed, but the Using block still disposes it.
    ''' </summary>
    Public Shared Sub VerifyAll(ByVal Form As Windows.Forms.Form)
        Call Freeze()
        Using Wait As New WaitForm("00C07")
            With Wait
                .Show(Form)
                With .Ext_Verify
                    .RunWorkerAsync("ALL")
                    Do While .IsBusy
                        Windows.Forms.Application.DoEvents()
                    Loop
                End With
                .Hide()
            End With
        End Using
        Call Unfreeze()
    End Sub

    Public Class Directory

        Public Shared Sub Change(ByVal Form As Windows.Forms.Form)
            Call Change(Form, False)
        End Sub
        ''' <summary>
        ''' The single-argument overload passes AllowAdvanced as False. The dialog is modal and is
        ''' disposed when it closes.
        ''' </summary>
        Public Shared Sub Change(ByVal Form As Windows.Forms.Form, ByVal AllowAdvanced As Boolean)
            Using BrowseDirectory As New DirectoryForm(AllowAdvanced)
                BrowseDirectory.ShowDialog(Form)
            End Using
        End Sub
        ''' <summary>
        ''' Shows the directory dialog in its (True, True) mode and returns the checkbox state once
        ''' the dialog closes. The value is read inside Using, before the form is disposed.
        ''' </summary>
        Public Shared Function ChangeWithSample(ByVal Form As Windows.Forms.Form) As Boolean
            Using Warning As New DirectoryForm(True, True)
                With Warning
                    .ShowDialog()
                    Return .EnhancedCheckbox1.Checked()
                End With
            End Using
        End Function
        Public Shared Sub LoadFiles(ByVal Form As Windows.Forms.Form)
            Call LoadFiles(Form, False)
        End Sub
        ''' <summary>
        ''' When QuietCall is False, the user may first copy the sample files. If a session file
        ''' exists in the working directory and the user accepts it, the session is loaded and the
        ''' file read is skipped. Otherwise the "READ" command runs on the file worker.
        ''' </summary>
        Public Shared Sub LoadFiles(ByVal Form As Windows.Forms.Form, ByVal QuietCall As Boolean)
            With Definition.Store
                If Not QuietCall Then
                    If ChangeWithSample(Form) Then
                        If System.IO.Directory.Exists(.Directory) Then
                            ' Copy replaces an existing ToSet with a free numbered sample-folder
                            ' name, so passing the current directory does not copy into it.
                            Call SampleFiles.Copy(Form, .Directory)
                        Else
                            Call SampleFiles.Copy(Form)
                        End If
                    End If
                End If
                If File.Exists(.Directory & "\session.txt") Then
                    If [Call].YesNo("00B02", "Path: " & .Directory) Then
                        Call Session.Load(Form)
                        ' Jumps past the read. Freeze has not run yet at this point, so no
                        ' Unfreeze is needed.
                        GoTo JUMP
                    End If
                End If
            End With
            Call Freeze()
            Using Wait As New WaitForm("00C03")
                With Wait
                    .Show(Form)
                    With .Ext_File
                        .RunWorkerAsync("READ")
                        Do While .IsBusy
                            Windows.Forms.Application.DoEvents()
                        Loop
                    End With
                    .Close()
                End With
            End Using
            Call Unfreeze()
JUMP:
        End Sub
        ''' <summary>
        ''' Each overload shows a modal FilesForm, built from the given existing files and
        ''' whole-directory flag, and returns CheckedFiles. The list is read before the Using block
        ''' disposes the form.
        ''' </summary>
        Public Shared Function GetFileList(ByVal Form As Windows.Forms.Form) As List(Of String)
            Using Choose As New FilesForm
                With Choose
                    .ShowDialog(Form)
                    GetFileList = .CheckedFiles
                End With
            End Using
        End Function
        Public Shared Function GetFileList(ByVal Form As Windows.Forms.Form, ByVal WholeDirectory As Boolean) As List(Of String)
            Using Choose As New FilesForm(WholeDirectory)
                With Choose
                    .ShowDialog(Form)
                    GetFileList = .CheckedFiles
                End With
            End Using
        End Function
        Public Shared Function GetFileList(ByVal Form As Windows.Forms.Form, ByVal ExistingFiles As List(Of String)) As List(Of String)
            Using Choose As New FilesForm(ExistingFiles)
                With Choose
                    .ShowDialog(Form)
                    GetFileList = .CheckedFiles
                End With
            End Using
        End Function
        Public Shared Function GetFileList(ByVal Form As Windows.Forms.Form, ByVal ExistingFiles As List(Of String), ByVal WholeDirectory As Boolean) As List(Of String)
            Using Choose As New FilesForm(ExistingFiles, WholeDirectory)
                With Choose
                    .ShowDialog(Form)
                    GetFileList = .CheckedFiles
                End With
            End Using
        End Function
        ''' <summary>
        ''' Opens each chosen file that exists under the working directory with its associated
        ''' program. Missing files are skipped silently. A failure to start one file raises a
        ''' warning, and the loop goes on with the next file.
        ''' </summary>
        Public Shared Sub OpenFiles(ByVal Form As Windows.Forms.Form)
            For Each Item As String In GetFileList(Form)
                With Definition.Store
                    If File.Exists(Path.Combine(.Directory, Item)) Then
                        Try
                            System.Diagnostics.Process.Start(Path.Combine(.Directory, Item))
                        Catch Exception As System.Exception
                            Call [Call].Warning("00A15", "Path: " & Path.Combine(.Directory, Item))
                        End Try
                    End If
                End With
            Next Item
        End Sub
        ''' <summary>
        ''' Forms stay disabled while Instruction.RunModel runs and are re-enabled once it returns.
        ''' </summary>
        Public Shared Sub RunModel()
            Call Freeze()
            Call Instruction.RunModel()
            Call Unfreeze()
        End Sub
        Public Shared Sub SaveFiles(ByVal Form As Windows.Forms.Form)
            Call SaveFiles(Form, False)
        End Sub
        ''' <summary>
        ''' VerifyAll freezes and unfreezes on its own, so Freeze is called again for the "WRITE"
        ''' step. QuietCall suppresses both the completion warning and the offer to open the files.
        ''' </summary>
        Public Shared Sub SaveFiles(ByVal Form As Windows.Forms.Form, ByVal QuietCall As Boolean)
            Call VerifyAll(Form)
            Call Freeze()
            Using Wait As New WaitForm("00C04")
                With Wait
                    .Show(Form)
                    With .Ext_File
                        .RunWorkerAsync("WRITE")
                        Do While .IsBusy
                            Windows.Forms.Application.DoEvents()
                        Loop
                    End With
                    .Hide()
                End With
            End Using
            Call Unfreeze()
            If Not QuietCall Then
                Call [Call].Warning("00A14", "Directory: " & Definition.Store.Directory)
            End If
            ' AndAlso keeps the open-files question from appearing in quiet mode.
            If Not QuietCall AndAlso [Call].YesNo("00P12") Then
                Call OpenFiles(Form)
            End If
        End Sub

    End Class

    Public Class Exist

        Public Shared Function Help() As Boolean
            With Definition.Store
                Return File.Exists(.Environment.HelpFile)
            End With
        End Function
        ''' <summary>
        ''' When Optimize is off, the function reaches its end without a Return and yields False,
        ''' the Boolean default.
        ''' </summary>
        Public Shared Function Optimize() As Boolean
            With Definition.Store
                If .Optimize Then
                    Return File.Exists(.Optimizer.SourceFile)
                End If
            End With
        End Function
        ''' <summary>
        ''' Returns True when the optimizer source file exists and the optimizer reports a run
        ''' model. Otherwise the result depends only on whether the environment's executable exists
        ''' in the working directory.
        ''' </summary>
        Public Shared Function RunModel() As Boolean
            With Definition.Store
                If File.Exists(.Optimizer.SourceFile) AndAlso [Interface].[Call].Optimizer.IsRunModel() Then Return True
                Return File.Exists(Path.Combine(.Directory, .Environment.Executable))
            End With
        End Function

    End Class

    Public Class Restore

        ''' <summary>
        ''' The restore file is moved only when the chosen path exists. Cancelling the browser
        ''' leaves it in place. It becomes the session file of that directory, which replaces an
        ''' existing one and is offered (00B02) when the directory is next the working directory.
        ''' </summary>
        Public Shared Sub Move(ByVal Form As Windows.Forms.Form)
            ' The DirectoryForm is used only for its folder browser, which is rooted at the
            ' desktop.
            Using BrowseDirectory As New DirectoryForm(False)
                With BrowseDirectory.Ext_BrowseDirectory
                    .Description = "Browse to the directory where recovered session should be saved.  An existing session file will be overwritten."
                    .RootFolder = System.Environment.SpecialFolder.Desktop
                    .ShowDialog(Form)
                    If System.IO.Directory.Exists(.SelectedPath) Then
                        ' Copying with overwrite True and then deleting lets the restore file
                        ' replace an existing session file. If the copy throws, the delete is not
                        ' reached and the restore file is kept.
                        File.Copy(Instruction.RestoreFile, Path.Combine(.SelectedPath, Instruction.SessionFile), True)
                        File.Delete(Instruction.RestoreFile)
                    End If
                End With
            End Using
        End Sub

    End Class

    Public Class SampleFiles

        ''' <summary>
        ''' Both shorter overloads start the suffix counter at 1, and an empty ToSet means the
        ''' default sample folder.
        ''' </summary>
        Public Shared Sub Copy(ByVal Form As Windows.Forms.Form)
            Call Copy(Form, "", 1)
        End Sub
        Public Shared Sub Copy(ByVal Form As Windows.Forms.Form, ByVal ToSet As String)
            Call Copy(Form, ToSet, 1)
        End Sub
        Public Shared Sub Copy(ByVal Form As Windows.Forms.Form, ByVal ToSet As String, ByVal Count As Integer)
            If ToSet = "" Then ToSet = Instruction.DefaultSampleFolder
            ' Any existing target, including one the caller passed in, is replaced by the first
            ' free numbered name. For example, if the default folder and "_001" exist, the tries
            ' go to DefaultSampleFolder_001, then DefaultSampleFolder_002, which is used.
            Do While System.IO.Directory.Exists(ToSet)
                ToSet = Instruction.DefaultSampleFolder & Count.ToString("_000")
                Count += 1
            Loop
            ' Creation failure shows a warning and returns before Store.Directory is changed.
            If Not System.IO.Directory.Exists(ToSet) Then
                Try
                    System.IO.Directory.CreateDirectory(ToSet)
                Catch Exception As System.Exception
                    Call [Call].Warning("00A13", "Directory: " & ToSet)
                    Return
                End Try
            End If
            With Definition.Store
                ' The store points at the sample directory here, so the "READ" worker below loads
                ' the original sample files.
                .Directory = .Environment.SampleDirectory
                ' The new folder gets a copy of the sample files.
                For Each SampleFile As String In System.IO.Directory.GetFiles(.Directory)
                    File.Copy(SampleFile, Path.Combine(ToSet, Path.GetFileName(SampleFile)))
                Next
            End With
            Call Freeze()
            Using Wait As New WaitForm("00C06")
                With Wait
                    .Show(Form)
                    With .Ext_File
                        .RunWorkerAsync("READ")
                        Do While .IsBusy
                            Windows.Forms.Application.DoEvents()
                        Loop
                    End With
                    ' Only after the read finishes does the new copied folder become the working
                    ' directory.
                    Definition.Store.Directory = ToSet
                    .Close()
                End With
            End Using
            Call Unfreeze()
            ' Runs once Store.Directory already holds the new folder.
            Call Instruction.Directory.SetHistory()
        End Sub

    End Class

    Public Class Session

        ''' <summary>
        ''' Load and Save share one pattern: they freeze the forms and run "LOADSESSION" or
        ''' "SAVESESSION" on the configuration worker behind a wait form whose text comes from a
        ''' message key.
        ''' </summary>
        Public Shared Sub Load(ByVal Form As Windows.Forms.Form)
            Call Freeze()
            Using Wait As New WaitForm("00C09")
                With Wait
                    .Show(Form)
                    With .Ext_Configuration
                        .RunWorkerAsync("LOADSESSION")
                        Do While .IsBusy
                            Windows.Forms.Application.DoEvents()
                        Loop
                    End With
                    .Close()
                End With
            End Using
            Call Unfreeze()
        End Sub
        Public Shared Sub Save(ByVal Form As Windows.Forms.Form)
            Call Freeze()
            Using Wait As New WaitForm("00C10")
                With Wait
                    .Show(Form)
                    With .Ext_Configuration
                        .RunWorkerAsync("SAVESESSION")
                        Do While .IsBusy
                            Windows.Forms.Application.DoEvents()
                        Loop
                    End With
                    .Close()
                End With
            End Using
            Call Unfreeze()
        End Sub

    End Class

    Public Class Show

        ''' <summary>
        ''' Each dialog here is modal, owned by the given form, and disposed when it closes.
        ''' </summary>
        Public Shared Sub About(ByVal Form As Windows.Forms.Form)
            Using Message As New AboutForm
                Message.ShowDialog(Form)
            End Using
        End Sub
        Public Shared Sub Preference(ByVal Form As Windows.Forms.Form)
            Using Variable As New PreferenceForm
                Variable.ShowDialog(Form)
            End Using
        End Sub

        Public Class Environment

            Public Shared Sub One(ByVal ID As String, ByVal Owner As Windows.Forms.Form)
                Call One(ID, Owner, False)
            End Sub
            ''' <summary>
            ''' The two-argument overload passes Edit as False.
            ''' </summary>
            Public Shared Sub One(ByVal ID As String, ByVal Owner As Windows.Forms.Form, ByVal Edit As Boolean)
                Using Variable As New EnvironmentForm(ID, Edit)
                    Variable.ShowDialog(Owner)
                End Using
            End Sub

        End Class

        Public Class Help

            ''' <summary>
            ''' Shows the environment's help file in a window of its own, beside the program's.
            ''' </summary>
            Public Shared Sub Form()
                ' Not wrapped in Using, because a form shown modelessly is disposed by Windows
                ' Forms when it closes. The caller does not wait for it.
                Dim Help As New HelpForm(Definition.Store.Environment.HelpFile)
                Help.Show()
            End Sub
            ''' <summary>
            ''' Opens the help address with the system's default handler for web links.
            ''' </summary>
            Public Shared Sub Online()
                Process.Start("http://www.model-help.example/")
            End Sub

        End Class

        Public Class Parameter

            ''' <summary>
            ''' Shows the parameter identified by ID in a modal ParameterForm owned by Owner.
            ''' </summary>
            Public Shared Sub One(ByVal ID As String, ByVal Owner As Windows.Forms.Form)
                Using Variable As New ParameterForm(ID)
                    Variable.ShowDialog(Owner)
                End Using
            End Sub

        End Class

    End Class

End Class
End Namespace
