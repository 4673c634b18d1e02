' Lets the user choose a text output file under the store directory, parse it into a grid split on
' a one-character token, and pick cells to save as observations. Button1_Click reads the file
' character by character into FileArray, drops lines before an optional keyword, then fills
' CustomDataGridView1 with one row per line. Freeze and Unfreeze bracket slow work by disabling
' the form and showing MarginedLabel7. When the form closes, selected numeric cells are written to
' OSTRICH.Store.ObservationList with their file, keyword, row, column and token.
Namespace Marvel
Public Class ObservationForm

    ''' <summary>
    ''' Offset added to a selected cell's index to form an "Obs" key; reset to 1 on each close and
    ''' advanced past keys that already exist.
    ''' </summary>
    Dim Count As Integer = 1
    ''' <summary>
    ''' Holds the parsed lines of the chosen file; rebuilt on every parse.
    ''' </summary>
    Dim FileArray As New List(Of String)

#Region "Controls"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With OpenFileDialog1
            .InitialDirectory = Definition.Store.Directory
            If .ShowDialog() = DialogResult.OK Then
                ' Stores the path relative to the store directory by removing the directory prefix
                ' plus a separator, so "<store>\out\a.txt" becomes "out\a.txt". A file outside the
                ' store keeps its full path.
                EnhancedTextBox3.Text = System.IO.Path.GetFullPath(.FileName).Replace(Definition.Store.Directory & System.IO.Path.DirectorySeparatorChar, "")
            End If
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' The relative text is joined back onto the store directory before the file is opened
            ' with its default program.
            Process.Start(System.IO.Path.Combine(Definition.Store.Directory, EnhancedTextBox3.Text))
        Catch ex As Exception
            Call Warning("OST06")
            ' A file that cannot be opened also blocks parsing until the path text changes again.
            Button1.Enabled = False
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call ResetSelection()
    End Sub

    Private Sub CustomDataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CustomDataGridView1.SelectionChanged
        With CustomDataGridView1
            If .SelectedCells.Count > 0 Then
                Button4.Enabled = True
            Else
                Button4.Enabled = False
            End If
        End With
    End Sub

    Private Sub EnhancedTextBox3_TextChanged() Handles EnhancedTextBox3.TextChanged
        ' Parsing and opening are allowed only while the relative path names an existing file
        ' under the store directory.
        Button1.Enabled = System.IO.File.Exists(System.IO.Path.Combine(Definition.Store.Directory, EnhancedTextBox3.Text))
        Button3.Enabled = System.IO.File.Exists(System.IO.Path.Combine(Definition.Store.Directory, EnhancedTextBox3.Text))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Freeze("Please wait while the file is parsed...")
        Try

            ' A fresh list so that lines from an earlier parse never mix with this one.
            FileArray = New List(Of String)

            'Read The File
            Using SR = New System.IO.StreamReader(System.IO.Path.Combine(Definition.Store.Directory, EnhancedTextBox3.Text))
                Dim Line As String = ""
                With SR
                    ' Peek returns -1 at end of stream, so this reads every character once.
                    While .Peek() > -1
                        Dim Str As Char = ChrW(.Read)
                        ' A line break ends the current line only if it has content, so blank
                        ' lines are never added.
                        If Line.Length > 0 AndAlso (Str = ControlChars.Cr Or Str = ControlChars.CrLf Or Str = ControlChars.Lf) Then
                            FileArray.Add(Line)
                            Line = ""
                        ElseIf Str = ControlChars.Tab Then 'Tabs cause issues
                            ' Each tab becomes a single space.
                            Line &= " "
                        Else
                            ' The token must be non-empty because Text(0) is read for every character.
                            ' A token is kept only after at least one character and when the previous
                            ' character is not a token, so runs of separators collapse and leading
                            ' separators are dropped.
                            If Str = EnhancedTextBox2.Text(0) AndAlso Line.Length > 0 AndAlso Line(Line.Length - 1) <> EnhancedTextBox2.Text(0) Then
                            ElseIf Not (Not (Str = EnhancedTextBox2.Text) And Not (Str = ControlChars.Cr Or Str = ControlChars.CrLf Or Str = ControlChars.Lf)) Then
                                Continue While
                            End If
                            Line &= Str
                        End If
                    End While
                    ' Keeps the last line when the file does not end with a line break.
                    If Line.Length > 0 Then FileArray.Add(Line)
                    .Close()
                End With
            End Using

            'Get Rid Of Stuff Before And With The Keyword
            Dim c As Integer

            If EnhancedTextBox1.Text.Length > 0 Then

                With FileArray

                    ' Removing an item shifts the rest down and c -= 1 repeats the same index, so
                    ' every removal takes the current first line. If every line is removed, c
                    ' reaches .Count and the keyword warning fires.
                    For c = 0 To (.Count - 1)

                        'Keyword Not Found
                        If c >= .Count Then
                            Call Warning("OST08", "Keyword: " & EnhancedTextBox1.Text)
                            Exit For
                        End If

                        If .Item(c).Contains(EnhancedTextBox1.Text) Then 'Cut After The Keyword
                            ' Keeps the text from the first occurrence of the keyword and removes
                            ' every occurrence from it. With keyword "Result:" the line "Result:
                            ' 5" becomes " 5".
                            .Item(c) = .Item(c).Substring(.Item(c).IndexOf(EnhancedTextBox1.Text)).Replace(EnhancedTextBox1.Text, "")
                            Exit For
                        Else 'Remove Any Header Values
                            .Remove(.Item(c))
                            c -= 1
                        End If

                    Next

                End With

            End If

            'Read CSV Columns
            With CustomDataGridView1
                .Rows.Clear()
                Button4.Enabled = False
                For Each row In FileArray
                    ' Adds columns until the grid is as wide as this row's field count. A row
                    ' "1,2,3" with token "," in a one-column grid adds Column2 and Column3.
                    While row.Split(EnhancedTextBox2.Text.ToCharArray).Length > .ColumnCount
                        .Columns.Add("Column" & (.ColumnCount + 1).ToString, "Column " & (.ColumnCount + 1).ToString)
                    End While
                    .Rows.Add(row.Split(EnhancedTextBox2.Text.ToCharArray()))
                    If Button4.Enabled = False Then Button4.Enabled = True
                Next
            End With

            ' Clears the selection the grid makes after rows are added, so nothing is saved on
            ' close unless the user picks it.
            Call ResetSelection()
        Finally
            ' Runs even if reading or parsing throws, so the form never stays disabled.
            Call Unfreeze()
        End Try

    End Sub

#End Region

    Public Sub Freeze(ByVal Text As String)
        Me.Cursor = Cursors.WaitCursor
        With MarginedLabel7
            .Text = Text
            .Visible = True
        End With
        ' Scrolls the message into view before the form is disabled.
        Call ScrollToControl(MarginedLabel7)
        Me.Enabled = False
    End Sub

    Public Sub ResetSelection()
        For Each cell As DataGridViewCell In CustomDataGridView1.SelectedCells
            cell.Selected = False
        Next
    End Sub

    Public Sub Unfreeze()
        Me.Cursor = Cursors.Default
        MarginedLabel7.Visible = False
        Me.Enabled = True
    End Sub

    Private Sub ObservationForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Freeze("Please wait while the observations are saved...")
        Count = 1
        ' Only text-box cells whose value is numeric are recorded. Every cell's key uses its
        ' position a in the selection plus Count.
        For a As Integer = 0 To CustomDataGridView1.SelectedCells.Count - 1
            If TypeOf CustomDataGridView1.SelectedCells(a) Is DataGridViewTextBoxCell Then
                With CType(CustomDataGridView1.SelectedCells(a), DataGridViewCell)
                    While OSTRICH.Store.ObservationList.ContainsKey("Obs" & (a + Count).ToString)
                        Count += 1
                    End While
                    If IsNumeric(.Value) Then
                        OSTRICH.Store.ObservationList("Obs" & (a + Count).ToString).Col = (.ColumnIndex + 1)
                        OSTRICH.Store.ObservationList("Obs" & (a + Count).ToString).File = EnhancedTextBox3.Text
                        OSTRICH.Store.ObservationList("Obs" & (a + Count).ToString).Keyword = EnhancedTextBox1.Text
                        ' RowIndex is zero-based and counts lines left after keyword trimming,
                        ' while Col is stored one-based.
                        OSTRICH.Store.ObservationList("Obs" & (a + Count).ToString).Line = .RowIndex
                        Dim v = .Value
                        OSTRICH.Store.ObservationList("Obs" & (a + Count).ToString).Observed = Convert.ToDouble(.Value)
                        ' Convert.ToChar needs exactly one character in the token text.
                        OSTRICH.Store.ObservationList("Obs" & (a + Count).ToString).Tok = Convert.ToChar(EnhancedTextBox2.Text)
                    End If
                End With
            End If
        Next
        Call Unfreeze()
    End Sub
End Class
End Namespace
