Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

<DefaultEvent("Validated"), DefaultProperty("DisplayName")> _
Public Class EnhancedTextBox : Inherits TextBox
#Region "Variables"
    Private _Developer As New Developer
    Private _DynamicHelpForm As New DynamicHelpForm
    Private _EnhancedMenu As New ContextMenu
    Private _Field As New Field
    Private _FieldID As String = ""
    Private _Parameter As New Parameter
    Private _VerifyList As New Verify.List
#End Region
#Region "Properties"
    ''' <summary>
    ''' Set to True to use the field context menu.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(True), _
    Description("Set to True to use the field context menu.")> _
    Public Property AllowContextMenu As Boolean
        Get
            Return _Field.AllowContextMenu
        End Get
        Set(ByVal value As Boolean)
            _Field.AllowContextMenu = value
        End Set
    End Property

    ''' <summary>
    ''' Set to True if parameter verification allows blank or nothing (null) values.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(False), _
    Description("Set to True if parameter verification allows blank or nothing (null) values.")> _
    Public Property AllowNothing As Boolean
        Get
            Return _Parameter.AllowNothing
        End Get
        Set(ByVal value As Boolean)
            _Parameter.AllowNothing = value
        End Set
    End Property

    ''' <summary>
    ''' The value restored by the user.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue("")> _
    Public Property BackupValue As String
        Get
            Return _Field.BackupValue
        End Get
        Set(ByVal value As String)
            _Field.BackupValue = value
        End Set
    End Property

    ''' <summary>
    ''' The first-order field reference in a collection of joined fields.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(-1), _
    Description("The first-order field reference in a collection of joined fields.")> _
    Public Property Bound As Integer
        Get
            Return _Field.Bound
        End Get
        Set(ByVal value As Integer)
            _Field.Bound = value
        End Set
    End Property

    ''' <summary>
    ''' The display name of the first-order field reference in a collection of joined fields.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue("Bound"), _
    Description("The display name of the first-order field reference in a collection of joined fields.")> _
    Public Property BoundName As String
        Get
            Return _Parameter.BoundName
        End Get
        Set(ByVal value As String)
            _Parameter.BoundName = value
        End Set
    End Property

    ''' <summary>
    ''' The grandparent class property Margin.DefaultMargin assigns a strange padding to the bottom of the control. Therefore, the property is being overriden to set the margin to 2 by default.
    ''' </summary>
    ''' <value>Read Only</value>
    Protected Overrides ReadOnly Property DefaultMargin As Padding
        Get
            Dim _Padding As New Padding(2)
            Return _Padding
        End Get
    End Property

    ''' <summary>
    ''' The default value of the parameter.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(""), _
    Description("The default value of the parameter.")> _
    Public Property DefaultValue As String
        Get
            Return _Parameter.DefaultValue
        End Get
        Set(ByVal value As String)
            _Parameter.DefaultValue = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter description displayed by DynamicHelp (field descriptions).
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(""), _
    Description("The parameter description displayed by DynamicHelp (field descriptions).")> _
    Public Property Description As String
        Get
            Return _Parameter.Description
        End Get
        Set(ByVal value As String)
            _Parameter.Description = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter name displayed by DynamicHelp (field descriptions).
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(""), _
    Description("The parameter name displayed by DynamicHelp (field descriptions).")> _
    Public Property DisplayName As String
        Get
            Return _Parameter.DisplayName
        End Get
        Set(ByVal value As String)
            _Parameter.DisplayName = value
        End Set
    End Property

    ''' <summary>
    ''' Set to True if DynamicHelp (field descriptions) is enabled.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(True), _
    Description("Set to True if DynamicHelp (field descriptions) is enabled.")> _
    Public Property DynamicHelp As Boolean
        Get
            Return _Field.DynamicHelp
        End Get
        Set(ByVal value As Boolean)
            _Field.DynamicHelp = value
        End Set
    End Property

    ''' <summary>
    ''' DynamicHelp form.
    ''' </summary>
    ''' <value>Read Only</value>
    <Browsable(False)> _
    Public ReadOnly Property DynamicHelpForm As DynamicHelpForm
        Get
            Return _DynamicHelpForm
        End Get
    End Property

    ''' <summary>
    ''' The position of the DynamicHelp box, relative to the parameter field.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), _
    DefaultValue(GetType(DynamicHelpFormPosition), "Automatic"), _
    Description("The position of the DynamicHelp box, relative to the parameter field.")> _
    Public Property DynamicHelpFormPosition As DynamicHelpFormPosition
        Get
            Return _Field.DynamicHelpFormPosition
        End Get
        Set(ByVal value As DynamicHelpFormPosition)
            _Field.DynamicHelpFormPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Determines whether a DynamicHelp Form is forced open (True) or closed (False).
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(True)> _
    Public Property DynamicHelpLock As Boolean
        Get
            Return _Field.DynamicHelpLock
        End Get
        Set(ByVal value As Boolean)
            _Field.DynamicHelpLock = value
        End Set
    End Property

    ''' <summary>
    ''' The second-order field reference in a collection of joined fields.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(-1), _
    Description("The second-order field reference in a collection of joined fields.")> _
    Public Property Field As Integer
        Get
            Return _Field.Field
        End Get
        Set(ByVal value As Integer)
            _Field.Field = value
        End Set
    End Property

    ''' <summary>
    ''' The display name of the second-order field reference in a collection of joined fields.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue("Field"), _
    Description("The display name of the second-order field reference in a collection of joined fields.")> _
    Public Property FieldName As String
        Get
            Return _Parameter.FieldName
        End Get
        Set(ByVal value As String)
            _Parameter.FieldName = value
        End Set
    End Property

    ''' <summary>
    ''' The ID of the parent file.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue("")> _
    Public Property FileID As String
        Get
            Return _Field.FileID
        End Get
        Set(ByVal value As String)
            _Field.FileID = value
        End Set
    End Property

    ''' <summary>
    ''' Used to determine whether the field displays a default value.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(True)> _
    Public Property HasChanged As Boolean
        Get
            Return _Field.HasChanged
        End Get
        Set(ByVal value As Boolean)
            _Field.HasChanged = value
        End Set
    End Property

    ''' <summary>
    ''' The field-specific ID.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(""), _
    Description("The field-specific ID.")> _
    Public Property ID As String
        Get
            Return _FieldID
        End Get
        Set(ByVal value As String)
            _FieldID = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the maximum number of characters that can be entered into the parameter field.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(32767), _
    Description("Specifies the maximum number of characters that can be entered into the parameter field.")> _
    Public Property MaxLength As Integer
        Get
            Return _Parameter.MaxLength
        End Get
        Set(ByVal value As Integer)
            ' The limit is stored in the parameter definition. This property hides
            ' TextBoxBase.MaxLength rather than overriding it, so setting it here leaves the base
            ' text box's typing limit unchanged.
            _Parameter.MaxLength = value
        End Set
    End Property

    ''' <summary>
    ''' Set to True if the field will be optimized by the optimization extension.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(False), _
    Description("Set to True if the field will be optimized by the optimization extension.")> _
    Public Property Optimize As Boolean
        Get
            Return _Field.Optimize
        End Get
        Set(ByVal value As Boolean)
            _Field.Optimize = value
        End Set
    End Property

    ''' <summary>
    ''' The ID of the parameter definition used to populate the parameter variables of the field.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(""), _
    Description("The ID of the parameter definition used to populate the parameter variables of the field.")> _
    Public Property ParameterID As String
        Get
            Return _Parameter.ID
        End Get
        Set(ByVal value As String)
            ' The ID is written to both the field and the parameter objects, and the getter reads
            ' the parameter copy, so both must be set together.
            _Field.ParameterID = value
            _Parameter.ID = value
        End Set
    End Property

    ''' <summary>
    ''' The range of values, separated by colons, used by ParaCheck (field verification).
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(""), _
    Description("The range of values, separated by colons, used by ParaCheck (field verification).")> _
    Public Property Range As String
        Get
            Return _Parameter.Range
        End Get
        Set(ByVal value As String)
            _Parameter.Range = value
        End Set
    End Property

    ''' <summary>
    ''' The range definition used by ParaCheck (field verification).
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(GetType(RangeType), "NoRangeSet"), _
    Description("The range definition used by ParaCheck (field verification).")> _
    Public Property RangeType As RangeType
        Get
            Return _Parameter.RangeType
        End Get
        Set(ByVal value As RangeType)
            _Parameter.RangeType = value
        End Set
    End Property

    ''' <summary>
    ''' Determines whether a warning message will be issued the first time the field value reaches the maximum length.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(True)> _
    Public Property ShowWarning As Boolean
        Get
            Return _Field.ShowWarning
        End Get
        Set(ByVal value As Boolean)
            _Field.ShowWarning = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter units displayed by DynamicHelp (field descriptions).
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Parameter"), DefaultValue(""), _
    Description("The parameter units displayed by DynamicHelp (field descriptions).")> _
    Public Property Units As String
        Get
            Return _Parameter.Units
        End Get
        Set(ByVal value As String)
            _Parameter.Units = value
        End Set
    End Property

    ''' <summary>
    ''' The value of the enhanced textbox.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue("")> _
    Public Property Value As String
        Get
            Return _Field.Value
        End Get
        Set(ByVal value As String)
            If IsNothing(value) Then Return
            ' The backup is taken before _Field.Value is overwritten, so it records the outgoing
            ' value. Nothing is ignored: no backup is taken and the text is left as it is.
            Backup(Me)
            _Field.Value = value
            Text = value
        End Set
    End Property

    ''' <summary>
    ''' The value of the enhanced textbox.
    ''' </summary>
    ''' <param name="SaveBackup"></param>
    ''' <value>Read/Write</value>
    ''' <remarks>The backup value is updated whenever SaveBackup is set to True.</remarks>
    Public Property Value(SaveBackup As Boolean) As String
        Get
            Return _Field.Value
        End Get
        Set(ByVal value As String)
            If IsNothing(value) Then Return
            ' When SaveBackup is False, the value and text are replaced without recording the
            ' outgoing value.
            If SaveBackup Then Backup(Me)
            _Field.Value = value
            Text = value
        End Set
    End Property

    ''' <summary>
    ''' The data type of the parameter.
    ''' </summary>
    ''' <value>Read/Write</value>
    ''' <remarks>Refreshes the property grid whenever the value is changed.</remarks>
    <Category("Parameter"), DefaultValue(GetType(VariableType), "TypeString"), _
    Description("The data type of the parameter."), _
    RefreshProperties(RefreshProperties.All)> _
    Public Property VariableType As VariableType
        Get
            Return _Parameter.VariableType
        End Get
        Set(ByVal value As VariableType)
            _Parameter.VariableType = value
        End Set
    End Property

    ''' <summary>
    ''' Set to True if ParaCheck is enabled.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Category("Field"), DefaultValue(True), _
    Description("Set to True if ParaCheck is enabled.")> _
    Public Property Verify As Boolean
        Get
            Return _Field.Verify
        End Get
        Set(ByVal value As Boolean)
            _Field.Verify = value
        End Set
    End Property
#End Region
#Region "Developer Properties"
    ''' <summary>
    ''' Defines the parent block index for a character sequence.
    ''' </summary>
    ''' <value>Read Only</value>
    <Browsable(False)> _
    Public ReadOnly Property Block As Block
        Get
            Return _Developer.Block
        End Get
    End Property

    ''' <summary>
    ''' The column of the character sequence, which together with Line defines the character sequence as a field.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(0)> _
    Public Property Column As Integer
        Get
            Return _Developer.Column
        End Get
        Set(ByVal value As Integer)
            _Developer.Column = value
        End Set
    End Property

    ''' <summary>
    ''' Stores character data related to followers of the character sequence.
    ''' </summary>
    ''' <value>Read Only</value>
    <Browsable(False)> _
    Public ReadOnly Property Counter As Counter
        Get
            Return _Developer.Counter
        End Get
    End Property

    ''' <summary>
    ''' Set to True if ParaMESH is in developer mode.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(False)> _
    Public Property Developer As Boolean
        Get
            Return _Developer.Developer
        End Get
        Set(ByVal value As Boolean)
            _Developer.Developer = value
        End Set
    End Property

    ''' <summary>
    ''' The height of the field in developer mode.
    ''' </summary>
    ''' <value>Read Only</value>
    <Browsable(False)> _
    Public ReadOnly Property DeveloperHeight As Integer
        Get
            Return _Developer.DeveloperHeight
        End Get
    End Property

    ''' <summary>
    ''' The width of the field in developer mode.
    ''' </summary>
    ''' <value>Read Only</value>
    <Browsable(False)> _
    Public ReadOnly Property DeveloperWidth As Integer
        Get
            Return _Developer.DeveloperWidth
        End Get
    End Property

    ''' <summary>
    ''' The type of the field.
    ''' </summary>
    ''' <value>Read/Write</value>
    ''' <remarks>DynamicHelp and ParaCheck are disabled for Fixed field types. Otherwise, they are enabled.</remarks>
    <Browsable(False), DefaultValue(GetType(FieldType), "Field")> _
    Public Property FieldType As FieldType
        Get
            Return _Developer.FieldType
        End Get
        Set(ByVal value As FieldType)
            _Developer.FieldType = value
        End Set
    End Property

    ''' <summary>
    ''' The last character used to identify the end of a field.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(GetType(Char), " ")> _
    Public Property LastChar As Char
        Get
            Return _Developer.LastChar
        End Get
        Set(ByVal value As Char)
            _Developer.LastChar = value
        End Set
    End Property

    ''' <summary>
    ''' The line of the character sequence, which together with Column defines the character sequence as a field.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(0)> _
    Public Property Line As Integer
        Get
            Return _Developer.Line
        End Get
        Set(ByVal value As Integer)
            _Developer.Line = value
        End Set
    End Property

    ''' <summary>
    ''' The side of the field where blank spaces are inserted.
    ''' </summary>
    ''' <value>Read/Write</value>
    <Browsable(False), DefaultValue(GetType(PaddingType), "Left")> _
    Public Property PaddingType As PaddingType
        Get
            Return _Developer.PaddingType
        End Get
        Set(ByVal value As PaddingType)
            _Developer.PaddingType = value
        End Set
    End Property
#End Region
#Region "Constructors"
    Public Sub New()
        ' Every constructor that chains to this one starts from the parameter's current default
        ' value.
        Value = DefaultValue
    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String)
        Me.New()
        Me.FileID = FileID
        Me.ID = ID
    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, _
                   ByVal VariableType As VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer)
        Me.New(FileID, ID)
        Me.DefaultValue = DefaultValue
        Me.Description = Description
        Me.DisplayName = DisplayName
        Me.MaxLength = MaxLength
        Me.Units = Units
        ' Value is assigned after DefaultValue is stored, so the new field shows that default.
        Value = Me.DefaultValue
        Me.VariableType = VariableType
    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, _
                   ByVal VariableType As VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, _
                   ByVal Range As String, ByVal RangeType As RangeType)
        Me.New(FileID, ID, DisplayName, Description, Units, VariableType, DefaultValue, MaxLength)
        Me.Range = Range
        Me.RangeType = RangeType
        Me.Verify = Verify
    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, _
                   ByVal VariableType As VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, _
                   ByVal Range As String, ByVal RangeType As RangeType, ByVal Field As Integer, ByVal FieldName As String)
        Me.New(FileID, ID, DisplayName, Description, Units, VariableType, DefaultValue, MaxLength, Verify, Range, RangeType)
        Me.Field = Field
        Me.FieldName = FieldName
    End Sub
    Public Sub New(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, _
                   ByVal VariableType As VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, _
                   ByVal Range As String, ByVal RangeType As RangeType, ByVal Field As Integer, ByVal FieldName As String, ByVal Bound As Integer, _
                   ByVal BoundName As String)
        Me.New(FileID, ID, DisplayName, Description, Units, VariableType, DefaultValue, MaxLength, Verify, Range, RangeType, Field, FieldName)
        Me.Bound = Bound
        Me.BoundName = BoundName
    End Sub
    Public Sub New(ByVal FileID As String, ByVal Column As Integer, ByVal Line As Integer, ByVal FieldType As FieldType, ByVal Value As String)
        Me.Column = Column
        ' Developer mode has to be on for layout to use the grid bounds and the Fixed handling.
        Developer = True
        Me.FieldType = FieldType
        Me.FileID = FileID
        ID = "&" & Column & "." & Line
        Me.Line = Line
        ' The width comes from the given text. For example, "ABC" gives a MaxLength of 3, and
        ' developer layout multiplies this by DeveloperWidth. Value must not be Nothing here,
        ' because .Length is read before any check.
        MaxLength = Value.Length
        Me.Value = Value
    End Sub
    ''' <summary>
    ''' This constructor does not call Sub New, so Value is not set from DefaultValue here. A later
    ''' layout pass assigns the default once Value is empty and HasChanged is True.
    ''' </summary>
    Public Sub New(ByVal FileID As String, ByVal Column As Integer, ByVal Line As Integer, ByVal FieldType As FieldType, ByVal LastChar As Char, _
                   ByVal ParameterID As String, ByVal DefaultValue As String)
        Me.Column = Column
        Me.DefaultValue = DefaultValue
        Developer = True
        Me.FieldType = FieldType
        Me.FileID = FileID
        ID = "&" & Column & "." & Line
        Me.LastChar = LastChar
        Me.Line = Line
        Me.ParameterID = ParameterID
    End Sub
    Public Sub New(ByVal FileID As String, ByVal Column As Integer, ByVal Line As Integer, ByVal FieldType As FieldType, ByVal MaxLength As Integer, _
                   ByVal ParameterID As String, ByVal DefaultValue As String)
        Me.Column = Column
        Me.DefaultValue = DefaultValue
        Developer = True
        Me.FieldType = FieldType
        Me.FileID = FileID
        ID = "&" & Column & "." & Line
        Me.MaxLength = MaxLength
        Me.Line = Line
        Me.ParameterID = ParameterID
    End Sub
#End Region
#Region "Private Event Methods"
    Private Sub On_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        If DynamicHelp Then ShowDynamicHelpForm()
    End Sub
    Private Sub On_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        With _DynamicHelpForm
            If .Visible Then
                ' Escape closes the help box, but the key event still continues to the scroll
                ' handling and the Enter check below.
                If e.KeyCode = Keys.Escape Then .Hide()
            End If
            With .ScrollableVerticalStackPanel1.VerticalScroll
                If .Visible Then
                    Select Case e.KeyCode
                        Case Keys.Down
                            ' Each scroll step is clamped to Minimum or Maximum, because assigning
                            ' a scroll value outside that range throws
                            ' ArgumentOutOfRangeException.
                            If .Value + .SmallChange < .Maximum Then
                                .Value += .SmallChange
                            Else
                                .Value = .Maximum
                            End If
                        Case Keys.Up
                            If .Value - .SmallChange > .Minimum Then
                                .Value -= .SmallChange
                            Else
                                .Value = .Minimum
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
                    End Select
                End If
            End With
        End With
        ' Enter commits the value through the same Save path that Validating uses.
        If e.KeyCode = Keys.Enter Then Save()
    End Sub
    Private Sub On_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs) Handles Me.Layout
        If Developer Then
            BorderStyle = BorderStyle.None
            ' A monospaced font is used so that each character of the field lines up with the
            ' character grid used for the bounds below.
            Font = New Font(FontFamily.GenericMonospace, 9)
            Margin = Padding.Empty
            ' The name puts the line first ("3.5"), while the ID set by the developer constructors
            ' puts the column first ("&5.3").
            Name = Line & "." & Column
            Select Case PaddingType
                ' Left padding means blanks are inserted on the left, so the text is
                ' right-aligned. Right padding gives left alignment.
                Case PaddingType.Left : TextAlign = HorizontalAlignment.Right
                Case PaddingType.Right : TextAlign = HorizontalAlignment.Left
            End Select
            ' Fixed fields are read-only grid text, so verification, optimization and the field
            ' menu are switched off.
            If FieldType = FieldType.Fixed Then
                AllowContextMenu = False
                BackColor = SystemColors.InactiveCaption
                ForeColor = SystemColors.InactiveCaptionText
                Optimize = False
                [ReadOnly] = True
                Verify = False
            End If
            SetBounds((Column - 1) * DeveloperWidth, (Line - 1) * DeveloperHeight, MaxLength * DeveloperWidth, DeveloperHeight)

        Else
            ' Read-only fields outside developer mode are also excluded from verification and
            ' optimization.
            If [ReadOnly] = True Then
                BackColor = SystemColors.Window
                ForeColor = SystemColors.InactiveCaptionText
                Optimize = False
                Verify = False
            End If
            ' String fields may grow to 300 pixels wide. All other types are capped at 150 pixels,
            ' and both are capped at 20 pixels high.
            If VariableType = ParaMESH.VariableType.TypeString Then
                MaximumSize = New Size(300, 20)
            Else
                MaximumSize = New Size(150, 20)
            End If
        End If
        ' This runs after the Fixed branch above, which turns AllowContextMenu off, so Fixed
        ' fields always get the second menu.
        If AllowContextMenu Then
            ContextMenuStrip = _EnhancedMenu.ContextMenuStrip1
        Else
            ContextMenuStrip = _EnhancedMenu.ContextMenuStrip2
        End If
        ' On layout, a field that is empty and marked as changed is refilled with a non-empty
        ' default through Value, which also takes a backup.
        If Value = "" And HasChanged = True And DefaultValue <> "" Then Value = DefaultValue
    End Sub
    Private Sub On_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        With _DynamicHelpForm
            If .Visible Then .Hide()
        End With
    End Sub
    Private Sub On_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDoubleClick
        ' Double-clicking toggles the lock: it is locked open when the box is hidden and unlocked
        ' when it is visible. ShowDynamicHelpForm then shows or hides the box to match.
        DynamicHelpLock = Not _DynamicHelpForm.Visible
        ShowDynamicHelpForm()
    End Sub
    Private Sub On_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel
        If Developer AndAlso TypeOf Parent Is Panel Then
            With DirectCast(Parent, Panel)
                .AutoScrollPosition = New Point(-.AutoScrollPosition.X, -.AutoScrollPosition.Y - e.Delta * 10)
            End With
        End If
    End Sub
    ''' <summary>
    ''' This relays a ParaCheck event from the one-field dialog to this control's own listeners,
    ''' passing the same list by reference.
    ''' </summary>
    Private Sub On_ParaCheck(ByRef VerifyList As Verify.List)
        RaiseEvent ParaCheck(VerifyList)
    End Sub
    Private Sub On_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.TextChanged
        ' Every text change marks the field as changed, including changes made by the Value
        ' setters. Save only verifies and stores while this flag is True.
        HasChanged = True
    End Sub
    Private Sub On_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Validating
        Save()
    End Sub
#End Region
#Region "Public Events"
    Public Event ParaCheck(ByRef VerifyList As Verify.List)
    ''' <summary>
    ''' This parameterless event has the same name as Control.Validated and hides it. DefaultEvent
    ''' on the class refers to this event, which Save raises.
    ''' </summary>
    Public Event Validated()
#End Region
#Region "Public Methods"
    ''' <summary>
    ''' Loads the backup list, allowing the restoration of a previous value.
    ''' </summary>
    Public Sub ExtendedRestore()
        Using _ExtendedRestore As New ExtendedRestore(Me)
            With _ExtendedRestore
                ' Value is assigned from the dialog's combo box after it closes, and the Value
                ' setter backs up the value being replaced.
                .ShowDialog(TopLevelControl)
                Value = .EnhancedComboBox1.Value
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Sets the value to the parameter default value.
    ''' </summary>
    ''' <remarks>BackupValue is updated with the current value.</remarks>
    Public Sub GetDefault()
        ' Going through Value records the current value as a backup before the default replaces
        ' it.
        Value = DefaultValue
    End Sub

    ''' <summary>
    ''' Resets all properties set by the user.
    ''' </summary>
    ''' <param name="TextBox">A field with the default properties.</param>
    Public Sub Reset(ByVal TextBox As EnhancedTextBox)
        With TextBox
            ' Value is copied first and BackupValue and HasChanged afterwards. The Value setter
            ' takes its own backup and raises TextChanged, and the later copies overwrite both
            ' effects.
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
    ''' Resets all parameter settings.
    ''' </summary>
    ''' <param name="FileID">The ID of the parent file.</param>
    ''' <param name="ID">The field-specific ID.</param>
    ''' <param name="DisplayName">The parameter name used by DynamicHelp.</param>
    ''' <param name="Description">The parameter description used by DynamicHelp.</param>
    ''' <param name="Units">The parameter units used by DynamicHelp.</param>
    ''' <param name="VariableType">The data type of the parameter.</param>
    ''' <param name="DefaultValue">The default value of the parameter.</param>
    ''' <param name="MaxLength">Specifies the maximum number of characters that can be entered into the parameter field.</param>
    ''' <param name="Verify">Set to True if ParaCheck is enabled.</param>
    ''' <param name="Range">The range of values, separated by colons, used by ParaCheck.</param>
    ''' <param name="RangeType">The range definition used by ParaCheck.</param>
    ''' <param name="Field">The second-order field reference in a collection of joined fields.</param>
    ''' <param name="FieldName">The display name of the second-order field reference in a collection of joined fields.</param>
    ''' <param name="Bound">The first-order field reference in a collection of joined fields.</param>
    ''' <param name="BoundName">The display name of the first-order field reference in a collection of joined fields.</param>
    Public Sub Reset(ByVal FileID As String, ByVal ID As String, ByVal DisplayName As String, ByVal Description As String, ByVal Units As String, _
                     ByVal VariableType As VariableType, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Verify As Boolean, _
                     ByVal Range As String, ByVal RangeType As RangeType, ByVal Field As Integer, ByVal FieldName As String, ByVal Bound As Integer, _
                     ByVal BoundName As String)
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

    ''' <summary>
    ''' Restores the preceding value.
    ''' </summary>
    Public Sub Restore()
        ' With an empty backup there is nothing to restore, and the value is left unchanged.
        If BackupValue.Length <= 0 Then Return
        ' Only the first colon-separated entry is restored. For example, "4.5:3.0" restores "4.5".
        ' A value that contains a colon comes back only up to its first colon. Going through Value
        ' takes a new backup of the current value.
        Value = BackupValue.Split(":".ToCharArray).ToList.Item(0)
    End Sub

    ''' <summary>
    ''' Saves the field value to the file object.
    ''' </summary>
    ''' <remarks>Parameter values are verified with ParaCheck, if enabled.</remarks>
    Public Sub Save()
        If HasChanged Then
            ' Verification needs both the global ParaCheck switch and this field's Verify flag.
            If Store.ParaCheck AndAlso Verify Then
                _VerifyList = New Verify.List
                ' The list starts with this field's own check. ParaCheck listeners receive it by
                ' reference and may add results for related fields before Clean runs.
                _VerifyList.Add(Management.Verify(Me))
                RaiseEvent ParaCheck(_VerifyList)
                _VerifyList.Clean()
                ' A single result opens the one-field dialog only when it has an error message.
                ' Several results open the list dialog.
                If _VerifyList.Count = 1 AndAlso _VerifyList.Item(0).ErrorMessage.Length > 0 Then
                    Using _VerifyOneForm As New VerifyOneForm(Me, _VerifyList)
                        With _VerifyOneForm
                            AddHandler .ParaCheck, AddressOf On_ParaCheck
                            .ShowDialog(TopLevelControl)
                            ' After the dialog closes, the maximum-length warning is turned off
                            ' for this field.
                            ShowWarning = False
                            ' The corrected text goes to Text rather than Value, so the Value
                            ' assignment below still formats it and takes the backup.
                            Text = .EnhancedTextBox1.Value
                            ' Ticking the dialog's checkbox turns verification off for this field,
                            ' which also skips the formatting below.
                            Verify = Not .EnhancedCheckbox1.Checked
                        End With
                    End Using
                ElseIf _VerifyList.Count > 1 Then
                    Using VerifyManyForm As New VerifyManyForm
                        With VerifyManyForm
                            For Each _Verify In _VerifyList
                                ' Only results that carry an error message get a cell in the list
                                ' dialog.
                                If _Verify.ErrorMessage.Length > 0 Then .VerticalStackPanel1.Controls.Add(New VerifyManyCell(Me, _Verify))
                            Next
                            .ShowDialog(TopLevelControl)
                        End With
                    End Using
                End If
            End If
            ' Verify is read again here because the dialog above may have turned it off.
            If Verify Then
                Value = Format(MaxLength, Text, VariableType)
            Else
                Value = Text
            End If
            ' This must stay after the Value assignment above. Setting Value writes Text, and a
            ' changed Text raises TextChanged, which sets HasChanged back to True.
            HasChanged = False
        End If
        ' Validated is raised on every Save, even when nothing changed and no verification ran.
        RaiseEvent Validated()
    End Sub

    ''' <summary>
    ''' The parameter default value is updated with the current value.
    ''' </summary>
    Public Sub SaveDefault()
        ' Later calls to GetDefault and layout refills will use this value.
        DefaultValue = Value
    End Sub

    ''' <summary>
    ''' Displays the DynamicHelp box.
    ''' </summary>
    Public Sub ShowDynamicHelpForm()
        If DynamicHelp And DynamicHelpLock Then
            ' A new help form replaces the stored one on each call. Its position is taken from the
            ' control's top-left corner in screen coordinates, so Parent must be set. The stored
            ' form is released before it is replaced.
            If _DynamicHelpForm IsNot Nothing Then _DynamicHelpForm.Dispose()
            _DynamicHelpForm = New DynamicHelpForm(_Parameter, DynamicHelpFormPosition, Parent.PointToScreen(New Point(Left, Top)), _
                                                   DisplayRectangle, TopLevelControl)
            With _DynamicHelpForm
                ' The box is shown only when the new form reports Opening and is not yet visible.
                ' In every other case it is hidden.
                If .Opening AndAlso Not .Visible Then
                    .Show(TopLevelControl)
                Else
                    .Hide()
                End If
            End With
        Else
            ' With help disabled or the lock off, any visible box is closed.
            If _DynamicHelpForm.Visible Then _DynamicHelpForm.Hide()
        End If
    End Sub
#End Region
End Class
