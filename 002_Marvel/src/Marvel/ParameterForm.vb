' Edits one optimization parameter. It loads the parameter's settings from two shared stores,
' Definition.Store.Environment.DeveloperList and OSTRICH.Store.ParamList, into the form's
' controls, and writes each control back when it is validated. The constructor resolves the
' parameter key into _ID, which every handler then uses to index both stores. Backup values are
' colon-separated strings in ParamList and string lists in the DeveloperList entry keyed by each
' control's ID, so loading splits on ":" and each Validated handler joins with ":". Transform
' fields are shown as descriptive text and stored as short codes through GetTransformText and
' GetTransformCode.
Imports Marvel.Call
Namespace Marvel
Partial Public Class ParameterForm
    ''' <summary>
    ''' Opens in non-edit mode, so the constructor below refreshes the stored initial value and
    ''' bounds from the model's current value and range.
    ''' </summary>
    Sub New(ByVal ID As String)
        Me.New(ID, False)
    End Sub

    ''' <summary>
    ''' Edit = True keeps the values already in ParamList. Edit = False lets the model value and
    ''' range overwrite the initial value and bounds wherever they are numeric.
    ''' </summary>
    Sub New(ByVal ID As String, ByVal Edit As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Dim TID As String = ID
        ' A key given in parentheses is taken from between the first "(" and the last ")", so
        ' "Rain factor (RF01)" yields "RF01". That key is not checked against DeveloperList before
        ' use.
        If TID.Contains("(") And TID.Contains(")") Then
            _ID = TID.Substring(TID.IndexOf("(") + 1, TID.LastIndexOf(")") - TID.IndexOf("(") - 1)
        ElseIf Definition.Store.Environment.DeveloperList.ContainsKey(ID) Then
            _ID = ID
        Else
            ' For an unknown key the panel is disabled and the constructor returns before any
            ' control is filled, which leaves _ID empty.
            Call Warning("The parameter could not be retrieved and cannot be optimized by OSTRICH.")
            VerticalStackPanel1.Enabled = False
            Exit Sub
        End If
        TID = Nothing

        EnhancedTextBox1.Text = Definition.Store.Environment.DeveloperList(_ID).Name
        EnhancedCheckbox1.Checked = Definition.Store.Environment.DeveloperList(_ID).Optimize
        ' ParamList(_ID) must exist at this point. Its entries InitVal, LowBnd, UprBnd, TxOst,
        ' TxIn and TxOut each feed one control.
        With OSTRICH.Store.ParamList(_ID)
            ' A random start shows the literal text "Random" instead of a number.
            ' EnhancedTextBox2_Validated and EnhancedTextBox2_Check both recognise that word
            ' case-insensitively.
            If .InitRandom Then
                ' A backup is held as one colon-joined string; "1:2.5" becomes the list {"1",
                ' "2.5"} on the control's DeveloperList entry, and the Validated handlers join it
                ' back.
                Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).BackupValue = New List(Of String)(.InitVal.BackupValue.Split(":".ToCharArray))
                EnhancedTextBox2.DefaultValue = .InitVal.DefaultValue
                EnhancedTextBox2.Text = "Random"
            Else
                With .InitVal
                    ' Outside edit mode, a numeric model value replaces the stored initial value,
                    ' so the form opens on the model's current setting.
                    If Edit = False AndAlso IsNumeric(Definition.Store.Environment.DeveloperList(_ID).Value) Then
                        .Value = Convert.ToDouble(Definition.Store.Environment.DeveloperList(_ID).Value)
                    End If
                    Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).BackupValue = New List(Of String)(.BackupValue.Split(":".ToCharArray))
                    ' An empty default falls back to the model value when that value is numeric.
                    ' "And" evaluates both operands, so IsNumeric runs even when a default exists.
                    If .DefaultValue.Length = 0 And IsNumeric(Definition.Store.Environment.DeveloperList(_ID).Value) Then
                        EnhancedTextBox2.DefaultValue = Definition.Store.Environment.DeveloperList(_ID).Value
                    Else
                        EnhancedTextBox2.DefaultValue = .DefaultValue
                    End If
                    EnhancedTextBox2.Text = .Value.ToString
                End With
            End If
            With .LowBnd
                ' The lower bound comes from the first range entry and the upper bound from the
                ' last. For a range list {"0.1", "5", "10"} they become 0.1 and 10. An empty list
                ' or a non-numeric entry leaves the stored bound unchanged.
                If Edit = False AndAlso Definition.Store.Environment.DeveloperList(_ID).Range.List.Count > 0 AndAlso IsNumeric(Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(0)) Then
                    .Value = Convert.ToDouble(Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(0))
                End If
                Definition.Store.Environment.DeveloperList(EnhancedTextBox3.ID).BackupValue = New List(Of String)(.BackupValue.Split(":".ToCharArray))
                If .DefaultValue.Length = 0 AndAlso Definition.Store.Environment.DeveloperList(_ID).Range.List.Count > 0 AndAlso IsNumeric(Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(0)) Then
                    EnhancedTextBox3.DefaultValue = Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(0)
                Else
                    EnhancedTextBox3.DefaultValue = .DefaultValue
                End If
                EnhancedTextBox3.Text = .Value.ToString
            End With
            With .UprBnd
                If Edit = False AndAlso Definition.Store.Environment.DeveloperList(_ID).Range.List.Count > 0 AndAlso IsNumeric(Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(Definition.Store.Environment.DeveloperList(_ID).Range.List.Count - 1)) Then
                    .Value = Convert.ToDouble(Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(Definition.Store.Environment.DeveloperList(_ID).Range.List.Count - 1))
                End If
                Definition.Store.Environment.DeveloperList(EnhancedTextBox4.ID).BackupValue = New List(Of String)(.BackupValue.Split(":".ToCharArray))
                If .DefaultValue.Length = 0 AndAlso Definition.Store.Environment.DeveloperList(_ID).Range.List.Count > 0 AndAlso IsNumeric(Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(Definition.Store.Environment.DeveloperList(_ID).Range.List.Count - 1)) Then
                    EnhancedTextBox4.DefaultValue = Definition.Store.Environment.DeveloperList(_ID).Range.List.Item(Definition.Store.Environment.DeveloperList(_ID).Range.List.Count - 1)
                Else
                    EnhancedTextBox4.DefaultValue = .DefaultValue
                End If
                EnhancedTextBox4.Text = .Value.ToString
            End With
            With .TxOst
                Definition.Store.Environment.DeveloperList(EnhancedComboBox1.ID).BackupValue = New List(Of String)(.BackupValue.Split(":".ToCharArray))
                EnhancedComboBox1.DefaultValue = .DefaultValue
                ' Stored codes such as "ln" are shown as their long description, and unknown codes
                ' appear as they are.
                EnhancedComboBox1.Text = GetTransformText(.Value)
            End With
            With .TxIn
                Definition.Store.Environment.DeveloperList(EnhancedComboBox2.ID).BackupValue = New List(Of String)(.BackupValue.Split(":".ToCharArray))
                EnhancedComboBox2.DefaultValue = .DefaultValue
                EnhancedComboBox2.Text = GetTransformText(.Value)
            End With
            With .TxOut
                Definition.Store.Environment.DeveloperList(EnhancedComboBox3.ID).BackupValue = New List(Of String)(.BackupValue.Split(":".ToCharArray))
                EnhancedComboBox3.DefaultValue = .DefaultValue
                EnhancedComboBox3.Text = GetTransformText(.Value)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Key into both DeveloperList and ParamList for every handler. It stays empty when the
    ''' constructor exits early.
    ''' </summary>
    Private _ID As String = ""

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        Definition.Store.Environment.DeveloperList(_ID).Name = EnhancedTextBox1.Text
    End Sub

    ''' <summary>
    ''' Writes the flag to both stores so the two copies of Optimize stay in step.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged() Handles EnhancedCheckbox1.CheckedChanged
        With EnhancedCheckbox1
            Definition.Store.Environment.DeveloperList(_ID).Optimize = .Checked
            OSTRICH.Store.ParamList(_ID).Optimize = .Checked
        End With
    End Sub

    ''' <summary>
    ''' Numeric text stores a fixed initial value and clears InitRandom. "random" in any case sets
    ''' InitRandom and leaves InitVal as it was. Any other text changes nothing.
    ''' </summary>
    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With OSTRICH.Store.ParamList(_ID)
            If IsNumeric(EnhancedTextBox2.Text) = True Then
                .InitRandom = False
                With .InitVal
                    .BackupValue = String.Join(":", Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).BackupValue.ToArray)
                    .DefaultValue = EnhancedTextBox2.DefaultValue
                    .Value = Convert.ToDouble(EnhancedTextBox2.Text)
                End With
            ElseIf EnhancedTextBox2.Text.ToUpper = "RANDOM" Then
                .InitRandom = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' When the box holds "random", error messages containing both "not" and "number" are blanked
    ''' rather than removed. This stops the non-numeric check from reporting the word as an error.
    ''' </summary>
    Private Sub EnhancedTextBox2_Check(ByRef VerifyList As Definition.Verify.List) Handles EnhancedTextBox2.Check
        With VerifyList.Item(EnhancedTextBox2.ID)
            If .Value.ToUpper = "RANDOM" Then
                For Each EL As Definition.Verify.Error In .ErrorList
                    If EL.Message.ToLower.Contains("not") And EL.Message.ToLower.Contains("number") Then
                        EL.Message = ""
                    End If
                Next
            End If
        End With
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        ' Non-numeric bound text is ignored, so the previous stored bound is kept.
        If IsNumeric(EnhancedTextBox3.Text) = True Then
            With OSTRICH.Store.ParamList(_ID).LowBnd
                .BackupValue = String.Join(":", Definition.Store.Environment.DeveloperList(EnhancedTextBox3.ID).BackupValue.ToArray)
                .DefaultValue = EnhancedTextBox3.DefaultValue
                .Value = Convert.ToDouble(EnhancedTextBox3.Text)
            End With
        End If
    End Sub

    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        If IsNumeric(EnhancedTextBox4.Text) = True Then
            With OSTRICH.Store.ParamList(_ID).UprBnd
                .BackupValue = String.Join(":", Definition.Store.Environment.DeveloperList(EnhancedTextBox4.ID).BackupValue.ToArray)
                .DefaultValue = EnhancedTextBox4.DefaultValue
                .Value = Convert.ToDouble(EnhancedTextBox4.Text)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The combo text is converted back to a code before storing, so "Log Base 10 Transform
    ''' (Log10)" is saved as "log10".
    ''' </summary>
    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated
        With OSTRICH.Store.ParamList(_ID).TxOst
            .BackupValue = String.Join(":", Definition.Store.Environment.DeveloperList(EnhancedComboBox1.ID).BackupValue.ToArray)
            .DefaultValue = EnhancedComboBox1.DefaultValue
            .Value = GetTransformCode(EnhancedComboBox1.Text)
        End With
    End Sub

    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        With OSTRICH.Store.ParamList(_ID).TxIn
            .BackupValue = String.Join(":", Definition.Store.Environment.DeveloperList(EnhancedComboBox2.ID).BackupValue.ToArray)
            .DefaultValue = EnhancedComboBox2.DefaultValue
            .Value = GetTransformCode(EnhancedComboBox2.Text)
        End With
    End Sub

    Private Sub EnhancedComboBox3_Validated() Handles EnhancedComboBox3.Validated
        With OSTRICH.Store.ParamList(_ID).TxOut
            .BackupValue = String.Join(":", Definition.Store.Environment.DeveloperList(EnhancedComboBox3.ID).BackupValue.ToArray)
            .DefaultValue = EnhancedComboBox3.DefaultValue
            .Value = GetTransformCode(EnhancedComboBox3.Text)
        End With
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        ' Only toggles the visibility of VerticalStackPanel3 and writes nothing to either store.
        VerticalStackPanel3.Visible = EnhancedCheckbox2.Checked
    End Sub

    ''' <summary>
    ''' Matching is case-insensitive on the full description. Text that matches none is stored
    ''' unchanged, so custom codes typed into the box are kept.
    ''' </summary>
    Private Function GetTransformCode(ByVal Text As String) As String
        Select Case Text.ToLower
            Case "natural logarithmic transform (ln)"
                Return "ln"
            Case "log base 10 transform (log10)"
                Return "log10"
            Case "no transformation (none)"
                Return "none"
            Case Else
                Return Text
        End Select
    End Function

    ''' <summary>
    ''' Inverse of GetTransformCode for the three known codes. The display uses the capitalised
    ''' wording whatever the case of the stored code.
    ''' </summary>
    Private Function GetTransformText(ByVal Code As String) As String
        Select Case Code.ToLower
            Case "ln"
                Return "Natural Logarithmic Transform (Ln)"
            Case "log10"
                Return "Log Base 10 Transform (Log10)"
            Case "none"
                Return "No Transformation (None)"
            Case Else
                Return Code
        End Select
    End Function
End Class
End Namespace
