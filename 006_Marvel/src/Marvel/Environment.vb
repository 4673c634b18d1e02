' Implements the environment interface for this module, and only ShowForm and Initialize do any
' work. Initialize registers a default environment entry and the message texts that later prompts
' look up by key. ShowForm checks the stored working directory, creates a new environment keyed by
' the current time and makes it current, then shows MainForm as a modal dialog. The run, read,
' write and session members have empty bodies.
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml

Namespace Marvel
Public Class Environment
    Implements [Interface].Environment

    Public Sub RunModel() Implements [Interface].Environment.RunModel

    End Sub

    Public Sub ShowForm() Implements [Interface].Environment.ShowForm
        With Definition.Store
            ' OrElse skips the prompt when the directory does not exist, so a missing directory is
            ' cleared silently, while an existing one is cleared only if the user answers yes to
            ' "NL-04".
            If Not Directory.Exists(.Directory) OrElse [Call].YesNo("NL-04", "Directory: " & .Directory) Then .Directory = ""
        End With
        ' The default ToString format depends on the current culture, so the ID keeps the date and
        ' time digits with dots in place of any slashes, spaces and colons.
        Dim ID As String = System.DateTime.Now.ToString.Replace("/", ".").Replace(" ", ".").Replace(":", ".")
        With Definition.Store
            ' Reading EnvironmentList with the new key is expected to give an entry whose ID is
            ' then set to match the key.
            .EnvironmentList(ID).ID = ID
            .EnvironmentID = ID
            Using Form As New MainForm
                Form.ShowDialog()
            End Using
        End With
    End Sub

    Public Sub Initialize() Implements [Interface].Environment.Initialize
        With Definition.Store.EnvironmentList("ParaMESH_NE")
            .Name = "Define New Environment..."
            .SupportsClassic = True
        End With
        With Definition.Store
            ' Code elsewhere looks up these texts by key, as ShowForm does with "NL-04".
            .MessageList("NL-01").Message = "The fields may not be displayed or saved properly if the background text is not preserved."
            .MessageList("NL-02").Message = "Users will be allowed to select this environment when ParaMESH is started, or when a new working directory is loaded."
            .MessageList("NL-03").Message = "Choosing a new working directory will reset your file selection.  Your changes will be lost.  Do you wish to continue?"
            .MessageList("NL-04").Message = "Would you like to change your existing working directory?"
            .MessageList("NL-05").Message = "This file definition will be permanently removed."
        End With
    End Sub

    Public Sub LoadSession(ByRef Session As XmlDocument) Implements [Interface].Environment.LoadSession

    End Sub

    Public Sub Read(ByRef WarningList As List(Of WarningCell)) Implements [Interface].Environment.Read

    End Sub

    Public Sub SaveSession(ByRef Session As XmlDocument) Implements [Interface].Environment.SaveSession

    End Sub

    Public Sub Write(ByRef WarningList As List(Of WarningCell)) Implements [Interface].Environment.Write

    End Sub
End Class
End Namespace
