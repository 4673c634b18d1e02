Namespace Marvel
Public Class WaitForm

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


    Sub New(ByVal MessageOrID As String)

        ' This call is required by the Windows Form Designer.
        Me.New()

        ' A known message ID shows its stored text; anything else is shown as given.
        If Definition.Store.MessageList.ContainsKey(MessageOrID) Then
            With Me.MarginedLabel1
                .Text = Definition.Store.MessageList(MessageOrID).Message
                .Visible = True
            End With
        Else
            With Me.MarginedLabel1
                .Text = MessageOrID
                .Visible = True
            End With
        End If
        ' Add any initialization after the InitializeComponent() call.
    End Sub


    ''' <summary>
    ''' Chains to the one-argument constructor, so the main message is set before the details.
    ''' </summary>
    Sub New(ByVal MessageOrId As String, ByVal Details As String)

        ' This call is required by the Windows Form Designer.
        Me.New(MessageOrId)

        With Me.MarginedLabel2
            .Text = Details
            .Visible = True
        End With

    End Sub

    Private Sub WaitForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        With System.Windows.Forms.Application.OpenForms
            If .Count > 0 Then
                .Item(0).Select()
            End If
        End With
    End Sub

    Private Sub WaitForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user while any worker is busy asks first; closes from code always go
        ' through.
        If e.CloseReason = CloseReason.UserClosing AndAlso (Me.Ext_Configuration.IsBusy Or Me.Ext_File.IsBusy Or Me.Ext_Verify.IsBusy) Then
            ' Yes lets the close go ahead after a warning; No cancels it and the form stays open.
            If [Call].YesNo("00B13") Then
                [Call].Warning("00A16")
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub WaitForm_Shown() Handles Me.Shown
        'only show in taskbar when everything else is hidden
        If System.Windows.Forms.Application.OpenForms.Count = 1 Then
            Me.ShowInTaskbar = True
        End If
    End Sub


#Region "Background Tasks"

    Private Sub Ext_Configuration_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Ext_Configuration.DoWork
        ' A missing argument throws here, and an unknown one does nothing. Exceptions in DoWork
        ' come back through RunWorkerCompleted's e.Error.
        Select Case e.Argument.ToString
            Case "CLOSE"
                Instruction.Close()
            Case "LOADSESSION"
                Instruction.Session.Read()
            Case "SAVESESSION"
                Instruction.Session.Write()
            Case "START"
                Instruction.GetMessages()
                Instruction.Start()
        End Select

    End Sub

    Private Sub Ext_File_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Ext_File.DoWork
        Select Case e.Argument.ToString
            Case "READ"
                Instruction.Directory.Read()
            Case "WRITE"
                Instruction.Directory.Write()
        End Select
    End Sub

    Private Sub Ext_Verify_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Ext_Verify.DoWork
        Select Case e.Argument.ToString
            Case "ALL"
                ' Every field of the environment's files that has its control on screen is
                ' verified with its stored value, and the bad ones are shown together in one
                ' VerifyForm, whose cells edit those controls. The form is shown on the window's
                ' own thread, since the controls belong to it.
                Dim VerifyList As New Definition.Verify.List
                For Each File As Definition.File In Definition.Store.Environment.FileList.Values
                    For Each ID As String In New List(Of String)(File.Map.Values)
                        With Definition.Store.Environment.DeveloperList(ID)
                            If .FieldType = [Enum].Field.Field AndAlso Definition.Store.Controls(.ControlType).ContainsKey(ID) Then
                                For Each Item As KeyValuePair(Of String, Definition.Verify) In Management.Value.Verify(ID, .Value)
                                    VerifyList(Item.Key) = Item.Value
                                Next
                            End If
                        End With
                    Next
                Next
                If VerifyList.Count > 0 Then
                    Me.Invoke(Sub()
                                  Using Window As New VerifyForm(VerifyList)
                                      Window.ShowDialog(Me)
                                  End Using
                              End Sub)
                End If
        End Select
    End Sub

#End Region



End Class
End Namespace
