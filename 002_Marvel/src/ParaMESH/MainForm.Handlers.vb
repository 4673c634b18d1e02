' Keeps the central Store settings and the form's controls in step in both directions. The
' Validated and CheckedChanged handlers turn the display text a user picks into the short keywords
' kept in Store, and they file each control under its Store path in ComboBoxList, TextBoxList or
' CheckBoxList. Populate does the reverse, mapping Store keywords back to display text, so each
' handler's Select Case must stay the inverse of the matching region in Populate. When the form is
' shown, an existing input file may be read after a yes/no prompt, and then everything is
' populated. The toolbar either writes the input file, runs a background job and reads its output,
' or rereads the input file. Freeze and Unfreeze bracket every populate routine, and the Nested
' flag lets only the outermost call change the frozen state.
Namespace ParaMESH
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Page 2"

#Region "Custom Procedures"

#Region "EnhancedCheckbox13"
    ''' <summary>
    ''' Mirrors the assignment Populate makes from the same Store flag, so a save followed by a
    ''' reload shows the same state.
    ''' </summary>
    Private Sub EnhancedCheckbox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox13.CheckedChanged
        Store.MathAndStats.ExcludeInsensitiveObservations = CType(EnhancedCheckbox13, CheckBox).Checked
        ' The key is the dotted Store path of the setting this control edits, the same naming used
        ' for the combo and text box collections.
        CheckBoxList("MathAndStats.ExcludeInsensitiveObservations") = EnhancedCheckbox13
    End Sub
#End Region

#Region "EnhancedComboBox1"
    ''' <summary>
    ''' Maps the chosen algorithm name to the Store.ProgramType keyword. For algorithms that have
    ''' their own settings panel, it also builds that panel and docks it into ToggleGroupBox1. The
    ''' labels must match the Program Type region of Populate exactly, or a saved keyword will not
    ''' come back to the same entry.
    ''' </summary>
    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated
        ' Set the visibility of the tool groups box
        ToggleGroupBox2.Visible = False
        ' Reset the controls contained in the tool groups box as well.
        With ToggleGroupBox1
            ' Runs backwards because disposing a child control removes it from its parent's
            ' Controls collection, and a forward index would then skip every other child.
            For i As Integer = .Controls.Count - 1 To 0 Step -1
                .Controls(i).Dispose()
            Next
            ' Empties whatever is left after the disposal loop, so the box holds only the panel
            ' added below.
            .Controls.Clear()
            .Visible = False
        End With
        ' Cleared before the Select so that choices with no panel of their own leave it Nothing,
        ' and the block that adds a control does nothing.
        _ProgramType = Nothing
        With Store
            Select Case EnhancedComboBox1.Value
                Case "Big Bang-Big Crunch (BB-BC)"
                    .ProgramType = "SamplingAlgorithm"
                Case "Bisection Algorithm (BISECT)"
                    .ProgramType = "BisectionAlgorithm"
                    _ProgramType = New BisectionAlgorithmPanel
                Case "Dynamically Dimensioned Search (DDS)"
                    .ProgramType = "DDS"
                    _ProgramType = New DDSPanel
                Case "Exhaustive Grid Search (GRID)"
                    .ProgramType = "GridAlgorithm"
                Case "Explicit Model Evaluation (EVAL)"
                    .ProgramType = "ModelEvaluation"
                Case "Fletcher-Reeves Algorithm (FLRV)"
                    .ProgramType = "Fletcher-Reeves"
                    _ProgramType = New FletcherReevesPanel
                    ' ToggleGroupBox2 is made visible only here and in the POWL and STEEP cases.
                    ' Every other choice leaves it hidden from the reset at the top of the
                    ' handler.
                    ToggleGroupBox2.Visible = True
                Case "GML - Gauss-Marquardt-Levenberg"
                    .ProgramType = "Levenberg-Marquardt"
                    _ProgramType = New LevenbergMarquardtPanel
                Case "GML with Multi-Starts (MSTR-GML)"
                    .ProgramType = "GML-MS"
                    ' Uses the same panel class as plain GML, passing True for the multi-start
                    ' variant.
                    _ProgramType = New LevenbergMarquardtPanel(True)
                Case "Genetic Algorithm - Binary-coded (BGA)"
                    .ProgramType = "BinaryGeneticAlgorithm"
                Case "Genetic Algorithm - Real-coded (RGA)"
                    .ProgramType = "GeneticAlgorithm"
                Case "Particle Swarm Optimization (PSO)"
                    .ProgramType = "ParticleSwarm"
                Case "PSO with Polishing (PSO-GML)"
                    .ProgramType = "PSO-GML"
                Case "PSO with Shuffled Complexes (PSODESC)"
                    .ProgramType = "PSODESC"
                Case "PSODESC with Polishing (PSODESC-GML)"
                    .ProgramType = "PSODESC-GML"
                Case "Powell's Method (POWL)"
                    .ProgramType = "Powell"
                    _ProgramType = New PowellPanel
                    ToggleGroupBox2.Visible = True
                Case "Regression Statistics (STATS)"
                    .ProgramType = "RegressionStatistics"
                Case "Simulated Annealing - Discrete-valued (DSA)"
                    .ProgramType = "DiscreteSimulatedAnnealing"
                Case "Simulated Annealing - Real-valued (CSA)"
                    .ProgramType = "SimulatedAnnealing"
                Case "Simulated Annealing - Vanderbilt-Louie (VSA)"
                    .ProgramType = "VanderbiltSimulatedAnnealing"
                Case "Steepest-Descent Algorithm (STEEP)"
                    .ProgramType = "Steepest-Descent"
                    _ProgramType = New SteepestDescentPanel
                    ToggleGroupBox2.Visible = True
                ' Unknown text is stored as typed. A keyword that Populate put back through its
                ' own Case Else therefore round-trips: a ProgramType of "MyAlgo" is shown as
                ' "MyAlgo" and is stored as "MyAlgo" again on validation.
                Case Else
                    .ProgramType = EnhancedComboBox1.Value
            End Select
        End With
        ' Add the control to the form
        If Not IsNothing(_ProgramType) Then
            ' Fill docking sizes the new panel to the group box that holds it.
            _ProgramType.Dock = DockStyle.Fill
            With ToggleGroupBox1
                .Controls.Add(_ProgramType)
                .Visible = True
                .Focus()
            End With
        End If
        ' Add the control to the collection.
        ComboBoxList("ProgramType") = EnhancedComboBox1
    End Sub
#End Region

    ''' <summary>
    ''' Translates the one-dimensional search label into its OdSearchMethod keyword. Populate
    ''' matches upper-cased keywords, so "brent" read from a file shows as "Brent" and is stored
    ''' back as "Brent".
    ''' </summary>
    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        With Store.Algorithm.OdSearch
            Select Case EnhancedComboBox2.Value
                Case "Brent"
                    .OdSearchMethod = "Brent"
                Case "Golden Section"
                    .OdSearchMethod = "GoldenSection"
                Case Else
                    .OdSearchMethod = EnhancedComboBox2.Value
            End Select
        End With
        ' Add the control to the collection.
        ComboBoxList("OdSearch.OdSearchMethod") = EnhancedComboBox2
    End Sub

    ''' <summary>
    ''' Hides and empties ToggleGroupBox3, then stores the keyword for the chosen objective
    ''' function. In the shown cases only Store.ObjectiveFunction is set.
    ''' </summary>
    Private Sub EnhancedComboBox3_Validated() Handles EnhancedComboBox3.Validated
        ' Reset the controls contained in the tool groups box as well.
        With ToggleGroupBox3
            .Controls.Clear()
            .Visible = False
        End With
        _ObjectiveFunction = Nothing
        With Store
            ' Each label is the inverse of the Objective Function region in Populate, and unknown
            ' text is kept verbatim as in the other combo handlers.
            Select Case EnhancedComboBox3.Value
                Case "General Constrained Optimization (GCOP)"
                    .ObjectiveFunction = "GCOP"
                Case "Pump-and-Treat Optimization (PATO)"
                    .ObjectiveFunction = "PATO"
                Case "Sum of Absolute Weighted Error (SAWE)"
                    .ObjectiveFunction = "SAWE"
                Case "User-defined Objective Function (USER)"
                    .ObjectiveFunction = "USER"
                Case "Weighted Sum of Squared Error (WSSE)"
                    .ObjectiveFunction = "WSSE"
                Case Else
                    .ObjectiveFunction = EnhancedComboBox3.Value
            End Select
        End With
        ' Add the control to the form
        If Not IsNothing(_ObjectiveFunction) Then
            _ObjectiveFunction.Dock = DockStyle.Fill
            With ToggleGroupBox3
                .Controls.Add(_ObjectiveFunction)
                .Visible = True
                .Focus()
            End With
        End If
        ' Add the control to the collection.
        ComboBoxList("ObjectiveFunction") = EnhancedComboBox3
    End Sub
#Region "EnhancedComboBox4"
    ''' <summary>
    ''' Converts the finite-difference label into a lower-case DiffType keyword. Populate
    ''' lower-cases the stored value before matching, so "Forward" in a file still selects
    ''' "Forward".
    ''' </summary>
    Private Sub EnhancedComboBox4_Validated() Handles EnhancedComboBox4.Validated
        With Store.FiniteDifference
            Select Case EnhancedComboBox4.Value
                Case "Central (Best-Fit)"
                    .DiffType = "best-fit"
                Case "Central (Outside)"
                    .DiffType = "outside"
                Case "Central (Parabolic)"
                    .DiffType = "parabolic"
                Case "Forward"
                    .DiffType = "forward"
                Case Else
                    .DiffType = EnhancedComboBox4.Value
            End Select
        End With
        ' Add the control to the collection.
        ComboBoxList("FiniteDifference.DiffType") = EnhancedComboBox4
    End Sub
#End Region

#Region "EnhancedComboBox5"
    Private Sub EnhancedComboBox5_Validated() Handles EnhancedComboBox5.Validated
        With Store.FiniteDifference
            Select Case EnhancedComboBox5.Value
                Case "Absolute Step Size"
                    .DiffIncType = "absolute"
                ' The label uses typographic quote marks, and it must equal the string Populate
                ' assigns character for character, or the "optimal" keyword will not round-trip.
                Case "Compute ‘Optimal’ Step Size"
                    .DiffIncType = "optimal"
                Case "Relative to Parameter Range"
                    .DiffIncType = "range-relative"
                Case "Relative to Parameter Value"
                    .DiffIncType = "value-relative"
                Case Else
                    .DiffIncType = EnhancedComboBox5.Value
            End Select
        End With
        ' Add the control to the collection.
        ComboBoxList("FiniteDifference.DiffIncType") = EnhancedComboBox5
    End Sub
#End Region

#Region "EnhancedTextBox1"
    ''' <summary>
    ''' Non-numeric text leaves the previous Store value in place, but the control is still
    ''' registered. For example, "0.001" passes IsNumeric and stores 0.001, while "abc" changes
    ''' nothing in Store.
    ''' </summary>
    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            If IsNumeric(.Value) Then
                Store.Algorithm.OdSearch.OdSearchConvergeVal = Convert.ToDouble(.Value)
            End If
        End With
        ' Add the control to the collection.
        TextBoxList("OdSearch.OdSearchConvergeVal") = EnhancedTextBox1
    End Sub
#End Region

#Region "EnhancedTextBox2"
    Private Sub EnhancedTextbox2_Validated() Handles EnhancedTextBox2.Validated
        ' Stored without any check, so an empty box sets an empty executable name.
        Store.ModelExecutable = EnhancedTextBox2.Value
        ' Add the control to the collection.
        TextBoxList("ModelExecutable") = EnhancedTextBox2
    End Sub
#End Region

#Region "EnhancedTextBox3"
    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        ' Stored as typed, with no check of the path.
        Store.ModelSubdir = EnhancedTextBox3.Value
        ' Add the control to the collection.
        TextBoxList("ModelSubdir") = EnhancedTextBox3
    End Sub
#End Region

#Region "EnhancedTextBox4"
    ''' <summary>
    ''' The seed is parsed as a Double under the same numeric guard as the other text boxes.
    ''' </summary>
    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        With EnhancedTextBox4
            If IsNumeric(.Value) Then
                Store.Seed = Convert.ToDouble(.Value)
            End If
        End With
        ' Add the control to the collection.
        TextBoxList("Seed") = EnhancedTextBox4
    End Sub
#End Region

#Region "EnhancedTextBox10"
    Private Sub EnhancedTextBox10_Validated() Handles EnhancedTextBox10.Validated
        With EnhancedTextBox10
            If IsNumeric(.Value) Then
                ' Same guard: only numeric text replaces the increment, whose meaning depends on
                ' the DiffIncType chosen in EnhancedComboBox5.
                Store.FiniteDifference.DiffIncrement = Convert.ToDouble(.Value)
            End If
        End With
        ' Add the control to the collection.
        TextBoxList("FiniteDifference.DiffIncrement") = EnhancedTextBox10
    End Sub
#End Region

#End Region

#End Region

#Region "Main Form Events"

#Region "MainForm_Shown"
    ''' <summary>
    ''' Selects TabPage2 first. If the input file exists in the working directory and the user
    ''' answers yes, it is read into Store. Populate runs in every case, so a declined or missing
    ''' file still shows whatever Store already holds.
    ''' </summary>
    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TabControl1.SelectedTab = TabPage2
        With Definitions.Store
            ' AndAlso short-circuits, so the prompt appears only when the file exists.
            If System.IO.File.Exists(.WorkingDirectory & "\" & Store.OstInTXT) AndAlso Calls.YesNo("OST07", "Working Directory: " & .WorkingDirectory, False) Then
                OSTRICH.Read.OstInTXT()
            End If
        End With
        Populate()
    End Sub
#End Region

#Region "Tool Bar Buttons"

#Region "Save Changes"
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Writes Store to the input file before refreshing the tool strip and showing message
        ' OST05.
        OSTRICH.Write.OstInTXT()
        PopulateToolStrip()
        Calls.Warning("OST05")
    End Sub
#End Region

#Region "Run Simulations"
    ''' <summary>
    ''' Disables the form, shows the wait form and starts BackgroundWorker1, then spins until IsBusy
    ''' turns false. Because of that loop, the output read and the results refresh below always see
    ''' a finished run.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Disable the main form -- everything on it really.
        Me.Enabled = False
        Using f1 As New WaitForm("OST04")
            f1.Show()
            ' Run in the background
            With BackgroundWorker1
                .RunWorkerAsync()
                ' Keep UI messages moving, so the form remains 
                ' responsive during the asynchronous operation.
                Do While .IsBusy
                    ' Each pass lets queued window messages run, so the wait form keeps painting
                    ' while the worker is busy.
                    Application.DoEvents()
                Loop
            End With
            ' Close the waiting form
            f1.Hide()
        End Using
        ' Re-enable the main form
        Me.Enabled = True
        ' Reached only after the worker is done, because the wait loop above blocks until then.
        OSTRICH.Read.OstOutputTXT()
        PopulateResults(False)
    End Sub
#End Region

#Region "Revert Back"
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Discards unsaved edits: Store is reloaded from the input file, and every control is
        ' repopulated from it.
        OSTRICH.Read.OstInTXT()
        Populate()
    End Sub
#End Region

#End Region

#End Region

#Region "Starting Points"
#Region "Cell Events"
    ''' <summary>
    ''' Opens ParameterForm modally only for keys found in ParamList and ignores any other key.
    ''' Using disposes the form once the dialog closes.
    ''' </summary>
    Public Sub CellDoubleClick(ByVal _Key As String)
        If Store.ParamList.ContainsKey(_Key) Then
            Using f1 As New ParameterForm(_Key)
                f1.ShowDialog()
            End Using
        End If
    End Sub
#End Region

#End Region

#Region "Code Modules"

    ''' <summary>
    ''' With Nested False, it sets the wait cursor, shows ToolStripLabel1 and disables the form.
    ''' With Nested True it does nothing, leaving the state owned by the outer caller. Populate
    ''' freezes once and calls the grid routines with True.
    ''' </summary>
    Public Sub Freeze(ByVal Nested As Boolean)
        If Not Nested Then
            Me.Cursor = Cursors.WaitCursor
            ToolStripLabel1.Visible = (Not Nested)
            Me.Enabled = Nested
        End If
    End Sub

    ''' <summary>
    ''' Builds "FileID.ID" names for the Parameter-type fields of every file in the current
    ''' environment. For example, a file "f1" with a parameter field "K" yields "f1.K". Fields of
    ''' other types are skipped.
    ''' </summary>
    Public Function GetFieldList() As List(Of String)
        Dim _FieldList As New List(Of String)
        ' Get the list of available fields that can be accessed.
        For Each f1 As Definitions.File In Definitions.Store.EnvironmentList(Definitions.Store.Environment).FileList.Values
            For Each f2 As EnhancedTextBox In f1.FieldList.Values
                If f2.FieldType = Definitions.FieldType.Parameter Then
                    _FieldList.Add(f2.FileID & "." & f2.ID)
                End If
            Next
        Next
        Return _FieldList
    End Function

    ''' <summary>
    ''' Reloads every control from Store: both result areas and grids first, then the combos, text
    ''' boxes and checkboxes. The grid routines get True so they leave the single Freeze made here
    ''' in place.
    ''' </summary>
    Public Sub Populate(Optional ByVal Nested As Boolean = False)
        Freeze(Nested)
        ' Populate Results
        PopulateResults(True)
        ' Populate CustomDataGridView1
        ' Starting Point
        PopulateCustomDataGridView1(True)
        ' Populate CustomDataGridView3
        ' Observations
        PopulateCustomDataGridView3(True)
#Region "Program Type"
        With EnhancedComboBox1
            ' ToUpper makes the keyword match case-insensitive. Case Else shows an unknown keyword
            ' as raw text, which the EnhancedComboBox1 handler then stores unchanged.
            Select Case Store.ProgramType.ToUpper
                Case "SAMPLINGALGORITHM"
                    .Value = "Big Bang-Big Crunch (BB-BC)"
                Case "BISECTIONALGORITHM"
                    .Value = "Bisection Algorithm (BISECT)"
                Case "DDS"
                    .Value = "Dynamically Dimensioned Search (DDS)"
                Case "GRIDALGORITHM"
                    .Value = "Exhaustive Grid Search (GRID)"
                Case "MODELEVALUATION"
                    .Value = "Explicit Model Evaluation (EVAL)"
                Case "FLETCHER-REEVES"
                    .Value = "Fletcher-Reeves Algorithm (FLRV)"
                Case "LEVENBERG-MARQUARDT"
                    .Value = "GML - Gauss-Marquardt-Levenberg"
                Case "GML-MS"
                    .Value = "GML with Multi-Starts (MSTR-GML)"
                Case "BINARYGENETICALGORITHM"
                    .Value = "Genetic Algorithm - Binary-coded (BGA)"
                Case "GENETICALGORITHM"
                    .Value = "Genetic Algorithm - Real-coded (RGA)"
                Case "PARTICLESWARM"
                    .Value = "Particle Swarm Optimization (PSO)"
                Case "PSO-GML"
                    .Value = "PSO with Polishing (PSO-GML)"
                Case "PSODESC"
                    .Value = "PSO with Shuffled Complexes (PSODESC)"
                Case "PSODESC-GML"
                    .Value = "PSODESC with Polishing (PSODESC-GML)"
                Case "POWELL"
                    .Value = "Powell's Method (POWL)"
                Case "REGRESSIONSTATISTICS"
                    .Value = "Regression Statistics (STATS)"
                Case "DISCRETESIMULATEDANNEALING"
                    .Value = "Simulated Annealing - Discrete-valued (DSA)"
                Case "SIMULATEDANNEALING"
                    .Value = "Simulated Annealing - Real-valued (CSA)"
                Case "VANDERBILTSIMULATEDANNEALING"
                    .Value = "Simulated Annealing - Vanderbilt-Louie (VSA)"
                Case "STEEPEST-DESCENT"
                    .Value = "Steepest-Descent Algorithm (STEEP)"
                Case Else
                    .Value = Store.ProgramType
            End Select
        End With
#End Region

#Region "OdSearch"
        With Store.Algorithm.OdSearch
            ' Matched upper-cased, so "goldensection" and "GoldenSection" both select "Golden
            ' Section".
            Select Case .OdSearchMethod.ToUpper
                Case "BRENT"
                    EnhancedComboBox2.Value = "Brent"
                Case "GOLDENSECTION"
                    EnhancedComboBox2.Value = "Golden Section"
                Case Else
                    EnhancedComboBox2.Value = .OdSearchMethod
            End Select
        End With
#End Region

#Region "Objective Function"
        With EnhancedComboBox3
            Select Case Store.ObjectiveFunction.ToUpper
                Case "GCOP"
                    .Value = "General Constrained Optimization (GCOP)"
                Case "PATO"
                    .Value = "Pump-and-Treat Optimization (PATO)"
                Case "SAWE"
                    .Value = "Sum of Absolute Weighted Error (SAWE)"
                Case "USER"
                    .Value = "User-defined Objective Function (USER)"
                Case "WSSE"
                    .Value = "Weighted Sum of Squared Error (WSSE)"
                Case Else
                    .Value = Store.ObjectiveFunction
            End Select
        End With
#End Region

#Region "Finite Difference"
        With Store.FiniteDifference
#Region "EnhancedComboBox4"
            ' Lower-cased here, unlike the upper-cased regions above, so these Case labels are
            ' written in lower case.
            Select Case .DiffType.ToLower
                Case "best-fit"
                    EnhancedComboBox4.Value = "Central (Best-Fit)"
                Case "outside"
                    EnhancedComboBox4.Value = "Central (Outside)"
                Case "parabolic"
                    EnhancedComboBox4.Value = "Central (Parabolic)"
                Case "forward"
                    EnhancedComboBox4.Value = "Forward"
                Case Else
                    EnhancedComboBox4.Value = .DiffType
            End Select
#End Region
#Region "EnhancedComboBox5"
            Select Case .DiffIncType.ToLower
                Case "absolute"
                    EnhancedComboBox5.Value = "Absolute Step Size"
                Case "optimal"
                    EnhancedComboBox5.Value = "Compute ‘Optimal’ Step Size"
                Case "range-relative"
                    EnhancedComboBox5.Value = "Relative to Parameter Range"
                Case "value-relative"
                    EnhancedComboBox5.Value = "Relative to Parameter Value"
                Case Else
                    EnhancedComboBox5.Value = .DiffIncType
            End Select
#End Region
            ' Numbers are shown with ToString, which the numeric text box handlers parse back into
            ' Store.
            EnhancedTextBox10.Value = .DiffIncrement.ToString()
        End With
#End Region

#Region "Miscellaneous Values"
        EnhancedTextBox1.Value = Store.Algorithm.OdSearch.OdSearchConvergeVal.ToString()
        EnhancedTextBox2.Value = Store.ModelExecutable
        EnhancedTextBox3.Value = Store.ModelSubdir
        ' The Else branch fills the box with a fresh random integer from _Seed.
        If Store.Seed.ToString().Length > 0 Then
            EnhancedTextBox4.Value = Store.Seed.ToString()
        Else
            EnhancedTextBox4.Value = _Seed.Next().ToString
        End If
#End Region
        ' Miscellaneous Values on page 2
        EnhancedCheckbox1.Checked = Store.CheckSensitivities
        EnhancedCheckbox2.Checked = Store.ParallelModelExec
        With Store.MathAndStats
            EnhancedCheckbox4.Checked = .StdDev
            ' One checkbox stands for four flags and is ticked only when all four are True. With
            ' StdErr, CorrCoeff and Sensitivity True but Confidence False, it shows unchecked.
            If .StdErr And .CorrCoeff And .Confidence And .Sensitivity Then
                EnhancedCheckbox5.Checked = True
            Else
                EnhancedCheckbox5.Checked = False
            End If
            EnhancedCheckbox6.Checked = .NormPlot
            ' The same all-flags rule applies to the Beale and Linssen pair, and below it to
            ' CooksD with DFBETAS and RunsTest with DurbinWatson.
            If .Beale And .Linssen Then
                EnhancedCheckbox7.Checked = True
            Else
                EnhancedCheckbox7.Checked = False
            End If
            If .CooksD And .DFBETAS Then
                EnhancedCheckbox8.Checked = True
            Else
                EnhancedCheckbox8.Checked = False
            End If
            EnhancedCheckbox9.Checked = .Matrices
            If .RunsTest And .DurbinWatson Then
                EnhancedCheckbox10.Checked = True
            Else
                EnhancedCheckbox10.Checked = False
            End If
            EnhancedCheckbox11.Checked = .MMRI
            EnhancedCheckbox12.Checked = .ExcludeInsensitiveParameters
            EnhancedCheckbox13.Checked = .ExcludeInsensitiveObservations
        End With
        PopulateToolStrip()
        ' Passes the same Nested flag used with Freeze, so only the outermost call restores the
        ' form.
        Unfreeze(Nested)
    End Sub

    ''' <summary>
    ''' Rebuilds the starting-point grid from ParamList, listing only parameters with Optimize set,
    ''' in the columns key, initial value, lower bound and upper bound.
    ''' </summary>
    Public Sub PopulateCustomDataGridView1(Optional ByVal Nested As Boolean = False)
        Freeze(Nested)
        CustomDataGridView1.Rows.Clear()
        Column5.Visible = False
        For Each _Key As String In Store.ParamList.Keys
            Dim p As OSTRICH.Param = Store.ParamList(_Key)
            If p.Optimize Then
                With CustomDataGridView1.Rows
                    .Add(_Key, CObj(p.InitVal.Value), CObj(p.LowBnd.Value), CObj(p.UprBnd.Value))
                    ' Random
                    If p.InitRandom Then
                        ' RowCount - 1 addresses the row just added. A random start replaces the
                        ' shown initial value with the text "random".
                        CustomDataGridView1.Item("Column2", CustomDataGridView1.RowCount - 1).Value = "random"
                    End If
                    ' Transformation
                    Select Case p.TxOst.Value.ToUpper
                        Case "LN"
                            CustomDataGridView1.Item("Column6", CustomDataGridView1.RowCount - 1).Value = "Natural Logarithm Transformation (LN)"
                        Case "LOG10"
                            CustomDataGridView1.Item("Column6", CustomDataGridView1.RowCount - 1).Value = "Log Base 10 Transformation (LOG10)"
                        Case Else
                            CustomDataGridView1.Item("Column6", CustomDataGridView1.RowCount - 1).Value = "No Transformation (NONE)"
                    End Select
                End With
            End If
            p = Nothing
        Next
        Unfreeze(Nested)
    End Sub

    ''' <summary>
    ''' Rebuilds the observation grid, one row per ObservationList key, with the observed value,
    ''' weight, file, keyword, line, column and token columns in that order.
    ''' </summary>
    Public Sub PopulateCustomDataGridView3(Optional ByVal Nested As Boolean = False)
        Freeze(Nested)
        CustomDataGridView3.Rows.Clear()
        For Each _Key As String In Store.ObservationList.Keys
            With Store.ObservationList(_Key)
                CustomDataGridView3.Rows.Add(_Key, .Observed, .Weight, .File, .Keyword, .Line, .Col, .Tok)
            End With
        Next
        Unfreeze(Nested)
    End Sub

#End Region

End Class
End Namespace
