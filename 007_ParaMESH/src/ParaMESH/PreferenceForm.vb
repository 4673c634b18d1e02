' Lets the user edit stored preferences, reading and writing the shared Store object directly.
' When the form is shown, it loads Store values into the controls, lists every message that has a
' saved preference in a grid, and fills the combo box with optimize extensions. Each checkbox
' handler writes its value straight back to Store and shows or enables its dependent panels. On
' closing, the messages whose rows were unchecked have their preference cleared.
Namespace ParaMESH
Public Class PreferenceForm
#Region "Interface"
    ''' <summary>
    ''' Checkbox 6 shows or hides the advanced options as one group, then forces a relayout and
    ''' scrolls so that the checkbox stays in view.
    ''' </summary>
    Private Sub EnhancedCheckbox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox6.CheckedChanged
        With EnhancedCheckbox6
            EnhancedCheckbox1.Visible = .Checked
            EnhancedCheckbox2.Visible = .Checked
            EnhancedCheckbox3.Visible = .Checked
            MarginedLabel2.Visible = .Checked
            TableLayoutPanel1.Visible = .Checked
            TableLayoutPanel3.Visible = .Checked
            TableLayoutPanel4.Visible = .Checked
        End With

        StandardSplitContainer1.PerformLayout()
        VerticalStackPanel1.ScrollControlIntoView(EnhancedCheckbox6)
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        With EnhancedCheckbox2
            Store.Optimize = .Checked
            ' The panel also depends on this checkbox being enabled, which Shown turns off when no
            ' optimize extensions exist, so checking it then leaves the panel disabled.
            TableLayoutPanel1.Enabled = .Checked AndAlso .Enabled
        End With
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        With EnhancedCheckbox1
            Store.ParaCheck = .Checked
            TableLayoutPanel3.Enabled = .Checked
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The loop bound is computed once, so the explicit Count check stops early if the history
        ' grows shorter. Stepping i back makes the same index be examined again after SetHistory.
        ' Entries equal to the working directory are kept, and the scan ends at the first empty
        ' entry.
        For i = 0 To GetHistory.Count - 1
            If i >= GetHistory.Count OrElse GetHistory(i).Length <= 0 Then Exit For
            If GetHistory(i) <> Store.WorkingDirectory Then
                SetHistory(GetHistory(i))
                i = i - 1
            End If
        Next

        Button1.Enabled = False
        Warning("00A58")
    End Sub

    Private Sub EnhancedCheckbox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox4.CheckedChanged
        Store.Update = EnhancedCheckbox4.Checked
    End Sub

    Private Sub EnhancedCheckbox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox5.CheckedChanged
        With CustomDataGridView1
            For i = 0 To .RowCount - 1
                ' Column1 holds each row's keep flag, so this sets or clears every row at once.
                .Item("Column1", i).Value = EnhancedCheckbox5.Checked
            Next i
        End With
    End Sub

    Private Sub EnhancedCheckbox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox3.CheckedChanged
        Store.DynamicHelp = EnhancedCheckbox3.Checked()
    End Sub

    Private Sub EnhancedComboBox1_ParaCheck1(ByRef VerifyList As ParaMESH.Verify.List) Handles EnhancedComboBox1.ParaCheck

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub PreferencesForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With CustomDataGridView1
            For i As Integer = 0 To .RowCount - 1
                ' A row whose keep flag is cleared and whose key is still present has its
                ' preference emptied. Shown lists only non-empty preferences, so that message will
                ' not appear in the grid again.
                If Not Convert.ToBoolean(.Item("Column1", i).Value) AndAlso Store.MessageList.ContainsKey(.Item("Column4", i).Value.ToString) Then
                    Store.MessageList(.Item("Column4", i).Value.ToString).Preference = ""
                End If
            Next i
        End With
    End Sub

    Private Sub PreferencesForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If GetHistory.Count > 0 Then Button1.Enabled = True

        With Store
            If .Environment.Length > 0 Then Button2.Enabled = True

            For Each key As String In .MessageList.Keys
                With .MessageList(key)
                    ' Rows start checked, so a preference survives closing unless the user
                    ' unchecks it.
                    If .Preference.Length > 0 Then CustomDataGridView1.Rows.Add(True, .Message, .Preference, key)
                End With
            Next

            ' With nothing listed, the grid and its select-all checkbox are disabled and panel 5
            ' is shown in their place.
            If CustomDataGridView1.RowCount = 0 Then
                CustomDataGridView1.Enabled = False
                EnhancedCheckbox5.Enabled = False
                TableLayoutPanel5.Visible = True
            End If

            If .ExtensionList(ExtensionType.OptimizeExtension).Count > 0 Then
                For Each Extension As String In .ExtensionList(ExtensionType.OptimizeExtension)
                    EnhancedComboBox1.Items.Add(Extension)
                Next

                ' The saved selection is restored if it is still offered. Otherwise the first
                ' extension is selected.
                If EnhancedComboBox1.Items.Contains(.SelectedOptimize) Then
                    EnhancedComboBox1.Value = .SelectedOptimize
                Else
                    EnhancedComboBox1.SelectedIndex = 0
                End If
            Else
                EnhancedCheckbox2.Enabled = False
                MarginedLabel9.Visible = True
                TableLayoutPanel1.Enabled = False
            End If

            ' These run after the extension check, so any CheckedChanged handler that fires writes
            ' the value back to Store and sees the final Enabled state of checkbox 2.
            EnhancedCheckbox1.Checked = .ParaCheck
            EnhancedCheckbox2.Checked = .Optimize
            EnhancedCheckbox3.Checked = .DynamicHelp
            EnhancedCheckbox4.Checked = .Update()
        End With

        StandardSplitContainer1.PerformLayout()
    End Sub


#End Region
#Region "Datagrid"
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' A row index of -1 is the header row. A click on any cell of a data row flips that row's
        ' keep flag.
        If e.RowIndex > -1 Then
            With CustomDataGridView1.Item("Column1", e.RowIndex)
                .Value = Not Convert.ToBoolean(.Value)
            End With
        End If
    End Sub
#End Region
End Class
End Namespace
