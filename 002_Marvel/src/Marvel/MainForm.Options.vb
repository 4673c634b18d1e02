' Binds the options controls of the main form to the settings held in OSTRICH.Store. Combo boxes
' turn their display text into the keyword stored for the program type, objective function and
' finite-difference settings, and text boxes copy model paths and numeric values into the store
' when validated. Tool strip buttons write the input file, run the executable on a background
' worker while the UI keeps pumping messages, and read input or output back before refreshing the
' form. On show, the form may read an existing input file from the working directory, then
' populates, then applies last-session values through LoadSession; closing the form saves the
' session.
Namespace Marvel
Partial Public Class MainForm
    Inherits Form

#Region "EnhancedCombobox Handlers"

    ''' <summary>
    ''' Rebuilds the algorithm options area on every text change: old controls are disposed and
    ''' removed, the program type keyword is stored, and a panel is added only for algorithms that
    ''' have one. For example, "Powell's Method (POWL)" stores "Powell", adds a PowellPanel and,
    ''' because SpecifyPanel is set, an ODSearchCell; "Particle Swarm Optimization (PSO)" stores
    ''' "ParticleSwarm" and leaves the group box hidden.
    ''' </summary>
    Private Sub EnhancedComboBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles EnhancedComboBox1.TextChanged

        'Remove OptionList
        ToggleGroupBox1.Visible = False
        ' The loop counts down because disposing a control takes it out of its parent's
        ' collection, so counting up would skip every other control as the indices shift.
        For Index As Integer = VerticalStackPanel7.Controls.Count - 1 To 0 Step -1
            VerticalStackPanel7.Controls(Index).Dispose()
        Next Index
        ' Empties anything the dispose loop left behind, so the stack panel always starts empty
        ' before a new panel is added.
        VerticalStackPanel7.Controls.Clear()

        ' Stays Nothing for algorithms without a dedicated panel; SpecifyPanel marks the ones that
        ' also get an ODSearchCell.
        Dim OptionPanel As Control = Nothing
        Dim SpecifyPanel As Boolean = False

        'Update Form
        With OSTRICH.Store
            Select Case EnhancedComboBox1.Text
                Case "Big Bang-Big Crunch (BB-BC)" : .ProgramType = "SamplingAlgorithm"
                Case "Bisection Algorithm (BISECT)" : .ProgramType = "BisectionAlgorithm" : OptionPanel = New BisectionAlgorithmPanel
                Case "Dynamically Dimensioned Search (DDS)" : .ProgramType = "DDS" : OptionPanel = New DDSPanel
                Case "Exhaustive Grid Search (GRID)" : .ProgramType = "GridAlgorithm"
                Case "Explicit Model Evaluation (EVAL)" : .ProgramType = "ModelEvaluation"
                Case "Fletcher-Reeves Algorithm (FLRV)" : .ProgramType = "Fletcher-Reeves" : OptionPanel = New FletcherReevesPanel : SpecifyPanel = True
                Case "GML - Gauss-Marquardt-Levenberg" : .ProgramType = "Levenberg-Marquardt" : OptionPanel = New LevenbergMarquardtPanel
                Case "GML with Multi-Starts (MSTR-GML)" : .ProgramType = "GML-MS" : OptionPanel = New LevenbergMarquardtPanel(True)
                Case "Genetic Algorithm - Binary-coded (BGA)" : .ProgramType = "BinaryGeneticAlgorithm"
                Case "Genetic Algorithm - Real-coded (RGA)" : .ProgramType = "GeneticAlgorithm"
                Case "Particle Swarm Optimization (PSO)" : .ProgramType = "ParticleSwarm"
                Case "PSO with Polishing (PSO-GML)" : .ProgramType = "PSO-GML"
                Case "PSO with Shuffled Complexes (PSODESC)" : .ProgramType = "PSODESC"
                Case "PSODESC with Polishing (PSODESC-GML)" : .ProgramType = "PSODESC-GML"
                Case "Powell's Method (POWL)" : .ProgramType = "Powell" : OptionPanel = New PowellPanel : SpecifyPanel = True
                Case "Regression Statistics (STATS)" : .ProgramType = "RegressionStatistics"
                Case "Simulated Annealing - Discrete-valued (DSA)" : .ProgramType = "DiscreteSimulatedAnnealing"
                Case "Simulated Annealing - Real-valued (CSA)" : .ProgramType = "SimulatedAnnealing"
                Case "Simulated Annealing - Vanderbilt-Louie (VSA)" : .ProgramType = "VanderbiltSimulatedAnnealing"
                Case "Steepest-Descent Algorithm (STEEP)" : .ProgramType = "Steepest-Descent" : OptionPanel = New SteepestDescentPanel : SpecifyPanel = True
                ' Text matching no display name, such as a keyword already in keyword form, is
                ' stored unchanged.
                Case Else : .ProgramType = EnhancedComboBox1.Text
            End Select
        End With

        'Add OptionList
        If IsNothing(OptionPanel) = False Then
            With VerticalStackPanel7.Controls
                .Add(OptionPanel)
                ' The ODSearchCell is added after the option panel, so it follows that panel in
                ' the collection.
                If SpecifyPanel = True Then .Add(New ODSearchCell)
            End With
            ' The group box becomes visible only when a panel was added, so algorithms without
            ' options show no empty box.
            ToggleGroupBox1.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Repeats the TextChanged mapping without touching the panels, so the store holds the keyword
    ''' for the final text once the user leaves the control; both Select blocks must list the same
    ''' display strings and keywords.
    ''' </summary>
    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated

        With OSTRICH.Store
            Select Case EnhancedComboBox1.Text
                Case "Big Bang-Big Crunch (BB-BC)" : .ProgramType = "SamplingAlgorithm"
                Case "Bisection Algorithm (BISECT)" : .ProgramType = "BisectionAlgorithm"
                Case "Dynamically Dimensioned Search (DDS)" : .ProgramType = "DDS"
                Case "Exhaustive Grid Search (GRID)" : .ProgramType = "GridAlgorithm"
                Case "Explicit Model Evaluation (EVAL)" : .ProgramType = "ModelEvaluation"
                Case "Fletcher-Reeves Algorithm (FLRV)" : .ProgramType = "Fletcher-Reeves"
                Case "GML - Gauss-Marquardt-Levenberg" : .ProgramType = "Levenberg-Marquardt"
                Case "GML with Multi-Starts (MSTR-GML)" : .ProgramType = "GML-MS"
                Case "Genetic Algorithm - Binary-coded (BGA)" : .ProgramType = "BinaryGeneticAlgorithm"
                Case "Genetic Algorithm - Real-coded (RGA)" : .ProgramType = "GeneticAlgorithm"
                Case "Particle Swarm Optimization (PSO)" : .ProgramType = "ParticleSwarm"
                Case "PSO with Polishing (PSO-GML)" : .ProgramType = "PSO-GML"
                Case "PSO with Shuffled Complexes (PSODESC)" : .ProgramType = "PSODESC"
                Case "PSODESC with Polishing (PSODESC-GML)" : .ProgramType = "PSODESC-GML"
                Case "Powell's Method (POWL)" : .ProgramType = "Powell"
                Case "Regression Statistics (STATS)" : .ProgramType = "RegressionStatistics"
                Case "Simulated Annealing - Discrete-valued (DSA)" : .ProgramType = "DiscreteSimulatedAnnealing"
                Case "Simulated Annealing - Real-valued (CSA)" : .ProgramType = "SimulatedAnnealing"
                Case "Simulated Annealing - Vanderbilt-Louie (VSA)" : .ProgramType = "VanderbiltSimulatedAnnealing"
                Case "Steepest-Descent Algorithm (STEEP)" : .ProgramType = "Steepest-Descent"
                Case Else : .ProgramType = EnhancedComboBox1.Text
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Clears the objective-function options area and shows ToggleGroupBox3 only if OptionPanel
    ''' ends up assigned.
    ''' </summary>
    Private Sub EnhancedComboBox3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles EnhancedComboBox3.TextChanged

        'Remove OptionList
        ToggleGroupBox3.Visible = False
        VerticalStackPanel8.Controls.Clear()

        Dim OptionPanel As Control = Nothing
        With OSTRICH.Store
            With EnhancedComboBox3.Text
            End With
        End With

        'Add OptionList
        If IsNothing(OptionPanel) = False Then
            VerticalStackPanel8.Controls.Add(OptionPanel)
            ToggleGroupBox3.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Maps the objective display text to its short keyword, for example "Weighted Sum of Squared
    ''' Error (WSSE)" becomes "WSSE"; other text is stored as typed.
    ''' </summary>
    Private Sub EnhancedComboBox3_Validated() Handles EnhancedComboBox3.Validated

        With OSTRICH.Store
            Select Case EnhancedComboBox3.Text
                Case "General Constrained Optimization (GCOP)" : .ObjectiveFunction = "GCOP"
                Case "Pump-and-Treat Optimization (PATO)" : .ObjectiveFunction = "PATO"
                Case "Sum of Absolute Weighted Error (SAWE)" : .ObjectiveFunction = "SAWE"
                Case "User-defined Objective Function (USER)" : .ObjectiveFunction = "USER"
                Case "Weighted Sum of Squared Error (WSSE)" : .ObjectiveFunction = "WSSE"
                Case Else : .ObjectiveFunction = EnhancedComboBox3.Text
            End Select
        End With

    End Sub

    ''' <summary>
    ''' The three central variants differ only in the keyword written to FiniteDifference.DiffType,
    ''' for example "Central (Parabolic)" becomes "parabolic".
    ''' </summary>
    Private Sub EnhancedComboBox4_Validated() Handles EnhancedComboBox4.Validated

        With OSTRICH.Store.FiniteDifference
            Select Case EnhancedComboBox4.Text
                Case "Central (Best-Fit)" : .DiffType = "best-fit"
                Case "Central (Outside)" : .DiffType = "outside"
                Case "Central (Parabolic)" : .DiffType = "parabolic"
                Case "Forward" : .DiffType = "forward"
                Case Else : .DiffType = EnhancedComboBox4.Text
            End Select
        End With

    End Sub

    ''' <summary>
    ''' The typographic quotes in "Compute ‘Optimal’ Step Size" must match the item text exactly;
    ''' otherwise the Else branch stores the display text itself.
    ''' </summary>
    Private Sub EnhancedComboBox5_Validated() Handles EnhancedComboBox5.Validated

        With OSTRICH.Store.FiniteDifference
            Select Case EnhancedComboBox5.Text
                Case "Absolute Step Size" : .DiffIncType = "absolute"
                Case "Compute ‘Optimal’ Step Size" : .DiffIncType = "optimal"
                Case "Relative to Parameter Range" : .DiffIncType = "range-relative"
                Case "Relative to Parameter Value" : .DiffIncType = "value-relative"
                Case Else : .DiffIncType = EnhancedComboBox5.Text
            End Select
        End With

    End Sub

#End Region

#Region "EnhancedTextbox Handlers"

    ''' <summary>
    ''' The path is stored verbatim, including an empty string.
    ''' </summary>
    Private Sub EnhancedTextbox2_Validated() Handles EnhancedTextBox2.Validated
        OSTRICH.Store.ModelExecutable = EnhancedTextBox2.Text
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        OSTRICH.Store.ModelSubdir = EnhancedTextBox3.Text
    End Sub

    ''' <summary>
    ''' Seed changes only when the text is numeric: "42" stores 42.0, while "abc" leaves the
    ''' previous Seed in the store even though the box still shows "abc".
    ''' </summary>
    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        With EnhancedTextBox4
            If IsNumeric(.Text) Then OSTRICH.Store.Seed = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox10_Validated() Handles EnhancedTextBox10.Validated
        With EnhancedTextBox10
            ' Same rule as Seed: "0.001" stores 0.001, and non-numeric text keeps the earlier
            ' DiffIncrement.
            If IsNumeric(.Text) Then OSTRICH.Store.FiniteDifference.DiffIncrement = Convert.ToDouble(.Text)
        End With
    End Sub

#End Region

#Region "ToolStripButton Handlers"

    ''' <summary>
    ''' Writes the input file from the current store, then refreshes the tool strip, then shows
    ''' message OST05, so the message appears only after the write call has returned.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click

        'Write ostrich input file
        OSTRICH.Write.OstInTXT()
        PopulateToolStrip()
        [Call].Warning("OST05")

    End Sub

    ''' <summary>
    ''' Disables the form so no setting can change while the executable runs on the worker.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click

        Me.Enabled = False

        'Run ostrich executable
        Using WorkForm As New WaitForm("OST04")
            WorkForm.Show()

            ' Polling IsBusy with DoEvents keeps the wait form painting while the handler itself
            ' does not return, so the output file is read only after the worker has finished.
            With BackgroundWorker1
                .RunWorkerAsync()
                While .IsBusy = True
                    Application.DoEvents()
                End While
            End With
            WorkForm.Hide()
        End Using

        ' The form is enabled again before the output is parsed and the results are populated.
        Me.Enabled = True

        'Read ostrich output file
        OSTRICH.Read.OstOutputTXT()
        ' Fills the results view from the output that was just read.
        PopulateResults(False)

    End Sub

    ''' <summary>
    ''' Reads the input file into the store, then repopulates the form from it.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click

        'Read ostrich input file
        OSTRICH.Read.OstInTXT()
        Populate(False)

    End Sub

#End Region

    ''' <summary>
    ''' Opens the parameter dialog only for keys present in ParamList and ignores other keys; the
    ''' grid is repopulated after the dialog closes so any edits show.
    ''' </summary>
    Public Sub CellDoubleClick(ByVal _Key As String)
        If OSTRICH.Store.ParamList.ContainsKey(_Key) Then
            Using ParameterForm As New ParameterForm(_Key, True)
                ParameterForm.ShowDialog()
            End Using
            PopulateCustomDataGridView1(False)
        End If
    End Sub

    ''' <summary>
    ''' Only an outer call with Nested False changes state: it sets the wait cursor, shows the label
    ''' and disables the form. A nested call does nothing.
    ''' </summary>
    Public Sub Freeze(ByVal Nested As Boolean)
        If Nested = False Then
            Me.Cursor = Cursors.WaitCursor
            ToolStripLabel1.Visible = Not Nested
            Me.Enabled = Nested
        End If
    End Sub

    ''' <summary>
    ''' Builds "Name (key)" entries for each mapped field of type Field in the files of the
    ''' environment chosen by EnvironmentID. A parameter named "K1" under key "F3" yields "K1 (F3)",
    ''' and an empty name yields "&lt;UnknownName&gt; (F3)".
    ''' </summary>
    Public Function GetFieldList() As List(Of String)
        Dim List As New List(Of String)
        For Each File As Definition.File In Definition.Store.EnvironmentList(Definition.Store.EnvironmentID).FileList.Values
            For Each Name As String In File.Map.Values
                Dim Field As Definition.Developer = Definition.Store.Environment.DeveloperList(Name)
                If Field.FieldType = [Enum].Field.Field Then
                    If CType(Field, Definition.Parameter).Name.Length > 0 Then List.Add(CType(Field, Definition.Parameter).Name & " (" & Name & ")") Else List.Add("<UnknownName> (" & Name & ")")
                End If
            Next Name
        Next File
        Return List
    End Function

    ''' <summary>
    ''' Returns the parameter name for the first file map value equal to Key, searching
    ''' Environment.FileList. It returns "&lt;UnknownName&gt;" when no map holds the key; a found
    ''' parameter with an empty name returns that empty name, unlike GetFieldList.
    ''' </summary>
    Public Function GetFieldName(ByVal Key As String) As String

        Dim FieldName As String = "<UnknownName>"
        For Each File As Definition.File In Definition.Store.Environment.FileList.Values
            For Each Name As String In File.Map.Values
                If Key = Name Then
                    FieldName = CType(Definition.Store.Environment.DeveloperList(Name), Definition.Parameter).Name
                    Return FieldName
                End If
            Next Name
        Next File
        Return FieldName

    End Function

    ''' <summary>
    ''' Pushes values saved in OSTRICH.Store.DeveloperList into each control's definition through
    ''' Reset, looked up by the control's ID. A key missing from the store leaves its control as it
    ''' was, so values set by an earlier Populate survive.
    ''' </summary>
    Public Sub LoadSession()

        'Set Values
        With OSTRICH.Store.DeveloperList
            'Main Form
            If .ContainsKey("CheckSensitivities") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox1.ID).Reset(.Item("CheckSensitivities"))
            If .ContainsKey("ParallelModelExec") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox2.ID).Reset(.Item("ParallelModelExec"))
            If .ContainsKey("MathAndStats.StdDev") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox4.ID).Reset(.Item("MathAndStats.StdDev"))
            If .ContainsKey("MathAndStats.CorrCoeff") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox5.ID).Reset(.Item("MathAndStats.CorrCoeff"))
            If .ContainsKey("MathAndStats.NormPlot") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox6.ID).Reset(.Item("MathAndStats.NormPlot"))
            If .ContainsKey("MathAndStats.Linssen") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox7.ID).Reset(.Item("MathAndStats.Linssen"))
            If .ContainsKey("MathAndStats.DFBETAS") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox8.ID).Reset(.Item("MathAndStats.DFBETAS"))
            If .ContainsKey("MathAndStats.Matrices") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox9.ID).Reset(.Item("MathAndStats.Matrices"))
            If .ContainsKey("MathAndStats.DurbinWatson") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox10.ID).Reset(.Item("MathAndStats.DurbinWatson"))
            If .ContainsKey("MathAndStats.MMRI") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox11.ID).Reset(.Item("MathAndStats.MMRI"))
            If .ContainsKey("MathAndStats.ExcludeInsensitiveParameters") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox12.ID).Reset(.Item("MathAndStats.ExcludeInsensitiveParameters"))
            If .ContainsKey("MathAndStats.ExcludeInsensitiveObservations") Then Definition.Store.Environment.DeveloperList(EnhancedCheckbox13.ID).Reset(.Item("MathAndStats.ExcludeInsensitiveObservations"))
            If .ContainsKey("ProgramType") Then Definition.Store.Environment.DeveloperList(EnhancedComboBox1.ID).Reset(.Item("ProgramType"))
            If .ContainsKey("ObjectiveFunction") Then Definition.Store.Environment.DeveloperList(EnhancedComboBox3.ID).Reset(.Item("ObjectiveFunction"))
            If .ContainsKey("FiniteDifference.DiffType") Then Definition.Store.Environment.DeveloperList(EnhancedComboBox4.ID).Reset(.Item("FiniteDifference.DiffType"))
            If .ContainsKey("FiniteDifference.DiffIncType") Then Definition.Store.Environment.DeveloperList(EnhancedComboBox5.ID).Reset(.Item("FiniteDifference.DiffIncType"))
            If .ContainsKey("ModelExecutable") Then Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).Reset(.Item("ModelExecutable"))
            If .ContainsKey("ModelSubdir") Then Definition.Store.Environment.DeveloperList(EnhancedTextBox3.ID).Reset(.Item("ModelSubdir"))
            If .ContainsKey("Seed") Then Definition.Store.Environment.DeveloperList(EnhancedTextBox4.ID).Reset(.Item("Seed"))
            If .ContainsKey("FiniteDifference.DiffIncrement") Then Definition.Store.Environment.DeveloperList(EnhancedTextBox10.ID).Reset(.Item("FiniteDifference.DiffIncrement"))
        End With

    End Sub

#Region "Form Handlers"

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the session on closing, the counterpart to LoadSession on show.
        SaveSession()
    End Sub

    ''' <summary>
    ''' The order matters: the optional read fills the store, Populate draws the form from it, and
    ''' LoadSession runs last so last-session values override what Populate set.
    ''' </summary>
    Private Sub MainForm_Shown(ByVal sender As Object, ByVal EventArg As EventArgs) Handles Me.Shown

        'Select Tab
        TabControl1.SelectedTab = TabPage2

        ' AndAlso asks the OST07 question only when the input file exists in the working
        ' directory; if the user declines, nothing is read and the form is populated from the
        ' store as it stands.
        With Definition.Store
            'If Directory contains .OST file, ask user whether to load or revert to Default
            If System.IO.File.Exists(System.IO.Path.Combine(.Directory, OSTRICH.Store.OstInTXT)) AndAlso [Call].YesNo("OST07", "Working Directory: " & .Directory) Then
                OSTRICH.Read.OstInTXT()
            End If
        End With

        'Populate Form
        Populate(False)

        'Load last session settings
        LoadSession()

    End Sub

#End Region

End Class
End Namespace
