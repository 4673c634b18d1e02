Option Explicit On
Option Strict On

Namespace Marvel
Public Class DeveloperForm
    Private _Files As New List(Of String)

#Region "Initialization"
    Public Sub New()

        InitializeComponent()

        Dim S As Definition.Setting = Definition.Store

        SwitchToFormbasedViewToolStripMenuItem.Enabled = S.Environment.SupportsClassic
        ToolStripSplitButton7.Enabled = Operation.Exist.RunModel()
        ToolStripSplitButton1.Enabled = Operation.Exist.Help()

        S = Nothing
    End Sub
#End Region

#Region "Event Handler"
    Private Sub DeveloperForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close of the last open form asks to close the application, and a False
        ' answer keeps the form open.
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing AndAlso Windows.Forms.Application.OpenForms.Count = 1 Then
            e.Cancel = Not Operation.CloseApplication
        End If
    End Sub

    Private Sub DeveloperForm_Shown() Handles Me.Shown
        Dim S As Definition.Setting = Definition.Store

        'Browse for directory if no directory is selected
        If S.Directory.Length = 0 Then Operation.Directory.Change(Me)
        ' The browse dialog can leave the directory empty or pointing at a folder that no longer
        ' exists, so the form closes rather than loading nothing.
        If S.Directory.Length = 0 OrElse Not System.IO.Directory.Exists(S.Directory) Then
            Call Warning("00A45")
            Me.Close()

        Else
            Me._Files = Operation.Directory.GetFileList(Me)
            Me.ReadFiles()
        End If

        S = Nothing
    End Sub


    Private Sub ToolStripButton3_Click() Handles ToolStripButton3.Click
        ' The current list is passed in, and each returned name is appended before the new tabs
        ' are loaded.
        For Each F As String In Operation.Directory.GetFileList(Me, Me._Files)
            Me._Files.Add(F)
        Next F
        Me.ReadFiles()
    End Sub

    Private Sub ToolStripSplitButton5_ButtonClick() Handles ToolStripSplitButton5.ButtonClick
        Operation.Directory.SaveFiles(Me)
    End Sub

    Private Sub SaveToAlternateDirectoryToolStripMenuItem1_Click() Handles SaveToAlternateDirectoryToolStripMenuItem1.Click
        ' The chosen directory becomes the working directory, and the open files are written
        ' into it.
        Operation.Directory.Change(Me)
        For Each TP As TabPage In Me.TabControl1.TabPages
            Me.WriteFile(TP.Name)
        Next TP
        ToolStripSplitButton7.Enabled = Operation.Exist.RunModel()
    End Sub

    Private Sub ToolStripSplitButton7_ButtonClick() Handles ToolStripSplitButton7.ButtonClick
        Operation.Directory.RunModel()
    End Sub

    Private Sub OpenWithDefaultEditorToolStripMenuItem_Click() Handles OpenWithDefaultEditorToolStripMenuItem.Click
        Operation.Directory.OpenFiles(Me)
    End Sub

    Private Sub SwitchToFormbasedViewToolStripMenuItem_Click() Handles SwitchToFormbasedViewToolStripMenuItem.Click
        ' As at the start, the environment's plug-in shows its own form.
        [Interface].Call.Environment.ShowForm(Definition.Store.Environment)
    End Sub

    Private Sub OpenNewDirectoryToolStripMenuItem1_Click() Handles OpenNewDirectoryToolStripMenuItem1.Click
        ' A copy of the list is walked, since closing a tab removes it from TabPages.
        For Each TP As TabPage In Me.TabControl1.TabPages.Cast(Of TabPage).ToList
            Me.CloseFileTab(TP, True)
        Next TP

        Operation.Directory.Change(Me)
        ' A session loaded at the start holds the values of the old directory only.
        Instruction.Session.Loaded = False

        For Each F As String In Operation.Directory.GetFileList(Me, Me._Files)
            Me._Files.Add(F)
        Next F
        Me.ReadFiles()
    End Sub

    Private Sub ToolStripButton2_Click() Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick() Handles ToolStripSplitButton1.ButtonClick
        Operation.Show.Help.Form()
    End Sub

    Private Sub AboutToolStripMenuItem_Click() Handles AboutToolStripMenuItem.Click
        Operation.Show.About(Me)
    End Sub

    Private Sub VisitParaMESHOnlineToolStripMenuItem_Click() Handles VisitParaMESHOnlineToolStripMenuItem.Click
        Operation.Show.Help.Online()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click() Handles PreferencesToolStripMenuItem.Click
        Operation.Show.Preference(Me)
    End Sub

    Private Sub TabControl1_DoubleClick() Handles TabControl1.DoubleClick
        Me.CloseFileTab(Me.TabControl1.SelectedTab)
    End Sub
#End Region

#Region "Private Methods"
    Private Sub CloseFileTab(ByVal Tab As TabPage)
        Me.CloseFileTab(Tab, False)
    End Sub

    Private Sub CloseFileTab(ByVal Tab As TabPage, ByVal Quiet As Boolean)
        With Tab
            ' Only files in the environment's list are saved. Quiet saves without asking, and the
            ' tab is removed whether or not it was saved.
            If Not IsNothing(Me.GetFile(.Name)) AndAlso (Quiet OrElse YesNo("00B20", True)) Then
                Me.WriteFile(.Name)
            End If

            ' Dropping the name keeps ReadFiles from reopening this file.
            If Me._Files.Contains(.Name) Then Me._Files.Remove(.Name)
        End With

        With Me.TabControl1.Controls
            If .Contains(Tab) Then .Remove(Tab)
        End With

        ' "Open More Files..." stays enabled only while some listed file has no tab.
        Me.ToolStripButton3.Enabled = Me.TabControl1.TabPages.Count < Definition.Store.Environment.FileList.Count
    End Sub

    Private Sub LoadFileTab(ByVal FileName As String)
        Dim SSC0 As New Panel

        With SSC0
            .AutoScroll = True
            .BackColor = SystemColors.InactiveCaption
            .Dock = DockStyle.Fill
        End With


        Dim E As Definition.Environment = Definition.Store.Environment
        Dim K As Integer
        Dim Map As Definition.Map.Dictionary = Me.GetFile(FileName).Map
        ' Map keys have the form "line.column", the column being the character position; each box
        ' places itself by its field's Line and Column. Boxes are added line by line, left to
        ' right, which is their tab order.
        For Each Key As String In Map.Keys.OrderBy(Function(Item) CInt(Item.Split("."c)(0))).ThenBy(Function(Item) CInt(Item.Split("."c)(1)))
            Dim DevName As String = Map(Key)

            ' Only fields marked for the developer view get a box on the panel. A box kept from
            ' an earlier tab shows the value just read.
            If E.DeveloperList.ContainsKey(DevName) AndAlso E.DeveloperList.Item(DevName).Developer Then
                With DirectCast(Definition.Store.Controls([Enum].Control.TextBox, DevName), EnhancedTextBox)
                    .ID(True) = DevName
                    .Text = E.DeveloperList.Item(DevName).Value
                End With
                SSC0.Controls.Add(Definition.Store.Controls([Enum].Control.TextBox, DevName))
            End If

            Me.ProgressCell1.Progress = CInt(Math.Floor(100 * K / Map.Count))
            K += 1
        Next Key

        E = Nothing

        Dim TP As New TabPage(FileName)
        With TP
            ' The tab's Name is the file name, because ReadFiles and CloseFileTab look tabs up by
            ' that name.
            .Name = FileName

            Try
                ' If adding the controls fails, the file gets no tab, but it stays in the file
                ' list.
                .Controls.Add(SSC0)
                Me.TabControl1.Controls.Add(TP)
            Catch ex As Exception
                Call Warning("00A33", "File: " & FileName & ", " & ex.Message)
            End Try
        End With
    End Sub

    Private Sub ReadFiles()
        ' Problems met while reading are collected and shown together at the end.
        Instruction.Error.Reset()
        'Read Data File
        For Each F As String In Me._Files
            ' Files that already have a tab are skipped, so calling this again after the list
            ' grows loads only the new files.
            If Not Me.TabControl1.Controls.ContainsKey(F) Then
                Me.ProgressCell1.Set("Reading: " & F)
                ' After a session or restore the fields already hold its values.
                If Not Instruction.Session.Loaded Then IO.XML.Field.Read(System.IO.Path.Combine(Definition.Store.Directory, F), Me.GetFile(F))

                Me.ProgressCell1.Set("Loading: " & F, ProgressBarStyle.Continuous)
                Me.LoadFileTab(F)
            End If
        Next F

        Me.ProgressCell1.Reset()
        Instruction.Error.Show()
        Me.ToolStripButton3.Enabled = Me.TabControl1.TabPages.Count < Definition.Store.Environment.FileList.Count
        ToolStripSplitButton7.Enabled = Operation.Exist.RunModel()
    End Sub

    Private Sub WriteFile(ByVal FileName As String)
        Me.ProgressCell1.Set("Saving: " & FileName)
        IO.XML.Field.Write(System.IO.Path.Combine(Definition.Store.Directory, FileName), Me.GetFile(FileName))
        Me.ProgressCell1.Reset()
    End Sub

    ''' <summary>
    ''' FilesForm lists the files by name, while the environment keeps them by ID: the file
    ''' definition with that name, or Nothing.
    ''' </summary>
    Private Function GetFile(ByVal FileName As String) As Definition.File
        For Each F As Definition.File In Definition.Store.Environment.FileList.Values
            If F.FileName = FileName Then Return F
        Next F
        Return Nothing
    End Function
#End Region

End Class
End Namespace
