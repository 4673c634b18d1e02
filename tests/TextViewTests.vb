Imports System.IO
Imports System.Reflection

''' <summary>
''' The text-based view (007 DeveloperForm) on an environment of two parameter files: model.par
''' ("A =" and a Real A at column 5, a blank line, "N =" and an Integer N at column 5) and run.txt
''' (a String T), read from the configuration as the program's start reads it.
''' </summary>
Public Class TextViewTests

    ''' <summary>
    ''' One environment E with executable Model.exe; the RunModel test depends on that executable
    ''' name.
    ''' </summary>
    Private Const Config As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><system><environment id=""E"" name=""Model"" source=""env.xml"" executable=""Model.exe"" supportsDeveloper=""True"" /><setting verify=""True"" /></system></paramesh>"
    ''' <summary>
    ''' F1 (model.par) is mapped by map.xml and F2 (run.txt) by run.xml; both sources are written
    ''' beside ParaMESH_IO.xml.
    ''' </summary>
    Private Const Env As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><environment><file id=""F1"" name=""model.par"" source=""map.xml"" /><file id=""F2"" name=""run.txt"" source=""run.xml"" /></environment></paramesh>"
    ''' <summary>
    ''' L is shared by the two fixed labels (4 characters each). PA is an 8-character Real over 0 to
    ''' 10 with default 1, padded on the left. PN is a 4-character Integer that may only be 1, 5 or
    ''' 10. Field keys are line.column: 1.1, 1.5, 3.1 and 3.5.
    ''' </summary>
    Private Const Map As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><fileMap><parameter id=""L"" maxLength=""4"" />" &
        "<parameter id=""PA"" name=""A"" type=""Real"" maxLength=""8"" range=""0:10"" rangeSet=""Continuous"" defaultValue=""1"" />" &
        "<parameter id=""PN"" name=""N"" type=""Integer"" maxLength=""4"" range=""1:5:10"" rangeSet=""Discrete"" />" &
        "<field id=""LA"" type=""Fixed"" value=""A = "" parameterId=""L"" line=""1"" column=""1"" developer=""True"" />" &
        "<field id=""A"" parameterId=""PA"" line=""1"" column=""5"" paddingType=""Left"" developer=""True"" />" &
        "<field id=""LN"" type=""Fixed"" value=""N = "" parameterId=""L"" line=""3"" column=""1"" developer=""True"" />" &
        "<field id=""N"" parameterId=""PN"" line=""3"" column=""5"" bound=""1:2"" developer=""True"" /></fileMap></paramesh>"
    Private Const Run As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><fileMap><parameter id=""PT"" name=""T"" maxLength=""10"" />" &
        "<field id=""T"" parameterId=""PT"" line=""1"" column=""1"" developer=""True"" /></fileMap></paramesh>"
    Private Const Par As String = "A =      2.5" & vbLf & vbLf & "N = 10  "

    ''' <summary>Writes the configuration, environment and files, starts as the program does and returns the working directory.</summary>
    Private Shared Function Start(ByVal W As Workspace) As String
        ' The configuration, environment and maps go in the workspace root, while the parameter
        ' files go in the work subfolder that Start returns.
        W.Write("ParaMESH_IO.xml", Config) : W.Write("env.xml", Env) : W.Write("map.xml", Map) : W.Write("run.xml", Run)
        W.Write(Path.Combine("work", "model.par"), Par) : W.Write(Path.Combine("work", "run.txt"), "First run ")
        ' Start reads the configuration. The environment id is then set directly, so no selection
        ' dialog appears.
        Instruction.Start()
        Definition.Store.EnvironmentID = "E"
        Return Path.Combine(W.Folder, "work")
    End Function

    ''' <summary>Types Folder into DirectoryForm and ticks Files in FilesForm.</summary>
    Private Shared Function Pick(ByVal Folder As String, ByVal ParamArray Files() As String) As Action(Of Form)
        Return Sub(F)
                   ' Find(...)(0) throws if the control is absent; the folder is typed as text,
                   ' just as a user would type it.
                   If TypeOf F Is DirectoryForm Then F.Controls.Find("EnhancedComboBox1", True)(0).Text = Folder
                   If TypeOf F Is FilesForm Then
                       With DirectCast(F.Controls.Find("CheckedListBox1", True)(0), CheckedListBox)
                           ' Only names present in the list are ticked, so a requested file that
                           ' is missing from the directory is skipped without failing.
                           For Each Name As String In Files.Where(Function(N) .Items.Contains(N))
                               .SetItemChecked(.Items.IndexOf(Name), True)
                           Next
                       End With
                   End If
               End Sub
    End Function

    Private Shared Function Show(ByVal Directory As String) As DeveloperForm
        ' The directory is set before the form is built. An empty string makes the view ask for a
        ' directory, as the first Fact shows.
        Definition.Store.Directory = Directory
        Dim Form As New DeveloperForm
        Form.Show()
        ' Pump runs the load handlers and any dialogs they raise before the form is returned.
        Dialogs.Pump()
        Return Form
    End Function

    Private Shared Function Box(ByVal ID As String) As EnhancedTextBox
        ' Fields are looked up in the store's text-box registry by field id, so boxes on every
        ' open tab are reachable without walking the form.
        Return DirectCast(Definition.Store.Controls(Marvel.[Enum].Control.TextBox, ID), EnhancedTextBox)
    End Function

    Private Shared Function Tabs(ByVal Form As DeveloperForm) As TabControl
        Return DirectCast(Form.Controls.Find("TabControl1", True)(0), TabControl)
    End Function

    Private Shared Function Item(ByVal Form As DeveloperForm, ByVal Name As String) As ToolStripItem
        ' The tool-strip items are non-public instance properties of DeveloperForm, so they are
        ' read by reflection; a wrong name makes GetProperty return Nothing.
        Return DirectCast(GetType(DeveloperForm).GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), ToolStripItem)
    End Function

    <Fact>
    Public Sub WithoutADirectoryTheViewCreatesTheChosenOneAndOpensThePickedFile()
        ' "Yes" answers 00B09, so the missing folder is created; "Continue" answers the later
        ' messages.
        Using W As New Workspace, D As New Dialogs("Yes", "Continue")
            Start(W)
            Dim NewFolder As String = Path.Combine(W.Folder, "new")
            D.Fill = Pick(NewFolder, "run.txt")
            Using Form As DeveloperForm = Show("")
                Assert.True(D.Saw("00B09"))
                Assert.Equal(NewFolder, Definition.Store.Directory)
                Assert.Contains(NewFolder, Definition.Store.History)
                ' Only run.txt was ticked, so exactly one tab is expected.
                Assert.Equal({"run.txt"}, Tabs(Form).TabPages.Cast(Of TabPage).Select(Function(T) T.Text))
                Assert.True(D.Saw("00A09"))
                Assert.True(Form.Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub EachPickedFileIsATabOfFieldsPlacedByLineAndCharacterColumn()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Pick("", "model.par", "run.txt")
            Using Form As DeveloperForm = Show(Start(W))
                Assert.Equal(2, Tabs(Form).TabCount)
                Assert.Equal("A = ", Box("LA").Text)
                ' Trim is needed because A is left-padded to its 8 characters.
                Assert.Equal("2.5", Box("A").Text.Trim)
                Assert.Equal(New Point(4 * 7, 0), Box("A").Location)
                Assert.Equal(New Point(4 * 7, 2 * 13), Box("N").Location)
                ' "First run " is exactly T's 10 characters, so the trailing space survives the
                ' read.
                Assert.Equal("First run ", Box("T").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ABadValueOpensVerifyFormAndTheCorrectedValueIsFormattedToTheFieldLength()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                D.Fill = Sub(F) If TypeOf F Is VerifyForm Then F.Controls.Find("EnhancedTextBox1", True)(0).Text = "7.123456789"
                ' 12 lies outside the 0:10 range, so Save opens VerifyForm, and the Fill above
                ' types the correction.
                Box("A").Text = "12"
                Box("A").Save()
                Assert.Contains(D.Texts, Function(T) T.Contains("{12} must be greater than or equal to {0}"))
                ' 7.123456789 does not fit in 8 characters, so it is formatted as "7.1235E0",
                ' which is exactly 8 characters. Both the stored value and the box must show that
                ' form.
                Assert.Equal("7.1235E0", Definition.Store.Environment.DeveloperList("A").Value)
                Assert.Equal("7.1235E0", Box("A").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheRightClickMenuOpensUnderMonoAndRestoresTheDefault()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                Dim Menu As ContextMenuStrip = Box("A").ContextMenuStrip
                ' The menu is shown at (2, 2) relative to box A, as a right click there would show
                ' it.
                Menu.Show(Box("A"), New Point(2, 2))
                Dim Items As List(Of ToolStripItem) = Menu.Items.Cast(Of ToolStripItem).Where(Function(I) I.Available).ToList
                ' Available drops the items hidden for this field, and the empty-text filter drops
                ' the separators, leaving only the named commands in order.
                Assert.Equal({"Restore to Default", "Save As Default...", "Copy", "Cut", "Select All"}, Items.Select(Function(I) I.Text).Where(Function(T) T <> ""))
                ' Restore to Default must bring A back to its defaultValue of 1.
                Items(0).PerformClick()
                Menu.Close()
                Assert.Equal("1", Box("A").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyValueIsRefusedWithItsReasonUntilAGoodOneIsTyped()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                Dim Refused As Boolean
                D.Fill = Sub(F)
                             If Not TypeOf F Is VerifyForm Then Exit Sub
                             ' Refused is captured before the correction is typed, while the empty
                             ' value is still in place; afterwards "3" is entered, which lies
                             ' within 0:10.
                             Refused = Not Dialogs.FindButton(F, "Continue").Enabled
                             F.Controls.Find("EnhancedTextBox1", True)(0).Text = "3"
                         End Sub
                Box("A").Text = "" : Box("A").Save()
                Assert.True(Refused)
                Assert.Contains("The value does not exist.", D.Texts)
                Assert.Equal("3", Box("A").Text.Trim)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AShortcutKeyActsOnTheFieldThatHasTheKey()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                ' &H100 is the Windows key-down message. ProcessCmdKey is invoked directly with
                ' Ctrl+D on box A, so only A should change, to 1, while the label LA stays "A = ".
                Dim Key As Message = Message.Create(Box("A").Handle, &H100, New IntPtr(Keys.D), IntPtr.Zero)
                GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box("A"), {Key, Keys.Control Or Keys.D})
                Assert.Equal("A = ", Box("LA").Text)
                Assert.Equal("1", Box("A").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AFieldsHelpPopUpGoesWithItsFormAndFollowsThePreference()
        ' "No" answers the close question 00B08, so the form stays open for the second half of the
        ' test.
        Using W As New Workspace, D As New Dialogs("No", "Continue")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                Box("A").Focus() : Dialogs.Pump()
                Assert.True(Box("A").DynamicHelpForm.Visible)
                Form.Close() : Dialogs.Pump()
                Assert.True(D.Saw("00B08"))
                ' Even though the close is refused, no help pop-up may remain among the open
                ' forms.
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(F) TypeOf F Is DynamicHelpForm)

                ' With the preference turned off, focusing N must not show its pop-up.
                Definition.Store.DynamicHelp = False
                Box("N").Focus() : Dialogs.Pump()
                Assert.False(Box("N").DynamicHelpForm.Visible)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveVerifiesEveryFieldThenWritesTheFilesInPlaceAndToAnAlternateDirectory()
        Using W As New Workspace, D As New Dialogs("Yes", "Continue", "No")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                ' The value 3 is stored through Management.Value.Save, so the box does not check
                ' it; it is not among 1, 5 and 10, so verification on save must catch it.
                Box("N").Text = "3" : Management.Value.Save("N", "3")
                D.Fill = Sub(F) If TypeOf F Is VerifyForm Then F.Controls.Find("EnhancedTextBox1", True)(0).Text = "5"
                ' PerformButtonClick runs the split button's main action, not an item from its
                ' drop-down.
                DirectCast(Item(Form, "ToolStripSplitButton5"), ToolStripSplitButton).PerformButtonClick()
                Assert.Contains(D.Texts, Function(T) T.Contains("{3} must equal {1}, {5} or {10}."))
                Assert.True(D.Saw("00A14"))
                ' N is written as "5   ", that is 5 left-aligned in 4 characters. The file ends
                ' with a line break, and CRLF is normalised so the check works on any line ending.
                Assert.Equal("A =      2.5" & vbLf & vbLf & "N = 5   " & vbLf, File.ReadAllText(Path.Combine(W.Folder, "work", "model.par")).Replace(vbCrLf, vbLf))

                D.Fill = Pick(Path.Combine(W.Folder, "copy"))
                Item(Form, "SaveToAlternateDirectoryToolStripMenuItem1").PerformClick()
                ' Only model.par is open, so it is the only file copied to the alternate
                ' directory.
                Assert.Equal({"model.par"}, Directory.GetFiles(Path.Combine(W.Folder, "copy")).Select(Function(F) Path.GetFileName(F)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClosingATabWritesItsFileAndItOpensAgainAndANewDirectoryShowsItsOwnValues()
        Using W As New Workspace, D As New Dialogs("Yes", "Continue")
            D.Fill = Pick("", "model.par", "run.txt")
            Using Form As DeveloperForm = Show(Start(W))
                ' Tab 1 is run.txt, so T's box is current before it is edited.
                Tabs(Form).SelectedIndex = 1
                Dialogs.Pump()
                Box("T").Text = "Second" : Box("T").Save()
                ' The double-click handler closes the current tab; "Yes" answers 00B20 so its file
                ' is written first.
                GetType(DeveloperForm).GetMethod("TabControl1_DoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
                Assert.True(D.Saw("00B20"))
                ' "Second" is written padded to T's 10 characters.
                Assert.Equal("Second    ", File.ReadAllLines(Path.Combine(W.Folder, "work", "run.txt"))(0))
                Assert.Equal(1, Tabs(Form).TabCount)
                Assert.True(Item(Form, "ToolStripButton3").Enabled)

                ' After a tab is closed this button is enabled, and clicking it must bring the
                ' second tab back.
                Item(Form, "ToolStripButton3").PerformClick()
                Assert.Equal(2, Tabs(Form).TabCount)

                ' "A =        4" puts 4 at column 12, right-aligned in A's 8 characters starting
                ' at column 5.
                W.Write(Path.Combine("other", "model.par"), "A =        4")
                D.Fill = Pick(Path.Combine(W.Folder, "other"), "model.par")
                Item(Form, "OpenNewDirectoryToolStripMenuItem1").PerformClick()
                Assert.Equal({"model.par"}, Tabs(Form).TabPages.Cast(Of TabPage).Select(Function(T) T.Text))
                Assert.Equal("4", Box("A").Text.Trim)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RunModelStartsTheExecutableInTheWorkingDirectoryAndWaits()
        Using W As New Workspace, D As New Dialogs("Continue")
            Definition.Store.Directory = Start(W)
            ' Model.exe is copied from the build output into the working directory, because
            ' RunModel runs it from there.
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "out", "model", "Model.exe"), Path.Combine(Definition.Store.Directory, "Model.exe"))
            Assert.True(Operation.Exist.RunModel())
            Operation.Directory.RunModel()
            Assert.Equal("1 2.500000", File.ReadAllLines(Path.Combine(Definition.Store.Directory, "model.out"))(1))
        End Using
    End Sub

    <Fact>
    Public Sub SwitchViewCallsTheEnvironmentPlugInsForm()
        Using W As New Workspace, D As New Dialogs("Continue")
            D.Fill = Pick("", "model.par")
            Using Form As DeveloperForm = Show(Start(W))
                ' The menu item is disabled, so its Click handler is invoked by reflection to
                ' reach the 00A48 message.
                Assert.False(Item(Form, "SwitchToFormbasedViewToolStripMenuItem").Enabled)
                GetType(DeveloperForm).GetMethod("SwitchToFormbasedViewToolStripMenuItem_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
                Assert.True(D.Saw("00A48"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AFileIsReadAndWrittenAtTheCharacterColumnsOfItsMapKeys()
        Using W As New Workspace, D As New Dialogs("Continue", "No")
            Dim Work As String = Start(W)
            With Definition.Store.Environment.FileList("F1")
                ' Keys are line.column taken from the map, sorted as strings.
                Assert.Equal({"1.1", "1.5", "3.1", "3.5"}, .Map.Keys.OrderBy(Function(K) K))
                IO.XML.Field.Read(Path.Combine(Work, "model.par"), Definition.Store.Environment.FileList("F1"))
                ' Reading keeps A's padding, so the value is the full 8 characters of columns 5 to
                ' 12.
                Assert.Equal("     2.5", Definition.Store.Environment.DeveloperList("A").Value)
                IO.XML.Field.Write(Path.Combine(Work, "out.par"), Definition.Store.Environment.FileList("F1"))
                ' The field's bound "1:2" is split at the colon into two entries.
                Assert.Equal({"1", "2"}, Definition.Store.Environment.DeveloperList("N").Bound)
                .Header = "A ="
                ' Reading an empty file must raise 00B01 and leave A holding the value it had
                ' before.
                IO.XML.Field.Read(W.Write(Path.Combine("work", "empty.par"), ""), Definition.Store.Environment.FileList("F1"))
                Assert.True(D.Saw("00B01"))
                Assert.Equal("     2.5", Definition.Store.Environment.DeveloperList("A").Value)
            End With
            ' Writing must reproduce Par exactly, with a trailing line break, since values are
            ' read and written at the same columns.
            Assert.Equal(Par & vbLf, File.ReadAllText(Path.Combine(Work, "out.par")).Replace(vbCrLf, vbLf))
        End Using
    End Sub

    ''' <summary>
    ''' Each row gives the type, the range kind, a colon-separated list, the value, and the end of
    ''' the expected message; an empty message means the value passes.
    ''' </summary>
    <Theory>
    <InlineData("Integer", "NoRangeSet", "", "2.5", "must be a whole number.")>
    <InlineData("Real", "NoRangeSet", "", "1-2", "is not a number.  Check that the value is a valid number.")>
    <InlineData("Real", "NoRangeSet", "", "    -2.5", "")>
    <InlineData("Boolean", "NoRangeSet", "", "yes", "must be either 'True' or 'False'.")>
    <InlineData("Char", "NoRangeSet", "", "ab", "must be a single character.")>
    <InlineData("String", "NoRangeSet", "", "abcdefghijk", "is {11} characters long.  The value must be less than or equal to the field length of {10} characters in length.")>
    <InlineData("Real", "Discrete", "1:5", "2", "must equal {1} or {5}.")>
    <InlineData("Real", "Discrete", "1:5", "5.0", "")>
    <InlineData("Real", "GreaterThanOrEqualTo", "0", "-1", "must be greater than or equal to {0}.")>
    <InlineData("Integer", "LessThanOrEqualTo", "10", "11", "must be less than or equal to {10}.")>
    Public Sub EachTypeAndRangeKindIsVerified(ByVal Type As String, ByVal Range As String, ByVal List As String, ByVal Value As String, ByVal Message As String)
        Using W As New Workspace
            With Definition.Store.Environment.DeveloperList("V")
                .Type = CType(System.Enum.Parse(GetType(Marvel.[Enum].Type), Type), Marvel.[Enum].Type)
                .Range.Type = CType(System.Enum.Parse(GetType(Marvel.[Enum].Range), Range), Marvel.[Enum].Range)
                ' RemoveEmptyEntries turns an empty list into no entries rather than one empty
                ' entry.
                .Range.List = New List(Of String)(List.Split({":"c}, StringSplitOptions.RemoveEmptyEntries))
                ' With MaxLength 10, the 11-character "abcdefghijk" must fail on length.
                .MaxLength = 10
            End With
            Dim Result As Definition.Verify.List = Management.Value.Verify("V", Value)
            If Message = "" Then
                Assert.Empty(Result)
            Else
                ' EndsWith is used because the message begins with the value itself, for example
                ' {2.5}.
                Assert.EndsWith(Message, Result("V").ErrorList(0).Message)
            End If
        End Using
    End Sub

End Class
