' Connects the OSTRICH optimizer to the host through the Optimizer interface: it saves and
' restores its settings in the session XML document and opens its forms. SaveSession rebuilds an
' "ostrich" node under the "paramesh" root from OSTRICH.Store.DeveloperList and
' OSTRICH.Store.ParamList. LoadSession reads that node back into the same stores by id, so the two
' methods must agree on every tag and attribute name. The dynamicHelpLock, modified, showWarning
' and verify flags are written only when False. On load, an attribute that is absent or fails its
' check leaves the stored field as it was. RunModel sets the OST message texts and shows MainForm
' modally, and SetOne opens ParameterForm for a single parameter id.
Imports System.Xml
Imports Marvel.Definition

Namespace Marvel
    Public Class Optimizer : Implements [Interface].Optimizer


#Region "Declarations"

        Private _ContextMenu As New ContextMenu
        ''' <summary>
        ''' Scratch slot for the element SaveSession is building. Each loop iteration replaces it
        ''' with a freshly created element, fills it and appends it, so nothing carries over between
        ''' entries or between saves.
        ''' </summary>
        Private _Element As XmlElement = Nothing
        ''' <summary>
        ''' Holds each child node of the current param element (initrandom, initval, lowbnd, txin,
        ''' txost, txout, uprbnd) from its creation until it is appended to _Element.
        ''' </summary>
        Private _SubElement As XmlElement = Nothing

#End Region

        Public Sub Initialize() Implements [Interface].Optimizer.Initialize

        End Sub

        ''' <summary>
        ''' Restores what SaveSession wrote. It returns without touching the stores when there is no
        ''' paramesh element or no ostrich element under it. Otherwise store fields are overwritten
        ''' only for attributes that are present and pass their check, so any setting missing from
        ''' the file keeps its current value.
        ''' </summary>
        Public Sub LoadSession(ByRef Session As System.Xml.XmlDocument) Implements [Interface].Optimizer.LoadSession
            If Not Session.GetElementsByTagName("paramesh").Count > 0 Then Return

            ' The XmlDocument indexer returns the first child element of the document with this
            ' name, which is the root element when that is named paramesh.
            Dim paramesh As XmlElement = Session("paramesh")
            If Not paramesh.GetElementsByTagName("ostrich").Count > 0 Then Return

            ' The XmlElement indexer returns the first child element named ostrich. Every loop
            ' below searches within this node only.
            Dim ostrichElement As XmlElement = paramesh("ostrich")

#Region "segments"

            ' GetElementsByTagName matches checkbox elements at any depth below the ostrich node.
            ' Elements without an id are skipped, and each id selects the DeveloperList entry
            ' whose fields are updated in place.
            For Each element As XmlElement In ostrichElement.GetElementsByTagName("checkbox")
                If element.HasAttribute("id") Then
                    With OSTRICH.Store.DeveloperList(element.GetAttribute("id"))
                        ' value and defaultValue are stored as the attribute text, and only after
                        ' IsBoolean accepts it. dynamicHelpLock is converted to a Boolean. Text
                        ' that fails the check leaves the field unchanged.
                        If element.HasAttribute("value") AndAlso IsBoolean(element.GetAttribute("value")) Then
                            .Value = element.GetAttribute("value")
                        End If
                        If element.HasAttribute("defaultValue") AndAlso _
                            IsBoolean(element.GetAttribute("defaultValue")) Then
                            .DefaultValue = element.GetAttribute("defaultValue")
                        End If
                        If element.HasAttribute("dynamicHelpLock") AndAlso _
                            IsBoolean(element.GetAttribute("dynamicHelpLock")) Then
                            .DynamicHelpLock = Convert.ToBoolean(element.GetAttribute("dynamicHelpLock"))
                        End If
                    End With
                End If
            Next

            ' For comboboxes, value and defaultValue are copied as free text with no check. Only
            ' the flag attributes must pass IsBoolean before Convert.ToBoolean is applied.
            For Each element As XmlElement In ostrichElement.GetElementsByTagName("combobox")
                If element.HasAttribute("id") Then
                    With OSTRICH.Store.DeveloperList(element.GetAttribute("id"))
                        If element.HasAttribute("value") Then
                            .Value = element.GetAttribute("value")
                        End If
                        If element.HasAttribute("defaultValue") Then
                            .DefaultValue = element.GetAttribute("defaultValue")
                        End If
                        ' SaveSession joins the backup list with ':' and splitting reverses that:
                        ' "a:b:c" becomes the three entries "a", "b" and "c". An empty attribute
                        ' yields a list holding one empty string, because splitting an empty
                        ' string returns one element.
                        If element.HasAttribute("backupValue") Then
                            .BackupValue = New List(Of String)( _
                                element.GetAttribute("backupValue").Split(":"c))
                        End If
                        If element.HasAttribute("modified") AndAlso _
                            IsBoolean(element.GetAttribute("modified")) Then
                            .Modified = Convert.ToBoolean(element.GetAttribute("modified"))
                        End If
                        If element.HasAttribute("showWarning") AndAlso _
                            IsBoolean(element.GetAttribute("showWarning")) Then
                            .ShowWarning = Convert.ToBoolean(element.GetAttribute("showWarning"))
                        End If
                        If element.HasAttribute("verify") AndAlso _
                            IsBoolean(element.GetAttribute("verify")) Then
                            .Verify = Convert.ToBoolean(element.GetAttribute("verify"))
                        End If
                        If element.HasAttribute("dynamicHelpLock") AndAlso _
                            IsBoolean(element.GetAttribute("dynamicHelpLock")) Then
                            .DynamicHelpLock = Convert.ToBoolean(element.GetAttribute("dynamicHelpLock"))
                        End If
                    End With
                End If
            Next

            ' Radio buttons follow the checkbox rules: value and defaultValue are kept as text
            ' once IsBoolean accepts them.
            For Each element As XmlElement In ostrichElement.GetElementsByTagName("radiobutton")
                If element.HasAttribute("id") Then
                    With OSTRICH.Store.DeveloperList(element.GetAttribute("id"))
                        If element.HasAttribute("value") AndAlso _
                            IsBoolean(element.GetAttribute("value")) Then
                            .Value = element.GetAttribute("value")
                        End If
                        If element.HasAttribute("defaultValue") AndAlso _
                            IsBoolean(element.GetAttribute("defaultValue")) Then
                            .DefaultValue = element.GetAttribute("defaultValue")
                        End If
                        If element.HasAttribute("dynamicHelpLock") AndAlso _
                            IsBoolean(element.GetAttribute("dynamicHelpLock")) Then
                            .DynamicHelpLock = Convert.ToBoolean(element.GetAttribute("dynamicHelpLock"))
                        End If
                    End With
                End If
            Next

            ' Text boxes follow the combobox rules, including the ':'-separated backupValue list
            ' and the IsBoolean-gated flags.
            For Each element As XmlElement In ostrichElement.GetElementsByTagName("textbox")
                If element.HasAttribute("id") Then
                    With OSTRICH.Store.DeveloperList(element.GetAttribute("id"))
                        If element.HasAttribute("value") Then
                            .Value = element.GetAttribute("value")
                        End If
                        If element.HasAttribute("defaultValue") Then
                            .DefaultValue = element.GetAttribute("defaultValue")
                        End If
                        If element.HasAttribute("backupValue") Then
                            .BackupValue = New List(Of String)( _
                                element.GetAttribute("backupValue").Split(":"c))
                        End If
                        If element.HasAttribute("modified") AndAlso _
                            IsBoolean(element.GetAttribute("modified")) Then
                            .Modified = Convert.ToBoolean(element.GetAttribute("modified"))
                        End If
                        If element.HasAttribute("showWarning") AndAlso _
                            IsBoolean(element.GetAttribute("showWarning")) Then
                            .ShowWarning = Convert.ToBoolean(element.GetAttribute("showWarning"))
                        End If
                        If element.HasAttribute("dynamicHelpLock") AndAlso _
                            IsBoolean(element.GetAttribute("dynamicHelpLock")) Then
                            .DynamicHelpLock = Convert.ToBoolean(element.GetAttribute("dynamicHelpLock"))
                        End If
                        If element.HasAttribute("verify") AndAlso _
                            IsBoolean(element.GetAttribute("verify")) Then
                            .Verify = Convert.ToBoolean(element.GetAttribute("verify"))
                        End If
                    End With
                End If
            Next

#End Region

#Region "param"

            ' Each param element updates the ParamList entry named by its id. Its child elements
            ' are searched at any depth below the param element.
            For Each element As XmlElement In ostrichElement.GetElementsByTagName("param")
                If element.HasAttribute("id") Then
                    With OSTRICH.Store.ParamList(element.GetAttribute("id"))
                        If element.HasAttribute("optimize") AndAlso _
                            IsBoolean(element.GetAttribute("optimize")) Then
                            .Optimize = Convert.ToBoolean(element.GetAttribute("optimize"))
                        End If
                        ' The mere presence of an initrandom element sets InitRandom to True.
                        ' Nothing here sets it back to False, so a param saved without the marker
                        ' keeps whatever InitRandom it had before loading.
                        For Each subelement As XmlElement In element.GetElementsByTagName("initrandom")
                            .InitRandom = True
                        Next

                        ' When several initval elements are present, each is applied in document
                        ' order and the last valid value wins. The value is parsed with Float
                        ' style in the invariant culture, so "1.5e-3" is accepted under any
                        ' locale, while "1,5" is rejected and the old value is kept. defaultValue
                        ' and backupValue are stored as strings.
                        For Each subelement As XmlElement In element.GetElementsByTagName("initval")
                            With .InitVal
                                If subelement.HasAttribute("value") AndAlso _
                                    Double.TryParse(subelement.GetAttribute("value"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then
                                    .Value = Convert.ToDouble(subelement.GetAttribute("value"), Globalization.CultureInfo.InvariantCulture)
                                End If
                                If subelement.HasAttribute("defaultValue") Then
                                    .DefaultValue = subelement.GetAttribute("defaultValue")
                                End If
                                If subelement.HasAttribute("backupValue") Then
                                    .BackupValue = subelement.GetAttribute("backupValue")
                                End If
                            End With
                        Next

                        ' Same numeric rule as initval: the lower bound changes only when its text
                        ' parses as an invariant-culture Double.
                        For Each subelement As XmlElement In element.GetElementsByTagName("lowbnd")
                            With .LowBnd
                                If subelement.HasAttribute("value") AndAlso _
                                    Double.TryParse(subelement.GetAttribute("value"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then
                                    .Value = Convert.ToDouble(subelement.GetAttribute("value"), Globalization.CultureInfo.InvariantCulture)
                                End If
                                If subelement.HasAttribute("defaultValue") Then
                                    .DefaultValue = subelement.GetAttribute("defaultValue")
                                End If
                                If subelement.HasAttribute("backupValue") Then
                                    .BackupValue = subelement.GetAttribute("backupValue")
                                End If
                            End With
                        Next

                        ' txin, txost and txout hold text, so their values are copied without
                        ' parsing.
                        For Each subelement As XmlElement In element.GetElementsByTagName("txin")
                            With .TxIn
                                If subelement.HasAttribute("value") Then
                                    .Value = subelement.GetAttribute("value")
                                End If
                                If subelement.HasAttribute("defaultValue") Then
                                    .DefaultValue = subelement.GetAttribute("defaultValue")
                                End If
                                If subelement.HasAttribute("backupValue") Then
                                    .BackupValue = subelement.GetAttribute("backupValue")
                                End If
                            End With
                        Next

                        For Each subelement As XmlElement In element.GetElementsByTagName("txost")
                            With .TxOst
                                If subelement.HasAttribute("value") Then
                                    .Value = subelement.GetAttribute("value")
                                End If
                                If subelement.HasAttribute("defaultValue") Then
                                    .DefaultValue = subelement.GetAttribute("defaultValue")
                                End If
                                If subelement.HasAttribute("backupValue") Then
                                    .BackupValue = subelement.GetAttribute("backupValue")
                                End If
                            End With
                        Next

                        For Each subelement As XmlElement In element.GetElementsByTagName("txout")
                            With .TxOut
                                If subelement.HasAttribute("value") Then
                                    .Value = subelement.GetAttribute("value")
                                End If
                                If subelement.HasAttribute("defaultValue") Then
                                    .DefaultValue = subelement.GetAttribute("defaultValue")
                                End If
                                If subelement.HasAttribute("backupValue") Then
                                    .BackupValue = subelement.GetAttribute("backupValue")
                                End If
                            End With
                        Next

                        ' Same numeric rule as initval and lowbnd, applied to the upper bound.
                        For Each subelement As XmlElement In element.GetElementsByTagName("uprbnd")
                            With .UprBnd
                                If subelement.HasAttribute("value") AndAlso _
                                    Double.TryParse(subelement.GetAttribute("value"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then
                                    .Value = Convert.ToDouble(subelement.GetAttribute("value"), Globalization.CultureInfo.InvariantCulture)
                                End If
                                If subelement.HasAttribute("defaultValue") Then
                                    .DefaultValue = subelement.GetAttribute("defaultValue")
                                End If
                                If subelement.HasAttribute("backupValue") Then
                                    .BackupValue = subelement.GetAttribute("backupValue")
                                End If
                            End With
                        Next
                    End With
                End If
            Next

#End Region
        End Sub

        Public Sub Read(ByRef WarningList As List(Of WarningCell)) Implements [Interface].Optimizer.Read

        End Sub

        ''' <summary>
        ''' Writes nothing unless the document already has a paramesh element, so the caller must
        ''' create that root first. Every DeveloperList key is written four times, as a checkbox,
        ''' combobox, radiobutton and textbox element with the same id, and then one param element
        ''' is written for each ParamList key.
        ''' </summary>
        Public Sub SaveSession(ByRef Session As System.Xml.XmlDocument) Implements [Interface].Optimizer.SaveSession
            If Not Session.GetElementsByTagName("paramesh").Count > 0 Then Return

            Dim paramesh As XmlElement = Session("paramesh")
            ' An "ostrich" node of an earlier save is replaced, so paramesh("ostrich") returns the
            ' new node and LoadSession reads this save.
            If Not IsNothing(paramesh("ostrich")) Then paramesh.RemoveChild(paramesh("ostrich"))
            paramesh.AppendChild(Session.CreateElement("ostrich"))
            Dim ostrichElement As XmlElement = paramesh("ostrich")

            ' value and defaultValue are always written. dynamicHelpLock is written only when
            ' False, and when the attribute is absent LoadSession leaves the field as it is.
            For Each element As String In OSTRICH.Store.DeveloperList.Keys
                _Element = Session.CreateElement("checkbox")
                With OSTRICH.Store.DeveloperList(element)
                    _Element.SetAttribute("id", element)
                    _Element.SetAttribute("value", .Value)
                    _Element.SetAttribute("defaultValue", .DefaultValue.ToString())
                    If Not .DynamicHelpLock Then _
                        _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString())

                End With
                ostrichElement.AppendChild(_Element)
            Next

            ' backupValue is written only when the list has more than one entry and is joined with
            ' ':' to match LoadSession's Split; for example, {"x","y"} is saved as "x:y". The four
            ' flags are each written only when False.
            For Each element As String In OSTRICH.Store.DeveloperList.Keys
                _Element = Session.CreateElement("combobox")
                With OSTRICH.Store.DeveloperList(element)
                    _Element.SetAttribute("id", element)
                    _Element.SetAttribute("value", .Value)
                    _Element.SetAttribute("defaultValue", .DefaultValue)
                    If .BackupValue.Count > 1 Then _
                        _Element.SetAttribute("backupValue", String.Join(":", .BackupValue.ToArray))
                    If Not .Modified Then _
                        _Element.SetAttribute("modified", .Modified.ToString)
                    If Not .ShowWarning Then _
                        _Element.SetAttribute("showWarning", .ShowWarning.ToString)
                    If Not .Verify Then _
                        _Element.SetAttribute("verify", .Verify.ToString)
                    If Not .DynamicHelpLock Then _
                        _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString)

                End With
                ostrichElement.AppendChild(_Element)
            Next

            ' Same attribute set as the checkbox element, written under the radiobutton tag.
            For Each element As String In OSTRICH.Store.DeveloperList.Keys
                _Element = Session.CreateElement("radiobutton")
                With OSTRICH.Store.DeveloperList(element)
                    _Element.SetAttribute("id", element)
                    _Element.SetAttribute("value", .Value)
                    _Element.SetAttribute("defaultValue", .DefaultValue.ToString())
                    If Not .DynamicHelpLock Then _
                        _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString())

                End With
                ostrichElement.AppendChild(_Element)
            Next

            ' Unlike the combobox element, backupValue is written here for any non-empty list, so
            ' the single entry "x" is saved as "x".
            For Each element As String In OSTRICH.Store.DeveloperList.Keys
                _Element = Session.CreateElement("textbox")
                With OSTRICH.Store.DeveloperList(element)
                    _Element.SetAttribute("id", element)
                    _Element.SetAttribute("value", .Value)
                    _Element.SetAttribute("defaultValue", .DefaultValue)
                    If .BackupValue.Count > 0 Then _
                        _Element.SetAttribute("backupValue", String.Join(":", .BackupValue.ToArray))
                    If Not .Modified Then _
                        _Element.SetAttribute("modified", .Modified.ToString)
                    If Not .ShowWarning Then _
                        _Element.SetAttribute("showWarning", .ShowWarning.ToString)
                    If Not .DynamicHelpLock Then _
                        _Element.SetAttribute("dynamicHelpLock", .DynamicHelpLock.ToString)
                    If Not .Verify Then _
                        _Element.SetAttribute("verify", .Verify.ToString)
                End With
                ostrichElement.AppendChild(_Element)
            Next

            ' id and optimize are always set. Boolean.ToString gives "True" or "False", which
            ' LoadSession's Convert.ToBoolean reads back.
            For Each element As String In OSTRICH.Store.ParamList.Keys
                _Element = Session.CreateElement("param")
                With OSTRICH.Store.ParamList(element)
                    _Element.SetAttribute("id", element)
                    _Element.SetAttribute("optimize", .Optimize.ToString)

                    ' The empty initrandom marker is written only when InitRandom is True, because
                    ' LoadSession treats its presence as True.
                    If .InitRandom Then
                        _SubElement = Session.CreateElement("initrandom")
                        _Element.AppendChild(_SubElement)
                    End If

                    ' Value is written in the invariant culture, which LoadSession reads back
                    ' under any culture.
                    _SubElement = Session.CreateElement("initval")
                    With .InitVal
                        _SubElement.SetAttribute("value", .Value.ToString(Globalization.CultureInfo.InvariantCulture))
                        _SubElement.SetAttribute("defaultValue", .DefaultValue)
                        ' backupValue is written only when non-empty, so an empty backup is left
                        ' out and its field is not overwritten on load.
                        If .BackupValue.Length > 0 Then _
                            _SubElement.SetAttribute("backupValue", .BackupValue)
                    End With
                    _Element.AppendChild(_SubElement)

                    ' The lower bound is written in the invariant culture, like initval, so
                    ' LoadSession's invariant TryParse accepts it.
                    _SubElement = Session.CreateElement("lowbnd")
                    With .LowBnd
                        _SubElement.SetAttribute("value", .Value.ToString(Globalization.CultureInfo.InvariantCulture))
                        _SubElement.SetAttribute("defaultValue", .DefaultValue)
                        If .BackupValue.Length > 0 Then _
                            _SubElement.SetAttribute("backupValue", .BackupValue)
                    End With
                    _Element.AppendChild(_SubElement)

                    ' txin, txost and txout values are plain strings and are written unchanged.
                    _SubElement = Session.CreateElement("txin")
                    With .TxIn
                        _SubElement.SetAttribute("value", .Value)
                        _SubElement.SetAttribute("defaultValue", .DefaultValue)
                        If .BackupValue.Length > 0 Then _
                            _SubElement.SetAttribute("backupValue", .BackupValue)
                    End With
                    _Element.AppendChild(_SubElement)

                    _SubElement = Session.CreateElement("txost")
                    With .TxOst
                        _SubElement.SetAttribute("value", .Value)
                        _SubElement.SetAttribute("defaultValue", .DefaultValue)
                        If .BackupValue.Length > 0 Then _
                            _SubElement.SetAttribute("backupValue", .BackupValue)
                    End With
                    _Element.AppendChild(_SubElement)

                    _SubElement = Session.CreateElement("txout")
                    With .TxOut
                        _SubElement.SetAttribute("value", .Value)
                        _SubElement.SetAttribute("defaultValue", .DefaultValue)
                        If .BackupValue.Length > 0 Then _
                            _SubElement.SetAttribute("backupValue", .BackupValue)
                    End With
                    _Element.AppendChild(_SubElement)

                    ' The upper bound is written in the invariant culture, like initval and
                    ' lowbnd.
                    _SubElement = Session.CreateElement("uprbnd")
                    With .UprBnd
                        _SubElement.SetAttribute("value", .Value.ToString(Globalization.CultureInfo.InvariantCulture))
                        _SubElement.SetAttribute("defaultValue", .DefaultValue)
                        If .BackupValue.Length > 0 Then _
                            _SubElement.SetAttribute("backupValue", .BackupValue)
                    End With
                    _Element.AppendChild(_SubElement)

                    If _Element.Attributes.Count > 0 Then _
                        ostrichElement.AppendChild(_Element)
                End With
            Next
        End Sub

        Public Sub Write(ByRef WarningList As List(Of WarningCell)) Implements [Interface].Optimizer.Write

        End Sub

        ''' <summary>
        ''' Always True: this optimizer reports that it has a model to run through RunModel.
        ''' </summary>
        Public ReadOnly Property IsRunModel() As Boolean Implements [Interface].Optimizer.IsRunModel
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Always True, regardless of any store state.
        ''' </summary>
        Public ReadOnly Property OnlyNumeric() As Boolean Implements [Interface].Optimizer.OnlyNumeric
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' The OST message texts are assigned each time before MainForm opens, so any of these keys
        ''' read during the dialog return these texts. ShowDialog blocks until the form closes, and
        ''' Using then disposes the form.
        ''' </summary>
        Public Sub RunModel() Implements [Interface].Optimizer.RunModel
            With Definition.Store.MessageList
                .Item("OST01").Message = _
                    "The selected observations will be permanently removed.  Do you wish to continue?"

                .Item("OST02").Message = _
                    "The parameter will not be optimized.  You can re-add the parameter to the list " + _
                        "with the 'Add Parameter' button.  Do you wish to continue?"

                .Item("OST03").Message = _
                    "Choose a registered parameter from the drop-down list."

                .Item("OST04").Message = _
                    "Please wait while OSTRICH is run..."

                .Item("OST05").Message = _
                    "The OSTRICH configuration file has been saved."

                .Item("OST06").Message = _
                    "The file could not be opened.  Ensure the file exists before trying " + _
                        "to parse the file."

                .Item("OST07").Message = _
                    "Would you like to load the OSTRICH configuration file from your working " + _
                        "directory?"

                .Item("OST08").Message = _
                    "The keyword does not exist.  Preview the file, change the keyword, and try " + _
                        "to parse the file again."

                .Item("OST09").Message = _
                    "The parameter could not be retrieved and cannot be optimized by OSTRICH."
            End With

            Using dialog As New MainForm
                dialog.ShowDialog()
            End Using
        End Sub

        Public Sub SetMany() Implements [Interface].Optimizer.SetMany

        End Sub

        ''' <summary>
        ''' Passes the parameter ID to ParameterForm and blocks until that modal form closes, after
        ''' which the form is disposed.
        ''' </summary>
        Public Sub SetOne(ByVal ID As String) Implements [Interface].Optimizer.SetOne
            Using dialog As New ParameterForm(ID)
                dialog.ShowDialog()
            End Using
        End Sub

        ''' <summary>
        ''' Paired with SupportsOne: this optimizer reports that it edits one parameter at a time
        ''' through SetOne, not many through SetMany.
        ''' </summary>
        Public ReadOnly Property SupportsMany() As Boolean Implements [Interface].Optimizer.SupportsMany
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property SupportsOne() As Boolean Implements [Interface].Optimizer.SupportsOne
            Get
                Return True
            End Get
        End Property
    End Class
End Namespace
