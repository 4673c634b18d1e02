' Edits one environment entry in the shared Definition.Store, chosen by the ID passed to the
' constructor. The constructor copies the entry's fields into the form and fills the optimizer
' list. Each Validated handler writes its control's text straight back to that same entry, so
' changes are stored as each field validates, with no separate save step. The Check handler blocks
' a name that another environment already uses.
Namespace Marvel
Public Class EnvironmentForm
    Private _ID As String = ""

    Public Sub New(ByVal ID As String)
        ' Forms opened with only an ID are editable.
        Me.New(ID, False)
    End Sub

    Public Sub New(ByVal ID As String, ByVal [ReadOnly] As Boolean)
        Call InitializeComponent()
        ' ReadOnly only switches VerticalStackPanel1's Enabled state; nothing else in the form
        ' checks it.
        VerticalStackPanel1.Enabled = Not [ReadOnly]

        ' Store the configuration and set up initial parameters
        _ID = ID

        With Definition.Store.EnvironmentList.Item(_ID)
            EnhancedTextBox1.Text = .Name
            EnhancedTextBox5.Text = .Executable
            EnhancedTextBox3.Text = .HelpFile

            ' Load the optimizers
            With EnhancedComboBox1
                .Enabled = Definition.Store.OptimizerList.Count > 0

                With .Items
                    .Clear()

                    ' Using MarvelID in order to enumerate and apply the index correctly
                    For Each MarvelID As String In Definition.Store.OptimizerList.Keys
                        Call .Add(MarvelID)
                    Next
                End With

                ' Set high-level default
                If .Items.Contains(Definition.Store.Optimizer.ID) Then
                    .Text = Definition.Store.Optimizer.ID
                ElseIf .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            ' Configuration settings
            EnhancedTextBox2.Text = .SampleDirectory
        End With
    End Sub

    ' Ensure there are no duplicate environment names
    Private Sub EnhancedTextBox1_Check(ByRef VerifyList As Definition.Verify.List) Handles EnhancedTextBox1.Check
        With VerifyList.Item(EnhancedTextBox1.ID)
            ' The error is added under this box's ID, so it is reported against the name field. The
            ' name this environment already holds (written on an earlier validation) is its own.
            If Instruction.Environment.GetNames.Contains(.Value) AndAlso .Value <> Definition.Store.EnvironmentList.Item(_ID).Name Then Call .ErrorList.Add(New Definition.Verify.Error("An environment with this name has already been registered with ParaMESH.  The environment name must be unique."))
        End With
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        ' Only text that passed validation is stored, so the Check handler compares against the
        ' name that was last accepted.
        Definition.Store.EnvironmentList.Item(_ID).Name = EnhancedTextBox1.Text
    End Sub

    Private Sub EnhancedTextBox5_Validated() Handles EnhancedTextBox5.Validated
        Definition.Store.EnvironmentList.Item(_ID).Executable = EnhancedTextBox5.Text
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        Definition.Store.EnvironmentList.Item(_ID).HelpFile = EnhancedTextBox3.Text
    End Sub

    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated
        With EnhancedComboBox1
            For Each [Optimizer] As Definition.Optimizer In Definition.Store.OptimizerList.Values
                ' The items are OptimizerList keys, but typed text may be a name, so either one
                ' matches and the first match wins. If nothing matches, PreferredOptimizer keeps
                ' its earlier value.
                If [Optimizer].Name = .Text OrElse [Optimizer].ID = .Text Then
                    Definition.Store.EnvironmentList.Item(_ID).PreferredOptimizer = [Optimizer].ID
                    Exit For
                End If
            Next
        End With
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        Definition.Store.EnvironmentList.Item(_ID).SampleDirectory = EnhancedTextBox2.Text
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged() Handles EnhancedCheckbox1.CheckedChanged
        ' VerticalStackPanel2 is shown only while the box is checked.
        VerticalStackPanel2.Visible = EnhancedCheckbox1.Checked
    End Sub
End Class
End Namespace
