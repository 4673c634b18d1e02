' Edits one entry of OSTRICH.Store.ParamList, picked by a key string. The constructor copies each
' stored setting's backup and default values into its control, and the Shown handler then loads
' the current values, turning stored transformation codes into combo box captions. Change and
' validation handlers write edits back to the same entry: captions become "none", "ln" or "log10",
' numeric text becomes a double, and the initial value also accepts the keyword "random". Every
' handler that writes to the store does nothing while the key is empty.
Namespace ParaMESH
Public Class ParameterForm
    ''' <summary>
    ''' Empty until the constructor assigns it, so any write-back handler that fires before then
    ''' skips the store.
    ''' </summary>
    Private _Key As String = ""

    Public Sub New(ByVal FieldID As String)
        InitializeComponent()
        _Key = FieldID

        ' The key must already exist in ParamList. Only backup and default values are copied here;
        ' current values are loaded later by the Shown handler.
        With OSTRICH.Store.ParamList(_Key)
            With .TxOst
                Me.EnhancedComboBox1.BackupValue = .BackupValue
                Me.EnhancedComboBox1.DefaultValue = .DefaultValue
            End With
            With .TxIn
                Me.EnhancedComboBox2.BackupValue = .BackupValue
                Me.EnhancedComboBox2.DefaultValue = .DefaultValue
            End With
            With .TxOut
                Me.EnhancedComboBox3.BackupValue = .BackupValue
                Me.EnhancedComboBox3.DefaultValue = .DefaultValue
            End With
            With .InitVal
                Me.EnhancedTextBox2.BackupValue = .BackupValue
                Me.EnhancedTextBox2.DefaultValue = .DefaultValue
            End With
            With .LowBnd
                Me.EnhancedTextBox3.BackupValue = .BackupValue
                Me.EnhancedTextBox3.DefaultValue = .DefaultValue
            End With
            With .UprBnd
                Me.EnhancedTextBox4.BackupValue = .BackupValue
                Me.EnhancedTextBox4.DefaultValue = .DefaultValue
            End With
        End With
    End Sub

    Public Sub New(ByVal FileID As String, ByVal ComboBox As EnhancedComboBox)
        ' Builds the key from the file ID and the control's ID through OSTRICH.GetID, then runs
        ' the key-based constructor.
        Me.New(OSTRICH.GetID(FileID, ComboBox.ID))
    End Sub

    Public Sub New(ByVal FileID As String, ByVal TextBox As EnhancedTextBox)
        ' Same as the combo box overload, but takes the ID from a text box.
        Me.New(OSTRICH.GetID(FileID, TextBox.ID))
    End Sub

    ''' <summary>
    ''' Runs on every selection change, unlike the other two combo boxes, which write only on
    ''' Validated. A caption outside the three cases leaves .Value unchanged, though backup and
    ''' default are still copied. For example, picking "Natural Logarithm Transformation (LN)"
    ''' stores "ln", which Shown upper-cases to "LN" to pick the same caption again.
    ''' </summary>
    Private Sub EnhancedComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedComboBox1.SelectedIndexChanged
        If _Key.Length > 0 Then
            With OSTRICH.Store.ParamList(_Key).TxOst
                .BackupValue = Me.EnhancedComboBox1.BackupValue
                .DefaultValue = Me.EnhancedComboBox1.DefaultValue
                Select Case Me.EnhancedComboBox1.Value
                    Case "No Transformation (NONE)"
                        .Value = "none"
                    Case "Natural Logarithm Transformation (LN)"
                        .Value = "ln"
                    Case "Log Base 10 Transformation (LOG10)"
                        .Value = "log10"
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Uses the same caption-to-code mapping for the TxIn setting, applied only when the box is
    ''' validated.
    ''' </summary>
    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        If _Key.Length > 0 Then
            With OSTRICH.Store.ParamList(_Key).TxIn
                .BackupValue = Me.EnhancedComboBox2.BackupValue
                .DefaultValue = Me.EnhancedComboBox2.DefaultValue
                Select Case Me.EnhancedComboBox2.Value
                    Case "No Transformation (NONE)"
                        .Value = "none"
                    Case "Natural Logarithm Transformation (LN)"
                        .Value = "ln"
                    Case "Log Base 10 Transformation (LOG10)"
                        .Value = "log10"
                End Select
            End With
        End If
    End Sub

    Private Sub EnhancedComboBox3_Validated() Handles EnhancedComboBox3.Validated
        If _Key.Length > 0 Then
            With OSTRICH.Store.ParamList(_Key).TxOut
                .BackupValue = Me.EnhancedComboBox3.BackupValue
                .DefaultValue = Me.EnhancedComboBox3.DefaultValue
                Select Case Me.EnhancedComboBox3.Value
                    Case "No Transformation (NONE)"
                        .Value = "none"
                    Case "Natural Logarithm Transformation (LN)"
                        .Value = "ln"
                    Case "Log Base 10 Transformation (LOG10)"
                        .Value = "log10"
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clears errors whose message contains both "not" and "number" when the entered text is
    ''' "random" in any letter case. This lets the keyword pass the number check that the box
    ''' applies.
    ''' </summary>
    Private Sub EnhancedTextBox2_ParaCheck(ByRef VerifyList As Definitions.Verify.List) Handles EnhancedTextBox2.ParaCheck
        For Each verify As Definitions.Verify In VerifyList
            With verify
                If .ErrorMessage.Contains("not") And .ErrorMessage.Contains("number") Then
                    If .OldValue.ToUpper = "RANDOM" Then
                        'Cancel this error, option is actually allowed
                        .ErrorMessage = ""
                    End If
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Numeric text clears InitRandom and stores the value as a double, so "2.5" gives
    ''' InitVal.Value 2.5. "random" in any case sets InitRandom but leaves InitVal as it was. Any
    ''' other text changes nothing.
    ''' </summary>
    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        If _Key.Length > 0 And IsNumeric(EnhancedTextBox2.Value) Then
            OSTRICH.Store.ParamList(_Key).InitRandom = False
            With OSTRICH.Store.ParamList(_Key).InitVal
                .BackupValue = Me.EnhancedTextBox2.BackupValue
                .DefaultValue = Me.EnhancedTextBox2.DefaultValue
                .Value = Convert.ToDouble(Me.EnhancedTextBox2.Value)
            End With
        ElseIf _Key.Length > 0 And EnhancedTextBox2.Value.ToUpper = "RANDOM" Then
            OSTRICH.Store.ParamList(_Key).InitRandom = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the lower bound only for numeric text. Non-numeric input leaves the stored bound
    ''' unchanged.
    ''' </summary>
    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        If _Key.Length > 0 And IsNumeric(EnhancedTextBox3.Value) Then
            With OSTRICH.Store.ParamList(_Key).LowBnd
                .BackupValue = Me.EnhancedTextBox3.BackupValue
                .DefaultValue = Me.EnhancedTextBox3.DefaultValue
                .Value = Convert.ToDouble(Me.EnhancedTextBox3.Value)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Stores the upper bound only for numeric text, in the same way as the lower bound.
    ''' </summary>
    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        If _Key.Length > 0 And IsNumeric(EnhancedTextBox4.Value) Then
            With OSTRICH.Store.ParamList(_Key).UprBnd
                .BackupValue = Me.EnhancedTextBox4.BackupValue
                .DefaultValue = Me.EnhancedTextBox4.DefaultValue
                .Value = Convert.ToDouble(Me.EnhancedTextBox4.Value)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Keeps the Optimize flag in step with the checkbox on every change, including the one set in
    ''' Shown.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        If _Key.Length > 0 Then
            OSTRICH.Store.ParamList(_Key).Optimize = Me.EnhancedCheckbox1.Checked
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the label and the table panel, then calls PerformLayout so the split
    ''' container rearranges around them. Nothing is written to the store.
    ''' </summary>
    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        With EnhancedCheckbox2
            MarginedLabel11.Visible = .Checked
            TableLayoutPanel1.Visible = .Checked
        End With
        StandardSplitContainer1.PerformLayout()
    End Sub

    Private Sub ParameterForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        With OSTRICH.Store.ParamList(_Key)
            ' Upper-casing makes the match ignore case. A stored code outside the three known
            ' values leaves the combo box as it was.
            Select Case .TxOst.Value.ToUpper
                Case "NONE"
                    Me.EnhancedComboBox1.Value = "No Transformation (NONE)"
                Case "LN"
                    Me.EnhancedComboBox1.Value = "Natural Logarithm Transformation (LN)"
                Case "LOG10"
                    Me.EnhancedComboBox1.Value = "Log Base 10 Transformation (LOG10)"
            End Select
            Select Case .TxIn.Value.ToUpper
                Case "NONE"
                    Me.EnhancedComboBox2.Value = "No Transformation (NONE)"
                Case "LN"
                    Me.EnhancedComboBox2.Value = "Natural Logarithm Transformation (LN)"
                Case "LOG10"
                    Me.EnhancedComboBox2.Value = "Log Base 10 Transformation (LOG10)"
            End Select
            Select Case .TxOut.Value.ToUpper
                Case "NONE"
                    Me.EnhancedComboBox3.Value = "No Transformation (NONE)"
                Case "LN"
                    Me.EnhancedComboBox3.Value = "Natural Logarithm Transformation (LN)"
                Case "LOG10"
                    Me.EnhancedComboBox3.Value = "Log Base 10 Transformation (LOG10)"
            End Select
            ' Shows the key itself, so the user sees which parameter is being edited.
            Me.EnhancedTextBox1.Value = _Key
            ' When InitRandom is set, the keyword is shown instead of the stored InitVal. That
            ' value is kept and shown again once InitRandom is cleared.
            If .InitRandom Then
                Me.EnhancedTextBox2.Text = "random"
            Else
                Me.EnhancedTextBox2.Value = .InitVal.Value.ToString
            End If
            Me.EnhancedTextBox3.Value = .LowBnd.Value.ToString
            Me.EnhancedTextBox4.Value = .UprBnd.Value.ToString
            ' Setting Checked here raises CheckedChanged, which writes the same value back to
            ' Optimize.
            Me.EnhancedCheckbox1.Checked = .Optimize
        End With
    End Sub
End Class
End Namespace
