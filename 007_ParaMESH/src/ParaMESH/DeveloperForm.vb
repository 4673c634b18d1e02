' Shows each file of the working directory as a tab filled with the text boxes flagged for
' developer use. When the form is shown it checks the working directory, asking for one if it is
' unset, and loads a tab for each listed file. LoadFileTab builds a fresh panel and runs
' BackgroundWorker1 with the file name while pumping messages under a wait form. The worker hands
' each matching box back to the UI thread, where it is added to that panel. _Files holds the names
' of the open tabs and is used to skip files that are already shown; double-clicking a tab removes
' both the tab and its name.
Namespace ParaMESH
Public Class DeveloperForm

#Region "Definitions"

    ''' <summary>
    ''' Names of the files shown as tabs, kept in step with the tab pages by LoadFileTab and the
    ''' double-click handler.
    ''' </summary>
    Private _Files As New List(Of String)
    ''' <summary>
    ''' Panel filled by the current load; LoadFileTab replaces it for each file, so AddToPanel
    ''' always writes into the newest one.
    ''' </summary>
    Private _Panel As New Panel
    Private _TabPage As New TabPage

#End Region
#Region "Tabs"


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub DeveloperForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only a user close of the last open form goes through ParaMESH.Close, and a False result
        ' from it cancels the close.
        If (e.CloseReason = CloseReason.UserClosing) AndAlso (Application.OpenForms.Count = 1) Then
            e.Cancel = Not ParaMESH.Close
        End If
    End Sub

    Private Sub DeveloperForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Settings As Setting = Store

        SwitchToFormbasedViewToolStripMenuItem.Enabled = Settings.EnvironmentList(Settings.Environment).SupportsClassic
        ToolStripSplitButton1.Enabled = Settings.ShowHelp

        ' An empty setting prompts for a directory; it is tested again below because the user may
        ' leave it empty or pick a path that does not exist.
        If Settings.WorkingDirectory.Length = 0 Then WorkingDirectory.Change()

        If (Settings.WorkingDirectory.Length = 0) OrElse Not System.IO.Directory.Exists(Settings.WorkingDirectory) Then
            Warning("00A45")
            Me.Close()
        Else
            For Each File As String In WorkingDirectory.GetFileList
                LoadFileTab(File)
            Next
        End If

        Settings = Nothing
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        If TypeOf e.Argument Is String OrElse _Files.Contains(e.Argument.ToString) Then
            ' Runs off the UI thread; the fields come from the file's entry in the current
            ' environment's FileList, looked up by the argument's text.
            Dim _FieldList As SortedDictionary(Of String, EnhancedTextBox) = Store.EnvironmentList(Store.Environment).FileList(e.Argument.ToString).FieldList
            For Each Item As String In _FieldList.Keys
                If TypeOf _FieldList(Item) Is EnhancedTextBox AndAlso _FieldList(Item).Developer Then
                    ' Controls must be added on the UI thread, so each box marked Developer goes
                    ' through Invoke to AddToPanel; Invoke waits for each box, so the panel
                    ' follows the sorted key order.
                    Me.Invoke(New Action(Of Control)(AddressOf AddToPanel), _FieldList(Item))
                End If
            Next
            _FieldList = Nothing
        End If

    End Sub

    Private Sub AddToPanel(ByVal Item As Control)
        Item.PerformLayout()
        _Panel.Controls.Add(Item)
    End Sub

    Private Sub Ext_RunMESH_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        WorkingDirectory.RunModel()
    End Sub

    Private Sub TabControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.DoubleClick
        With TabControl1
            With .SelectedTab
                ' A tab's Name is its file name, so dropping it from _Files lets ToolStripButton3
                ' load that file again later.
                If _Files.Contains(.Name) Then _Files.Remove(.Name)
            End With
            .Controls.Remove(.SelectedTab)
        End With
    End Sub

    Public Sub LoadFileTab(ByVal FileName As String)

        ' Tabs are keyed by file name, because Name is set to it below, so a file that is already
        ' open is not built twice.
        If TabControl1.Controls.ContainsKey(FileName) Then Exit Sub

        ' Paired with ParaMESH.Unfreeze at the end of the method.
        ParaMESH.Freeze()
        _Panel = New Panel

        With _Panel
            .AutoScroll = True
            .BackColor = System.Drawing.SystemColors.InactiveCaption
            .Dock = DockStyle.Fill
        End With

        Using WaitForm As New WaitForm(Store.MessageList("00C03").Message, "File: " & FileName)
            With WaitForm
                .Show()
                With BackgroundWorker1
                    .RunWorkerAsync(FileName)
                    ' This loop pumps messages so the worker's Invoke calls can run on this
                    ' thread; without DoEvents, Invoke would wait on a blocked UI thread and the
                    ' worker would never finish.
                    While .IsBusy
                        Application.DoEvents()
                    End While
                End With
                .Close()
            End With
        End Using

        _TabPage = New TabPage(FileName)
        With _TabPage
            .Name = FileName
            ' If the add fails, a warning shows the file name and the error message, and the name
            ' is not recorded in _Files.
            Try
                .Controls.Add(_Panel)
                TabControl1.Controls.Add(_TabPage)
                _Files.Add(.Name)
            Catch ex As Exception
                Warning("00A33", "File: " & FileName & ", " & ex.Message)
            End Try
        End With

        ParaMESH.Unfreeze()
    End Sub

#End Region

#Region "Context Menu Strip"

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ParaMESH.Show.About()
    End Sub

    Private Sub OpenNewDirectoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenNewDirectoryToolStripMenuItem1.Click
        ' The open names are passed to GetFileList, and LoadFileTab still skips any file whose tab
        ' already exists.
        For Each File As String In WorkingDirectory.GetFileList(_Files)
            LoadFileTab(File)
        Next
    End Sub

    Private Sub OpenWithDefaultEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenWithDefaultEditorToolStripMenuItem.Click
        WorkingDirectory.OpenFiles()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem.Click
        ParaMESH.Show.Preference()
    End Sub

    Private Sub SaveToAlternateDirectoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToAlternateDirectoryToolStripMenuItem1.Click
        WorkingDirectory.Change()
    End Sub

    Private Sub SwitchToFormbasedViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchToFormbasedViewToolStripMenuItem.Click
    End Sub

#End Region
#Region "Tool Strip"

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        For Each File As String In WorkingDirectory.GetFileList(_Files)
            ' Files already in _Files are skipped here, before LoadFileTab's own check for an
            ' existing tab.
            If Not _Files.Contains(File) Then LoadFileTab(File)
        Next
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ParaMESH.Help.Show()
    End Sub

    Private Sub ToolStripSplitButton5_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton5.ButtonClick
        WorkingDirectory.SaveFiles(False)
    End Sub

    Private Sub ToolStripSplitButton7_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton7.ButtonClick
        WorkingDirectory.RunModel()
    End Sub

    Private Sub VisitParaMESHOnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitParaMESHOnlineToolStripMenuItem.Click
        ParaMESH.Help.Online()
    End Sub
#End Region

End Class
End Namespace
