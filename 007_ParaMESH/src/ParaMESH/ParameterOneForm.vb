' Lets the user edit the settings of one EnhancedTextBox or EnhancedComboBox. A constructor copies
' the given control's properties into this form's text boxes, combo boxes and check boxes, and
' each Validated or CheckedChanged handler then writes one edited value back. Every handler writes
' to both _ComboBox and _TextBox: one is the control passed to the constructor, and the other is
' the private instance made by its field initializer. Enum properties are shown as fixed display
' strings, and the strings in the handlers must match the constructors' strings exactly for a
' value to make the round trip.
Imports ParaMESH.Definitions

Namespace ParaMESH
Public Class ParameterOneForm
    ''' <summary>
    ''' Replaced by the caller's combo box only when the EnhancedComboBox constructor runs;
    ''' otherwise it holds a fresh instance that still receives every write.
    ''' </summary>
    Private _ComboBox As New EnhancedComboBox
    ''' <summary>
    ''' Replaced by the caller's text box only when the EnhancedTextBox constructor runs; otherwise
    ''' it holds a fresh instance that still receives every write.
    ''' </summary>
    Private _TextBox As New EnhancedTextBox
    ''' <summary>
    ''' Turns the chosen display string back into a VariableType; text that matches none of the
    ''' three cases leaves both controls' VariableType as it was.
    ''' </summary>
    Private Sub EnhancedComboBox1_Validated() Handles EnhancedComboBox1.Validated
        Select Case EnhancedComboBox1.Value
            Case "Integer"
                _ComboBox.VariableType = VariableType.[Integer]
                _TextBox.VariableType = VariableType.[Integer]
            Case "Real"
                _ComboBox.VariableType = VariableType.Real
                _TextBox.VariableType = VariableType.Real
            Case "String"
                _ComboBox.VariableType = VariableType.[String]
                _TextBox.VariableType = VariableType.[String]
        End Select
    End Sub
    ''' <summary>
    ''' Maps the range choice back to RangeType, so "Greater Than Or Equal To" becomes
    ''' RangeType.GreaterThanOrEqualTo; unmatched text changes nothing.
    ''' </summary>
    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox2.Validated
        Select Case EnhancedComboBox2.Value
            Case "Continuous"
                _ComboBox.RangeType = RangeType.Continuous
                _TextBox.RangeType = RangeType.Continuous
            Case "Discontinuous"
                _ComboBox.RangeType = RangeType.Discontinuous
                _TextBox.RangeType = RangeType.Discontinuous
            Case "Greater Than Or Equal To"
                _ComboBox.RangeType = RangeType.GreaterThanOrEqualTo
                _TextBox.RangeType = RangeType.GreaterThanOrEqualTo
            Case "Less Than Or Equal To"
                _ComboBox.RangeType = RangeType.LessThanOrEqualTo
                _TextBox.RangeType = RangeType.LessThanOrEqualTo
            Case "No Range Set"
                _ComboBox.RangeType = RangeType.NoRangeSet
                _TextBox.RangeType = RangeType.NoRangeSet
        End Select
    End Sub
    ''' <summary>
    ''' Maps the chosen help position back to DynamicHelpFormPosition by exact string match; any
    ''' other text leaves the position unchanged.
    ''' </summary>
    Private Sub EnhancedComboBox3_Validated() Handles EnhancedComboBox3.Validated
        Select Case EnhancedComboBox3.Value
            Case "Automatic"
                _ComboBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Automatic
                _TextBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Automatic
            Case "Bottom"
                _ComboBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Bottom
                _TextBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Bottom
            Case "Left"
                _ComboBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Left
                _TextBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Left
            Case "Right"
                _ComboBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Right
                _TextBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Right
            Case "Top"
                _ComboBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Top
                _TextBox.DynamicHelpFormPosition = DynamicHelpFormPosition.Top
        End Select
    End Sub
    ''' <summary>
    ''' Each text handler copies its box's Value straight through, so an empty box stores an empty
    ''' display name with no check.
    ''' </summary>
    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        _ComboBox.DisplayName = EnhancedTextBox1.Value
        _TextBox.DisplayName = EnhancedTextBox1.Value
    End Sub
    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        _ComboBox.Description = EnhancedTextBox2.Value
        _TextBox.Description = EnhancedTextBox2.Value
    End Sub
    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        ' The default value is stored as text whatever the chosen VariableType is, so a default
        ' like "abc" is accepted even for Integer.
        _ComboBox.DefaultValue = EnhancedTextBox3.Value
        _TextBox.DefaultValue = EnhancedTextBox3.Value
    End Sub
    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        _ComboBox.Units = EnhancedTextBox4.Value
        _TextBox.Units = EnhancedTextBox4.Value
    End Sub
    Private Sub EnhancedTextBox5_Validated() Handles EnhancedTextBox5.Validated
        ' Range text is stored as typed; how it is read against RangeType is left to the edited
        ' control.
        _ComboBox.Range = EnhancedTextBox5.Value
        _TextBox.Range = EnhancedTextBox5.Value
    End Sub
    Private Sub EnhancedTextBox6_Validated() Handles EnhancedTextBox6.Validated
        _ComboBox.ID = EnhancedTextBox6.Value
        _TextBox.ID = EnhancedTextBox6.Value
    End Sub
    Private Sub EnhancedTextBox7_Validated() Handles EnhancedTextBox7.Validated
        ' Convert.ToInt32 parses the text, so "50" gives 50, while text such as "" or "5.5" throws
        ' FormatException and too large a number throws OverflowException, before either control
        ' is written.
        _ComboBox.MaxLength = Convert.ToInt32(EnhancedTextBox7.Value)
        _TextBox.MaxLength = Convert.ToInt32(EnhancedTextBox7.Value)
    End Sub
    Private Sub EnhancedTextBox8_Validated() Handles EnhancedTextBox8.Validated
        _ComboBox.BoundName = EnhancedTextBox8.Value
        _TextBox.BoundName = EnhancedTextBox8.Value
    End Sub
    Private Sub EnhancedTextBox9_Validated() Handles EnhancedTextBox9.Validated
        ' Parsed the same way as MaxLength, so non-numeric text raises an exception here.
        _ComboBox.Bound = Convert.ToInt32(EnhancedTextBox9.Value)
        _TextBox.Bound = Convert.ToInt32(EnhancedTextBox9.Value)
    End Sub
    Private Sub EnhancedTextBox10_Validated() Handles EnhancedTextBox10.Validated
        _ComboBox.FieldName = EnhancedTextBox10.Value
        _TextBox.FieldName = EnhancedTextBox10.Value
    End Sub
    Private Sub EnhancedTextBox11_Validated() Handles EnhancedTextBox11.Validated
        ' Parsed the same way as MaxLength and Bound, so the Field box must hold a whole number
        ' that fits in Int32.
        _ComboBox.Field = Convert.ToInt32(EnhancedTextBox11.Value)
        _TextBox.Field = Convert.ToInt32(EnhancedTextBox11.Value)
    End Sub
    ''' <summary>
    ''' Shows or hides the label, the panels and the dynamic help check box as one group; this
    ''' changes layout only and writes nothing to the edited control.
    ''' </summary>
    Private Sub EnhancedCheckbox1_CheckedChanged(sender As Object, e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        MarginedLabel5.Visible = EnhancedCheckbox1.Checked
        TableLayoutPanel2.Visible = EnhancedCheckbox1.Checked
        TableLayoutPanel10.Visible = EnhancedCheckbox1.Checked
        TableLayoutPanel11.Visible = EnhancedCheckbox1.Checked
        EnhancedCheckbox3.Visible = EnhancedCheckbox1.Checked
        TableLayoutPanel9.Visible = EnhancedCheckbox1.Checked
    End Sub
    ''' <summary>
    ''' Sets both the visibility of the verification group and the Verify flag, so hiding the group
    ''' also turns verification off.
    ''' </summary>
    Private Sub EnhancedCheckbox2_CheckedChanged(sender As Object, e As System.EventArgs) Handles EnhancedCheckbox2.CheckedChanged
        ToggleGroupBox1.Visible = EnhancedCheckbox2.Checked
        _ComboBox.Verify = EnhancedCheckbox2.Checked
        _TextBox.Verify = EnhancedCheckbox2.Checked
    End Sub
    ''' <summary>
    ''' Turning dynamic help off does not clear DynamicHelpFormPosition, so the earlier position
    ''' comes back if the box is checked again.
    ''' </summary>
    Private Sub EnhancedCheckbox3_CheckedChanged(sender As Object, e As System.EventArgs) Handles EnhancedCheckbox3.CheckedChanged
        _ComboBox.DynamicHelp = EnhancedCheckbox3.Checked
        _TextBox.DynamicHelp = EnhancedCheckbox3.Checked
    End Sub
    ''' <summary>
    ''' Fills every editor from an existing text box, so the dialog opens showing its current
    ''' settings.
    ''' </summary>
    Public Sub New(ByRef TextBox As EnhancedTextBox)
        InitializeComponent()
        ' The field is assigned before the controls are filled, so any handler that runs while
        ' they are filled writes back to this same control.
        _TextBox = TextBox
        With _TextBox
            EnhancedTextBox6.Value = .ID
            EnhancedTextBox1.Value = .DisplayName
            EnhancedTextBox2.Value = .Description
            ' An enum value outside the three listed cases leaves the combo box at its designer
            ' value, and the value will not be written back unless the user picks one.
            Select Case .VariableType
                Case VariableType.[Integer]
                    EnhancedComboBox1.Value = "Integer"
                Case VariableType.Real
                    EnhancedComboBox1.Value = "Real"
                Case VariableType.[String]
                    EnhancedComboBox1.Value = "String"
            End Select
            EnhancedCheckbox2.Checked = .Verify
            EnhancedTextBox5.Value = .Range
            Select Case .RangeType
                Case RangeType.Continuous
                    EnhancedComboBox2.Value = "Continuous"
                Case RangeType.Discontinuous
                    EnhancedComboBox2.Value = "Discontinuous"
                Case RangeType.GreaterThanOrEqualTo
                    EnhancedComboBox2.Value = "Greater Than Or Equal To"
                Case RangeType.LessThanOrEqualTo
                    EnhancedComboBox2.Value = "Less Than Or Equal To"
                Case RangeType.NoRangeSet
                    EnhancedComboBox2.Value = "No Range Set"
            End Select
            EnhancedTextBox3.Value = .DefaultValue
            ' Numbers are shown with ToString, so a MaxLength of 50 appears as "50" and parses
            ' back to 50 in the Validated handler.
            EnhancedTextBox7.Value = .MaxLength.ToString
            EnhancedTextBox4.Value = .Units
            EnhancedTextBox8.Value = .BoundName
            EnhancedTextBox9.Value = .Bound.ToString
            EnhancedTextBox10.Value = .FieldName
            EnhancedTextBox11.Value = .Field.ToString
            ' Checking this box here can run the CheckedChanged handler, which writes the same
            ' DynamicHelp value back to both controls.
            EnhancedCheckbox3.Checked = .DynamicHelp
            Select Case .DynamicHelpFormPosition
                Case DynamicHelpFormPosition.Automatic
                    EnhancedComboBox3.Value = "Automatic"
                Case DynamicHelpFormPosition.Bottom
                    EnhancedComboBox3.Value = "Bottom"
                Case DynamicHelpFormPosition.Left
                    EnhancedComboBox3.Value = "Left"
                Case DynamicHelpFormPosition.Right
                    EnhancedComboBox3.Value = "Right"
                Case DynamicHelpFormPosition.Top
                    EnhancedComboBox3.Value = "Top"
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Mirrors the text box constructor field for field, so a property added to one constructor
    ''' must also be added to the other and to a Validated handler.
    ''' </summary>
    Public Sub New(ByRef ComboBox As EnhancedComboBox)
        InitializeComponent()
        _ComboBox = ComboBox
        With _ComboBox
            EnhancedTextBox6.Value = .ID
            EnhancedTextBox1.Value = .DisplayName
            EnhancedTextBox2.Value = .Description
            Select Case .VariableType
                Case VariableType.[Integer]
                    EnhancedComboBox1.Value = "Integer"
                Case VariableType.Real
                    EnhancedComboBox1.Value = "Real"
                Case VariableType.[String]
                    EnhancedComboBox1.Value = "String"
            End Select
            EnhancedCheckbox2.Checked = .Verify
            EnhancedTextBox5.Value = .Range
            Select Case .RangeType
                Case RangeType.Continuous
                    EnhancedComboBox2.Value = "Continuous"
                Case RangeType.Discontinuous
                    EnhancedComboBox2.Value = "Discontinuous"
                Case RangeType.GreaterThanOrEqualTo
                    EnhancedComboBox2.Value = "Greater Than Or Equal To"
                Case RangeType.LessThanOrEqualTo
                    EnhancedComboBox2.Value = "Less Than Or Equal To"
                Case RangeType.NoRangeSet
                    EnhancedComboBox2.Value = "No Range Set"
            End Select
            EnhancedTextBox3.Value = .DefaultValue
            ' MaxLength, Bound and Field are shown as their decimal text, and the Validated
            ' handlers convert that text back with Convert.ToInt32.
            EnhancedTextBox7.Value = .MaxLength.ToString
            EnhancedTextBox4.Value = .Units
            EnhancedTextBox8.Value = .BoundName
            EnhancedTextBox9.Value = .Bound.ToString
            EnhancedTextBox10.Value = .FieldName
            EnhancedTextBox11.Value = .Field.ToString
            EnhancedCheckbox3.Checked = .DynamicHelp
            ' As in the other constructor, a position outside the five cases leaves
            ' EnhancedComboBox3 unchanged.
            Select Case .DynamicHelpFormPosition
                Case DynamicHelpFormPosition.Automatic
                    EnhancedComboBox3.Value = "Automatic"
                Case DynamicHelpFormPosition.Bottom
                    EnhancedComboBox3.Value = "Bottom"
                Case DynamicHelpFormPosition.Left
                    EnhancedComboBox3.Value = "Left"
                Case DynamicHelpFormPosition.Right
                    EnhancedComboBox3.Value = "Right"
                Case DynamicHelpFormPosition.Top
                    EnhancedComboBox3.Value = "Top"
            End Select
        End With
    End Sub
End Class
End Namespace
