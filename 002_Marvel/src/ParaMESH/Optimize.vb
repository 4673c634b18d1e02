' Persists and restores the optimization settings held in the OSTRICH control lists and parameter
' store, and opens the dialogs that edit them. SaveSession rebuilds an ostrich element under the
' session's paramesh element. It writes one child per checkbox, combobox, radiobutton, textbox and
' parameter, each keyed by an id attribute. LoadSession walks the same element names and pushes
' each attribute back onto the control or parameter with that id. Both sides share attribute
' names, the write-only-when-False rule for flags and the invariant-culture number format, so a
' change to one side must be mirrored in the other. RunModel fills the OST message texts before
' showing the main form, and the SetOne overloads show the per-parameter form and copy its
' checkbox into the control's Optimize flag.
Imports ParaMESH_RL
Namespace ParaMESH
''' <summary>
''' Apart from the two scratch XML fields below, the settings this class reads and writes live in
''' OSTRICH and ParaMESH_RL.Definitions rather than in the instance.
''' </summary>
Public Class Optimize : Inherits PlugIns.Optimize

    Dim _ContextMenu As New Windows.Forms.ContextMenu
    ''' <summary>
    ''' Scratch element for SaveSession: each loop iteration assigns a fresh element here, fills its
    ''' attributes and appends it, so after a save it still refers to the last element written.
    ''' </summary>
    Dim _Element As Xml.XmlElement = Nothing
    ''' <summary>
    ''' Scratch child for SaveSession's param loop; each sub-element is created, filled and appended
    ''' to _Element before the next one replaces it here.
    ''' </summary>
    Dim _SubElement As Xml.XmlElement = Nothing

    ''' <summary>
    ''' Constant flag that reads no state; OnlyNumeric, SupportsMany and SupportsOne below are
    ''' likewise fixed values.
    ''' </summary>
    Public ReadOnly Property IsRunModel As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Restores settings written by SaveSession; nothing happens unless a paramesh element exists,
    ''' and Item takes its first direct child named ostrich. Each attribute is applied only when
    ''' present (and, for flags, only when IsBoolean accepts it), so an absent attribute leaves the
    ''' control's current value untouched rather than resetting it.
    ''' </summary>
    Public Sub LoadSession(ByVal Session As System.Xml.XmlDocument)

        If Session.GetElementsByTagName("paramesh").Count > 0 Then
            With Session.Item("paramesh")
                If .GetElementsByTagName("ostrich").Count > 0 Then
                    With .Item("ostrich")
                        ' Both locals are typed as the enhanced controls so that DefaultValue and
                        ' DynamicHelpLock are reachable in the With blocks, while Checked is
                        ' reached through the casts.
                        Dim _CheckBox As EnhancedCheckbox
                        Dim _RadioButton As EnhancedRadioButton

                        ' GetElementsByTagName searches every descendant of the ostrich element,
                        ' not only its direct children; a checkbox element without an id is
                        ' skipped.
                        For Each Element As Xml.XmlElement In .GetElementsByTagName("checkbox")
                            If Element.HasAttribute("id") Then
                                _CheckBox = OSTRICH.CheckBoxList(Element.GetAttribute("id"))
                                With _CheckBox
                                    ' Checked is set through the Windows Forms CheckBox type;
                                    ' Convert.ToBoolean reads the "True"/"False" text that
                                    ' Boolean.ToString produces in SaveSession, ignoring case.
                                    If Element.HasAttribute("value") AndAlso IsBoolean(Element.GetAttribute("value")) Then DirectCast(_CheckBox, Windows.Forms.CheckBox).Checked = Convert.ToBoolean(Element.GetAttribute("value"))
                                    If Element.HasAttribute("defaultValue") AndAlso IsBoolean(Element.GetAttribute("defaultValue")) Then .DefaultValue = Convert.ToBoolean(Element.GetAttribute("defaultValue"))
                                    If Element.HasAttribute("dynamicHelpLock") AndAlso IsBoolean(Element.GetAttribute("dynamicHelpLock")) Then .DynamicHelpLock = Convert.ToBoolean(Element.GetAttribute("dynamicHelpLock"))
                                End With
                            End If
                        Next

                        ' Combobox values are plain strings and are copied without checks; only
                        ' the flag attributes pass through IsBoolean.
                        For Each Element As Xml.XmlElement In .GetElementsByTagName("combobox")
                            If Element.HasAttribute("id") Then
                                With OSTRICH.ComboBoxList(Element.GetAttribute("id"))
                                    If Element.HasAttribute("value") Then .Value = Element.GetAttribute("value")
                                    If Element.HasAttribute("defaultValue") Then .DefaultValue = Element.GetAttribute("defaultValue")
                                    If Element.HasAttribute("backupValue") Then .BackupValue = Element.GetAttribute("backupValue")
                                    ' SaveSession writes modified only when HasChanged is False,
                                    ' so a session without it keeps whatever HasChanged the
                                    ' combobox already has.
                                    If Element.HasAttribute("modified") AndAlso IsBoolean(Element.GetAttribute("modified")) Then .HasChanged = Convert.ToBoolean(Element.GetAttribute("modified"))
                                    If Element.HasAttribute("showWarning") AndAlso IsBoolean(Element.GetAttribute("showWarning")) Then .ShowWarning = Convert.ToBoolean(Element.GetAttribute("showWarning"))
                                    If Element.HasAttribute("verify") AndAlso IsBoolean(Element.GetAttribute("verify")) Then .Verify = Convert.ToBoolean(Element.GetAttribute("verify"))
                                    If Element.HasAttribute("dynamicHelpLock") AndAlso IsBoolean(Element.GetAttribute("dynamicHelpLock")) Then .DynamicHelpLock = Convert.ToBoolean(Element.GetAttribute("dynamicHelpLock"))
                                End With
                            End If
                        Next

                        ' Same pattern as the checkbox loop, with Checked set through the Windows
                        ' Forms RadioButton type.
                        For Each Element As Xml.XmlElement In .GetElementsByTagName("radiobutton")
                            If Element.HasAttribute("id") Then
                                _RadioButton = OSTRICH.RadioButtonList(Element.GetAttribute("id"))
                                With _RadioButton
                                    If Element.HasAttribute("value") AndAlso IsBoolean(Element.GetAttribute("value")) Then DirectCast(_RadioButton, Windows.Forms.RadioButton).Checked = Convert.ToBoolean(Element.GetAttribute("value"))
                                    If Element.HasAttribute("defaultValue") AndAlso IsBoolean(Element.GetAttribute("defaultValue")) Then .DefaultValue = Convert.ToBoolean(Element.GetAttribute("defaultValue"))
                                    If Element.HasAttribute("dynamicHelpLock") AndAlso IsBoolean(Element.GetAttribute("dynamicHelpLock")) Then .DynamicHelpLock = Convert.ToBoolean(Element.GetAttribute("dynamicHelpLock"))
                                End With
                            End If
                        Next

                        ' Textbox attributes mirror the combobox ones one for one, because
                        ' SaveSession writes both with the same rules.
                        For Each Element As Xml.XmlElement In .GetElementsByTagName("textbox")
                            If Element.HasAttribute("id") Then
                                With OSTRICH.TextBoxList(Element.GetAttribute("id"))
                                    If Element.HasAttribute("value") Then .Value = Element.GetAttribute("value")
                                    If Element.HasAttribute("defaultValue") Then .DefaultValue = Element.GetAttribute("defaultValue")
                                    If Element.HasAttribute("backupValue") Then .BackupValue = Element.GetAttribute("backupValue")
                                    If Element.HasAttribute("modified") AndAlso IsBoolean(Element.GetAttribute("modified")) Then .HasChanged = Convert.ToBoolean(Element.GetAttribute("modified"))
                                    If Element.HasAttribute("showWarning") AndAlso IsBoolean(Element.GetAttribute("showWarning")) Then .ShowWarning = Convert.ToBoolean(Element.GetAttribute("showWarning"))
                                    If Element.HasAttribute("verify") AndAlso IsBoolean(Element.GetAttribute("verify")) Then .Verify = Convert.ToBoolean(Element.GetAttribute("verify"))
                                    If Element.HasAttribute("dynamicHelpLock") AndAlso IsBoolean(Element.GetAttribute("dynamicHelpLock")) Then .DynamicHelpLock = Convert.ToBoolean(Element.GetAttribute("dynamicHelpLock"))
                                End With
                            End If
                        Next

                        ' Each param element addresses an entry of OSTRICH.Store.ParamList by id.
                        ' Its sub-elements are matched by name, so their order in the file does
                        ' not matter, and a repeated name is applied once per copy with the last
                        ' one winning.
                        For Each Element As Xml.XmlElement In .GetElementsByTagName("param")
                            If Element.HasAttribute("id") Then
                                With OSTRICH.Store.ParamList(Element.GetAttribute("id"))
                                    ' The presence of initrandom alone sets InitRandom; nothing
                                    ' here clears it, so a parameter already marked keeps the mark
                                    ' when the session has no initrandom element.
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("initrandom")
                                        .InitRandom = True
                                    Next
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("initval")
                                        With .InitVal
                                            ' TryParse with NumberStyles.Float and the invariant
                                            ' culture guards the conversion: "1.5e-3" becomes
                                            ' 0.0015, while "1,5" fails because Float allows no
                                            ' group separator, and Value then stays as it was
                                            ' instead of the conversion throwing.
                                            If SubElement.HasAttribute("value") AndAlso Double.TryParse(SubElement.GetAttribute("value"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then .Value = Convert.ToDouble(SubElement.GetAttribute("value"), Globalization.CultureInfo.InvariantCulture)
                                            ' DefaultValue and BackupValue are kept as text and
                                            ' copied unparsed, unlike Value.
                                            If SubElement.HasAttribute("defaultValue") Then .DefaultValue = SubElement.GetAttribute("defaultValue")
                                            If SubElement.HasAttribute("backupValue") Then .BackupValue = SubElement.GetAttribute("backupValue")
                                        End With
                                    Next
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("lowbnd")
                                        With .LowBnd
                                            If SubElement.HasAttribute("value") AndAlso Double.TryParse(SubElement.GetAttribute("value"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then .Value = Convert.ToDouble(SubElement.GetAttribute("value"), Globalization.CultureInfo.InvariantCulture)
                                            If SubElement.HasAttribute("defaultValue") Then .DefaultValue = SubElement.GetAttribute("defaultValue")
                                            If SubElement.HasAttribute("backupValue") Then .BackupValue = SubElement.GetAttribute("backupValue")
                                        End With
                                    Next
                                    ' The three Tx fields hold strings, so unlike the bounds and
                                    ' the initial value they are copied without parsing.
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("txin")
                                        With .TxIn
                                            If SubElement.HasAttribute("value") Then .Value = SubElement.GetAttribute("value")
                                            If SubElement.HasAttribute("defaultValue") Then .DefaultValue = SubElement.GetAttribute("defaultValue")
                                            If SubElement.HasAttribute("backupValue") Then .BackupValue = SubElement.GetAttribute("backupValue")
                                        End With
                                    Next
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("txost")
                                        With .TxOst
                                            If SubElement.HasAttribute("value") Then .Value = SubElement.GetAttribute("value")
                                            If SubElement.HasAttribute("defaultValue") Then .DefaultValue = SubElement.GetAttribute("defaultValue")
                                            If SubElement.HasAttribute("backupValue") Then .BackupValue = SubElement.GetAttribute("backupValue")
                                        End With
                                    Next
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("txout")
                                        With .TxOut
                                            If SubElement.HasAttribute("value") Then .Value = SubElement.GetAttribute("value")
                                            If SubElement.HasAttribute("defaultValue") Then .DefaultValue = SubElement.GetAttribute("defaultValue")
                                            If SubElement.HasAttribute("backupValue") Then .BackupValue = SubElement.GetAttribute("backupValue")
                                        End With
                                    Next
                                    ' The upper bound uses the same parse guard as initval and
                                    ' lowbnd.
                                    For Each SubElement As Xml.XmlElement In Element.GetElementsByTagName("uprbnd")
                                        With .UprBnd
                                            If SubElement.HasAttribute("value") AndAlso Double.TryParse(SubElement.GetAttribute("value"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then .Value = Convert.ToDouble(SubElement.GetAttribute("value"), Globalization.CultureInfo.InvariantCulture)
                                            If SubElement.HasAttribute("defaultValue") Then .DefaultValue = SubElement.GetAttribute("defaultValue")
                                            If SubElement.HasAttribute("backupValue") Then .BackupValue = SubElement.GetAttribute("backupValue")
                                        End With
                                    Next
                                End With
                            End If
                        Next

                    End With
                End If
            End With
        End If

    End Sub

    Public ReadOnly Property OnlyNumeric As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Registers the eight OST message texts in the shared message store, then shows MainForm
    ''' modally. The texts are assigned before the dialog opens, so lookups by these keys while it
    ''' runs find this wording; Using disposes the form once ShowDialog returns.
    ''' </summary>
    Public Sub RunModel()

        With ParaMESH_RL.Definitions.Store
            .MessageList("OST01").Message = "The selected observations will be permanently removed.  Do you wish to continue?"
            .MessageList("OST02").Message = "The parameter will not be optimized.  You can re-add the parameter to the list with the 'Add Parameter' button.  Do you wish to continue?"
            .MessageList("OST03").Message = "Choose a registered parameter from the drop-down list."
            .MessageList("OST04").Message = "Please wait while OSTRICH is run..."
            .MessageList("OST05").Message = "The OSTRICH configuration file has been saved."
            .MessageList("OST06").Message = "The file could not be opened.  Ensure the file exists before trying to parse the file."
            .MessageList("OST07").Message = "Would you like to load the OSTRICH configuration file from your working directory?"
            .MessageList("OST08").Message = "The keyword does not exist.  Preview the file, change the keyword, and try to parse the file again."
        End With

        Using form As New MainForm
            form.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Writes every OSTRICH control and parameter setting into the session document in place, and
    ''' writes nothing when no paramesh element exists. Each control becomes one element whose id is
    ''' its list key, emitted in the order the list enumerates its keys; LoadSession looks the ids
    ''' up again in the same lists.
    ''' </summary>
    Public Sub SaveSession(ByRef Session As System.Xml.XmlDocument)

        If Session.GetElementsByTagName("paramesh").Count > 0 Then
            With Session.Item("paramesh")
                ' An ostrich element of an earlier save is replaced, so Item below returns the
                ' new one, which the load side reads.
                If Not IsNothing(.Item("ostrich")) Then .RemoveChild(.Item("ostrich"))
                ' The fresh ostrich element starts empty, so the output holds only the settings
                ' enumerated below.
                .AppendChild(Session.CreateElement("ostrich"))
                With .Item("ostrich")

                    ' value always holds Checked as "True" or "False", but dynamicHelpLock is
                    ' written only when False, so on load an absent attribute leaves the lock as
                    ' it is.
                    For Each Key As String In OSTRICH.CheckBoxList.Keys ' CheckBoxList
                        _Element = Session.CreateElement("checkbox")
                        With OSTRICH.CheckBoxList(Key)
                            _Element.SetAttribute("id", Key)
                            _Element.SetAttribute("value", DirectCast(OSTRICH.CheckBoxList.Item(Key), Windows.Forms.CheckBox).Checked.ToString)
                            _Element.SetAttribute("defaultValue", .DefaultValue.ToString)
                            If Not .DynamicHelpLock Then _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString)
                        End With
                        .AppendChild(_Element)
                    Next

                    For Each Key As String In OSTRICH.ComboBoxList.Keys ' ComboBoxList
                        _Element = Session.CreateElement("combobox")
                        With OSTRICH.ComboBoxList(Key)
                            _Element.SetAttribute("id", Key)
                            _Element.SetAttribute("value", .Value)
                            _Element.SetAttribute("defaultValue", .DefaultValue)
                            ' An empty BackupValue is omitted, and the three flags below are
                            ' written only when False. Example: HasChanged True and ShowWarning
                            ' False give showWarning="False" and no modified attribute, and
                            ' loading that restores ShowWarning while leaving HasChanged
                            ' untouched.
                            If .BackupValue.Length > 0 Then _Element.SetAttribute("backupValue", .BackupValue)
                            If .HasChanged = False Then _Element.SetAttribute("modified", .HasChanged.ToString)
                            If .ShowWarning = False Then _Element.SetAttribute("showWarning", .ShowWarning.ToString)
                            If .Verify = False Then _Element.SetAttribute("verify", .Verify.ToString)
                            If Not .DynamicHelpLock Then _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString)
                        End With
                        .AppendChild(_Element)
                    Next

                    For Each Key As String In OSTRICH.RadioButtonList.Keys ' RadioButtonList
                        _Element = Session.CreateElement("radiobutton")
                        With OSTRICH.RadioButtonList(Key)
                            _Element.SetAttribute("id", Key)
                            _Element.SetAttribute("value", DirectCast(OSTRICH.RadioButtonList.Item(Key), Windows.Forms.RadioButton).Checked.ToString)
                            _Element.SetAttribute("defaultValue", .DefaultValue.ToString)
                            If Not .DynamicHelpLock Then _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString)
                        End With
                        .AppendChild(_Element)
                    Next

                    For Each Key As String In OSTRICH.TextBoxList.Keys ' TextBoxList
                        _Element = Session.CreateElement("textbox")
                        With OSTRICH.TextBoxList(Key)
                            _Element.SetAttribute("id", Key)
                            _Element.SetAttribute("value", .Value)
                            _Element.SetAttribute("defaultValue", .DefaultValue)
                            ' Same omission rules as the combobox section, which keeps both
                            ' readable by the shared load code.
                            If .BackupValue.Length > 0 Then _Element.SetAttribute("backupValue", .BackupValue)
                            If .HasChanged = False Then _Element.SetAttribute("modified", .HasChanged.ToString)
                            If .ShowWarning = False Then _Element.SetAttribute("showWarning", .ShowWarning.ToString)
                            If .Verify = False Then _Element.SetAttribute("verify", .Verify.ToString)
                            If Not .DynamicHelpLock Then _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString)
                        End With
                        .AppendChild(_Element)
                    Next

                    ' Each parameter gets all six value sub-elements in a fixed order, preceded by
                    ' an empty initrandom element only when InitRandom is set.
                    For Each Key As String In OSTRICH.Store.ParamList.Keys ' ParamList
                        _Element = Session.CreateElement("param")
                        With OSTRICH.Store.ParamList(Key)
                            _Element.SetAttribute("id", Key)
                            If .InitRandom Then
                                _SubElement = Session.CreateElement("initrandom")
                                _Element.AppendChild(_SubElement)
                            End If
                            _SubElement = Session.CreateElement("initval")
                            With .InitVal
                                ' Numeric values are formatted with the invariant culture, so the
                                ' text uses a period decimal separator on any machine and passes
                                ' the invariant TryParse in LoadSession. For example, 0.0015 is
                                ' written as "0.0015" rather than "0,0015".
                                _SubElement.SetAttribute("value", .Value.ToString(Globalization.CultureInfo.InvariantCulture))
                                _SubElement.SetAttribute("defaultValue", .DefaultValue)
                                If .BackupValue.Length > 0 Then _SubElement.SetAttribute("backupValue", .BackupValue)
                            End With
                            _Element.AppendChild(_SubElement)
                            _SubElement = Session.CreateElement("lowbnd")
                            With .LowBnd
                                _SubElement.SetAttribute("value", .Value.ToString(Globalization.CultureInfo.InvariantCulture))
                                _SubElement.SetAttribute("defaultValue", .DefaultValue)
                                If .BackupValue.Length > 0 Then _SubElement.SetAttribute("backupValue", .BackupValue)
                            End With
                            _Element.AppendChild(_SubElement)
                            _SubElement = Session.CreateElement("txin")
                            With .TxIn
                                ' Tx values are strings and are written as they stand, with no
                                ' culture formatting.
                                _SubElement.SetAttribute("value", .Value)
                                _SubElement.SetAttribute("defaultValue", .DefaultValue)
                                If .BackupValue.Length > 0 Then _SubElement.SetAttribute("backupValue", .BackupValue)
                            End With
                            _Element.AppendChild(_SubElement)
                            _SubElement = Session.CreateElement("txost")
                            With .TxOst
                                _SubElement.SetAttribute("value", .Value)
                                _SubElement.SetAttribute("defaultValue", .DefaultValue)
                                If .BackupValue.Length > 0 Then _SubElement.SetAttribute("backupValue", .BackupValue)
                            End With
                            _Element.AppendChild(_SubElement)
                            _SubElement = Session.CreateElement("txout")
                            With .TxOut
                                _SubElement.SetAttribute("value", .Value)
                                _SubElement.SetAttribute("defaultValue", .DefaultValue)
                                If .BackupValue.Length > 0 Then _SubElement.SetAttribute("backupValue", .BackupValue)
                            End With
                            _Element.AppendChild(_SubElement)
                            _SubElement = Session.CreateElement("uprbnd")
                            With .UprBnd
                                ' Formatted like initval and lowbnd so all three numeric fields
                                ' load through the same guard.
                                _SubElement.SetAttribute("value", .Value.ToString(Globalization.CultureInfo.InvariantCulture))
                                _SubElement.SetAttribute("defaultValue", .DefaultValue)
                                If .BackupValue.Length > 0 Then _SubElement.SetAttribute("backupValue", .BackupValue)
                            End With
                            _Element.AppendChild(_SubElement)
                        End With
                        If _Element.Attributes.Count > 0 Then .AppendChild(_Element)
                    Next
                End With
            End With
        End If

    End Sub

    ''' <summary>
    ''' Returns False, matching SetMany below, whose body is empty.
    ''' </summary>
    Public ReadOnly Property SupportsMany As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns True; the two SetOne overloads below provide the per-control path.
    ''' </summary>
    Public ReadOnly Property SupportsOne As Boolean
        Get
            Return True
        End Get
    End Property

    Public Sub SetMany()

    End Sub

    ''' <summary>
    ''' Shows ParameterForm modally for the given file id and combobox, then copies the state of the
    ''' form's EnhancedCheckbox1 into the combobox's Optimize flag. The read happens inside the
    ''' Using block, before the form is disposed. ComboBox is ByRef but never reassigned, so only
    ''' the object it refers to changes.
    ''' </summary>
    Public Sub SetOne(ByVal FileID As String, ByRef ComboBox As ParaMESH_RL.EnhancedComboBox)

        Using form As New ParameterForm(FileID, ComboBox)
            With form
                .ShowDialog()
                ' Optimize is taken from the checkbox however the dialog was closed, since the
                ' ShowDialog result is not examined.
                ComboBox.Optimize = DirectCast(.EnhancedCheckbox1, Windows.Forms.CheckBox).Checked
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Textbox counterpart of the overload above, in the same order: modal dialog first, then the
    ''' Optimize flag read from EnhancedCheckbox1 before disposal.
    ''' </summary>
    Public Sub SetOne(ByVal FileID As String, ByRef TextBox As ParaMESH_RL.EnhancedTextBox)

        Using form As New ParameterForm(FileID, TextBox)
            With form
                .ShowDialog()
                TextBox.Optimize = DirectCast(.EnhancedCheckbox1, Windows.Forms.CheckBox).Checked
            End With
        End Using

    End Sub

End Class
End Namespace
