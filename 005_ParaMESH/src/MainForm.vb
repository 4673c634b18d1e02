Imports Marvel

Public Class MainForm

#Region "Initialize"
    Private HasCode As Boolean

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the given code in the corner label in place of "START"; the crash handler passes
    ''' "CRITICAL".
    ''' </summary>
    Public Sub New(ByVal Code As String)
        Me.New()

        MarginedLabel3.Text = "Code: " & Code
        HasCode = True
    End Sub
#End Region

#Region "Window Events"
    Private Sub MainForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Startup ends with Start false, so this form closes. The app exits only if no other form,
        ' such as the form-based view, is still open.
        If Not Definition.Store.Start AndAlso Not HasCode Then
            Me.Close()
            If Application.OpenForms.Count = 0 Then
                Application.Exit()
            End If
        End If
    End Sub
#End Region

#Region "Split Container Events"
    Private Sub StandardSplitContainer1_Button1Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button1Click
        ' Clearing Save makes the Shutdown handler skip the session prompt and its own
        ' CloseApplication call. The window then closes, the crash handler that showed it returns,
        ' and the application framework exits (UnhandledException's ExitApplication). Exiting here
        ' instead, inside the handler, leaves Mono's message loop running with no window.
        Definition.Store.Save = False
        Operation.CloseApplication(Me, True)
    End Sub
#End Region

End Class
