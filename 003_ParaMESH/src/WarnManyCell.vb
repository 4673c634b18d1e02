Imports ParaMESH.Definitions

''' <summary>
''' Shows an error inside the WarnMany dialog. Do not create directly.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class WarnManyCell

    ''' <summary>
    ''' Creates a new instance of the WarnManyCell Control, using from an existing Message ID
    ''' </summary>
    ''' <param name="MessageOrID">The message or message ID</param>
    Sub New(ByVal MessageOrID As String)
        Me.InitializeComponent()
        ' Anchored left and right so each cell stretches to the width of the panel it is stacked
        ' in.
        Me.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                      Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        With Store.MessageList
            ' Known IDs are replaced by catalogue text; any other string is shown as given, so
            ' plain messages pass through.
            If .ContainsKey(MessageOrID) Then
                MarginedLabel1.Text = .Item(MessageOrID).Text
            Else
                MarginedLabel1.Text = MessageOrID
            End If
        End With
    End Sub

    ''' <summary>
    ''' Creates a new instance of the WarnManyCell Control, using from an existing Message ID
    ''' </summary>
    ''' <param name="MessageOrID">The message or message ID</param>
    ''' <param name="Details">Details to be shown.</param>
    Sub New(ByVal MessageOrID As String, ByVal Details As String)
        Me.New(MessageOrID)
        With MarginedLabel2
            .Text = Details
            ' The details label is hidden by default, so cells built without details show only the
            ' message.
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Gets the label text containing the details.
    ''' </summary>
    Public ReadOnly Property Details() As String
        Get
            Return MarginedLabel2.Text
        End Get
    End Property

    ''' <summary>
    ''' Get the label text containing the message
    ''' </summary>
    Public ReadOnly Property Message() As String
        Get
            ' When the ID was known, this is the catalogue text, not the ID passed in.
            Return MarginedLabel1.Text
        End Get
    End Property

End Class
