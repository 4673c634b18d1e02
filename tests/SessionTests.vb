Imports System.IO
Imports System.Reflection

''' <summary>
''' Sessions and crash restore (005's start, shutdown and crash handler with 007's Instruction and
''' IO), the legacy text formats, sample files, preferences, About and Help, on an environment with
''' one file params.ini ("RATE =" and a Real Rate at column 8) in the folder work.
''' </summary>
Public Class SessionTests

    ''' <summary>
    ''' {0} takes saved message answers and {1} the working directory.
    ''' </summary>
    Private Const Config As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><system>{0}<environment id=""E1"" name=""Model"" source=""env.xml"" supportsDeveloper=""True"" /><setting directory=""{1}"" /></system></paramesh>"
    Private Const Env As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><environment><file id=""F1"" name=""params.ini"" source=""map.xml"" /></environment></paramesh>"
    ''' <summary>
    ''' "RATE =" is 6 characters, the label's maxLength. Column 8 follows the space after it, so 2.5
    ''' in "RATE = 2.5" belongs to Rate.
    ''' </summary>
    Private Const Map As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><fileMap><parameter id=""L"" maxLength=""6"" /><parameter id=""P1"" name=""Rate"" type=""Real"" maxLength=""6"" />" &
        "<field id=""Label"" type=""Fixed"" value=""RATE ="" parameterId=""L"" line=""1"" column=""1"" developer=""True"" /><field id=""Rate"" parameterId=""P1"" line=""1"" column=""8"" developer=""True"" /></fileMap></paramesh>"

    ''' <summary>Writes the configuration (with saved answers), environment and params.ini holding 2.5, and reads them as the start does.</summary>
    Private Shared Function Start(ByVal W As Workspace, ByVal Answers As String) As String
        Dim Work As String = Path.GetDirectoryName(W.Write(Path.Combine("work", "params.ini"), "RATE = 2.5" & vbLf))
        ' Configuration, environment and map lie at the workspace root, beside work/.
        W.Write("ParaMESH_IO.xml", String.Format(Config, Answers, Work)) : W.Write("env.xml", Env) : W.Write("map.xml", Map)
        Instruction.Start()
        Return Work
    End Function

    Private Shared Function Rate() As Definition.Field
        ' The field of whichever environment is current; callers set EnvironmentID first.
        Return Definition.Store.Environment.DeveloperList("Rate")
    End Function

    ''' <summary>ParaMESH_IO.exe's application object; its handlers are called as the application framework calls them.</summary>
    Private Shared Function Raise(ByVal Handler As String, ByVal e As EventArgs) As Object
        ' A new application object each call, made through its non-public constructor.
        Dim App As Object = Activator.CreateInstance(GetType(ParaMESH.MainForm).Assembly.GetType("ParaMESH.My.MyApplication"), True)
        App.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, {App, e})
        Return App
    End Function

    Private Shared ReadOnly NoArguments As New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))

    <Fact>
    Public Sub TheSessionSavedAtShutdownComesBackIntoTheTextViewOverTheFile()
        Using W As New Workspace, D As New Dialogs("Continue")
            ' Saved answers for three message ids, so those messages are answered from the
            ' configuration.
            Dim Work As String = Start(W, "<message id=""00B14"" preference=""True"" /><message id=""00B02"" preference=""True"" /><message id=""00D02"" preference=""Text-Based"" />")
            Definition.Store.EnvironmentID = "E1"
            Rate.Value = "3.5"
            ' Shutdown writes the session, with the changed value 3.5, to ParaMESH.xml in work/.
            Raise("MyApplication_Shutdown", EventArgs.Empty)
            Assert.Contains("value=""3.5""", File.ReadAllText(Path.Combine(Work, "ParaMESH.xml")))

            ' A fresh store with its messages read again, as a new start would have.
            Definition.Store = New Definition.Setting : Instruction.GetMessages()
            ' Ticks the first file listed, params.ini, so it is loaded.
            D.Fill = Sub(F) If TypeOf F Is FilesForm Then DirectCast(F.Controls.Find("CheckedListBox1", True)(0), CheckedListBox).SetItemChecked(0, True)
            Dim App As Object = Raise("MyApplication_Startup", NoArguments)
            Try
                Using Form As DeveloperForm = DirectCast(App.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(App), DeveloperForm)
                    Form.Show()
                    ' About 1.5 s of handled window messages lets the form finish loading the
                    ' session.
                    For I As Integer = 1 To 30 : Application.DoEvents() : Threading.Thread.Sleep(50) : Next
                    ' The text box must show the session's 3.5, not the 2.5 in params.ini.
                    Assert.Equal("3.5", Definition.Store.Controls(Marvel.[Enum].Control.TextBox, "Rate").Text)
                End Using
            Finally
                ' Loaded is static. It is reset even when the assertion fails so later tests start
                ' with no session.
                Instruction.Session.Loaded = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ALegacySessionTxtIsLoadedAndConvertedToParaMESHXml()
        Using W As New Workspace, D As New Dialogs("Continue")
            Definition.Store.Directory = Start(W, "")
            ' A legacy text session with Rate at 6.5. The backup list is colon-separated: 6.5:2.5
            ' gives {"6.5", "2.5"}.
            W.Write(Path.Combine("work", "session.txt"), "FILE:TYPE[Session]" & vbLf & "FIELD:VALUE[E1[F1;Rate];6.5]" & vbLf & "FIELD:BACKUPVALUE[E1[F1;Rate];6.5:2.5]" & vbLf & "END_FILE" & vbLf)
            Instruction.Session.Read()
            ' Reset at once because Loaded would otherwise persist into later tests.
            Instruction.Session.Loaded = False
            Assert.Equal("6.5", Rate.Value)
            Assert.Equal({"6.5", "2.5"}, Rate.BackupValue)
            Assert.True(D.Saw("00A51"))
            ' After conversion the text file is gone and ParaMESH.xml holds the value.
            Assert.False(File.Exists(Path.Combine(W.Folder, "work", "session.txt")))
            Assert.Contains("value=""6.5""", File.ReadAllText(Path.Combine(W.Folder, "work", "ParaMESH.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub ACrashWritesRestoreXmlAndTheCriticalWindowClosesWithoutASecondSavePrompt()
        Using W As New Workspace, D As New Dialogs("Continue", "No")
            Definition.Store.Directory = Start(W, "")
            Definition.Store.EnvironmentID = "E1"
            Rate.Value = "4.75"
            ' Start is cleared before the crash handler runs.
            Definition.Store.Start = False
            Raise("MyApplication_UnhandledException", New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException()))
            Operation.Unfreeze()
            Assert.True(D.Saw("00B17"))
            ' restore.xml is written at the workspace root, not in work/.
            Assert.Contains("value=""4.75""", File.ReadAllText(Path.Combine(W.Folder, "restore.xml")))
            Assert.False(Definition.Store.Save)
            ' After the crash, shutdown must not show message 00B14.
            Raise("MyApplication_Shutdown", EventArgs.Empty)
            Assert.False(D.Saw("00B14"))
        End Using
    End Sub

    <Fact>
    Public Sub TheNextStartOffersTheRestoreAndDeletesRestoreXml()
        Using W As New Workspace, D As New Dialogs("Yes", "Continue")
            Start(W, "")
            Definition.Store.EnvironmentID = "E1"
            Rate.Value = "4.75"
            ' Writes restore.xml with Rate 4.75. The configuration is then rewritten with work/ as
            ' the directory and one saved answer.
            Instruction.Restore.Write()
            W.Write("ParaMESH_IO.xml", String.Format(Config, "<message id=""00D02"" preference=""Text-Based"" />", Path.Combine(W.Folder, "work")))
            Definition.Store = New Definition.Setting : Instruction.GetMessages()
            Try
                ' The startup offers the restore (message 00B05, answered Yes), loads 4.75 and
                ' marks the session loaded.
                Raise("MyApplication_Startup", NoArguments)
                Assert.True(D.Saw("00B05"))
                Assert.Equal("4.75", Rate.Value)
                Assert.True(Instruction.Session.Loaded)
            Finally
                Instruction.Session.Loaded = False
            End Try
            ' The restore file is deleted once it has been offered.
            Assert.False(File.Exists(Path.Combine(W.Folder, "restore.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub ALegacyConfigurationIsConvertedWithItsEnvironmentsAndFiles()
        Using W As New Workspace, D As New Dialogs("Continue")
            ' Two environments: E1 as a legacy text file, and E2 as XML whose map is still legacy
            ' text.
            W.Write("ParaMESH_IO.txt", "FILE:TYPE[ParaMESH]" & vbLf & "PARAMESH:ADMIN[old@lab.example]" & vbLf & "DEFINE:ENVIRONMENT[E1;env1.txt]" & vbLf & "DEFINE:ENVIRONMENT[E2;env2.xml]" & vbLf & "MESSAGE:PREFERENCE[00D02;Text-Based]" & vbLf & "END_FILE" & vbLf)
            W.Write("env1.txt", "FILE:TYPE[Environment]" & vbLf & "ENVIRONMENT:NAME[Old Model]" & vbLf & "FILE:NAME[F1;params.ini]" & vbLf & "FILE:READ[F1;False]" & vbLf & "END_FILE" & vbLf)
            W.Write("env2.xml", "<?xml version=""1.0""?><paramesh version=""1.3.1""><environment><file id=""F2"" name=""run.txt"" source=""map2.txt"" /></environment></paramesh>")
            W.Write("map2.txt", "FILE:TYPE[File]" & vbLf & "PARAMETER:NAME[P1;Rate]" & vbLf & "PARAMETER:MAXLENGTH[P1;6]" & vbLf & "PARAMETER:TYPE[P1;BOOLEAN]" & vbLf & "FIELD:PARAMETERID[Rate;P1]" & vbLf)
            Instruction.Start()
            ' Both conversion messages must appear during the start.
            Assert.True(D.Saw("00A49") AndAlso D.Saw("00A50"))
            Dim Xml As String = File.ReadAllText(Path.Combine(W.Folder, "ParaMESH_IO.xml"))
            Assert.Contains("name=""Old Model""", Xml)
            Assert.Contains("admin=""old@lab.example""", Xml)
            Assert.Contains("preference=""Text-Based""", Xml)
            With Definition.Store.EnvironmentList("E1").FileList("F1")
                Assert.Equal("params.ini", .FileName)
                ' FILE:READ[F1;False] carries over to the file's Read flag.
                Assert.False(.Read)
            End With
            With Definition.Store.EnvironmentList("E2")
                ' MAXLENGTH 6 and type BOOLEAN come from the legacy map, which is converted to
                ' map2.xml beside it.
                Assert.Equal(6, .DeveloperList("Rate").MaxLength)
                Assert.Equal(Marvel.[Enum].Type.Boolean, .DeveloperList("Rate").Type)
                Assert.True(File.Exists(Path.Combine(W.Folder, "map2.xml")))
                Assert.Contains("<file id=""F2""", File.ReadAllText(Path.Combine(W.Folder, "env2.xml")))
            End With
        End Using
    End Sub

    <Fact>
    Public Sub SampleFilesAreCopiedIntoTheNewFolderWhichBecomesTheWorkingDirectory()
        Using W As New Workspace, D As New Dialogs("Continue")
            Start(W, "")
            Definition.Store.EnvironmentID = "E1"
            W.Write(Path.Combine("sample", "params.ini"), "RATE = 7.25" & vbLf)
            Definition.Store.Environment.SampleDirectory = Path.Combine(W.Folder, "sample")
            Dim Target As String = Path.Combine(W.Folder, "ParaMESH_Sample")
            ' Copies the sample files into the new folder. That folder then becomes the working
            ' directory and the first entry of History.
            Operation.SampleFiles.Copy(Nothing, Target)
            Assert.Equal("RATE = 7.25" & vbLf, File.ReadAllText(Path.Combine(Target, "params.ini")))
            Assert.Equal(Target, Definition.Store.Directory)
            Assert.Equal(Target, Definition.Store.History(0))
        End Using
    End Sub

    <Fact>
    Public Sub PreferencesClearAnUntickedAnswerAndAreWrittenAtClose()
        Using W As New Workspace, D As New Dialogs("Continue")
            Start(W, "<message id=""00B14"" preference=""True"" /><message id=""00D02"" preference=""Text-Based"" />")
            Definition.Store.EnvironmentID = "E1"
            ' Switched off here so the preference form's Button2 can be seen to turn them on
            ' again, with message 00A59.
            Rate.Verify = False : Rate.ShowWarning = False
            Definition.Store.Optimize = False : Definition.Store.Verify = False : Definition.Store.DynamicHelp = False
            Using Form As New PreferenceForm
                Form.Show()
                With DirectCast(Form.Controls.Find("CustomDataGridView1", True)(0), DataGridView)
                    ' Unticks the saved answer on the row whose id is 00B14.
                    .Rows.Cast(Of DataGridViewRow).First(Function(R) R.Cells("Column4").Value.ToString = "00B14").Cells("Column1").Value = False
                End With
                DirectCast(Form.Controls.Find("EnhancedCheckbox4", True)(0), CheckBox).Checked = False
                GetType(PreferenceForm).GetMethod("Button2_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
                Form.Close()
            End Using
            Assert.True(Rate.Verify AndAlso Rate.ShowWarning AndAlso D.Saw("00A59"))
            ' Close writes the configuration: 00B14's answer is dropped, the other saved answer
            ' stays, and the settings turned off are written as False.
            Instruction.Close()
            Dim Xml As String = File.ReadAllText(Path.Combine(W.Folder, "ParaMESH_IO.xml"))
            Assert.DoesNotContain("00B14", Xml)
            Assert.Contains("preference=""Text-Based""", Xml)
            Assert.Contains("update=""False""", Xml)
            Assert.Contains("details=""False""", Xml) : Assert.Contains("optimize=""False""", Xml) : Assert.Contains("verify=""False""", Xml)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAdministratorAndConfigurationFile()
        Using W As New Workspace, D As New Dialogs("Continue")
            Definition.Store.Name = "ParaMESH 1.3.1" : Definition.Store.Administrator = "someone@lab.example"
            ' D.Texts collects the texts shown, which must include the name, the administrator and
            ' the configuration file name.
            Operation.Show.About(Nothing)
            Assert.True(D.Texts.Contains("ParaMESH 1.3.1") AndAlso D.Texts.Contains("someone@lab.example") AndAlso D.Texts.Contains("ParaMESH_IO.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsTheEnvironmentsHelpFile()
        Using W As New Workspace
            Definition.Store.Environment.HelpFile = W.Write("help.txt", "Rate is the growth rate.")
            ' The help form is shown without blocking, so it is still open for Single to find.
            ' Using closes it again.
            Operation.Show.Help.Form()
            Using Help As HelpForm = Application.OpenForms.OfType(Of HelpForm).Single
                Assert.Equal("Rate is the growth rate.", Help.Controls.Find("RichTextBox1", True)(0).Text.Trim)
            End Using
        End Using
    End Sub

End Class
