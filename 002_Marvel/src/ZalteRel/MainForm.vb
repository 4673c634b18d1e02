' Binds a settings form to the shared OSTRICH store, so that every grid edit or checkbox change is
' written straight into the store's parameter, observation and statistics entries. The constructor
' restores earlier control states from OSTRICH's checkbox, combobox and textbox lists, which the
' CheckedChanged handlers fill by storing the controls themselves. The parameter grid
' (CustomDataGridView1) and observation grid (CustomDataGridView3) look rows up in the store by
' their key column and update only entries that already exist. A background worker writes .tpl
' template files from a temporary environment, writes OSTRICH.txt, and then runs VisualOstrich.exe
' with /RUN.
Namespace ZalteRel
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key column of the observation grid; Button2 and CustomDataGridView3_CellEndEdit read it to
    ''' find the matching ObservationList entry.
    ''' </summary>
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MarginedLabel24 As MarginedLabel

    'Other variables
    Private _Count As Integer = 1
    ''' <summary>
    ''' Starts as the store's current environment name; BackgroundWorker1_DoWork reads it again
    ''' before choosing which file list to write.
    ''' </summary>
    Private _Environment As String = Definitions.Store.Environment


    Private _ObjectiveFunction As Windows.Forms.Control = New Windows.Forms.Control
    Private _ProgramType As Windows.Forms.Control = New Windows.Forms.Control

    Private _Seed As New System.Random

    Private _LowBnd As New Dictionary(Of String, Double)
    Private _LowCI As New Dictionary(Of String, Double)
    Private _OptVal As New Dictionary(Of String, Double)
    Private _PlotOptVal As New Dictionary(Of String, Double)
    Private _PlotUprCI As New Dictionary(Of String, Double)
    Private _PlotLowCI As New Dictionary(Of String, Double)
    Private _Sens As New Dictionary(Of String, Double)
    Private _UprBnd As New Dictionary(Of String, Double)
    Private _UprCI As New Dictionary(Of String, Double)
    Private _MaxSens As Double = 0.0
    ''' <summary>
    ''' Name of the temporary environment: a fixed prefix plus the time of day when the form was
    ''' created. BackgroundWorker1_DoWork reads files from it by ID and then removes it, so it has
    ''' to be in EnvironmentList, holding every file ID of the current environment, before the
    ''' worker runs.
    ''' </summary>
    Private _TempKey As String = "_#OST_&" & Date.Now.TimeOfDay.ToString

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        'Reload CheckBox Settings
        With OSTRICH.CheckBoxList
            ' This must follow InitializeComponent because the controls only exist after it. A key
            ' that is missing leaves the designer default. Each stored entry is the control object
            ' saved by a CheckedChanged handler, so Reset gets the state from the last session's
            ' control.
            If .ContainsKey("CheckSensitivities") Then EnhancedCheckbox1.Reset(.Item("CheckSensitivities"))
            If .ContainsKey("ParallelModelExec") Then EnhancedCheckbox2.Reset(.Item("ParallelModelExec"))
            If .ContainsKey("MathAndStats.StdDev") Then EnhancedCheckbox4.Reset(.Item("MathAndStats.StdDev"))
            If .ContainsKey("MathAndStats.CorrCoeff") Then EnhancedCheckbox5.Reset(.Item("MathAndStats.CorrCoeff"))
            If .ContainsKey("MathAndStats.NormPlot") Then EnhancedCheckbox6.Reset(.Item("MathAndStats.NormPlot"))
            If .ContainsKey("MathAndStats.Linssen") Then EnhancedCheckbox7.Reset(.Item("MathAndStats.Linssen"))
            If .ContainsKey("MathAndStats.DFBETAS") Then EnhancedCheckbox8.Reset(.Item("MathAndStats.DFBETAS"))
            If .ContainsKey("MathAndStats.Matrices") Then EnhancedCheckbox9.Reset(.Item("MathAndStats.Matrices"))
            If .ContainsKey("MathAndStats.DurbinWatson") Then EnhancedCheckbox10.Reset(.Item("MathAndStats.DurbinWatson"))
            If .ContainsKey("MathAndStats.MMRI") Then EnhancedCheckbox11.Reset(.Item("MathAndStats.MMRI"))
            If .ContainsKey("MathAndStats.ExcludeInsensitiveParameters") Then EnhancedCheckbox12.Reset(.Item("MathAndStats.ExcludeInsensitiveParameters"))
            If .ContainsKey("MathAndStats.ExcludeInsensitiveObservations") Then EnhancedCheckbox13.Reset(.Item("MathAndStats.ExcludeInsensitiveObservations"))
        End With

        'Reload ComboBox Settings
        With OSTRICH.ComboBoxList
            ' ComboBox states are restored the same way. No handler for these combo boxes is
            ' shown, so OSTRICH.ComboBoxList entries come from elsewhere.
            If .ContainsKey("ProgramType") Then EnhancedComboBox1.Reset(.Item("ProgramType"))
            If .ContainsKey("OdSearch.OdSearchMethod") Then EnhancedComboBox2.Reset(.Item("OdSearch.OdSearchMethod"))
            If .ContainsKey("ObjectiveFunction") Then EnhancedComboBox3.Reset(.Item("ObjectiveFunction"))
            If .ContainsKey("FiniteDifference.DiffType") Then EnhancedComboBox4.Reset(.Item("FiniteDifference.DiffType"))
            If .ContainsKey("FiniteDifference.DiffIncType") Then EnhancedComboBox5.Reset(.Item("FiniteDifference.DiffIncType"))
        End With

        'Reload TextBox Settings
        With OSTRICH.TextBoxList
            ' TextBox values are restored the same way, using the keys OSTRICH.TextBoxList uses.
            If .ContainsKey("OdSearch.OdSearchConvergeVal") Then EnhancedTextBox1.Reset(.Item("OdSearch.OdSearchConvergeVal"))
            If .ContainsKey("ModelExecutable") Then EnhancedTextBox2.Reset(.Item("ModelExecutable"))
            If .ContainsKey("ModelSubdir") Then EnhancedTextBox3.Reset(.Item("ModelSubdir"))
            If .ContainsKey("Seed") Then EnhancedTextBox4.Reset(.Item("Seed"))
            If .ContainsKey("FiniteDifference.DiffIncrement") Then EnhancedTextBox10.Reset(.Item("FiniteDifference.DiffIncrement"))
        End With
    End Sub

    'Background task to write files to disk
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Holds a local reference to the store and refreshes _Environment, so the loop walks the
        ' environment that is current when the worker starts, not when the form was built.
        Dim SI As Definitions.Setting = Definitions.Store
        _Environment = SI.Environment

        'Process all files that will be written
        For Each File As Definitions.File In SI.EnvironmentList(_Environment).FileList.Values

            'Get the file from temp environment, in which we'll write to disk
            Dim TempFile As Definitions.File = SI.EnvironmentList(_TempKey).FileList(File.ID)

            'Determine if file shall be rewritten
            If File.Write Then

                'Change file extension to .tpl and assign to file from temp environment
                TempFile.FileName = System.IO.Path.ChangeExtension(File.FileName, ".tpl")

                'Copy fields to temp environment
                For Each Id As String In File.FieldList.Keys
                    ' Each field is rebuilt as a new EnhancedTextBox from the source field's file
                    ' ID, column, line, type and value. The ID substitution below then changes
                    ' only the temp copy and leaves the live environment's field as it was.
                    TempFile.FieldList(Id) = New ZalteRel.EnhancedTextBox(File.FieldList(Id).FileID, File.FieldList(Id).Column, File.FieldList(Id).Line, File.FieldList(Id).FieldType, File.FieldList(Id).Value)
                    With TempFile.FieldList(Id)
                        ' Fields of type ID get their value from OSTRICH.GetID, so the written
                        ' template holds that value in place of the field's own text.
                        If .FieldType = Definitions.FieldType.ID Then .Value = OSTRICH.GetID(.FileID, .ID)
                    End With
                Next

                'Write file
                IO.XML.Field.Write(TempFile.FileName, TempFile.FieldList)

                'Update file pairs
                OSTRICH.Store.FilePairList(File.FileName).Template = TempFile.FileName

            End If

            'Remove temp files from XML environment
            TempFile = Nothing

        Next
        ' After every file is handled, the temporary environment is dropped from the store. Files
        ' whose Write flag was False were still looked up in it but left unchanged.
        SI.EnvironmentList.Remove(_TempKey)
        SI = Nothing

        'Write OSTRICH.txt
        OSTRICH.Write.OstInTXT()

        'Call VisualOstrich.exe 
        Try
            ' Runs VisualOstrich.exe from the working directory with /RUN. The loop pumps messages
            ' with DoEvents until the process exits, so DoWork does not return before the run
            ' ends.
            Using StartInfo As New Diagnostics.Process
                With StartInfo.StartInfo
                    .Arguments = "/RUN"
                    .FileName = Definitions.Store.WorkingDirectory & "\" & "VisualOstrich.exe"
                End With
                StartInfo.Start()
                Do While Not StartInfo.HasExited
                    System.Windows.Forms.Application.DoEvents()
                Loop
            End Using

        Catch ex As Exception
            ' Any failure to start or wait on the process becomes warning 00A34 carrying the
            ' exception text, and the worker ends without rethrowing.
            Call Calls.Warning("00A34", "File: VisualOstrich.exe /RUN, " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the observation editor as a modal dialog, then refreshes the observation grid from the
    ''' store so new or changed observations appear.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using Form As New ObservationForm
            Form.ShowDialog()
        End Using
        PopulateCustomDataGridView3(False)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        With CustomDataGridView3
            ' Deletes only when rows are selected and Calls.YesNo("OST01", False) returns True.
            ' Each selected row's key is removed from ObservationList if present, and the row is
            ' removed from the grid either way.
            If .SelectedRows.Count > 0 AndAlso Calls.YesNo("OST01", False) Then
                For Each Row As DataGridViewRow In .SelectedRows
                    Dim Key As Object = .Item("Column14", Row.Index).Value
                    If OSTRICH.Store.ObservationList.ContainsKey(Key.ToString) Then
                        OSTRICH.Store.ObservationList.Remove(Key.ToString)
                    End If
                    Key = Nothing
                    .Rows.Remove(Row)
                Next
            End If
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        With CustomDataGridView1
            ' After Calls.YesNo("OST02", False) returns True, each selected parameter stops being
            ' optimized. Its grid row is removed, but the parameter stays in the store with
            ' Optimize set to False.
            If .SelectedRows.Count > 0 AndAlso Calls.YesNo("OST02", False) Then
                For Each Row As DataGridViewRow In .SelectedRows
                    Dim Key As Object = .Item("Column1", Row.Index).Value
                    ' Exit For leaves only this file loop, so Optimize is cleared on the first
                    ' file whose FieldList has the key. Later files with the same key keep their
                    ' flag.
                    For Each File As Definitions.File In Definitions.Store.EnvironmentList(Definitions.Store.Environment).FileList.Values
                        If File.FieldList.ContainsKey(Key.ToString) Then
                            File.FieldList(Key.ToString).Optimize = False
                            Exit For
                        End If
                    Next
                    If OSTRICH.Store.ParamList.ContainsKey(Key.ToString) Then
                        OSTRICH.Store.ParamList(Key.ToString).Optimize = False
                    End If
                    Key = Nothing
                    .Rows.Remove(Row)
                Next
            End If
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The parameter dialog is built from whatever Calls.Choose returns for the field list.
        ' Afterwards the parameter grid is refilled so it shows the changes.
        Using Form As New ParameterForm(Calls.Choose("OST03", GetFieldList(), False))
            Form.ShowDialog()
        End Using
        PopulateCustomDataGridView1(False)
    End Sub

    Private Sub CustomDataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CustomDataGridView1.CellDoubleClick
        With CustomDataGridView1
            ' Rows with no key (for example the empty new row) are ignored, and the others are
            ' passed on by key to CellDoubleClick.
            If Not IsNothing(.Item("Column1", e.RowIndex).Value) Then
                CellDoubleClick(.Item("Column1", e.RowIndex).Value.ToString)
            End If
        End With
    End Sub

    Private Sub CustomDataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CustomDataGridView1.CellEndEdit
        With CustomDataGridView1
            Dim Key As Object = .Item("Column1", e.RowIndex).Value
            ' Edits update the store only for keys already in ParamList. Text that doesn't match a
            ' case leaves the stored value alone, even though the grid goes on showing it.
            If OSTRICH.Store.ParamList.ContainsKey(Key.ToString) Then
                Select Case e.ColumnIndex
                    Case 1
                        ' The comparison ignores case, so "random" or "Random" sets InitRandom. A
                        ' number such as 2.5 clears InitRandom and stores 2.5 as the initial
                        ' value.
                        If CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value.ToString.ToUpper = "RANDOM" Then
                            OSTRICH.Store.ParamList(Key.ToString).InitRandom = True
                        ElseIf IsNumeric(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ParamList(Key.ToString).InitRandom = False
                            OSTRICH.Store.ParamList(Key.ToString).InitVal.Value = Convert.ToDouble(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 2
                        ' Column 2 is the lower bound and column 3 the upper bound. Neither is
                        ' checked against the other, so a lower bound above the upper bound is
                        ' accepted.
                        If IsNumeric(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ParamList(Key.ToString).LowBnd.Value = Convert.ToDouble(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 3
                        If IsNumeric(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ParamList(Key.ToString).UprBnd.Value = Convert.ToDouble(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 5
                        ' Maps the combo box display text to the stored transform code: "none",
                        ' "ln" or "log10". Column 4 has no case, so its edits are not written to
                        ' the store.
                        Select Case CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value.ToString
                            Case "No Transformation (NONE)"
                                OSTRICH.Store.ParamList(Key.ToString).TxOst.Value = "none"
                            Case "Natural Logarithm Transformation (LN)"
                                OSTRICH.Store.ParamList(Key.ToString).TxOst.Value = "ln"
                            Case "Log Base 10 Transformation (LOG10)"
                                OSTRICH.Store.ParamList(Key.ToString).TxOst.Value = "log10"
                        End Select
                End Select
            End If
            Key = Nothing
            ' Selects the edited row again once the edit is done.
            .Rows(e.RowIndex).Selected = True
        End With
    End Sub

    Private Sub CustomDataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles CustomDataGridView1.DataError
        ' Reacts only to this exact exception message, which is raised when a combo cell holds a
        ' value not in its item list. Such cells are tinted pink (255, 192, 192) and
        ' MarginedLabel24 is shown; other data errors are not handled here.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            With CustomDataGridView1(e.ColumnIndex, e.RowIndex)
                .Style.BackColor = Color.FromArgb(255, 192, 192)
            End With
            MarginedLabel24.Visible = True
        End If
    End Sub

    Private Sub CustomDataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomDataGridView1.SelectionChanged
        ' Button3 (remove parameter) is enabled only while at least one cell is selected in the
        ' parameter grid.
        If CustomDataGridView1.SelectedCells.Count > 0 Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
    End Sub

    Private Sub CustomDataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CustomDataGridView2.CellDoubleClick
        With CustomDataGridView2
            If Not IsNothing(.Item("Column7", e.RowIndex).Value) Then
            End If
        End With
    End Sub

    Private Sub CustomDataGridView3_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CustomDataGridView3.CellEndEdit
        With CustomDataGridView3
            Dim Key As Object = .Item("Column14", e.RowIndex).Value
            ' Observation edits apply only to keys already in ObservationList. Columns 1 to 7 map
            ' to Observed, Weight, File, Keyword, Line, Col and Tok, and invalid input leaves the
            ' stored value unchanged.
            If OSTRICH.Store.ObservationList.ContainsKey(Key.ToString) Then
                Select Case e.ColumnIndex
                    Case 1
                        ' Observed and Weight need numeric text. For example, "0.5" in column 2
                        ' sets Weight to 0.5, while "abc" is ignored.
                        If IsNumeric(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ObservationList(Key.ToString).Observed = Convert.ToDouble(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 2
                        If IsNumeric(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ObservationList(Key.ToString).Weight = Convert.ToDouble(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 3
                        ' File and Keyword take the cell text with no check.
                        OSTRICH.Store.ObservationList(Key.ToString).File = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value.ToString
                    Case 4
                        OSTRICH.Store.ObservationList(Key.ToString).Keyword = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value.ToString
                    Case 5
                        ' Line and column positions must pass Definitions.IsInteger before they
                        ' are converted to Int32.
                        If Definitions.IsInteger(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ObservationList(Key.ToString).Line = Convert.ToInt32(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 6
                        If Definitions.IsInteger(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ObservationList(Key.ToString).Col = Convert.ToInt32(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value)
                        End If
                    Case 7
                        ' The token must pass Definitions.IsChar and is then stored as one Char.
                        If Definitions.IsChar(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ObservationList(Key.ToString).Tok = Convert.ToChar(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value)
                        End If
                End Select
            End If
            Key = Nothing
            ' Selects the edited observation row again once the edit is done.
            .Rows(e.RowIndex).Selected = True
        End With
    End Sub

    Private Sub CustomDataGridView3_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomDataGridView3.SelectionChanged
        ' Button2 (remove observation) is enabled only while the observation grid has a selected
        ' cell.
        If CustomDataGridView3.SelectedCells.Count > 0 Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
        End If
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        ' Each persisted checkbox handler follows the same pattern: copy Checked into the store,
        ' then save the control under its key so the constructor can restore it later.
        OSTRICH.Store.CheckSensitivities = EnhancedCheckbox1.Checked
        OSTRICH.CheckBoxList("CheckSensitivities") = EnhancedCheckbox1
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        With EnhancedCheckbox2
            ' Group box 4 is shown or hidden with this checkbox alone, whatever
            ' EnhancedCheckbox3's state is.
            OSTRICH.Store.ParallelModelExec = .Checked
            ToggleGroupBox4.Visible = .Checked
        End With
        OSTRICH.CheckBoxList("ParallelModelExec") = EnhancedCheckbox2
        ' Scrolls the stack panel so the newly shown group box can be seen.
        VerticalStackPanel2.ScrollControlIntoView(ToggleGroupBox4)
    End Sub

    ''' <summary>
    ''' Shows or hides the advanced controls and is not saved in CheckBoxList. Group box 4 appears
    ''' only when both this box and EnhancedCheckbox2 are checked; checking this box alone keeps it
    ''' hidden.
    ''' </summary>
    Private Sub EnhancedCheckbox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox3.CheckedChanged
        With EnhancedCheckbox3
            EnhancedCheckbox1.Visible = .Checked
            EnhancedCheckbox2.Visible = .Checked
            MarginedLabel18.Visible = .Checked
            TableLayoutPanel5.Visible = .Checked
            If .Checked And EnhancedCheckbox2.Checked Then
                ToggleGroupBox4.Visible = True
            Else
                ToggleGroupBox4.Visible = False
            End If
            ToggleGroupBox5.Visible = .Checked
            ToggleGroupBox10.Visible = .Checked
        End With
        VerticalStackPanel2.ScrollControlIntoView(EnhancedCheckbox3)
    End Sub

    Private Sub EnhancedCheckbox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox4.CheckedChanged
        OSTRICH.Store.MathAndStats.StdDev = EnhancedCheckbox4.Checked
        OSTRICH.CheckBoxList("MathAndStats.StdDev") = EnhancedCheckbox4
    End Sub

    Private Sub EnhancedCheckbox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox5.CheckedChanged
        ' One checkbox sets four statistics flags together and is saved under the CorrCoeff key
        ' alone.
        With OSTRICH.Store.MathAndStats
            .StdErr = EnhancedCheckbox5.Checked
            .CorrCoeff = EnhancedCheckbox5.Checked
            .Confidence = EnhancedCheckbox5.Checked
            .Sensitivity = EnhancedCheckbox5.Checked
        End With
        OSTRICH.CheckBoxList("MathAndStats.CorrCoeff") = EnhancedCheckbox5
    End Sub

    Private Sub EnhancedCheckbox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox6.CheckedChanged
        OSTRICH.Store.MathAndStats.NormPlot = EnhancedCheckbox6.Checked
        OSTRICH.CheckBoxList("MathAndStats.NormPlot") = EnhancedCheckbox6
    End Sub

    Private Sub EnhancedCheckbox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox7.CheckedChanged
        With OSTRICH.Store.MathAndStats
            ' Beale and Linssen are switched together and saved under the Linssen key.
            .Beale = EnhancedCheckbox7.Checked
            .Linssen = EnhancedCheckbox7.Checked
        End With
        OSTRICH.CheckBoxList("MathAndStats.Linssen") = EnhancedCheckbox7
    End Sub

    Private Sub EnhancedCheckbox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox8.CheckedChanged
        With OSTRICH.Store.MathAndStats
            ' CooksD and DFBETAS are switched together and saved under the DFBETAS key.
            .CooksD = EnhancedCheckbox8.Checked
            .DFBETAS = EnhancedCheckbox8.Checked
        End With
        OSTRICH.CheckBoxList("MathAndStats.DFBETAS") = EnhancedCheckbox8
    End Sub

    Private Sub EnhancedCheckbox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox9.CheckedChanged
        OSTRICH.Store.MathAndStats.Matrices = EnhancedCheckbox9.Checked
        OSTRICH.CheckBoxList("MathAndStats.Matrices") = EnhancedCheckbox9
    End Sub

    Private Sub EnhancedCheckbox10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox10.CheckedChanged
        With OSTRICH.Store.MathAndStats
            ' RunsTest and DurbinWatson are switched together and saved under the DurbinWatson
            ' key.
            .RunsTest = EnhancedCheckbox10.Checked
            .DurbinWatson = EnhancedCheckbox10.Checked
        End With
        OSTRICH.CheckBoxList("MathAndStats.DurbinWatson") = EnhancedCheckbox10
    End Sub

    Private Sub EnhancedCheckbox11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox11.CheckedChanged
        OSTRICH.Store.MathAndStats.MMRI = EnhancedCheckbox11.Checked
        OSTRICH.CheckBoxList("MathAndStats.MMRI") = EnhancedCheckbox11
    End Sub

    Private Sub EnhancedCheckbox12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox12.CheckedChanged
        ' Sets only the parameter-exclusion flag. EnhancedCheckbox13 is restored in the
        ' constructor, but no CheckedChanged handler for it is shown.
        OSTRICH.Store.MathAndStats.ExcludeInsensitiveParameters = EnhancedCheckbox12.Checked
        OSTRICH.CheckBoxList("MathAndStats.ExcludeInsensitiveParameters") = EnhancedCheckbox12
    End Sub

End Class
End Namespace
