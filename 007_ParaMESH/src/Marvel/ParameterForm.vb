' Edits one entry of Definition.Store.Environment.DeveloperList, picked by an ID string, through a
' form. The constructor reads the entry once and copies each property into a control. Enum values
' become combo box text, and list properties are joined with colons. After that, each control
' writes its own property back on its Validated or CheckedChanged event, looking the entry up
' again by the stored ID. Edits are therefore committed field by field as they happen, with no
' single save step. Some check boxes only show or hide panels and store nothing.
Namespace Marvel
Public Class ParameterForm
    ''' <summary>
    ''' Key into DeveloperList, set once by the constructor and used by every handler to find the
    ''' entry again.
    ''' </summary>
    Private _ID As String = ""

    Public Sub New(ByVal ID As String)
        ' Delegates with ReadOnly set to False, so this overload always opens the form editable.
        Call Me.New(ID, False)
    End Sub

    Public Sub New(ByVal ID As String, ByVal [ReadOnly] As Boolean)
        MyClass.InitializeComponent()
        ' Read-only mode works only by disabling this panel; the handlers below do no read-only
        ' check of their own.
        Me.VerticalStackPanel1.Enabled = Not [ReadOnly]
        _ID = ID
        Dim Field As Definition.Developer = Definition.Store.Environment.DeveloperList(_ID)
        With Field
            EnhancedTextBox1.Text = .Name
            EnhancedTextBox2.Text = .Description
            ' Each enum value maps to a fixed display string; a Type matching no case leaves the
            ' combo text as it was.
            Select Case .Type
                Case [Enum].Type.Boolean : EnhancedComboBox1.Text = "Boolean"
                Case [Enum].Type.Char : EnhancedComboBox1.Text = "Char"
                Case [Enum].Type.Integer : EnhancedComboBox1.Text = "Integer"
                Case [Enum].Type.Real : EnhancedComboBox1.Text = "Real"
                Case [Enum].Type.String : EnhancedComboBox1.Text = "String"
            End Select
            EnhancedCheckbox2.Checked = .Verify
            EnhancedCheckbox4.Checked = .AllowNothing
            With .Range()
                ' The range list shows as one colon-joined string, e.g. items "1", "5", "9" become
                ' "1:5:9"; EnhancedTextBox5_Validated splits it back.
                EnhancedTextBox5.Text = String.Join(":", .List.ToArray())
                Select Case .Type()
                    Case [Enum].Range.Continuous : EnhancedComboBox2.Text = "Continuous"
                    Case [Enum].Range.Discrete : EnhancedComboBox2.Text = "Discrete"
                    Case [Enum].Range.GreaterThanOrEqualTo : EnhancedComboBox2.Text = "Greater Than or Equal To"
                    Case [Enum].Range.LessThanOrEqualTo : EnhancedComboBox2.Text = "Less Than or Equal To"
                    Case [Enum].Range.NoRangeSet : EnhancedComboBox2.Text = "No Range Set"
                End Select
            End With
            EnhancedTextBox3.Text = .DefaultValue
            EnhancedTextBox7.Text = .MaxLength.ToString()
            EnhancedTextBox4.Text = .Units
            Select Case .Padding()
                Case [Enum].Padding.Left : EnhancedComboBox4.Text = "Left"
                Case [Enum].Padding.NotSet : EnhancedComboBox4.Text = "Not Set"
                Case [Enum].Padding.Right : EnhancedComboBox4.Text = "Right"
            End Select
            ' BoundName and Bound are shown in two separate boxes, each joined with colons in the
            ' same way as the range list.
            EnhancedTextBox8.Text = String.Join(":", .BoundName().ToArray())
            EnhancedTextBox9.Text = String.Join(":", .Bound().ToArray())
            EnhancedCheckbox3.Checked = .DynamicHelp
            Select Case .DynamicHelpFormPosition()
                Case [Enum].DynamicHelpFormPosition.Automatic : EnhancedComboBox3.Text = "Automatic"
                Case [Enum].DynamicHelpFormPosition.Bottom : EnhancedComboBox3.Text = "Bottom"
                Case [Enum].DynamicHelpFormPosition.Left : EnhancedComboBox3.Text = "Left"
                Case [Enum].DynamicHelpFormPosition.Right : EnhancedComboBox3.Text = "Right"
                Case [Enum].DynamicHelpFormPosition.Top : EnhancedComboBox3.Text = "Top"
            End Select
        End With
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        ' Like the other Validated handlers, this writes straight into the store entry as soon as
        ' the box loses focus after an edit.
        Definition.Store.Environment.DeveloperList(_ID).Name = EnhancedTextBox1.Text
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        Definition.Store.Environment.DeveloperList(_ID).Description = EnhancedTextBox2.Text
    End Sub

    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated
        Dim Field As Definition.Developer = Definition.Store.Environment.DeveloperList(_ID)
        ' ToLower makes the match ignore case, so "INTEGER" and "integer" both set Type.Integer;
        ' text matching no case leaves Type unchanged.
        Select Case EnhancedComboBox1.Text.ToLower()
            Case "boolean" : Field.Type = [Enum].Type.Boolean
            Case "char" : Field.Type = [Enum].Type.Char
            Case "integer" : Field.Type = [Enum].Type.Integer
            Case "real" : Field.Type = [Enum].Type.Real
            Case "string" : Field.Type = [Enum].Type.String
        End Select
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged() Handles EnhancedCheckbox2.CheckedChanged
        With EnhancedCheckbox2
            Definition.Store.Environment.DeveloperList(_ID).Verify = .Checked
            ' The same checkbox also shows or hides ToggleGroupBox1, so the stored flag and the
            ' group's visibility change together.
            ToggleGroupBox1.Visible = .Checked
        End With
    End Sub

    Private Sub EnhancedCheckbox4_CheckedChanged() Handles EnhancedCheckbox4.CheckedChanged
        Definition.Store.Environment.DeveloperList(_ID).AllowNothing = EnhancedCheckbox4.Checked
    End Sub

    Private Sub EnhancedCheckBox5_CheckedChanged() Handles EnhancedCheckBox5.CheckedChanged
        ' Changes layout only; no property of the entry is written here.
        Me.TableLayoutPanel7.Visible = EnhancedCheckBox5.Checked
    End Sub

    Private Sub EnhancedTextBox5_Validated() Handles EnhancedTextBox5.Validated
        ' RemoveEmptyEntries drops blank pieces, so "a::b:" is stored as the two items "a" and
        ' "b"; an item containing a colon cannot be entered, since the colon is the separator.
        Definition.Store.Environment.DeveloperList(_ID).Range.List = New List(Of String)(EnhancedTextBox5.Text.Split(":".ToCharArray(), StringSplitOptions.RemoveEmptyEntries))
    End Sub

    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        With Definition.Store.Environment.DeveloperList(_ID).Range()
            ' Same case-insensitive text-to-enum mapping as the type box, applied to the Range
            ' object's Type.
            Select Case EnhancedComboBox2.Text.ToLower()
                Case "continuous" : .Type = [Enum].Range.Continuous
                Case "discrete" : .Type = [Enum].Range.Discrete
                Case "greater than or equal to" : .Type = [Enum].Range.GreaterThanOrEqualTo
                Case "less than or equal to" : .Type = [Enum].Range.LessThanOrEqualTo
                Case "no range set" : .Type = [Enum].Range.NoRangeSet
            End Select
        End With
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        Definition.Store.Environment.DeveloperList(_ID).DefaultValue = EnhancedTextBox3.Text
    End Sub

    Private Sub EnhancedTextBox7_ParaCheck(ByRef VerifyList As Definition.Verify.List) Handles EnhancedTextBox7.Check
        ' Adds a Warning against this box's ID every time the check runs, whatever value the box
        ' holds.
        VerifyList(EnhancedTextBox7.ID).ErrorList.Add(New Definition.Verify.Error("The field length will change the way the file is rendered and saved.  Change this value with caution or consider restoring the value.", [Enum].Error.Warning))
    End Sub

    Private Sub EnhancedTextBox7_Validated() Handles EnhancedTextBox7.Validated
        With EnhancedTextBox7
            ' Only text that Definition.IsInteger accepts is converted; otherwise MaxLength keeps
            ' its earlier value while the box still shows the typed text.
            If Definition.IsInteger(.Text) Then
                Definition.Store.Environment.DeveloperList(_ID).MaxLength = Convert.ToInt32(.Text)
            End If
        End With
    End Sub

    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        Definition.Store.Environment.DeveloperList(_ID).Units = EnhancedTextBox4.Text
    End Sub

    Private Sub EnhancedComboBox4_Validated() Handles EnhancedComboBox4.Validated
        Dim Field As Definition.Developer = Definition.Store.Environment.DeveloperList(_ID)
        ' "not set" must match the constructor's "Not Set" after lowercasing, or a round trip
        ' would leave Padding unchanged.
        Select Case EnhancedComboBox4.Text.ToLower()
            Case "left" : Field.Padding = [Enum].Padding.Left
            Case "not set" : Field.Padding = [Enum].Padding.NotSet
            Case "right" : Field.Padding = [Enum].Padding.Right
        End Select
    End Sub

    Private Sub EnhancedTextBox8_Validated() Handles EnhancedTextBox8.Validated
        ' BoundName and Bound are split and stored independently, so nothing here keeps the two
        ' lists the same length.
        Definition.Store.Environment.DeveloperList(_ID).BoundName = New List(Of String)(EnhancedTextBox8.Text.Split(":".ToCharArray(), StringSplitOptions.RemoveEmptyEntries))
    End Sub

    Private Sub EnhancedTextBox9_Validated() Handles EnhancedTextBox9.Validated
        Definition.Store.Environment.DeveloperList(_ID).Bound = New List(Of String)(EnhancedTextBox9.Text.Split(":".ToCharArray(), StringSplitOptions.RemoveEmptyEntries))
    End Sub

    Private Sub EnhancedCheckbox3_CheckedChanged() Handles EnhancedCheckbox3.CheckedChanged
        With EnhancedCheckbox3
            Definition.Store.Environment.DeveloperList(_ID).DynamicHelp = .Checked
            ' Mirrors the Verify checkbox: it stores DynamicHelp and shows or hides
            ' ToggleGroupBox2 at the same time.
            ToggleGroupBox2.Visible = .Checked
        End With
    End Sub

    Private Sub EnhancedComboBox3_Validated() Handles EnhancedComboBox3.Validated
        Dim Field As Definition.Developer = Definition.Store.Environment.DeveloperList(_ID)
        ' Maps the five position names back case-insensitively; any other text leaves
        ' DynamicHelpFormPosition unchanged.
        Select Case EnhancedComboBox3.Text.ToLower()
            Case "automatic" : Field.DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Automatic
            Case "bottom" : Field.DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Bottom
            Case "left" : Field.DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Left
            Case "right" : Field.DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Right
            Case "top" : Field.DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Top
        End Select
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged() Handles EnhancedCheckbox1.CheckedChanged
        ' Toggles VerticalStackPanel5's visibility only; this checkbox has no matching property in
        ' the entry.
        Me.VerticalStackPanel5.Visible = Me.EnhancedCheckbox1.Checked
    End Sub
End Class
End Namespace
