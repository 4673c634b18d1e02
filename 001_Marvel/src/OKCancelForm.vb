''' <summary>
''' Shows a message and optional details with two buttons, and records which one was pressed: the
''' second button sets OK to True and the first sets it to False. Callers read OK afterwards.
''' </summary>
Public Class OKCancelForm

    Private _OK As Boolean = False

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OK() As Boolean
        Get
            Return Me._OK
        End Get
    End Property

    Private Sub Button1_Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button1Click
        Me._OK = False
    End Sub

    Private Sub Button2_Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button2Click
        Me._OK = True
    End Sub


    Public Sub New(ByVal Message As String)
        InitializeComponent()
        With Definition.Store
            Me.Icon = .Icon
            Me.Text = .Name
        End With
        ' This is a single pass, so three spaces become two. Message must not be Nothing, and an
        ' empty message leaves the designer's label text in place.
        Message = Message.Replace("  ", " ")
        If Message.Length > 0 Then Me.MarginedLabel1.Text = Message
    End Sub

    Public Sub New(ByVal Message As String, ByVal Details As String)
        Me.New(Message)
        ' The details label stays hidden unless Details is non-empty after the same space
        ' collapse.
        Details = Details.Replace("  ", " ")
        If Details.Length > 0 Then
            With Me.MarginedLabel2
                .Text = Details
                .Visible = True
            End With
        End If
    End Sub

End Class
