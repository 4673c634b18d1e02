' Handles the main window's events for preparing and launching an OSTRICH optimization run. The
' background worker turns each writable file into a .tpl template whose optimized fields point at
' newly generated IDs, writes OstIn.txt, copies Ostrich.exe into the working directory and runs
' VisualOstrich until it exits. Button and grid handlers add, edit and remove parameters
' (CustomDataGridView1) and observations (CustomDataGridView3), writing accepted edits straight
' into OSTRICH.Store and rebuilding grids after their modal forms close. Checkbox handlers copy
' their checked state into OSTRICH.Store flags, so the store holds the settings for the run.
Imports System.IO
Imports System.ComponentModel
Namespace Marvel
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' Contains the commands to start the iterative process of optimization

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Only files whose Write flag is set get a template; the others are skipped entirely and
        ' get no Template entry in FilePairList.
        For Each Fl As Definition.File In Definition.Store.Environment.FileList.Values
            If Fl.Write Then
                ' The template is a new File object reset from Fl, renamed below with the .tpl
                ' extension, so Fl keeps its own file name and is never written here.
                Dim File As Definition.File = New Definition.File()
                File.Reset(Fl)
                File.FileName = Path.ChangeExtension(Fl.FileName, ".tpl")
                For Each Item As String In Fl.Map.Keys
                    ' A field is swapped for a new ID only when the ID it maps to is both in
                    ' ParamList and flagged Optimize in DeveloperList. For example, if field K
                    ' maps to P1 and P1 is optimized, the template maps K to a fresh ID whose
                    ' entry holds P1 as its Value; otherwise K still maps to P1.
                    If OSTRICH.Store.ParamList.ContainsKey(Fl.Map(Item)) AndAlso Definition.Store.Environment.DeveloperList(Fl.Map(Item)).Optimize Then
                        Dim StringID As String = Definition.ID.Generate
                        ' The freshly generated ID is used directly as a DeveloperList key; the
                        ' entry is reset with the original parameter ID and keeps that ID as its
                        ' Value, linking the template field back to the parameter.
                        With Definition.Store.Environment.DeveloperList(StringID)
                            .Reset(Fl.Map(Item))
                            .Value = Fl.Map(Item)
                        End With
                        File.Map(Item) = StringID
                    Else
                        File.Map(Item) = Fl.Map(Item)
                    End If
                Next

                ' Records the template's name (for example input.xml becomes input.tpl) against
                ' the source file, with no directory; the directory is added only when writing.
                OSTRICH.Store.FilePairList(Fl.FileName).Template = File.FileName

                ' Writes the *.tpl file
                IO.XML.Field.Write(System.IO.Path.Combine(Definition.Store.Directory, File.FileName), File)
            End If
        Next

        ' Produces the input file for OSTRICH ("OstIn.txt")
        OSTRICH.Write.OstInTXT()

        ' Any exception from the copy, the prompt or the process start is caught below; the
        ' templates and OstIn.txt written above remain on disk either way.
        Try
            ' start the MODEL/OSTRICH process
            System.IO.File.Copy(OSTRICH.OstrichPath, System.IO.Path.Combine(Definition.Store.Directory, "Ostrich.exe"), True)

            ' The Using block disposes the Process object once the loop below sees it exit.
            Using p As New Process
                With p.StartInfo
                    .FileName = OSTRICH.VisualOstrichPath
                    ' OSTRICH is started in the project directory, where the templates, OstIn.txt
                    ' and the Ostrich.exe copy were just placed.
                    .WorkingDirectory = Definition.Store.Directory
                End With
                Dim response As MsgBoxResult = MsgBox("Do you want to review the OSTRICH configuration using VisualOstrich?" & vbNewLine & "(If you choose No, OSTRICH will be launched directly)", MsgBoxStyle.YesNo, "Review OSTRICH Configuration?")

                If response = MsgBoxResult.Yes Then ' User chose Yes.
                    p.StartInfo.Arguments = ""
                Else ' User chose No.
                    ' Without "/RUN" VisualOstrich opens for review; with it, the run is launched
                    ' directly, as the prompt's text describes.
                    p.StartInfo.Arguments = "/RUN"
                End If
                p.Start()

                ' Polls until the process ends, pumping messages meanwhile, so DoWork does not
                ' return until VisualOstrich/OSTRICH has exited.
                While Not p.HasExited
                    Application.DoEvents()
                End While
            End Using

        Catch ex As Exception
            ' Failures are reported through Warning with code 00A34 and the exception text rather
            ' than rethrown.
            Warning("00A34", "File: VisualOstrich.exe /RUN, " & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Observations are added in ObservationForm; the observation grid is rebuilt only after the
    ''' modal dialog closes.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Using Item As New ObservationForm
            Item.ShowDialog()
        End Using

        PopulateCustomDataGridView3(False)
    End Sub


    ''' <summary>
    ''' Deletes the selected observations after confirmation with prompt OST01; nothing happens when
    ''' no row is selected or the user declines.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        With CustomDataGridView3
            If .SelectedRows.Count > 0 AndAlso YesNo("OST01") Then
                For Each Row As DataGridViewRow In .SelectedRows
                    Dim ID As Object = .Item("Obs_ID", Row.Index).Value

                    ' The row is removed from the grid even when its ID is not in ObservationList,
                    ' so grid and store end up matching either way.
                    If OSTRICH.Store.ObservationList.ContainsKey(ID.ToString) Then
                        OSTRICH.Store.ObservationList.Remove(ID.ToString)
                    End If

                    .Rows.Remove(Row)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks with prompt OST02 before touching any selected parameter row.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        With CustomDataGridView1
            If .SelectedRows.Count > 0 AndAlso YesNo("OST02") Then
                For Each Row As DataGridViewRow In .SelectedRows
                    Dim ID As Object = .Item("Parameter_ID", Row.Index).Value

                    ' Parameters stay in ParamList; removing a row only clears Optimize, in both
                    ' stores as ParameterForm does, so the template keeps the field's value. The
                    ' entry and its values survive and can be listed again.
                    If OSTRICH.Store.ParamList.ContainsKey(ID.ToString) Then OSTRICH.Store.ParamList(ID.ToString).Optimize = False
                    Definition.Store.Environment.DeveloperList(ID.ToString).Optimize = False
                    .Rows.Remove(Row)
                Next
            End If
        End With
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The parameter form receives what [Call].Choose returns for prompt OST03 and the current
        ' field list; the parameter grid is rebuilt after the dialog closes so additions show.
        Using frm As New ParameterForm([Call].Choose("OST03", GetFieldList))
            frm.ShowDialog()
        End Using

        PopulateCustomDataGridView1(False)
    End Sub

    Private Sub CustomDataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles CustomDataGridView1.CellDoubleClick
        With CustomDataGridView1
            ' RowIndex is -1 for the header, so header clicks and rows with an empty ID cell are
            ' ignored; otherwise the row's ID is passed to CellDoubleClick.
            If e.RowIndex >= 0 AndAlso Not IsNothing(.Item("Parameter_ID", e.RowIndex).Value) Then CellDoubleClick(.Item("Parameter_ID", e.RowIndex).Value.ToString)
        End With
    End Sub

    ''' <summary>
    ''' Copies an edited cell back into the matching ParamList entry; rows whose ID is not in
    ''' ParamList are not stored, and input failing a check leaves the stored value unchanged while
    ''' the cell shows the typed text.
    ''' </summary>
    Private Sub CustomDataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CustomDataGridView1.CellEndEdit
        With CustomDataGridView1
            Dim ID As Object = .Item("Parameter_ID", e.RowIndex).Value

            If OSTRICH.Store.ParamList.ContainsKey(ID.ToString) Then
                Select Case e.ColumnIndex
                    ' Column 1 is the initial value: any case of "random" sets InitRandom, while a
                    ' number such as 2.5 clears InitRandom and stores 2.5 in InitVal; text like
                    ' abc changes nothing.
                    Case 1
                        If CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value.ToString.ToUpper = "RANDOM" Then
                            OSTRICH.Store.ParamList(ID.ToString).InitRandom = True
                        ElseIf IsNumeric(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value) Then
                            OSTRICH.Store.ParamList(ID.ToString).InitRandom = False
                            OSTRICH.Store.ParamList(ID.ToString).InitVal.Value = CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value
                        End If
                    ' Columns 2 and 3 hold the lower and upper bounds and are stored only when
                    ' numeric.
                    Case 2
                        If IsNumeric(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ParamList(ID.ToString).LowBnd.Value = CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value
                    Case 3
                        If IsNumeric(CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ParamList(ID.ToString).UprBnd.Value = CustomDataGridView1(e.ColumnIndex, e.RowIndex).Value
                    ' Column 5 shows descriptive combo text; each known label is turned into the
                    ' keyword none, ln or log10, and any other text leaves TxOst as it was.
                    Case 5
                        Select Case .Item(e.ColumnIndex, e.RowIndex).Value.ToString
                            Case "No Transformation (None)"
                                OSTRICH.Store.ParamList(ID.ToString).TxOst.Value = "none"
                            Case "Natural Logarithmic Transform (Ln)"
                                OSTRICH.Store.ParamList(ID.ToString).TxOst.Value = "ln"
                            Case "Log Base 10 Transform (Log10)"
                                OSTRICH.Store.ParamList(ID.ToString).TxOst.Value = "log10"
                        End Select
                    Case Else
                End Select

            End If

            ' Keeps the edited row selected so SelectedCells stays non-empty and the delete button
            ' stays enabled.
            .Rows(e.RowIndex).Selected = True
        End With
    End Sub

    Private Sub CustomDataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles CustomDataGridView1.DataError
        ' Only invalid combo-box values are handled, by matching the exact exception message: the
        ' cell turns light red (255, 192, 192) and MarginedLabel24 is shown; other data errors are
        ' left unchanged here.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            With CustomDataGridView1(e.ColumnIndex, e.RowIndex)
                .Style.BackColor = Color.FromArgb(255, 192, 192)
            End With
            MarginedLabel24.Visible = True
        End If
    End Sub

    Private Sub CustomDataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomDataGridView1.SelectionChanged
        ' The delete button for parameters is usable only while at least one cell is selected.
        If CustomDataGridView1.SelectedCells.Count > 0 Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
    End Sub

    Private Sub CustomDataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles CustomDataGridView2.CellDoubleClick
        With CustomDataGridView2
            If e.RowIndex >= 0 AndAlso Not IsNothing(.Item("Column7", e.RowIndex).Value) Then
            End If

        End With
    End Sub

    ''' <summary>
    ''' Copies an edited observation cell into the matching ObservationList entry; unknown IDs are
    ''' not stored.
    ''' </summary>
    Private Sub CustomDataGridView3_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CustomDataGridView3.CellEndEdit
        With CustomDataGridView3
            Dim ID As Object = .Item("Obs_ID", e.RowIndex).Value

            If OSTRICH.Store.ObservationList.ContainsKey(ID.ToString) Then
                Select Case e.ColumnIndex
                    ' Observed (column 1) and Weight (column 2) are stored only when numeric, so a
                    ' weight of 0.5 is kept and n/a is not.
                    Case 1
                        If IsNumeric(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ObservationList(ID.ToString).Observed = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value
                    Case 2
                        If IsNumeric(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ObservationList(ID.ToString).Weight = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value
                    ' File and Keyword (columns 3 and 4) are stored as text with no check.
                    Case 3
                        OSTRICH.Store.ObservationList(ID.ToString).File = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value.ToString
                    Case 4
                        OSTRICH.Store.ObservationList(ID.ToString).Keyword = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value.ToString
                    ' Line and Col (columns 5 and 6) must pass Definition.IsInteger, and Tok
                    ' (column 7) must pass Definition.IsChar, before being stored.
                    Case 5
                        If Definition.IsInteger(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ObservationList(ID.ToString).Line = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value
                    Case 6
                        If Definition.IsInteger(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ObservationList(ID.ToString).Col = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value
                    Case 7
                        If Definition.IsChar(CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value) Then OSTRICH.Store.ObservationList(ID.ToString).Tok = CustomDataGridView3(e.ColumnIndex, e.RowIndex).Value
                    Case Else
                End Select


            End If

            .Rows(e.RowIndex).Selected = True
        End With
    End Sub

    Private Sub CustomDataGridView3_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomDataGridView3.SelectionChanged
        ' The observation delete button follows the same rule as the parameter one: enabled only
        ' while a cell is selected.
        If CustomDataGridView3.SelectedCells.Count > 0 Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox handler mirrors its Checked state into OSTRICH.Store; several below set more
    ''' than one flag at once.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        OSTRICH.Store.CheckSensitivities = EnhancedCheckbox1.Checked
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        With EnhancedCheckbox2
            ' Turning on parallel execution also shows ToggleGroupBox4, then scrolls the panel so
            ' that group is in view.
            OSTRICH.Store.ParallelModelExec = .Checked
            ToggleGroupBox4.Visible = .Checked
        End With
        VerticalStackPanel2.ScrollControlIntoView(ToggleGroupBox4)
    End Sub

    Private Sub EnhancedCheckbox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox3.CheckedChanged
        ' This checkbox only shows or hides VerticalStackPanel10; it changes nothing in the store.
        VerticalStackPanel10.Visible = EnhancedCheckbox3.Checked
    End Sub

    Private Sub EnhancedCheckbox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox4.CheckedChanged
        OSTRICH.Store.MathAndStats.StdDev = EnhancedCheckbox4.Checked
    End Sub

    Private Sub EnhancedCheckbox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox5.CheckedChanged
        ' One checkbox drives four related statistics flags together, so they are always switched
        ' on or off as a group.
        With OSTRICH.Store.MathAndStats
            .StdErr = EnhancedCheckbox5.Checked
            .CorrCoeff = EnhancedCheckbox5.Checked
            .Confidence = EnhancedCheckbox5.Checked
            .Sensitivity = EnhancedCheckbox5.Checked
        End With
    End Sub

    Private Sub EnhancedCheckbox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox6.CheckedChanged
        OSTRICH.Store.MathAndStats.NormPlot = EnhancedCheckbox6.Checked
    End Sub

    Private Sub EnhancedCheckbox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox7.CheckedChanged
        ' Beale and Linssen are always set together from this one checkbox.
        With OSTRICH.Store.MathAndStats
            .Beale = EnhancedCheckbox7.Checked
            .Linssen = EnhancedCheckbox7.Checked
        End With
    End Sub

    Private Sub EnhancedCheckbox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox8.CheckedChanged
        ' CooksD and DFBETAS share this checkbox and are always set together.
        With OSTRICH.Store.MathAndStats
            .CooksD = EnhancedCheckbox8.Checked
            .DFBETAS = EnhancedCheckbox8.Checked
        End With
    End Sub

    Private Sub EnhancedCheckbox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox9.CheckedChanged
        OSTRICH.Store.MathAndStats.Matrices = EnhancedCheckbox9.Checked
    End Sub

    Private Sub EnhancedCheckbox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox10.CheckedChanged
        ' RunsTest and DurbinWatson are both driven by this checkbox.
        With OSTRICH.Store.MathAndStats
            .RunsTest = EnhancedCheckbox10.Checked
            .DurbinWatson = EnhancedCheckbox10.Checked
        End With
    End Sub

    Private Sub EnhancedCheckbox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox11.CheckedChanged
        OSTRICH.Store.MathAndStats.MMRI = EnhancedCheckbox11.Checked
    End Sub

    Private Sub EnhancedCheckbox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox12.CheckedChanged
        ' Checkboxes 12 and 13 each set one exclusion flag, for insensitive parameters and
        ' insensitive observations respectively.
        OSTRICH.Store.MathAndStats.ExcludeInsensitiveParameters = EnhancedCheckbox12.Checked
    End Sub

    Private Sub EnhancedCheckbox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox13.CheckedChanged
        OSTRICH.Store.MathAndStats.ExcludeInsensitiveObservations = EnhancedCheckbox13.Checked
    End Sub

End Class

End Namespace
