' A preferences dialog that reads its settings from Definition.Store and writes changes back to
' it. The constructor snapshots four flags, builds the controls, then restores the checkboxes from
' that snapshot. It also fills a grid with messages that carry a stored preference and a combo box
' with optimizer keys. Most checkbox handlers write their flag to the store as soon as it changes,
' and some also show or hide a dependent panel. Rows unticked in the grid clear their message's
' preference only when the form closes.
Namespace Marvel
Public Class PreferenceForm
    Public Sub New()
        ' Read before InitializeComponent, which ticks the boxes and so writes True into the store.
        Dim Stored() As Boolean = {Definition.Store.Update, Definition.Store.DynamicHelp, Definition.Store.Optimize, Definition.Store.Verify}

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim key As String
        With Definition.Store
            ' Clearing history is offered only when there is some to clear.
            Me.Button1.Enabled = .History.Count > 0
            ' Setting Checked raises CheckedChanged when the state changes, so the handler writes
            ' the restored value back to the store.
            CType(Me.EnhancedCheckbox4, CheckBox).Checked = Stored(0)
            With .MessageList
                For Each key In .Keys
                    With .Item(key)
                        ' Only messages with a non-empty preference are listed. Each row starts
                        ' ticked, and its last value is the dictionary key that FormClosing reads
                        ' back from Column4.
                        If .Preference.Length > 0 Then
                            Me.CustomDataGridView1.Rows.Add(True, .Message, .Preference, key)
                        End If
                    End With
                Next key
            End With
            With Me.CustomDataGridView1
                ' With no rows, the select-all box is disabled and the empty grid is replaced by a
                ' label.
                EnhancedCheckbox5.Enabled = .RowCount > 0
                .Visible = .RowCount > 0
                Me.MarginedLabel10.Visible = .RowCount = 0
            End With
            CType(Me.EnhancedCheckbox3, CheckBox).Checked = Stored(1)
            ' Restoring Optimize runs its handler, which sets the visibility of
            ' VerticalStackPanel3. Its Enabled state then depends on whether any optimizer exists.
            CType(Me.EnhancedCheckbox2, CheckBox).Checked = Stored(2)
            With .OptimizerList
                Me.EnhancedCheckbox2.Enabled = .Count > 0
                Me.MarginedLabel9.Visible = .Count = 0
                Me.VerticalStackPanel3.Enabled = .Count > 0
            End With
        End With
        With Me.EnhancedComboBox1
            With .Items
                .Clear()
                Dim value As String
                For Each value In Definition.Store.OptimizerList.Keys
                    .Add(value)
                Next
            End With
            ' If the stored ID is "B" and the keys are "A" and "B", the text becomes "B". With an
            ' unknown ID, the first key is selected. With no keys, nothing is selected.
            If .Items.Contains(Definition.Store.OptimizerID) Then
                .Text = Definition.Store.OptimizerID()
            ElseIf .Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With
        With Definition.Store
            CType(Me.EnhancedCheckbox1, CheckBox).Checked = Stored(3)
            ' Button2 is never disabled here. Without an environment ID, it keeps its designer
            ' state.
            If .EnvironmentID.Length > 0 Then Me.Button2.Enabled = True
        End With
    End Sub
    Private Sub PreferencesForm_FormClosing() Handles Me.FormClosing
        With Me.CustomDataGridView1
            Dim value As Integer
            For value = 0 To .RowCount - 1
                ' Ticked rows keep their preference. The ContainsKey check skips keys no longer in
                ' the list.
                If Not Convert.ToBoolean(.Item("Column1", value).Value) Then
                    If Definition.Store.MessageList.ContainsKey(.Item("Column4", value).Value.ToString()) Then
                        Definition.Store.MessageList.Item(.Item("Column4", value).Value.ToString()).Preference = ""
                    End If
                End If
            Next
        End With
    End Sub

    Private Sub Button1_Click() Handles Button1.Click
        Definition.Store.History = New List(Of String)
        ' The store gets a new empty list before SetHistory is called. The button is then disabled
        ' because nothing is left to clear.
        Instruction.Directory.SetHistory()
        Me.Button1.Enabled = False
        [Call].Warning("00A58")
    End Sub

    Private Sub EnhancedCheckbox4_CheckedChanged() Handles EnhancedCheckbox4.CheckedChanged
        Definition.Store.Update = Me.EnhancedCheckbox4.Checked
    End Sub

    Private Sub EnhancedCheckbox5_CheckedChanged() Handles EnhancedCheckbox5.CheckedChanged
        Dim value As Integer
        With Me.CustomDataGridView1
            For value = 0 To .RowCount - 1
                ' Unticking every row here means all listed preferences are cleared on close.
                .Item("Column1", value).Value() = EnhancedCheckbox5.Checked
            Next
        End With
    End Sub

    Private Sub CustomDataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CustomDataGridView1.CellClick
        ' A row index of -1 is the header row. A click on any cell of a data row toggles that
        ' row's tick.
        If e.RowIndex > -1 Then
            With Me.CustomDataGridView1.Item("Column1", e.RowIndex)
                .Value = Not Convert.ToBoolean(.Value)
            End With
        End If
    End Sub


    Private Sub EnhancedCheckbox3_CheckedChanged() Handles EnhancedCheckbox3.CheckedChanged
        Definition.Store.DynamicHelp = Me.EnhancedCheckbox3.Checked
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged() Handles EnhancedCheckbox2.CheckedChanged
        With Me.EnhancedCheckbox2
            Me.VerticalStackPanel3.Visible = .Checked
            Definition.Store.Optimize = .Checked
        End With
    End Sub
    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated
        With Me.EnhancedComboBox1
            Dim optimizer As Definition.Optimizer
            For Each optimizer In Definition.Store.OptimizerList.Values
                ' The text can match an optimizer's name or its ID. The first match wins, and no
                ' match leaves OptimizerID unchanged.
                If optimizer.Name = .Text OrElse optimizer.ID = .Text() Then
                    Definition.Store.OptimizerID() = optimizer.ID
                    Exit For
                End If
            Next
        End With
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged() Handles EnhancedCheckbox1.CheckedChanged
        With EnhancedCheckbox1
            Me.TableLayoutPanel3.Visible = .Checked
            Definition.Store.Verify = .Checked
        End With
    End Sub

    ''' <summary>
    ''' Errors ignored and warnings hidden field by field are shown again: every field of the
    ''' environment is verified and shows its warnings. Values stay as they are.
    ''' </summary>
    Private Sub Button2_Click() Handles Button2.Click
        For Each Field As Definition.Developer In Definition.Store.Environment.DeveloperList.Values
            ' Only entries whose FieldType is Field are reset; all other entries are left alone.
            If Field.FieldType = [Enum].Field.Field Then
                Field.Verify = True
                Field.ShowWarning = True
            End If
        Next
        [Call].Warning("00A59")
    End Sub

    Private Sub EnhancedCheckbox6_CheckedChanged() Handles EnhancedCheckbox6.CheckedChanged
        ' This only changes panel visibility and writes nothing to the store.
        Me.VerticalStackPanel2.Visible = EnhancedCheckbox6.Checked
    End Sub
End Class
End Namespace
