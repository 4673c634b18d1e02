' Extends the Windows Forms text box and radio button so that almost every property, and every
' save, restore and dispose step, is handed to a companion helper object built in each
' constructor, with the control itself passed into helper calls that act on it. The text box
' places itself on a character grid while the helper reports Loading, locking and greying fields
' whose FieldType is Fixed; otherwise it only limits its size by VariableType. Enter, Validating
' after the field was entered, and a radio button's CheckedChanged all reach Save, which calls the
' helper and then raises Validated. Dynamic help pop-ups are shown on enter, double-click or hover
' and hidden on leave, Escape or mouse-out.
Imports System.ComponentModel

<DefaultEvent("Validated")> _
Public Class EnhancedTextBox
  Inherits System.Windows.Forms.TextBox
  ''' <summary>
  ''' Helper that holds the field's settings and data; it is created straight after MyBase.New so
  ''' that designer code setting properties after construction already finds it.
  ''' </summary>
  Private _MyBase As Enhanced.TextBox
  ''' <summary>
  ''' True once the field has been entered. Mono validates every field of a form that closes, where
  ''' .NET validates only the one being left; a field never entered has nothing to save.
  ''' </summary>
  Private _Entered As Boolean = False

  Public Sub New()
    MyBase.New()
    ' Passing Me lets the helper read and change this control directly.
    _MyBase = New Enhanced.TextBox(Me)
  End Sub

  ''' <summary>
  ''' Raised only by PerformCheck; the list is ByRef, so a handler may add to it or replace it and
  ''' the caller sees the result.
  ''' </summary>
  Public Event Check(ByRef VerifyList As Definition.Verify.List)
  ''' <summary>
  ''' Shares its name with the inherited Control.Validated event and hides it, so handlers attached
  ''' through this type get this parameterless event, raised only from Save.
  ''' </summary>
  Public Event Validated()

  <Category("Field"), _
  DefaultValue(True), _
  Description("'True' to show the enhanced context menu.")> _
  Public Property AllowContextMenu() As Boolean
    Get
      Return _MyBase.AllowContextMenu
    End Get
    Set(ByVal value As Boolean)
      _MyBase.AllowContextMenu = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(False), _
  Description("'True' to allow blank or {null} values.")> _
  Public Property AllowNothing() As Boolean
    Get
      Return _MyBase.AllowNothing
    End Get
    Set(ByVal value As Boolean)
      _MyBase.AllowNothing = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(-1), _
  Description("A relative reference of this field if it is in a collection or set of fields.  A list of references should be separated with colons (i.e., '1:1').")> _
  Public Property Bound() As String
    Get
      Return _MyBase.Bound
    End Get
    Set(ByVal value As String)
      _MyBase.Bound = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue("Bound"), _
  Description("A display name for the relative reference of this field if it is in a collection or set of fields.  A list of display names should be separated with colons (i.e., 'Land Mass:Canopy').")> _
  Public Property BoundName() As String
    Get
      Return _MyBase.BoundName
    End Get
    Set(ByVal value As String)
      _MyBase.BoundName = value
    End Set
  End Property

  ''' <summary>
  ''' Two pixels around the box by default; the Loading branch of On_Layout sets Margin to Empty
  ''' regardless.
  ''' </summary>
  Protected Overrides ReadOnly Property DefaultMargin() As System.Windows.Forms.Padding
    Get
      Return New System.Windows.Forms.Padding(2)
    End Get
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("The default value of this field.")> _
  Public Property DefaultValue() As String
    Get
      Return _MyBase.DefaultValue
    End Get
    Set(ByVal value As String)
      _MyBase.DefaultValue = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("The description of this field.")> _
  Public Property Description() As String
    Get
      Return _MyBase.Description
    End Get
    Set(ByVal value As String)
      _MyBase.Description = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("The display name of this field.")> _
  Public Property DisplayName() As String
    Get
      ' Maps to the helper's Name, not to Control.Name, so renaming the control in the designer
      ' does not change it.
      Return _MyBase.Name
    End Get
    Set(ByVal value As String)
      _MyBase.Name = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(True), _
  Description("'True' to allow a pop-up to show information about this field.")> _
  Public Property DynamicHelp() As Boolean
    Get
      Return _MyBase.DynamicHelp
    End Get
    Set(ByVal value As Boolean)
      _MyBase.DynamicHelp = value
    End Set
  End Property

  <Browsable(False)> _
  Public ReadOnly Property DynamicHelpForm() As Marvel.DynamicHelpForm
    Get
      Return _MyBase.DynamicHelpForm
    End Get
  End Property

  <Category("Field"), _
  DefaultValue(GetType([Enum].DynamicHelpFormPosition), "Automatic"), _
  Description("If DynamicHelp is 'True', the relative position of the pop-up to this field.")> _
  Public Property DynamicHelpFormPosition() As [Enum].DynamicHelpFormPosition
    Get
      Return _MyBase.DynamicHelpFormPosition
    End Get
    Set(ByVal value As [Enum].DynamicHelpFormPosition)
      _MyBase.DynamicHelpFormPosition = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("Format of this field (i.e., 'F8.3').")> _
  Public Property Format() As String
    Get
      Return _MyBase.Format
    End Get
    Set(ByVal value As String)
      _MyBase.Format = value
    End Set
  End Property

  <Category("Field"), _
  Description("The unique ID of this field.")> _
  Public Property ID() As String
    Get
      Return _MyBase.ID
    End Get
    Set(ByVal value As String)
      _MyBase.ID = value
    End Set
  End Property

  ''' <summary>
  ''' Indexed setter, hidden from the designer, that forwards the DontReset flag to the helper's own
  ''' indexed ID.
  ''' </summary>
  <Browsable(False)> _
  Public WriteOnly Property ID(ByVal DontReset As Boolean) As String
    Set(ByVal value As String)
      _MyBase.ID(DontReset) = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(32767), _
  Description("The maximum number of characters allowed in this field.")> _
  Public Property MaxLength() As Integer
    Get
      Return _MyBase.MaxLength
    End Get
    Set(ByVal value As Integer)
      _MyBase.MaxLength = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(False), _
  Description("'True' to allow the optimization of this field (Marvel).")> _
  Public Property Optimize() As Boolean
    Get
      Return _MyBase.Optimize
    End Get
    Set(ByVal value As Boolean)
      _MyBase.Optimize = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(GetType([Enum].Padding), "Right"), _
  Description("'Left' if text should be padded on the left (right alignment), 'Right' if text should be padded on the right (left alignment), or 'NotSet' if the alignment of this field should be ignored.")> _
  Public Property PaddingType() As [Enum].Padding
    Get
      ' Stored on the helper as Padding, unrelated to Control.Padding; On_Layout reads it to
      ' choose TextAlign.
      Return _MyBase.Padding
    End Get
    Set(ByVal value As [Enum].Padding)
      _MyBase.Padding = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(""), _
  Description("The ID of an existing parameter definition to populate the parameter properties of this field.")> _
  Public Property ParameterID() As String
    Get
      Return _MyBase.ParameterID
    End Get
    Set(ByVal value As String)
      _MyBase.ParameterID = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("A range of acceptable values corresponding to the 'Range Type'.  A list of values should be separated with colons (i.e., '1:2').")> _
  Public Property Range() As String
    Get
      Return _MyBase.Range
    End Get
    Set(ByVal value As String)
      _MyBase.Range = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(GetType([Enum].Range), "NoRangeSet"), _
  Description("The type of the 'Range' defined for this field.")> _
  Public Property RangeType() As [Enum].Range
    Get
      Return _MyBase.RangeType
    End Get
    Set(ByVal value As [Enum].Range)
      _MyBase.RangeType = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("The units of this field.")> _
  Public Property Units() As String
    Get
      Return _MyBase.Units
    End Get
    Set(ByVal value As String)
      _MyBase.Units = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(GetType([Enum].Type), "String"), _
  RefreshProperties(RefreshProperties.All), _
  Description("The type of variable in this field.")> _
  Public Property VariableType() As [Enum].Type
    Get
      ' RefreshProperties.All makes the property grid re-read every property after this one
      ' changes; On_Layout uses it to pick the maximum width.
      Return _MyBase.Type
    End Get
    Set(ByVal value As [Enum].Type)
      _MyBase.Type = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(True), _
  Description("'True' to validate the text of this field.")> _
  Public Property Verify() As Boolean
    Get
      Return _MyBase.Verify
    End Get
    Set(ByVal value As Boolean)
      _MyBase.Verify = value
    End Set
  End Property

  Protected Overrides Sub InitLayout()
    ' InitLayout runs when the control joins a container, so calling On_Layout here applies the
    ' styling before any Layout event arrives.
    MyBase.InitLayout()
    Me.On_Layout()
  End Sub

  Public Sub ExtendedRestore()
    _MyBase.RestoreFromList(Me)
  End Sub

  Public Sub GetDefault()
    _MyBase.RestoreToDefault(Me)
  End Sub

  Private Sub On_Disposed() Handles MyBase.Disposed
    _MyBase.Dispose(Me)
  End Sub

  Private Sub On_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    ' Never reset, so once the field has been entered every later Validating saves it.
    _Entered = True
    If (Me.DynamicHelp = True) Then
      _MyBase.ShowDynamicHelpForm(Me)
    End If
  End Sub

  Private Sub On_GotFocus() Handles MyBase.GotFocus
    ' Looks the field up by ID in the shared developer list; a Fixed field passes focus to the
    ' next tab stop, forward and without wrapping, so it never keeps focus.
    If (Definition.Store.Environment.DeveloperList(Me.ID).FieldType = [Enum].Field.Fixed) Then
      Me.SelectNextControl(Me, True, True, True, False)
    End If
  End Sub

  Private Sub On_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.Enter
        ' Saving before moving on means Enter commits the text even though Leave does not save.
        Save()
        Me.SelectNextControl(Me, True, True, True, False)
        e.Handled = True
      Case Keys.Escape
        _MyBase.HideDynamicHelpForm()
        e.Handled = True
    End Select
  End Sub

  ''' <summary>
  ''' Runs the same routine on every layout pass, not only once, which is why the text is filled
  ''' only while empty.
  ''' </summary>
  Private Sub On_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
    Me.On_Layout()
  End Sub

  Private Sub On_Layout()
    With _MyBase
      ' While Loading, every style follows FieldType: Fixed fields are read-only with no context
      ' menu, help, optimization or verification, and all others get the opposite.
      If (.Loading = True) Then
        Me.AllowContextMenu = .FieldType <> [Enum].Field.Fixed
        If (.FieldType = [Enum].Field.Fixed) Then
          Me.BackColor = System.Drawing.SystemColors.InactiveCaption
          Me.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Else
          Me.BackColor = System.Drawing.SystemColors.Window
          ' Foreground is the same for both kinds; only the background tells a Fixed field apart.
          Me.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        End If
        Me.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DynamicHelp = .FieldType <> [Enum].Field.Fixed
        Me.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0!)
        Me.Margin = System.Windows.Forms.Padding.Empty
        Me.Optimize = .FieldType <> [Enum].Field.Fixed
        Select Case Me.PaddingType
          Case [Enum].Padding.Left
            Me.TextAlign = HorizontalAlignment.Right
          Case Else
            Me.TextAlign = HorizontalAlignment.Left
        End Select
        Me.ReadOnly = .FieldType = [Enum].Field.Fixed
        Me.Verify = .FieldType <> [Enum].Field.Fixed
        If (Me.MaxLength > 150) Then
          Me.SetBounds((.Column - 1) * .DeveloperWidth, (.Line - 1) * .DeveloperHeight, 150 * .DeveloperWidth, .DeveloperHeight)
        Else
          Me.SetBounds((.Column - 1) * .DeveloperWidth, (.Line - 1) * .DeveloperHeight, Me.MaxLength * .DeveloperWidth, .DeveloperHeight)
        End If
      Else
        ' Outside Loading, a read-only box loses its context menu, optimization and verification
        ' but keeps the window background.
        If (Me.ReadOnly = True) Then
          Me.AllowContextMenu = False
          Me.BackColor = System.Drawing.SystemColors.Window
          Me.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
          Me.Optimize = False
          Me.Verify = False
        End If
        ' Limits the size to 300 by 20 pixels for strings and 150 by 20 for any other
        ' VariableType.
        If (Me.VariableType = [Enum].Type.String) Then
          Me.MaximumSize = New System.Drawing.Size(300, 20)
        Else
          Me.MaximumSize = New System.Drawing.Size(150, 20)
        End If
      End If
      ' Filling only an empty box keeps typed text from being overwritten on later layout passes.
      If (Me.Text.Length = 0) Then
        ' The default is copied into Value only when Value is empty, the default is not, and
        ' Modified is True.
        If (.Value.Length = 0 And .DefaultValue.Length > 0 And .Modified = True) Then .Value = .DefaultValue
        Me.Text = .Value
      End If
    End With
  End Sub

  Private Sub On_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    _MyBase.HideDynamicHelpForm()
  End Sub

  Private Sub On_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
    With _MyBase
      ' Sets the lock to True when the pop-up is hidden and False when it is shown, so
      ' double-clicks toggle it before the pop-up is shown again.
      .DynamicHelpLock = .DynamicHelpForm.Visible = False
      .ShowDynamicHelpForm(Me)
    End With
  End Sub

  Private Sub On_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
    ' Only while Loading and only inside a Panel does the wheel scroll the parent.
    If (_MyBase.Loading = True) Then
      If (TypeOf Me.Parent Is Windows.Forms.Panel) Then
        With CType(Me.Parent, Windows.Forms.Panel)
          ' The AutoScrollPosition getter returns negative offsets and the setter takes positive
          ' ones, hence the negation. At offset 2000 a wheel-up Delta of 120 gives 2000 - 1200 =
          ' 800; wheel-down scrolls 1200 further.
          .AutoScrollPosition = New Point(-.AutoScrollPosition.X, -.AutoScrollPosition.Y - e.Delta * 10)
        End With
      End If
    End If
  End Sub

  Private Sub On_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
    With _MyBase
      ' Modified is True when the text differs from the helper's Value, or when it is empty and
      ' AllowNothing is False. With Value "5", text "5" gives False, and with Value "", empty text
      ' still gives True unless blanks are allowed.
      .Modified = ((Me.AllowNothing = False And Me.Text.Length = 0) OrElse (Me.Text = _MyBase.Value) = False)
    End With
  End Sub

  Private Sub On_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
    ' e.Cancel is never set, so focus always moves on even if saving finds a problem.
    If _Entered Then Save()
  End Sub

  Public Sub PerformCheck(ByRef VerifyList As Definition.Verify.List)
    RaiseEvent Check(VerifyList)
  End Sub

  Public Sub Restore()
    _MyBase.Restore(Me)
  End Sub

  Public Sub Save()
    ' The helper saves first, so Validated handlers see the saved state.
    _MyBase.Save(Me)
    RaiseEvent Validated()
  End Sub

  Public Sub SaveDefault()
    _MyBase.SaveAsDefault(Me)
  End Sub

End Class

''' <summary>
''' Same helper pattern as the text box, with a Boolean default and only the settings a radio button
''' needs.
''' </summary>
Public Class EnhancedRadioButton
  Inherits System.Windows.Forms.RadioButton
  Private _MyBase As Enhanced.RadioButton

  Public Sub New()
    MyBase.New()
    _MyBase = New Enhanced.RadioButton(Me)
  End Sub

  Public Event Validated()

  <Category("Field"), _
  DefaultValue(False), _
  Description("'True' to show the enhanced context menu.")> _
  Public Property AllowContextMenu() As Boolean
    Get
      Return _MyBase.AllowContextMenu
    End Get
    Set(ByVal value As Boolean)
      _MyBase.AllowContextMenu = value
    End Set
  End Property

  Protected Overrides ReadOnly Property DefaultMargin() As System.Windows.Forms.Padding
    Get
      ' Five pixels around the button by default.
      Return New System.Windows.Forms.Padding(5)
    End Get
  End Property

  <Category("Parameter"), _
  DefaultValue(False), _
  Description("The default value of this field.")> _
  Public Property DefaultValue() As Boolean
    Get
      Return _MyBase.DefaultValue
    End Get
    Set(ByVal value As Boolean)
      _MyBase.DefaultValue = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("The description of this field.")> _
  Public Property Description() As String
    Get
      Return _MyBase.Description
    End Get
    Set(ByVal value As String)
      _MyBase.Description = value
    End Set
  End Property

  <Category("Parameter"), _
  DefaultValue(""), _
  Description("The display name of this field.")> _
  Public Property DisplayName() As String
    Get
      Return _MyBase.Name
    End Get
    Set(ByVal value As String)
      _MyBase.Name = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(True), _
  Description("'True' to allow a pop-up to show information about this field.")> _
  Public Property DynamicHelp() As Boolean
    Get
      Return _MyBase.DynamicHelp
    End Get
    Set(ByVal value As Boolean)
      _MyBase.DynamicHelp = value
    End Set
  End Property

  <Browsable(False)> _
  Public ReadOnly Property DynamicHelpForm() As Marvel.DynamicHelpForm
    Get
      Return _MyBase.DynamicHelpForm
    End Get
  End Property

  <Category("Field"), _
  DefaultValue(GetType([Enum].DynamicHelpFormPosition), "Automatic"), _
  Description("If DynamicHelp is 'True', the relative position of the pop-up to this field.")> _
  Public Property DynamicHelpFormPosition() As [Enum].DynamicHelpFormPosition
    Get
      Return _MyBase.DynamicHelpFormPosition
    End Get
    Set(ByVal value As [Enum].DynamicHelpFormPosition)
      _MyBase.DynamicHelpFormPosition = value
    End Set
  End Property

  <Category("Field"), _
  DefaultValue(""), _
  Description("The unique ID of this field.")> _
  Public Property ID() As String
    Get
      Return _MyBase.ID
    End Get
    Set(ByVal value As String)
      _MyBase.ID = value
    End Set
  End Property

  <Browsable(False)> _
  Public WriteOnly Property ID(ByVal DontReset As Boolean) As String
    Set(ByVal value As String)
      _MyBase.ID(DontReset) = value
    End Set
  End Property

  Public Sub GetDefault()
    ' Delegates to RestoreFromDefault, whereas the text box's GetDefault calls RestoreToDefault.
    _MyBase.RestoreFromDefault(Me)
  End Sub

  Private Sub On_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CheckedChanged
    ' CheckedChanged fires both when this button is checked and when it is unchecked, including by
    ' code setting Checked, so one click in a group saves, and raises Validated, once for each
    ' button that changes.
    Me.Save()
  End Sub

  Private Sub On_Disposed() Handles MyBase.Disposed
    _MyBase.Dispose(Me)
  End Sub

  Private Sub On_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
    With _MyBase
      If (.DynamicHelp = True) Then
        .ShowDynamicHelpForm(Me)
        ' Hovering both shows help and takes keyboard focus; MouseLeave hides the pop-up but
        ' leaves focus on the button.
        Me.Focus()
      End If
    End With
  End Sub

  Private Sub On_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
    _MyBase.HideDynamicHelpForm()
  End Sub

  Public Sub Restore()
    _MyBase.Restore(Me)
  End Sub

  Public Sub Save()
    ' As in the text box, the helper saves before Validated is raised.
    _MyBase.Save(Me)
    RaiseEvent Validated()
  End Sub

  Public Sub SaveDefault()
    _MyBase.SaveAsDefault(Me)
  End Sub

End Class
