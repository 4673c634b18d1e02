' Runs the application's startup, shutdown and crash handling, all through the shared
' Definition.Store. Startup offers, in turn, to read a restore snapshot, to move it, to reload a
' saved session, or to start fresh with an environment and optional sample files, then picks a
' view the environment supports. The store's Start flag halts each later step, and Save decides
' whether shutdown prompts to save the session. A crash writes a snapshot when a directory is set
' and shows the main form with a code.
Imports Marvel
Imports Marvel.[Enum]
Imports System.IO

Namespace My
Partial Class MyApplication
    ''' <summary>
    ''' Rebuilt on each startup so only the current environment's views are offered; the Select Case
    ''' below must match these labels exactly.
    ''' </summary>
    Private _ViewList As New List(Of String)

#Region "Initialize"
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Sub New()
        MyBase.New(Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        Me.IsSingleInstance = False
        Me.EnableVisualStyles = True
        Me.SaveMySettingsOnExit = False
        ' The process ends only when the last open form closes, not when the main form alone does.
        Me.ShutdownStyle = Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = My.Forms.MainForm
    End Sub
#End Region

#Region "Startup"
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) _
        Handles Me.Startup
        Operation.Start(MainForm)

        Dim S As Definition.Setting = Definition.Store
        S.Icon = My.Resources.ParaMESH_ICO
        S.Name = "ParaMESH 1.3.1"
        ' When Start is false, startup does nothing more and MainForm's Shown handler closes the
        ' form.
        If S.Start Then
            Dim Env As Definition.Environment

            ' A "no" falls through to the next offer, so a snapshot can be read, moved or ignored.
            ' Either the older session.txt name or Instruction.SessionFile counts as a saved
            ' session.
            If File.Exists(Instruction.RestoreFile) AndAlso [Call].YesNo("00B05") Then
                Instruction.Restore.Read()
                If S.Directory = "" Then
                    [Call].Warning("00A53")
                    Operation.Directory.Change(MainForm)
                End If
            ElseIf File.Exists(Instruction.RestoreFile) AndAlso [Call].YesNo("00B06") Then
                Operation.Restore.Move(MainForm)
            ElseIf (File.Exists(Path.Combine(S.Directory, "session.txt")) Or File.Exists(Path.Combine(S.Directory, Instruction.SessionFile))) AndAlso
                [Call].YesNo("00B02", "Path: " & S.Directory, True) Then
                Operation.Session.Load(MainForm)
            Else
                ' An empty directory lets the sample-file offer below apply.
                S.Directory = ""

                'Select Environment
                Instruction.SelectEnvironment()
                ' Leaving here also skips restore-file cleanup and view selection.
                If Not S.Start Then Exit Sub

                'Obtain Environment Settings
                Env = S.Environment

                'Help
                Definition.Store.ShowHelp = File.Exists(Env.HelpFile)

                'Sample Files
                If Definition.Store.Directory.Length = 0 And Env.SampleDirectory.Length > 0 AndAlso Directory.Exists(Env.SampleDirectory) Then                       'No Directory Set
                    If [Call].YesNo("00P07", "Environment: " & Env.Name) Then
                        Operation.SampleFiles.Copy(MainForm)
                    End If
                End If
            End If

            'Remove Files
            If File.Exists(Instruction.RestoreFile) Then
                ' The snapshot is deleted whichever branch ran, so the restore prompts are not
                ' repeated; a failed delete only warns.
                Try
                    File.Delete(Instruction.RestoreFile)
                Catch ex As Exception
                    [Call].Warning("00A54", "Restore File: " & Instruction.RestoreFile)
                End Try
            End If

            'Select View
            _ViewList = New List(Of String)
            With S.Environment
                If .SupportsClassic Then _ViewList.Add("Form-Based (Recommended)")
                If .SupportsDeveloper Then _ViewList.Add("Text-Based")
            End With
            ' With no supported view, Start is cleared so the Shown handler closes the main form.
            If _ViewList.Count = 0 Then
                [Call].Warning("00A61", "Environment: " & S.Environment.Name, True)
                S.Start = False
                Exit Sub
            End If

            ' If Choose returns neither label, View keeps its earlier value and the next Select
            ' Case handles it.
            Select Case [Call].Choose("00D02", _ViewList, True)
                Case "Form-Based (Recommended)" : S.View = ViewStyle.Classic
                Case "Text-Based" : S.View = ViewStyle.Developer
            End Select

            'Final Startup Actions With View
            Select Case Definition.Store.View
                Case ViewStyle.Classic
                    Marvel.[Interface].Call.Environment.ShowForm(S.Environment)
                    S.Start = False                         'Form Handles the User Interaction
                Case ViewStyle.Developer
                    ' Replacing MainForm before startup ends makes DeveloperForm the form the
                    ' framework shows.
                    MainForm = New DeveloperForm
                Case Else
                    [Call].Warning("00A01")
                    S.Start = False
            End Select
        End If
    End Sub
#End Region

#Region "Shutdown"
    Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
        With Definition.Store
            ' The crash window's close button clears Save, which skips both the prompt and
            ' CloseApplication here.
            If Not .Save Then Exit Sub

            If .Directory.Length > 0 AndAlso [Call].YesNo("00B14", "Path: " & .Directory, True) Then
                Operation.Session.Save(MainForm)
            End If
        End With

        Operation.CloseApplication(MainForm, False)
    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Operation.Freeze()

        If Definition.Store.Directory.Length > 0 Then
            Instruction.Restore.Write()
        End If

        'Display Error Details
        Using f As New ParaMESH.MainForm("CRITICAL")
            ' Passing a code sets HasCode, so the Shown handler keeps this window open even when
            ' Start is false.
            f.ShowDialog()
        End Using
    End Sub
#End Region

End Class
End Namespace
