Option Explicit On
Public Class Management

#Region "Property Procedures"

    ''' <summary>
    ''' Shared scratch fields. Each method resets the ones it uses before reading them, so nothing
    ''' carries over from an earlier call.
    ''' </summary>
    Private Shared _Backup As New List(Of String)
    Private Shared _Format As String = ""
    Private Shared _FormatKey As Integer = 1
    Private Shared _Range As New List(Of String)
    Private Shared _Verify As New Definitions.Verify

#End Region

#Region "Method Procedures"

    ''' <summary>
    ''' The Backup subroutine adds a value to the BackupValue property of an EnhancedComboBox.
    ''' BackupValue stores the previous values entered into a field in the EnhancedComboBox for
    ''' recall with the Restore property.
    ''' </summary>
    ''' <param name="EnhancedComboBox">The referenced EnhancedComboBox.</param>
    Public Overloads Shared Sub Backup(ByRef EnhancedComboBox As EnhancedComboBox)

        ' The BackupValue property is passed ByRef, so Visual Basic copies the joined history back
        ' into the property when the call returns.
        With EnhancedComboBox
            Backup(.BackupValue, .Value)
        End With

    End Sub

    ''' <summary>
    ''' The Backup subroutine adds a value to the BackupValue property of an EnhancedTextBox.
    ''' BackupValue stores the previous values entered into a field in the EnhancedTextBox for
    ''' recall with the Restore property.
    ''' </summary>
    ''' <param name="EnhancedTextBox">The referenced EnhancedTextBox.</param>
    Public Overloads Shared Sub Backup(ByRef EnhancedTextBox As EnhancedTextBox)

        With EnhancedTextBox
            Backup(.BackupValue, .Value)
        End With

    End Sub

    ''' <summary>
    ''' The Backup subroutine adds the most recently entered value to the BackupValue property of an
    ''' entry field (EnhancedComboBox or EnhancedTextBox).  BackupValue stores the previous values
    ''' entered into a field in the EnhancedComboBox or EnhancedTextBox for recall with the Restore
    ''' property.
    ''' </summary>
    ''' <param name="BackupValue">The BackupValue property of the EnhancedComboBox or EnhancedTextBox.</param>
    ''' <param name="Value">The most recently entered value.</param>
    Private Overloads Shared Sub Backup(ByRef BackupValue As String, ByVal Value As String)

        'Split the existing backup values into a List string data structure.
        _Backup = New List(Of String)(BackupValue.Split(":".ToCharArray))

        'Remove empty values or values that match the current field value
        'so that the most recently entered value is placed at the beginning
        'of the Backup list.
        For I As Integer = _Backup.Count - 1 To 0 Step -1
            ' Blanks and earlier copies of the new value are dropped before it goes to the front.
            ' Splitting an empty history yields one empty item, which is removed here.
            If IsNothing(_Backup(I)) OrElse _Backup(I).Length = 0 Or _
               _Backup(I) = Value Then
                _Backup.Remove(_Backup(I))
            End If
        Next
        'Replace previous BackupValue with the new BackupValue string.
        If Value.Length > 0 Then _Backup.Insert(0, Value)
        ' The history is newest first and colon-joined: "3:2" plus "4" becomes "4:3:2". If nothing
        ' is left, BackupValue keeps its old text. An entry containing ":" later splits into
        ' separate items.
        If _Backup.Count > 0 Then BackupValue = String.Join(":", _Backup.ToArray)

    End Sub

    ''' <summary>
    ''' The Format function formats and sizes the type real value provided in the Value argument to
    ''' match the MaxLength argument.
    ''' </summary>
    ''' <param name="MaxLength">The maximum length the value must be formatted to.</param>
    ''' <param name="Value">The value to be formatted to the MaxLength.</param>
    ''' <param name="VariableType">An indicator of whether the value is passed as Real, Integer or String.</param>
    ''' <returns>The formatted value.</returns>
    Public Overloads Shared Function Format(ByVal MaxLength As Integer, ByRef Value As String, ByVal VariableType As Definitions.VariableType) As String

        'Reset FormatKey to 1.  Every time FormatKey is used below,
        'it adds 1.
        _FormatKey = 1

        ' Only real and integer types are reworked. Any other type, and any non-numeric text,
        ' comes back unchanged.
        Select Case VariableType
            Case Is = Definitions.VariableType.TypeReal
                ' The searches for "." below assume the current culture writes a period as the
                ' decimal separator.
                If IsNumeric(Value) Then
                    'Convert Value to a decimal string of unspecified length.
                    Value = Convert.ToDouble(Value).ToString.ToUpper
                    'If Value is less than zero, FormatKey must increment by 1
                    'to account for the negative sign.
                    If Convert.ToDouble(Value) < 0 Then
                        ' _FormatKey is read only when sizing the scientific-notation format
                        ' below.
                        _FormatKey += 1
                    End If
                    'If the decimal point is not present in Value, add it now
                    'before setting the Value to the right exact length.
                    If Not Value.Contains(".") Then
                        If Value.Contains("E") Then
                            ' "1E+20" becomes "1.0E+20", because the point must go before the
                            ' exponent. Without an exponent, "12" becomes "12.0".
                            Value = Value.Insert(Value.IndexOf("E"), ".0")
                        Else
                            Value = Value & ".0"
                        End If
                    End If

                    'If the exponent in Value has a leading "0" after the sign
                    'that follows the "E", remove the "0" since it's assumed.
                    If Value.Contains("E") AndAlso Value.Substring(Value.IndexOf("E") + 2).StartsWith("0") Then
                        ' Only the first "0" after the E is removed, e.g. "1.5E-05" becomes
                        ' "1.5E-5".
                        Value = Value.Remove(Value.IndexOf("0", Value.IndexOf("E") + 1), 1)
                    End If

                    'If Value is greater than the MaxLength and the MaxLength
                    'is greater than 1, then truncate the Value either by reducing
                    'unecessary leading zeros, or reducing the digits before the E.
                    If Value.Length > MaxLength And MaxLength > 1 Then
                        'The Value contains an exponent (eE).
                        If Value.Contains("E") Then
                            'Truncate the digits before the exponent only if there
                            'are enough of them to remove.
                            If (Value.IndexOf("E") - Value.IndexOf(".") - 1) > (Value.Length - MaxLength) Then
                                'If the first eliminated digit is > 4 (needs rounding up)
                                'then round the mantissa up to the kept digits.
                                If Convert.ToInt32(Value.Substring(Value.IndexOf("E") - (Value.Length - MaxLength), 1)) > 4 And _
                                   (Value.IndexOf("E") - Value.IndexOf(".") - 1) > 0 Then
                                    ' The mantissa is rounded to the kept digits. The Remove below
                                    ' recomputes the excess from the new length, so it strips only
                                    ' a digit added by a carry. At MaxLength 8, "1.23456E-5"
                                    ' becomes "1.235E-5".
                                    Value = Math.Round(Convert.ToDecimal(Value.Substring(0, Value.IndexOf("E"))), Value.IndexOf("E") - Value.IndexOf(".") - 1 - (Value.Length - MaxLength), MidpointRounding.AwayFromZero).ToString("F" & (Value.IndexOf("E") - Value.IndexOf(".") - 1 - (Value.Length - MaxLength)).ToString) & Value.Substring(Value.IndexOf("E"))
                                End If
                                'Trim off the digits before the exponent (least significant first).
                                Value = Value.Remove(Value.IndexOf("E") - (Value.Length - MaxLength), Value.Length - MaxLength)
                            End If
                        Else
                            'If after truncation leading zeros remain (Value less
                            'than 1), truncate the leading zeros in the Value if
                            'there is enough room in the string.  If not, convert
                            'the string to a more efficient scientific format.
                            _Format = ""
                            ' Fixed-point is used when the integer part and point fit.
                            ' "3.14159265" at MaxLength 6 uses "F4" and gives "3.1416". A minus
                            ' sign is counted through the position of the point.
                            If Value.IndexOf(".") < MaxLength - 1 Then
                                _Format = "F" & (MaxLength - Value.IndexOf(".") - 1).ToString
                            Else
                                'Format the string in scientific notation, padding
                                'out the Format string with the MaxLength number
                                'of "#"s minus the Value and signage characters needed
                                'to account for the decimal point ".", the "e", and the
                                'sign of the exponent.
                                _Format = "0.0"
                                ' Three characters are kept for "E+" and one exponent digit, plus
                                ' one for a minus sign. Once the text before the point reaches
                                ' eleven characters, the mantissa loses a place for the two-digit
                                ' exponent. At MaxLength 8, "123456789.0" gives "0.0##E+0" and
                                ' "1.235E+8".
                                _Format = _Format.PadRight(MaxLength - (Value.IndexOf(".") - 1) \ 10 - _FormatKey - 2, Convert.ToChar("#"))
                                _Format &= "E+"
                                _Format = _Format.PadRight(MaxLength - _FormatKey + 1, Convert.ToChar("0"))
                            End If
                            'Rewrite the Value in the new Format.
                            Value = Convert.ToDouble(Value).ToString(_Format)
                        End If
                    End If
                End If

            Case Is = Definitions.VariableType.TypeInteger
                If IsNumeric(Value) Then
                    ' Integer text is rewritten as plain digits, e.g. "+007" becomes "7".
                    Value = Convert.ToInt32(Convert.ToDouble(Value)).ToString("D")
                End If

        End Select

        ' Value is ByRef, so the formatted text also replaces the caller's variable.
        Return Value

    End Function

    ''' <summary>
    ''' The Verify function checks that the values entered into an EnhancedComboBox meets the values specified in
    ''' the intended Sub for the variable.
    ''' </summary>
    ''' <param name="EnhancedComboBox">The referenced EnhancedComboBox.</param>
    Public Overloads Shared Function Verify(ByRef EnhancedComboBox As EnhancedComboBox) As Definitions.Verify

        With EnhancedComboBox
            Return Verify(.AllowNothing, .Bound, .BoundName, .DefaultValue, .Field, .FieldName, .MaxLength, .Range, .RangeType, .Text, .VariableType, CType(EnhancedComboBox, Control))
        End With

    End Function

    ''' <summary>
    ''' The Verify function checks that the values entered into an EnhancedTextBox meets the values specified in
    ''' the intended Sub for the variable.
    ''' </summary>
    ''' <param name="EnhancedTextBox">The referenced EnhancedTextBox.</param>
    Public Overloads Shared Function Verify(ByRef EnhancedTextBox As EnhancedTextBox) As Definitions.Verify

        With EnhancedTextBox
            Return Verify(.AllowNothing, .Bound, .BoundName, .DefaultValue, .Field, .FieldName, .MaxLength, .Range, .RangeType, .Text, .VariableType, CType(EnhancedTextBox, Control))
        End With

    End Function

    ''' <summary>
    ''' The Verify function checks that the values entered into the EnhancedComboBox or EnhancedTextBox meets the values
    ''' specified in the intended Sub for the variable.
    ''' </summary>
    ''' <param name="AllowNothing">Specifies whether or not the value of the variable can be nothing.</param>
    ''' <param name="Bound">The boundary number for the variable (if applicable).</param>
    ''' <param name="BoundName">The name of the boundary (e.g., Bus, Area, Zone) for the variable (if applicable).</param>
    ''' <param name="Field">The specific field or parameter number (if applicable).</param>
    ''' <param name="FieldName">The specific field or parameter name.</param>
    ''' <param name="MaxLength">The maximum number of characters allowed.</param>
    ''' <param name="Range">The range of values the variable is allowed.
    ''' <example><para>Range can be sent to the Verify function as follows:</para>
    ''' <code>
    ''' Continuous="1:10" - The Specified limits are inclusive.
    ''' Discontinuous = "2:4:6:8" - The specified values can be used.
    ''' GreaterThanOrEqualTo = "0" - 0 or any positive integer can be used.
    ''' LessThanOrEqualTo = "-1" - -1 or any negative integer can be used.
    ''' Text = "ON:OFF" - The two string values specified will be used for verification.
    ''' </code>
    ''' </example>
    ''' </param>
    ''' <param name="RangeType">An indicator of the verification range scheme, where continuous is inclusive.</param>
    ''' <param name="Value">The value to be verified.</param>
    ''' <param name="VariableType">An indicator of whether the value is passed as Real, Integer or String.</param>
    Private Overloads Shared Function Verify(ByVal AllowNothing As Boolean, ByVal Bound As Integer, ByVal BoundName As String, ByVal DefaultValue As String, ByVal Field As Integer, ByVal FieldName As String, ByVal MaxLength As Integer, ByVal Range As String, ByVal RangeType As Definitions.RangeType, ByRef Value As String, ByVal VariableType As Definitions.VariableType, ByVal Control As Control) As Definitions.Verify

        'Split the range values into a List string data structure.
        _Range = New List(Of String)(Range.Split(":".ToCharArray))
        'Start a new instance of the Verify structure and begin completing the
        'ErrorMessage property with the FieldName Value.
        _Verify = New Definitions.Verify("The value ", Value, DefaultValue, Control)
        'Add the value to the ErrorMessage.
        If Not IsNothing(Value) AndAlso Value.Length > 0 Then
            ' Messages are built piece by piece, e.g. "The value {12} (Bus 5, Field 3) must be
            ' greater than or equal to {0}."
            _Verify.ErrorMessage &= "{" & Value & "} "
        End If
        'Add the boundary information to the ErrorMessage if it applies.
        If Not IsNothing(Bound) AndAlso Bound > 0 AndAlso Not IsNothing(BoundName) Or _
           Not IsNothing(Field) AndAlso Field > 0 AndAlso Not IsNothing(FieldName) Then
            ' Bound and field details appear only when their number is above zero. When both are
            ' present they are joined with ", ".
            _Verify.ErrorMessage &= "("
            If Bound > 0 Then _Verify.ErrorMessage &= BoundName & " " & Bound.ToString
            If Bound > 0 AndAlso Field > 0 Then _Verify.ErrorMessage &= ", "
            If Field > 0 Then _Verify.ErrorMessage &= FieldName & " " & Field.ToString
            _Verify.ErrorMessage &= ") "
        End If
        ' Empty text passes only when AllowNothing is set; otherwise the message ends "does not
        ' exist."
        If IsNothing(Value) OrElse Value.Length = 0 Then
            If AllowNothing Then
                _Verify.ErrorMessage = String.Empty
            Else
                _Verify.ErrorMessage &= "does not exist."
            End If
        ElseIf IsNumeric(Value) And IsNumeric(DefaultValue) AndAlso Convert.ToDouble(Value) = _
               Convert.ToDouble(DefaultValue) Then
            ' A value matching the default passes before any length, type or range check. The
            ' match is numeric, so "1.0" matches a default of "1"; otherwise trimmed text is
            ' compared.
            _Verify.ErrorMessage = String.Empty
        ElseIf Value.Trim = DefaultValue.Trim Then
            _Verify.ErrorMessage = String.Empty
        ElseIf VariableType = Definitions.VariableType.TypeString AndAlso Value.Length > MaxLength Then
            'Enforce a length limitation on the string.
            _Verify.ErrorMessage &= "is {" & Value.Length.ToString & "} characters long.  The value must be less than or equal to the field length of {" & MaxLength.ToString & "} characters in length."
            ' NewValue offers the text cut to MaxLength, e.g. "ABCDEFGHIJ" at 8 becomes
            ' "ABCDEFGH".
            _Verify.NewValue = Value.Substring(0, MaxLength)
        ElseIf VariableType <> Definitions.VariableType.TypeString AndAlso Not IsNumeric(Value) Then
            'Enforce a number if the variable is not of type string.
            _Verify.ErrorMessage &= "is not a number.  Check that the value is a valid number."
        ElseIf VariableType = Definitions.VariableType.TypeInteger AndAlso Value.Contains(".") AndAlso Convert.ToDouble(Value) <> Math.Truncate(Convert.ToDouble(Value)) Then
            'Enforce a whole number if the VariableType is an integer.
            _Verify.ErrorMessage &= "must be a whole number."
            ' A fraction of only zeros, as in "4.00", counts as whole. Math.Round on Decimal
            ' rounds halves to even, so "2.5" suggests "2" and "3.5" suggests "4".
            _Verify.NewValue = Math.Round(Convert.ToDecimal(Value)).ToString
        ElseIf Not IsNothing(_Range(0)) Then
            'Sort through the RangeType to determine whether there are passable Range
            'values.
            Select Case RangeType
                ' Only the first and last Range items are used, as inclusive bounds: "1:10" admits
                ' 1 through 10.
                Case Is = Definitions.RangeType.Continuous
                    If VariableType <> Definitions.VariableType.TypeString AndAlso (Convert.ToDouble(Value) < Convert.ToDouble(_Range(0)) OrElse Convert.ToDouble(Value) > Convert.ToDouble(_Range(_Range.Count - 1))) Then
                        ' Equal bounds such as "5:5" demand that exact value.
                        If _Range(0) = _Range(_Range.Count - 1) Then
                            'A specific value is required for this variable.
                            _Verify.ErrorMessage &= "must equal {" & _Range(0).ToString & "}."
                        Else
                            'Range contains minimum and maximum values.
                            _Verify.ErrorMessage &= "must be greater than or equal to {" & _Range(0).ToString & "}, and less than or equal to {" & _Range(_Range.Count - 1).ToString & "}."
                        End If
                    End If
                Case Is = Definitions.RangeType.Discontinuous
                    'Range contains a list of specific values or text for this variable.
                    For Each Item As String In _Range
                        ' For non-string types, numeric items are compared by value, so "4.0"
                        ' matches "4". A match leaves the Select with no message.
                        If Not VariableType = Definitions.VariableType.TypeString And IsNumeric(Item) AndAlso Convert.ToDouble(Value) = Convert.ToDouble(Item) Then
                            Exit Select
                        ElseIf Value.Trim = Item.Trim Then
                            ' Otherwise items are compared as trimmed text, which is
                            ' case-sensitive: "on" does not match "ON".
                            Exit Select
                        End If
                    Next
                    _Verify.ErrorMessage &= "must equal"
                    ' Combo boxes already show the choices, so the message only asks for a list
                    ' item.
                    If TypeOf Control Is EnhancedComboBox Then
                        _Verify.ErrorMessage &= " an item from the list."
                    Else
                        ' For Range "2:4:6:8" this builds "must equal {2}, {4}, {6} or {8}."
                        For Each Item As String In _Range
                            If _Range.IndexOf(Item) > 0 And _Range.IndexOf(Item) < _Range.Count - 1 Then _Verify.ErrorMessage &= ","
                            If _Range.IndexOf(Item) > 0 And _Range.IndexOf(Item) = _Range.Count - 1 Then _Verify.ErrorMessage &= " or"
                            _Verify.ErrorMessage &= " {" & Item & "}"
                            If _Range.IndexOf(Item) = _Range.Count - 1 Then _Verify.ErrorMessage &= "."
                        Next
                    End If
                ' These range types read only the first Range item, and string values skip the
                ' comparison.
                Case Is = Definitions.RangeType.GreaterThanOrEqualTo
                    If VariableType <> Definitions.VariableType.TypeString AndAlso Convert.ToDouble(Value) < Convert.ToDouble(_Range(0)) Then
                        _Verify.ErrorMessage &= "must be greater than or equal to {" & _Range(0).ToString & "}."
                    End If
                Case Is = Definitions.RangeType.LessThanOrEqualTo
                    If VariableType <> Definitions.VariableType.TypeString AndAlso Convert.ToDouble(Value) > Convert.ToDouble(_Range(0)) Then
                        _Verify.ErrorMessage &= "must be less than or equal to {" & _Range(0).ToString & "}."
                    End If
            End Select
        End If
        ' Every failure message ends with ".", while passing paths leave only a prefix such as
        ' "The value {5} ". Text without the final period is therefore cleared, and an empty
        ' ErrorMessage means the value passed.
        If Not _Verify.ErrorMessage.EndsWith(".") Then
            _Verify.ErrorMessage = String.Empty
            Value = Value
        End If
        Return _Verify

    End Function

#End Region

End Class
