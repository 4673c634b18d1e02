Imports ParaMESH.Definitions

''' <summary>
''' Displays general warning dialogs.  
''' Do not create directly.
''' </summary>
Public Class WarnOneForm

    ''' <summary>
    ''' Gives the warning dialog a title and an icon
    ''' </summary>
    Private Sub WarningForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Set on Shown, so the settings replace the designer's icon and title.
        With Store
            Me.Icon = .Icon
            Me.Text = .DisplayName
        End With
    End Sub

    ''' <summary>
    ''' Creates a new instance of a WarnOneForm
    ''' </summary>
    ''' <param name="Message">The message to be shown.</param>
    Public Sub New(ByVal Message As String)
        MyBase.New()
        Me.InitializeComponent()
        ' Shown as given; unlike WarnManyCell, no catalogue lookup is done here.
        MarginedLabel1.Text = Message
    End Sub

    ''' <summary>
    ''' Creates a new instance of a WarnOneForm with details
    ''' </summary>
    ''' <param name="Message">The message to be shown.</param>
    ''' <param name="Details">Detailed information about the error.</param>
    Public Sub New(ByVal Message As String, ByVal Details As String)
        Me.New(Message)
        With MarginedLabel2
            .Text = Details
            ' The details label stays hidden unless this overload runs.
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Creates a new instance of a WarnOneForm with error code.
    ''' </summary>
    ''' <param name="Message">The message to be shown.</param>
    ''' <param name="Details">Detailed information about the error.</param>
    ''' <param name="Code">Error code to be shown.</param>
    Public Sub New(ByVal Message As String, ByVal Details As String, ByVal Code As String)
        ' Chaining fills the message and details first; this overload only adds the code label.
        Me.New(Message, Details)
        With MarginedLabel3
            .Text = "Code: " & Code
            .Visible = True
        End With
    End Sub

End Class
