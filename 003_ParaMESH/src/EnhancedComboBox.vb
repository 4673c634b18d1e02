''' <summary>
''' A combo box that stores its parameter metadata in a Definitions.Parameter and its per-field
''' state in a Definitions.Field, and exposes both as designer properties that forward to those two
''' objects. Typing sets HasChanged. Pressing Enter, changing the selection or validating the
''' control then calls Save. When the global Store.ParaCheck switch and this field's Verify flag are
''' both on, Save builds a verification list, lets ParaCheck handlers add to it, and opens a
''' one-entry or many-entry dialog for entries that carry error messages. Save then commits Text
''' into Value, clears HasChanged and always raises Validated. InitLayout fills the list from the
''' colon-separated Range, and each Layout pass picks a context menu, fills an empty changed value
''' and caps the width by variable type.
''' </summary>
<System.ComponentModel.DefaultProperty("DisplayName"), _
System.ComponentModel.DefaultEvent("Validated")> _
Public Class EnhancedComboBox
    Inherits System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Kept here as well as on the base class so the shadowing AutoCompleteMode property can report
    ''' it. The constructor pushes it to the base control before anything else runs.
    ''' </summary>
    Private _AutoCompleteMode As AutoCompleteMode = AutoCompleteMode.SuggestAppend
    ''' <summary>
    ''' Same pattern as _AutoCompleteMode: a local copy of the base setting, applied to the base
    ''' control in the constructor.
    ''' </summary>
    Private _AutoCompleteSource As AutoCompleteSource = AutoCompleteSource.ListItems
    ''' <summary>
    ''' Replaced with a newly built form on every ShowDynamicHelpForm call that passes its checks.
    ''' Anything holding the DynamicHelpForm property's earlier result then refers to a disposed
    ''' instance.
    ''' </summary>
    Private _DynamicHelpForm As New DynamicHelpForm
    ''' <summary>
    ''' Supplies the two context menu strips; On_Layout picks one of them based on AllowContextMenu.
    ''' </summary>
    Private _EnhancedMenu As New ContextMenu
    ''' <summary>
    ''' Per-field state such as value, backup, change flag and verification switches. Most
    ''' Field-category properties read and write this object directly.
    ''' </summary>
    Private _Field As New Definitions.Field
    ''' <summary>
    ''' Held apart from _Field, so setting ID never touches the Definitions.Field object.
    ''' </summary>
    Private _FieldID As String = ""
    ''' <summary>
    ''' Descriptive parameter data such as name, units, range, default and type. ShowDynamicHelpForm
    ''' passes this object whole to the help form.
    ''' </summary>
    Private _Parameter As New Definitions.Parameter
    ''' <summary>
    ''' Rebuilt as a new list at the start of each verified Save, so entries never carry over from
    ''' one save to the next.
    ''' </summary>
    Private _VerifyList As New Definitions.Verify.List

    ''' <summary>
    ''' ByRef lets subscribers add their own verification entries to the list that Save is about to
    ''' clean and display.
    ''' </summary>
    Public Event ParaCheck(ByRef VerifyList As Definitions.Verify.List)
    ''' <summary>
    ''' Raised at the end of every Save call, whether or not the value had changed.
    ''' </summary>
    Public Event Validated()

#Region "Control"
#Region "Field"
    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("Set to True to use the field context menu.")> _
    Public Property AllowContextMenu() As Boolean
        Get
            Return _Field.AllowContextMenu
        End Get
        Set(ByVal value As Boolean)
            _Field.AllowContextMenu = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(-1), _
    System.ComponentModel.Description("The first-order field reference in a collection of joined fields.")> _
    Public Property Bound() As Integer
        Get
            ' Stored on the Field object, while its display name BoundName is stored on the
            ' Parameter object.
            Return _Field.Bound
        End Get
        Set(ByVal value As Integer)
            _Field.Bound = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue("Bound"), _
    System.ComponentModel.Description("The display name of the first-order field reference in a collection of joined fields.")> _
    Public Property BoundName() As String
        Get
            ' The name lives on _Parameter, whereas the Bound index itself is kept on _Field.
            Return _Parameter.BoundName
        End Get
        Set(ByVal value As String)
            _Parameter.BoundName = value
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultMargin() As Padding
        Get
            ' Gives the control a default margin of 2 pixels on every side.
            Return New Padding(2)
        End Get
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("Set to True if DynamicHelp (field descriptions) is enabled.")> _
    Public Property DynamicHelp() As Boolean
        Get
            Return _Field.DynamicHelp
        End Get
        Set(ByVal value As Boolean)
            _Field.DynamicHelp = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property DynamicHelpForm() As DynamicHelpForm
        Get
            Return _DynamicHelpForm
        End Get
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(GetType(Definitions.DynamicHelpFormPosition), "Automatic"), _
    System.ComponentModel.Description("The position of the DynamicHelp box, relative to the parameter field.")> _
    Public Property DynamicHelpFormPosition() As Definitions.DynamicHelpFormPosition
        Get
            Return _Field.DynamicHelpFormPosition
        End Get
        Set(ByVal value As Definitions.DynamicHelpFormPosition)
            _Field.DynamicHelpFormPosition = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue(True)> _
    Public Property DynamicHelpLock() As Boolean
        Get
            ' Acts as the gate in ShowDynamicHelpForm: help is shown only while both DynamicHelp
            ' and this lock are True. A double-click toggles it.
            Return _Field.DynamicHelpLock
        End Get
        Set(ByVal value As Boolean)
            _Field.DynamicHelpLock = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(-1), _
    System.ComponentModel.Description("The second-order field reference in a collection of joined fields.")> _
    Public Property Field() As Integer
        Get
            Return _Field.Field
        End Get
        Set(ByVal value As Integer)
            _Field.Field = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue("Field"), _
    System.ComponentModel.Description("The display name of the second-order field reference in a collection of joined fields.")> _
    Public Property FieldName() As String
        Get
            Return _Parameter.FieldName
        End Get
        Set(ByVal value As String)
            _Parameter.FieldName = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue("")> _
    Public Property FileID() As String
        Get
            Return _Field.FileID
        End Get
        Set(ByVal value As String)
            _Field.FileID = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue(True)> _
    Public Property HasChanged() As Boolean
        Get
            ' Set by every TextChanged event and cleared only at the end of Save, so it marks text
            ' that has not yet been committed into Value.
            Return _Field.HasChanged
        End Get
        Set(ByVal value As Boolean)
            _Field.HasChanged = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The field-specific ID.")> _
    Public Property ID() As String
        Get
            Return _FieldID
        End Get
        Set(ByVal value As String)
            _FieldID = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(32767), _
    System.ComponentModel.Description("Specifies the maximum number of characters that can be entered into the parameter field.")> _
    Public Property MaxLength() As Integer
        Get
            Return _Parameter.MaxLength
        End Get
        Set(ByVal value As Integer)
            _Parameter.MaxLength = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Description("Set to True if the field will be optimized by the optimization extension.")> _
    Public Property Optimize() As Boolean
        Get
            Return _Field.Optimize
        End Get
        Set(ByVal value As Boolean)
            _Field.Optimize = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The ID of the parameter definition used to populate the parameter variables of the field.")> _
    Public Property ParameterID() As String
        Get
            Return _Parameter.ID
        End Get
        Set(ByVal value As String)
            ' The ID is written to both objects so that they agree, but the getter reads only the
            ' Parameter copy.
            _Field.ParameterID = value
            _Parameter.ID = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The range of values, separated by colons, used by ParaCheck (field verification).")> _
    Public Property Range() As String
        Get
            Return _Parameter.Range
        End Get
        Set(ByVal value As String)
            ' InitLayout splits this on colons to fill the drop-down list. For example,
            ' "Low:Mid:High" becomes three items.
            _Parameter.Range = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(GetType(Definitions.RangeType), "NoRangeSet"), _
    System.ComponentModel.Description("The range definition used by ParaCheck (field verification).")> _
    Public Property RangeType() As Definitions.RangeType
        Get
            Return _Parameter.RangeType
        End Get
        Set(ByVal value As Definitions.RangeType)
            _Parameter.RangeType = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue(True)> _
    Public Property ShowWarning() As Boolean
        Get
            Return _Field.ShowWarning
        End Get
        Set(ByVal value As Boolean)
            _Field.ShowWarning = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue("")> _
    Public Property Value() As String
        Get
            Return _Field.Value
        End Get
        Set(ByVal value As String)
            ' A Nothing assignment is ignored completely: no backup is taken and neither Value nor
            ' Text changes.
            If Not IsNothing(value) Then
                ' Called before the new value is stored, so Management.Backup sees the control
                ' while it still holds its previous Value.
                Management.Backup(Me)
                _Field.Value = value
                ' Writing Text keeps the visible text in step with the stored value. If the text
                ' actually changes, TextChanged also marks HasChanged.
                Text = value
            End If
        End Set
    End Property
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue("")> _
    Public Property Value(ByVal SaveBackup As Boolean) As String
        Get
            Return _Field.Value
        End Get
        Set(ByVal value As String)
            If Not IsNothing(value) Then
                ' Same as the plain Value setter, except that the caller decides whether
                ' Management.Backup runs first.
                If SaveBackup Then Management.Backup(Me)
                _Field.Value = value
                Text = value
            End If
        End Set
    End Property
#End Region

#Region "Parameter"
    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Description("Set to True if parameter verification allows blank or nothing (null) values.")> _
    Public Property AllowNothing() As Boolean
        Get
            Return _Parameter.AllowNothing
        End Get
        Set(ByVal value As Boolean)
            _Parameter.AllowNothing = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DefaultValue("")> _
    Public Property BackupValue() As String
        Get
            ' Restore reads only the part of this string before its first colon.
            Return _Field.BackupValue
        End Get
        Set(ByVal value As String)
            _Field.BackupValue = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The default value of the parameter.")> _
    Public Property DefaultValue() As String
        Get
            Return _Parameter.DefaultValue
        End Get
        Set(ByVal value As String)
            _Parameter.DefaultValue = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The parameter description displayed by DynamicHelp (field descriptions).")> _
    Public Property Description() As String
        Get
            Return _Parameter.Description
        End Get
        Set(ByVal value As String)
            _Parameter.Description = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The parameter name displayed by DynamicHelp (field descriptions).")> _
    Public Property DisplayName() As String
        Get
            Return _Parameter.DisplayName
        End Get
        Set(ByVal value As String)
            _Parameter.DisplayName = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.Description("The parameter units displayed by DynamicHelp (field descriptions).")> _
    Public Property Units() As String
        Get
            Return _Parameter.Units
        End Get
        Set(ByVal value As String)
            _Parameter.Units = value
        End Set
    End Property

    <System.ComponentModel.Category("Parameter"), _
    System.ComponentModel.DefaultValue(GetType(Definitions.VariableType), "TypeString"), _
    System.ComponentModel.Description("The data type of the parameter."), _
    System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.All)> _
    Public Property VariableType() As Definitions.VariableType
        Get
            Return _Parameter.VariableType
        End Get
        Set(ByVal value As Definitions.VariableType)
            ' RefreshProperties.All makes the designer redraw the property grid after a change.
            ' On_Layout reads this value to choose the maximum width.
            _Parameter.VariableType = value
        End Set
    End Property

    <System.ComponentModel.Category("Field"), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("Set to True if ParaCheck is enabled.")> _
    Public Property Verify() As Boolean
        Get
            ' Save only verifies when this flag and the global Definitions.Store.ParaCheck switch
            ' are both True. The one-entry verify dialog can turn it off.
            Return _Field.Verify
        End Get
        Set(ByVal value As Boolean)
            _Field.Verify = value
        End Set
    End Property
#End Region
#End Region


    <System.ComponentModel.DefaultValue(GetType(Windows.Forms.AutoCompleteMode), "SuggestAppend")> _
    Public Property AutoCompleteMode() As Windows.Forms.AutoCompleteMode
        Get
            Return _AutoCompleteMode
        End Get
        Set(ByVal value As Windows.Forms.AutoCompleteMode)
            ' Shadows rather than overrides the base property, so the local copy and the base
            ' setting are written together to keep them equal.
            _AutoCompleteMode = value
            MyBase.AutoCompleteMode = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Windows.Forms.AutoCompleteSource), "ListItems")> _
    Public Property AutoCompleteSource() As Windows.Forms.AutoCompleteSource
        Get
            Return _AutoCompleteSource
        End Get
        Set(ByVal value As Windows.Forms.AutoCompleteSource)
            _AutoCompleteSource = value
            MyBase.AutoCompleteSource = value
        End Set
    End Property


#Region "Constructors"
    Public Sub New()
        MyBase.New()

        ' Copies the field initialisers onto the base control, because the shadowing properties'
        ' setters have not run at this point.
        MyBase.AutoCompleteSource = _AutoCompleteSource
        MyBase.AutoCompleteMode = _AutoCompleteMode

        ' Goes through the Value setter, so Management.Backup runs and Text is set during
        ' construction, using whatever default _Parameter starts with.
        Value = DefaultValue

    End Sub
    ''' <summary>
    ''' Each longer constructor chains to the next shorter one, so every overload ends up running
    ''' the parameterless setup first.
    ''' </summary>
    Public Sub New(ByVal FileID As String, ByVal ID As String)
        Me.New()

        Me.FileID = FileID
        Me.ID = ID

    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, ByVal VariableType As Definitions.VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer)
        Me.New(FileID, ID)

        ' DefaultValue must be assigned before the Value = Me.DefaultValue line below, or Value
        ' would receive the old default.
        Me.DefaultValue = DefaultValue
        Me.Description = Description
        Me.DisplayName = DisplayName
        Me.MaxLength = MaxLength
        Me.Units = Units
        Me.Value = Me.DefaultValue
        Me.VariableType = VariableType

    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, ByVal VariableType As Definitions.VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, ByVal Range As String, ByVal RangeType As Definitions.RangeType)
        Me.New(FileID, ID, DisplayName, Description, Units, VariableType, DefaultValue, MaxLength)

        Me.Range = Range
        Me.RangeType = RangeType
        Me.Verify = Verify

    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, ByVal VariableType As Definitions.VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, ByVal Range As String, ByVal RangeType As Definitions.RangeType, ByVal Field As Integer, ByVal FieldName As String)
        Me.New(FileID, ID, DisplayName, Description, Units, VariableType, DefaultValue, MaxLength, Verify, Range, RangeType)

        Me.Field = Field
        Me.FieldName = FieldName

    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, ByVal VariableType As Definitions.VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, ByVal Range As String, ByVal RangeType As Definitions.RangeType, ByVal Field As Integer, ByVal FieldName As String, ByVal Bound As Integer, ByVal BoundName As String)
        Me.New(FileID, ID, DisplayName, Description, Units, VariableType, DefaultValue, MaxLength, Verify, Range, RangeType, Field, FieldName)

        Me.Bound = Bound
        Me.BoundName = BoundName

    End Sub
#End Region

#Region "Handlers"
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()

        ' Fill the list with the range values
        If Range.Length > 0 Then
            ' Only a non-empty Range replaces the items. Clearing first keeps a repeated
            ' InitLayout from adding the same entries twice.
            With Items
                .Clear()
                ' Splits on each colon with empty entries kept. For example, "1:2::4" gives the
                ' four items "1", "2", "" and "4".
                .AddRange(Range.Split(":".ToCharArray()))
            End With
        End If

    End Sub
    Private Sub On_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        If DynamicHelp Then
            ShowDynamicHelpForm()
        End If

    End Sub
    Private Sub On_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape only hides the help form. The scroll handling below checks the panel's vertical
        ' scrollbar visibility, not whether the form itself is visible.
        With _DynamicHelpForm
            If .Visible AndAlso e.KeyCode = Keys.Escape Then
                .Hide()
            End If

            ' Scroll DynamicHelp
            With .ScrollableVerticalStackPanel1.VerticalScroll
                If .Visible Then
                    Select Case e.KeyCode
                        Case Keys.Down
                            ' Each key moves by SmallChange or LargeChange and clamps at the
                            ' scrollbar limits. For example, Value 90 with SmallChange 10 and
                            ' Maximum 95 gives 100, which is not below 95, so Value becomes 95.
                            If .Value + .SmallChange < .Maximum Then
                                .Value += .SmallChange
                            Else
                                .Value = .Maximum
                            End If
                        Case Keys.PageDown
                            If .Value + .LargeChange < .Maximum Then
                                .Value += .LargeChange
                            Else
                                .Value = .Maximum
                            End If
                        Case Keys.PageUp
                            If .Value - .LargeChange > .Minimum Then
                                .Value -= .LargeChange
                            Else
                                .Value = .Minimum
                            End If
                        Case Keys.Up
                            If .Value - .SmallChange > .Minimum Then
                                .Value -= .SmallChange
                            Else
                                .Value = .Minimum
                            End If
                    End Select
                End If
            End With
        End With

        ' Enter commits through Save, the same path as a selection change or validation.
        If e.KeyCode = Keys.Enter Then
            Save()
        End If

    End Sub
    Private Sub On_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs) Handles Me.Layout
        ' Assign context menu
        If AllowContextMenu Then
            ' The menu is reassigned on every layout pass, so a change to AllowContextMenu takes
            ' effect at the next layout.
            ContextMenuStrip = _EnhancedMenu.ContextMenuStrip1
        Else
            ContextMenuStrip = _EnhancedMenu.ContextMenuStrip2
        End If

        ' Fill empty value
        If Value = "" And HasChanged Then
            ' Runs only for an empty value that has changed. DefaultValue wins if it is set;
            ' otherwise the first list item (for example the first Range entry) is used; with
            ' neither, the value stays empty.
            If DefaultValue <> "" Then
                Value = DefaultValue
            ElseIf Items.Count > 0 Then
                Value = Items(0).ToString()
            End If
        End If

        ' Limit size
        If VariableType = Definitions.VariableType.TypeString Then
            ' The cap depends only on the type: TypeString fields may grow to 300 pixels wide,
            ' every other type to 150, and both are 20 pixels high.
            MaximumSize = New Size(300, 20)
        Else
            MaximumSize = New Size(150, 20)
        End If

        If Text.Length > 0 Then
            ' Collapses the selection to zero length at index Text.Length - 1. For the text "12.5"
            ' the caret lands at index 3.
            [Select](Text.Length - 1, 0)
        End If

    End Sub
    Private Sub On_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        ' Leaving the control always hides the help form, whatever the state of DynamicHelpLock.
        With _DynamicHelpForm
            If .Visible Then
                .Hide()
            End If
        End With

    End Sub
    Private Sub On_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDoubleClick
        ' Acts as a toggle. If the form is hidden, the lock becomes True and ShowDynamicHelpForm
        ' rebuilds and shows it. If the form is visible, the lock becomes False and the call takes
        ' its hide branch.
        DynamicHelpLock = Not _DynamicHelpForm.Visible
        ShowDynamicHelpForm()

    End Sub
    Private Sub On_ParaCheck(ByRef VerifyList As Definitions.Verify.List)
        ' Relays ParaCheck from the one-entry verify dialog to this control's subscribers, so the
        ' dialog's re-checks also collect their entries.
        RaiseEvent ParaCheck(VerifyList)

    End Sub
    Private Sub On_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SelectedIndexChanged
        Save()

    End Sub
    Private Sub On_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.TextChanged
        ' Marks the text as uncommitted, so the next Save runs verification and copies Text into
        ' Value.
        HasChanged = True

    End Sub
    Private Sub On_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        Save()

    End Sub
#End Region

#Region "Interface"
    Public Overloads Sub ExtendedRestore()
        ' Whatever the dialog result, the value of the dialog's inner combo box is copied back
        ' through the Value setter, which takes a backup first.
        Using form As New ExtendedRestore(Me)
            With form
                .ShowDialog(TopLevelControl)
                Value = .EnhancedComboBox1.Value
            End With
        End Using

    End Sub
    Public Sub GetDefault()
        ' Goes through the Value setter, so a backup is taken and Text shows the default.
        Value = DefaultValue

    End Sub
    Public Overloads Sub Reset(ByVal ComboBox As EnhancedComboBox)
        With ComboBox
            ' Copies only value and state flags from the other control. Metadata such as Range,
            ' names and VariableType is left unchanged.
            Value = .Value
            DefaultValue = .DefaultValue
            BackupValue = .BackupValue
            HasChanged = .HasChanged
            Optimize = .Optimize
            ShowWarning = .ShowWarning
            Verify = .Verify
            DynamicHelpLock = .DynamicHelpLock
        End With

    End Sub
    ''' <summary>
    ''' Rewrites the metadata only. Unlike the matching constructor, it does not assign Value or
    ''' take a backup.
    ''' </summary>
    Public Overloads Sub Reset(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, ByVal VariableType As Definitions.VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, ByVal Range As String, ByVal RangeType As Definitions.RangeType, ByVal Field As Integer, ByVal FieldName As String, ByVal Bound As Integer, ByVal BoundName As String)
        Me.Bound = Bound
        Me.BoundName = BoundName
        Me.DefaultValue = DefaultValue
        Me.Description = Description
        Me.DisplayName = DisplayName
        Me.Field = Field
        Me.FieldName = FieldName
        Me.FileID = FileID
        Me.ID = ID
        Me.MaxLength = MaxLength
        Me.Units = Units
        Me.Range = Range
        Me.RangeType = RangeType
        Me.VariableType = VariableType
        Me.Verify = Verify

    End Sub
    Public Sub Restore()
        If BackupValue.Length > 0 Then
            ' Only the text before the first colon is restored. For example, a BackupValue of
            ' "7:3:1" sets Value to "7"; an empty backup leaves Value unchanged.
            Value = (New List(Of String)(BackupValue.Split(":".ToCharArray())))(0)
        End If
    End Sub
    ''' <summary>
    ''' Does nothing but raise Validated unless HasChanged is set. Verification also needs both the
    ''' global ParaCheck switch and this field's Verify flag.
    ''' </summary>
    Public Overloads Sub Save()
        ' Process changed data
        If HasChanged Then
            ' Perform parameter validation
            If Definitions.Store.ParaCheck AndAlso Verify Then
                ' Initialize variables
                _VerifyList = New Definitions.Verify.List

                ' Collect VerifyList
                _VerifyList.Add(Management.Verify(Me))
                ' Handlers may append their own entries through the ByRef list before Clean runs
                ' on it.
                RaiseEvent ParaCheck(_VerifyList)

                ' Clean VerifyList
                _VerifyList.Clean()

                ' Display bad parameters
                If _VerifyList.Count = 1 AndAlso _VerifyList(0).ErrorMessage.Length > 0 Then
                    ' The one-entry dialog opens only when the single remaining entry has a
                    ' non-empty error message; a single entry without one opens nothing.
                    Using Form As New VerifyOneForm(Me, _VerifyList)
                        With Form
                            ' Assign event handler
                            AddHandler .ParaCheck, AddressOf On_ParaCheck

                            ' Display invalid parameter
                            .ShowDialog(TopLevelControl)

                            ' Force new value
                            ShowWarning = False
                            ' The dialog's chosen value replaces Text, and the Value = [Text] line
                            ' after the checks then commits it.
                            Text = .EnhancedComboBox1.Value
                            ' A checked box in the dialog turns off verification for this field in
                            ' later saves.
                            Verify = Not .EnhancedCheckbox1.Checked

                        End With
                    End Using
                ElseIf _VerifyList.Count > 1 Then
                    ' With more than one entry, a cell is added for each entry that has an error
                    ' message. The Verify loop variable below refers to the entry, not to this
                    ' control's property.
                    Using Form As New VerifyManyForm
                        With Form
                            ' Collect invalid parameters
                            For Each Verify As Definitions.Verify In _VerifyList
                                If Verify.ErrorMessage.Length > 0 Then .Controls.Add(New VerifyManyCell(Me, Verify))
                            Next

                            ' Display invalid parameters
                            .ShowDialog(TopLevelControl)

                        End With
                    End Using
                End If
            End If

            ' Save value
            Value = [Text]
            ' Cleared after the Value assignment, because that assignment writes Text, and any
            ' TextChanged it raises would set the flag again.
            HasChanged = False

        End If

        ' Fire Validated event
        RaiseEvent Validated()

    End Sub
    Public Sub SaveDefault()
        ' Makes the current value the default that GetDefault and On_Layout later fall back to.
        DefaultValue = Value

    End Sub
    Public Sub ShowDynamicHelpForm()
        ' Process DynamicHelp
        If DynamicHelp And DynamicHelpLock Then
            ' Initialize DynamicHelp
            _DynamicHelpForm.Dispose()
            ' Disposes the old form and builds a new one from the parameter data, the position
            ' setting, the control's top-left corner in screen coordinates, its display rectangle
            ' and its top-level control. This requires Parent to be set.
            _DynamicHelpForm = New DynamicHelpForm(_Parameter, DynamicHelpFormPosition, Parent.PointToScreen(New Point(Left, Top)), DisplayRectangle, TopLevelControl)
            With _DynamicHelpForm
                If .Opening AndAlso Not .Visible Then
                    ' The new form is shown only if it reports Opening and is not yet visible;
                    ' otherwise it is hidden straight away.
                    .Show(Me.TopLevelControl)
                Else
                    .Hide()
                End If
            End With
        Else
            ' Hide DynamicHelp
            If _DynamicHelpForm.Visible Then
                ' When help is off or unlocked, an open form is hidden rather than disposed, so it
                ' can be rebuilt on the next call that passes the checks.
                _DynamicHelpForm.Hide()
            End If
        End If

    End Sub
#End Region

End Class
