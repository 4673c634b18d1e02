' Lets the user pick an environment and a working directory before continuing. The constructor
' fills the environment combo from GetEnvironmentList and the directory combo from GetHistory,
' preselecting the stored values. Typed text in the directory combo enables the continue panel.
' Its ContinueClick handler checks or creates the folder and stores it in
' Definitions.Store.WorkingDirectory. The form is dismissed with Hide, because user closes are
' cancelled.
Namespace ParaMESH
Public Class DirectoryForm
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With ParaMESH.Definitions.Store
            ' The checkbox is usable only when the current environment's Sample folder exists on
            ' disk.
            Me.EnhancedCheckbox1.Enabled = IO.Directory.Exists(.EnvironmentList(.Environment).Sample)
        End With
        With Me.EnhancedComboBox2
            .Items.AddRange(ParaMESH.Calls.GetEnvironmentList.ToArray)
            If .Items.Contains(ParaMESH.Definitions.Store.EnvironmentList(ParaMESH.Definitions.Store.Environment).DisplayName) Then
                .Value = ParaMESH.Definitions.Store.EnvironmentList(ParaMESH.Definitions.Store.Environment).DisplayName
            Else
                ' If the stored environment is not listed, the first entry is used; an empty list
                ' leaves the value unset.
                If .Items.Count > 0 Then
                    .Value = .Items.Item(0).ToString
                End If
            End If
        End With
        With Me.EnhancedComboBox1
            .Items.AddRange(ParaMESH.Calls.GetHistory.ToArray)
            ' The stored working directory is preselected only if it appears in the history list;
            ' otherwise the combo starts empty.
            If .Items.Contains(Definitions.Store.WorkingDirectory) Then
                .SelectedIndex = .Items.IndexOf(ParaMESH.Definitions.Store.WorkingDirectory)
            End If
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A cancelled browse leaves the combo's current value untouched.
        If Me.Ext_BrowseDirectory.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        With Me.EnhancedComboBox1
            .Value = Me.Ext_BrowseDirectory.SelectedPath
            .Focus()
        End With
    End Sub

    Private Sub DirectoryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling user closes keeps this instance alive for reuse; other close reasons, such as
        ' application shutdown, still go through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub EnhancedComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EnhancedComboBox1.KeyDown
        ' Enter hides the form only while the continue panel is enabled, that is, while the
        ' directory text is non-empty; the ContinueClick checks are not run on this path.
        If e.KeyCode = Keys.Enter And Me.StandardSplitContainer1.Panel2.Enabled Then
            Me.Hide()
        End If
    End Sub

    Private Sub EnhancedComboBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedComboBox1.TextChanged
        With Me.StandardSplitContainer1.Panel2
            If Me.EnhancedComboBox1.Text.Length > 0 Then
                .Enabled = True
            Else
                .Enabled = False
            End If
        End With
    End Sub

    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        ' The environment is applied when focus leaves the combo, not on every selection change.
        ParaMESH.Calls.SetEnvironment(Me.EnhancedComboBox2.Value)
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        Me.MarginedLabel3.Visible = Me.EnhancedCheckbox1.Checked
        With Me.EnhancedCheckbox1
            ' While checked, directory entry is disabled and the continue panel is collapsed, so
            ' clicking MarginedLabel3 is the way out.
            Me.TableLayoutPanel1.Enabled = Not .Checked
            If .Checked Then
                Me.VerticalStackPanel1.ScrollControlIntoView(Me.MarginedLabel3)
            Else
                Me.EnhancedComboBox1.Focus()
            End If
        End With
        Me.StandardSplitContainer1.Panel2Collapsed = Me.EnhancedCheckbox1.Checked
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        Me.TableLayoutPanel2.Visible = Me.EnhancedCheckbox2.Checked
        ' This forces a relayout so the split container adjusts to the panel's new visibility.
        Me.StandardSplitContainer1.PerformLayout()
    End Sub

    Private Sub MarginedLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginedLabel3.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' CloseForm is passed ByRef; setting it False keeps the form open.
    ''' </summary>
    Private Sub StandardSplitContainer1_ContinueClick(ByRef CloseForm As Boolean) Handles StandardSplitContainer1.ContinueClick
        Dim Obj As EnhancedComboBox = Me.EnhancedComboBox1
        If Not IO.Directory.Exists(Obj.Value) Then
            If Not ParaMESH.Calls.YesNo("00B09", False) Then 'Do you wish to create a Directory?
                ' After SetHistory, the items are rebuilt from GetHistory so the combo matches the
                ' stored list.
                If Obj.Items.Contains(Obj.Value) AndAlso ParaMESH.Calls.YesNo("00B10", False) Then 'Do you wish to remove the Directory '[%s]' from the History list
                    ParaMESH.Calls.SetHistory(Obj.Value)
                    With Obj.Items
                        .Clear()
                        .AddRange(ParaMESH.Calls.GetHistory.ToArray)
                    End With
                End If
                ' Clearing the text also disables the continue panel through the TextChanged
                ' handler.
                Obj.Value = ""
                CloseForm = False  'Do not close the form
                Exit Sub
            Else
                Try
                    IO.Directory.CreateDirectory(Obj.Value)
                Catch ex As Exception
                    ParaMESH.Calls.Warning("00A13", "Directory: " & Obj.Value) 'Directory could not be created
                    CloseForm = False  'Do not close the form
                    Exit Sub
                End Try
            End If
        End If
        ' This is reached only when the directory already existed or was just created.
        ParaMESH.Definitions.Store.WorkingDirectory = Obj.Value
    End Sub
End Class
End Namespace
