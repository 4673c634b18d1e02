' Builds an environment from the files in a working directory, giving each file a tab whose field
' grid is filled by reading the file on a background worker. Saving copies the non-defined fields
' from each grid back into that file's field list. It then collects the environment details
' through a dialog and registers the environment in the store. When the second checkbox is ticked,
' it also writes XML for every file and for the environment. The workers share _Grid, _Line and
' _Character, so each run is started and waited on, pumping messages, before the code moves on.
Namespace ParaMESH
Public Class MainForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _Environment = New Definitions.Environment

        ' Only single characters are read, so a line ends on a lone CR or a lone LF.
        With _EndList
            .Add(vbLf)
            .Add(Chr(13))
            .Add(Chr(13) + Chr(10))
        End With

    End Sub

#End Region

#Region " Declarations - Classes "

    Private _DeveloperForm As New DeveloperForm

#End Region

#Region " Declarations - Environment "

    ''' <summary>
    ''' Line terminators checked by the file reader; a terminator only ends a line when text has
    ''' been collected.
    ''' </summary>
    Private _EndList As New List(Of String)
    Private _Environment As New Definitions.Environment
    ''' <summary>
    ''' The grid currently being filled or read by a worker; it is repointed for each file, so it
    ''' must not change while a worker runs.
    ''' </summary>
    Private _Grid As New FieldGrid
    Private _Field As New FieldTextBox
    Private _TabPage As New TabPage
    ''' <summary>
    ''' Working buffers for the reader on BackgroundWorker1, reset at the start of each file.
    ''' </summary>
    Private _Line As String = ""
    Private _Character As String = ""

#End Region

#Region " Functional Routines "

    ''' <summary>
    ''' Reads the named file one character at a time and hands each non-empty line to the grid. For
    ''' example, "a", tab, "b", CR, LF, CR, LF, "c" gives the lines "a b" and "c": the tab becomes
    ''' one space, the first CR ends the line, and the later terminators find an empty buffer and
    ''' are dropped.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        If TypeOf e.Argument Is String Then
            If _Environment.FileList.ContainsKey(e.Argument.ToString) Then

                Using InputFile As New System.IO.StreamReader(Definitions.Store.WorkingDirectory & "\" & e.Argument.ToString)

                    _Line = ""

                    With InputFile
                        Do While .Peek() > -1

                            _Character = ChrW(.Read)

                            If _Line.Length > 0 AndAlso _EndList.Contains(_Character) Then
                                _Grid.AddLine(_Line)
                                _Line = ""

                            ElseIf _Character = vbTab Then
                                _Line &= " "

                            ElseIf Not _EndList.Contains(_Character) Then
                                _Line &= _Character

                            End If

                        Loop
                        ' Flushes a final line that has no trailing terminator.
                        If _Line.Length > 0 Then
                            _Grid.AddLine(_Line)
                            _Line = ""
                        End If
                        .Close()
                    End With

                End Using

            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the field list entries from the grid's text boxes, keyed by ID, as Other-type
    ''' fields carrying column, line and value. Boxes marked DefinedField are left out, and an
    ''' existing entry with the same ID is replaced.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        If TypeOf e.Argument Is String Then
            If _Environment.FileList.ContainsKey(e.Argument.ToString) Then

                For Each GridControl As Control In _Grid.Controls
                    If TypeOf GridControl Is FieldTextBox AndAlso _
                    DirectCast(GridControl, FieldTextBox).Definition <> FieldTextBox.DefinitionType.DefinedField Then
                        With DirectCast(GridControl, FieldTextBox)
                            _Environment.FileList(e.Argument.ToString).FieldList(.ID) = New EnhancedTextBox(e.Argument.ToString, .Column, .Line, Definitions.FieldType.Other, .Value)
                        End With
                    End If
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes each file definition to its own Source path. The environment itself is written only
    ''' when it has a display name, and Instructions.Close runs after all writes.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

        For Each FileDefinition As Definitions.File In _Environment.FileList.Values
            IO.XML.File.Write(FileDefinition.Source, FileDefinition)
        Next

        If _Environment.DisplayName.Length > 0 Then IO.XML.Environment.Write(_Environment.Source, _Environment)
        Instructions.Close()

    End Sub

    ''' <summary>
    ''' After confirmation, starts a new environment whose ID is the current time with slashes,
    ''' spaces and colons turned into dots, so it can prefix file names like ID_file.xml. Tabs are
    ''' cleared first because LoadFileTab skips any name that already has a tab.
    ''' </summary>
    Private Sub ChangeDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDirectoryToolStripMenuItem.Click
        If Calls.YesNo("NL-03", False) Then
            _Environment = New Definitions.Environment
            _Environment.ID = Date.Now.ToString.Replace("/", ".").Replace(" ", ".").Replace(":", ".")
            Operations.WorkingDirectory.Change()
            TabControl1.TabPages.Clear()
            For Each NewFile As String In Operations.WorkingDirectory.GetFileList()
                _Environment.FileList(NewFile) = New Definitions.File(NewFile, _Environment.ID & "_" & NewFile & ".xml")
            Next
            LoadFileTab()
        End If
    End Sub

    ''' <summary>
    ''' Only a user close of the last open form is vetoed, and only when Close returns False.
    ''' </summary>
    Private Sub ClassicForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing AndAlso _
        Application.OpenForms.Count = 1 Then e.Cancel = Not Operations.ParaMESH.Close()
    End Sub

    Private Sub ClassicForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        _Environment = New Definitions.Environment
        _Environment.ID = Date.Now.ToString.Replace("/", ".").Replace(" ", ".").Replace(":", ".")

        With Definitions.Store
            ' With no working directory, the user is asked to pick one; an empty or missing choice
            ' closes the form.
            If .WorkingDirectory.Length = 0 Then Operations.WorkingDirectory.Change()

            If .WorkingDirectory.Length = 0 OrElse Not System.IO.Directory.Exists(.WorkingDirectory) Then
                Calls.Warning("00A45")
                Me.Close()
                Exit Sub
            End If

            For Each NewFile As String In Operations.WorkingDirectory.GetFileList
                _Environment.FileList(NewFile) = New Definitions.File(NewFile, _Environment.ID & "_" & NewFile & ".xml")
            Next

            ' With no files the form stays open but empty, and LoadFileTab is not reached.
            If _Environment.FileList.Count = 0 Then Calls.Warning("00A39") : Exit Sub

            LoadFileTab()
        End With

    End Sub

    ''' <summary>
    ''' The Visible check keeps the confirmation from appearing during setup. Declining re-checks
    ''' the box, which raises this event again but passes because it is now checked.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        With EnhancedCheckbox1
            If Me.Visible And Not .Checked Then _
            If Not Calls.YesNo("NL-01", False) Then .Checked = True
        End With
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        If Me.Visible And EnhancedCheckbox2.Checked Then Calls.Warning("NL-02")
    End Sub

    ''' <summary>
    ''' The other two checkboxes are shown only while this one is checked.
    ''' </summary>
    Private Sub EnhancedCheckbox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox3.CheckedChanged
        With EnhancedCheckbox3
            EnhancedCheckbox1.Visible = .Checked
            EnhancedCheckbox2.Visible = .Checked
        End With
    End Sub

    Private Sub Men_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Men_Cancel.Click
        Operations.ParaMESH.Close(True)
    End Sub

    ''' <summary>
    ''' The ContainsKey check keeps existing definitions and their fields, and LoadFileTab adds tabs
    ''' only for names that do not have one yet.
    ''' </summary>
    Private Sub Men_LoadMoreFiles_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Men_LoadMoreFiles.ButtonClick
        For Each NewFile As String In Operations.WorkingDirectory.GetFileList(_Environment.FileList)
            If Not _Environment.FileList.ContainsKey(NewFile) Then _
            _Environment.FileList(NewFile) = New Definitions.File(NewFile, _Environment.ID & "_" & NewFile & ".xml")
        Next

        LoadFileTab()
    End Sub

    Private Sub Men_SaveEnvironment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Men_SaveEnvironment.Click
        SaveEnvironment()
    End Sub

    ''' <summary>
    ''' The environment is saved before its ID is stored and the developer form opens.
    ''' </summary>
    Private Sub StandardSplitContainer1_ContinueClick() Handles StandardSplitContainer1.ContinueClick
        SaveEnvironment()

        Definitions.Store.Environment = _Environment.ID
        _DeveloperForm.Show()
    End Sub

    Private Sub TabControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.DoubleClick

        With TabControl1
            With .SelectedTab
                ' The tab name is the file key, so closing a tab drops that file from the
                ' environment.
                If _Environment.FileList.ContainsKey(.Name) Then _Environment.FileList.Remove(.Name)
            End With
            .Controls.Remove(.SelectedTab)
        End With

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' For each file without a tab, builds a grid named "Grid1", which SaveEnvironment looks up.
    ''' BackgroundWorker1 fills it while the loop spins DoEvents so the wait form stays responsive.
    ''' Waiting is required because _Grid is replaced on the next file. A failure to add the tab
    ''' gives a warning and moves on.
    ''' </summary>
    Sub LoadFileTab()
        Operations.ParaMESH.Freeze()

        For Each FileName As String In _Environment.FileList.Keys

            If Not TabControl1.Controls.ContainsKey(FileName) Then

                _Grid = New FieldGrid("Grid1", _Environment, FileName)

                Using Waiter As New WaitForm("00C03", "File: " & _Environment.FileList(FileName).FileName)
                    Waiter.Show()
                    With BackgroundWorker1
                        .RunWorkerAsync(FileName)
                        Do While .IsBusy : Application.DoEvents() : Loop
                    End With
                    Waiter.Close()
                End Using

                _TabPage = New TabPage(FileName)
                With _TabPage
                    .Name = FileName
                    Try
                        .Controls.Add(_Grid)
                        TabControl1.Controls.Add(_TabPage)

                    Catch ex As Exception
                        Calls.Warning("00A33", "File: " & _Environment.FileList(FileName).FileName & ", " & ex.Message)
                    End Try

                End With

            End If

        Next

        Operations.ParaMESH.Unfreeze()
    End Sub

    ''' <summary>
    ''' Collects fields only from tabs whose file already has fields and that hold a FieldGrid named
    ''' "Grid1", running BackgroundWorker2 on each in turn. The environment dialog follows.
    ''' </summary>
    Sub SaveEnvironment()
        Operations.ParaMESH.Freeze()

        For Each TabPage As TabPage In TabControl1.TabPages
            With TabPage

                If _Environment.FileList.ContainsKey(.Name) AndAlso _
                    _Environment.FileList.Item(.Name).FieldList.Count > 0 AndAlso _
                    .Controls.ContainsKey("Grid1") AndAlso TypeOf .Controls.Item("Grid1") Is FieldGrid Then

                    _Grid = DirectCast(.Controls("Grid1"), FieldGrid)

                    Using Waiter As New WaitForm("00C13", "File: " & .Name)
                        Waiter.Show()
                        With BackgroundWorker2
                            .RunWorkerAsync(TabPage.Name)
                            Do While .IsBusy : Application.DoEvents() : Loop
                        End With
                        Waiter.Close()
                    End Using

                End If
            End With
        Next

        Using EnvironmentOne As New EnvironmentOneForm(_Environment)
            EnvironmentOne.ShowDialog()
        End Using

        With _Environment
            .Source = .DisplayName & ".xml"
            .SupportsDeveloper = True
        End With

        ' Only an environment with a display name is registered in the store, which matches the
        ' condition BackgroundWorker3 uses for writing it.
        If _Environment.DisplayName.Length > 0 Then Definitions.Store.EnvironmentList(_Environment.ID) = _Environment

        ' Disk writes happen only when the second checkbox is ticked. Otherwise the changes stay
        ' in memory.
        If EnhancedCheckbox2.Checked Then
            Using Waiter As New WaitForm("00C14")
                Waiter.Show()
                With BackgroundWorker3
                    .RunWorkerAsync()
                    Do While .IsBusy : Application.DoEvents() : Loop
                End With
                Waiter.Close()
            End Using
        End If

        Operations.ParaMESH.Unfreeze()
    End Sub

#End Region

End Class
End Namespace
