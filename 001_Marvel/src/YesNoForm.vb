''' <summary>
''' Asks a yes/no question and records the answer in YesNo. The second split-container button sets
''' it to true and the first sets it to false; it stays false if neither fires. The longer
''' constructor chains to the shorter one and adds an optional details label.
''' </summary>
Public Class YesNoForm

    Private _YesNo As Boolean = False
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property YesNo() As Boolean
        Get
            Return Me._YesNo
        End Get
    End Property

    Private Sub Button1_Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button1Click
        Me._YesNo = False
    End Sub

    Private Sub Button2_Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button2Click
        Me._YesNo = True
    End Sub

    Public Sub New(ByVal Message As String, _
                   ByVal AllowPreference As Boolean)

        Me.InitializeComponent()

        With Definition.Store
            Me.Icon = .Icon
            Me.Text = .Name
        End With

        StandardSplitContainer1.AllowPreference = AllowPreference

        ' Each pass shrinks every double space to one, so four spaces become two rather than one.
        Message = Message.Replace("  ", " ")

        ' An empty message leaves the designer's label text in place.
        If (Message.Length > 0) Then
            MarginedLabel1.Text = Message
        End If

    End Sub

    Public Sub New(ByVal Message As String, _
                   ByVal Details As String, _
                   ByVal AllowPreference As Boolean)

        Me.New(Message, AllowPreference)

        Details = Details.Replace("  ", " ")

        If (Details.Length > 0) Then
            With MarginedLabel2
                .Text = Details
                .Visible = True
            End With
        End If

    End Sub

End Class
