#Region " Namespaces "

Imports System.ComponentModel
Imports System.IO

#End Region

Namespace Marvel
''' <summary>
''' Main window that loads each working-directory file into its own tab and builds the environment
''' from their grid mappings.
''' </summary>
Public Class MainForm

#Region " Variable Declaration "

    ''' <summary>
    ''' Characters that end a line in LoadFileTab.
    ''' </summary>
    Private _EndList As New List(Of String)

#End Region

#Region " Constructor/Destructor "

    ''' <summary>
    ''' Initialize the components and reference counters.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With Me._EndList
            .Add(ControlChars.Lf)
            .Add(ControlChars.Cr)
            .Add(ControlChars.CrLf)
        End With
    End Sub

#End Region

#Region " Event Procedures "

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

    End Sub

    ''' <summary>
    ''' Loads more files into the FileList variable.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks>
    ''' Values in Definition.Store.Environment.FileList are never destroyed by this
    ''' process.
    ''' </remarks>
    Private Sub Men_LoadMoreFiles_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Men_LoadMoreFiles.ButtonClick
        With Definition.Store.Environment
            For Each Name As String In Operation.Directory.GetFileList(Me, (New List(Of String)(.FileList.Keys)), True)
                If Not .FileList.ContainsKey(Name) Then
                    ' Existing entries are skipped, so their maps survive a reload. For example,
                    ' ID "E1" and file "a.txt" give "E1_a.txt.xml".
                    .FileList(Name) = New Definition.File(Name, _
                            Name, _
                            .ID & "_" & _
                                Name & ".xml")
                End If
            Next Name
        End With
        ' Only files without a tab get one, so existing tabs keep their state.
        Me.LoadFileTab()
    End Sub

    ''' <summary>
    ''' Let the user set the working directory again if necessary.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks>
    ''' Changing the directory requires that we clear the FileList variable for
    ''' the current environment in memory, otherwise the list would be merged with
    ''' the new directory.
    ''' </remarks>
    Private Sub ChangeDirectoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeDirectoryToolStripMenuItem.Click
        If [Call].YesNo("NL-03") Then
            Definition.Store.Environment.FileList.Clear() 'reset the files loaded
            Me.TabControl1.TabPages.Clear()
            Operation.Directory.Change(Me)
            ' The new directory's files are picked and loaded as at the start (ClassicForm_Shown).
            For Each Name As String In Operation.Directory.GetFileList(Me, True)
                Definition.Store.Environment.FileList(Name) = New Definition.File(Name, Name, Definition.Store.Environment.ID & "_" & Name & ".xml")
            Next Name
            Me.LoadFileTab()
        End If
    End Sub

    ''' <summary>
    ''' Shows the EnvironmentForm dialog.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub Men_SaveEnvironment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Men_SaveEnvironment.Click
        Me.SaveEnvironment()
    End Sub

    ''' <summary>
    ''' Close the application.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub Men_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Men_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel closing and call a full shutdown of the application.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub ClassicForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user close of the last open form asks CloseApplication. A False result cancels
        ' the close. While DeveloperForm is open, this form simply closes.
        If e.CloseReason = CloseReason.UserClosing Then
            If Application.OpenForms.Count = 1 Then
                e.Cancel = Not Operation.CloseApplication()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Initializes the interface for the FieldTab to load.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub ClassicForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        With Marvel.Definition.Store

            'Get the working directory
            If .Directory.Length = 0 Then
                Marvel.Operation.Directory.Change(Me)
            End If

            'Check if the working directory was valid.
            If .Directory.Length = 0 OrElse _
              Not System.IO.Directory.Exists(.Directory) Then
                ' The directory is checked again after Change, since it can still be empty or
                ' missing.
                [Call].Warning("00A45")
                Me.Close()
                Exit Sub
            End If

            'Get the list of files from the directory.
            For Each Name As String In Operation.Directory.GetFileList(Me, True)
                ' The indexer overwrites any entry already stored under the same name.
                .Environment.FileList(Name) = New Definition.File( _
                        Name, _
                        Name, _
                     .Environment.ID & "_" & _
                         Name & ".xml")
            Next Name

            ' If no files were found to be part of the environment then
            ' notify the user to create new files with DeveloperForm.
            If .Environment.FileList.Count = 0 Then
                ' The form stays open with no tabs after this warning.
                [Call].Warning("00A39")
                Exit Sub
            End If

            'Continue on to create a new environment
            Me.LoadFileTab()
        End With
    End Sub

    ''' <summary>
    ''' Prompt the user when removing background text preservation.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        With Me.EnhancedCheckbox1
            ' The Visible test keeps the designer's initial Checked value from prompting.
            ' Resetting Checked to True raises this handler again, but it does not prompt because
            ' the box is checked.
            If Me.Visible And _
              Not .Checked AndAlso _
             Not [Call].OKCancel("NL-01") Then
                .Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Warn the user when registering the environment.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        With Me.EnhancedCheckbox2
            If Me.Visible And .Checked Then
                [Call].Warning("NL-02")
            End If
            ' The Save button is enabled exactly while this box is checked.
            Me.Men_SaveEnvironment.Enabled = .Checked
        End With
    End Sub

    ''' <summary>
    ''' Show the VerticalStackPanel2 items.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub EnhancedCheckbox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckBox3.CheckedChanged
        Me.VerticalStackPanel2.Visible = EnhancedCheckBox3.Checked
    End Sub

    Private Sub StandardSplitContainer1_Button1Click() Handles StandardSplitContainer1.Button1Click
        ' Saves first, then opens DeveloperForm while this form stays open.
        Me.SaveEnvironment()

        'Load the other window. The user must manually select the classic form again.
        With New Marvel.DeveloperForm
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Remove a tab from the interface.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub TabControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.DoubleClick
        With Me.TabControl1
            ' The tab Name equals the FileList key, so removing the tab also drops the file from
            ' the environment after confirmation.
            If Not IsNothing(.SelectedTab) AndAlso _
              [Call].OKCancel("NL-05") Then
                With .SelectedTab
                    'Remove the file from the File list
                    If Definition.Store.Environment.FileList.ContainsKey(.Name) Then
                        Definition.Store.Environment.FileList.Remove(.Name)
                    End If
                End With

                'Remove the file's tab from the interface.
                .Controls.Remove(.SelectedTab)
            End If
        End With
    End Sub

#End Region

#Region " Event Procedures (Custom) "

    ''' <summary>
    ''' Process the files in the environment's FileList variable.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadFileTab()
        For Each Name As String In Definition.Store.Environment.FileList.Keys
            If Not Me.TabControl1.Controls.ContainsKey(Name) Then
                Me.ProgressCell1.Set("Loading: " & Name)

                ' SaveEnvironment finds the grid by the name "Grid1".
                Dim Grid1 As New FieldGrid("Grid1", Name)
                Using Stream As StreamReader = _
                           New StreamReader(Path.Combine(Definition.Store.Directory, Name))
                    Dim Line As String = ""
                    With Stream
                        While .Peek > -1
                            Dim Ch As Char = ChrW(.Read)
                            ' Every line end emits a line, blank ones too, so the grid's line
                            ' numbers match the file's; a CR LF pair ends one line.
                            If Ch = ControlChars.Cr AndAlso .Peek = AscW(ControlChars.Lf) Then .Read()
                            If Me._EndList.Contains(Ch) Then
                                Grid1.AddLine(Line)
                                Line = ""
                            ElseIf Ch = vbTab Then
                                ' Each tab counts as one column, so positions in the grid measure
                                ' a tab as a single character.
                                Line &= " " 'Tabs as trivial.
                            ElseIf Not Me._EndList.Contains(Ch) Then
                                Line &= Ch
                            End If
                        End While
                        ' A last line without a line end.
                        If Line.Length > 0 Then Grid1.AddLine(Line)
                        .Close()
                    End With
                End Using

                Dim Page As New TabPage(Name)
                With Page
                    ' The page Name must equal the FileList key. LoadFileTab, SaveEnvironment and
                    ' the double-click removal all look tabs up by it.
                    .Name = Name
                    Try
                        .Controls.Add(Grid1)
                        Me.TabControl1.Controls.Add(Page)
                    Catch ex As Exception
                        ' A failed add leaves no tab, so the next LoadFileTab tries this file
                        ' again.
                        [Call].Warning("00A33", "File: " & Definition.Store.Environment.FileList(Name).FileName & ", " & ex.Message)
                    End Try
                End With

                Me.ProgressCell1.Reset()
            End If
        Next Name
    End Sub

    ''' <summary>
    ''' Shows the EnvironmentForm dialog.
    ''' </summary>
    ''' <remarks>
    ''' Built here is the functionality promised by the program. At
    ''' this step we define the fields and files based on their interface
    ''' parameters. Only one thread is used.
    ''' </remarks>
    Public Sub SaveEnvironment()
        For Each Page As TabPage In Me.TabControl1.TabPages
            'Get all the grid fields from the TabPages.
            If Definition.Store.Environment.FileList.ContainsKey(Page.Name) AndAlso _
            Definition.Store.Environment.FileList(Page.Name).Map.Count > 0 AndAlso _
              Page.Controls.ContainsKey("Grid1") AndAlso _
          TypeOf Page.Controls.Item("Grid1") Is FieldGrid Then
                'Get the control only if the control is
                'present in the Environment.FileList
                'and the Environment.FileList mapping exists.
                Me.ProgressCell1.Set("Building: " & Page.Name, ProgressBarStyle.Continuous)
                Dim Grid1 As FieldGrid = Page.Controls.Item("Grid1")
                Dim Iteration As Integer = 0
                For Each Unit As String In Grid1.Map.Keys
                    ' Only text controls whose Definition is not DefinedField get a developer
                    ' entry. Every other mapped unit still counts toward the progress value.
                    If Definition.Store.Controls([Enum].Control.TextBox).ContainsKey(Grid1.Map(Unit)) AndAlso _
                  TypeOf (Definition.Store.Controls([Enum].Control.TextBox, Grid1.Map(Unit))) Is FieldTextBox AndAlso _
                     DirectCast(Definition.Store.Controls([Enum].Control.TextBox, Grid1.Map(Unit)), FieldTextBox).Definition <> FieldTextBox.DefinitionType.DefinedField Then
                        ' Each qualifying unit gets a freshly generated key.
                        Dim Key As String = Definition.ID.Generate
                        Dim Textbox As FieldTextBox = Definition.Store.Controls([Enum].Control.TextBox, Grid1.Map(Unit))
                        Dim Background As String = ""
                        If Me.EnhancedCheckbox1.Checked Then
                            ' Background text stays empty unless "Preserve background text" is
                            ' checked.
                            Background = Textbox.Text
                        End If
                        Definition.Store.Environment.DeveloperList(Key).Reset( _
                          New Definition.Developer( _
                              Textbox.FileID, _
                              [Enum].Field.Fixed, _
                              Textbox.Column, _
                              Textbox.Line, _
                              Textbox.Text.Length, _
                              Textbox.ParameterID, _
                              Background _
                         ))
                        ' Field.Write writes Value, so the background text is the value as well.
                        Definition.Store.Environment.DeveloperList(Key).Value = Background

                        'Add the FieldTextBox as a Map of the File.
                        Definition.Store.Environment.FileList(Page.Name).Map(Unit) = Key
                    End If
                    Iteration += 1
                    ' Floor of 100 × Iteration / Map.Count, for example 3 of 8 units gives 37. The
                    ' divisor is the file's own map count, which is checked above 0 before this
                    ' loop starts, so it cannot divide by zero.
                    Me.ProgressCell1.Progress = Convert.ToInt32(Math.Floor((100 * Iteration) / Definition.Store.Environment.FileList(Page.Name).Map.Count))
                Next Unit
                Me.ProgressCell1.Reset()
            End If
        Next Page

        'Get the name of the environment from the user
        Using Environment As New EnvironmentForm(Definition.Store.EnvironmentID)
            Environment.ShowDialog()
        End Using

        'Save the environment information.
        With Definition.Store.Environment
            ' Falls back to the ID when the dialog left the name empty.
            If .Name.Length > 0 Then
                ProgressCell1.Set("Saving: " & .Name)
            Else
                ProgressCell1.Set("Saving: " & .ID)
            End If
            ' For example, ID "E1" and Name "Net" give "E1_Net.xml". An empty name gives
            ' "E1_.xml".
            .SourceFile = .ID & "_" & .Name & ".xml"
            .SupportsDeveloper = True

            ' Files and the environment are written only while the register box is checked. The
            ' developer and map changes above are kept in memory either way.
            If Me.EnhancedCheckbox2.Checked Then
                For Each File As Definition.File In .FileList.Values
                    IO.XML.File.Write(Definition.Store.Environment, File, File.SourceFile)
                Next File

                IO.XML.Environment.Write(Definition.Store.Environment, .SourceFile)

                Instruction.Close()
            End If
            ProgressCell1.Reset()
        End With
    End Sub

#End Region

End Class
End Namespace
