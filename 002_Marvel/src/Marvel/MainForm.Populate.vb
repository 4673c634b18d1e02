' Fills the main form's controls from the settings and results held in Store, and SaveSession
' pushes control state back into Store's developer list. Populate is the main entry point. It
' calls PopulateResults and the two grid fillers with Nested set to True, so only its own closing
' Unfreeze re-enables the form. It then turns stored codes into display text, fills the text and
' check boxes, and refreshes the tool strip. PopulateResults works only when Store.OutputExists is
' set. It caches per-parameter values in keyed dictionaries (_LowBnd, _OptVal, _Sens and others)
' and scales them for the charts, using _MaxSens and _Count as shared state.
Imports Marvel.OSTRICH
Imports System.Windows.Forms.DataVisualization.Charting

Namespace Marvel
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Store.DeveloperList entry is keyed by a setting path, and the environment's
    ''' DeveloperList is keyed by a control's ID. Each line pairs one setting with the control that
    ''' edits it and passes the environment entry to Reset. Check box 3 and combo box 2 have no line
    ''' here, so their state is not carried over.
    ''' </summary>
    Public Sub SaveSession()
        Dim I As Definition.Environment
        I = Definition.Store.Environment
        ' Check box 5 is saved under the "MathAndStats.CorrCoeff" path only, although Populate
        ' checks it from four flags together.
        Store.DeveloperList("CheckSensitivities").Reset(I.DeveloperList(EnhancedCheckbox1.ID))
        Store.DeveloperList("ParallelModelExec").Reset(I.DeveloperList(EnhancedCheckbox2.ID))
        Store.DeveloperList("MathAndStats.StdDev").Reset(I.DeveloperList(EnhancedCheckbox4.ID))
        Store.DeveloperList("MathAndStats.CorrCoeff").Reset(I.DeveloperList(EnhancedCheckbox5.ID))
        Store.DeveloperList("MathAndStats.NormPlot").Reset(I.DeveloperList(EnhancedCheckbox6.ID))
        Store.DeveloperList("MathAndStats.Linssen").Reset(I.DeveloperList(EnhancedCheckbox7.ID))
        Store.DeveloperList("MathAndStats.DFBETAS").Reset(I.DeveloperList(EnhancedCheckbox8.ID))
        Store.DeveloperList("MathAndStats.Matrices").Reset(I.DeveloperList(EnhancedCheckbox9.ID))
        Store.DeveloperList("MathAndStats.DurbinWatson").Reset(I.DeveloperList(EnhancedCheckbox10.ID))
        Store.DeveloperList("MathAndStats.MMRI").Reset(I.DeveloperList(EnhancedCheckbox11.ID))
        Store.DeveloperList("MathAndStats.ExcludeInsensitiveParameters").Reset(I.DeveloperList(EnhancedCheckbox12.ID))
        Store.DeveloperList("MathAndStats.ExcludeInsensitiveObservations").Reset(I.DeveloperList(EnhancedCheckbox13.ID))
        Store.DeveloperList("ProgramType").Reset(I.DeveloperList(EnhancedComboBox1.ID))
        Store.DeveloperList("ObjectiveFunction").Reset(I.DeveloperList(EnhancedComboBox3.ID))
        Store.DeveloperList("FiniteDifference.DiffType").Reset(I.DeveloperList(EnhancedComboBox4.ID))
        Store.DeveloperList("FiniteDifference.DiffIncType").Reset(I.DeveloperList(EnhancedComboBox5.ID))
        Store.DeveloperList("ModelExecutable").Reset(I.DeveloperList(EnhancedTextBox2.ID))
        Store.DeveloperList("ModelSubdir").Reset(I.DeveloperList(EnhancedTextBox3.ID))
        Store.DeveloperList("Seed").Reset(I.DeveloperList(EnhancedTextBox4.ID))
        Store.DeveloperList("FiniteDifference.DiffIncrement").Reset(I.DeveloperList(EnhancedTextBox10.ID))
        I = Nothing
    End Sub

    ''' <summary>
    ''' Enables the two tool strip buttons only when the files they depend on exist. Both paths are
    ''' built from Store's values, so this must run after those values change; Populate calls it
    ''' near its end.
    ''' </summary>
    Public Sub PopulateToolStrip()
        Dim RunExistence, OutputExistence As Boolean
        Dim Env As Definition.Setting
        Env = Definition.Store
        ' In VB, And and AndAlso share one precedence level and group left to right. Both Ostrich
        ' paths are therefore always checked, and the model executable is looked up in
        ' Env.Directory only when both exist.
        RunExistence = System.IO.File.Exists(OstrichPath) And System.IO.File.Exists(VisualOstrichPath) AndAlso System.IO.File.Exists(System.IO.Path.Combine(Env.Directory, Store.ModelExecutable))
        ' Button 3 depends only on the Store.OstInTXT file in the same directory, regardless of
        ' whether the program files exist.
        OutputExistence = System.IO.File.Exists(System.IO.Path.Combine(Env.Directory, Store.OstInTXT))
        If RunExistence Then ToolStripButton2.Enabled = True Else ToolStripButton2.Enabled = False
        If OutputExistence Then ToolStripButton3.Enabled = True Else ToolStripButton3.Enabled = False
        Env = Nothing
    End Sub

    ''' <summary>
    ''' Undoes the busy state only for the outermost caller: a nested call (Nested = True) leaves
    ''' the form untouched. Inside the If, Nested is always False, so the form is always re-enabled,
    ''' ToolStripLabel1 is hidden and the default cursor returns.
    ''' </summary>
    Public Sub Unfreeze(ByVal Nested As Boolean)
        If Not Nested Then
            Me.Enabled = Not Nested
            ToolStripLabel1.Visible = Nested
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the whole form from Store. The sub-populate calls get Nested = True so none of
    ''' them re-enables the form partway through, and the final Unfreeze(Nested) restores it only if
    ''' Populate itself was not nested.
    ''' </summary>
    Public Sub Populate(Optional ByVal Nested As Boolean = False)
        Freeze(Nested)
        PopulateResults(True)
        PopulateCustomDataGridView1(True)
        PopulateCustomDataGridView3(True)
        With EnhancedComboBox1
            ' Stored program types are matched without regard to case, so "dds" and "DDS" both
            ' show the DDS label. Any unlisted value goes into the box as stored, so the combo
            ' text never ends up blank just because a code is unknown.
            Select Case Store.ProgramType.ToUpper
                Case "SAMPLINGALGORITHM"
                    .Text = "Big Bang-Big Crunch (BB-BC)"
                Case "BISECTIONALGORITHM"
                    .Text = "Bisection Algorithm (BISECT)"
                Case "DDS"
                    .Text = "Dynamically Dimensioned Search (DDS)"
                Case "GRIDALGORITHM"
                    .Text = "Exhaustive Grid Search (GRID)"
                Case "MODELEVALUATION"
                    .Text = "Explicit Model Evaluation (EVAL)"
                Case "FLETCHER-REEVES"
                    .Text = "Fletcher-Reeves Algorithm (FLRV)"
                Case "LEVENBERG-MARQUARDT"
                    .Text = "GML - Gauss-Marquardt-Levenberg"
                Case "GML-MS"
                    .Text = "GML with Multi-Starts (MSTR-GML)"
                Case "BINARYGENETICALGORITHM"
                    .Text = "Genetic Algorithm - Binary-coded (BGA)"
                Case "GENETICALGORITHM"
                    .Text = "Genetic Algorithm - Real-coded (RGA)"
                Case "PARTICLESWARM"
                    .Text = "Particle Swarm Optimization (PSO)"
                Case "PSO-GML"
                    .Text = "PSO with Polishing (PSO-GML)"
                Case "PSODESC"
                    .Text = "PSO with Shuffled Complexes (PSODESC)"
                Case "PSODESC-GML"
                    .Text = "PSODESC with Polishing (PSODESC-GML)"
                Case "POWELL"
                    .Text = "Powell's Method (POWL)"
                Case "REGRESSIONSTATISTICS"
                    .Text = "Regression Statistics (STATS)"
                Case "DISCRETESIMULATEDANNEALING"
                    .Text = "Simulated Annealing - Discrete-valued (DSA)"
                Case "SIMULATEDANNEALING"
                    .Text = "Simulated Annealing - Real-valued (CSA)"
                Case "VANDERBILTSIMULATEDANNEALING"
                    .Text = "Simulated Annealing - Vanderbilt-Louie (VSA)"
                Case "STEEPEST-DESCENT"
                    .Text = "Steepest-Descent Algorithm (STEEP)"
                Case Else
                    .Text = Store.ProgramType
            End Select
        End With

        With EnhancedComboBox3
            ' Same pattern as the program type: a case-insensitive match to a display label, with
            ' the raw value as the fallback.
            Select Case Store.ObjectiveFunction.ToUpper
                Case "GCOP"
                    .Text = "General Constrained Optimization (GCOP)"
                Case "PATO"
                    .Text = "Pump-and-Treat Optimization (PATO)"
                Case "SAWE"
                    .Text = "Sum of Absolute Weighted Error (SAWE)"
                Case "USER"
                    .Text = "User-defined Objective Function (USER)"
                Case "WSSE"
                    .Text = "Weighted Sum of Squared Error (WSSE)"
                Case Else
                    .Text = Store.ObjectiveFunction
            End Select
        End With
        With Store.FiniteDifference
            ' The finite-difference codes are compared in lower case, unlike the upper-case
            ' matches above. Each branch still falls back to the raw stored text.
            Select Case .DiffType.ToLower
                Case "best-fit"
                    EnhancedComboBox4.Text = "Central (Best-Fit)"
                Case "outside"
                    EnhancedComboBox4.Text = "Central (Outside)"
                Case "parabolic"
                    EnhancedComboBox4.Text = "Central (Parabolic)"
                Case "forward"
                    EnhancedComboBox4.Text = "Forward"
                Case Else
                    EnhancedComboBox4.Text = .DiffType
            End Select
            Select Case .DiffIncType.ToLower
                Case "absolute"
                    EnhancedComboBox5.Text = "Absolute Step Size"
                Case "optimal"
                    EnhancedComboBox5.Text = "Compute ‘Optimal’ Step Size"
                Case "range-relative"
                    EnhancedComboBox5.Text = "Relative to Parameter Range"
                Case "value-relative"
                    EnhancedComboBox5.Text = "Relative to Parameter Value"
                Case Else
                    EnhancedComboBox5.Text = .DiffIncType
            End Select
            EnhancedTextBox10.Text = .DiffIncrement.ToString
        End With
        EnhancedTextBox2.Text = Store.ModelExecutable
        EnhancedTextBox3.Text = Store.ModelSubdir
        ' When Store.Seed gives empty text, the box gets a value from _Seed.Next instead, so the
        ' seed field is filled either way.
        If Store.Seed.ToString.Length > 0 Then EnhancedTextBox4.Text = Store.Seed.ToString Else EnhancedTextBox4.Text = _Seed.Next.ToString
        EnhancedCheckbox1.Checked = Store.CheckSensitivities
        EnhancedCheckbox2.Checked = Store.ParallelModelExec
        With Store.MathAndStats
            EnhancedCheckbox4.Checked = .StdDev
            ' One check box stands for several statistics flags. It is checked only when all of
            ' them are True, for example StdErr, CorrCoeff, Confidence and Sensitivity for box 5;
            ' if any one is False, the box is cleared.
            If (.StdErr And .CorrCoeff And .Confidence And .Sensitivity) = True Then EnhancedCheckbox5.Checked = True Else EnhancedCheckbox5.Checked = False
            EnhancedCheckbox6.Checked = .NormPlot
            If (.Beale And .Linssen) = True Then EnhancedCheckbox7.Checked = True Else EnhancedCheckbox7.Checked = False
            If (.CooksD And .DFBETAS) = True Then EnhancedCheckbox8.Checked = True Else EnhancedCheckbox8.Checked = False
            EnhancedCheckbox9.Checked = .Matrices
            If (.RunsTest And .DurbinWatson) = True Then EnhancedCheckbox10.Checked = True Else EnhancedCheckbox10.Checked = False
            EnhancedCheckbox11.Checked = .MMRI
            EnhancedCheckbox12.Checked = .ExcludeInsensitiveParameters
            EnhancedCheckbox13.Checked = .ExcludeInsensitiveObservations
        End With
        ' Refreshing the tool strip comes last so the button states reflect the Store values just
        ' shown.
        PopulateToolStrip()
        Unfreeze(Nested)
    End Sub

    ''' <summary>
    ''' Rebuilds the parameter grid from scratch, adding rows only for parameters whose Optimize
    ''' flag is set, so non-optimized parameters never appear here. The key goes in the last column
    ''' so a row can be mapped back to ParamList.
    ''' </summary>
    Public Sub PopulateCustomDataGridView1(Optional ByVal Nested As Boolean = False)
        Freeze(Nested)
        CustomDataGridView1.Rows.Clear()
        For Each Key As String In Store.ParamList.Keys
            With Store.ParamList(Key)
                Dim FieldName As String
                FieldName = GetFieldName(Key)
                If .Optimize Then
                    ' The transform cell starts at "No Transformation (None)" and the initial
                    ' value at InitVal. The next steps overwrite both for the row at index
                    ' RowCount - 1.
                    CustomDataGridView1.Rows.Add(FieldName, .InitVal.Value, .LowBnd.Value, .UprBnd.Value, "No Transformation (None)", Key)
                    ' A parameter with InitRandom set shows the text "random" in Column2 in place
                    ' of its numeric InitVal.
                    If .InitRandom Then CustomDataGridView1.Item("Column2", CustomDataGridView1.RowCount - 1).Value = "random"
                    ' TxOst is matched without regard to case; any value other than LN or LOG10 is
                    ' shown as no transformation.
                    Select Case .TxOst.Value.ToUpper
                        Case "LN"
                            CustomDataGridView1.Item("Column6", CustomDataGridView1.RowCount - 1).Value = "Natural Logarithmic Transform (Ln)"
                        Case "LOG10"
                            CustomDataGridView1.Item("Column6", CustomDataGridView1.RowCount - 1).Value = "Log Base 10 Transform (Log10)"
                        Case Else
                            CustomDataGridView1.Item("Column6", CustomDataGridView1.RowCount - 1).Value = "No Transformation (None)"
                    End Select
                End If
            End With
        Next
        Unfreeze(Nested)
    End Sub

    Public Sub PopulateCustomDataGridView3(Optional ByVal Nested As Boolean = False)
        Freeze(Nested)
        CustomDataGridView3.Rows.Clear()
        For Each Key As String In Store.ObservationList.Keys
            With Store.ObservationList(Key)
                ' The key is the observation's name in ostIn.txt, and goes in the last column too
                ' to map the row back to ObservationList.
                CustomDataGridView3.Rows.Add(Key, .Observed, .Weight, .File, .Keyword, .Line, .Col, .Tok, Key)
            End With
        Next
        Unfreeze(Nested)
    End Sub

    ''' <summary>
    ''' The result charts, results grid and statistics boxes are rebuilt only when
    ''' Store.OutputExists is set. The panel visibility at the end and the Unfreeze call run in both
    ''' cases.
    ''' </summary>
    Public Sub PopulateResults(Optional ByVal Nested As Boolean = False)
        If Store.OutputExists Then
            Freeze(Nested)
            Dim A, B As String
            For Each Key As String In Store.ParamList.Keys
                _LowBnd(Key) = Store.ParamList(Key).LowBnd.Value
                _LowCI(Key) = Store.ParamList(Key).LowCI.Value
                _OptVal(Key) = Store.ParamList(Key).OptimalValue.Value
                _Sens(Key) = Store.ParamList(Key).CompSensitivity.Value
                ' _MaxSens is only ever raised here, never lowered or reset, and it is later used
                ' to scale the sensitivity bars.
                If _Sens(Key) > _MaxSens Then _MaxSens = _Sens(Key)
                _UprBnd(Key) = Store.ParamList(Key).UprBnd.Value
                _UprCI(Key) = Store.ParamList(Key).UprCI.Value
                ' Log-transformed parameters are scaled in log10 space. For example, with bounds 1
                ' and 100 and an optimum of 10, the logs are 0, 2 and 1, giving 1 - 2*(2 - 1)/2 =
                ' 0, the midpoint.
                If Store.ParamList(Key).TxOst.Value.ToUpper = "LOG10" Then
                    _PlotLowCI(Key) = 1 - (2 * (System.Math.Log10(_UprBnd(Key)) - System.Math.Log10(_LowCI(Key))) / (System.Math.Log10(_UprBnd(Key)) - System.Math.Log10(_LowBnd(Key))))
                    _PlotOptVal(Key) = 1 - (2 * (System.Math.Log10(_UprBnd(Key)) - System.Math.Log10(_OptVal(Key))) / (System.Math.Log10(_UprBnd(Key)) - System.Math.Log10(_LowBnd(Key))))
                    _PlotUprCI(Key) = 1 - (2 * (System.Math.Log10(_UprBnd(Key)) - System.Math.Log10(_UprCI(Key))) / (System.Math.Log10(_UprBnd(Key)) - System.Math.Log10(_LowBnd(Key))))
                Else
                    ' Maps a value v in [LowBnd, UprBnd] onto [-1, 1] as 1 - 2*(U - v)/(U - L).
                    ' With L = 0 and U = 10, v = 0 gives -1, v = 5 gives 0 and v = 10 gives 1.
                    _PlotLowCI(Key) = 1 - (2 * (_UprBnd(Key) - _LowCI(Key)) / (_UprBnd(Key) - _LowBnd(Key)))
                    _PlotOptVal(Key) = 1 - (2 * (_UprBnd(Key) - _OptVal(Key)) / (_UprBnd(Key) - _LowBnd(Key)))
                    _PlotUprCI(Key) = 1 - (2 * (_UprBnd(Key) - _UprCI(Key)) / (_UprBnd(Key) - _LowBnd(Key)))
                End If
                ' Only the confidence-interval ends are clamped to [-1, 1]; the plotted optimum is
                ' left as computed, even if it falls outside the bounds.
                If _PlotLowCI(Key) < -1 Then _PlotLowCI(Key) = -1
                If _PlotUprCI(Key) > 1 Then _PlotUprCI(Key) = 1
            Next
            With Chart1
                With .Series
                    .Clear()
                    .Add("Sensitivity")
                    With .Item("Sensitivity")
                        .ChartType = DataVisualization.Charting.SeriesChartType.Column
                        For Each Key As String In Store.ParamList.Keys
                            A = GetFieldName(Key)
                            ' Bars show each sensitivity as a percentage of the largest one. For
                            ' example, 0.3 against a _MaxSens of 1.2 plots as 25.
                            .Points.AddXY(A, _Sens.Item(Key) * 100 / _MaxSens)
                        Next
                    End With
                    ' The error-bar series takes three Y values per point (centre, lower, upper)
                    ' and is drawn on the secondary axis, so its -1 to 1 scale doesn't share the
                    ' percentage axis of the bars.
                    .Add("Opt_CI").Item("ErrorBarCenterMarkerStyle") = "Circle"
                    With .Item("Opt_CI")
                        .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
                        .LegendText = "Optimal Value (95-% C.I.)"
                        .YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
                        For Each Key As String In Store.ParamList.Keys
                            B = GetFieldName(Key)
                            .Points.AddXY(B, _PlotOptVal(Key), _PlotLowCI(Key), _PlotUprCI(Key))
                        Next
                    End With
                End With
                ' Sorts the points by descending Y value. Naming both series applies one order to
                ' both, so each error bar stays under its parameter's sensitivity column.
                .DataManipulator.Sort(System.Windows.Forms.DataVisualization.Charting.PointSortOrder.Descending, "Sensitivity,Opt_CI")
            End With
            With Chart2.Series
                .Clear()
                .Add("Observed")
                With .Item("Observed")
                    .ChartType = DataVisualization.Charting.SeriesChartType.Line
                    ' _Count is reset to 1 before each loop so observed and simulated points share
                    ' the same X positions, 1, 2, 3 and so on, in ObservationList key order.
                    _Count = 1
                    For Each Key As String In Store.ObservationList.Keys
                        .Points.AddXY(_Count, Store.ObservationList(Key).Observed)
                        _Count = _Count + 1
                    Next
                End With
                .Add("Simulated")
                With .Item("Simulated")
                    .ChartType = DataVisualization.Charting.SeriesChartType.Line
                    _Count = 1
                    For Each Key As String In Store.ObservationList.Keys
                        .Points.AddXY(_Count, Store.ObservationList(Key).Simulated)
                        _Count = _Count + 1
                    Next
                End With
            End With
            CustomDataGridView2.Rows.Clear()
            For Each Key As String In Store.ParamList.Keys
                With Store.ParamList(Key)
                    Dim FieldName As String
                    FieldName = GetFieldName(Key)
                    ' The results grid lists the upper CI before the lower CI and shows the raw
                    ' sensitivity, not the percentage used in the chart.
                    CustomDataGridView2.Rows.Add(FieldName, .InitVal.Value, _OptVal.Item(Key), _UprCI.Item(Key), _LowCI.Item(Key), .StdErr.Value, _Sens.Item(Key))
                End With
            Next
            EnhancedTextBox1.Text = Store.Output.Corr.ToString
            EnhancedTextBox5.Text = Store.Output.ObjectiveFunction.ToString
            EnhancedTextBox6.Text = Store.Output.Weighted.Corr.ToString
            EnhancedTextBox7.Text = Store.Output.Weighted.CorrSquared.ToString
            EnhancedTextBox8.Text = Store.Output.Variance.ToString
            EnhancedTextBox9.Text = Store.Output.StdErr.ToString
            EnhancedTextBox11.Text = Store.Output.CorrSquared.ToString
        End If

        ' MarginedLabel10 is shown only when there is no output, and the result panels only when
        ' there is; the two states are always opposite.
        MarginedLabel10.Visible = Not Store.OutputExists
        TableLayoutPanel6.Visible = Store.OutputExists
        ToggleGroupBox6.Visible = Store.OutputExists
        ToggleGroupBox7.Visible = Store.OutputExists
        ToggleGroupBox8.Visible = Store.OutputExists
        ToggleGroupBox9.Visible = Store.OutputExists
        Unfreeze(Nested)
    End Sub


End Class
End Namespace
