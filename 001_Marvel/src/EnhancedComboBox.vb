' A combo box that keeps its field settings, stored value, modified flag and dynamic help state in
' a helper object, and hands every designer property except DefaultMargin to it. Range also
' supplies the item list: InitLayout splits it on colons into Items. Each Layout pass then caps
' the size by variable type and fills empty text from the stored value, the default value or the
' first item. TextChanged recomputes the helper's Modified flag. Pressing the Enter key and
' validation both call Save, which saves through the helper and then raises Validated. Help shows
' on focus and double-click and hides on leave or Escape, and Check is raised only through
' PerformCheck.
Imports System.ComponentModel

''' <summary>
''' Makes Validated the event the designer wires up when the control is double-clicked.
''' </summary>
<DefaultEvent("Validated")> _
Public Class EnhancedComboBox
    Inherits ComboBox

    ''' <summary>
    ''' Holds the state behind all the forwarded properties, and is passed Me back on every save,
    ''' restore and dispose call.
    ''' </summary>
    Private _MyBase As New Enhanced.ComboBox(Me)
    Public Sub New()
        ' Copies the helper's autocomplete settings onto the base control, so the base already
        ' matches the helper before either property is set; the attributes declare SuggestAppend
        ' and ListItems as the defaults.
        MyBase.AutoCompleteSource = _MyBase.AutoCompleteSource
        MyBase.AutoCompleteMode = _MyBase.AutoCompleteMode
    End Sub
#Region "Event Component"
    ''' <summary>
    ''' The list is passed ByRef, so a handler can add to it or replace it, and the caller of
    ''' PerformCheck sees the result.
    ''' </summary>
    Public Event Check(ByRef VerifyList As Definition.Verify.List)
    Public Event Validated()
#End Region
    <Category("Field")> _
    <DefaultValue(True)> _
    <Description("'True' to show the enhanced context menu.")> _
    Overloads Property AllowContextMenu() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.AllowContextMenu = value
        End Set
        Get
            Return _MyBase.AllowContextMenu
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue(False)> _
    <Description("'True' to allow blank or {null} values.")> _
    Overloads Property AllowNothing() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.AllowNothing = value
        End Set
        Get
            Return _MyBase.AllowNothing
        End Get
    End Property
    <DefaultValue(GetType(AutoCompleteMode), "SuggestAppend")> _
    Overloads Property AutoCompleteMode() As AutoCompleteMode
        Set(ByVal value As AutoCompleteMode)
            _MyBase.AutoCompleteMode = value
            ' The base receives whatever the helper holds after the assignment, not the raw value,
            ' which keeps the two in step.
            MyBase.AutoCompleteMode = _MyBase.AutoCompleteMode
        End Set
        Get
            Return _MyBase.AutoCompleteMode
        End Get
    End Property
    <DefaultValue(GetType(AutoCompleteSource), "ListItems")> _
    Overloads Property AutoCompleteSource() As AutoCompleteSource
        Set(ByVal value As AutoCompleteSource)
            _MyBase.AutoCompleteSource = value
            ' Same pattern as AutoCompleteMode: the helper is written first and the base then
            ' copies the helper's value.
            MyBase.AutoCompleteSource = _MyBase.AutoCompleteSource
        End Set
        Get
            Return _MyBase.AutoCompleteSource
        End Get
    End Property
    <DefaultValue(-1)> _
    <Category("Field")> _
    <Description("A relative reference of this field if it is in a collection or set of fields.  A list of references " & _
    "should be separated with colons (i.e., '1:1').")> _
    Overloads Property Bound() As String
        Set(ByVal value As String)
            _MyBase.Bound = value
        End Set
        Get
            Return _MyBase.Bound
        End Get
    End Property
    <DefaultValue("Bound")> _
    <Category("Field")> _
    <Description("A display name for the relative reference of this field if it is in a collection or set of fields.  A list of display " & _
    "names should be separated with colons (i.e., 'Land Mass:Canopy').")> _
    Overloads Property BoundName() As String
        Set(ByVal value As String)
            _MyBase.BoundName = value
        End Set
        Get
            Return _MyBase.BoundName
        End Get
    End Property
    Protected Overrides ReadOnly Property DefaultMargin() As Padding
        Get
            Return New Padding(2)
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("The default value of this field.")> _
    Overloads Property DefaultValue() As String
        Set(ByVal value As String)
            _MyBase.DefaultValue = value
        End Set
        Get
            Return _MyBase.DefaultValue
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("The description of this field.")> _
    Overloads Property Description() As String
        Set(ByVal value As String)
            _MyBase.Description = value
        End Set
        Get
            Return _MyBase.Description
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("The display name of this field.")> _
    Overloads Property DisplayName() As String
        Set(ByVal value As String)
            ' DisplayName is stored as the helper's Name, separate from the control's own Name.
            _MyBase.Name = value
        End Set
        Get
            Return _MyBase.Name
        End Get
    End Property
    <Browsable(False)> _
    Overloads ReadOnly Property DynamicHelpForm() As DynamicHelpForm
        Get
            Return _MyBase.DynamicHelpForm
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue(GetType([Enum].DynamicHelpFormPosition), "Automatic")> _
    <Description("If DynamicHelp is 'True', the relative position of the pop-up to this field.")> _
    Overloads Property DynamicHelpFormPosition() As [Enum].DynamicHelpFormPosition
        Set(ByVal value As [Enum].DynamicHelpFormPosition)
            _MyBase.DynamicHelpFormPosition = value
        End Set
        Get
            Return _MyBase.DynamicHelpFormPosition
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue(True)> _
    <Description("'True' to allow a pop-up to show information about this field.")> _
    Overloads Property DynamicHelp() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.DynamicHelp = value
        End Set
        Get
            Return _MyBase.DynamicHelp
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("Format of this field (i.e., 'F8.3').")> _
    Overloads Property Format() As String
        Set(ByVal value As String)
            _MyBase.Format = value
        End Set
        Get
            Return _MyBase.Format
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue("")> _
    <Description("The unique ID of this field.")> _
    Overloads Property ID() As String
        Set(ByVal value As String)
            _MyBase.ID = value
        End Set
        Get
            Return _MyBase.ID
        End Get
    End Property
    <Browsable(False)> _
    Overloads WriteOnly Property ID(ByVal DontReset As Boolean) As String
        Set(ByVal value As String)
            _MyBase.ID(DontReset) = value
        End Set
    End Property
    <Category("Field")> _
    <DefaultValue(32767)> _
    <Description("The maximum number of characters allowed in this field.")> _
    Overloads Property MaxLength() As Integer
        Set(ByVal value As Integer)
            ' Only the helper's value changes here; this setter does not set the base ComboBox's
            ' MaxLength.
            _MyBase.MaxLength = value
        End Set
        Get
            Return _MyBase.MaxLength
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue(False)> _
    <Description("'True' to allow the optimization of this field (Marvel).")> _
    Overloads Property Optimize() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.Optimize = value
        End Set
        Get
            Return _MyBase.Optimize
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue("")> _
    <Description("The ID of an existing parameter definition to populate the parameter properties of this field.")> _
    Overloads Property ParameterID() As String
        Set(ByVal value As String)
            _MyBase.ParameterID = value
        End Set
        Get
            Return _MyBase.ParameterID
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("A range of acceptable values corresponding to the 'Range Type'.  A list of values should be " & _
    "separated with colons (i.e., '1:2').")> _
    Overloads Property Range() As String
        Set(ByVal value As String)
            _MyBase.Range = value
            ' In the designer, re-running InitLayout refreshes Items as soon as Range is edited;
            ' at run time Items change only when InitLayout runs.
            If Me.DesignMode Then InitLayout()
        End Set
        Get
            Return _MyBase.Range
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue(GetType([Enum].Range), "NoRangeSet")> _
    <Description("The type of the 'Range' defined for this field.")> _
    Overloads Property RangeType() As [Enum].Range
        Set(ByVal value As [Enum].Range)
            _MyBase.RangeType = value
        End Set
        Get
            Return _MyBase.RangeType
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("The units of this field.")> _
    Overloads Property Units() As String
        Set(ByVal value As String)
            _MyBase.Units = value
        End Set
        Get
            Return _MyBase.Units
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue(GetType([Enum].Type), "String")> _
    <RefreshProperties(RefreshProperties.All)> _
    <Description("The type of variable in this field.")> _
    Overloads Property VariableType() As [Enum].Type
        Set(ByVal value As [Enum].Type)
            _MyBase.Type = value
        End Set
        Get
            Return _MyBase.Type
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue(True)> _
    <Description("'True' to validate the text of this field.")> _
    Overloads Property Verify() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.Verify = value
        End Set
        Get
            Return _MyBase.Verify
        End Get
    End Property
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        'Populate combobox list
        If Range.Length > 0 Then
            ' Clearing first keeps repeated calls from duplicating entries. Parts are not trimmed:
            ' "Low:Medium:High" gives three items, "1: 2" gives "1" and " 2", and "a::b" adds an
            ' empty item.
            With Items : .Clear() : .AddRange(Range.Split(":".ToCharArray)) : End With
        End If
    End Sub
    Public Overloads Sub ExtendedRestore()
        ' Unlike Restore, this calls the helper's RestoreFromList.
        _MyBase.RestoreFromList(Me)
    End Sub
    Public Overloads Sub GetDefault()
        _MyBase.RestoreToDefault(Me)
    End Sub
    Private Overloads Sub On_Disposed() Handles MyBase.Disposed
        _MyBase.Dispose(Me)
    End Sub
    Private Overloads Sub On_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Enter
        ' Help appears on focus only when DynamicHelp is on; leaving hides it again through
        ' On_Leave.
        If DynamicHelp Then _MyBase.ShowDynamicHelpForm(Me)
    End Sub
    Private Overloads Sub On_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter saves at once; a later Validating saves a second time, so Validated can be
                ' raised twice for one edit.
                Save() : e.Handled = True
            Case Keys.Escape
                ' Escape only hides the pop-up and leaves the text as it is; other keys pass
                ' through to the base.
                _MyBase.HideDynamicHelpForm() : e.Handled = True
        End Select
    End Sub
    Private Overloads Sub On_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout
        ' The size cap is applied on every layout pass: string fields may grow to 300 pixels wide
        ' and all other types to 150, both 20 high.
        If VariableType = [Enum].Type.String Then
            MaximumSize = New Size(300, 20)
        Else
            MaximumSize = New Size(150, 20)
        End If

        With _MyBase
            'Populate combobox list
            If MyBase.Text.Length = 0 Then
                ' The operator And evaluates all three tests. For example, Value "", DefaultValue
                ' "5" and Modified True make Value "5", then Text becomes "5". If Modified is
                ' False, Value stays empty.
                If .Value.Length = 0 And .DefaultValue.Length > 0 And .Modified Then .Value = .DefaultValue
                ' Assigning Text raises TextChanged when the text actually changes, which
                ' recomputes Modified.
                MyBase.Text = .Value
            End If
        End With

        ' Last fallback: with Range "A:B" and no stored value, the text becomes "A".
        If MyBase.Text.Length = 0 And MyBase.Items.Count > 0 Then
            MyBase.Text = MyBase.Items(0).ToString
        End If
    End Sub
    Private Overloads Sub On_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        _MyBase.HideDynamicHelpForm()
    End Sub
    Private Overloads Sub On_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick
        With _MyBase
            ' This toggles the lock: it turns on if the pop-up was hidden and off if it was
            ' visible. The pop-up is then shown even when DynamicHelp is False.
            .DynamicHelpLock = Not .DynamicHelpForm.Visible
            .ShowDynamicHelpForm(Me)
        End With
    End Sub
    Private Overloads Sub On_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        ' This reduces to (Not AllowNothing And Text empty) OrElse Text <> Value. With
        ' AllowNothing False, an empty text counts as modified even when Value is also empty; Text
        ' "3" against Value "3" gives False, and "4" against "3" gives True.
        _MyBase.Modified = Not (Not (Not AllowNothing And Text.Length = 0) AndAlso Text = _MyBase.Value)
    End Sub
    Private Overloads Sub On_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        ' e.Cancel is never set, so validation never keeps focus in the box.
        Save() 'Save
    End Sub
    Public Overloads Sub PerformCheck(ByRef VerifyList As Definition.Verify.List)
        ' Check is raised only here; the combo box never raises it itself.
        RaiseEvent Check(VerifyList)
    End Sub
    Overloads Sub Restore()
        _MyBase.Restore(Me)
    End Sub
    Overloads Sub Save()
        _MyBase.Save(Me) : RaiseEvent Validated()
    End Sub
    Overloads Sub SaveDefault()
        _MyBase.SaveAsDefault(Me)
    End Sub
End Class
