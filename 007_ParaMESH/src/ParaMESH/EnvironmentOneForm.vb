' Edits an environment definition: the constructor fills four text boxes from the given
' environment and stores it, and each box's Validated handler copies its value back into the
' stored environment when that box validates. A checkbox shows or hides an extra section.
Namespace ParaMESH
Public Class EnvironmentOneForm

    Private _Environment As New Definitions.Environment
    Sub New(ByRef Environment As Definitions.Environment)
        InitializeComponent()
        With Environment
            EnhancedTextBox1.Value = .DisplayName
            EnhancedTextBox3.Value = .Help
            EnhancedTextBox5.Value = .Executable
            EnhancedTextBox7.Value = .Source
        End With
        ' Replaces the field's initial empty instance, so the Validated handlers below write into
        ' this environment.
        _Environment = Environment
    End Sub
    Sub New(ByRef Environment As Definitions.Environment, ByVal Edit As Boolean)
        Me.New(Environment)
    End Sub
    Private Sub EnhancedTextBox1_ParaCheck(ByRef VerifyList As Definitions.Verify.List) Handles EnhancedTextBox1.ParaCheck
        With VerifyList.Item(0)
            ' The uniqueness check runs only when the first verify entry has no error yet, and it
            ' tests that entry's OldValue against the registered environment names.
            If .ErrorMessage = "" Then
                If Calls.GetEnvironmentList.Contains(.OldValue) Then
                    VerifyList.Add(New Definitions.Verify("An environment with this name has already been registered with ParaMESH.  The environment name must be unique.", .OldValue, "", EnhancedTextBox1))
                End If
            End If
        End With
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        _Environment.DisplayName = EnhancedTextBox1.Value
    End Sub
    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        _Environment.Help = EnhancedTextBox3.Value
    End Sub
    Private Sub EnhancedTextBox5_Validated() Handles EnhancedTextBox5.Validated
        _Environment.Executable = EnhancedTextBox5.Value
    End Sub
    Private Sub EnhancedTextBox7_Validated() Handles EnhancedTextBox7.Validated
        _Environment.Source = EnhancedTextBox7.Value
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        MarginedLabel3.Visible = EnhancedCheckbox1.Checked
        TableLayoutPanel2.Visible = EnhancedCheckbox1.Checked
        MarginedLabel4.Visible = EnhancedCheckbox1.Checked
        ' Re-runs layout so the split container adjusts after the three controls appear or
        ' disappear.
        StandardSplitContainer1.PerformLayout()
    End Sub

End Class
End Namespace
