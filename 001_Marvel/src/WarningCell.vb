' Builds a warning row from either a message ID or literal text: a key found in the shared message
' list shows that entry's message, and any other non-empty string is shown as it is. The chained
' constructors add a details label, shown only when details are non-empty, and a code label, shown
' only for known IDs.
Partial Public Class WarningCell
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' The row stretches with its container's width and stays pinned to the top.
        Anchor = (AnchorStyles.Left Or AnchorStyles.Right) Or AnchorStyles.Top
    End Sub
    Sub New(ByVal MessageOrID As String)
        InitializeComponent()

        With Definition.Store.MessageList
            If .ContainsKey(MessageOrID) AndAlso .Item(MessageOrID).Message.Length > 0 Then
                ' Replace makes one pass, so four spaces become two rather than one.
                MarginedLabel2.Text = .Item(MessageOrID).Message.Replace("  ", " ")
            ElseIf Not .ContainsKey(MessageOrID) And MessageOrID.Length > 0 Then
                MarginedLabel2.Text = MessageOrID.Replace("  ", " ")
            End If
        End With
    End Sub
    Sub New(ByVal MessageOrID As String, ByVal Details As String)
        Me.New(MessageOrID)
        Details = Details.Replace("  ", " ")
        If Details.Length > 0 Then
            With MarginedLabel3
                .Text = Details
                .Visible = True
            End With
        End If
    End Sub
    Sub New(ByVal MessageOrID As String, ByVal Details As String, ByVal Code As Boolean)
        Me.New(MessageOrID, Details)
        ' Only IDs found in the list get the code label, so literal text never shows one.
        If Definition.Store.MessageList.ContainsKey(MessageOrID) Then
            With MarginedLabel1
                .Text = "Code: " & MessageOrID
                .Visible = True
            End With
        End If
    End Sub
End Class
