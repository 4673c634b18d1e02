Imports System.IO

Namespace ParaMESH
Public Class ObservationForm

#Region "Directory Controls"

#Region "Event Handlers"
    ''' <summary>
    ''' Path.Combine returns its second argument unchanged when that argument is rooted, so the
    ''' absolute path picked here still resolves in the handlers that combine it with the working
    ''' directory.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With OpenFileDialog1
            .InitialDirectory = Definitions.Store.WorkingDirectory
            .ShowDialog()
            EnhancedTextBox3.Value = .FileName
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' Opens the chosen file with the program the shell associates with it, so the user can
            ' inspect it before parsing.
            System.Diagnostics.Process.Start(Path.Combine(Definitions.Store.WorkingDirectory, EnhancedTextBox3.Value))
        Catch ex As Exception
            ' Any failure to open the file is reported and also disables Parse, which stays off
            ' until the path validates again.
            Warning("OST06")
            Button1.Enabled = False
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ResetSelection()
    End Sub

    Private Sub CustomDataGridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomDataGridView1.SelectionChanged
        With CustomDataGridView1
            If .SelectedCells.Count > 0 Then
                Button4.Enabled = True
            Else
                Button4.Enabled = False
            End If
        End With
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        If File.Exists(Path.Combine(Definitions.Store.WorkingDirectory, EnhancedTextBox3.Value)) Then
            ' This only ever enables Parse. A failed preview disables it until the path validates
            ' again.
            Button1.Enabled = True
        End If
    End Sub
#End Region

#End Region

#Region "Wizard Methods"
    ''' <summary>
    ''' Holds the lines of the most recent parse, trimmed to start at the keyword line when a
    ''' keyword is given.
    ''' </summary>
    Private _FileArray As New List(Of String)
    ''' <summary>
    ''' Offset added to a cell's selection index to build its "Obs" key. Closing resets it to 1.
    ''' </summary>
    Private _Count As Integer = 1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ind As Integer

        Freeze("Please wait while the file is parsed...")
        Try

            _FileArray = New List(Of String)

            Using sr As New StreamReader(Path.Combine(Definitions.Store.WorkingDirectory, EnhancedTextBox3.Value))
                With sr
                    ' Peek returns -1 only at end of stream, so every line, including empty ones,
                    ' is kept.
                    While .Peek() > -1
                        _FileArray.Add(.ReadLine())
                    End While
                    .Close()
                End With
            End Using

            If EnhancedTextBox1.Value.Length > 0 Then
                With _FileArray
                    ' The bound is fixed when the loop starts. With three lines and no match, each
                    ' pass removes item 0 and rewinds ind, so ind stays 0 until the list is empty;
                    ' then ind >= Count triggers the warning.
                    For ind = 0 To .Count - 1
                        If ind >= .Count Then
                            Warning("OST08", "Keyword: " + EnhancedTextBox1.Value)
                            Exit For
                        ElseIf .Item(ind).Contains(EnhancedTextBox1.Value) Then
                            Exit For
                        Else
                            ' The keyword line itself is kept, so it becomes grid row 0.
                            .Remove(.Item(ind))
                            ' Undoes the loop's increment, so the line that moved into this index
                            ' is tested next.
                            ind -= 1
                        End If
                    Next
                End With
            End If

            With CustomDataGridView1
                Dim line As String
                .Rows.Clear()

                Button4.Enabled = False
                For Each line In _FileArray
                    ' Every character of the token counts as a separator. Columns are never removed,
                    ' so the grid keeps the widest line seen by any earlier parse.
                    While Not line.Split(EnhancedTextBox2.Value.ToCharArray()).Length <= .ColumnCount
                        ' New columns are numbered from the current count. A first line with four
                        ' fields adds Column 1 to Column 4.
                        .Columns.Add("Column" + CStr(.ColumnCount + 1), "Column " + CStr(.ColumnCount + 1))
                    End While
                    ' A line with fewer fields than columns fills only the leading cells, and the
                    ' rest stay empty.
                    .Rows.Add(line.Split(EnhancedTextBox2.Value.ToCharArray()))
                    If Not Button4.Enabled Then Button4.Enabled = True
                Next
            End With

            ' Clears any selection left by filling the grid, so closing saves only cells the user
            ' picks.
            ResetSelection()
        Finally
            Unfreeze()
        End Try
    End Sub

    Sub Freeze(ByVal Text As String)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        With MarginedLabel7
            .Text = Text
            .Visible = True
        End With
        ' Scrolls the form so the wait message is in view before the form is disabled.
        Me.ScrollToControl(MarginedLabel7)
        ' Each Freeze must be paired with Unfreeze, or the whole form stays disabled.
        Me.Enabled = False
    End Sub

    Sub ResetSelection()
        Dim cell As DataGridViewCell
        For Each cell In CustomDataGridView1.SelectedCells
            cell.Selected = False
        Next
    End Sub

    Sub Unfreeze()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MarginedLabel7.Visible = False
        Me.Enabled = True
    End Sub

    Private Sub ObservationForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ind As Integer

        Freeze("Please wait while the observations are saved...")

        ' Numbering restarts at 1 on each close, so keys are searched from Obs1 again.
        _Count = 1
        For ind = 0 To CustomDataGridView1.SelectedCells.Count - 1
            With CustomDataGridView1.SelectedCells()
                ' Only text cells are saved, but every selected cell still advances ind.
                If TypeOf (.Item(ind)) Is DataGridViewTextBoxCell Then
                    ' _Count only grows during one closing, so each later number carries every
                    ' collision skipped before it.
                    While OSTRICH.Store.ObservationList.ContainsKey("Obs" + (ind + _Count).ToString)
                        _Count += 1
                    End While

                    With CType(.Item(ind), DataGridViewTextBoxCell)
                        ' Non-numeric cells are skipped but still use up their ind number.
                        If IsNumeric(.Value) Then
                            ' The grid index is zero-based, so it is stored one-based. Cell index
                            ' 2 becomes Col 3.
                            OSTRICH.Store.ObservationList("Obs" + (ind + _Count).ToString).Col = .ColumnIndex + 1
                            OSTRICH.Store.ObservationList("Obs" + (ind + _Count).ToString).File = CStr(EnhancedTextBox3.Text)
                            OSTRICH.Store.ObservationList("Obs" + (ind + _Count).ToString).Keyword = CStr(EnhancedTextBox1.Text)
                            ' Row index counts from the first kept line, so with a keyword, row 0
                            ' is the keyword line.
                            OSTRICH.Store.ObservationList("Obs" + (ind + _Count).ToString).Line = .RowIndex
                            Dim val As Object = .Value
                            OSTRICH.Store.ObservationList("Obs" + (ind + _Count).ToString).Observed = CType(.Value, Double)
                            ' CChar keeps only the first character of the token text, although
                            ' parsing split on every character of it.
                            OSTRICH.Store.ObservationList("Obs" + (ind + _Count).ToString).Tok = CChar(EnhancedTextBox2.Text)
                        End If
                    End With
                End If
            End With
        Next

        Unfreeze()
    End Sub
#End Region

End Class
End Namespace
