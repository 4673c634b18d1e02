Imports System.Windows.Forms

Namespace ParaMESH

''' <summary>
''' Shared entry points for start-up, closing, running the model, and loading or saving sessions and
''' working-directory files. The state they use is kept in Definitions.Store.
''' </summary>
Public Class Instructions

    ' =========================================================================
    ' Properties
    ' =========================================================================

    '** Restore file name.
    Public Shared ReadOnly Property RestoreFile() As String
        Get
            ' A bare name with no directory; Restore passes it unchanged to the session reader and
            ' writer.
            Return "restore.xml"
        End Get
    End Property

    '** Session file name.
    Public Shared ReadOnly Property SessionFile() As String
        Get
            ' Always joined to the working directory, so each working directory keeps its own
            ' session file.
            Return "ParaMESH.xml"
        End Get
    End Property

    '** Default sample folder name.
    Public Shared ReadOnly Property DefaultSampleFolder() As String
        Get
            'Read the current path of the desktop directory.
            Dim DesktopDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            'Add the working folder name to the path.
            DefaultSampleFolder = DesktopDirectory + "\ParaMESH_Sample"
        End Get
    End Property

    '** Populate the message list.  Each message is identified by a message ID.
    Public Shared Sub GetMessages()
        ' IDs are five characters: "00", a group letter and a two-digit number. Callers, including
        ' this class, pass these IDs as literals, so an ID must not be renamed. Numbers missing
        ' from a group are not defined here.
        With Definitions.Store
            'A

            '** [Warning] [Available] Message: "The preferred view could not be loaded.  
            '*  ParaMESH will load the text-based view, from which the form-based view can be loaded."
            .MessageList("00A01").Message = "The preferred view could not be loaded.  ParaMESH will load the text-based view, from which the form-based view can be loaded."

            '** [Critical Error] [Available] Message: "No environments have been defined.  
            '*  Please install an expansion set or define a new environment.  ParaMESH cannot be started."
            .MessageList("00A02").Message = "No environments have been defined.  Please install an expansion set or define a new environment.  ParaMESH cannot be started."

            '** [Warning] [Available] Message: "ParaMESH has discovered a shared configuration variable.  The duplicate variable has not been stored."
            .MessageList("00A03").Message = "ParaMESH has discovered a shared configuration variable.  The duplicate variable has not been stored."

            '** [Warning] [Available] Message: "ParaMESH has discovered a broken variable reference.  The value has not been saved."
            .MessageList("00A04").Message = "ParaMESH has discovered a broken variable reference.  The value has not been saved."

            '** [Warning] [Available] Message: "An environment could not be loaded.  
            '*  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."
            .MessageList("00A05").Message = "An environment could not be loaded.  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."

            '** [Critical Error] [Available] Message: "A critical system file does not exist.  
            '*  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."
            .MessageList("00A06").Message = "A critical system file does not exist.  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."

            '** [Warning] [Available] Message: "A critical system file appears to be corrupt.  
            '*  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."
            .MessageList("00A07").Message = "A critical system file appears to be corrupt.  Please reinstall the associated expansion set or contact your ParaMESH system administrator for more support."

            ' Queued by every ReadError.Append overload. The copy this text mentions is the ".bak"
            ' file those overloads make.
            .MessageList("00A08").Message = "ParaMESH has encountered an error while reading a value.  Default values will be used.  A copy of the original source file has been saved."

            .MessageList("00A09").Message = "The file does not exist.  Default values will be used."

            .MessageList("00A10").Message = "ParaMESH could not format the value.  The value has not been saved."

            '** [Critical Error] [Available] Message: "The working directory does not exist.  
            '*  The parameter files cannot be loaded."
            .MessageList("00A11").Message = "The working directory does not exist.  The parameter files cannot be loaded."

            '** [Critical Error] [Available] Message: "The working directory does not exist.  
            '*  The parameter files cannot be saved."
            .MessageList("00A12").Message = "The working directory does not exist.  The parameter files cannot be saved."

            '** [Critical Error] [Available] Message: "An error has occured.  ParaMESH cannot create the directory."
            .MessageList("00A13").Message = "An error has occured.  ParaMESH cannot create the directory."

            '** [Warning] [Available] Message: "The parameter files have been saved successfully."
            .MessageList("00A14").Message = "The parameter files have been saved successfully."

            '** [Critical Error] [Available] Message: "The parameter file could not be opened."
            .MessageList("00A15").Message = "The parameter file could not be opened."

            '** [Warning] [Available] Message: "A task was terminated prematurely.  
            '*  Any files or processes associated with this task may be corrupt, and may 
            '*  cause ParaMESH to become unstable.  
            '*  Consider starting a new instance the application, before closing this one and before saving your parameter files.  
            '*  Your changes may be lost."
            .MessageList("00A16").Message = "A task was terminated prematurely.  Any files or processes associated with this task may be corrupt, and may cause ParaMESH to become unstable.  Consider starting a new instance the application, before closing this one and before saving your parameter files.  Your changes may be lost."

            '** [Critical Error] [Available] Message: "The parameter file appears to be corrupt.  
            '*  Default values will be used."
            .MessageList("00A17").Message = "The parameter file appears to be corrupt.  Default values will be used."

            '** [Warning] [Available] Message: "Access to the file has been denied.  
            '*  The file cannot be loaded or saved.  
            '*  Ensure that the file is not being used by another application."
            .MessageList("00A18").Message = "Access to the file has been denied.  The file cannot be loaded or saved.  Ensure that the file is not being used by another application."

            '** [Warning] [Available] Message: "A section could not be found in the parameter file.  
            '*  Default values will be used."
            .MessageList("00A19").Message = "A section could not be found in the parameter file.  Default values will be used."

            '** [Warning] [Available] Message: "A system array has become corrupt and cannot be passed to the extension.  
            '*  A process may not have terminated normally."
            .MessageList("00A20").Message = "A system array has become corrupt and cannot be passed to the extension.  A process may not have terminated normally."

            '** [Warning] [Available] Message: "An extension process has not terminated normally.  
            '*  Contact your ParaMESH administrator if this problem persists."
            .MessageList("00A22").Message = "An extension process has not terminated normally.  Contact your ParaMESH administrator if this problem persists."

            '** [Critical Error] [Available] Message: "The parameter file could not be displayed.  
            '*  Reinstall the environment extension or contact your ParaMESH administrator for more support."
            .MessageList("00A23").Message = "The parameter file could not be displayed.  Reinstall the environment extension or contact your ParaMESH administrator for more support."

            '** [Warning] [Available] Message: "An error occured while extracting the package.  
            '*  Ensure the package has been properly compiled, and that it is compatible with ParaMESH."
            .MessageList("00A24").Message = "An error occured while extracting the package.  Ensure the package has been properly compiled, and that it is compatible with ParaMESH."

            .MessageList("00A25").Message = "[depreciated: was callwarnlist label]"

            '** [To Be Assigned] [Available] Warning: "The parameter bound could not be extracted.  Associated values may not be retrievable."
            .MessageList("00A26").Message = "The parameter bound could not be extracted.  Associated values may not be retrievable."

            .MessageList("00A27").Message = "The bound could not be expressed.  Associated fields may not exist."

            '** [To Be Assigned] [Available] Warning: "The bound could not be created.  The maximum number of allowed bounds has been reached."
            .MessageList("00A28").Message = "The bound could not be created.  The maximum number of allowed bounds has been reached."

            '** [Warning] [To Be Assigned] Message: "The value has been saved, but has not been defined.  
            '*  ParaMESH may not be able to verify the value."
            .MessageList("00A29").Message = "The value has been saved, but has not been defined.  ParaMESH may not be able to verify the value."

            '** [Warning] [Available] Message: "The lower bound of the parameter has been reached.  
            '*  The bound cannot be removed."
            .MessageList("00A30").Message = "The lower bound of the parameter has been reached.  The bound cannot be removed."

            '** [To Be Assigned] [Available] Warning: "ParaMESH could not populate the bound.  
            '*  A manual bound operation may be required."
            .MessageList("00A31").Message = "ParaMESH could not populate the bound.  A manual bound operation may be required."

            '** [Warning] [Available] Message: "The parameter files are not defined and cannot be loaded.  
            '*  Please reinstall or redefine the environment, 
            '*  or contact your ParaMESH administrator for more support."
            .MessageList("00A32").Message = "The parameter files are not defined and cannot be loaded.  Please reinstall or redefine the environment, or contact your ParaMESH administrator for more support."

            '** [Critical Error] [To Be Assigned] Message: "The form could not be populated.  
            '*  The file definition does not exist.  
            '*  Contact your ParaMESH administrator if this problem persists."
            .MessageList("00A33").Message = "The form could not be populated.  The file definition does not exist.  Contact your ParaMESH administrator if this problem persists."

            '** [To Be Assigned] [Depreciated] Critical: "Windows could not execute the program."
            .MessageList("00A34").Message = "Windows could not execute the program."

            '** [Warning] [Available] Message: "You must reopen this window for the changes to take effect."
            .MessageList("00A35").Message = "You must reopen this window for the changes to take effect."

            '** [To Be Assigned] [Available] Warning: "The help file cannot be found."
            .MessageList("00A37").Message = "The help file cannot be found."

            '** [Critical Error] [Available] Message: "No parameter files have been defined.  
            '*  Please install an expansion set.  
            '*  ParaMESH cannot start."
            .MessageList("00A38").Message = "No parameter files have been defined.  Please install an expansion set.  ParaMESH cannot start."

            '** [Critical Error] [Available] Message: "No files were selected.  
            '*  Choose which files to open or close the main window to close ParaMESH."
            .MessageList("00A39").Message = "No files were selected.  Choose which files to open or close the main window to close ParaMESH."

            .MessageList("00A40").Message = "[depreciated: was preferences label]"
            .MessageList("00A41").Message = "[depreciated: was preferences label]"

            .MessageList("00A42").Message = "[depreciated: was paracheck preferences label]"

            .MessageList("00A43").Message = "[depreciated: was optimize preferencese label]"

            '** [Warning] [To Be Assigned] Message: "Browse to the directory where the files exist, 
            '*  or select a directory from the drop-down list."
            .MessageList("00A44").Message = "Browse to the directory where the files exist, or select a directory from the drop-down list."

            '** [Critical Error] [Available] Message: "The working directory has not been chosen or does not exist.  
            '*  The files cannot be loaded."
            .MessageList("00A45").Message = "The working directory has not been chosen or does not exist.  The files cannot be loaded."

            '** [Critical Error] [To Be Assigned] Message: "ParaMESH cannot call an extension.  
            '*  There is an error in the definition of the file.  
            '*  Reinstall the extension or contact your ParaMESH administrator for more support."
            .MessageList("00A46").Message = "ParaMESH cannot call an extension.  There is an error in the definition of the file.  Reinstall the extension or contact your ParaMESH administrator for more support."

            '** [Critical Error] [Available] Message:
            '*  "ParaMESH cannot find an extension.  
            '*  Ensure that the extension has been correctly installed and that the file exists, 
            '*  or remove the file from the extension list.  
            '*  This process may not terminate normally."
            .MessageList("00A47").Message = "ParaMESH cannot find an extension.  Ensure that the extension has been correctly installed and that the file exists, or remove the file from the extension list.  This process may not terminate normally."

            '** [To Be Assigned] [Available] Message: "The form-based view can only be supported by an extension.  
            '*  The active environment is not an extension and does not support the form-based view."
            .MessageList("00A48").Message = "The form-based view can only be supported by an extension.  The active environment is not an extension and does not support the form-based view."

            ''** [To Be Deleted] [Depreciated] Warning: "ParaMESH must update your existing preferences file to an updated format.  
            ''*  Your preferences will not be reset."
            .MessageList("00A49").Message = "ParaMESH must update your existing preferences file to an updated format.  Your preferences will not be reset."

            '** [Warning] [Available] Message: "ParaMESH must update your existing environment file to an updated format."
            .MessageList("00A50").Message = "ParaMESH must update your existing environment file to an updated format."

            ''** [Warning] [To Be Deleted] Message: "ParaMESH must update your existing session file to an updated format.  
            ''*  Your settings will not be reset."
            .MessageList("00A51").Message = "ParaMESH must update your existing session file to an updated format.  Your settings will not be reset."

            ''** [Warning] [To Be Deleted] Message: "You may delete the old session file.  
            ''*  A new one has been created in the same directory.  
            ''*  The old session file will not be used the next time ParaMESH is run."
            .MessageList("00A52").Message = "You may delete the old session file.  A new one has been created in the same directory.  The old session file will not be used the next time ParaMESH is run."

            ''** [Warning] [To Be Deleted] Message: "The working directory could not be recovered.  
            ''*  You will be prompted to select the working directory."
            .MessageList("00A53").Message = "The working directory could not be recovered.  You will be prompted to select the working directory."

            ''** [Warning] [To Be Deleted] Message: "You may delete the restored session file."
            .MessageList("00A54").Message = "You may delete the restored session file."

            '** [Critical Error] [Available] Message: "No files have been defined for this environment.  
            '*  Consider reinstalling the extension or redefining the environment.  
            '*  ParaMESH cannot load the working directory."
            .MessageList("00A55").Message = "No files have been defined for this environment.  Consider reinstalling the extension or redefining the environment.  ParaMESH cannot load the working directory."

            '** [Critical Error] [Available] Message: "No files have been defined for this environment.  
            '*  Consider reinstalling the extension or redefining the environment.  
            '*  ParaMESH cannot save the working directory."
            .MessageList("00A56").Message = "No files have been defined for this environment.  Consider reinstalling the extension or redefining the environment.  ParaMESH cannot save the working directory."

            '** [To Be Assigned] [Available] Warning: "The working directory does not exist.  
            '*  This process may not terminate normally."
            .MessageList("00A57").Message = "The working directory does not exist.  This process may not terminate normally."

            ''** [Message] [To Be Deleted] Warning: "Your directory history has been cleared."
            .MessageList("00A58").Message = "Your directory history has been cleared."

            '** [Message] [Available] Warning: "ParaCheck has been reset."
            .MessageList("00A59").Message = "ParaCheck has been reset."

            '** [To Be Assigned] [Available] Warning: "The session cannot be completely restored.  The file dictionary of one 
            '*  of the components could not be found.  Consider replacing the invalid keys in the session file with ones 
            '*  that are supported by this environment, and reloading the file."
            .MessageList("00A60").Message = "The session cannot be completely restored.  The file dictionary of one of the components could not be found.  Consider replacing the invalid keys in the session file with ones that are supported by this environment, and reloading the file."

            '** [Warning] [Available] Message: "This environment does not support any view-styles supported by ParaMESH.  
            '*  Reinstall the environment's extension or contact your ParaMESH administrator for more support.  
            '*  ParaMESH cannot be started."
            .MessageList("00A61").Message = "This environment does not support any view-styles supported by ParaMESH.  Reinstall the environment's extension or contact your ParaMESH administrator for more support.  ParaMESH cannot be started."

            '** [Depreciated] [To Be Deleted] Critical: "ParaMESH is trying to save a file using
            '*  an outdated format.  The ASCII format is no longer supported.  
            '*  Reconfigure the file to use the updated XML syntax.  
            '*  The file cannot be saved."
            .MessageList("00A62").Message = "ParaMESH is trying to save a file using an outdated format.  The ASCII format is no longer supported.  Reconfigure the file to use the updated XML syntax.  The file cannot be saved."

            '** [Depreciated] [To Be Deleted] Critical: "ParaMESH is trying to load a file using
            '*  an outdated format.  The ASCII format is no longer supported.  
            '*  Reconfigure the file to use the updated XML syntax.  
            '*  The file cannot be loaded."
            .MessageList("00A63").Message = "ParaMESH is trying to load a file using an outdated format.  The ASCII format is no longer supported.  Reconfigure the file to use the updated XML syntax.  The file cannot be loaded."
 
            'B

            '** [Warning] [Available] Message: "ParaMESH has discovered a parameter file that may not be compatible 
            '*  with the active environment.  Would you like to continue loading the file?"
            .MessageList("00B01").Message = "ParaMESH has discovered a parameter file that may not be compatible with the active environment.  Would you like to continue loading the file?"

            '** [Warning] [Available] Message: "Would you like to load your last session of ParaMESH?"
            .MessageList("00B02").Message = "Would you like to load your last session of ParaMESH?"

            '** [Warning] [Available] Message: "ParaMESH was not shut down successfully.  Would you like to attempt a recovery of the lost session?"
            .MessageList("00B05").Message = "ParaMESH was not shut down successfully.  Would you like to attempt a recovery of the lost session?"

            ''** [Warning] [To Be Deleted] Message: "The restored session file will be deleted.  
            ''*  Would you like to save the file to an alternate directory?"
            .MessageList("00B06").Message = "The restored session file will be deleted.  Would you like to save the file to an alternate directory?"

            '** [Warning] [Available] Message: "Do you wish to close ParaMESH?"
            .MessageList("00B08").Message = "Do you wish to close ParaMESH?"

            '** [Warning] [Available] Message: "The directory does not exist.  Would you like to create the directory?"
            .MessageList("00B09").Message = "The directory does not exist.  Would you like to create the directory?"

            '** [Warning] [To Be Assigned] Message: "Would you like to remove the directory from the directory history?"
            .MessageList("00B10").Message = "Would you like to remove the directory from the directory history?"

            '** [Warning] [Available] Message: "Would you like to load the sample files into the selected directory?  Click No to create a sample directory on your desktop."
            .MessageList("00B11").Message = "Would you like to load the sample files into the selected directory?  Click No to create a sample directory on your desktop."

            '** [Warning] [Available] Message: "Closing this window may damage any files and processes associated with the active task.  
            '*  ParaMESH may become unstable.  Do you wish to continue?"
            .MessageList("00B13").Message = "Closing this window may damage any files and processes associated with the active task.  ParaMESH may become unstable.  Do you wish to continue?"

            '** [Warning] [Available] Message: "Would you like to save this session?  
            '*  Saving your session will preserve your backup values and any default values that you have set."
            .MessageList("00B14").Message = "Would you like to save this session?  Saving your session will preserve your backup values and any default values that you have set."

            '** [Warning] [Available] Message: "The bound will be permanently removed and cannot be restored, even by calling a restore process.  Do you wish to continue?"
            .MessageList("00B15").Message = "The bound will be permanently removed and cannot be restored, even by calling a restore process.  Do you wish to continue?"

            '** [Warning] [To Be Assigned] Message: "The process has completed.  Would you like to open the working directory?"
            .MessageList("00B16").Message = "The process has completed.  Would you like to open the working directory?"

            '** [Message] [To Be Assigned] Message: "Do you wish to restart ParaMESH?"
            .MessageList("00B17").Message = "Do you wish to restart ParaMESH?"

            '** [Warning] [Available] Message: "This file may be incompatible with this version of ParaMESH.  Would you like to continue loading this file?"
            .MessageList("00B18").Message = "This file may be incompatible with this version of ParaMESH.  Would you like to continue loading this file?"

            '** [Warning] [Available] Message: "An environment that no longer exists was used to create this session.  
            '*  If you choose to continue loading this session, you will be prompted to select 
            '*  a new environment from a drop-down list.  The same or a similar environment may be listed under a different name." & vbNewLine & vbNewLine & _
            '*  "Would you like to continue loading this session?"
            .MessageList("00B19").Message = "An environment that no longer exists was used to create this session.  If you choose to continue loading this session, you will be prompted to select a new environment from a drop-down list.  The same or a similar environment may be listed under a different name." & vbNewLine & vbNewLine & "Would you like to continue loading this session?"

            'C

            '** [Message] [Available] Message: "Please wait while ParaMESH is configured..."
            .MessageList("00C01").Message = "Please wait while ParaMESH is configured..."

            '** [Message] [Available] Message: "Please wait while another process is completed..."
            .MessageList("00C02").Message = "Please wait while another process is completed..."

            '** [Message] [Available] Message: "Please wait while ParaMESH loads the files..."
            .MessageList("00C03").Message = "Please wait while ParaMESH loads the files..."

            '** [Message] [Available] Message: "Please wait while the parameter files are saved..."
            .MessageList("00C04").Message = "Please wait while the parameter files are saved..."

            '** [Message] [Available] Message: "Please wait while ParaMESH saves your configuration..."
            .MessageList("00C05").Message = "Please wait while ParaMESH saves your configuration..."

            '** [Message] [Available] Message: "Please wait while sample files are loaded..."
            .MessageList("00C06").Message = "Please wait while sample files are loaded..."

            '** [Message] [Available] Message: "Please wait while the parameter files are verified..."
            .MessageList("00C07").Message = "Please wait while the parameter files are verified..."

            '** [Message] [Available] Message: "Please wait while ParaMESH loads your environment..."
            .MessageList("00C08").Message = "Please wait while ParaMESH loads your environment..."

            '** [Message] [Available] Message: "Please wait while the session is loaded, this may take a few minutes..."
            .MessageList("00C09").Message = "Please wait while the session is loaded, this may take a few minutes..."

            '** [Message] [Available] Message: "Please wait while the session is saved..."
            .MessageList("00C10").Message = "Please wait while the session is saved..."

            '** [Message] [Available] Message: "Please wait while ParaMESH builds the file forms..."
            .MessageList("00C11").Message = "Please wait while ParaMESH builds the file forms..."

            '** [Message] [Available] Message: "Please wait while ParaMESH executes the process..."
            .MessageList("00C12").Message = "Please wait while ParaMESH executes the process..."

            '** [Message] [Available] Message: "Please wait while ParaMESH builds the environment..."
            .MessageList("00C13").Message = "Please wait while ParaMESH builds the environment..."

            '** [Message] [Available] Message: "Please wait while ParaMESH saves the environment..."
            .MessageList("00C14").Message = "Please wait while ParaMESH saves the environment..."

            'D

            '** [Message] [To Be Assigned] Message: "Please select the modelling environment that you will use in this session."
            .MessageList("00D01").Message = "Please select the modelling environment that you will use in this session."

            '** [Message] [Available] Message: "Please select the view-style that you will use in this session."
            .MessageList("00D02").Message = "Please select the view-style that you will use in this session."

            '** [Message] [Available] Message: "Please select the parameter bound to remove."
            .MessageList("00D03").Message = "Please select the parameter bound to remove."

            '** [Message] [Available] Message: "Please select which backup value to restore."
            .MessageList("00D04").Message = "Please select which backup value to restore."

            .MessageList("00D05").Message = "Please select which Grid Output Point to display."

            .MessageList("00D06").Message = "Please select which Grouped Response Unit (GRU) to display."

            'E

            '** [Information] [To Be Assigned] Message: "Please check the files you wish to load."
            .MessageList("00E01").Message = "Please check the files you wish to load."

            'F

            .MessageList("00F01").Message = "Browse to the directory where the parameter files will be saved."

            'M

            .MessageList("00M01").Message = "A Grouped Response Unit (GRU) has not been selected."

            .MessageList("00M02").Message = "The maximum number of allowed Grouped Response Units (GRUs) has been reached.  Another GRU cannot be added."

            .MessageList("00M03").Message = "The selected Grouped Response Unit (GRU) cannot be deleted."

            .MessageList("00M04").Message = "Would you like to permanently delete the selected Group Response Unit (GRU)?"

            .MessageList("00M05").Message = "The number of Grouped Response Units (GRUs) could not be read.  Correct this value in the parameter file and try loading it again."

            .MessageList("00M06").Message = "The number of Option Flags in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."

            .MessageList("00M07").Message = "The number of GRU-Independent Hydrologic Parameters in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."

            .MessageList("00M08").Message = "The number of GRU-Dependent Hydrologic Parameters in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."

            .MessageList("00M10").Message = "The number of Control Flags in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."

            .MessageList("00M11").Message = "The number of Grid Output Points in the configuration file could not be read.  Correct this value in the parameter file and try loading it again."

            .MessageList("00M12").Message = "No Grid Output Points have been defined.  Would you like to create a new Grid Output Point?"

            'P

            '** [Message] [Available] Message: "You will have to save this session to save this value.  Otherwise, the value will not be saved when ParaMESH is closed."
            .MessageList("00P02").Message = "You will have to save this session to save this value.  Otherwise, the value will not be saved when ParaMESH is closed."

            .MessageList("00P03").Message = "These values will no longer be verified by ParaMESH.  Do you wish to continue?"

            .MessageList("00P04").Message = "This value will no longer be verified by ParaMESH.  Do you wish to continue?"

            '** [Message] [Available] Message: "Would you like to load the ParaMESH sample set?"
            .MessageList("00P07").Message = "Would you like to load the ParaMESH sample set?"

            '** [Message] [Available] Message: "Would you like to open the saved files?  
            '*  They will be opened using your default editor."
            .MessageList("00P12").Message = "Would you like to open the saved files?  They will be opened using your default editor."

        End With

    End Sub

    Private Shared _ContextMenu As New ContextMenu

    '*************************************************************************
    ' Sub methods
    '*************************************************************************

    '** Read the ParaMESH configuration file and the definitions of the
    '*  modelling environments and their files.
    Public Shared Sub Start()
        Dim Extension As String
        ' Clears earlier read errors. Everything appended from here to the Show at the end is
        ' reported together, once the configuration and all environments are loaded.
        ReadError.Renew()
        ' The XML configuration wins when both files exist. The text file is read only when no XML
        ' one exists, and is then written out as XML so later starts take this first branch.
        If System.IO.File.Exists(ConfigFile) Then
            ' File Exists
            IO.XML.Setting.Read(ConfigFile)
        ElseIf System.IO.File.Exists("ParaMESH_IO.txt") Then
            ' File does not exist, but there is an ASCII file
            Calls.Warning("00A49", "File: ParaMESH_IO.txt")
            ' The first argument names the kind of content being read. The same reader is called
            ' with "ENVIRONMENT", "FILE" and "SESSION" elsewhere in this class.
            IO.ASCII.Read("PARAMESH", "ParaMESH_IO.txt")
            ' The old text file is left in place; only the XML copy is written.
            IO.XML.Setting.Write(ConfigFile)
        Else
            ' File does not exist
            Calls.Warning("00A06", "File: " & ConfigFile)
            ' Start False tells the caller the program cannot go on, and StopClosing then skips
            ' its confirmation prompt. This exit returns before ReadError.Show is reached.
            Definitions.Store.Start = False
            Exit Sub
        End If
        With Definitions.Store
            ' Load the parameter file definitions
            If .EnvironmentList.Count = 0 Then
                ' An empty environment list only warns here and leaves Start unchanged.
                ' SelectEnvironment repeats the check, and that is where Start is set to False.
                Calls.Warning("00A02")
            Else
                For Each Environment As Definitions.Environment In .EnvironmentList.Values
                    ' Extensions are compared upper-cased, so ".Xml" and ".XML" match alike. A
                    ' source with any other extension loads no definition, but its FileList is
                    ' still walked below.
                    Extension = System.IO.Path.GetExtension(Environment.Source).ToUpper
                    If Extension = ".DLL" Then
                        ' Environments with a .dll source get their definition from the plug-in
                        ' instead of from a file read.
                        PlugIns.Calls.Environment.Definition(Environment)
                    ElseIf Extension = ".XML" Then
                        IO.XML.Environment.Read(Environment)
                    ElseIf Extension = ".TXT" Then
                        ' A text environment is converted: its XML is written beside the source
                        ' with the extension changed to .xml, and the configuration is saved
                        ' again. Warning 00A50 is shown at once, not queued in ReadError.
                        Calls.Warning("00A50", "File: " & Environment.Source)
                        IO.ASCII.Read("ENVIRONMENT", Environment.Source, Environment)
                        IO.XML.Environment.Write(System.IO.Path.ChangeExtension(Environment.Source, ".xml"), Environment)
                        IO.XML.Setting.Write(ConfigFile)
                    End If
                    ' Files are walked after the environment's own definition has been read, one
                    ' environment at a time. File sources with an extension other than .xml or
                    ' .txt are skipped without a message.
                    For Each Field As Definitions.File In Environment.FileList.Values
                        Extension = System.IO.Path.GetExtension(Field.Source).ToUpper
                        If Extension = ".XML" Then
                            IO.XML.File.Read(Field)
                        ElseIf Extension = ".TXT" Then
                            ' Each converted text file causes three writes: the file's XML beside
                            ' its source, the environment's XML beside its source, and the
                            ' configuration. With several text files, the environment and
                            ' configuration are rewritten once per file.
                            IO.ASCII.Read("FILE", Field.Source, Environment, Field)
                            IO.XML.File.Write(System.IO.Path.ChangeExtension(Field.Source, ".xml"), Field)
                            IO.XML.Environment.Write(System.IO.Path.ChangeExtension(Environment.Source, ".xml"), Environment)
                            IO.XML.Setting.Write(ConfigFile)
                        End If
                    Next
                Next
            End If
        End With
        ' Shows every read error gathered by this pass in one go.
        ReadError.Show()
    End Sub


    '** Choose the modelling environment to be used in the ParaMESH session.
    Public Shared Sub SelectEnvironment()
        ' With no environments, Start is set False so the caller stops. Otherwise the chosen entry
        ' is passed straight to SetEnvironment.
        If Calls.GetEnvironmentList.Count > 0 Then
            Calls.SetEnvironment(Calls.Choose("00D01", Calls.GetEnvironmentList, True))
        Else
            Calls.Warning("00A02")
            Definitions.Store.Start = False
        End If
    End Sub

    '** Save the ParaMESH configuration file when ParaMESH is closed.
    Public Shared Sub Close()
        ' Save is set True before writing. StopClosing asks for confirmation only while Save is
        ' True.
        Definitions.Store.Save = True
        ' Only an .xml configuration is written; any other extension writes nothing. ConfigFile is
        ' fixed to an .xml name, so this branch always runs.
        Select Case System.IO.Path.GetExtension(ConfigFile).ToUpper
            Case ".XML"
                IO.XML.Setting.Write(ConfigFile)
        End Select
    End Sub

    '** Run the model, either through the selected optimization extension
    '*  or by executing the model program in the working directory.
    Public Shared Sub RunModel()
        With Definitions.Store
            ' An optimization extension takes over the run only when it is in the optimization
            ' list, its file exists and the plug-in reports that it runs the model. AndAlso stops
            ' at the first failed test, so the plug-in is not queried for a missing file.
            ' Otherwise the model program is run directly.
            If .ExtensionList(Definitions.ExtensionType.Optimize).Contains(.SelectedOptimize) AndAlso System.IO.File.Exists(.SelectedOptimize) AndAlso PlugIns.Calls.Optimize.IsRunModel(.SelectedOptimize) Then
                PlugIns.Calls.Optimize.RunModel(.SelectedOptimize)
                Exit Sub
            End If
        End With
        ' When the model program is not found at the working directory path, nothing runs and no
        ' message is shown.
        If System.IO.File.Exists(Definitions.Store.WorkingDirectory & "\" & Definitions.Store.EnvironmentList(Definitions.Store.Environment).Executable) Then
            ' The wait form stays open for the whole run. Using disposes it even if Close is not
            ' reached.
            Using Wait As New WaitForm("00C12")
                With Wait
                    .Show()
                    Try
                        Using Proc As New System.Diagnostics.Process
                            With Proc
                                With .StartInfo
                                    .FileName = Definitions.Store.EnvironmentList(Definitions.Store.Environment).Executable
                                    .WindowStyle = ProcessWindowStyle.Maximized
                                    .WorkingDirectory = Definitions.Store.WorkingDirectory
                                End With
                                .Start()
                                ' RunModel does not return until the model exits. DoEvents keeps the
                                ' wait form painted meanwhile, but it also runs other UI events inside
                                ' this loop, so handlers can re-enter this class. The loop does not
                                ' sleep between checks.
                                Do While Not .HasExited
                                    Application.DoEvents()
                                Loop
                            End With
                        End Using
                    Catch ex As Exception
                        ' Any failure while starting or waiting on the process is reported as
                        ' 00A34 with the exception text. The wait form is then closed as usual.
                        Calls.Warning("00A34", "File: " & Definitions.Store.EnvironmentList(Definitions.Store.Environment).Executable & ", " & ex.Message)
                    End Try
                    .Close()
                End With
            End Using
        End If
    End Sub

    '** Restore File Loader.
    Public Class Restore

#Region "Methods"

        '------------------------------------------------------------------------------
        Public Shared Sub Read()
            ' RestoreFile is passed without a directory, unlike SessionFile, which Session joins
            ' to the working directory.
            IO.XML.Session.Read(RestoreFile)
        End Sub

        '------------------------------------------------------------------------------
        Public Shared Sub Write()
            IO.XML.Session.Write(RestoreFile)
        End Sub

#End Region


    End Class

    '** Session File Loader.
    Public Class Session

#Region "Methods"

        '------------------------------------------------------------------------------
        Public Shared Sub Read()
            ReadError.Renew()
            ' The session file lives in the working directory. When it is missing, the old
            ' session.txt there is read and saved in the XML format. The 00A51 notice below is
            ' shown at once, not queued in ReadError.
            If System.IO.File.Exists(Definitions.Store.WorkingDirectory & "\" & SessionFile) Then
                ' File Exists
                IO.XML.Session.Read(Definitions.Store.WorkingDirectory & "\" & SessionFile)
            Else
                ' File does not exist
                Calls.Warning("00A51", "Directory: " & Definitions.Store.WorkingDirectory)
                ' Read the old ASCII session file and save it in the updated format.
                IO.ASCII.Read("SESSION", Definitions.Store.WorkingDirectory & "\session.txt")
                ' The converted session is saved before the old file is removed, so a failed
                ' delete still leaves the XML copy.
                Write()
                ' session.txt is deleted only when nothing has been recorded in ReadError since
                ' the Renew above. Otherwise it is kept, and the recorded errors are shown at the
                ' end.
                If ReadError.Count = 0 Then
                    Try
                        System.IO.File.Delete(Definitions.Store.WorkingDirectory & "\session.txt")
                    Catch ex As Exception
                        ' A failed delete is not fatal. 00A52 asks the user to remove the old
                        ' file, and the new XML session is kept.
                        Calls.Warning("00A52", "Old Session File: session.txt")
                    End Try
                End If
            End If
            ReadError.Show()
        End Sub

        '------------------------------------------------------------------------------
        Public Shared Sub Write()
            IO.XML.Session.Write(Definitions.Store.WorkingDirectory & "\" & SessionFile)
        End Sub

#End Region

    End Class

    '** ReadError - maintain a list of read errors, which are only displayed at
    '*  the end of a read session.  The list must be renewed at the start of a
    '*  read session.

    Public Class ReadError

#Region " Variables and Proeprties "

        ''' <summary>
        ''' One list is shared by the whole process. A Renew inside a nested read discards entries
        ''' an outer read has already collected.
        ''' </summary>
        Private Shared _Warning As New List(Of WarnManyCell)

        '** The number of recorded warnings.
        Public Shared ReadOnly Property Count() As Integer
            Get
                Return _Warning.Count
            End Get
        End Property

#End Region

#Region " Methods "

        '------------------------------------------------------------------------------
        Public Shared Sub Renew()
            ' Each reader calls this first, so Count and Show cover only the errors of its own
            ' read.
            _Warning.Clear()
        End Sub

        '------------------------------------------------------------------------------
        Private Shared Sub Append(ByVal FullPath As String)
            ' Builds the backup path by replacing everything after the last dot with ".bak", so
            ' "C:\Work\run.xml" becomes "C:\Work\run.bak". An existing backup is overwritten, so
            ' every recorded error copies the file again. Files in one folder that differ only by
            ' extension share one backup. FullPath must contain a dot, or Substring receives -1
            ' and throws.
            System.IO.File.Copy(FullPath, FullPath.Substring(0, FullPath.LastIndexOf(".")) & ".bak", True)
        End Sub

        '------------------------------------------------------------------------------
        '** Record a read error.
        Public Shared Sub Append(ByVal FullPath As String, ByVal Index As Integer)
            ' Index is zero-based and shown one-based, so Index 0 is reported as "Line {1}". The
            ' Line and Column overload below prints its numbers unchanged, so its caller must pass
            ' the numbers it wants shown.
            _Warning.Add(New WarnManyCell("00A08", "Line {" & (Index + 1).ToString & "} of File: " & FullPath))
            ' The warning is added before the copy. If the copy throws, the message stays in the
            ' list but no backup exists.
            Append(FullPath)
        End Sub

        '------------------------------------------------------------------------------
        '** Record a read error.
        Public Shared Sub Append(ByVal FullPath As String, ByVal Line As Integer, ByVal Column As Integer)
            _Warning.Add(New WarnManyCell("00A08", "Column {" & Column.ToString & "} of Line {" & Line.ToString & "} of File: " & FullPath))
            Append(FullPath)
        End Sub

        '------------------------------------------------------------------------------
        '** Record a read error.
        Public Shared Sub Append(ByVal FullPath As String, ByVal Node As String)
            _Warning.Add(New WarnManyCell("00A08", "Node {" & Node & "} of File: " & FullPath))
            Append(FullPath)
        End Sub

        '------------------------------------------------------------------------------
        '** Record a read error.
        Public Shared Sub Append(ByVal FullPath As String, ByVal Node As String, ByVal Attribute As String)
            _Warning.Add(New WarnManyCell("00A08", "Attribute {" & Attribute & "} of Node {" & Node & "} of File: " & FullPath))
            Append(FullPath)
        End Sub

        '------------------------------------------------------------------------------
        Public Shared Sub AppendCode(ByVal MessageOrId As String)
            _Warning.Add(New WarnManyCell(MessageOrId))
        End Sub

        '------------------------------------------------------------------------------
        Public Shared Sub AppendCode(ByVal MessageOrId As String, ByVal Details As String)
            _Warning.Add(New WarnManyCell(MessageOrId, Details))
        End Sub

        '------------------------------------------------------------------------------
        Public Shared Sub Show()
            ' Show does not clear the list. Count keeps its value, and a later Show repeats the
            ' same entries unless Renew is called first.
            Calls.Warning(_Warning)
        End Sub

#End Region

    End Class

    '** Working Directory File Loader.
    Public Class WorkingDirectory

#Region "Methods"

        '------------------------------------------------------------------------------
        Public Shared Sub Read()
            ' Errors are queued and shown together at the end. A missing directory or an
            ' environment without files queues a single message and reads nothing.
            ReadError.Renew()
            With Definitions.Store
                If Not System.IO.Directory.Exists(.WorkingDirectory) Then
                    ReadError.AppendCode("00A11", "Directory: " & .WorkingDirectory)
                ' Environment must be a key of EnvironmentList here, in both this check and the
                ' loop below.
                ElseIf .EnvironmentList(.Environment).FileList.Count = 0 Then
                    ReadError.AppendCode("00A55", "Environment: " & .EnvironmentList(.Environment).DisplayName)
                Else
                    For Each Field As Definitions.File In .EnvironmentList(.Environment).FileList.Values
                        ' Format is compared upper-cased, and a file with any other format is
                        ' skipped without a message. Text-format files are not read; each one only
                        ' queues 00A63.
                        Select Case Field.Format.ToUpper
                            Case "ASCII"
                                ReadError.AppendCode("00A63", "File: " & Field.FileName)
                            Case "DLL"
                                ' The plug-in receives the whole environment, so it is called once
                                ' for each file whose format is DLL, not once per environment.
                                PlugIns.Calls.Environment.Read(.EnvironmentList(.Environment))
                            Case "XML"
                                ' Each XML file is read from the working directory joined to its
                                ' FileName with a backslash.
                                IO.XML.Field.Read(.WorkingDirectory & "\" & Field.FileName, Field)
                        End Select
                    Next
                End If
            End With
            ReadError.Show()
        End Sub

        '------------------------------------------------------------------------------
        Public Shared Sub Write()
            ' Write shows its directory and file-list messages immediately, and it neither renews
            ' nor shows ReadError.
            With Definitions.Store
                If Not System.IO.Directory.Exists(.WorkingDirectory) Then
                    Calls.Warning("00A12", "Directory: " & .WorkingDirectory)
                ElseIf .EnvironmentList(.Environment).FileList.Count = 0 Then
                    Calls.Warning("00A56", "Environment: " & .EnvironmentList(.Environment).DisplayName)
                Else
                    For Each FileParameter As Definitions.File In .EnvironmentList(.Environment).FileList.Values
                        Select Case FileParameter.Format.ToUpper
                            Case "ASCII"
                                Calls.Warning("00A62", "File: " & FileParameter.FileName)
                            Case "DLL"
                                ' As in Read, the plug-in is called once per DLL-format file.
                                PlugIns.Calls.Environment.Write(.EnvironmentList(.Environment))
                            Case "XML"
                                ' Only the file's FieldList is passed to the writer, with the
                                ' target path built inside the working directory.
                                IO.XML.Field.Write(.WorkingDirectory & "\" & FileParameter.FileName, FileParameter.FieldList)
                        End Select
                    Next
                End If
            End With
        End Sub

#End Region

    End Class

End Class

End Namespace
