Imports System.IO

Namespace ParaMESH
Public Class FilesForm

    ''' <summary>
    ''' This contains a list of checked files.
    ''' </summary>
    Private _CheckedFiles As New List(Of String)
    ''' <summary>
    ''' Never Nothing, because the setter ignores Nothing. Entries are bare file names as shown in
    ''' the list, not full paths.
    ''' </summary>
    Public Property CheckedFiles() As List(Of String)
        Get
            Return _CheckedFiles
        End Get
        Set(ByVal value As List(Of String))
            If Not IsNothing(value) Then _CheckedFiles = value
        End Set
    End Property
    ''' <summary>
    ''' Holds bare names from the environment's file list, or full paths when the fallback below
    ''' fills it.
    ''' </summary>
    Private _Files As New List(Of String)

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim CurrentFile As Definitions.File

        For Each CurrentFile In Definitions.Store.EnvironmentList(Definitions.Store.Environment).FileList.Values

            ' Add to the list.
            _Files.Add(CurrentFile.FileName)

        Next CurrentFile

        ' This will ensure that every file shown here actually exists, otherwise they will have to be located by the options dialog (or probably removed).
        For i As Integer = 0 To _Files.Count - 1

            ' Make sure the index still exists.
            If i > _Files.Count - 1 Then Exit For

            ' Remove file if it doesn't exist
            If Array.IndexOf(Directory.GetFiles(Definitions.Store.WorkingDirectory), Definitions.Store.WorkingDirectory & "\" & _Files(i)) = -1 Then

                ' The loop's upper bound is fixed when the loop starts, so the guard above stops
                ' it running past the shrunken list.
                _Files.RemoveAt(i)

                ' Keep this array index fixed through the next loop.
                i -= 1

            End If
        Next

        ' If none of the environment's files exist, list every file in the working folder instead,
        ' as full paths.
        If _Files.Count = 0 Then _Files = New List(Of String)(Directory.GetFiles(Definitions.Store.WorkingDirectory))

    End Sub

    Public Sub New(ByVal ExistingFiles As List(Of String))

        ' Builds and filters _Files first, so only the existing-file filter is left here.
        Me.New()

        ' This doesn't add existing files to the list
        If Not IsNothing(ExistingFiles) Then

            For i As Integer = 0 To _Files.Count - 1

                If i > _Files.Count - 1 Then Exit For

                If ExistingFiles.Contains(Path.GetFileName(_Files(i))) Then

                    _Files.RemoveAt(i)

                    i -= 1

                End If

            Next

        End If

    End Sub

    Public Sub New(ByVal ExistingFiles As Dictionary(Of String, Definitions.File))

        Me.New()

        ' This doesn't add existing files to the list
        If Not IsNothing(ExistingFiles) Then

            For i As Integer = 0 To _Files.Count - 1

                If i > _Files.Count - 1 Then Exit For

                ' GetFileName lets both bare names and full paths match the dictionary keys.
                If ExistingFiles.ContainsKey(Path.GetFileName(_Files(i))) Then

                    _Files.RemoveAt(i)

                    i -= 1

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so NewValue is read instead of CheckedItems.
    ''' Removing first keeps each name at most once.
    ''' </summary>
    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck

        With Definitions.Store

            ' If we already know about the item, get rid of it.
            If CheckedFiles.Contains(CheckedListBox1.Items(e.Index).ToString) Then CheckedFiles.Remove(CheckedListBox1.Items(e.Index).ToString)

            ' Add it back if it needs adding.
            If e.NewValue = CheckState.Checked Then CheckedFiles.Add(CheckedListBox1.Items(e.Index).ToString)

        End With

    End Sub

    Private Sub ChooseFiles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Close called from code also reports UserClosing, so it is cancelled too.
        If e.CloseReason = CloseReason.UserClosing Then

            ' No one can close this dialog from here.
            e.Cancel = True

        End If

    End Sub

    Private Sub ChooseFiles_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        With CheckedListBox1

            ' Add a listing for each file
            Dim FileName As String
            For Each FileName In _Files

                .Items.Add(Path.GetFileName(FileName))

            Next

            If .Items.Count > 0 Then

                ' Select the first item.
                .SelectedIndex = 0

            Else

                ' If there's nothing to select, then just show a message and go.
                Calls.Warning("00A38")
                ' Hide is used because Close would be cancelled by the closing handler.
                Me.Hide()

            End If

        End With

    End Sub

    ''' <summary>
    ''' SetItemChecked raises ItemCheck, which keeps CheckedFiles in step.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        ' Check or uncheck all files based on the state of the check all button.

        With CheckedListBox1

            If EnhancedCheckbox1.Checked Then

                For i As Integer = 0 To .Items.Count - 1

                    ' Now check 'em.
                    .SetItemChecked(i, True)

                Next

            Else

                For i As Integer = 0 To .Items.Count - 1

                    ' Now uncheck 'em.
                    .SetItemChecked(i, False)

                Next

            End If

        End With

    End Sub

End Class
End Namespace
