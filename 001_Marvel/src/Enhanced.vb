' Binds a WinForms input control to a record keyed by a string ID in
' Definition.Store.Environment.DeveloperList, and gives it a right-click menu for restore,
' default, save, optimize, clipboard and dynamic help actions. Field is the base: its constructor
' generates the ID and attaches the menu, and the CheckBox, ComboBox, RadioButton and TextBox
' subclasses then register the control in Definition.Store.Controls under that ID and set the
' record's ControlType. Most properties read or write that record, so ID must name a record before
' they are used. Changing ID re-keys the control's registration and drops the old record. Each
' time the menu opens, every item's visibility is recomputed from the record and the control, and
' separators are pruned; clicks find the control again through GetControl and pass the work to
' Management.Value.
Imports System.ComponentModel
''' <summary>
''' Holds only nested classes. Each field control pairs with one instance of a class below, which
''' keeps the control's state in the shared store rather than in the instance.
''' </summary>
Public Class Enhanced
    ''' <summary>
    ''' Base of every field. The menu items are WithEvents fields so that the Handles clauses below
    ''' receive their Click and Opening events.
    ''' </summary>
    Public Class Field
        ''' <summary>
        ''' Each Field instance owns its own strip, so an item's Owner identifies one field;
        ''' ShortcutItem.ProcessCmdKey relies on this.
        ''' </summary>
        Friend WithEvents _ContextMenuStrip As New ContextMenuStrip
        Friend WithEvents _Copy As New Field.ToolStripContainer.Copy
        Friend WithEvents _Cut As New Field.ToolStripContainer.Cut
        Friend WithEvents _Optimize As New Field.ToolStripContainer.Optimize
        Friend WithEvents _Paste As New Field.ToolStripContainer.Paste
        Friend WithEvents _Restore As New Field.ToolStripContainer.Restore
        Friend WithEvents _RestoreFromList As New Field.ToolStripContainer.RestoreFromList
        Friend WithEvents _RestoreToDefault As New Field.ToolStripContainer.RestoreToDefault
        Friend WithEvents _Save As New Field.ToolStripContainer.Save
        Friend WithEvents _SaveAsDefault As New Field.ToolStripContainer.SaveAsDefault
        Friend WithEvents _SelectAll As New Field.ToolStripContainer.SelectAll
        Friend WithEvents _ShowDynamicHelp As New Field.ToolStripContainer.ShowDynamicHelp
        Friend WithEvents _VerifyAndSave As New Field.ToolStripContainer.VerifyAndSave
        ''' <summary>
        ''' Created up front but replaced by the DynamicHelpForm property once disposed, so code
        ''' that must reach the live pop-up goes through that property.
        ''' </summary>
        Private _DynamicHelpForm As New DynamicHelpForm
        ''' <summary>
        ''' The form the pop-up was last shown over. Mono does not close owned forms with their
        ''' owner, so its Closing, which comes before its FormClosing counts the open forms,
        ''' closes the pop-up.
        ''' </summary>
        Private WithEvents _Owner As Form
        ''' <summary>
        ''' Empty until the constructor assigns a generated ID. Every record-backed property indexes
        ''' DeveloperList with this value, so it must stay in step with the record's key.
        ''' </summary>
        Private _ID As String = ""
        ''' <summary>
        ''' Items are added only when the strip is empty, so repeated reads from the constructor or
        ''' elsewhere never duplicate them. Their order sets the menu order and the separator groups
        ''' that RefreshContextMenuStrip later prunes.
        ''' </summary>
        Public ReadOnly Property ContextMenuStrip() As ContextMenuStrip
            Get
                With _ContextMenuStrip
                    With .Items
                        If .Count = 0 Then
                            .AddRange(New ToolStripItem() {_Restore, _RestoreFromList, _RestoreToDefault, _SaveAsDefault, New ToolStripSeparator, _Save, _VerifyAndSave, New ToolStripSeparator, _Optimize, New ToolStripSeparator, _ShowDynamicHelp, New ToolStripSeparator, _Copy, _Cut, _Paste, New ToolStripSeparator, _SelectAll, New ToolStripSeparator})
                        End If
                    End With
                    ' Items carry no images, so the left margin is turned off on each read.
                    .ShowImageMargin = False
                End With
                Return _ContextMenuStrip
            End Get
        End Property
        ''' <summary>
        ''' Looks up the record's ControlType and fetches the control from the matching dictionary
        ''' in Definition.Store.Controls. For any other type a new, unattached Control is returned,
        ''' so setting its Text changes nothing on screen.
        ''' </summary>
        Private Function GetControl(ByVal ID As String) As Control
            With Definition.Store
                Select Case .Environment.DeveloperList(ID).ControlType
                    Case [Enum].Control.CheckBox
                        GetControl = .Controls([Enum].Control.CheckBox)(ID)
                    Case [Enum].Control.ComboBox
                        GetControl = .Controls([Enum].Control.ComboBox)(ID)
                    Case [Enum].Control.RadioButton
                        GetControl = .Controls([Enum].Control.RadioButton)(ID)
                    Case [Enum].Control.TextBox
                        GetControl = .Controls([Enum].Control.TextBox)(ID)
                    Case Else
                        GetControl = New Control
                End Select
            End With
        End Function
        ''' <summary>
        ''' Runs on every Opening, so each item's visibility always reflects the current text,
        ''' record flags and clipboard. First each item's Available is set, then visible items are
        ''' gathered in menu order, and finally redundant separators are hidden.
        ''' </summary>
        Private Sub RefreshContextMenuStrip(ByVal sender As Object, ByVal e As CancelEventArgs) Handles _ContextMenuStrip.Opening
            If TypeOf sender Is ContextMenuStrip Then
                ' Under Mono SourceControl is Nothing while the menu opens. Each field has a menu
                ' of its own, so the field's registered control is the one that opened it.
                Dim Source As Control = DirectCast(sender, ContextMenuStrip).SourceControl
                If IsNothing(Source) Then Source = GetControl(ID)
                ' Only items still visible after the checks go in here, so the separator rules
                ' below compare neighbours among visible items rather than among all items.
                Dim ToolStripList As New List(Of ToolStripItem)
                Dim ToolStripSeparatorPrevious As ToolStripItem = Nothing
                For Each ToolStripItem As ToolStripItem In DirectCast(sender, ContextMenuStrip).Items
                    If TypeOf ToolStripItem Is ToolStripContainer.Restore Then
                        With DirectCast(ToolStripItem, ToolStripContainer.Restore)
                            ' Restore depends on the control's current text as passed to
                            ' Management.Value.Restore.Allowed.
                            .Available = Management.Value.Restore.Allowed(ID, Source.Text)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.RestoreFromList Then
                        With DirectCast(ToolStripItem, ToolStripContainer.RestoreFromList)
                            ' The list variant passes True instead of the text, so its visibility
                            ' does not depend on what is typed.
                            .Available = Management.Value.Restore.Allowed(ID, True)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.RestoreToDefault Then
                        With DirectCast(ToolStripItem, ToolStripContainer.RestoreToDefault)
                            .Available = Management.Value.Default.Allowed(ID, Source.Text)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.Save Then
                        With DirectCast(ToolStripItem, ToolStripContainer.Save)
                            ' Save needs the menu to be allowed and the record to be marked
                            ' Modified.
                            .Available = AllowContextMenu And Modified
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.SaveAsDefault Then
                        With DirectCast(ToolStripItem, ToolStripContainer.SaveAsDefault)
                            ' With empty text and AllowNothing False the item is hidden. With text
                            ' "5" it shows only if Management.Value.Default.IsDefault reports "5"
                            ' is not already the default.
                            .Available = AllowContextMenu And (Source.Text.Length > 0 OrElse AllowNothing) AndAlso Not Management.Value.Default.IsDefault(ID, Source.Text)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.VerifyAndSave Then
                        With DirectCast(ToolStripItem, ToolStripContainer.VerifyAndSave)
                            ' Offered only while Verify is off, because its click turns Verify on
                            ' before saving.
                            .Available = AllowContextMenu And Not Verify And Modified
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.Optimize Then
                        With DirectCast(ToolStripItem, ToolStripContainer.Optimize)
                            ' Optimize sets its own Available inside Reset, from the record and
                            ' the optimizer setup.
                            .Reset(ID)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.ShowDynamicHelp Then
                        With DirectCast(ToolStripItem, ToolStripContainer.ShowDynamicHelp)
                            ' Visible only when the field allows dynamic help and the pop-up
                            ' reports Opening. The caption is then set from the lock to name the
                            ' action a click will take.
                            .Available = DynamicHelp And DynamicHelpForm.Opening
                            If .Available Then
                                .Reset(DynamicHelpLock)
                            End If
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.Copy Then
                        With DirectCast(ToolStripItem, ToolStripContainer.Copy)
                            ' Each clipboard item keeps the source control for its click and
                            ' decides its own Available from that control.
                            .Reset(Source)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.Cut Then
                        With DirectCast(ToolStripItem, ToolStripContainer.Cut)
                            .Reset(Source)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.Paste Then
                        With DirectCast(ToolStripItem, ToolStripContainer.Paste)
                            .Reset(Source)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripContainer.SelectAll Then
                        With DirectCast(ToolStripItem, ToolStripContainer.SelectAll)
                            .Reset(Source)
                        End With
                    ElseIf TypeOf ToolStripItem Is ToolStripSeparator Then
                        ' Separators are made visible again on every opening, so hiding from an
                        ' earlier opening does not carry over. The pruning below decides which
                        ' stay hidden.
                        ToolStripItem.Available = True
                    End If
                    ' Items whose Available ended up False are left out of the list and stay
                    ' hidden.
                    If ToolStripItem.Available Then
                        ToolStripList.Add(ToolStripItem)
                    End If
                Next
                With ToolStripList
                    If .Count = 0 Then
                        ' Cancelling keeps an empty strip from appearing.
                        e.Cancel = True
                    Else
                        For Index As Integer = 1 To .Count - 1
                            If Index > .Count - 1 Then
                                Exit For
                            End If
                            If TypeOf .Item(Index) Is ToolStripSeparator And TypeOf .Item(CInt(Index - 1)) Is ToolStripSeparator Then
                                ' Available = False hides the item in the menu; RemoveAt only
                                ' updates this working list.
                                .Item(Index).Available = False
                                .RemoveAt(Index)
                                Index -= 1
                            End If
                        Next
                        ' Because adjacent separators were already collapsed, at most one
                        ' separator can lead the list, and it is hidden here.
                        If .Count >= 0 AndAlso TypeOf .Item(0) Is ToolStripSeparator Then
                            .Item(0).Available = False
                            .RemoveAt(0)
                        End If
                        ' The Count check covers a list that held a single separator, which the
                        ' step above has just emptied.
                        If .Count > 0 AndAlso TypeOf .Item(.Count - 1) Is ToolStripSeparator Then
                            .Item(.Count - 1).Available = False
                            .RemoveAt(.Count - 1)
                        End If
                    End If
                End With
            End If
        End Sub
        ''' <summary>
        ''' Each click handler resolves the control through GetControl(ID) instead of relying on the
        ''' strip's SourceControl, and passes it to the public overload of the same name.
        ''' </summary>
        Private Sub Restore() Handles _Restore.Click
            Restore(GetControl(ID))
        End Sub
        Private Sub RestoreFromList() Handles _RestoreFromList.Click
            RestoreFromList(GetControl(ID))
        End Sub
        Private Sub RestoreToDefault() Handles _RestoreToDefault.Click
            RestoreToDefault(GetControl(ID))
        End Sub
        Private Sub Save() Handles _Save.Click
            Save(GetControl(ID))
        End Sub
        Private Sub SaveAsDefault() Handles _SaveAsDefault.Click
            SaveAsDefault(GetControl(ID))
        End Sub
        ''' <summary>
        ''' The lock is flipped before the call, so ShowDynamicHelpForm sees the new state: a lock
        ''' now True may show the pop-up, and a lock now False hides a visible one.
        ''' </summary>
        Private Sub ShowDynamicHelpForm() Handles _ShowDynamicHelp.Click
            DynamicHelpLock = Not DynamicHelpLock
            ShowDynamicHelpForm(GetControl(ID))
        End Sub
        Private Sub VerifyAndSave() Handles _VerifyAndSave.Click
            ' Verify stays True on the record after this, so the Verify and Save item stays hidden
            ' until something resets Verify. The call goes to the private Save above, which
            ' resolves the control.
            Verify = True : Save()
        End Sub
        ''' <summary>
        ''' This property and the ones below pass straight through to the record for the current ID,
        ''' so their values survive a change of Field instance but follow a change of ID.
        ''' </summary>
        Public Property AllowContextMenu() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).AllowContextMenu
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).AllowContextMenu = value
            End Set
        End Property
        Public Property AllowNothing() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).AllowNothing
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).AllowNothing = value
            End Set
        End Property
        ''' <summary>
        ''' Kept as a list but shown as one string joined by ":". For example "a:b" becomes the list
        ''' a, b and joins back to "a:b". An empty string becomes a list with one empty element, and
        ''' an element that itself contains ":" cannot round-trip.
        ''' </summary>
        Public Property Bound() As String
            Get
                Return String.Join(":", Definition.Store.Environment.DeveloperList(ID).Bound.ToArray)
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Bound = New List(Of String)(value.Split(":".ToCharArray))
            End Set
        End Property
        ''' <summary>
        ''' Same ":" joining and splitting as Bound.
        ''' </summary>
        Public Property BoundName() As String
            Get
                Return String.Join(":", Definition.Store.Environment.DeveloperList(ID).BoundName.ToArray)
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).BoundName = New List(Of String)(value.Split(":".ToCharArray))
            End Set
        End Property
        Public Property DefaultValue() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).DefaultValue
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).DefaultValue = value
            End Set
        End Property
        Public Property Description() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Description
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Description = value
            End Set
        End Property
        Public Property DynamicHelp() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).DynamicHelp
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).DynamicHelp = value
            End Set
        End Property
        ''' <summary>
        ''' Callers get a live form even after HideDynamicHelpForm has disposed the previous one.
        ''' </summary>
        Public ReadOnly Property DynamicHelpForm() As DynamicHelpForm
            Get
                ' A closed pop-up is made again when it is next needed.
                If _DynamicHelpForm.IsDisposed Then _DynamicHelpForm = New DynamicHelpForm
                Return _DynamicHelpForm
            End Get
        End Property
        Public Property DynamicHelpFormPosition() As [Enum].DynamicHelpFormPosition
            Get
                Return Definition.Store.Environment.DeveloperList(ID).DynamicHelpFormPosition
            End Get
            Set(ByVal value As [Enum].DynamicHelpFormPosition)
                Definition.Store.Environment.DeveloperList(ID).DynamicHelpFormPosition = value
            End Set
        End Property
        ''' <summary>
        ''' Toggled by the ShowDynamicHelp click and read by ShowDynamicHelpForm and by the menu
        ''' caption.
        ''' </summary>
        Public Property DynamicHelpLock() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).DynamicHelpLock
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).DynamicHelpLock = value
            End Set
        End Property
        Public Property Format() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Format
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Format = value
            End Set
        End Property
        ''' <summary>
        ''' The getter returns the cached key. The setter re-keys the field: it may qualify the new
        ''' key with the old record's FileID, sets up the new record from the old one, removes the
        ''' old record, moves the control registration, and stores the key last.
        ''' </summary>
        Public Property ID() As String
            Get
                Return _ID
            End Get
            Set(ByVal value As String)
                With Definition.Store.Environment.DeveloperList
                    ' Runs only when the new key has no record yet and the old key does. Example:
                    ' an old record with FileID "F" and a value "x" without a dot becomes "F.x".
                    If Not .ContainsKey(value) And .ContainsKey(_ID) Then
                        If .Item(_ID).FileID.Length > 0 And Not value.Contains(".") Then
                            value = value.Insert(0, .Item(_ID).FileID & ".")
                        End If
                        ' Reset on the new entry receives the old key, so the new record is set up
                        ' from the old one before that one is removed.
                        .Item(value).Reset(_ID)
                    End If
                    ' An ID that is already the control's own keeps its entry and registration.
                    If value = _ID Then Exit Property
                    ' The old record is dropped only after the new one has been set up from it.
                    .Remove(_ID)
                End With
                With Definition.Store
                    ' ControlType is read from the new key's record, so the registration is moved
                    ' in the dictionary that record names.
                    Select Case .Environment.DeveloperList(value).ControlType
                        Case [Enum].Control.CheckBox
                            With .Controls([Enum].Control.CheckBox)
                                If .ContainsKey(_ID) Then
                                    .Item(value) = .Item(_ID) : .Remove(_ID)
                                End If
                            End With
                        Case [Enum].Control.ComboBox
                            With .Controls([Enum].Control.ComboBox)
                                If .ContainsKey(_ID) Then
                                    .Item(value) = .Item(_ID) : .Remove(_ID)
                                End If
                            End With
                        Case [Enum].Control.RadioButton
                            With .Controls([Enum].Control.RadioButton)
                                If .ContainsKey(_ID) Then
                                    .Item(value) = .Item(_ID) : .Remove(_ID)
                                End If
                            End With
                        Case [Enum].Control.TextBox
                            With .Controls([Enum].Control.TextBox)
                                If .ContainsKey(_ID) Then
                                    .Item(value) = .Item(_ID) : .Remove(_ID)
                                End If
                            End With
                    End Select
                End With
                ' _ID changes last, so every lookup above still sees the old key through _ID.
                _ID = value
            End Set
        End Property
        ''' <summary>
        ''' With DontReset True only the cached key changes, and no record or registration is moved,
        ''' so the caller must make sure a record already exists under that key. With False the full
        ''' ID setter runs. An empty value is ignored in both cases.
        ''' </summary>
        Public WriteOnly Property ID(ByVal DontReset As Boolean) As String
            Set(ByVal value As String)
                If DontReset And value.Length > 0 Then
                    _ID = value
                ElseIf value.Length > 0 Then
                    ID = value
                End If
            End Set
        End Property
        Public Property MaxLength() As Integer
            Get
                Return Definition.Store.Environment.DeveloperList(ID).MaxLength
            End Get
            Set(ByVal value As Integer)
                Definition.Store.Environment.DeveloperList(ID).MaxLength = value
            End Set
        End Property
        ''' <summary>
        ''' Save offers itself from this flag, and the public Save(Control) clears it after a save.
        ''' </summary>
        Public Property Modified() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Modified
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).Modified = value
            End Set
        End Property
        Public Property Name() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Name
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Name = value
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Optimize
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).Optimize = value
            End Set
        End Property
        Public Property Padding() As [Enum].Padding
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Padding
            End Get
            Set(ByVal value As [Enum].Padding)
                Definition.Store.Environment.DeveloperList(ID).Padding = value
            End Set
        End Property
        Public Property ParameterID() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).ParameterID
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).ParameterID = value
            End Set
        End Property
        ''' <summary>
        ''' Same ":" joining and splitting as Bound, applied to the record's Range.List.
        ''' </summary>
        Public Property Range() As String
            Get
                Return String.Join(":", Definition.Store.Environment.DeveloperList(ID).Range.List.ToArray)
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Range.List = New List(Of String)(value.Split(":".ToCharArray))
            End Set
        End Property
        Public Property RangeType() As [Enum].Range
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Range.Type
            End Get
            Set(ByVal value As [Enum].Range)
                Definition.Store.Environment.DeveloperList(ID).Range.Type = value
            End Set
        End Property
        Public Property Type() As [Enum].Type
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Type
            End Get
            Set(ByVal value As [Enum].Type)
                Definition.Store.Environment.DeveloperList(ID).Type = value
            End Set
        End Property
        Public Property Units() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Units
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Units = value
            End Set
        End Property
        Public Property Value() As String
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Value
            End Get
            Set(ByVal value As String)
                Definition.Store.Environment.DeveloperList(ID).Value = value
            End Set
        End Property
        Public Property Verify() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Verify
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).Verify = value
            End Set
        End Property
        ''' <summary>
        ''' The ID is generated before the menu is read, since the menu's later Opening handling
        ''' depends on ID. The ContextMenuStrip property fills the items on this first read.
        ''' </summary>
        Public Sub New(ByVal [Control] As Control)
            _ID = Definition.ID.Generate
            [Control].ContextMenuStrip = ContextMenuStrip
            ' Mono's TextBox comes with a right-click menu of its own, which is shown instead of
            ' the ContextMenuStrip while it is set.
            [Control].ContextMenu = Nothing
        End Sub
        ''' <summary>
        ''' Hides the pop-up, then removes the control's registration. The dictionary is chosen by
        ''' the control's runtime type, not by the record's ControlType.
        ''' </summary>
        Public Sub Dispose(ByVal [Control] As Control)
            HideDynamicHelpForm()
            With Definition.Store
                If TypeOf [Control] Is EnhancedCheckBox Then
                    With .Controls([Enum].Control.CheckBox)
                        If .ContainsKey(ID) Then
                            .Remove(ID)
                        End If
                    End With
                ElseIf TypeOf [Control] Is EnhancedComboBox Then
                    With .Controls([Enum].Control.ComboBox)
                        If .ContainsKey(ID) Then
                            .Remove(ID)
                        End If
                    End With
                ElseIf TypeOf [Control] Is EnhancedRadioButton Then
                    With .Controls([Enum].Control.RadioButton)
                        If .ContainsKey(ID) Then
                            .Remove(ID)
                        End If
                    End With
                ElseIf TypeOf [Control] Is EnhancedTextBox Then
                    With .Controls([Enum].Control.TextBox)
                        If .ContainsKey(ID) Then
                            .Remove(ID)
                        End If
                    End With
                End If
                With .Environment.DeveloperList
                    If .ContainsKey(ID) Then
                        ' The record is removed when it has no FileID, or when its file's Map does
                        ' not list this ID. OrElse ensures FileList is consulted only when FileID
                        ' is non-empty. A record still mapped by its file is kept.
                        If .Item(ID).FileID.Length = 0 OrElse Not New List(Of String)(Definition.Store.Environment.FileList(.Item(ID).FileID).Map.Values).Contains(ID) Then
                            .Remove(ID)
                        End If
                    End If
                End With
            End With
        End Sub
        ''' <summary>
        ''' Runs through the WithEvents _Owner set in ShowDynamicHelpForm.
        ''' </summary>
        Private Sub Owner_Closing() Handles _Owner.Closing
            HideDynamicHelpForm()
        End Sub
        Public Sub HideDynamicHelpForm()
            ' Disposed, not hidden: a hidden form still counts among Application.OpenForms, and
            ' Mono ignores Close while a modal form is active. One never shown is kept for reuse.
            If _DynamicHelpForm.IsHandleCreated Then _DynamicHelpForm.Dispose()
        End Sub
        ''' <summary>
        ''' Each of these writes the value chosen by Management.Value into the control's Text and
        ''' does not save it.
        ''' </summary>
        Public Sub Restore(ByRef [Control] As Control)
            [Control].Text = Management.Value.Restore.Get(ID, False)
        End Sub
        Public Sub RestoreFromList(ByRef [Control] As Control)
            [Control].Text = Management.Value.Restore.Get(ID, True)
        End Sub
        Public Sub RestoreToDefault(ByRef [Control] As Control)
            [Control].Text = Management.Value.Default.Get(ID)
        End Sub
        ''' <summary>
        ''' A hidden control is skipped, so nothing is saved and Modified stays as it was. After
        ''' saving, the text is reloaded from the record's Value, so any change made by
        ''' Management.Value.Save shows in the control.
        ''' </summary>
        Public Sub Save(ByRef [Control] As Control)
            With [Control]
                If .Visible Then
                    Management.Value.Save([Control], ID, .Text) : .Text = Value : Modified = False
                End If
            End With
        End Sub
        Public Sub SaveAsDefault(ByRef [Control] As Control)
            Management.Value.Default.Set(ID, [Control].Text)
        End Sub
        ''' <summary>
        ''' Set binds the form to the control and ID before the visibility check, so Opening is
        ''' judged for this field.
        ''' </summary>
        Public Sub ShowDynamicHelpForm(ByVal [Control] As Control)
            With [Control]
                DynamicHelpForm.Set([Control], ID)
            End With
            With DynamicHelpForm
                ' The form is shown only when dynamic help is on, the lock is set, and the
                ' form reports Opening while it is not yet visible. In every other case a
                ' visible form is closed.
                If Definition.Store.DynamicHelp And DynamicHelp And DynamicHelpLock AndAlso (.Opening And Not .Visible) Then
                    ' Store-wide DynamicHelp, the field's own flag and the lock must all be True.
                    ' Remembering the owner lets its Closing event close the pop-up.
                    .Show([Control].TopLevelControl) : _Owner = .Owner
                ElseIf .Visible Then
                    HideDynamicHelpForm()
                End If
            End With
        End Sub
        ''' <summary>
        ''' Groups the menu item classes. ToolboxItem(False) keeps the class out of the designer
        ''' toolbox.
        ''' </summary>
        <ToolboxItem(False)> Public Class ToolStripContainer
            ''' <summary>
            ''' Mono hands a shortcut to the first item in the form that has it, whichever field's menu
            ''' that item is on; as in .NET, only the menu of the control that has the key takes it.
            ''' </summary>
            Public Class ShortcutItem
                Inherits ToolStripMenuItem
                ''' <summary>
                ''' Starts from the control that owns the message's window handle and climbs through
                ''' its parents to the first one that has a ContextMenuStrip. The key is handled
                ''' only when that strip is this item's Owner.
                ''' </summary>
                Protected Overrides Function ProcessCmdKey(ByRef m As Windows.Forms.Message, ByVal keyData As Keys) As Boolean
                    Dim Target As Control = Control.FromChildHandle(m.HWnd)
                    ' A ComboBox's text box under Mono is a control of its own, without the menu.
                    Do Until IsNothing(Target) OrElse Not IsNothing(Target.ContextMenuStrip)
                        Target = Target.Parent
                    Loop
                    ' AndAlso calls the base method, which performs the shortcut, only for the
                    ' owning menu. Otherwise False is returned so other handlers can take the key.
                    Return Not IsNothing(Target) AndAlso Target.ContextMenuStrip Is Owner AndAlso MyBase.ProcessCmdKey(m, keyData)
                End Function
            End Class
            ''' <summary>
            ''' _Control starts as a blank Control, so a click before the first Reset matches
            ''' neither type and does nothing.
            ''' </summary>
            Public Class Copy
                Inherits ShortcutItem
                Private _Control As New Control
                Public Sub New()
                    Me.ShortcutKeys = Keys.C Or Keys.Control : Me.Text = "Copy"
                End Sub
                ''' <summary>
                ''' With nothing selected the whole text is selected first, so Copy then copies all
                ''' of it.
                ''' </summary>
                Private Sub On_Click() Handles Me.Click
                    If TypeOf _Control Is EnhancedComboBox Then
                        With DirectCast(_Control, EnhancedComboBox)
                            If .SelectedText = "" Then .SelectAll()
                            Clipboard.SetText(.SelectedText)
                        End With
                    ElseIf TypeOf _Control Is EnhancedTextBox Then
                        With DirectCast(_Control, EnhancedTextBox)
                            If .SelectedText = "" Then .SelectAll()
                            Clipboard.SetText(.SelectedText)
                        End With
                    End If
                End Sub
                Public Sub Reset(ByVal [Control] As Control)
                    ' Shown only for combo boxes and text boxes that have text.
                    _Control = [Control] : Available = (TypeOf [Control] Is EnhancedComboBox Or TypeOf [Control] Is EnhancedTextBox) And _Control.Text.Length > 0
                End Sub
            End Class
            Public Class Cut
                Inherits ShortcutItem
                Private _Control As New Control
                Public Sub New()
                    Me.ShortcutKeys = Keys.X Or Keys.Control : Me.Text = "Cut"
                End Sub
                Private Sub On_Click() Handles Me.Click
                    If TypeOf _Control Is EnhancedComboBox Then
                        With DirectCast(_Control, EnhancedComboBox)
                            If .SelectedText = "" Then .SelectAll()
                            ' Same as Copy, but the selection is then cleared, which removes the
                            ' text from the box.
                            Clipboard.SetText(.SelectedText) : .SelectedText = ""
                        End With
                    ElseIf TypeOf _Control Is EnhancedTextBox Then
                        With DirectCast(_Control, EnhancedTextBox)
                            If .SelectedText = "" Then .SelectAll()
                            Clipboard.SetText(.SelectedText) : .SelectedText = ""
                        End With
                    End If
                End Sub
                ''' <summary>
                ''' A read-only text box cannot be cut from. A combo box passes that check and only
                ''' needs text.
                ''' </summary>
                Public Sub Reset(ByVal [Control] As Control)
                    _Control = [Control]
                    If Not (TypeOf [Control] Is EnhancedComboBox Or TypeOf [Control] Is EnhancedTextBox) Then
                        Available = False
                    ElseIf TypeOf _Control Is EnhancedTextBox AndAlso DirectCast(_Control, EnhancedTextBox).ReadOnly Then
                        Available = False
                    Else
                        Available = _Control.Text.Length > 0
                    End If
                End Sub
            End Class
            Public Class Optimize
                Inherits ShortcutItem
                Private _ID As String = ""
                Public Sub New()
                    Me.ShortcutKeys = Keys.E Or Keys.Shift Or Keys.Control : Me.Text = "Optimize..."
                End Sub
                ''' <summary>
                ''' Needs the store's Optimize flag and an existing optimizer source file. If the
                ''' optimizer handles only numbers, the field type must be Integer or Real;
                ''' otherwise SupportsOne decides.
                ''' </summary>
                Private Function CanOptimize(ByVal ID As String) As Boolean
                    With Definition.Store
                        If .Optimize AndAlso System.IO.File.Exists(.Optimizer.SourceFile) Then
                            If [Interface].Call.Optimizer.OnlyNumeric(.Optimizer) And Not (.Environment.DeveloperList(ID).Type = [Enum].Type.Integer Or .Environment.DeveloperList(ID).Type = [Enum].Type.Real) Then
                                Return False
                            Else
                                Return [Interface].Call.Optimizer.SupportsOne(.Optimizer)
                            End If
                        Else
                            Return False
                        End If
                    End With
                End Function
                Private Sub On_Click() Handles Me.Click
                    ' Uses the ID captured by the last Reset, which is the field whose menu last
                    ' opened.
                    [Interface].Call.Optimizer.SetOne(Definition.Store.Optimizer, _ID)
                End Sub
                Public Sub Reset(ByVal ID As String)
                    ' AndAlso skips the file check in CanOptimize when the field does not allow
                    ' the menu.
                    _ID = ID : Available = Definition.Store.Environment.DeveloperList(ID).AllowContextMenu AndAlso CanOptimize(ID)
                End Sub
            End Class
            Public Class Paste
                Inherits ShortcutItem
                Private _Control As New Control
                Public Sub New()
                    Me.ShortcutKeys = Keys.V Or Keys.Control : Me.Text = "Paste"
                End Sub
                ''' <summary>
                ''' Replaces the selection with the clipboard text, or the whole text when nothing
                ''' is selected.
                ''' </summary>
                Private Sub On_Click() Handles Me.Click
                    If TypeOf _Control Is EnhancedComboBox Then
                        With DirectCast(_Control, EnhancedComboBox)
                            If .SelectedText = "" Then .SelectAll()
                            .SelectedText = CStr(Clipboard.GetText)
                        End With
                    ElseIf TypeOf _Control Is EnhancedTextBox Then
                        With DirectCast(_Control, EnhancedTextBox)
                            If .SelectedText = "" Then .SelectAll()
                            .SelectedText = CStr(Clipboard.GetText)
                        End With
                    End If
                End Sub
                ''' <summary>
                ''' Hidden for other control types, read-only text boxes and disabled controls;
                ''' otherwise shown whenever the clipboard holds text.
                ''' </summary>
                Public Sub Reset(ByVal [Control] As Control)
                    _Control = [Control]
                    If Not (TypeOf [Control] Is EnhancedComboBox Or TypeOf [Control] Is EnhancedTextBox) Then
                        Available = False
                    ElseIf TypeOf _Control Is EnhancedTextBox AndAlso DirectCast(_Control, EnhancedTextBox).ReadOnly Then
                        Available = False
                    ElseIf Not _Control.Enabled Then
                        Available = False
                    Else
                        Available = Clipboard.ContainsText
                    End If
                End Sub
            End Class
            ''' <summary>
            ''' The shortcut and caption are set here; the click is handled in Field. Ctrl+R
            ''' restores, and Ctrl+Shift+R opens the list variant below.
            ''' </summary>
            Public Class Restore
                Inherits ShortcutItem
                Public Sub New()
                    Me.ShortcutKeys = Keys.R Or Keys.Control : Me.Text = "Restore"
                End Sub
            End Class
            Public Class RestoreFromList
                Inherits ShortcutItem
                Public Sub New()
                    Me.ShortcutKeys = Keys.R Or Keys.Shift Or Keys.Control : Me.Text = "Restore From List..."
                End Sub
            End Class
            ''' <summary>
            ''' Ctrl+D restores the default, and Ctrl+Shift+D saves as default.
            ''' </summary>
            Public Class RestoreToDefault
                Inherits ShortcutItem
                Public Sub New()
                    Me.ShortcutKeys = Keys.D Or Keys.Control : Me.Text = "Restore to Default"
                End Sub
            End Class
            ''' <summary>
            ''' Derives from ToolStripMenuItem, not ShortcutItem, so it has no shortcut key.
            ''' </summary>
            Public Class Save
                Inherits ToolStripMenuItem
                Public Sub New()
                    Me.Text = "Save"
                End Sub
            End Class
            Public Class SaveAsDefault
                Inherits ShortcutItem
                Public Sub New()
                    Me.ShortcutKeys = Keys.D Or Keys.Shift Or Keys.Control : Me.Text = "Save As Default..."
                End Sub
            End Class
            Public Class SelectAll
                Inherits ShortcutItem
                Private _Control As New Control
                Public Sub New()
                    Me.ShortcutKeys = Keys.A Or Keys.Control : Me.Text = "Select All"
                End Sub
                ''' <summary>
                ''' Selects the whole text of a combo box or text box; other controls are ignored.
                ''' </summary>
                Private Sub On_Click() Handles Me.Click
                    If TypeOf _Control Is EnhancedComboBox Then
                        DirectCast(_Control, EnhancedComboBox).SelectAll()
                    ElseIf TypeOf _Control Is EnhancedTextBox Then
                        DirectCast(_Control, EnhancedTextBox).SelectAll()
                    End If
                End Sub
                ''' <summary>
                ''' Same rule as Copy: only combo boxes and text boxes with text.
                ''' </summary>
                Public Sub Reset(ByVal [Control] As Control)
                    _Control = [Control] : Available = (TypeOf [Control] Is EnhancedComboBox Or TypeOf [Control] Is EnhancedTextBox) And _Control.Text.Length > 0
                End Sub
            End Class
            ''' <summary>
            ''' No shortcut key. The caption names what a click will do next.
            ''' </summary>
            Public Class ShowDynamicHelp
                Inherits ToolStripMenuItem
                Public Sub New()
                    Me.Text = "Hide DynamicHelp"
                End Sub
                ''' <summary>
                ''' A True lock means the pop-up may be showing, so the click offered is Hide; False
                ''' offers Show.
                ''' </summary>
                Public Sub Reset(ByVal DynamicHelpLock As Boolean)
                    If DynamicHelpLock Then
                        Me.Text = "Hide DynamicHelp"
                    Else
                        Me.Text = "Show DynamicHelp"
                    End If
                End Sub
            End Class
            ''' <summary>
            ''' No shortcut key; the click is handled by Field.VerifyAndSave.
            ''' </summary>
            Public Class VerifyAndSave
                Inherits ToolStripMenuItem
                Public Sub New()
                    Me.Text = "Verify and Save"
                End Sub
            End Class
        End Class
    End Class
    ''' <summary>
    ''' Stores the check state in the record as the strings "True" and "False", and converts on
    ''' access.
    ''' </summary>
    Public Class CheckBox
        Inherits Field
        Public Shadows Property DefaultValue() As Boolean
            Get
                ' A stored value that is not Boolean is overwritten with "False" before
                ' conversion, so this getter can write to the record.
                If Not Definition.IsBoolean(MyBase.DefaultValue) Then
                    MyBase.DefaultValue = False.ToString
                End If
                Return Convert.ToBoolean(MyBase.DefaultValue)
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then
                    MyBase.DefaultValue = value.ToString
                End If
            End Set
        End Property
        ''' <summary>
        ''' These read-only members fix the check box's format, optimize flag and range. They apply
        ''' only through a CheckBox-typed reference; through a Field reference the record's values
        ''' are used.
        ''' </summary>
        Public Overloads ReadOnly Property Format() As String
            Get
                Return ""
            End Get
        End Property
        Public Overloads ReadOnly Property Optimize() As Boolean
            Get
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Joined in the same ":" form as Field.Range, so it describes the two values True and
        ''' False.
        ''' </summary>
        Public Overloads ReadOnly Property Range() As String
            Get
                Return "True:False"
            End Get
        End Property
        Public Overloads ReadOnly Property RangeType() As [Enum].Range
            Get
                Return [Enum].Range.Discrete
            End Get
        End Property
        Public Shadows Property Value() As Boolean
            Get
                ' Same repair as DefaultValue: non-Boolean content becomes "False".
                If Not Definition.IsBoolean(MyBase.Value) Then
                    MyBase.Value = False.ToString
                End If
                Return Convert.ToBoolean(MyBase.Value)
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then
                    MyBase.Value = value.ToString
                End If
            End Set
        End Property
        ''' <summary>
        ''' The base constructor has already generated the ID and attached the menu. Here the
        ''' control is registered and the record is made a Boolean field with default "False".
        ''' </summary>
        Public Sub New(ByVal [Control] As Control)
            MyBase.New([Control])
            With Definition.Store
                .Controls([Enum].Control.CheckBox)(ID) = [Control]
                With .Environment.DeveloperList(ID)
                    .ControlType = [Enum].Control.CheckBox
                    .DefaultValue = False.ToString
                    .Type = [Enum].Type.Boolean : .Verify = False
                End With
            End With
            ' Turning the menu off hides Save, Save As Default, Verify and Save, and Optimize,
            ' which all check AllowContextMenu. The restore items do not check it.
            AllowContextMenu = False
        End Sub
        Public Sub Restore(ByRef EnhancedCheckBox As EnhancedCheckBox)
            Restore(EnhancedCheckBox, False)
        End Sub
        ''' <summary>
        ''' Extended is passed to Management.Value.Restore.Get as its second argument. Only a
        ''' Boolean string changes Checked, but Save runs either way, so the current state is
        ''' written back even when nothing was restored.
        ''' </summary>
        Public Sub Restore(ByRef EnhancedCheckBox As EnhancedCheckBox, ByVal Extended As Boolean)
            Dim Value As String = Management.Value.Restore.Get(ID, Extended)
            If Definition.IsBoolean(Value) Then
                EnhancedCheckBox.Checked = Convert.ToBoolean(Value)
            End If
            Save(EnhancedCheckBox)
        End Sub
        ''' <summary>
        ''' Same pattern with the default value: apply it if Boolean, then save.
        ''' </summary>
        Public Sub RestoreFromDefault(ByRef EnhancedCheckBox As EnhancedCheckBox)
            Dim Value As String = Management.Value.Default.Get(ID)
            If Definition.IsBoolean(Value) Then
                EnhancedCheckBox.Checked = Convert.ToBoolean(Value)
            End If
            Save(EnhancedCheckBox)
        End Sub
        ''' <summary>
        ''' Skipped for a hidden box. After saving, Checked is reloaded from Value, which reads as
        ''' False if the stored text is not Boolean.
        ''' </summary>
        Public Sub Save(ByVal EnhancedCheckBox As EnhancedCheckBox)
            With EnhancedCheckBox
                If .Visible Then
                    Management.Value.Save(EnhancedCheckBox, ID, .Checked.ToString)
                    .Checked = Me.Value
                End If
            End With
        End Sub
        ''' <summary>
        ''' Writes the current check state as "True" or "False" as the new default.
        ''' </summary>
        Public Sub SaveAsDefault(ByRef EnhancedCheckBox As EnhancedCheckBox)
            Management.Value.Default.Set(ID, EnhancedCheckBox.Checked.ToString)
        End Sub
    End Class
    ''' <summary>
    ''' Keeps its auto-complete settings in the instance, not in the record, so they are lost when
    ''' the instance is replaced.
    ''' </summary>
    Public Class ComboBox
        Inherits Field
        Private _AutoCompleteMode As AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Private _AutoCompleteSource As AutoCompleteSource = AutoCompleteSource.ListItems
        Public Property AutoCompleteMode() As AutoCompleteMode
            Get
                Return _AutoCompleteMode
            End Get
            Set(ByVal value As AutoCompleteMode)
                ' Only the four listed modes are accepted; any other value leaves the current
                ' mode.
                If Not IsNothing(value) AndAlso (value = AutoCompleteMode.Append Or value = AutoCompleteMode.None Or value = AutoCompleteMode.Suggest Or value = AutoCompleteMode.SuggestAppend) Then
                    _AutoCompleteMode = value
                End If
            End Set
        End Property
        Public Property AutoCompleteSource() As AutoCompleteSource
            Get
                Return _AutoCompleteSource
            End Get
            Set(ByVal value As AutoCompleteSource)
                ' Only ListItems and None are accepted. For example FileSystem is ignored and the
                ' source stays ListItems.
                If Not IsNothing(value) AndAlso (value = AutoCompleteSource.ListItems Or value = AutoCompleteSource.None) Then
                    _AutoCompleteSource = value
                End If
            End Set
        End Property
        ''' <summary>
        ''' Registers the control under ComboBox and records that type, so GetControl and ID changes
        ''' use the ComboBox dictionary.
        ''' </summary>
        Public Sub New(ByVal [Control] As Control)
            MyBase.New([Control])
            With Definition.Store
                .Controls([Enum].Control.ComboBox)(ID) = [Control]
                .Environment.DeveloperList(ID).ControlType = [Enum].Control.ComboBox
            End With
        End Sub
    End Class
    ''' <summary>
    ''' Adds placement and layout members for the grid view on top of Field. It registers no control
    ''' itself; TextBox does that.
    ''' </summary>
    Public Class Developer
        Inherits Field
        Public Overloads Property Column() As Integer
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Column
            End Get
            Set(ByVal value As Integer)
                Definition.Store.Environment.DeveloperList(ID).Column = value
            End Set
        End Property
        Public Overloads Property Hidden() As Boolean
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Hidden
            End Get
            Set(ByVal value As Boolean)
                Definition.Store.Environment.DeveloperList(ID).Hidden = value
            End Set
        End Property
        Public Overloads Property Line() As Integer
            Get
                Return Definition.Store.Environment.DeveloperList(ID).Line
            End Get
            Set(ByVal value As Integer)
                Definition.Store.Environment.DeveloperList(ID).Line = value
            End Set
        End Property
        ''' <summary>
        ''' Read-only here, so these sizes are set only by code that writes the record directly.
        ''' </summary>
        Public Overloads ReadOnly Property DeveloperHeight() As Integer
            Get
                Return Definition.Store.Environment.DeveloperList(ID).DeveloperHeight
            End Get
        End Property
        Public Overloads ReadOnly Property DeveloperWidth() As Integer
            Get
                Return Definition.Store.Environment.DeveloperList(ID).DeveloperWidth
            End Get
        End Property
        Public Overloads Property FieldType() As [Enum].Field
            Get
                Return Definition.Store.Environment.DeveloperList(ID).FieldType
            End Get
            Set(ByVal value As [Enum].Field)
                Definition.Store.Environment.DeveloperList(ID).FieldType = value
            End Set
        End Property
        Public Sub New(ByVal [Control] As Control)
            MyBase.New([Control])
        End Sub
    End Class
    ''' <summary>
    ''' Inherits the check box logic with the same "True" and "False" storage.
    ''' </summary>
    Public Class RadioButton
        Inherits Enhanced.CheckBox
        Public Sub New(ByVal [Control] As Control)
            ' The base constructor first registers the control under CheckBox and makes the record
            ' a Boolean with default "False". This constructor then adds the RadioButton
            ' registration and overwrites ControlType, so GetControl and ID changes use the
            ' RadioButton dictionary.
            MyBase.New([Control])
            With Definition.Store
                With .Controls([Enum].Control.RadioButton)
                    ' Any existing RadioButton entry under this ID is dropped before the new one
                    ' is stored.
                    If .ContainsKey(ID) Then
                        .Remove(ID)
                    End If
                End With
                .Controls([Enum].Control.RadioButton)(ID) = [Control]
                .Environment.DeveloperList(ID).ControlType = [Enum].Control.RadioButton
            End With
        End Sub
        Public Overloads Sub Restore(ByRef EnhancedRadioButton As EnhancedRadioButton)
            Restore(EnhancedRadioButton, False)
        End Sub
        ''' <summary>
        ''' Same restore-then-save pattern as the check box overload: only a Boolean string changes
        ''' Checked, and Save writes the state back either way.
        ''' </summary>
        Public Overloads Sub Restore(ByRef EnhancedRadioButton As EnhancedRadioButton, ByVal Extended As Boolean)
            Dim Value As String = Management.Value.Restore.Get(ID, Extended)
            If Definition.IsBoolean(Value) Then
                EnhancedRadioButton.Checked = Convert.ToBoolean(Value)
            End If
            Save(EnhancedRadioButton)
        End Sub
        ''' <summary>
        ''' Applies the default only when it is Boolean, then saves.
        ''' </summary>
        Public Overloads Sub RestoreFromDefault(ByRef EnhancedRadioButton As EnhancedRadioButton)
            Dim Value As String = Management.Value.Default.Get(ID)
            If Definition.IsBoolean(Value) Then
                EnhancedRadioButton.Checked = Convert.ToBoolean(Value)
            End If
            Save(EnhancedRadioButton)
        End Sub
        ''' <summary>
        ''' Skipped for a hidden button. After saving, Checked is reloaded from the record through
        ''' the inherited Boolean Value.
        ''' </summary>
        Public Overloads Sub Save(ByVal EnhancedRadioButton As EnhancedRadioButton)
            With EnhancedRadioButton
                If .Visible Then
                    Management.Value.Save(EnhancedRadioButton, ID, .Checked.ToString)
                    .Checked = Me.Value
                End If
            End With
        End Sub
        ''' <summary>
        ''' Writes the current state as "True" or "False" as the new default.
        ''' </summary>
        Public Overloads Sub SaveAsDefault(ByRef EnhancedRadioButton As EnhancedRadioButton)
            Management.Value.Default.Set(ID, EnhancedRadioButton.Checked.ToString)
        End Sub
    End Class
    ''' <summary>
    ''' Combines the layout members of Developer with registration under TextBox.
    ''' </summary>
    Public Class TextBox
        Inherits Enhanced.Developer
        ''' <summary>
        ''' True for a field of the grid (text-based) view, whose box is placed by line and column.
        ''' </summary>
        Public ReadOnly Property Loading() As Boolean
            Get
                ' Reads the record's Developer flag.
                Return Definition.Store.Environment.DeveloperList(ID).Developer
            End Get
        End Property
        ''' <summary>
        ''' The base chain generates the ID and attaches the menu before the control is registered
        ''' under TextBox here.
        ''' </summary>
        Public Sub New(ByVal [Control] As Control)
            MyBase.New([Control])
            With Definition.Store
                .Controls([Enum].Control.TextBox)(ID) = [Control]
                .Environment.DeveloperList(ID).ControlType = [Enum].Control.TextBox
            End With
        End Sub
    End Class
End Class
