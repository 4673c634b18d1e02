''' <summary>
''' Shows a message, and optionally details and a preference checkbox, then records which of two
''' buttons was clicked. Button1 stores True and Button2 stores False in _YesNo before closing, and
''' callers read the result through YesNo. When shown, the form takes its icon and title from
''' Definitions.Store and resizes to fit its stacked content.
''' </summary>
Public Class YesNoForm

    ''' <summary>
    ''' Stays False when the form closes without either button, so that counts the same as Button2.
    ''' </summary>
    Private _YesNo As Boolean = False

    Public ReadOnly Property YesNo() As Boolean
        Get
            Return _YesNo
        End Get
    End Property

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        _YesNo = True
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        _YesNo = False
        Me.Close()
    End Sub

    Private Sub YesNoForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        With Definitions.Store
            Me.Icon = .Icon
            Me.Text = .DisplayName
        End With

        With SplitContainer1
            With .Panel1
                ' Grows the window by the amount the stacked content plus panel padding exceeds
                ' the panel's height, for example content 150 plus padding 10 against panel 120
                ' adds 40; a negative difference shrinks it.
                Me.Height = Me.Height + (VerticalStackPanel1.DisplayHeight + .Padding.Vertical - .Height)
            End With
            ' Runs after the resize so that the bottom panel keeps 42 pixels of the new height.
            .SplitterDistance = Me.Height - 42
        End With
    End Sub

    Sub New(ByVal Message As String, ByVal AllowPreference As Boolean)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EnhancedCheckbox2.Visible = AllowPreference

        MarginedLabel1.Text = Message
    End Sub

    Sub New(ByVal Message As String, ByVal Details As String, ByVal AllowPreference As Boolean)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EnhancedCheckbox2.Visible = AllowPreference

        MarginedLabel1.Text = Message

        ' The details label is made visible only by this constructor.
        With MarginedLabel2
            .Text = Details
            .Visible = True
        End With
    End Sub
End Class
