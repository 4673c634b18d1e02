' Sets up the application and keeps its shared state on disk. It reads the configuration file and
' loads each environment's definitions, turning old text-format files into XML as it goes. It lets
' the user pick an environment, reads and writes the parameter files in the working directory,
' runs the model, and saves or restores sessions. All shared state lives in Definition.Store, and
' problems collect in Error.Warning between a Reset and a Show. Start has to run first, because
' SelectEnvironment and the Directory and Session routines rely on the environments and working
' directory it prepares.
Namespace Marvel
    Public Class Instruction
        ''' <summary>
        ''' A relative name, so File.Exists and the XML reader resolve it against the process's
        ''' current directory, not the working directory held in Definition.Store.
        ''' </summary>
        Public Shared ReadOnly Property ConfigFile() As String
            Get
                Return "ParaMESH_IO.xml"
            End Get
        End Property
        Public Shared ReadOnly Property DefaultSampleFolder() As String
            Get
                ' Built fresh on each access from the current user's desktop path plus a fixed
                ' subfolder name; nothing here creates the folder.
                Return System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory), "ParaMESH_Sample")
            End Get
        End Property
        ''' <summary>
        ''' Relative like ConfigFile, so the restore file sits beside the configuration, while
        ''' SessionFile is always combined with the working directory by the Session class.
        ''' </summary>
        Public Shared ReadOnly Property RestoreFile() As String
            Get
                Return "restore.xml"
            End Get
        End Property
        ''' <summary>
        ''' A bare name that Session.Read and Session.Write join onto Definition.Store.Directory, so
        ''' each working directory keeps its own session file.
        ''' </summary>
        Public Shared ReadOnly Property SessionFile() As String
            Get
                Return "ParaMESH.xml"
            End Get
        End Property
        ''' <summary>
        ''' Save is left as it is: after the critical error window's button it stays False, so the
        ''' shutdown that follows asks nothing more.
        ''' </summary>
        Public Shared Sub Close()
            ' The extension is upper-cased so the match ignores case; ConfigFile is ".xml", so the
            ' settings are written back to the same file Start read.
            Select Case System.IO.Path.GetExtension(Instruction.ConfigFile).ToUpper
                Case ".XML"
                    IO.XML.Setting.Write(Instruction.ConfigFile)
            End Select
        End Sub
        ''' <summary>
        ''' Fills in the text for each message code used across the application, for example 00C12
        ''' for the wait window in RunModel and 00D01 for the environment prompt in
        ''' SelectEnvironment. The letter after "00" groups the codes by kind, judging by their
        ''' texts: A for errors and notices, B for yes/no questions, C for wait texts, D for choice
        ''' prompts, and so on. Numbers skipped here, such as 00A21 or 00A36, get no text from this
        ''' method.
        ''' </summary>
        Public Shared Sub GetMessages()
            With Definition.Store
                .MessageList("00A01").Message = "The preferred view could not be loaded.  ParaMESH will load the text-based view, from which the form-based view can be loaded."
                .MessageList("00A02").Message = "No environments have been defined.  Please install an expansion set or define a new environment.  ParaMESH cannot be started."
                .MessageList("00A03").Message = "ParaMESH has discovered a shared configuration variable.  The duplicate variable has not been stored."
                .MessageList("00A04").Message = "ParaMESH has discovered a broken variable reference.  The value has not been saved."
                .MessageList("00A05").Message = "An environment could not be loaded.  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."
                .MessageList("00A06").Message = "A critical system file does not exist.  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."
                .MessageList("00A07").Message = "A critical system file appears to be corrupt.  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."
                .MessageList("00A08").Message = "ParaMESH has encountered an error while reading a value.  Default values will be used.  A copy of the original source file has been saved."
                .MessageList("00A09").Message = "The file does not exist.  Default values will be used."
                .MessageList("00A10").Message = "ParaMESH could not format the value.  The value has not been saved."
                .MessageList("00A11").Message = "The working directory does not exist.  The parameter files cannot be loaded."
                .MessageList("00A12").Message = "The working directory does not exist.  The parameter files cannot be saved."
                .MessageList("00A13").Message = "An error has occured.  ParaMESH cannot create the directory."
                .MessageList("00A14").Message = "The parameter files have been saved successfully."
                .MessageList("00A15").Message = "The parameter file could not be opened."
                .MessageList("00A16").Message = "A task was terminated prematurely.  Any files or processes associated with this task may be corrupt, and may cause ParaMESH to become unstable.  Consider starting a new instance the application, before closing this one and before saving your parameter files.  Your changes may be lost."
                .MessageList("00A17").Message = "The parameter file appears to be corrupt.  Default values will be used."
                .MessageList("00A18").Message = "Access to the file has been denied.  The file cannot be loaded or saved.  Ensure that the file is not being used by another application."
                .MessageList("00A19").Message = "A section could not be found in the parameter file.  Default values will be used."
                .MessageList("00A20").Message = "A system array has become corrupt and cannot be passed to the extension.  A process may not have terminated normally."
                .MessageList("00A22").Message = "An extension process has not terminated normally.  Contact your ParaMESH administrator if this problem persists."
                .MessageList("00A23").Message = "The parameter file could not be displayed.  Reinstall the environment extension or contact your ParaMESH administrator for more support."
                .MessageList("00A24").Message = "An error occured while extracting the package.  Ensure the package has been properly compiled, and that it is compatible with ParaMESH."
                ' Retired codes still get placeholder text, so a lookup by an old code still finds
                ' an entry.
                .MessageList("00A25").Message = "[depreciated: was callwarnlist label]"
                .MessageList("00A26").Message = "The parameter bound could not be extracted.  Associated values may not be retrievable."
                .MessageList("00A27").Message = "The bound could not be expressed.  Associated fields may not exist."
                .MessageList("00A28").Message = "The bound could not be created.  The maximum number of allowed bounds has been reached."
                .MessageList("00A29").Message = "The value has been saved, but has not been defined.  ParaMESH may not be able to verify the value."
                .MessageList("00A30").Message = "The lower bound of the parameter has been reached.  The bound cannot be removed."
                .MessageList("00A31").Message = "ParaMESH could not populate the bound.  A manual bound operation may be required."
                .MessageList("00A32").Message = "The parameter files are not defined and cannot be loaded.  Please reinstall or redefine the environment, or contact your ParaMESH administrator for more support."
                .MessageList("00A33").Message = "The form could not be populated.  The file definition does not exist.  Contact your ParaMESH administrator if this problem persists."
                .MessageList("00A34").Message = "Windows could not execute the program."
                .MessageList("00A35").Message = "You must reopen this window for the changes to take effect."
                .MessageList("00A37").Message = "The help file cannot be found."
                .MessageList("00A38").Message = "No parameter files have been defined.  Please install an expansion set.  ParaMESH cannot start."
                .MessageList("00A39").Message = "No files were selected.  Choose which files to open or close the main window to close ParaMESH."
                .MessageList("00A40").Message = "[depreciated: was preferences label]"
                .MessageList("00A41").Message = "[depreciated: was preferences label]"
                .MessageList("00A42").Message = "[depreciated: was paracheck preferences label]"
                .MessageList("00A43").Message = "[depreciated: was optimize preferencese label]"
                .MessageList("00A44").Message = "Browse to the directory where the files exist, or select a directory from the drop-down list."
                .MessageList("00A45").Message = "The working directory has not been chosen or does not exist.  The files cannot be loaded."
                .MessageList("00A46").Message = "ParaMESH cannot call an extension.  There is an error in the definition of the file.  Reinstall the extension or contact your ParaMESH administrator for more support."
                .MessageList("00A47").Message = "ParaMESH cannot find an extension.  Ensure that the extension has been correctly installed and that the file exists, or remove the file from the extension list.  This process may not terminate normally."
                .MessageList("00A48").Message = "The form-based view can only be supported by an extension.  The active environment is not an extension and does not support the form-based view."
                .MessageList("00A49").Message = "ParaMESH must update your existing preferences file to an updated format.  Your preferences will not be reset."
                .MessageList("00A50").Message = "ParaMESH must update your existing environment file to an updated format."
                .MessageList("00A51").Message = "ParaMESH must update your existing session file to an updated format.  Your settings will not be reset."
                .MessageList("00A52").Message = "You may delete the old session file.  A new one has been created in the same directory.  The old session file will not be used the next time ParaMESH is run."
                .MessageList("00A53").Message = "The working directory could not be recovered.  You will be prompted to select the working directory."
                .MessageList("00A54").Message = "You may delete the restored session file."
                .MessageList("00A55").Message = "No files have been defined for this environment.  Consider reinstalling the extension or redefining the environment.  ParaMESH cannot load the working directory."
                .MessageList("00A56").Message = "No files have been defined for this environment.  Consider reinstalling the extension or redefining the environment.  ParaMESH cannot save the working directory."
                .MessageList("00A57").Message = "The working directory does not exist.  This process may not terminate normally."
                .MessageList("00A58").Message = "Your directory history has been cleared."
                .MessageList("00A59").Message = "ParaCheck has been reset."
                .MessageList("00A60").Message = "The session cannot be completely restored.  The file dictionary of one of the components could not be found.  Consider replacing the invalid keys in the session file with ones that are supported by this environment, and reloading the file."
                .MessageList("00A61").Message = "This environment does not support any view-styles supported by ParaMESH.  Reinstall the environment's extension or contact your ParaMESH administrator for more support.  ParaMESH cannot be started."
                .MessageList("00A62").Message = "ParaMESH is trying to save a file using an outdated format.  The ASCII format is no longer supported.  Reconfigure the file to use the updated XML syntax.  The file cannot be saved."
                .MessageList("00A63").Message = "ParaMESH is trying to load a file using an outdated format.  The ASCII format is no longer supported.  Reconfigure the file to use the updated XML syntax.  The file cannot be loaded."

                ' The B codes are phrased as questions, so callers can ask the user to confirm
                ' before acting.
                .MessageList("00B01").Message = "ParaMESH has discovered a parameter file that may not be compatible with the active environment.  Would you like to continue loading the file?"
                .MessageList("00B02").Message = "Would you like to load your last session of ParaMESH?"
                ' 00B03 depreciated (was file overwrite)
                ' 00B04 depreciated (was file overwrite)
                .MessageList("00B05").Message = "ParaMESH was not shut down successfully.  Would you like to attempt a recovery of the lost session?"
                .MessageList("00B06").Message = "The restored session file will be deleted.  Would you like to save the file to an alternate directory?"
                ' 00B07 depreciated (was package overwrite)
                .MessageList("00B08").Message = "Do you wish to close ParaMESH?"
                .MessageList("00B09").Message = "The directory does not exist.  Would you like to create the directory?"
                .MessageList("00B10").Message = "Would you like to remove the directory from the directory history?"
                .MessageList("00B11").Message = "Would you like to load the sample files into the selected directory?  Click No to create a sample directory on your desktop."
                ' 00B12 depreciated, no longer a required question
                .MessageList("00B13").Message = "Closing this window may damage any files and processes associated with the active task.  ParaMESH may become unstable.  Do you wish to continue?"
                .MessageList("00B14").Message = "Would you like to save this session?  Saving your session will preserve your backup values and any default values that you have set."
                .MessageList("00B15").Message = "The bound will be permanently removed and cannot be restored, even by calling a restore process.  Do you wish to continue?"
                .MessageList("00B16").Message = "The process has completed.  Would you like to open the working directory?"
                .MessageList("00B17").Message = "Do you wish to restart ParaMESH?"
                .MessageList("00B18").Message = "This file may be incompatible with this version of ParaMESH.  Would you like to continue loading this file?"
                ' The two line breaks split the explanation from the closing question when the
                ' message is shown.
                .MessageList("00B19").Message = "An environment that no longer exists was used to create this session.  If you choose to continue loading this session, you will be prompted to select a new environment from a drop-down list.  The same or a similar environment may be listed under a different name." & vbNewLine & vbNewLine & _
                "Would you like to continue loading this session?"
                .MessageList("00B20").Message = "Closing this tab will not save your changes.  Would you like to save this file?"

                ' The C codes are short "please wait" lines shown while a long task runs.
                .MessageList("00C01").Message = "Please wait while ParaMESH is configured..."
                .MessageList("00C02").Message = "Please wait while another process is completed..."
                .MessageList("00C03").Message = "Please wait while ParaMESH loads the files..."
                .MessageList("00C04").Message = "Please wait while the parameter files are saved..."
                .MessageList("00C05").Message = "Please wait while ParaMESH saves your configuration..."
                .MessageList("00C06").Message = "Please wait while sample files are loaded..."
                .MessageList("00C07").Message = "Please wait while the parameter files are verified..."
                .MessageList("00C08").Message = "Please wait while ParaMESH loads your environment..."
                .MessageList("00C09").Message = "Please wait while the session is loaded, this may take a few minutes..."
                .MessageList("00C10").Message = "Please wait while the session is saved..."
                .MessageList("00C11").Message = "Please wait while ParaMESH builds the file forms..."
                .MessageList("00C12").Message = "Please wait while ParaMESH executes the process..."
                .MessageList("00C13").Message = "Please wait while ParaMESH builds the environment..."
                .MessageList("00C14").Message = "Please wait while ParaMESH saves the environment..."

                ' The D codes prompt the user to choose from a list; 00D01 is passed to the
                ' chooser in SelectEnvironment.
                .MessageList("00D01").Message = "Please select the modelling environment that you will use in this session."
                .MessageList("00D02").Message = "Please select the view-style that you will use in this session."
                .MessageList("00D03").Message = "Please select the parameter bound to remove."
                .MessageList("00D04").Message = "Please select which backup value to restore."
                .MessageList("00D05").Message = "Please select which Grid Output Point to display."
                .MessageList("00D06").Message = "Please select which Grouped Response Unit (GRU) to display."

                .MessageList("00E01").Message = "Please check the files you wish to load."

                .MessageList("00F01").Message = "Browse to the directory where the parameter files will be saved."

                ' The M codes cover model-specific counts and items: GRUs, option and control
                ' flags, hydrologic parameters and grid output points.
                .MessageList("00M01").Message = "A Grouped Response Unit (GRU) has not been selected."
                .MessageList("00M02").Message = "The maximum number of allowed Grouped Response Units (GRUs) has been reached.  Another GRU cannot be added."
                .MessageList("00M03").Message = "The selected Grouped Response Unit (GRU) cannot be deleted."
                .MessageList("00M04").Message = "Would you like to permanently delete the selected Group Response Unit (GRU)?"
                .MessageList("00M05").Message = "The number of Grouped Response Units (GRUs) could not be read.  Correct this value in the parameter file and try loading it again."
                .MessageList("00M06").Message = "The number of Option Flags in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."
                .MessageList("00M07").Message = "The number of GRU-Independent Hydrologic Parameters in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."
                .MessageList("00M08").Message = "The number of GRU-Dependent Hydrologic Parameters in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."
                ' msg 00M09 depreciated
                .MessageList("00M10").Message = "The number of Control Flags in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."
                .MessageList("00M11").Message = "The number of Grid Output Points in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."
                .MessageList("00M12").Message = "No Grid Output Points have been defined.  Would you like to create a new Grid Output Point?"

                ' The P codes deal with saving single values and turning off checks on them.
                .MessageList("00P02").Message = "You will have to save this session to save this value.  Otherwise, the value will not be saved when ParaMESH is closed."
                .MessageList("00P03").Message = "These values will no longer be verified by ParaMESH.  Do you wish to continue?"
                .MessageList("00P04").Message = "This value will no longer be verified by ParaMESH.  Do you wish to continue?"
                ' 00P05 depreciated (not used)
                ' 00P06 depreciated (not used)
                .MessageList("00P07").Message = "Would you like to load the ParaMESH sample set?"
                ' 00P08 depreciated (never implemented)
                ' 00P09 depreciated (never implemented)
                ' 00P10 depreciated (not used)
                ' 00P11 depreciated (never implemented)
                .MessageList("00P12").Message = "Would you like to open the saved files?  They will be opened using your default editor."
                ' 00P13 depreciated (never implemented)
                ' 00P14 depreciated (never implemented)
                ' 00P15 depreciated (never implemented)
            End With
        End Sub
        ''' <summary>
        ''' Tries two routes in order. If the optimizer's source file exists and the optimizer
        ''' agrees, the run is handed to it and the method returns. Otherwise it starts the
        ''' environment's executable from the working directory and waits for it to exit. If that
        ''' executable is missing, the method returns without any message.
        ''' </summary>
        Public Shared Sub RunModel()
            With Definition.Store
                If System.IO.File.Exists(.Optimizer.SourceFile) Then
                    If [Interface].Call.Optimizer.IsRunModel() Then
                        [Interface].Call.Optimizer.RunModel()
                        Exit Sub
                    End If
                End If
            End With
            ' The executable name from the environment is taken as relative to the working
            ' directory, the same folder the process is given as its working directory below.
            Dim Executable As String = System.IO.Path.Combine(Definition.Store.Directory, Definition.Store.Environment.Executable)
            If System.IO.File.Exists(Executable) Then
                ' The Using block disposes the wait window even if launching the model throws.
                Using WaitData As New WaitForm("00C12")
                    WaitData.Show()
                    Try
                        Using Model As New Process
                            With Model
                                With .StartInfo
                                    .FileName = Executable
                                    .WindowStyle = ProcessWindowStyle.Maximized
                                    .WorkingDirectory = Definition.Store.Directory
                                End With
                                .Start()
                                ' Polls until the model exits and pumps window messages meanwhile,
                                ' so the method returns only after the model has finished.
                                While Not .HasExited
                                    Application.DoEvents()
                                End While
                            End With
                        End Using
                    Catch ex As Exception
                        ' A failed launch, such as a file Windows cannot execute, is reported as
                        ' 00A34 with the executable name and the exception text.
                        Call Warning("00A34", "File: " + Definition.Store.Environment.Executable + ", " + ex.Message)
                    End Try
                    ' The window is closed on both the success and the exception path before the
                    ' Using block disposes it.
                    WaitData.Close()
                End Using
            End If
        End Sub
        ''' <summary>
        ''' Shows the environment names in the 00D01 chooser and stores the user's choice as the
        ''' active environment. The Boolean from Set is not checked, so a name that matches no
        ''' environment leaves EnvironmentID as it was.
        ''' </summary>
        Public Shared Sub SelectEnvironment()
            ' GetNames builds a new list on each call, so the names are collected twice here.
            If Instruction.Environment.GetNames().Count > 0 Then
                Instruction.Environment.Set([Call].Choose("00D01", Instruction.Environment.GetNames(), True))
            Else
                [Call].Warning("00A02")
                ' Clearing Start is how this method tells its caller the application cannot go on.
                Definition.Store.Start = False
            End If
        End Sub
        ''' <summary>
        ''' Runs at startup. It loads the configuration, converting the old text file if that is all
        ''' there is, and then loads every environment and file definition. Text-format definitions
        ''' are rewritten as XML files with the same base name.
        ''' </summary>
        Public Shared Sub Start()
            ' Empties the shared list so that the Show at the end reports only what this startup
            ' collected.
            Instruction.Error.Reset()

            ' OPEN AND READ THE CONFIGURATION FILE

            If System.IO.File.Exists(Instruction.ConfigFile) Then
                IO.XML.Setting.Read(Instruction.ConfigFile)
            ElseIf System.IO.File.Exists("ParaMESH_IO.txt") Then
                Call Warning("00A49", "File: ParaMESH_IO.txt")  ' You must update your configuration file.  It is now in XML format.
                IO.ASCII.Read("PARAMESH", "ParaMESH_IO.txt")
                IO.XML.Setting.Write(Instruction.ConfigFile)
            Else
                Call Warning("00A06", "File: " + Instruction.ConfigFile)  ' The configuration file could not be found.  ParaMESH cannot start without this file.
                Definition.Store.Start = False
                ' Leaving here skips the environment loading and the final Show, and Start = False
                ' tells the caller to stop.
                Exit Sub
            End If

            ' BUILD THE AVAILABLE ENVIRONMENTS

            With Definition.Store
                ' An empty list is reported here, but Start is not cleared; SelectEnvironment
                ' clears it when it finds no names.
                If .EnvironmentList.Count = 0 Then
                    Call Warning("00A02")  ' No environements were defined in the configuration file.  ParaMESH cannot be started.
                Else
                    ' READ THE AVAILABLE ENVIRONMENTS AND THEIR FILES

                    For Each ReadEnvironment As Definition.Environment In .EnvironmentList.Values
                        ' Picks the loader by the environment's source-file extension, ignoring
                        ' case. A DLL is initialized through the interface layer, XML is read
                        ' directly, and TXT is converted. Any other extension loads nothing, but
                        ' the file loop below still runs for that environment.
                        Select Case System.IO.Path.GetExtension(ReadEnvironment.SourceFile).ToUpper
                            Case ".DLL"
                                [Interface].Call.Environment.Initialize(ReadEnvironment)
                            Case ".XML"
                                IO.XML.Environment.Read(ReadEnvironment)  'Nolonger reads the files
                            Case ".TXT"
                                Call Warning("00A50", "File: " + ReadEnvironment.SourceFile)  'Environment file was upgraded (convert other formats to XML)
                                IO.ASCII.Read("ENVIRONMENT", ReadEnvironment.SourceFile, ReadEnvironment)
                                ' The XML copy goes beside the text file with only the extension
                                ' changed, for example "mesh.txt" becomes "mesh.xml".
                                IO.XML.Environment.Write(ReadEnvironment, System.IO.Path.ChangeExtension(ReadEnvironment.SourceFile, ".xml"))
                                IO.XML.Setting.Write(Instruction.ConfigFile) ' updates the configuration file with the new format
                        End Select
                        ' Each file definition is dispatched by its own source-file extension,
                        ' whatever the format of the environment that owns it.
                        For Each ReadFile As Definition.File In ReadEnvironment.FileList.Values
                            Select Case System.IO.Path.GetExtension(ReadFile.SourceFile).ToUpper
                                Case ".XML"
                                    IO.XML.File.Read(ReadEnvironment, ReadFile)
                                Case ".TXT"
                                    ' For each text-format file, the file's XML, its environment's
                                    ' XML and the configuration are all written out. An
                                    ' environment with several such files therefore has its
                                    ' environment and configuration files rewritten once per file.
                                    IO.ASCII.Read("FILE", ReadFile.SourceFile, ReadEnvironment, ReadFile)
                                    IO.XML.File.Write(ReadEnvironment, ReadFile, System.IO.Path.ChangeExtension(ReadFile.SourceFile, ".xml"))
                                    IO.XML.Environment.Write(ReadEnvironment, System.IO.Path.ChangeExtension(ReadEnvironment.SourceFile, ".xml"))
                                    IO.XML.Setting.Write(Instruction.ConfigFile) ''not the best way to manage, it is save 3 times
                            End Select
                        Next

                    Next ReadEnvironment
                End If
            End With
            ' Shows whatever the readers and converters added to the shared list during this
            ' startup.
            Instruction.Error.Show()
        End Sub
        ''' <summary>
        ''' Loads or saves the parameter files of the active environment in
        ''' Definition.Store.Directory, and keeps the list of recently used directories.
        ''' </summary>
        Public Class Directory
            ''' <summary>
            ''' Reads each file definition of the active environment by its Format value, not its
            ''' extension. A missing directory or an empty file list is added to the shared list,
            ''' and nothing is loaded.
            ''' </summary>
            Public Shared Sub Read()
                Instruction.Error.Reset()
                With Definition.Store
                    If Not System.IO.Directory.Exists(.Directory) Then
                        Instruction.Error.AppendCode("00A11", "Directory: " + .Directory)  ' The working directory does not exist.  The files can not be loaded.
                    ElseIf 0 = .Environment.FileList.Count Then
                        Instruction.Error.AppendCode("00A55", "Environment: " + .Environment.Name)
                    Else
                        For Each ReadFile As Definition.File In .Environment.FileList.Values
                            Select Case ReadFile.Format.ToUpper
                                Case "ASCII"
                                    ' ASCII files are no longer loaded; each one adds 00A63 with
                                    ' its name instead.
                                    Instruction.Error.AppendCode("00A63", "File: " + ReadFile.FileName)
                                Case "DLL"
                                    ' The interface layer gets the shared warning list so it can
                                    ' add its own problems before Show runs. It is called once for
                                    ' each DLL-format file, with the same argument each time.
                                    [Interface].Call.Environment.Read(Instruction.Error.Warning)
                                Case "XML"
                                    ' The file's path is its FileName joined to the working
                                    ' directory, so FileName is expected to be relative.
                                    IO.XML.Field.Read(System.IO.Path.Combine(.Directory, ReadFile.FileName), ReadFile)
                            End Select
                        Next

                    End If
                End With
                Instruction.Error.Show()
            End Sub
            ''' <summary>
            ''' Moves the current working directory to the front of the history, most recent first.
            ''' </summary>
            Public Shared Sub SetHistory()
                Instruction.Directory.SetHistory(Definition.Store.Directory)
            End Sub
            ''' <summary>
            ''' Removes the first entry equal to the given path, compared case-sensitively. If that
            ''' path is the current working directory, it goes back in at position 0; otherwise it
            ''' just drops out, which is how a single entry is deleted from the history. Later
            ''' duplicates of the path are not touched.
            ''' </summary>
            Public Shared Sub SetHistory(ByVal RemoveDirectory As String)
                With Definition.Store
                    With .History
                        If .Contains(RemoveDirectory) Then .Remove(RemoveDirectory)
                    End With
                    If RemoveDirectory = .Directory Then
                        .History.Insert(0, .Directory)
                    End If
                    ' Joining on ">" and splitting with RemoveEmptyEntries drops empty entries.
                    ' For example, {"", "C:\a", "C:\b"} becomes ">C:\a>C:\b" and then {"C:\a",
                    ' "C:\b"}. Because ">" cannot appear in a Windows path, real entries survive
                    ' intact.
                    .History = New List(Of String)(String.Join(">", .History.ToArray).Split(">".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                End With
            End Sub
            ''' <summary>
            ''' Mirrors Read but writes each file. A missing directory or an empty file list is
            ''' reported through Warning instead of being added to the shared list, and ASCII files
            ''' add 00A62 because they can no longer be saved.
            ''' </summary>
            Public Shared Sub Write()
                Instruction.Error.Reset()
                With Definition.Store
                    If Not System.IO.Directory.Exists(.Directory) Then
                        Call Warning("00A12", "Directory: " + .Directory) 'The working directory does not exist.  The files can not be saved.
                    ElseIf 0 = .Environment.FileList.Count Then
                        Call Warning("00A56", "Environment: " + .Environment.Name)
                    Else
                        For Each WriteFile As Definition.File In .Environment.FileList.Values
                            Select Case WriteFile.Format.ToUpper
                                Case "ASCII"
                                    Instruction.Error.AppendCode("00A62", "File: " + WriteFile.FileName)
                                Case "DLL"
                                    ' As with reading, the interface layer writes DLL-format files
                                    ' and can add problems to the same shared list.
                                    [Interface].Call.Environment.Write(Instruction.Error.Warning)
                                Case "XML"
                                    ' Writes to FileName joined to the working directory, the same
                                    ' path Read loads from.
                                    IO.XML.Field.Write(System.IO.Path.Combine(.Directory, WriteFile.FileName), WriteFile)
                            End Select
                        Next
                    End If
                End With
                Instruction.Error.Show()
            End Sub
        End Class
        Public Class Environment
            ''' <summary>
            ''' Returns the display names in the order the environment dictionary lists its values;
            ''' two environments with the same name give a duplicate entry.
            ''' </summary>
            Public Shared Function GetNames() As List(Of String)
                Dim Export As New List(Of String)
                For Each Store As Definition.Environment In Definition.Store.EnvironmentList.Values
                    Export.Add(Store.Name)
                Next
                Return Export
            End Function
            ''' <summary>
            ''' Searches by display name, not by key. The first environment whose Name matches
            ''' becomes active through its key, and the method returns True. With no match it
            ''' returns False and leaves EnvironmentID unchanged.
            ''' </summary>
            Public Shared Function [Set](ByVal Name As String) As Boolean
                With Definition.Store.EnvironmentList()
                    For Each ID In .Keys
                        If Name = .Item(ID).Name Then
                            Definition.Store.EnvironmentID = ID
                            Return True
                        End If
                    Next
                End With
                Return False
            End Function
        End Class
        ''' <summary>
        ''' Gathers problems from loaders and writers into one shared list, so a whole operation can
        ''' be reported at once. Callers run Reset, then one or more Append or AppendCode calls,
        ''' then Show.
        ''' </summary>
        Public Class [Error]
            ''' <summary>
            ''' Shared by every caller, and passed to the interface layer, so any code between a
            ''' Reset and a Show adds to the same report.
            ''' </summary>
            Public Shared Warning As New List(Of WarningCell)
            ''' <summary>
            ''' Copies the source file beside itself with its last extension replaced by ".bak",
            ''' overwriting any earlier backup. For example, "C:\w\run.ini" is copied to
            ''' "C:\w\run.bak". A path with no "." makes LastIndexOf return -1, and Substring then
            ''' throws.
            ''' </summary>
            Private Shared Sub Append(ByVal FullPath As String)
                System.IO.File.Copy(FullPath, FullPath.Substring(0, FullPath.LastIndexOf(".")) + ".bak", True)
            End Sub
            ''' <summary>
            ''' The Index is zero-based and shown one-based: Index 4 is reported as "Line {5}". The
            ''' source file is then backed up, as the 00A08 text promises.
            ''' </summary>
            Public Shared Sub Append(ByVal FullPath As String, ByVal Index As Integer)
                Instruction.Error.Warning.Add(New WarningCell("00A08", "Line {" + (Index + 1).ToString + "} of File: " + FullPath))
                Instruction.Error.Append(FullPath)
            End Sub
            ''' <summary>
            ''' The line and column are shown as given, without adding one, unlike the index
            ''' overload above.
            ''' </summary>
            Public Shared Sub Append(ByVal FullPath As String, ByVal Line As Integer, ByVal Column As Integer)
                Instruction.Error.Warning.Add(New WarningCell("00A08", "Column {" + Column.ToString + "} of Line {" + Line.ToString + "} of File: " + FullPath))
                Instruction.Error.Append(FullPath)
            End Sub
            ''' <summary>
            ''' For XML sources, the problem is located by node name rather than by line.
            ''' </summary>
            Public Shared Sub Append(ByVal FullPath As String, ByVal Node As String)
                Instruction.Error.Warning.Add(New WarningCell("00A08", "Node {" + Node + "} of File: " + FullPath))
                Instruction.Error.Append(FullPath)
            End Sub
            Public Shared Sub Append(ByVal FullPath As String, ByVal Node As String, ByVal Attribute As String)
                Instruction.Error.Warning.Add(New WarningCell("00A08", "Attribute {" + Attribute + "} of Node {" + Node + "} of File: " + FullPath))
                Instruction.Error.Append(FullPath)
            End Sub
            ''' <summary>
            ''' Adds an entry by code or text with no details; WarningCell decides how the string is
            ''' used.
            ''' </summary>
            Public Shared Sub AppendCode(ByVal MessageOrId As String)
                Instruction.Error.Warning.Add(New WarningCell(MessageOrId))
            End Sub
            Public Shared Sub AppendCode(ByVal MessageOrId As String, ByVal Details As String)
                Instruction.Error.Warning.Add(New WarningCell(MessageOrId, Details))
            End Sub
            Public Shared Sub Reset()
                Instruction.Error.Warning.Clear()
            End Sub
            ''' <summary>
            ''' Shows the whole list but does not clear it, so the next operation must call Reset
            ''' first or the same entries will be reported again.
            ''' </summary>
            Public Shared Sub Show()
                [Call].Warning(Instruction.Error.Warning)
            End Sub
        End Class
        ''' <summary>
        ''' Reads and writes the restore file, which sits beside the configuration rather than in
        ''' the working directory.
        ''' </summary>
        Public Class Restore
            Public Shared Sub Read()
                ' Once the restore file is read, Loaded is set, just as after a normal session
                ' read.
                IO.XML.Session.Read(Instruction.RestoreFile)
                Instruction.Session.Loaded = True
            End Sub
            Public Shared Sub Write()
                ' Writes the current session to the restore file using the same XML session writer
                ' as Session.Write.
                IO.XML.Session.Write(Instruction.RestoreFile)
            End Sub
        End Class
        Public Class Session
            ''' <summary>
            ''' Set once a session or a restore file has put its values into the fields, so that the
            ''' text-based view shows them rather than reading the files over them.
            ''' </summary>
            Public Shared Loaded As Boolean = False
            ''' <summary>
            ''' Reads ParaMESH.xml from the working directory. If that file is missing, it reads the
            ''' old session.txt, saves it as XML with Write, and deletes the text file if no
            ''' problems were listed. Loaded is set in both cases, even when the conversion reported
            ''' problems.
            ''' </summary>
            Public Shared Sub Read()
                Instruction.Error.Reset()
                If System.IO.File.Exists(System.IO.Path.Combine(Definition.Store.Directory, Instruction.SessionFile)) Then
                    IO.XML.Session.Read(System.IO.Path.Combine(Definition.Store.Directory, Instruction.SessionFile))
                Else
                    Call Warning("00A51", "Directory: " + Definition.Store.Directory)  'Session file was updated or does not exist.
                    IO.ASCII.Read("SESSION", System.IO.Path.Combine(Definition.Store.Directory, "session.txt"))
                    Write()
                    ' Only entries in the shared list, which Reset emptied at the top, can stop
                    ' the delete; a problem found while converting keeps the old file as a
                    ' fallback.
                    If Instruction.Error.Warning.Count = 0 Then
                        Try
                            System.IO.File.Delete(System.IO.Path.Combine(Definition.Store.Directory, "session.txt"))
                        Catch ex As Exception
                            ' A failed delete is not fatal: the new XML file already exists, and
                            ' the user is told the old file can be removed by hand.
                            Call Warning("00A52", "Old Session File: session.txt")  'You may delete the old session file.  A new one has been created in the working directory.  The old session file will no longer work with newer versions of ParaMESH.
                        End Try
                    End If
                End If
                Loaded = True
                Instruction.Error.Show()
            End Sub
            Public Shared Sub Write()
                ' Always writes XML, so once a directory has been converted, Read takes the direct
                ' branch from then on.
                IO.XML.Session.Write(System.IO.Path.Combine(Definition.Store.Directory, Instruction.SessionFile))
            End Sub
        End Class
    End Class
End Namespace
