' Lets the user choose a working directory, either from a history list or by browsing, and pick an
' environment by name. A sample checkbox can replace the directory choice with a sample label.
' Confirming through the split container's button stores the directory and updates the history. A
' missing directory is either created or rejected, and `Close = False` keeps the form open. User
' closes are cancelled, so the form is left only by confirming or by clicking the sample label.
Namespace Marvel
Public Class DirectoryForm
    Public Sub New(ByVal AllowAdvanced As Boolean)
        Me.New(AllowAdvanced, False)
    End Sub

    Public Sub New(ByVal AllowAdvanced As Boolean, ByVal AllowSample As Boolean)
        Me.InitializeComponent()

        ' `And` evaluates both operands, so the directory check runs even when `AllowSample` is
        ' False.
        Me.EnhancedCheckbox1.Visible = System.IO.Directory.Exists(Definition.Store.Environment.SampleDirectory) And AllowSample

        With Me.EnhancedComboBox1
            Call .Items.AddRange(Definition.Store.History.ToArray)
            ' The current directory is preselected only when it is already in the history list.
            If .Items.Contains(Definition.Store.Directory) Then .SelectedIndex = .Items.IndexOf(Definition.Store.Directory)
        End With

        With Me.EnhancedComboBox2
            Call .Items.AddRange(Instruction.Environment.GetNames.ToArray)
            ' Falls back to the first environment name; with no names, the text is left as it was.
            If .Items.Contains(Definition.Store.Environment.Name) Then
                .Text = Definition.Store.Environment.Name
            ElseIf .Items.Count > 0 Then
                .Text = .Items(0).ToString
            End If
        End With
        Me.EnhancedCheckbox2.Visible = AllowAdvanced
    End Sub

    Private Sub DirectoryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing from the title bar is blocked; closes for other reasons pass through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Button1_Click() Handles Button1.Click
        If Me.Ext_BrowseDirectory.ShowDialog() <> DialogResult.OK Then Exit Sub
        With Me.EnhancedComboBox1
            .Text = Me.Ext_BrowseDirectory.SelectedPath
            Call .Focus()
        End With
    End Sub

    Private Sub EnhancedComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EnhancedComboBox1.KeyDown
        ' Enter confirms only while the confirm panel is enabled, which means the text is
        ' non-empty.
        If e.KeyCode = Keys.Enter And Me.StandardSplitContainer1.Panel2.Enabled Then Call Me.StandardSplitContainer1_Button1Click(True)
    End Sub

    Private Sub EnhancedComboBox1_TextChanged() Handles EnhancedComboBox1.TextChanged
        With Me.EnhancedComboBox1
            Me.StandardSplitContainer1.Panel2.Enabled = .Text.Length > 0
            ' The warning also shows for empty text, because no directory has an empty path.
            Me.MarginedLabel4.Visible = Not System.IO.Directory.Exists(.Text)
        End With
    End Sub

    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        ' Applied after validation, when focus leaves the box, not on every keystroke.
        Call Instruction.Environment.Set(Me.EnhancedComboBox2.Text)
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged() Handles EnhancedCheckbox1.CheckedChanged
        Me.MarginedLabel3.Visible = Me.EnhancedCheckbox1.Checked
        With Me.EnhancedCheckbox1
            ' While the sample option is checked, directory entry is disabled and the confirm
            ' panel collapses, leaving the sample label as the only way on.
            TableLayoutPanel1.Enabled = Not .Checked
            If .Checked Then
                Me.VerticalStackPanel1.ScrollControlIntoView(Me.MarginedLabel3)
            Else
                Me.EnhancedComboBox1.Focus()
            End If
            Me.StandardSplitContainer1.Panel2Collapsed = .Checked
        End With
    End Sub

    Private Sub MarginedLabel3_Click() Handles MarginedLabel3.Click
        Me.Hide()
        ' Under Mono, hiding a modal form leaves its owner disabled.
        If Me.Modal AndAlso Not IsNothing(Me.Owner) Then Me.Owner.Enabled = True
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged() Handles EnhancedCheckbox2.CheckedChanged
        Me.TableLayoutPanel2.Visible = Me.EnhancedCheckbox2.Checked
    End Sub

    ''' <summary>
    ''' `Close` is set to False to keep the form open; otherwise it keeps the value passed in.
    ''' </summary>
    Private Sub StandardSplitContainer1_Button1Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button1Click
        With Me.EnhancedComboBox1
            If Not System.IO.Directory.Exists(.Text) Then
                ' A directory that cannot be created gives a warning and keeps the form open.
                If [Call].YesNo("00B09") Then
                    Try
                        Call System.IO.Directory.CreateDirectory(.Text)
                    Catch ex As Exception
                        Call [Call].Warning("00A13", "Directory: " & .Text)
                        Close = False
                        Exit Sub
                    End Try
                Else
                    ' For a declined path that came from the history, the user may pass it to
                    ' `SetHistory` and the list is reloaded from the stored history.
                    If .Items.Contains(.Text) Then
                        If [Call].YesNo("00B10") Then
                            Call Instruction.Directory.SetHistory(.Text)
                            With .Items
                                Call .Clear()
                                Call .AddRange(Definition.Store.History.ToArray)
                            End With
                        End If
                    End If
                    .Text = ""
                    Close = False
                    Exit Sub
                End If
            End If
            ' Only an existing or newly created directory reaches this point.
            Definition.Store.Directory = .Text
            Call Instruction.Directory.SetHistory()
        End With
    End Sub
End Class
End Namespace
