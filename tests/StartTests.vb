Imports System.IO
Imports System.Reflection

''' <summary>
''' The program's start and close (005 with 007's operations): the configuration file, the choice
''' of environment and view, and the close and shutdown questions.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The {0} slot takes the system element's children, which are the environment entries and
    ''' message preferences; the verify setting always follows them.
    ''' </summary>
    Private Const Environments As String = "<?xml version=""1.0""?><paramesh version=""1.3.1""><system>{0}<setting verify=""True"" /></system></paramesh>"
    ''' <summary>
    ''' {0} is the environment id and {1} its display name; every environment built from this
    ''' template reads env.xml and supports the developer view.
    ''' </summary>
    Private Const Model As String = "<environment id=""{0}"" name=""{1}"" source=""env.xml"" supportsDeveloper=""True"" />"

    ''' <summary>
    ''' The application object of ParaMESH_IO.exe, whose startup and shutdown handlers the tests
    ''' call as the application framework does.
    ''' </summary>
    Private Shared Function Application() As Object
        ' MyApplication is not public, so it is looked up by name in the assembly that holds
        ' MainForm, and Activator is called with nonPublic True.
        Return Activator.CreateInstance(GetType(ParaMESH.MainForm).Assembly.GetType("ParaMESH.My.MyApplication"), True)
    End Function

    Private Shared Sub Raise(ByVal App As Object, ByVal Handler As String, ByVal e As EventArgs)
        ' The handlers are private instance methods, so they are found by reflection and invoked
        ' with the framework's sender and argument pair; a misspelt name makes GetMethod return
        ' Nothing and the Invoke fail.
        App.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, {App, e})
    End Sub

    <Fact>
    Public Sub WithoutAConfigurationTheStartWarnsAndStops()
        Using W As New Workspace, D As New Dialogs("Continue")
            ' No ParaMESH_IO.xml has been written, so the start must leave Store.Start False and
            ' show the 00A06 message.
            Operation.Start(Nothing)
            Assert.False(Definition.Store.Start)
            Assert.True(D.Saw("00A06"))
        End Using
    End Sub

    <Fact>
    Public Sub AConfigurationWithoutEnvironmentsWarns00A02()
        Using W As New Workspace, D As New Dialogs("Continue")
            ' An empty {0} leaves the system element holding only the verify setting, with no
            ' environment to choose.
            W.Write("ParaMESH_IO.xml", String.Format(Environments, ""))
            Operation.Start(Nothing)
            Instruction.SelectEnvironment()
            Assert.True(D.Saw("00A02"))
            Assert.False(Definition.Store.Start)
        End Using
    End Sub

    <Fact>
    Public Sub TheSavedChoiceOfEnvironmentSelectsIt()
        Using W As New Workspace, D As New Dialogs("Continue")
            ' The 00D01 preference holds the name "Second Model", so selection must pick E2 by
            ' that name rather than E1, which is listed first.
            W.Write("ParaMESH_IO.xml", String.Format(Environments, "<message id=""00D01"" preference=""Second Model"" />" &
                String.Format(Model, "E1", "First Model") & String.Format(Model, "E2", "Second Model")))
            Operation.Start(Nothing)
            Instruction.SelectEnvironment()
            Assert.Equal("E2", Definition.Store.EnvironmentID)
        End Using
    End Sub

    <Fact>
    Public Sub TextBasedViewBecomesTheMainWindowAndShutdownSavesSessionAndConfiguration()
        Using W As New Workspace, D As New Dialogs("Continue")
            W.Write("ParaMESH_IO.xml", String.Format(Environments, "<message id=""00B14"" preference=""True"" />" & String.Format(Model, "E1", "Model")))
            Dim App As Object = Application()
            ' The startup handler gets an empty argument list, so no command-line option takes
            ' part.
            Raise(App, "MyApplication_Startup", New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({})))
            ' MainForm is read with public and non-public flags together because the property may
            ' be declared with either access.
            Dim Main As Object = App.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(App)
            Assert.IsType(Of DeveloperForm)(Main)

            ' The working directory is set before shutdown so the session file ParaMESH.xml has a
            ' place to be written.
            Definition.Store.Directory = Directory.CreateDirectory(Path.Combine(W.Folder, "work")).FullName
            Raise(App, "MyApplication_Shutdown", EventArgs.Empty)
            Assert.True(File.Exists(Path.Combine(W.Folder, "work", "ParaMESH.xml")))
            ' E1 is the only environment listed, so the rewritten configuration must name it as
            ' the chosen one.
            Assert.Contains("environmentId=""E1""", File.ReadAllText(Path.Combine(W.Folder, "ParaMESH_IO.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheTextBasedViewAsksFirst()
        ' The first answer, "No", goes to the close question 00B08, which is why the form is still
        ' visible afterwards.
        Using W As New Workspace, D As New Dialogs("No", "Continue")
            Definition.Store.Directory = W.Folder
            Using Form As New DeveloperForm
                Form.Show()
                ' Pump lets the shown form finish loading before Close is asked for.
                Dialogs.Pump()
                Form.Close()
                Dialogs.Pump()
                Assert.True(Form.Visible)
                Assert.True(D.Saw("00B08"))
            End Using
        End Using
    End Sub

End Class
