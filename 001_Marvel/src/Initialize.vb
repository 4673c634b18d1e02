''' <summary>
''' Fills the shared Store message table with user-facing texts keyed by code. It also manages the
''' value of each record in Store.Environment.DeveloperList, looked up by ID. A save from a control
''' first runs Verify, which gathers built-in type, length and range checks, plus the registered
''' control's own PerformCheck, into a Verify.List. A non-empty list is shown in a VerifyForm
''' instead of saving. A clean save stores the value only for a Modified record, reformats it when
''' the record asks for verification, and pushes it onto the front of the record's backup history.
''' The Default and Restore classes read that same record state to decide whether their context-menu
''' actions apply and which value they supply, and no class here holds state of its own.
''' </summary>
Public Class Initialize
    ''' <summary>
    ''' Assigns the display text for each code in Store.MessageList, so wording can be changed here
    ''' while callers keep looking texts up by the same key.
    ''' </summary>
    Shared Sub Start()
        With Store
            ' Codes beginning 00A carry errors and notices stated as facts, with no question for
            ' the user to answer.
            .MessageList("00A01").Message = "The preferred view could not be loaded.  Marvel will load the text-based view, from which the form-based view can be loaded."
            .MessageList("00A02").Message = "No environments have been defined.  Please install an expansion set or define a new environment.  Marvel cannot be started."
            .MessageList("00A03").Message = "Marvel has discovered a shared configuration variable.  The duplicate variable has not been stored."
            .MessageList("00A04").Message = "Marvel has discovered a broken variable reference.  The value has not been saved."
            .MessageList("00A05").Message = "An environment could not be loaded.  Please reinstall the associated expansion set or contact your Marvel system administrator for more support."
            .MessageList("00A06").Message = "A critical system file does not exist.  Please reinstall the associated expansion set or contact your Marvel system administrator for more support."
            .MessageList("00A07").Message = "A critical system file appears to be corrupt.  Please reinstall the associated expansion set or contact your Marvel system administrator for more support."
            .MessageList("00A08").Message = "Marvel has encountered an error while reading a value.  Default values will be used.  A copy of the original source file has been saved."
            .MessageList("00A09").Message = "The file does not exist.  Default values will be used."
            .MessageList("00A10").Message = "Marvel could not format the value.  The value has not been saved."
            .MessageList("00A11").Message = "The working directory does not exist.  The parameter files cannot be loaded."
            .MessageList("00A12").Message = "The working directory does not exist.  The parameter files cannot be saved."
            .MessageList("00A13").Message = "An error has occured.  Marvel cannot create the directory."
            .MessageList("00A14").Message = "The parameter files have been saved successfully."
            .MessageList("00A15").Message = "The parameter file could not be opened."
            .MessageList("00A16").Message = "A task was terminated prematurely.  Any files or processes associated with this task may be corrupt, and may cause Marvel to become unstable.  Consider starting a new instance the application, before closing this one and before saving your parameter files.  Your changes may be lost."
            .MessageList("00A17").Message = "The parameter file appears to be corrupt.  Default values will be used."
            .MessageList("00A18").Message = "Access to the file has been denied.  The file cannot be loaded or saved.  Ensure that the file is not being used by another application."
            .MessageList("00A19").Message = "A section could not be found in the parameter file.  Default values will be used."
            .MessageList("00A20").Message = "A system array has become corrupt and cannot be passed to the extension.  A process may not have terminated normally."
            .MessageList("00A22").Message = "An extension process has not terminated normally.  Contact your Marvel administrator if this problem persists."
            .MessageList("00A23").Message = "The parameter file could not be displayed.  Reinstall the environment extension or contact your Marvel administrator for more support."
            .MessageList("00A24").Message = "An error occured while extracting the package.  Ensure the package has been properly compiled, and that it is compatible with Marvel."
            .MessageList("00A25").Message = "[depreciated: was callwarnlist label]"
            .MessageList("00A26").Message = "The parameter bound could not be extracted.  Associated values may not be retrievable."
            .MessageList("00A27").Message = "The bound could not be expressed.  Associated fields may not exist."
            .MessageList("00A28").Message = "The bound could not be created.  The maximum number of allowed bounds has been reached."
            .MessageList("00A29").Message = "The value has been saved, but has not been defined.  Marvel may not be able to verify the value."
            .MessageList("00A30").Message = "The lower bound of the parameter has been reached.  The bound cannot be removed."
            .MessageList("00A31").Message = "Marvel could not populate the bound.  A manual bound operation may be required."
            .MessageList("00A32").Message = "The parameter files are not defined and cannot be loaded.  Please reinstall or redefine the environment, or contact your Marvel administrator for more support."
            .MessageList("00A33").Message = "The form could not be populated.  The file definition does not exist.  Contact your Marvel administrator if this problem persists."
            .MessageList("00A34").Message = "Windows could not execute the program."
            .MessageList("00A35").Message = "You must reopen this window for the changes to take effect."
            .MessageList("00A37").Message = "The help file cannot be found."
            .MessageList("00A38").Message = "No parameter files have been defined.  Please install an expansion set.  Marvel cannot start."
            .MessageList("00A39").Message = "No files were selected.  Choose which files to open or close the main window to close Marvel."
            .MessageList("00A40").Message = "[depreciated: was preferences label]"
            .MessageList("00A41").Message = "[depreciated: was preferences label]"
            .MessageList("00A42").Message = "[depreciated: was paracheck preferences label]"
            .MessageList("00A43").Message = "[depreciated: was optimize preferencese label]"
            .MessageList("00A44").Message = "Browse to the directory where the files exist, or select a directory from the drop-down list."
            .MessageList("00A45").Message = "The working directory has not been chosen or does not exist.  The files cannot be loaded."
            .MessageList("00A46").Message = "Marvel cannot call an extension.  There is an error in the definition of the file.  Reinstall the extension or contact your Marvel administrator for more support."
            .MessageList("00A47").Message = "Marvel cannot find an extension.  Ensure that the extension has been correctly installed and that the file exists, or remove the file from the extension list.  This process may not terminate normally."
            .MessageList("00A48").Message = "The form-based view can only be supported by an extension.  The active environment is not an extension and does not support the form-based view."
            .MessageList("00A49").Message = "Marvel must update your existing preferences file to an updated format.  Your preferences will not be reset."
            .MessageList("00A50").Message = "Marvel must update your existing environment file to an updated format."
            .MessageList("00A51").Message = "Marvel must update your existing session file to an updated format.  Your settings will not be reset."
            .MessageList("00A52").Message = "You may delete the old session file.  A new one has been created in the same directory.  The old session file will not be used the next time Marvel is run."
            .MessageList("00A53").Message = "The working directory could not be recovered.  You will be prompted to select the working directory."
            .MessageList("00A54").Message = "You may delete the restored session file."
            .MessageList("00A55").Message = "No files have been defined for this environment.  Consider reinstalling the extension or redefining the environment.  Marvel cannot load the working directory."
            .MessageList("00A56").Message = "No files have been defined for this environment.  Consider reinstalling the extension or redefining the environment.  Marvel cannot save the working directory."
            .MessageList("00A57").Message = "The working directory does not exist.  This process may not terminate normally."
            .MessageList("00A58").Message = "Your directory history has been cleared."
            .MessageList("00A59").Message = "ParaCheck has been reset."
            .MessageList("00A60").Message = "The session cannot be completely restored.  The file dictionary of one of the components could not be found.  Consider replacing the invalid keys in the session file with ones that are supported by this environment, and reloading the file."
            .MessageList("00A61").Message = "This environment does not support any view-styles supported by Marvel.  Reinstall the environment's extension or contact your Marvel administrator for more support.  Marvel cannot be started."
            .MessageList("00A62").Message = "Marvel is trying to save a file using an outdated format.  The ASCII format is no longer supported.  Reconfigure the file to use the updated XML syntax.  The file cannot be saved."
            .MessageList("00A63").Message = "Marvel is trying to load a file using an outdated format.  The ASCII format is no longer supported.  Reconfigure the file to use the updated XML syntax.  The file cannot be loaded."
            ' Codes beginning 00B are phrased as yes/no questions, so they suit a prompt that
            ' returns the user's answer.
            .MessageList("00B01").Message = "Marvel has discovered a parameter file that may not be compatible with the active environment.  Would you like to continue loading the file?"
            .MessageList("00B02").Message = "Would you like to load your last session of Marvel?"
            .MessageList("00B05").Message = "Marvel was not shut down successfully.  Would you like to attempt a recovery of the lost session?"
            .MessageList("00B06").Message = "The restored session file will be deleted.  Would you like to save the file to an alternate directory?"
            .MessageList("00B08").Message = "Do you wish to close Marvel?"
            .MessageList("00B09").Message = "The directory does not exist.  Would you like to create the directory?"
            .MessageList("00B10").Message = "Would you like to remove the directory from the directory history?"
            .MessageList("00B11").Message = "Would you like to load the sample files into the selected directory?  Click No to create a sample directory on your desktop."
            .MessageList("00B13").Message = "Closing this window may damage any files and processes associated with the active task.  Marvel may become unstable.  Do you wish to continue?"
            .MessageList("00B14").Message = "Would you like to save this session?  Saving your session will preserve your backup values and any default values that you have set."
            .MessageList("00B15").Message = "The bound will be permanently removed and cannot be restored, even by calling a restore process.  Do you wish to continue?"
            .MessageList("00B16").Message = "The process has completed.  Would you like to open the working directory?"
            .MessageList("00B17").Message = "Do you wish to restart Marvel?"
            .MessageList("00B18").Message = "This file may be incompatible with this version of Marvel.  Would you like to continue loading this file?"
            ' The two vbCrLf pairs put a blank line between the explanation and the closing
            ' question.
            .MessageList("00B19").Message = "An environment that no longer exists was used to create this session.  If you choose to continue loading this session, you will be prompted to select a new environment from a drop-down list.  The same or a similar environment may be listed under a different name." & vbCrLf & vbCrLf & "Would you like to continue loading this session?"
            ' Codes beginning 00C are progress texts worded for display while a task is running.
            .MessageList("00C01").Message = "Please wait while Marvel is configured..."
            .MessageList("00C02").Message = "Please wait while another process is completed..."
            .MessageList("00C03").Message = "Please wait while Marvel loads the files..."
            .MessageList("00C04").Message = "Please wait while the parameter files are saved..."
            .MessageList("00C05").Message = "Please wait while Marvel saves your configuration..."
            .MessageList("00C06").Message = "Please wait while sample files are loaded..."
            .MessageList("00C07").Message = "Please wait while the parameter files are verified..."
            .MessageList("00C08").Message = "Please wait while Marvel loads your environment..."
            .MessageList("00C09").Message = "Please wait while the session is loaded, this may take a few minutes..."
            .MessageList("00C10").Message = "Please wait while the session is saved..."
            .MessageList("00C11").Message = "Please wait while Marvel builds the file forms..."
            .MessageList("00C12").Message = "Please wait while Marvel executes the process..."
            .MessageList("00C13").Message = "Please wait while Marvel builds the environment..."
            .MessageList("00C14").Message = "Please wait while Marvel saves the environment..."
            ' Codes 00D to 00F are instructions for a selection, check or browse step rather than
            ' reports or questions.
            .MessageList("00D01").Message = "Please select the modelling environment that you will use in this session."
            .MessageList("00D02").Message = "Please select the view-style that you will use in this session."
            .MessageList("00D03").Message = "Please select the parameter bound to remove."
            .MessageList("00D04").Message = "Please select which backup value to restore."
            .MessageList("00D05").Message = "Please select which Grid Output Point to display."
            .MessageList("00D06").Message = "Please select which Grouped Response Unit (GRU) to display."
            .MessageList("00E01").Message = "Please check the files you wish to load."
            .MessageList("00F01").Message = "Browse to the directory where the parameter files will be saved."
        End With
    End Sub 'Start
End Class

''' <summary>
''' Acts only as an outer grouping for the Value helpers; it declares no members of its own.
''' </summary>
Public Class Management

''' <summary>
''' Every method keys into Store.Environment.DeveloperList by ID and reads or writes that record's
''' Value, BackupValue, DefaultValue and settings.
''' </summary>
Public Class Value

    ''' <summary>
    ''' Keeps BackupValue as a history with the current Value at index 0. Entries that fail IsString
    ''' or equal the current Value are removed, and then Value is inserted at the front. For
    ''' example, ["5","3","9"] with Value "3" becomes ["3","5","9"]. Restore relies on this order,
    ''' treating index 1 as the previous value.
    ''' </summary>
    Shared Sub Backup(ByVal ID As String)
        Dim count As Integer

        With Store.Environment.DeveloperList(ID)
            ' Walks backwards so that RemoveAt only shifts entries that have already been checked;
            ' a forward loop would skip the entry after each removal.
            For count = .BackupValue.Count - 1 To 0 Step -1
                If Not IsString(.BackupValue(count)) OrElse .BackupValue(count) = .Value Then
                    .BackupValue.RemoveAt(count)
                End If
            Next
            ' After this insert the list holds the current value once, so Restore.Allowed sees
            ' Count > 1 only when an earlier, different value exists.
            .BackupValue.Insert(0, .Value)
        End With
    End Sub 'Backup

    ''' <summary>
    ''' Normalizes the record's Value according to its Type and writes it back. Char, and any type
    ''' other than Boolean, Integer and Real, leaves the value untouched by exiting early. A value
    ''' that fails its type test is written back unchanged, so Format itself never reports or
    ''' rejects anything.
    ''' </summary>
    Shared Sub Format(ByVal ID As String)
        Dim _format As String = ""
        Dim maxlength As Integer = Short.MaxValue
        Dim _value As String = ""
        Dim type As [Enum].Type = [Enum].Type.String

        ' Copies the four settings into locals so the rest of the method works on them and touches
        ' the record again only once, at the end.
        With Store.Environment.DeveloperList(ID)
            _format = .Format
            maxlength = .MaxLength
            _value = .Value
            type = .Type
        End With

        Select Case type
            Case [Enum].Type.Char : Exit Sub

            Case [Enum].Type.Boolean
                ' "false" in any case, or an integer string equal to 0, becomes "False"; the next
                ' block does the same for "true" or 1, giving "True". Any other value is left as
                ' typed.
                If IsBoolean(_value) Then
                    If _value.ToLower = "false" OrElse (IsInteger(_value) AndAlso Convert.ToInt32(_value) = 0) Then _value = "False"
                End If

                If IsBoolean(_value) Then
                    If _value.ToLower = "true" OrElse (IsInteger(_value) AndAlso Convert.ToInt32(_value) = 1) Then _value = "True"
                End If

            Case [Enum].Type.Integer
                ' A decimal is truncated toward zero by keeping only the text before the point,
                ' with no rounding: "12.7" becomes "12" and "-3.9" becomes "-3". Otherwise an
                ' integer string is re-rendered with "D", which drops leading zeros, so "007"
                ' becomes "7".
                If _value.Contains(".") AndAlso IsInteger(_value.Substring(0, _value.IndexOf("."))) Then
                    _value = Convert.ToInt32(_value.Substring(0, _value.IndexOf("."))).ToString("D")
                ElseIf IsInteger(_value) Then : _value = Convert.ToInt32(_value).ToString("D")
                End If

                ' A non-empty custom format is applied only if its output still parses as an
                ' integer and the format has no decimal point. A format of "000" turns "7" into
                ' "007", while a format like "0.00" is ignored.
                If IsInteger(_value) And _format.Length > 0 Then
                    If IsInteger(Convert.ToInt32(_value).ToString(_format)) And Not _format.Contains(".") Then _value = Convert.ToInt32(_value).ToString(_format)
                End If

            Case [Enum].Type.Real
                ' With a custom format, the formatted text is kept when it is still numeric, and
                ' the generic rendering below is skipped by jumping straight to the length check.
                If IsNumeric(_value) And _format.Length > 0 Then
                    If IsNumeric(Convert.ToDouble(_value).ToString(_format)) Then : _value = Convert.ToDouble(_value).ToString(_format) : GoTo increment
                    End If
                End If

                ' Without a usable format the value takes the default Double rendering; ToUpper
                ' keeps the exponent marker an uppercase E, which Verify's minus-sign test relies
                ' on.
                If IsNumeric(_value) Then _value = Convert.ToDouble(_value).ToString.ToUpper

' Only a numeric value longer than the field's MaxLength is shortened; a value that fits passes
' through as it is.
increment:      If IsNumeric(_value) And _value.Length > maxlength Then
                    ' The "E" format gives six mantissa decimals and a signed three-digit
                    ' exponent, so 12345.68 becomes "1.234568E+004".
                    _value = Convert.ToDouble(_value).ToString("E").ToUpper
                    If _value.Contains("E") AndAlso IsInteger(_value.Substring(_value.IndexOf("E") + 1)) Then
                        ' The exponent is re-rendered through Convert.ToInt32 to drop its plus
                        ' sign and leading zeros. "1.234568E+004" becomes "1.234568E4", and a
                        ' negative exponent keeps only its minus sign, as in "E-3".
                        _value = _value.Substring(0, _value.IndexOf("E") + 1) & Convert.ToInt32(_value.Substring(_value.IndexOf("E") + 1)).ToString
                        ' roundto is the index of the first mantissa character that must go for
                        ' the text to fit MaxLength. With MaxLength 8 and "1.234568E4" (length 10,
                        ' E at index 8), roundto = 8 + 8 - 10 = 6, which points at the digit 6.
                        Dim roundto As Integer = _value.IndexOf("E") + maxlength - _value.Length
                        ' A negative roundto means that even the exponent with a minimal mantissa
                        ' exceeds MaxLength. The value is then left in its full E form, longer
                        ' than the field; with MaxLength 1 in the example, roundto = 8 + 1 - 10 =
                        ' -1.
                        If roundto >= 0 Then
                            Dim roundup As Boolean = False
                            ' The first dropped character decides the rounding: a digit of 5 or
                            ' more rounds up, as the 6 in the example does.
                            If IsNumeric(_value.Substring(roundto, 1)) AndAlso Convert.ToDouble(_value.Substring(roundto, 1)) > 4 Then roundup = True
                            ' Rounding happens only when the dropped character lies before the E
                            ' and the kept text contains a decimal point, so the decimal count
                            ' below is defined. Otherwise the extra digits are simply cut.
                            If roundup And roundto < _value.IndexOf("E") AndAlso IsNumeric(_value.Substring(0, roundto + 1)) AndAlso _value.Substring(0, roundto).Contains(".") Then
                                Dim left As String = _value.Substring(0, roundto)
                                With left
                                    ' Adds one unit, away from zero, in the last kept decimal place.
                                    ' "1.2345" has four decimals, so 1.2345 * 10^4 + 1 = 12346, and
                                    ' dividing by 10^4 gives "1.2346". The untouched tail "68E4" is
                                    ' then appended.
                                    Dim Decimals As Integer = .Length - .IndexOf(".") - 1
                                    _value = (((Convert.ToDouble(left) * (10 ^ Decimals)) + Math.Sign(Convert.ToDouble(left))) / (10 ^ Decimals)).ToString("F" & Decimals.ToString) & _value.Substring(roundto)
                                End With
                            End If
                            ' Cuts Length - MaxLength characters starting at roundto, which
                            ' removes the surplus mantissa digits and rejoins the exponent. In the
                            ' example, "1.234668E4" loses "66" at index 6, leaving "1.2346E4",
                            ' exactly 8 characters.
                            _value = _value.Remove(roundto, _value.Length - maxlength)
                        End If
                    End If
                End If

            ' String and any other type exit here, so the record's Value is not rewritten.
            Case Else : Exit Sub

        End Select

        ' Reached only for Boolean, Integer and Real; writes the normalized text back to the
        ' record.
        Store.Environment.DeveloperList(ID).Value = _value
    End Sub 'Format

    ''' <summary>
    ''' Stores a value without verification, and only when the record is flagged Modified; otherwise
    ''' the call does nothing and Value is discarded. Format runs before Backup, so the history
    ''' holds normalized text and duplicates are matched on it. For example, an Integer entry of
    ''' "007" is saved as "7" and replaces an older "7" in the history.
    ''' </summary>
    Shared Sub Save(ByVal ID As String, ByVal Value As String)
        With Store.Environment.DeveloperList(ID)
            If .Modified Then
                .Value = Value
                ' Format is gated on the same Verify flag that turns on checking, so a record that
                ' skips checks also keeps the user's text exactly as entered.
                If .Verify Then Format(ID)
                Backup(ID)
            End If
        End With
    End Sub 'Save

    ''' <summary>
    ''' Entry point for an edit coming from a control: the value is saved only when Verify finds
    ''' nothing to report. When it does find something, the list is shown in a VerifyForm owned by
    ''' the control's top-level window. In that case this method does not call Save, and the
    ''' record's Value stays as it was.
    ''' </summary>
    Shared Sub Save(ByVal Control As Control, ByVal ID As String, ByVal Value As String)
        Dim VerifyList As Verify.List = Verify(ID, Value)

        If VerifyList.Count > 0 Then
            ' Using disposes the dialog after ShowDialog returns, since a form shown modally is
            ' not disposed when it closes.
            Using Window As New VerifyForm(VerifyList)
                Window.ShowDialog(Control.TopLevelControl)
            End Using
            ' A warning is shown once; Reset All in the preferences shows it again.
            Store.Environment.DeveloperList(ID).ShowWarning = False
        Else : Save(ID, Value)
        End If
    End Sub 'Save

    ''' <summary>
    ''' Builds the report for one record. It starts with an entry keyed by ID, adds the built-in
    ''' checks when the global Store.Verify switch is on, then adds the registered control's own
    ''' PerformCheck, and finally trims the result with Clean according to the record's ShowWarning
    ''' flag. When the record's Verify flag is off, the returned list is empty, which Save(Control,
    ''' ...) treats as nothing to report.
    ''' </summary>
    Shared Function Verify(ByVal ID As String, ByVal Value As String) As Verify.List
        Dim VerifyList As New Verify.List

        With Store.Environment.DeveloperList(ID)
            If .Verify Then
                ' The entry is created before either check runs, since the built-in check writes
                ' into this entry and PerformCheck receives the whole list.
                VerifyList(ID) = New Verify(ID, Value)

                ' Store.Verify switches off only the built-in checks; the control checks below
                ' still run.
                If Store.Verify Then Verify(VerifyList(ID), Value)

                ' A record with no registered control has no handlers to ask.
                If Store.Controls(.ControlType).ContainsKey(ID) Then
                ' Only combo boxes and text boxes are cast and asked for PerformCheck; other
                ' control types add nothing here.
                Select Case .ControlType
                    Case [Enum].Control.ComboBox
                        CType(Store.Controls.Item(.ControlType).Item(ID), EnhancedComboBox).PerformCheck(VerifyList)
                    Case [Enum].Control.TextBox
                        CType(Store.Controls.Item(.ControlType).Item(ID), EnhancedTextBox).PerformCheck(VerifyList)
                End Select
                End If

                ' Clean runs last so it sees entries from both sources, and it receives the
                ' ShowWarning flag that Save(Control, ...) clears after showing the dialog.
                VerifyList.Clean(.ShowWarning)
            End If
        End With

        Return VerifyList
    End Function 'Verify

    ''' <summary>
    ''' Builds one sentence about the value and adds it as an error only if a verdict ending in a
    ''' period has been appended. The text starts as "The value {x} " plus any bounds. An accepted
    ''' value either clears the text to "" or leaves that unfinished prefix, and neither ends with
    ''' ".". For example, an Integer field given "abc" yields "The value {abc} is not a number.
    ''' Check that the value is a valid number."
    ''' </summary>
    Shared Sub Verify(ByRef Verify As Verify, ByVal Value As String)
        Dim n As String = "The value "
        Dim i As Integer

        With Store.Environment.DeveloperList(Verify.ID)
            ' The value is quoted only when it is non-empty, so an empty value reads "The value
            ' does not exist."
            If IsString(Value) AndAlso Value.Length > 0 Then n = n & "{" & Value & "} "

            ' Bounds are listed only when every Bound has a matching BoundName; names A and B with
            ' bounds 2 and 1 give "(A 2, B 1) ".
            If .Bound.Count > 0 And .Bound.Count = .BoundName.Count Then
                n &= "("

                For i = 0 To .Bound.Count - 1
                    n &= .BoundName(i) & " " & .Bound(i)
                    If i < .Bound.Count - 1 Then n &= ", "
                Next i

                n &= ") "
            End If

            ' An empty value passes only if the record allows nothing. A value equal to the
            ' record's default, compared the way IsDefault compares, passes before any type or
            ' range test, so a default that lies outside the range is never reported.
            If Not IsString(Value) OrElse Value.Length = 0 Then
                If .AllowNothing Then : n = ""
                Else : n &= "does not exist."
                End If
            ElseIf Management.Value.Default.IsDefault(Verify.ID, Value) Then : n = ""
            Else
                Dim length As Integer

                ' Only String values are length-checked here; an over-long Real is instead
                ' shortened by Format when it is saved.
                If .Type = [Enum].Type.String AndAlso Value.Length > .MaxLength Then : length = Value.Length : n &= ("is {" & length.ToString & "} characters long.  The value must be less than or equal to the field length of {" & .MaxLength.ToString & "} characters in length.")
                Else
                    ' A minus sign after the first character of the trimmed value (a value read from
                    ' a file keeps its padding) makes the value "not a number" unless the value
                    ' contains an uppercase "E". A lower-case "1e-5" is therefore rejected here.
                    If (.Type = [Enum].Type.Integer Or .Type = [Enum].Type.Real) And (Not IsNumeric(Value) OrElse (Not Value.Contains("E") AndAlso Value.Trim.Length > 1 AndAlso Value.Trim.Substring(1).Contains("-"))) Then : n &= "is not a number.  Check that the value is a valid number."
                    ' Reached only after the value passed IsNumeric, so this catches decimals such
                    ' as "2.5" in an Integer field.
                    ElseIf .Type = [Enum].Type.Integer AndAlso Not IsInteger(Value) Then : n &= "must be a whole number."
                    ElseIf .Type = [Enum].Type.Boolean AndAlso Not IsBoolean(Value) Then : n &= "must be either 'True' or 'False'."
                    ElseIf .Type = [Enum].Type.Char AndAlso Not IsChar(Value) Then : n &= "must be a single character."
                    Else
                        ' A missing or empty range accepts every value that passed the type tests,
                        ' by clearing the message.
                        If Not IsNothing(.Range) AndAlso .Range.List.Count > 0 Then
                            Select Case .Range.Type
                                Case [Enum].Range.Continuous
                                    If (.Type = [Enum].Type.Integer Or .Type = [Enum].Type.Real) AndAlso (IsNumeric(.Range.List(0)) And IsNumeric(.Range.List(.Range.List.Count - 1))) AndAlso (Convert.ToDouble(Value) < Convert.ToDouble(.Range.List(0)) Or Convert.ToDouble(Value) > Convert.ToDouble(.Range.List(.Range.List.Count - 1))) Then
                                        ' Equal limits, as in a range of {3, 3}, produce the
                                        ' wording "must equal {3}."
                                        If Convert.ToDouble(.Range.List(0)) = Convert.ToDouble(.Range.List(.Range.List.Count - 1)) Then : n &= ("must equal {" & .Range.List(0).ToString & "}.")
                                        Else : n &= ("must be greater than or equal to {" & .Range.List(0).ToString & "}, and less than or equal to {" & .Range.List(.Range.List.Count - 1).ToString & "}.")
                                        End If
                                    End If
                                Case [Enum].Range.Discrete
                                    For Each _value As String In .Range.List
                                        ' Numeric fields match by value, so "1.0" matches an item
                                        ' "1". Any field also matches by trimmed, case-insensitive
                                        ' text, so " yes " matches "YES". A match clears the
                                        ' message and ends the loop.
                                        If (.Type = [Enum].Type.Integer Or .Type = [Enum].Type.Real) AndAlso IsNumeric(_value) AndAlso Convert.ToDouble(Value) = Convert.ToDouble(_value) Then : n = "" : Exit For
                                        ElseIf Value.ToUpper.Trim = _value.ToUpper.Trim Then : n = "" : Exit For
                                        End If
                                    Next
                                    ' A message that is still non-empty here means no item
                                    ' matched.
                                    If n.Length > 0 Then
                                        n &= "must equal"
                                        ' A combo box already shows its items, so only a generic
                                        ' hint is added; other controls spell out the whole list.
                                        Select Case .ControlType
                                            Case [Enum].Control.ComboBox : n &= " an item from the list."
                                            Case Else
                                                ' Joins the items as " {a}, {b} or {c}.": a comma
                                                ' before each middle item, " or" before the last
                                                ' one, and a period after it. A single item gives "
                                                ' {a}."
                                                For i = 0 To .Range.List.Count - 1
                                                    If i > 0 And i < .Range.List.Count - 1 Then n &= ","
                                                    If i > 0 And i = .Range.List.Count - 1 Then n &= " or"
                                                    n &= " {" & .Range.List.Item(i) & "}"
                                                    If i = .Range.List.Count - 1 Then : n &= "."
                                                    End If
                                                Next i
                                        End Select
                                    End If
                                ' One-sided limits read only the first item; a value of 2 against
                                ' {5} reports "must be greater than or equal to {5}."
                                Case [Enum].Range.GreaterThanOrEqualTo
                                    If (.Type = [Enum].Type.Integer Or .Type = [Enum].Type.Real) AndAlso IsNumeric(.Range.List(0)) AndAlso Convert.ToDouble(Value) < Convert.ToDouble(.Range.List(0)) Then : n &= ("must be greater than or equal to {" & .Range.List(0).ToString & "}.")
                                    End If
                                ' The upper-limit case works the same way, so a value of 12
                                ' against {10} reports "must be less than or equal to {10}."
                                Case [Enum].Range.LessThanOrEqualTo
                                    If (.Type = [Enum].Type.Integer Or .Type = [Enum].Type.Real) AndAlso IsNumeric(.Range.List(0)) AndAlso Convert.ToDouble(Value) > Convert.ToDouble(.Range.List(0)) Then : n &= ("must be less than or equal to {" & .Range.List(0).ToString & "}.")
                                    End If
                            End Select
                        Else : n = ""
                        End If
                    End If
                End If
            End If
        End With

        ' The period test is what separates a finished verdict from an accepted value, so every
        ' failure message built above must end with ".".
        If n.EndsWith(".") Then Verify.ErrorList.Add(New Verify.Error(n))
    End Sub 'Verify

    ''' <summary>
    ''' Helpers for a record's default value: whether resetting to it is offered, what it is,
    ''' whether a value equals it, and how it is replaced.
    ''' </summary>
    Class [Default]

        ''' <summary>
        ''' Offered only when the record allows the context menu, has a default or accepts an empty
        ''' one, and the shown value is not already the default.
        ''' </summary>
        Shared Function Allowed(ByVal ID As String, ByVal Value As String) As Boolean
            With Store.Environment.DeveloperList(ID)
                Return (.AllowContextMenu And (.DefaultValue.Length > 0 OrElse .AllowNothing)) AndAlso Not IsDefault(ID, Value)
            End With
        End Function 'Allowed

        Shared Function [Get](ByVal ID As String) As String
            Return Store.Environment.DeveloperList(ID).DefaultValue
        End Function 'Get

        ''' <summary>
        ''' Returns True unless the two values differ. Numeric text is compared as Double, so "1.50"
        ''' equals a default of "1.5"; anything else is compared as case-insensitive text, so "TRUE"
        ''' equals "true". Two empty strings count as equal.
        ''' </summary>
        Shared Function IsDefault(ByVal ID As String, ByVal Value As String) As Boolean
            With Store.Environment.DeveloperList(ID)
                ' A numeric match skips the text test and falls through to Return True; numbers
                ' that differ still reach the text test, which then fails.
                If IsNumeric(.DefaultValue) And IsNumeric(Value) AndAlso Convert.ToDouble(.DefaultValue) = Convert.ToDouble(Value) Then 'nothing

                ElseIf .DefaultValue.ToLower <> Value.ToLower Then : Return False
                End If
            End With
            Return True
        End Function 'IsDefault

        ''' <summary>
        ''' Replaces the record's default after confirmation through [Call].OKCancel, choosing the
        ''' message by whether the old default and the new value are empty. When the record has no
        ''' default and does not allow nothing, the value is taken without a prompt. That happens
        ''' only if the record's current Value, not the argument, is non-empty.
        ''' </summary>
        Shared Sub [Set](ByVal ID As String, ByVal Value As String)
            Dim Notify As String = "The existing default value will be replaced."

            With Store.Environment.DeveloperList(ID)
                ' The last two branches only fill an empty default, so a declined prompt replaces
                ' nothing.
                If .DefaultValue.Length > 0 And Value.Length > 0 AndAlso [Call].OKCancel(Notify, "{" & Value & "} will replace {" & .DefaultValue & "} as the new default value.") Then : .DefaultValue = Value
                ElseIf Value.Length = 0 AndAlso [Call].OKCancel(Notify, "Warning: {nothing} or {null} will be set as the new default value.") Then : .DefaultValue = Value
                ElseIf .DefaultValue.Length = 0 And .AllowNothing And Value.Length > 0 AndAlso [Call].OKCancel(Notify, "{" & Value & "} will replace {nothing} or {null} as the new default value.") Then : .DefaultValue = Value
                ElseIf .DefaultValue.Length = 0 And Not .AllowNothing And .Value.Length > 0 Then : .DefaultValue = Value
                End If
            End With
        End Sub 'Set

    End Class

    ''' <summary>
    ''' Reads BackupValue in the order Backup keeps it: index 0 is the current value and index 1 is
    ''' the one before it.
    ''' </summary>
    Class Restore

        ''' <summary>
        ''' A plain restore needs an earlier value, so the list must hold at least two entries.
        ''' </summary>
        Shared Function Allowed(ByVal ID As String) As Boolean
            With Store.Environment.DeveloperList(ID)
                Return .AllowContextMenu And .BackupValue.Count > 1
            End With
        End Function 'Allowed

        ''' <summary>
        ''' The Boolean only selects this overload; picking from a list is offered once at least two
        ''' earlier values exist, which means three entries.
        ''' </summary>
        Shared Function Allowed(ByVal ID As String, ByVal Extended As Boolean) As Boolean
            With Store.Environment.DeveloperList(ID)
                Return .AllowContextMenu And .BackupValue.Count > 2
            End With
        End Function 'Allowed

        ''' <summary>
        ''' Hides the restore when the shown value already equals the value a restore would give.
        ''' </summary>
        Shared Function Allowed(ByVal ID As String, ByVal Value As String) As Boolean
            With Store.Environment.DeveloperList(ID)
                Return Allowed(ID) AndAlso Not IsRestore(ID, Value)
            End With
        End Function 'Allowed

        ''' <summary>
        ''' Without Extended, returns the previous value at index 1, or the current Value when there
        ''' is no earlier one. With Extended, the user picks from the whole history, current value
        ''' included, through [Call].Choose. Any result not in the list falls back to the current
        ''' Value rather than to index 1.
        ''' </summary>
        Shared Function [Get](ByVal ID As String, ByVal Extended As Boolean) As String
            Dim n As String

            With Store.Environment.DeveloperList(ID)
                n = .Value

                With .BackupValue
                    If .Count > 1 Then : n = .Item(1)
                    End If
                End With

                If Extended Then
                    n = [Call].Choose("Select a value from the list to restore.", .BackupValue)
                    If Not .BackupValue.Contains(n) Then : n = .Value
                    End If
                End If
            End With
            Return n
        End Function 'Get

        ''' <summary>
        ''' Uses plain string equality against the non-extended restore value, with no numeric
        ''' comparison, so "1.0" and "1" count as different.
        ''' </summary>
        Shared Function IsRestore(ByVal ID As String, ByVal Value As String) As Boolean
            Return Value = [Get](ID, False)
        End Function 'IsRestore

    End Class

End Class

End Class
