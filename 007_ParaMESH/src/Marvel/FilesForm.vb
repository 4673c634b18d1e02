Imports System.IO
Namespace Marvel
Public Class FilesForm
    Private _CheckedFiles As New List(Of String)
    Public Property CheckedFiles() As List(Of String)
        Get
            Return _CheckedFiles
        End Get
        Set(ByVal value As List(Of String))
            ' Nothing is ignored, so CheckedFiles never returns Nothing.
            If Not IsNothing(value) Then
                _CheckedFiles = value
            End If
        End Set
    End Property
    Private _Files As New List(Of String)


    Public Sub New()
        Me.New(Nothing, False)
    End Sub
    Public Sub New(ByVal WholeDirectory As Boolean)
        Me.New(Nothing, WholeDirectory)
    End Sub
    Public Sub New(ByVal ExistingFiles As List(Of String))
        Me.New(ExistingFiles, False)
    End Sub
    ''' <summary>
    ''' Entries are bare file names, and matching against ExistingFiles is case-sensitive, so a name
    ''' differing only in case stays listed.
    ''' </summary>
    Public Sub New(ByVal ExistingFiles As List(Of String), ByVal WholeDirectory As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Files = New List(Of String)
        For Each af As Definition.File In Definition.Store.Environment.FileList.Values
            _Files.Add(af.FileName)
        Next
        If WholeDirectory Then
            For Each Filename As String In Directory.GetFiles(Definition.Store.Directory)
                ' Directory files whose names are already listed are not added again.
                If Not _Files.Contains(Path.GetFileName(Filename)) Then
                    _Files.Add(Path.GetFileName(Filename))
                End If
            Next
        End If
        If Not IsNothing(ExistingFiles) Then
            For Each f As String In ExistingFiles
                With _Files
                    If .Contains(f) Then .Remove(f)
                End With
            Next
        End If

    End Sub

#Region "Event Handlers"
    Private Sub ChooseFiles_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Make sure the user can only close the form through me, (_user_ closing is cancelled).
        ' This event is irrelevant now due to being a dialog form.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub ChooseFiles_Shown() Handles Me.Shown
        ' Set the list items from the configured files.
        With CheckedListBox1
            .Items.AddRange(_Files.ToArray())
            ' Setting SelectedIndex to 0 on an empty list would throw.
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            Else
                [Call].Warning("00A38")
                Me.Hide()
                ' Under Mono, hiding a modal form leaves its owner disabled.
                If Me.Modal AndAlso Not IsNothing(Me.Owner) Then Me.Owner.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the new state comes from e.NewValue.
    ''' Removing the name first keeps it in CheckedFiles at most once.
    ''' </summary>
    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        With CheckedListBox1.Items
            If CheckedFiles.Contains(.Item(e.Index).ToString()) Then
                CheckedFiles.Remove(.Item(e.Index).ToString())
            End If
            ' If the item is being checked then add it to CheckedFiles list.
            If e.NewValue = CheckState.Checked Then
                CheckedFiles.Add(.Item(e.Index).ToString())
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each SetItemChecked raises ItemCheck, which keeps CheckedFiles in step.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged() Handles EnhancedCheckbox1.CheckedChanged
        With Me.CheckedListBox1
            If EnhancedCheckbox1.Checked Then
                For i As Integer = 0 To .Items.Count - 1
                    .SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To .Items.Count - 1
                    .SetItemChecked(i, False)
                Next
            End If
        End With
    End Sub

#End Region

End Class
End Namespace
