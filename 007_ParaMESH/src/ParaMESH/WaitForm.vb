' A wait dialog that shows a message, looked up by ID in Definitions.Store.MessageList or else
' used as literal text, with optional details below it. Three BackgroundWorker handlers run
' Instructions operations chosen by their string argument. A close by the user while any worker is
' busy needs a Yes answer, and after closing, the first open form is selected.
#Region "Imports"

Imports System.ComponentModel

Imports ParaMESH

#End Region

Namespace ParaMESH
Public Class WaitForm

#Region "Constructors & Destructors"

    Public Sub New()

        ''This call is required by the designer.
        Me.InitializeComponent()
        ''Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal MessageOrID As String)

        ''This call is required by the designer.
        Me.InitializeComponent()
        ''Add any initialization after the InitializeComponent() call.

        With Definitions.Store.MessageList
            ' When the key exists, the stored message is shown; otherwise the argument itself
            ' becomes the text, so both IDs and plain strings work.
            If .ContainsKey(MessageOrID) Then
                With MarginedLabel1
                    .Text = Definitions.Store.MessageList(MessageOrID).Message
                    .Visible = True
                End With
            Else
                With MarginedLabel1
                    .Text = MessageOrID
                    .Visible = True
                End With
            End If
        End With

    End Sub

    ''' <summary>
    ''' Chaining to the one-argument constructor sets the main label first; the details then go in
    ''' the second label.
    ''' </summary>
    Public Sub New(ByVal MessageOrId As String, ByVal Details As String)

        ''This call is required by the designer.
        Me.New(MessageOrId)

        ''Add any initialization after the InitializeComponent() call.
        With MarginedLabel2
            .Text = Details
            .Visible = True
        End With

    End Sub

    Private Sub Ext_Configuration_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Ext_Configuration.DoWork
        ' The argument picks the operation and unmatched arguments do nothing; START fetches
        ' messages before starting.
        Select Case e.Argument.ToString
            Case "CLOSE"
                Instructions.Close()
            Case "LOADSESSION"
                Instructions.Session.Read()
            Case "SAVESESSION"
                Instructions.Session.Write()
            Case "START"
                Instructions.GetMessages()
                Instructions.Start()
        End Select
    End Sub

    Private Sub Ext_File_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Ext_File.DoWork
        Dim Count_File As Integer = 0
        Select Case e.Argument.ToString
            Case "READ"
                Instructions.WorkingDirectory.Read()
            Case "WRITE"
                Instructions.WorkingDirectory.Write()
        End Select
    End Sub

    Private Sub Ext_Verify_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Ext_Verify.DoWork
        Select Case e.Argument.ToString
            Case "ALL"
        End Select
    End Sub

    Private Sub WaitForm_FormClosed(ByVal sender As System.Object,
                                    ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Focus returns to the first form still open; with none open, nothing is selected.
        With Application.OpenForms
            If .Count > 0 Then
                .Item(0).Select()
            End If
        End With

    End Sub

    Private Sub WaitForm_FormClosing(ByVal sender As System.Object,
                                     ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only user-initiated closes are checked. A Yes shows warning 00A16 and lets the close go
        ' on; any other answer cancels it.
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            If Ext_Configuration.IsBusy Or Ext_File.IsBusy Or Ext_Verify.IsBusy Then
                If Calls.YesNo("00B13", False) Then
                    Calls.Warning("00A16")
                Else
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    Private Sub WaitForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Adding (X - Height) sets Height to X, the panel's display height plus vertical padding;
        ' for example, a 120 panel with 10 + 10 padding gives 140.
        Me.Height += VerticalStackPanel1.DisplayHeight + Me.Padding.Vertical - Me.Height
    End Sub

#End Region

End Class
End Namespace
