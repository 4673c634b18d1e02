''' <summary>
''' Holds the program's shared data model: one application-wide Setting in Store, nested classes for
''' environments, files, parameters, fields, messages and verification results, and the enumerations
''' they use. Data is nested by key: Setting.EnvironmentList holds Environment objects, each
''' Environment.FileList holds File objects, and each File holds a Parameter dictionary and a sorted
''' dictionary of EnhancedTextBox controls. Every property setter checks its value with IsNothing,
''' IsBoolean, IsInteger, IsChar or a list of allowed enum members, and silently keeps the previous
''' value when the check fails. Each keyed indexer creates and stores a new entry when the key is
''' missing, so reading a key also adds it.
''' </summary>
Public Class Definitions

    ''' <summary>
    ''' One shared Setting created when Definitions is first used. Every reader of Definitions.Store
    ''' sees and changes the same object, including its environment, extension and message
    ''' dictionaries, so changes made in one place are visible everywhere.
    ''' </summary>
    Public Shared Store As New Setting

    ''' <summary>
    ''' Returns True when the value's text form is exactly one character long. A Char argument
    ''' always has one-character text, so the LastChar setter accepts every Char; a string such as
    ''' "ab" or "" would be rejected.
    ''' </summary>
    Public Shared Function IsChar(ByVal Value As Object) As Boolean
        If Not IsNothing(Value) AndAlso Value.ToString.Length = 1 Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function IsBoolean(ByVal Value As Object) As Boolean
        ' Compares the upper-cased text of the value with "TRUE" and "FALSE", so "true", "False"
        ' and any Boolean argument pass, while "yes" or "1" do not. Every caller in this class
        ' passes a Boolean, whose text is always "True" or "False", so the Boolean setters accept
        ' every value.
        If Not IsNothing(Value) AndAlso Value.ToString.ToUpper = "TRUE" Or Value.ToString.ToUpper = "FALSE" Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' A value counts as an integer when it is numeric and rounding it leaves its text unchanged.
    ''' For example, "7" gives 7 on both sides and returns True. "7.5" rounds to 8, and "8" differs
    ''' from "7.5", so it returns False. Text that is not numeric fails at IsNumeric, before any
    ''' conversion is tried.
    ''' </summary>
    Public Shared Function IsInteger(ByVal Value As Object) As Boolean
        If IsNumeric(Value) Then
            ' Math.Round uses banker's rounding by default, so 2.5 becomes 2 and 3.5 becomes 4.
            ' That choice only decides which whole number results; any fractional input still
            ' differs from its rounded form.
            Dim RoundedValue As Double = Math.Round(Convert.ToDouble(Value))
            ' The two doubles are compared by their text rather than numerically. Both sides use
            ' the same formatting, so equal numbers give equal text.
            If RoundedValue.ToString = Convert.ToDouble(Value).ToString Then
                Return True
            End If
        End If
        Return False
    End Function

#Region " Objects "

    ''' <summary>
    ''' A named block with a header, Seek and Sorted flags and an upper bound. Seek starts False,
    ''' Sorted starts True and UpperBound starts at -1. Each Developer owns one Block.
    ''' </summary>
    Public Class Block

        Private _BlockName As String = ""
        Private _Header As String = ""
        Private _Seek As Boolean = False
        Private _Sorted As Boolean = True
        Private _UpperBound As Integer = -1

        Public Property BlockName() As String
            Get
                Return _BlockName
            End Get
            Set(ByVal Value As String)
                ' Assigning Nothing leaves the current text unchanged rather than clearing it, so
                ' assign "" to clear. Every String property in these classes follows this rule.
                If Not IsNothing(Value) Then
                    _BlockName = Value
                End If
            End Set
        End Property
        Public Property Header() As String
            Get
                Return _Header
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Header = Value
                End If
            End Set
        End Property
        Public Property Seek() As Boolean
            Get
                Return _Seek
            End Get
            Set(ByVal Value As Boolean)
                ' IsBoolean always succeeds for a Boolean argument, so this guard, and the same
                ' guard on every other Boolean property here, never rejects a value.
                If IsBoolean(Value) Then
                    _Seek = Value
                End If
            End Set
        End Property
        Public Property Sorted() As Boolean
            Get
                Return _Sorted
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Sorted = Value
                End If
            End Set
        End Property
        Public Property UpperBound() As Integer
            Get
                Return _UpperBound
            End Get
            Set(ByVal Value As Integer)
                ' Any Integer passes IsInteger, so negative values, including the starting -1, are
                ' stored as given. No range is enforced here.
                If IsInteger(Value) Then
                    _UpperBound = Value
                End If
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Holds only a block name. Each Developer creates its own Counter and exposes it read-only.
    ''' </summary>
    Public Class Counter

        Private _BlockName As String = ""

        Public Property BlockName() As String
            Get
                Return _BlockName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _BlockName = Value
                End If
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Per-instance layout state: a column and a line, both starting at 0, a field kind starting as
    ''' Field, a padding side starting as Left, a last character starting as a space, and one Block
    ''' and one Counter that the instance owns. Field inherits all of this.
    ''' </summary>
    Public Class Developer

        ''' <summary>
        ''' Created with the Developer and never replaced, because Block has no setter. Callers
        ''' change the Block through the returned reference, so every reader of this Developer sees
        ''' the same object.
        ''' </summary>
        Private _Block As Block = New Block
        Private _Column As Integer = 0
        Private _Counter As Counter = New Counter
        Private _Developer As Boolean = False
        ''' <summary>
        ''' These two values have no setter, so they stay 13 and 7 for every Developer and every
        ''' Field.
        ''' </summary>
        Private _DeveloperHeight As Integer = 13
        Private _DeveloperWidth As Integer = 7
        Private _FieldType As FieldType = FieldType.Field
        Private _LastChar As Char = Convert.ToChar(" ")
        Private _Line As Integer = 0
        Private _PaddingType As PaddingType = PaddingType.Left

        Public ReadOnly Property Block() As Block
            Get
                Return _Block
            End Get
        End Property
        Public Property Column() As Integer
            Get
                Return _Column
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then
                    _Column = Value
                End If
            End Set
        End Property
        Public ReadOnly Property Counter() As Counter
            Get
                Return _Counter
            End Get
        End Property
        Public Property Developer() As Boolean
            Get
                Return _Developer
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Developer = Value
                End If
            End Set
        End Property
        Public ReadOnly Property DeveloperHeight() As Integer
            Get
                Return _DeveloperHeight
            End Get
        End Property
        Public ReadOnly Property DeveloperWidth() As Integer
            Get
                Return _DeveloperWidth
            End Get
        End Property
        Public Property FieldType() As FieldType
            Get
                Return _FieldType
            End Get
            Set(ByVal Value As FieldType)
                If Not IsNothing(Value) Then
                    ' All four FieldType members are accepted. Any other integer cast to
                    ' FieldType, such as CType(9, FieldType), is ignored and the previous kind is
                    ' kept.
                    If Value = FieldType.Block Or Value = FieldType.Counter Or Value = FieldType.Field Or Value = FieldType.Fixed Then
                        _FieldType = Value
                    End If
                End If
            End Set
        End Property
        Public Property LastChar() As Char
            Get
                Return _LastChar
            End Get
            Set(ByVal Value As Char)
                ' A Char always has one-character text, so IsChar accepts every value here.
                If IsChar(Value) Then
                    _LastChar = Value
                End If
            End Set
        End Property
        Public Property Line() As Integer
            Get
                Return _Line
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then
                    _Line = Value
                End If
            End Set
        End Property
        Public Property PaddingType() As PaddingType
            Get
                Return _PaddingType
            End Get
            Set(ByVal Value As PaddingType)
                If Not IsNothing(Value) Then
                    ' Left and Right are the only PaddingType members, so only an out-of-range
                    ' cast value is ignored here.
                    If Value = PaddingType.Left Or Value = PaddingType.Right Then
                        _PaddingType = Value
                    End If
                End If
            End Set
        End Property

        Public Sub New()
        End Sub
        ''' <summary>
        ''' The argument goes through the FieldType setter, so a value outside the enum leaves the
        ''' default Field kind in place.
        ''' </summary>
        Public Sub New(ByVal FieldType As FieldType)
            Me.FieldType = FieldType
        End Sub

    End Class
    ''' <summary>
    ''' One selectable configuration held in Setting.EnvironmentList. It carries text properties, a
    ''' Selected flag, flags for classic and developer support, a Windows Forms form and a
    ''' dictionary of File objects keyed by string.
    ''' </summary>
    Public Class Environment

        ''' <summary>
        ''' A new Form is built for every Environment, including ones created by reading
        ''' Setting.EnvironmentList with a new key. The setter can swap it for another form but
        ''' never back to Nothing.
        ''' </summary>
        Private _ClassicForm As New System.Windows.Forms.Form
        Private _DefinitionFile As String = ""
        Private _DisplayName As String = ""
        Private _Executable As String = ""
        Private _FileList As New System.Collections.Generic.Dictionary(Of String, File)
        Private _Help As String = ""
        Private _ID As String = ""
        Private _Sample As String = ""
        Private _Selected As Boolean = False
        Private _Source As String = ""
        Private _SupportsClassic As Boolean = False
        Private _SupportsDeveloper As Boolean = False

        Public Property ClassicForm() As System.Windows.Forms.Form
            Get
                Return _ClassicForm
            End Get
            Set(ByVal Value As System.Windows.Forms.Form)
                If Not IsNothing(Value) Then
                    _ClassicForm = Value
                End If
            End Set
        End Property
        Public Property DefinitionFile() As String
            Get
                Return _DefinitionFile
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _DefinitionFile = Value
                End If
            End Set
        End Property
        Public Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _DisplayName = Value
                End If
            End Set
        End Property
        Public Property Executable() As String
            Get
                Return _Executable
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Executable = Value
                End If
            End Set
        End Property
        ''' <summary>
        ''' This overload returns the live dictionary, so callers can enumerate, add or remove files
        ''' directly. Entries added this way skip the ID assignment that the keyed overload
        ''' performs.
        ''' </summary>
        Public ReadOnly Property FileList() As System.Collections.Generic.Dictionary(Of String, File)
            Get
                Return _FileList
            End Get
        End Property
        Public Property FileList(ByVal Key As String) As File
            Get
                ' Reading a missing key adds a new File whose ID is the key and returns it, so
                ' this getter never returns Nothing but does grow the dictionary. To test whether
                ' a file exists without adding one, use FileList.ContainsKey. A Nothing key makes
                ' the dictionary throw.
                If Not _FileList.ContainsKey(Key) Then
                    _FileList(Key) = New File
                    _FileList(Key).ID = Key
                End If
                Return _FileList(Key)
            End Get
            Set(ByVal Value As File)
                If Not IsNothing(Value) Then
                    ' The stored File keeps its own ID. This setter does not match the ID to Key,
                    ' so the dictionary key and File.ID can differ.
                    _FileList(Key) = Value
                End If
            End Set
        End Property
        Public Property Help() As String
            Get
                Return _Help
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Help = Value
                End If
            End Set
        End Property
        Public Property ID() As String
            Get
                Return _ID
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _ID = Value
                End If
            End Set
        End Property
        Public Property Sample() As String
            Get
                Return _Sample
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Sample = Value
                End If
            End Set
        End Property
        Public Property Selected() As Boolean
            Get
                Return _Selected
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Selected = Value
                End If
            End Set
        End Property
        Public Property Source() As String
            Get
                Return _Source
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Source = Value
                End If
            End Set
        End Property
        Public Property SupportsClassic() As Boolean
            Get
                Return _SupportsClassic
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _SupportsClassic = Value
                End If
            End Set
        End Property
        Public Property SupportsDeveloper() As Boolean
            Get
                Return _SupportsDeveloper
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _SupportsDeveloper = Value
                End If
            End Set
        End Property

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Values go through the setters, so Nothing arguments leave the empty-string defaults in
        ''' place.
        ''' </summary>
        Public Sub New(ByVal ID As String, ByVal Source As String)
            Me.ID = ID
            Me.Source = Source
        End Sub
        ''' <summary>
        ''' The order of assignment does not matter, because each setter touches only its own field.
        ''' </summary>
        Public Sub New(ByVal ID As String, ByVal Source As String, ByVal DisplayName As String, ByVal DefinitionFile As String)
            Me.ID = ID
            Me.DefinitionFile = DefinitionFile
            Me.DisplayName = DisplayName
            Me.Source = Source
        End Sub

    End Class
    ''' <summary>
    ''' Extends Developer with the data for one editable value: the value and a backup copy, file
    ''' and parameter identifiers, Field and Bound numbers that both start at -1, and display flags
    ''' for the context menu, dynamic help, warnings, verification and optimization.
    ''' </summary>
    Public Class Field
        Inherits Developer

        Private _AllowContextMenu As Boolean = True
        Private _BackupValue As String = ""
        Private _Bound As Integer = -1
        Private _DynamicHelp As Boolean = True
        ''' <summary>
        ''' The help position starts as Automatic. DynamicHelp and DynamicHelpLock start True.
        ''' </summary>
        Private _DynamicHelpFormPosition As DynamicHelpFormPosition = DynamicHelpFormPosition.Automatic
        Private _DynamicHelpLock As Boolean = True
        Private _Field As Integer = -1
        Private _FileID As String = ""
        ''' <summary>
        ''' HasChanged starts True, so a new Field counts as changed until something sets it to
        ''' False.
        ''' </summary>
        Private _HasChanged As Boolean = True
        Private _Optimize As Boolean = False
        Private _ParameterID As String = ""
        Private _ShowWarning As Boolean = True
        Private _Value As String = ""
        Private _Verify As Boolean = True

        Public Property AllowContextMenu() As Boolean
            Get
                Return _AllowContextMenu
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _AllowContextMenu = Value
                End If
            End Set
        End Property
        Public Property BackupValue() As String
            Get
                Return _BackupValue
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _BackupValue = Value
                End If
            End Set
        End Property
        Public Property Bound() As Integer
            Get
                Return _Bound
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then
                    _Bound = Value
                End If
            End Set
        End Property
        Public Property DynamicHelp() As Boolean
            Get
                Return _DynamicHelp
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _DynamicHelp = Value
                End If
            End Set
        End Property
        Public Property DynamicHelpFormPosition() As DynamicHelpFormPosition
            Get
                Return _DynamicHelpFormPosition
            End Get
            Set(ByVal Value As DynamicHelpFormPosition)
                If Not IsNothing(Value) Then
                    ' All five DynamicHelpFormPosition members are listed, so only an undefined
                    ' cast value is rejected.
                    If Value = DynamicHelpFormPosition.Automatic Or _
                        Value = DynamicHelpFormPosition.Bottom Or _
                        Value = DynamicHelpFormPosition.Left Or _
                        Value = DynamicHelpFormPosition.Right Or _
                        Value = DynamicHelpFormPosition.Top Then
                        _DynamicHelpFormPosition = Value
                    End If
                End If
            End Set
        End Property
        Public Property DynamicHelpLock() As Boolean
            Get
                Return _DynamicHelpLock
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _DynamicHelpLock = Value
                End If
            End Set
        End Property
        Public Property Field() As Integer
            Get
                Return _Field
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then
                    _Field = Value
                End If
            End Set
        End Property
        Public Property FileID() As String
            Get
                Return _FileID
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _FileID = Value
                End If
            End Set
        End Property
        Public Property HasChanged() As Boolean
            Get
                Return _HasChanged
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _HasChanged = Value
                End If
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Optimize = Value
                End If
            End Set
        End Property
        Public Property ParameterID() As String
            Get
                Return _ParameterID
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _ParameterID = Value
                End If
            End Set
        End Property
        Public Property ShowWarning() As Boolean
            Get
                Return _ShowWarning
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _ShowWarning = Value
                End If
            End Set
        End Property
        Public Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Value = Value
                End If
            End Set
        End Property
        Public Property Verify() As Boolean
            Get
                Return _Verify
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Verify = Value
                End If
            End Set
        End Property

        Public Sub New()
        End Sub

    End Class
    ''' <summary>
    ''' One file of an Environment. It has a name, a source, a format that defaults to "XML", Read
    ''' and Write flags that start True, Strict that starts False, a subroutine name, a dictionary
    ''' of Parameter objects and a sorted dictionary of EnhancedTextBox controls.
    ''' </summary>
    Public Class File

        ''' <summary>
        ''' SortedDictionary keeps its keys ordered by the default string comparer, so enumerating
        ''' FieldList returns the controls in key order, not in the order they were added.
        ''' </summary>
        Private _FieldList As New System.Collections.Generic.SortedDictionary(Of String, EnhancedTextBox)
        Private _FileName As String = ""
        Private _Format As String = "XML"
        Private _Header As String = ""
        Private _ID As String = ""
        Private _ParameterList As New System.Collections.Generic.Dictionary(Of String, Parameter)
        Private _Read As Boolean = True
        Private _Source As String = ""
        Private _Strict As Boolean = False
        Private _Subroutine As String = "ParaMESH_Read"
        Private _Write As Boolean = True

        Public ReadOnly Property FieldList() As System.Collections.Generic.SortedDictionary(Of String, EnhancedTextBox)
            Get
                Return _FieldList
            End Get
        End Property
        Public Property FieldList(ByVal Key As String) As EnhancedTextBox
            Get
                ' Unlike the other keyed indexers in this class and in Environment, a missing key
                ' here creates a bare EnhancedTextBox and assigns it nothing from the key. The new
                ' control is kept in the dictionary.
                If Not _FieldList.ContainsKey(Key) Then
                    _FieldList(Key) = New EnhancedTextBox
                End If
                Return _FieldList(Key)
            End Get
            Set(ByVal Value As EnhancedTextBox)
                If Not IsNothing(Value) Then
                    _FieldList(Key) = Value
                End If
            End Set
        End Property
        Public Property FileName() As String
            Get
                Return _FileName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _FileName = Value
                End If
            End Set
        End Property
        Public Property Format() As String
            Get
                Return _Format
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Format = Value
                End If
            End Set
        End Property
        Public Property Header() As String
            Get
                Return _Header
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Header = Value
                End If
            End Set
        End Property
        Public Property ID() As String
            Get
                Return _ID
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _ID = Value
                End If
            End Set
        End Property
        Public ReadOnly Property ParameterList() As System.Collections.Generic.Dictionary(Of String, Parameter)
            Get
                Return _ParameterList
            End Get
        End Property
        Public Property ParameterList(ByVal Key As String) As Parameter
            Get
                ' A missing key creates a Parameter whose ID is the key. Its other members keep
                ' the Parameter defaults, such as TypeString and NoRangeSet.
                If Not _ParameterList.ContainsKey(Key) Then
                    _ParameterList(Key) = New Parameter
                    _ParameterList(Key).ID = Key
                End If
                Return _ParameterList(Key)
            End Get
            Set(ByVal Value As Parameter)
                If Not IsNothing(Value) Then
                    ' As with FileList, the stored Parameter's ID is left as it is and can differ
                    ' from Key.
                    _ParameterList(Key) = Value
                End If
            End Set
        End Property
        Public Property Read() As Boolean
            Get
                Return _Read
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Read = Value
                End If
            End Set
        End Property
        Public Property Source() As String
            Get
                Return _Source
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Source = Value
                End If
            End Set
        End Property
        Public Property Strict() As Boolean
            Get
                Return _Strict
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Strict = Value
                End If
            End Set
        End Property
        Public Property Subroutine() As String
            Get
                Return _Subroutine
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Subroutine = Value
                End If
            End Set
        End Property
        Public Property Write() As Boolean
            Get
                Return _Write
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Write = Value
                End If
            End Set
        End Property

        Public Sub New()
        End Sub
        ''' <summary>
        ''' ID is set to the same text as FileName, so a File built this way has an ID that matches
        ''' its name until either is changed.
        ''' </summary>
        Public Sub New(ByVal FileName As String)
            Me.FileName = FileName
            Me.ID = FileName
        End Sub
        Public Sub New(ByVal FileName As String, ByVal Source As String)
            ' Chains to the one-argument constructor so that FileName and ID are set before
            ' Source.
            Me.New(FileName)
            Me.Source = Source
        End Sub

    End Class
    ''' <summary>
    ''' A message text with a preference string, stored by key in Setting.MessageList. A new Message
    ''' shows "Please wait..." until its text is set.
    ''' </summary>
    Public Class Message

        Private _Message As String = "Please wait..."
        Private _Preference As String = ""

        Public Property Message() As String
            Get
                Return _Message
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Message = Value
                End If
            End Set
        End Property
        Public Property Preference() As String
            Get
                Return _Preference
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Preference = Value
                End If
            End Set
        End Property

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Passing Nothing keeps the default "Please wait..." text.
        ''' </summary>
        Public Sub New(ByVal Message As String)
            Me.Message = Message
        End Sub
        Public Sub New(ByVal Message As String, ByVal Preference As String)
            Me.Message = Message
            Me.Preference = Preference
        End Sub

    End Class
    ''' <summary>
    ''' Describes one parameter value: identifier, display name, description, units, default value,
    ''' variable type, maximum length, and range text with a range kind. FieldName defaults to
    ''' "Field" and BoundName to "Bound".
    ''' </summary>
    Public Class Parameter

        Private _AllowNothing As Boolean = False
        Private _BoundName As String = "Bound"
        Private _DefaultValue As String = ""
        Private _Description As String = ""
        Private _DisplayName As String = ""
        Private _FieldName As String = "Field"
        Private _ID As String = ""
        ''' <summary>
        ''' The maximum length starts at 32767. IsInteger accepts any Integer, so zero or negative
        ''' lengths are stored as given.
        ''' </summary>
        Private _MaxLength As Integer = 32767
        Private _Range As String = ""
        Private _RangeType As RangeType = RangeType.NoRangeSet
        Private _Units As String = ""
        Private _VariableType As VariableType = VariableType.TypeString

        Public Property AllowNothing() As Boolean
            Get
                Return _AllowNothing
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _AllowNothing = Value
                End If
            End Set
        End Property
        Public Property BoundName() As String
            Get
                Return _BoundName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _BoundName = Value
                End If
            End Set
        End Property
        Public Property DefaultValue() As String
            Get
                Return _DefaultValue
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _DefaultValue = Value
                End If
            End Set
        End Property
        Public Property Description() As String
            Get
                Return _Description
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Description = Value
                End If
            End Set
        End Property
        Public Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _DisplayName = Value
                End If
            End Set
        End Property
        Public Property FieldName() As String
            Get
                Return _FieldName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _FieldName = Value
                End If
            End Set
        End Property
        Public Property ID() As String
            Get
                Return _ID
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _ID = Value
                End If
            End Set
        End Property
        Public Property MaxLength() As Integer
            Get
                Return _MaxLength
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then
                    _MaxLength = Value
                End If
            End Set
        End Property
        Public Property Range() As String
            Get
                Return _Range
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Range = Value
                End If
            End Set
        End Property
        Public Property RangeType() As RangeType
            Get
                Return _RangeType
            End Get
            Set(ByVal Value As RangeType)
                If Not IsNothing(Value) Then
                    ' All five RangeType members are listed, so only undefined cast values are
                    ' rejected. The Range text is not checked against the chosen kind.
                    If Value = RangeType.Continuous Or _
                        Value = RangeType.Discontinuous Or _
                        Value = RangeType.GreaterThanOrEqualTo Or _
                        Value = RangeType.LessThanOrEqualTo Or _
                        Value = RangeType.NoRangeSet Then
                        _RangeType = Value
                    End If
                End If
            End Set
        End Property
        Public Property Units() As String
            Get
                Return _Units
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Units = Value
                End If
            End Set
        End Property
        Public Property VariableType() As VariableType
            Get
                Return _VariableType
            End Get
            Set(ByVal Value As VariableType)
                If Not IsNothing(Value) Then
                    ' All three VariableType members are listed, so only an undefined cast value
                    ' keeps the TypeString default.
                    If Value = VariableType.TypeInteger Or _
                        Value = VariableType.TypeReal Or _
                        Value = VariableType.TypeString Then
                        _VariableType = Value
                    End If
                End If
            End Set
        End Property

        Public Sub New()
        End Sub

    End Class
    ''' <summary>
    ''' The application-wide options held in Definitions.Store: display and contact texts, the
    ''' current environment name, history, lock and order strings, a working directory, the view
    ''' style, and dictionaries of environments, extension lists and messages. Every Boolean option
    ''' here defaults to True except LogScript.
    ''' </summary>
    Public Class Setting

        Private _Admin As String = "admin@models.example"
        Private _DisplayName As String = "ParaMESH 1.3"
        Private _DynamicHelp As Boolean = True
        ''' <summary>
        ''' This is a String, not an Environment object. Nothing in this class checks that it names
        ''' a key in EnvironmentList.
        ''' </summary>
        Private _Environment As String = ""
        Private _EnvironmentList As New System.Collections.Generic.Dictionary(Of String, Environment)
        ''' <summary>
        ''' ExtensionType has only the member Optimize, so this dictionary can hold at most one
        ''' list.
        ''' </summary>
        Private _ExtensionList As New System.Collections.Generic.Dictionary(Of ExtensionType, System.Collections.Generic.List(Of String))
        Private _History As String = ""
        ''' <summary>
        ''' The icon is read from the project resources when the Setting is built. For Store, that
        ''' happens the first time Definitions is used.
        ''' </summary>
        Private _Icon As System.Drawing.Icon = My.Resources.ParaMESH_ICO
        Private _Lock As String = ""
        Private _LogScript As Boolean = False
        Private _MessageList As New System.Collections.Generic.Dictionary(Of String, Message)
        Private _Optimize As Boolean = True
        Private _Order As String = ""
        Private _ParaCheck As Boolean = True
        Private _Save As Boolean = True
        Private _SelectedOptimize As String = ""
        Private _ShowHelp As Boolean = True
        Private _ShowOptimize As Boolean = True
        Private _ShowRunModel As Boolean = True
        Private _Start As Boolean = True
        Private _Update As Boolean = True
        ''' <summary>
        ''' View starts as None, but the setter accepts only Classic and Developer. Once View is
        ''' changed, it cannot be set back to None.
        ''' </summary>
        Private _View As ViewStyle = ViewStyle.None
        Private _WorkingDirectory As String = ""

        Public Property Admin() As String
            Get
                Return _Admin
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Admin = Value
                End If
            End Set
        End Property
        Public Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _DisplayName = Value
                End If
            End Set
        End Property
        Public Property DynamicHelp() As Boolean
            Get
                Return _DynamicHelp
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _DynamicHelp = Value
                End If
            End Set
        End Property
        Public Property Environment() As String
            Get
                Return _Environment
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Environment = Value
                End If
            End Set
        End Property
        Public ReadOnly Property EnvironmentList() As System.Collections.Generic.Dictionary(Of String, Environment)
            Get
                Return _EnvironmentList
            End Get
        End Property
        Public Property EnvironmentList(ByVal Key As String) As Environment
            Get
                ' A missing key creates an Environment whose ID is the key. That Environment also
                ' builds its own Form.
                If Not _EnvironmentList.ContainsKey(Key) Then
                    _EnvironmentList(Key) = New Environment
                    _EnvironmentList(Key).ID = Key
                End If
                Return _EnvironmentList(Key)
            End Get
            Set(ByVal Value As Environment)
                If Not IsNothing(Value) Then
                    _EnvironmentList(Key) = Value
                End If
            End Set
        End Property
        Public ReadOnly Property ExtensionList() As System.Collections.Generic.Dictionary(Of ExtensionType, System.Collections.Generic.List(Of String))
            Get
                Return _ExtensionList
            End Get
        End Property
        Public Property ExtensionList(ByVal Key As ExtensionType) As System.Collections.Generic.List(Of String)
            Get
                If Not _ExtensionList.ContainsKey(Key) Then
                    ' A missing key creates an empty list and stores it. Items added to the
                    ' returned list go straight into the stored list, so no setter call is needed
                    ' afterwards.
                    _ExtensionList(Key) = New System.Collections.Generic.List(Of String)
                End If
                Return _ExtensionList(Key)
            End Get
            Set(ByVal Value As System.Collections.Generic.List(Of String))
                If Not IsNothing(Value) Then
                    _ExtensionList(Key) = Value
                End If
            End Set
        End Property
        Public Property History() As String
            Get
                Return _History
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _History = Value
                End If
            End Set
        End Property
        Public Property Icon() As System.Drawing.Icon
            Get
                Return _Icon
            End Get
            Set(ByVal Value As System.Drawing.Icon)
                If Not IsNothing(Value) Then
                    _Icon = Value
                End If
            End Set
        End Property
        Public Property Lock() As String
            Get
                Return _Lock
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Lock = Value
                End If
            End Set
        End Property
        Public Property LogScript() As Boolean
            Get
                Return _LogScript
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _LogScript = Value
                End If
            End Set
        End Property
        Public ReadOnly Property MessageList() As System.Collections.Generic.Dictionary(Of String, Message)
            Get
                Return _MessageList
            End Get
        End Property
        Public Property MessageList(ByVal Key As String) As Message
            Get
                If Not _MessageList.ContainsKey(Key) Then
                    ' A new Message gets the default "Please wait..." text and nothing from the
                    ' key.
                    _MessageList(Key) = New Message
                End If
                Return _MessageList(Key)
            End Get
            Set(ByVal Value As Message)
                If Not IsNothing(Value) Then
                    _MessageList(Key) = Value
                End If
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Optimize = Value
                End If
            End Set
        End Property
        Public Property Order() As String
            Get
                Return _Order
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _Order = Value
                End If
            End Set
        End Property
        Public Property ParaCheck() As Boolean
            Get
                Return _ParaCheck
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _ParaCheck = Value
                End If
            End Set
        End Property
        Public Property Save() As Boolean
            Get
                Return _Save
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Save = Value
                End If
            End Set
        End Property
        Public Property SelectedOptimize() As String
            Get
                Return _SelectedOptimize
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _SelectedOptimize = Value
                End If
            End Set
        End Property
        Public Property ShowHelp() As Boolean
            Get
                Return _ShowHelp
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _ShowHelp = Value
                End If
            End Set
        End Property
        Public Property ShowOptimize() As Boolean
            Get
                Return _ShowOptimize
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _ShowOptimize = Value
                End If
            End Set
        End Property
        Public Property ShowRunModel() As Boolean
            Get
                Return _ShowRunModel
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _ShowRunModel = Value
                End If
            End Set
        End Property
        Public Property Start() As Boolean
            Get
                Return _Start
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Start = Value
                End If
            End Set
        End Property
        Public Property Update() As Boolean
            Get
                Return _Update
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Update = Value
                End If
            End Set
        End Property
        Public Property View() As ViewStyle
            Get
                Return _View
            End Get
            Set(ByVal Value As ViewStyle)
                If Not IsNothing(Value) Then
                    ' None is missing from this list on purpose of the check itself: any other
                    ' value, including None, leaves View unchanged.
                    If Value = ViewStyle.Classic Or _
                        Value = ViewStyle.Developer Then
                        _View = Value
                    End If
                End If
            End Set
        End Property
        Public Property WorkingDirectory() As String
            Get
                Return _WorkingDirectory
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _WorkingDirectory = Value
                End If
            End Set
        End Property

        Public Enum ViewStyle
            Classic
            Developer
            None
        End Enum

    End Class

    ''' <summary>
    ''' The result of checking one edit: the control that was edited, the old and new text, an error
    ''' message and a Warning flag that starts False. Verify.List collects these results.
    ''' </summary>
    Public Class Verify

        ''' <summary>
        ''' A default Control is built for every Verify. The setter rejects Nothing, so this default
        ''' stays whenever no control is supplied.
        ''' </summary>
        Private _Control As New System.Windows.Forms.Control
        Private _ErrorMessage As String = ""
        Private _NewValue As String = ""
        Private _OldValue As String = ""
        Private _Warning As Boolean = False

        Public Property Control() As System.Windows.Forms.Control
            Get
                Return _Control
            End Get
            Set(ByVal Value As System.Windows.Forms.Control)
                If Not IsNothing(Value) Then
                    _Control = Value
                End If
            End Set
        End Property
        Public Property ErrorMessage() As String
            Get
                Return _ErrorMessage
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _ErrorMessage = Value
                End If
            End Set
        End Property
        Public Property NewValue() As String
            Get
                Return _NewValue
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _NewValue = Value
                End If
            End Set
        End Property
        Public Property OldValue() As String
            Get
                Return _OldValue
            End Get
            Set(ByVal Value As String)
                If Not IsNothing(Value) Then
                    _OldValue = Value
                End If
            End Set
        End Property
        Public Property Warning() As Boolean
            Get
                Return _Warning
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then
                    _Warning = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' A list of Verify results. Clean removes the entries whose ErrorMessage is empty, so only
        ''' entries with an error message remain.
        ''' </summary>
        Public Class List
            Inherits System.Collections.Generic.List(Of Verify)
            Public Sub Clean()
                ' The For bound is fixed at the starting Count - 1, but removals shrink the list,
                ' and the lines below keep the loop in step. Trace with messages "", "x", ""
                ' (bound 2): at A=0 the first entry is removed, A steps back and then returns to 0
                ' and finds "x"; at A=1 the last entry is removed, A steps back and returns to 1;
                ' 1 is at least the new Count of 1, so the loop exits, leaving only "x".
                For A As Integer = 0 To Me.Count - 1
                    ' Stops once A reaches the reduced Count. Without this check, the fixed bound
                    ' would index past the end of the list after a removal.
                    If A >= Me.Count Then Exit For
                    If Me(A).ErrorMessage.Length = 0 Then
                        ' Remove finds the entry by equality. Verify does not override Equals
                        ' here, so this removes this same object.
                        Me.Remove(Me(A))
                        ' Steps back so that, after Next, the same index is checked again. After
                        ' the removal, that index holds the item that moved down.
                        A -= 1
                    End If
                Next
            End Sub
        End Class

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Values go through the setters, so Nothing strings keep "" and a Nothing control keeps
        ''' the default Control. Warning is not set here and stays False.
        ''' </summary>
        Public Sub New(ByVal ErrorMessage As String, ByVal OldValue As String, ByVal NewValue As String, ByVal Control As System.Windows.Forms.Control)
            Me.Control = Control
            Me.ErrorMessage = ErrorMessage
            Me.NewValue = NewValue
            Me.OldValue = OldValue
        End Sub

    End Class

#End Region
#Region " Enumerations "

    ''' <summary>
    ''' These are the positions accepted by Field.DynamicHelpFormPosition. All five are allowed by
    ''' its setter.
    ''' </summary>
    Public Enum DynamicHelpFormPosition
        Automatic
        Left
        Top
        Right
        Bottom
    End Enum
    Public Enum ExtensionType
        Optimize
    End Enum
    ''' <summary>
    ''' These are the kinds accepted by Developer.FieldType. A new Developer uses Field unless its
    ''' constructor is given another kind.
    ''' </summary>
    Public Enum FieldType
        Block
        Counter
        Field
        Fixed
    End Enum
    Public Enum PaddingType
        Left
        Right
    End Enum
    ''' <summary>
    ''' These are the range kinds accepted by Parameter.RangeType. A new Parameter uses NoRangeSet.
    ''' </summary>
    Public Enum RangeType
        Continuous
        Discontinuous
        GreaterThanOrEqualTo
        LessThanOrEqualTo
        NoRangeSet
    End Enum
    ''' <summary>
    ''' These are the types accepted by Parameter.VariableType. A new Parameter uses TypeString.
    ''' </summary>
    Public Enum VariableType
        TypeInteger
        TypeReal
        TypeString
    End Enum

#End Region

End Class
