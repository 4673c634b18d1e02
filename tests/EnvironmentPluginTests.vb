Imports System.IO
Imports System.Reflection

''' <summary>
''' The environment plug-in (006, "Define New Environment..."), loaded as the host loads it: the
''' built out/core/Marvel.Environment.dll through [Interface], then its forms' own handlers.
''' </summary>
Public Class EnvironmentPluginTests

    ''' <summary>
    ''' Four folders up from the test binaries' folder, then into out/core; GetFullPath collapses
    ''' the ".." parts, so the same absolute path serves both as the environment's SourceFile and
    ''' for Assembly.LoadFrom.
    ''' </summary>
    Private Shared ReadOnly Plugin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "out", "core", "Marvel.Environment.dll"))

    ''' <summary>Registers the plug-in as the configuration does and runs its Initialize.</summary>
    Private Shared Function Register() As Definition.Environment
        ' SourceFile is set before Initialize because Initialize is handed this same ParaMESH_NE
        ' entry.
        Definition.Store.EnvironmentList("ParaMESH_NE").SourceFile = Plugin
        [Interface].Call.Environment.Initialize(Definition.Store.EnvironmentList("ParaMESH_NE"))
        ' The entry is looked up again after Initialize and returned, so a caller such as the
        ' first test can hand it straight to ShowForm.
        Return Definition.Store.EnvironmentList("ParaMESH_NE")
    End Function

    ''' <summary>
    ''' Builds a plug-in type by its short name, with "Marvel." put in front, passing Args to the
    ''' constructor that Activator matches. For example, [New]("FieldGrid", "Grid1", "f.txt")
    ''' creates Marvel.FieldGrid with two strings, and [New]("MainForm") uses the parameterless
    ''' constructor.
    ''' </summary>
    Private Shared Function [New](ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Activator.CreateInstance(Assembly.LoadFrom(Plugin).GetType("Marvel." & Name), Args)
    End Function

    ''' <summary>Calls a private handler of a form or control of the plug-in.</summary>
    Private Shared Sub Run(ByVal Target As Object, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        ' A handler with parameters gets the WinForms pair (sender, e), with Target as the sender
        ' and EventArgs.Empty when no e is given; a parameterless method gets an empty argument
        ' array. If no private instance method has that name, Method is Nothing and the Invoke
        ' fails.
        Dim Method As MethodInfo = Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance)
        Method.Invoke(Target, If(Method.GetParameters.Length = 0, {}, {Target, If(e, EventArgs.Empty)}))
    End Sub

    ''' <summary>Raises a grid box's mouse event, as a click on screen does.</summary>
    Private Shared Sub Raise(ByVal Box As Object, ByVal [Event] As String, Optional ByVal e As EventArgs = Nothing)
        ' The event name is turned into its protected raiser, "DoubleClick" into OnDoubleClick,
        ' which runs every attached handler. MouseMove needs a MouseEventArgs, so callers pass one
        ' for it.
        Box.GetType().GetMethod("On" & [Event], BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Searches all nested controls and takes the first match, so a name that is missing throws an
    ''' index error. Returning Object lets callers reach members such as Text, Checked or Map
    ''' late-bound, without a cast.
    ''' </summary>
    Private Shared Function Find(ByVal F As Control, ByVal Name As String) As Object
        Return F.Controls.Find(Name, True)(0)
    End Function

    ''' <summary>Types into a box as a user does: entered first, so that leaving it saves.</summary>
    Private Shared Sub Type(ByVal Box As Control, ByVal Text As String)
        ' Focus only succeeds on a shown, visible control, so the form has to be on screen before
        ' this is called.
        Box.Focus() : Box.Text = Text
    End Sub

    Private Shared Function Boxes(ByVal Grid As Control) As List(Of Object)
        Return Grid.Controls.Cast(Of Object).Where(Function(C) C.GetType().Name = "FieldTextBox").OrderBy(Function(C) C.Line * 1000 + C.Column).ToList
    End Function

    ''' <summary>Ticks every file in FilesForm and types Folder into DirectoryForm.</summary>
    Private Shared Function Pick(ByVal Folder As String) As Action(Of Form)
        ' Dialogs calls this for every modal dialog, so the type checks leave any other dialog
        ' untouched.
        Return Sub(F)
                   If TypeOf F Is DirectoryForm Then Find(F, "EnhancedComboBox1").Text = Folder
                   If TypeOf F Is FilesForm Then Find(F, "EnhancedCheckbox1").Checked = True
               End Sub
    End Function

    ''' <summary>Opens the plug-in's form on Folder (picking all its files) under a new environment ID.</summary>
    Private Shared Function Open(ByVal Folder As String, ByVal D As Dialogs) As Form
        ' The order matters: the plug-in is registered, then N1 is made the current environment
        ' and Folder the current directory, and the answers are in place, all before MainForm is
        ' built and shown.
        Register()
        Definition.Store.EnvironmentList("N1").ID = "N1"
        Definition.Store.EnvironmentID = "N1"
        Definition.Store.Directory = Folder
        D.Fill = Pick(Folder)
        Dim Form As Form = [New]("MainForm")
        Form.Show()
        ' Lets the dialogs raised while the form opens be answered by the Dialogs timer and then
        ' handled.
        Dialogs.Pump()
        Return Form
    End Function

    <Fact>
    Public Sub ShowFormAsksAboutTheDirectoryAndOpensTheFormUnderANewEnvironment()
        Using W As New Workspace, D As New Dialogs("No", "Continue")
            Definition.Store.Directory = W.Folder
            Dim Opened As Boolean = False
            D.Fill = Sub(F)
                         ' Fill is only ever given modal forms, so this branch firing shows that
                         ' ShowForm opens the form modally. Requiring it to be the only open form
                         ' makes sure that no question dialog is still on top of it.
                         If F.Text = "Define a new environment..." AndAlso Application.OpenForms.Count = 1 Then Opened = True : Definition.Store.Save = False : F.Close()
                     End Sub
            ' ShowForm returns once the modal form has been closed by the callback above.
            [Interface].Call.Environment.ShowForm(Register())
            Assert.True(D.Saw("NL-04"))
            Assert.True(Opened)
            ' Opening the form moves the current environment away from the plug-in's own entry,
            ' while that entry keeps its menu name.
            Assert.NotEqual("ParaMESH_NE", Definition.Store.EnvironmentID)
            Assert.Equal("Define New Environment...", Definition.Store.EnvironmentList("ParaMESH_NE").Name)
        End Using
    End Sub

    <Fact>
    Public Sub EachFileOpensAsLinesOfTheFileAndChangingTheDirectoryLoadsTheNewFiles()
        Using W As New Workspace, D As New Dialogs("Yes", "OK", "Continue")
            ' The blank middle line still has to become its own line of the grid, with an empty
            ' box.
            W.Write(Path.Combine("a", "a.txt"), "A 1" & vbCrLf & vbCrLf & "last")
            W.Write(Path.Combine("b", "b.txt"), "B")
            Using Form As Form = Open(Path.Combine(W.Folder, "a"), D)
                Dim Tabs As TabControl = Find(Form, "TabControl1")
                ' Tab pages are keyed by file name; before any splitting, each line is a single
                ' box.
                Assert.Equal({"1:A 1", "2:", "3:last"}, Boxes(Tabs.TabPages("a.txt").Controls("Grid1")).Select(Function(B) B.Line & ":" & B.Text))

                ' The new callback answers the directory and file dialogs that the menu item
                ' opens, this time with folder b.
                D.Fill = Pick(Path.Combine(W.Folder, "b"))
                Run(Form, "ChangeDirectoryToolStripMenuItem_Click")
                Assert.Equal({"b.txt"}, Tabs.TabPages.Cast(Of TabPage).Select(Function(P) P.Name))
                Assert.Equal({"b.txt"}, Definition.Store.Environment.FileList.Keys)

                ' The NL-05 question is answered with the first of Yes, OK and Continue that its
                ' dialog offers, and this leaves the file list empty.
                Run(Form, "TabControl1_DoubleClick")
                Assert.True(D.Saw("NL-05"))
                Assert.Empty(Definition.Store.Environment.FileList)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickBreaksABoxIntoCellsAndAClickedRunMergesIntoOneField()
        ' The grid needs a shown parent form so that its boxes have window handles for focus and
        ' events.
        Using W As New Workspace, Host As New Form
            Register()
            Dim Grid As Object = [New]("FieldGrid", "Grid1", "f.txt")
            Host.Controls.Add(Grid) : Host.Show()
            Grid.AddLine("AB CD")
            ' Double-clicking the single box "AB CD" breaks it into one cell per character, the
            ' space included.
            Raise(Boxes(Grid)(0), "DoubleClick")
            Assert.Equal({"A", "B", " ", "C", "D"}, Boxes(Grid).Select(Function(B) CStr(B.Text)))

            ' The cells are captured first, because merging replaces boxes and shifts the indexes
            ' of the list.
            Dim Cells As List(Of Object) = Boxes(Grid)
            Raise(Cells(3), "Click")
            Raise(Cells(4), "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
            ' Clicking C (column 4), moving onto D (column 5) and clicking it merges the two into
            ' one field "CD" at column 4, and the key 1.5 disappears.
            Raise(Cells(4), "Click")
            Assert.Equal({"1.1:A", "1.2:B", "1.3: ", "1.4:CD"}, Boxes(Grid).Select(Function(B) B.Line & "." & B.Column & ":" & B.Text))
            ' Map keys take the form "line.column"; they are sorted because a Dictionary's key
            ' order is not part of its contract.
            Assert.Equal(New String() {"1.1", "1.2", "1.3", "1.4"}, DirectCast(Grid.Map, Dictionary(Of String, String)).Keys.OrderBy(Function(K) K))
        End Using
    End Sub

    <Fact>
    Public Sub DefineFieldEditsItInParameterFormAndRemoveUndoesIt()
        Using W As New Workspace, D As New Dialogs("Continue")
            W.Write(Path.Combine("a", "a.txt"), "RATE 1.5")
            Using Form As Form = Open(Path.Combine(W.Folder, "a"), D)
                Dim Grid As Object = Find(Form, "TabControl1").Controls.Find("Grid1", True)(0)
                ' "RATE 1.5" splits into eight cells, indexes 0 to 7. Cell 5 is "1" at column 6
                ' and cell 7 is "5" at column 8, so merging 5 through 7 yields "1.5" keyed 1.6.
                Raise(Boxes(Grid)(0), "DoubleClick")
                Raise(Boxes(Grid)(5), "Click") : Raise(Boxes(Grid)(7), "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)) : Raise(Boxes(Grid)(7), "Click")
                Dim Box As Object = Boxes(Grid)(5)
                Assert.Equal("1.5", Box.Text)

                D.Fill = Sub(F) If TypeOf F Is ParameterForm Then Type(Find(F, "EnhancedTextBox1"), "Rate")
                Raise(Box, "Click")
                Run(Grid.FieldMenu, "Button1_Click")
                ' The map entry for the field's position holds the ID under which DeveloperList
                ' stores the definition.
                Dim ID As String = Definition.Store.Environment.FileList("a.txt").Map("1.6")
                Assert.Equal("Rate", Definition.Store.Environment.DeveloperList(ID).Name)
                Assert.Equal("<Rate>", Box.Text)

                Raise(Box, "Click")
                ' Removing the definition drops the map entry and puts the original text back into
                ' the box.
                Run(Grid.DefinedFieldMenu, "Button2_Click")
                Assert.False(Definition.Store.Environment.FileList("a.txt").Map.ContainsKey("1.6"))
                Assert.Equal("1.5", Box.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheFieldFormsMoreOptionsComeIntoViewAndTheirValuesAreKept()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Sub(F) If TypeOf F Is VerifyForm Then DirectCast(Find(F, "CheckBox1"), CheckBox).Checked = True
            Using Form As New ParameterForm("X")
                Form.Show()
                Dialogs.Pump()
                ' Ticking the box brings the extra options into view; the pump lets the layout
                ' settle before any sizes are checked.
                DirectCast(Find(Form, "EnhancedCheckbox1"), CheckBox).Checked = True
                Dialogs.Pump()
                Dim Verify As Control = Find(Form, "ToggleGroupBox1")
                ' The group takes exactly its preferred height, and the next panel starts within
                ' 10 pixels below it.
                Assert.Equal(Verify.PreferredSize.Height, Verify.Height)
                Assert.True(Find(Form, "VerticalStackPanel5").Top < Verify.Bottom + 10)

                Type(Find(Form, "EnhancedTextBox3"), "0.5") : Type(Find(Form, "EnhancedTextBox7"), "8") : Type(Find(Form, "EnhancedTextBox4"), "mm")
                ' FindButton also finds hidden buttons, unlike the answer loop in Dialogs, which
                ' only clicks visible, enabled ones.
                Dialogs.FindButton(Form, "Continue").PerformClick()
                Dialogs.Pump()
                Assert.Contains(D.Texts, Function(T) T.StartsWith("The field length will change"))
            End Using
            With Definition.Store.Environment.DeveloperList("X")
                ' The values stay in DeveloperList("X") after the form has been disposed.
                Assert.Equal({"0.5", "8", "mm"}, { .DefaultValue, .MaxLength.ToString, .Units})
            End With
        End Using
    End Sub

    <Fact>
    Public Sub OptionsAskBeforeDroppingBackgroundTextAndRegisteringEnablesSave()
        Using W As New Workspace, D As New Dialogs("Cancel", "Continue")
            W.Write(Path.Combine("a", "a.txt"), "A")
            Using Form As Form = Open(Path.Combine(W.Folder, "a"), D)
                Dim Preserve As CheckBox = Find(Form, "EnhancedCheckbox1"), Register As CheckBox = Find(Form, "EnhancedCheckbox2")
                ' Answering NL-01 with Cancel leaves Preserve ticked.
                Preserve.Checked = False
                Dialogs.Pump()
                Assert.True(D.Saw("NL-01"))
                Assert.True(Preserve.Checked)
                Register.Checked = False
                ' No pump is needed here, because the save item is disabled during the checkbox
                ' handler itself.
                Assert.False(DirectCast(Find(Form, "ToolStrip1"), ToolStrip).Items("Men_SaveEnvironment").Enabled)
                Register.Checked = True
                Dialogs.Pump()
                Assert.True(D.Saw("NL-02"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheEnvironmentFileMapsAndConfigThatReadBackToTheSameFile()
        Using W As New Workspace, D As New Dialogs("Continue")
            ' Plain LF line endings and a blank line test that the written file matches the source
            ' text; TrimEnd allows for a trailing line break at the end of the output.
            Const Text As String = "RATE 1.5" & vbLf & vbLf & "END"
            Dim Source As String = W.Write(Path.Combine("a", "a.txt"), Text)
            Using Form As Form = Open(Path.GetDirectoryName(Source), D)
                Definition.Store.Verify = False
                Dim Grid As Object = Find(Form, "TabControl1").Controls.Find("Grid1", True)(0)
                Raise(Boxes(Grid)(0), "DoubleClick")
                Raise(Boxes(Grid)(5), "Click") : Raise(Boxes(Grid)(7), "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)) : Raise(Boxes(Grid)(7), "Click")
                D.Fill = Sub(F) If TypeOf F Is ParameterForm Then Type(Find(F, "EnhancedTextBox1"), "Rate")
                Raise(Boxes(Grid)(5), "Click")
                Run(Grid.FieldMenu, "Button1_Click")
                D.Fill = Sub(F) If TypeOf F Is EnvironmentForm Then Type(Find(F, "EnhancedTextBox1"), "Net")
                ' Saving names the environment "Net" through the EnvironmentForm callback.
                Run(Form, "Men_SaveEnvironment_Click")
            End Using

            ' The next start: the config lists the environment, and its file map reads the file
            ' and writes it back unchanged, the field at line 1, column 6.
            Definition.Store = New Definition.Setting
            ' A new Setting discards everything in memory, so the asserts below rest only on the
            ' files written to the workspace, which is the current directory.
            IO.XML.Setting.Read("ParaMESH_IO.xml")
            Dim Env As Definition.Environment = Definition.Store.EnvironmentList("N1")
            Assert.Equal("Net", Env.Name)
            IO.XML.Environment.Read(Env)
            ' N1 is made current before its file map and fields are read.
            Definition.Store.EnvironmentID = "N1"
            Dim Map As Definition.File = Env.FileList("a.txt")
            IO.XML.File.Read(Env, Map)
            IO.XML.Field.Read(Source, Map)
            Dim Field As Definition.Developer = Env.DeveloperList.Values.Single(Function(F) F.Name = "Rate")
            ' The maximum length of 3 equals the length of "1.5".
            Assert.Equal({1, 6, 3}, {Field.Line, Field.Column, Field.MaxLength})
            Assert.Equal("1.5", Field.Value)
            IO.XML.Field.Write(Path.Combine(W.Folder, "out.txt"), Map)
            Assert.Equal(Text, File.ReadAllText(Path.Combine(W.Folder, "out.txt")).TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub CancelClosesTheFormAndContinueOpensTheTextBasedView()
        Using W As New Workspace, D As New Dialogs("Yes", "Continue")
            W.Write(Path.Combine("a", "a.txt"), "A")
            Using Form As Form = Open(Path.Combine(W.Folder, "a"), D)
                ' The confirmation this raises is answered with Yes.
                Run(Form, "Men_Cancel_Click")
                Dialogs.Pump()
                Assert.False(Form.Visible)
            End Using
            Using Form As Form = Open(Path.Combine(W.Folder, "a"), D)
                Definition.Store.Verify = False
                DirectCast(Find(Form, "EnhancedCheckbox2"), CheckBox).Checked = False
                ' With registration unticked, this button opens the DeveloperForm and N1 stays the
                ' current environment.
                Run(Form, "StandardSplitContainer1_Button1Click")
                Dialogs.Pump()
                Dim View As DeveloperForm = Application.OpenForms.OfType(Of DeveloperForm).Single()
                Assert.Equal("N1", Definition.Store.EnvironmentID)
                ' The view is a separate form that no Using block covers, so the test disposes of
                ' it itself.
                View.Dispose()
            End Using
        End Using
    End Sub
End Class
