Imports System.IO
Imports System.Reflection

''' <summary>
''' The OSTRICH plug-in (002), loaded as the host loads it (the built out/core/Marvel.Optimizer.dll
''' through [Interface], registered in the configuration), then its dialogs' own handlers. The
''' environment holds model.par ("A = " and a Real FA at column 5, "B = " and a Real FB); the
''' working directory is work/, the program's folder core/ beside ostrich/.
''' </summary>
Public Class OptimizerTests

    ''' <summary>
    ''' The plug-in as built into out/core. Config points the host at this same path.
    ''' </summary>
    Private Shared ReadOnly Dll As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "out", "core", "Marvel.Optimizer.dll"))
    ''' <summary>
    ''' {0} is filled with the DLL path in Start. Optimizing and verifying are on, and O is the
    ''' selected optimizer.
    ''' </summary>
    Private Const Config As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><system><environment id=""E"" name=""Line"" source=""env.xml"" executable=""Model.exe"" supportsDeveloper=""True"" />" &
        "<optimizer id=""O"" source=""{0}"" name=""OSTRICH"" /><setting optimize=""True"" selectedOptimize=""O"" verify=""True"" /></system></paramesh>"
    Private Const Env As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><environment><file id=""F1"" name=""model.par"" source=""map.xml"" /></environment></paramesh>"
    ''' <summary>
    ''' L gives the fixed labels their length: "A = " and "B = " are 4 characters, so each value
    ''' starts at column 5. Both parameters are Real with range 0 to 10.
    ''' </summary>
    Private Const Map As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><fileMap><parameter id=""L"" maxLength=""4"" />" &
        "<parameter id=""PA"" name=""Slope"" type=""Real"" maxLength=""8"" range=""0:10"" rangeSet=""Continuous"" />" &
        "<parameter id=""PB"" name=""Intercept"" type=""Real"" maxLength=""8"" range=""0:10"" rangeSet=""Continuous"" />" &
        "<field id=""LA"" type=""Fixed"" value=""A = "" parameterId=""L"" line=""1"" column=""1"" developer=""True"" />" &
        "<field id=""FA"" parameterId=""PA"" line=""1"" column=""5"" developer=""True"" />" &
        "<field id=""LB"" type=""Fixed"" value=""B = "" parameterId=""L"" line=""2"" column=""1"" developer=""True"" />" &
        "<field id=""FB"" parameterId=""PB"" line=""2"" column=""5"" developer=""True"" /></fileMap></paramesh>"
    ''' <summary>Measured values of A * t + B with A = 2, B = 1, laid out as the model writes them.</summary>
    Private Const Measured As String = "TIME VALUE" & vbLf & "1 3.0" & vbLf & "2 5.0" & vbLf & "3 7.0" & vbLf & "4 9.0" & vbLf

    Private Shared Function Plugin() As Assembly
        ' LoadFrom with the same path returns the assembly already loaded from it. The helpers
        ' below therefore reach the same static Store the host uses.
        Return Assembly.LoadFrom(Dll)
    End Function

    ''' <summary>The plug-in's settings (OSTRICH.Store), used late bound.</summary>
    Private Shared Function Ostrich() As Object
        ' Store is a Shared field, so it is read with Nothing as the instance.
        Return Plugin.GetType("Marvel.OSTRICH").GetField("Store").GetValue(Nothing)
    End Function

    Private Shared Sub RunShared(ByVal Name As String, ByVal Method As String)
        ' "+" is the reflection syntax for a nested type. The named public shared method is called
        ' without arguments.
        Plugin.GetType("Marvel.OSTRICH+" & Name).GetMethod(Method).Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>Starts as the program does in core/ and reads model.par; returns the working directory.</summary>
    Private Shared Function Start(ByVal W As Workspace) As String
        ' The configuration, environment and map go into core/, where Instruction.Start reads them
        ' with core/ as the current directory.
        W.Write(Path.Combine("core", "ParaMESH_IO.xml"), String.Format(Config, Dll))
        W.Write(Path.Combine("core", "env.xml"), Env) : W.Write(Path.Combine("core", "map.xml"), Map)
        ' W.Write returns the written file's full path, so Work is the work/ folder. model.par
        ' holds 2.5 for FA and 1.0 for FB.
        Dim Work As String = Path.GetDirectoryName(W.Write(Path.Combine("work", "model.par"), "A = 2.5" & vbLf & "B = 1.0"))
        W.Write(Path.Combine("work", "model.out"), Measured)
        Environment.CurrentDirectory = Path.Combine(W.Folder, "core")
        Instruction.Start()
        Definition.Store.EnvironmentID = "E"
        Definition.Store.Directory = Work
        ' Reads model.par into the fields of F1, so FA starts as 2.5 and FB as 1.0.
        IO.XML.Field.Read(Path.Combine(Work, "model.par"), Definition.Store.Environment.FileList("F1"))
        Dim T As Type = Plugin.GetType("Marvel.OSTRICH")
        ' A fresh plug-in Setting. The static Store otherwise keeps values left by an earlier test
        ' in the same process.
        T.GetField("Store").SetValue(Nothing, Activator.CreateInstance(T.GetNestedType("Setting")))
        Return Work
    End Function

    ''' <summary>Opens the OSTRICH dialog through the host's Run Model (which gives the plug-in's messages) and
    ''' shows it again without blocking, for the test to drive.</summary>
    Private Shared Function Open(ByVal D As Dialogs) As Form
        ' RunModel shows the plug-in's dialog modally. Closing it as soon as it appears lets
        ' RunModel return after the host has shown its messages.
        D.Fill = Sub(F) If F.GetType.Name = "MainForm" Then F.Close()
        Instruction.RunModel()
        ' Cleared so the dialog shown next is not closed too.
        D.Fill = Nothing
        Dim M As Form = Activator.CreateInstance(Plugin.GetType("Marvel.MainForm"))
        ' Shown without a modal loop so the test can set controls and call handlers directly.
        M.Show()
        Dialogs.Pump()
        Return M
    End Function

    Private Shared Sub Run(ByVal Target As Object, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        ' Handlers are private instance methods. Event handlers get the target as sender and e, or
        ' EventArgs.Empty when none is given; parameterless methods get no arguments.
        Dim Method As MethodInfo = Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance)
        Method.Invoke(Target, If(Method.GetParameters.Length = 0, {}, {Target, If(e, EventArgs.Empty)}))
    End Sub

    ''' <summary>Types Text into an Enhanced control and saves it, as leaving it does (Save raises Validated).</summary>
    Private Shared Sub Validate(ByVal C As Object, ByVal Text As String)
        ' Late bound on Object, so any Enhanced control with Text and Save works.
        C.Text = Text
        C.Save()
    End Sub

    ''' <summary>A control of the form or panel itself (its panels reuse the same names).</summary>
    Private Shared Function Find(ByVal F As Control, ByVal Name As String) As Object
        ' Designer controls declared WithEvents are properties in VB. Reading the non-public
        ' property on F's own type avoids the same-named controls inside its panels that a child
        ' search would also find.
        Return F.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)
    End Function

    <Fact>
    Public Sub OptimizeOnAFieldOpensParameterFormWithItsValueAndRange()
        Using W As New Workspace, D As New Dialogs("Continue")
            Start(W)
            ' ParameterForm opens when SetOne runs; ticking its first checkbox marks the parameter
            ' for optimizing.
            D.Fill = Sub(F) If F.GetType.Name = "ParameterForm" Then Find(F, "EnhancedCheckbox1").Checked = True
            [Interface].Call.Optimizer.SetOne("FA")
            Dim P As Object = Ostrich().ParamList("FA")
            ' The initial value 2.5 comes from model.par, and the bounds 0 and 10 from the range
            ' "0:10".
            Assert.Equal({2.5, 0.0, 10.0}, {P.InitVal.Value, P.LowBnd.Value, P.UprBnd.Value})
            ' Both the plug-in's parameter and the host's field must be marked. And evaluates both
            ' sides.
            Assert.True(P.Optimize And Definition.Store.Environment.DeveloperList("FA").Optimize)
        End Using
    End Sub

    <Fact>
    Public Sub RunModelOpensTheDialogWhichOffersToReadTheExistingOstIn()
        Using W As New Workspace, D As New Dialogs("Yes")
            ' An existing ostIn.txt naming DDS and giving FA the initial value 1.5 instead of the
            ' 2.5 in model.par.
            W.Write(Path.Combine("work", "ostIn.txt"), "ProgramType DDS" & vbLf & "BeginParams" & vbLf & "FA 1.5 0 10 none none none" & vbLf & "EndParams")
            Start(W)
            ' The dialog is closed only once message OST07 has been answered Yes, so the file has
            ' been read by then.
            D.Fill = Sub(F) If F.GetType.Name = "MainForm" AndAlso D.Saw("OST07") Then F.Close()
            Instruction.RunModel()
            Assert.True(D.Saw("OST07"))
            Assert.Equal("DDS", Ostrich().ProgramType)
            Assert.Equal(1.5, Ostrich().ParamList("FA").InitVal.Value)
        End Using
    End Sub

    <Fact>
    Public Sub EachAlgorithmShowsItsPanelAndTheOptionsAreKept()
        Using W As New Workspace, D As New Dialogs("Continue")
            Start(W)
            Using M As Form = Open(D)
                Dim Algorithm As ComboBox = Find(M, "EnhancedComboBox1")
                Dim Panels As New List(Of String)
                For Each Item As String In Algorithm.Items
                    ' Setting Text selects the algorithm, and the panel stack is rebuilt for it.
                    ' The type names of its controls are recorded in item order.
                    Algorithm.Text = Item
                    Panels.Add(String.Join(" ", DirectCast(Find(M, "VerticalStackPanel7"), Control).Controls.Cast(Of Control).Select(Function(C) C.GetType.Name)))
                Next
                ' Eight algorithms: two share LevenbergMarquardtPanel, one shows no panel, and
                ' three add an ODSearchCell after their panel.
                Assert.Equal({"BisectionAlgorithmPanel", "DDSPanel", "FletcherReevesPanel ODSearchCell", "LevenbergMarquardtPanel", "LevenbergMarquardtPanel",
                              "PowellPanel ODSearchCell", "", "SteepestDescentPanel ODSearchCell"}, Panels)
                ' The loop leaves the last item selected, which sets ProgramType.
                Assert.Equal("Steepest-Descent", Ostrich().ProgramType)
                ' Controls(1) is the ODSearchCell of the Steepest-Descent panel. Its combo's
                ' "Golden Section" is stored as GoldenSection.
                Validate(Find(DirectCast(Find(M, "VerticalStackPanel7"), Control).Controls(1), "EnhancedComboBox1"), "Golden Section")
                Validate(Find(M, "EnhancedTextBox2"), "Run.exe")
                Validate(Find(M, "EnhancedTextBox4"), "7")
                ' Seed is compared as text, so "7" typed into the box must be stored as the number
                ' 7.
                Assert.Equal({"GoldenSection", "Run.exe", "7"}, {Ostrich().Algorithm.OdSearch.OdSearchMethod, Ostrich().ModelExecutable, CStr(Ostrich().Seed)})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ParametersAreAddedEditedAndARemovedOneIsNotWritten()
        Using W As New Workspace, D As New Dialogs("Continue", "Yes")
            Dim Work As String = Start(W)
            Using M As Form = Open(D)
                D.Fill = Sub(F) If F.GetType.Name = "ParameterForm" Then Find(F, "EnhancedCheckbox1").Checked = True
                ' Button4 adds a parameter through ParameterForm. Column 5 of the new row shows
                ' its id FA.
                Run(M, "Button4_Click")
                Dim Grid As DataGridView = Find(M, "CustomDataGridView1")
                Assert.Equal("FA", Grid(5, 0).Value)
                ' Column 2 is the lower bound. CellEndEdit copies the typed 1 into LowBnd, as the
                ' assertion below checks.
                Grid(2, 0).Value = "1"
                Run(M, "CustomDataGridView1_CellEndEdit", New DataGridViewCellEventArgs(2, 0))
                D.Fill = Sub(F) If F.GetType.Name = "ParameterForm" Then Validate(Find(F, "EnhancedTextBox2"), "3")
                ' A double click on the header row (index -1) comes first. Then the one on row 0
                ' opens ParameterForm, where the initial value is set to 3.
                Run(M, "CustomDataGridView1_CellDoubleClick", New DataGridViewCellEventArgs(0, -1))
                Run(M, "CustomDataGridView1_CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                Assert.Equal({3.0, 1.0}, {Ostrich().ParamList("FA").InitVal.Value, Ostrich().ParamList("FA").LowBnd.Value})
                ' Column 1 shows the edited initial value.
                Assert.Equal(3.0, CDbl(Grid(1, 0).Value))
                Grid.Rows(0).Selected = True
                ' Button3 removes the selected row. Writing ostIn.txt afterwards must not produce
                ' a line that starts with FA and a tab.
                Run(M, "Button3_Click")
                Assert.Equal(0, Grid.RowCount)
                RunShared("Write", "OstInTXT")
                Assert.DoesNotContain("FA" & vbTab, File.ReadAllText(Path.Combine(Work, "ostIn.txt")))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ObservationsAreParsedFromAFileByKeywordAndTokenThenEditedAndRemoved()
        Using W As New Workspace, D As New Dialogs("Continue", "Yes")
            Start(W)
            ' model.out is rewritten without its final line break, so the last row must still be
            ' parsed.
            W.Write(Path.Combine("work", "model.out"), Measured.TrimEnd(vbLf))
            Using M As Form = Open(D)
                Dim Rows As New List(Of String)
                D.Fill = Sub(F)
                             If F.GetType.Name <> "ObservationForm" Then Exit Sub
                             ' Parses model.out from the line with the keyword VALUE. Row 0 is
                             ' that header, rows 1 to 4 the data, so the grid has 5 rows.
                             Find(F, "EnhancedTextBox3").Text = "model.out" : Find(F, "EnhancedTextBox1").Text = "VALUE"
                             Run(F, "Button1_Click")
                             Dim Parsed As DataGridView = Find(F, "CustomDataGridView1")
                             Rows.Add(Parsed(0, 1).Value & "|" & Parsed(1, 1).Value & "|" & Parsed.RowCount)
                             Parsed(1, 2).Selected = True
                         End Sub
                ' Rows ends with one entry, so the form was shown and parsed exactly once.
                Run(M, "Button1_Click_1")
                Assert.Equal({"1|3.0|5"}, Rows)
                Dim O As Object = Ostrich().ObservationList("Obs1")
                Assert.Equal({"model.out", "VALUE", "2", "2", "5", " "}, {O.File, O.Keyword, CStr(O.Line), CStr(O.Col), CStr(O.Observed), CStr(O.Tok)})
                Dim Grid As DataGridView = Find(M, "CustomDataGridView3")
                Assert.Equal("Obs1", Grid(0, 0).Value)
                ' Column 2 of the observation grid is the weight. Ending the edit stores 4 in
                ' Weight.
                Grid(2, 0).Value = "4"
                Run(M, "CustomDataGridView3_CellEndEdit", New DataGridViewCellEventArgs(2, 0))
                Assert.Equal(4.0, O.Weight)
                Grid.Rows(0).Selected = True
                ' Button2 removes the selected observation from the plug-in's list as well as from
                ' the grid.
                Run(M, "Button2_Click")
                Assert.Equal(0, Ostrich().ObservationList.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveConfigurationWritesOstInAndLoadReadsTheSameBack()
        Using W As New Workspace, D As New Dialogs("Continue")
            Start(W)
            Using M As Form = Open(D)
                Dim S As Object = Ostrich()
                ' Settings are set directly on Store, including a log10 transform and random
                ' initial value for FA and an observation with no keyword.
                S.ProgramType = "Powell" : S.Algorithm.OdSearch.OdSearchMethod = "GoldenSection" : S.MathAndStats.Beale = True
                S.ParamList("FA").InitRandom = True : S.ParamList("FA").LowBnd.Value = 1 : S.ParamList("FA").UprBnd.Value = 9 : S.ParamList("FA").TxOst.Value = "log10"
                S.ObservationList("Q1").File = "out.txt" : S.ObservationList("Q1").Line = 3 : S.ObservationList("Q1").Col = 2 : S.ObservationList("Q1").Tok = " "c : S.ObservationList("Q1").Observed = 1.25
                ' Saving writes ostIn.txt and shows message OST05.
                Run(M, "ToolStripButton1_Click")
                Assert.True(D.Saw("OST05"))
                Dim T As Type = Plugin.GetType("Marvel.OSTRICH")
                ' Store is emptied so the values read back can come only from the saved file.
                T.GetField("Store").SetValue(Nothing, Activator.CreateInstance(T.GetNestedType("Setting")))
                Run(M, "ToolStripButton3_Click")
                ' S is fetched again because Store was replaced by the load.
                S = Ostrich()
                Dim P As Object = S.ParamList("FA"), O As Object = S.ObservationList("Q1")
                Assert.Equal({"Powell", "GoldenSection", "True", "True", "1", "9", "log10"}, {S.ProgramType, S.Algorithm.OdSearch.OdSearchMethod, CStr(S.MathAndStats.Beale), CStr(P.InitRandom), CStr(P.LowBnd.Value), CStr(P.UprBnd.Value), P.TxOst.Value})
                Assert.Equal({"out.txt", "", "3", "2", " ", "1.25"}, {O.File, O.Keyword, CStr(O.Line), CStr(O.Col), CStr(O.Tok), CStr(O.Observed)})
                ' The combo shows Powell by its display name after the load.
                Assert.Equal("Powell's Method (POWL)", DirectCast(Find(M, "EnhancedComboBox1"), Control).Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RunWritesTheTemplateRunsOstrichAndShowsTheResults()
        Using W As New Workspace, D As New Dialogs("No", "Continue")
            Dim Work As String = Start(W)
            ' Two levels up from out/core/Marvel.Optimizer.dll is out/, where the built
            ' executables lie.
            Dim Built As String = Path.GetDirectoryName(Path.GetDirectoryName(Dll))
            Directory.CreateDirectory(Path.Combine(W.Folder, "ostrich"))
            For Each Name As String In {Path.Combine("ostrich", "Ostrich.exe"), Path.Combine("ostrich", "VisualOstrich.exe"), Path.Combine("model", "Model.exe")}
                ' The ostrich/ executables go beside core/ in the workspace. Model.exe loses its
                ' model/ prefix and goes into work/.
                File.Copy(Path.Combine(Built, Name), Path.Combine(If(Name.StartsWith("model"), Work, W.Folder), Name.Replace("model" & Path.DirectorySeparatorChar, "")))
            Next
            Using M As Form = Open(D)
                For Each Key As String In {"FA", "FB"}
                    Definition.Store.Environment.DeveloperList(Key).Optimize = True
                    Ostrich().ParamList(Key).UprBnd.Value = 10
                Next
                For Line As Integer = 1 To 4
                    Dim O As Object = Ostrich().ObservationList("Obs" & Line)
                    ' Line i, column 2, observed 2i + 1: 3, 5, 7, 9, the values in Measured.
                    O.File = "model.out" : O.Keyword = "VALUE" : O.Line = Line : O.Col = 2 : O.Tok = " "c : O.Observed = 2 * Line + 1
                Next
                ' Writes the template, runs the optimizer on the model, then reads and shows the
                ' results.
                Run(M, "ToolStripButton2_Click")
                ' Values are replaced by field ids in the template. TrimEnd drops the padding
                ' after them.
                Assert.Equal({"A = FA", "B = FB"}, File.ReadAllLines(Path.Combine(Work, "model.tpl")).Select(Function(L) L.TrimEnd))
                ' The data fit A = 2, B = 1 exactly, so the objective function shown must be
                ' within 0.000001 of zero.
                Assert.InRange(CDbl(DirectCast(Find(M, "EnhancedTextBox5"), Control).Text), 0, 0.000001)
                Dim Results As DataGridView = Find(M, "CustomDataGridView2")
                ' Column 2 holds the optimal values. Rounded to 4 places they are 2 for A and 1
                ' for B.
                Assert.Equal({2.0, 1.0}, {Math.Round(CDbl(Results(2, 0).Value), 4), Math.Round(CDbl(Results(2, 1).Value), 4)})
                ' One simulated point for each of the four observations.
                Assert.Equal(4, Find(M, "Chart2").Series("Simulated").Points.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheResultReaderTakesEachSectionOfOstOutput()
        Using W As New Workspace
            Dim Work As String = Start(W)
            Ostrich().ParamList("FA").Optimize = True
            ' Each section of the file is titled and ends at a blank line. Zed has no parameter
            ' here, and the residual line gives Obs1 measured 3 and simulated 3.2.
            File.WriteAllText(Path.Combine(Work, "OstOutput0.txt"), String.Join(vbLf, {"Optimal Parameter Set", "Objective Function : 0.5", "FA : 2.1", "Zed : 9", "",
                "Observation Residuals", "Obs1  3  3.2  -0.2", "", "Correlation Between Raw Measured and Simulated Observations (no weighting)", "Ry : 0.9", "Ry-squared : 0.81", "",
                "Correlation Between Weighted Measured and Weighted Simulated Observations", "Rw : 0.8", "Rw-squared : 0.64", "",
                "Error Variance and Standard Error of the Regression", "s^2 : 0.25", "s : 0.5", "", "Parameter Standard Error", "FA : 0.1", "",
                "Composite Scaled Sensitivities", "FA : 4", "", "Linear Confidence Intervals (95.00%)", "FA  1.9  2.3", "Volume Ratio : 1"}))
            RunShared("Read", "OstOutputTXT")
            Dim S As Object = Ostrich(), P As Object = S.ParamList("FA")
            Assert.Equal({0.5, 0.9, 0.81, 0.8, 0.64, 0.25, 0.5}, {S.Output.ObjectiveFunction, S.Output.Corr, S.Output.CorrSquared, S.Output.Weighted.Corr, S.Output.Weighted.CorrSquared, S.Output.Variance, S.Output.StdErr})
            Assert.Equal({2.1, 0.1, 4.0, 1.9, 2.3, 3.2}, {P.OptimalValue.Value, P.StdErr.Value, P.CompSensitivity.Value, P.LowCI.Value, P.UprCI.Value, S.ObservationList("Obs1").Simulated})
            ' Names in the file that are not parameters are not added to the list.
            Assert.False(S.ParamList.ContainsKey("Zed"))
            Assert.True(S.OutputExists)
        End Using
    End Sub

    <Fact>
    Public Sub ThePluginsParametersAndSettingsGoIntoTheSessionAndComeBack()
        Using W As New Workspace, D As New Dialogs("Continue")
            Start(W)
            Ostrich().ParamList("FA").InitVal.Value = 4.5
            Dim Session As New Xml.XmlDocument
            Session.LoadXml("<paramesh />")
            Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' Under de-DE the decimal separator is a comma. Saving 4.5 and reading it back shows
            ' the session format does not depend on the culture.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            [Interface].Call.Optimizer.SaveSession(Session)
            Ostrich().DeveloperList("Seed").Value = "7"
            ' Saving again after the Seed change must replace the plug-in's element, leaving one
            ' ostrich element.
            [Interface].Call.Optimizer.SaveSession(Session)
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            Assert.Equal(1, Session.GetElementsByTagName("ostrich").Count)
            ' Start resets the host and the plug-in's Store, so only LoadSession can bring back
            ' 4.5 and 7.
            Start(W)
            [Interface].Call.Optimizer.LoadSession(Session)
            Assert.Equal(4.5, Ostrich().ParamList("FA").InitVal.Value)
            Assert.Equal("7", Ostrich().DeveloperList("Seed").Value)
        End Using
    End Sub

End Class
