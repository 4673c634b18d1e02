''' <summary>
''' Holds the program's shared data model: environments with their files, parameters and developer
''' fields, optimizers, messages, verification results and the application-wide settings kept in the
''' shared Store. Almost every property setter checks its input and silently keeps the old value
''' when the input fails, so invalid assignments never throw. Each keyed collection class creates a
''' default entry when an unknown key is read, so reading a key also adds it. Parameter, Field and
''' Developer form an inheritance chain, and their Reset overloads copy state level by level from
''' another object or from the current environment's developer list in Store.
''' </summary>
Public Class Definition
    ''' <summary>
    ''' One Setting instance shared by the whole program. Every Reset(ID) overload, ID.Generate and
    ''' the PreferredOptimizer setter read through it, so it must already point at the right
    ''' environment before those are called.
    ''' </summary>
    Public Shared Store As New Setting

    Public Sub New()
        ' Each new Definition runs Initialize.Start again, while Store is shared and is created
        ' only once, so repeated construction does not replace the stored settings.
        Initialize.Start()
    End Sub

    ''' <summary>
    ''' Uses the non-strict form, so the integers 0 and 1 also count as Boolean values.
    ''' </summary>
    Public Shared Function IsBoolean(ByVal Value As Object) As Boolean
        Return IsBoolean(Value, False)
    End Function
    Public Shared Function IsBoolean(ByVal Value As Object, ByVal Strict As Boolean) As Boolean
        ' Compares the text form without regard to case. "TRUE" and "false" pass, while "yes" and
        ' Nothing fail; Nothing is rejected before ToString is called.
        Dim Result As Boolean = Not IsNothing(Value) AndAlso (Value.ToString.ToLower = "true" Or Value.ToString.ToLower = "false")
        If Not Result And Not Strict Then
            ' Used only outside strict mode. The value must be integral and convert to exactly 0
            ' or 1. For example "1" passes IsInteger, converts to 1 and returns True, while "2"
            ' converts to 2 and returns False.
            Result = IsInteger(Value) AndAlso (Convert.ToInt32(Value) = 0 Or Convert.ToInt32(Value) = 1)
        End If
        Return Result
    End Function
    Public Shared Function IsChar(ByVal Value As Object) As Boolean
        ' The text form must be exactly one character long. "a" passes, while "ab" and "" fail. A
        ' Char argument always has a one-character text form.
        If IsNothing(Value) OrElse Value.ToString.Length <> 1 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Accepts any numeric value whose double value has no fractional part. The check compares the
    ''' text of the value with the text of its rounded value, not the numbers themselves.
    ''' </summary>
    Public Shared Function IsInteger(ByVal Value As Object) As Boolean
        If IsNumeric(Value) Then
            ' Math.Round rounds halves to the nearest even number by default. For "7.5" it gives
            ' 8, whose text "8" differs from "7.5", so the result is False. For "7" both texts are
            ' "7" and the result is True.
            Dim Rounded As Double = Math.Round(Convert.ToDouble(Value))
            If Rounded.ToString = Convert.ToDouble(Value).ToString Then Return True
        End If
        Return False
    End Function
    Public Shared Function IsString(ByVal Value As Object) As Boolean
        ' Only Nothing is rejected. An empty string counts as a string, so every setter guarded by
        ' this check accepts "".
        Return Not IsNothing(Value)
    End Function

#Region " ControlList Class "
    ''' <summary>
    ''' A two-level registry of input controls, first by control kind and then by ID. Entries are
    ''' created on demand, so a caller can reach a control by kind and ID without registering it
    ''' first.
    ''' </summary>
    Public Class ControlList
        Inherits Dictionary(Of [Enum].Control, Dictionary(Of String, Control))

        Default Public Overloads ReadOnly Property Item(ByVal Key As [Enum].Control) As Dictionary(Of String, Control)
            Get
                ' Creates the inner dictionary the first time a kind is read, so this indexer
                ' never returns Nothing. A read therefore also adds an entry for that kind.
                If Not Me.ContainsKey(Key) Then Me.Add(Key, New Dictionary(Of String, Control))
                Return MyBase.Item(Key)
            End Get
        End Property
        Default Public Overloads Property Item(ByVal Key As [Enum].Control, ByVal ID As String) As Control
            Get
                ' Creates the Enhanced control that matches the requested kind on first access.
                ' Later reads with the same kind and ID return that same instance.
                If Not Me.Item(Key).ContainsKey(ID) Then
                    Select Case Key
                        Case [Enum].Control.CheckBox
                            Me.Item(Key)(ID) = New EnhancedCheckBox
                        Case [Enum].Control.ComboBox
                            Me.Item(Key)(ID) = New EnhancedComboBox
                        Case [Enum].Control.RadioButton
                            Me.Item(Key)(ID) = New EnhancedRadioButton
                        Case [Enum].Control.TextBox
                            Me.Item(Key)(ID) = New EnhancedTextBox
                    End Select
                End If
                Return Me.Item(Key)(ID)
            End Get
            Set(ByVal Control As Control)
                ' Ignores assignments with a Nothing or empty ID, and ignores controls whose class
                ' does not match the kind. For example, assigning an EnhancedTextBox under the
                ' CheckBox kind leaves the stored entry unchanged, and no exception is raised.
                If IsString(ID) AndAlso ID.Length <> 0 Then
                    Select Case Key
                        Case [Enum].Control.CheckBox
                            If TypeOf Control Is EnhancedCheckBox Then Me.Item(Key)(ID) = Control
                        Case [Enum].Control.ComboBox
                            If TypeOf Control Is EnhancedComboBox Then Me.Item(Key)(ID) = Control
                        Case [Enum].Control.RadioButton
                            If TypeOf Control Is EnhancedRadioButton Then Me.Item(Key)(ID) = Control
                        Case [Enum].Control.TextBox
                            If TypeOf Control Is EnhancedTextBox Then Me.Item(Key)(ID) = Control
                    End Select
                End If
            End Set
        End Property
    End Class
#End Region

#Region " Environment Class "
    ''' <summary>
    '''   Defines an environment.
    ''' </summary>
    Public Class Environment

        ''' <summary>
        '''   Defines a list of environments.
        ''' </summary>
        Public Class Dictionary
            Inherits Dictionary(Of String, Environment)

            ''' <summary>
            '''   Gets or sets the environment associated with ID.
            ''' </summary>
            Default Public Overloads Property Item(ByVal ID As String) As Environment
                Get
                    ' Reading an unknown ID adds a new Environment built with that ID. Use
                    ' ContainsKey to test for an environment without creating it.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New Environment(ID))
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal [Environment] As Environment)
                    ' A Nothing assignment is ignored, so entries cannot become Nothing through
                    ' this indexer.
                    If Not IsNothing([Environment]) Then _
                        MyBase.Item(ID) = [Environment]
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Each environment owns its developer, file and parameter collections. They are exposed
        ''' only through read-only properties, so callers fill them in place and the references
        ''' never change.
        ''' </summary>
        Private _DeveloperList As New Developer.SortedDictionary
        Private _Executable As String = ""
        Private _FileList As New File.Dictionary
        Private _HelpFile As String = ""
        ''' <summary>
        ''' Starts with the icon from the application resources until a non-Nothing icon is
        ''' assigned.
        ''' </summary>
        Private _Icon As Icon = My.Resources.Icon_ICO
        Private _ID As String = ""
        Private _Name As String = ""
        Private _ParameterFile As String = ""
        Private _ParameterList As New Parameter.Dictionary
        Private _PreferredOptimizer As String = ""
        Private _SampleDirectory As String = ""
        Private _SourceFile As String = ""
        Private _SupportsClassic As Boolean = False
        Private _SupportsDeveloper As Boolean = False

        Public Property Executable() As String
            Get
                Return Me._Executable
            End Get
            Set(ByVal Value As String)
                ' All string setters in this class use IsString, so assigning Nothing keeps the
                ' previous value and assigning "" is accepted.
                If IsString(Value) Then _
                    Me._Executable = Value
            End Set
        End Property
        Public Property HelpFile() As String
            Get
                Return Me._HelpFile
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._HelpFile = Value
            End Set
        End Property
        Public Property Icon() As Icon
            Get
                Return Me._Icon
            End Get
            Set(ByVal Value As Icon)
                If Not IsNothing(Value) Then _
                    Me._Icon = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>.ID</b> for the environment.
        ''' </summary>
        Public Property [ID]() As String
            Get
                Return Me._ID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ID = Value
            End Set
        End Property
        Public Property [Name]() As String
            Get
                Return Me._Name
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Name = Value
            End Set
        End Property
        Public Property ParameterFile() As String
            Get
                Return Me._ParameterFile
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ParameterFile = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>.ID</b> of the <b>.Optimizer</b> object from List.
        ''' </summary>
        Public Property PreferredOptimizer() As String
            Get
                Return Me._PreferredOptimizer
            End Get
            Set(ByVal Value As String)
                ' Accepts only an ID that already exists in Store.OptimizerList, so optimizers
                ' must be registered before an environment can prefer one. An unknown ID is
                ' ignored silently and the previous preference stays.
                If IsString(Value) AndAlso Store.OptimizerList.ContainsKey(Value) Then _
                    Me._PreferredOptimizer = Value
            End Set
        End Property
        Public Property SampleDirectory() As String
            Get
                Return Me._SampleDirectory
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._SampleDirectory = Value
            End Set
        End Property
        Public Property SourceFile() As String
            Get
                Return Me._SourceFile
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._SourceFile = Value
            End Set
        End Property

        Public Property SupportsClassic() As Boolean
            Get
                Return Me._SupportsClassic
            End Get
            Set(ByVal Value As Boolean)
                ' The Boolean argument's text form is "True" or "False", which passes IsBoolean,
                ' so every Boolean value is stored.
                If IsBoolean(Value) Then _
                    Me._SupportsClassic = Value
            End Set
        End Property
        Public Property SupportsDeveloper() As Boolean
            Get
                Return Me._SupportsDeveloper
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._SupportsDeveloper = Value
            End Set
        End Property
        Public ReadOnly Property DeveloperList() As Developer.SortedDictionary
            Get
                Return Me._DeveloperList
            End Get
        End Property
        Public ReadOnly Property FileList() As File.Dictionary
            Get
                Return Me._FileList
            End Get
        End Property
        Public ReadOnly Property ParameterList() As Parameter.Dictionary
            Get
                Return Me._ParameterList
            End Get
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal ID As String)
            ' Goes through the ID property, so a Nothing argument leaves ID at its default instead
            ' of storing Nothing.
            Me.ID = ID
        End Sub
        Public Sub New(ByVal ID As String, ByVal SourceFile As String)
            Me.New(ID)
            Me.SourceFile = SourceFile
        End Sub
        ''' <summary>
        ''' The constructors chain, so ID is set first, then SourceFile, then Name and
        ''' ParameterFile, each through its own validating setter.
        ''' </summary>
        Public Sub New(ByVal ID As String, ByVal SourceFile As String, ByVal Name As String, ByVal ParameterFile As String)
            Me.New(ID, SourceFile)
            Me.Name = Name
            Me.ParameterFile = ParameterFile
        End Sub

    End Class
#End Region

#Region " Block Class "
    ''' <summary>
    ''' Describes a block of a developer field. By default Sorted is True, Seek is False and
    ''' UpperBound is -1.
    ''' </summary>
    Public Class Block
        Private _Header As String = ""
        Private _ID As String = ""
        Private _Seek As Boolean = False
        Private _Sorted As Boolean = True
        Private _UpperBound As Integer = -1

        Public Property [ID]() As String
            Get
                Return Me._ID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ID = Value
            End Set
        End Property
        Public Property Header() As String
            Get
                Return Me._Header
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Header = Value
            End Set
        End Property
        Public Property Seek() As Boolean
            Get
                Return Me._Seek
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Seek = Value
            End Set
        End Property
        Public Property [Sorted]() As Boolean
            Get
                Return Me._Sorted
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Sorted = Value
            End Set
        End Property
        Public Property UpperBound() As Integer
            Get
                Return Me._UpperBound
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then _
                    Me._UpperBound = Value
            End Set
        End Property

        ''' <summary>
        ''' Copies every block setting from the developer entry with this ID in the current
        ''' environment of Store. An unknown ID first creates a default Developer there, so the copy
        ''' then yields default values and the list gains an entry.
        ''' </summary>
        Public Sub Reset(ByVal ID As String)
            With Store.Environment.DeveloperList(ID).Block
                Me.Header = .Header
                Me.ID = .ID
                Me.Seek = .Seek
                Me.Sorted = .Sorted
                Me.UpperBound = .UpperBound
            End With
        End Sub
        ''' <summary>
        ''' Copies the settings member by member from the given block, including its ID. The two
        ''' blocks stay separate objects afterwards.
        ''' </summary>
        Public Sub Reset(ByVal Block As Block)
            With Block
                Me.Header = .Header
                Me.ID = .ID
                Me.Seek = .Seek
                Me.Sorted = .Sorted
                Me.UpperBound = .UpperBound
            End With
        End Sub

    End Class
#End Region

#Region " Counter Class "
    ''' <summary>
    '''     Defines a counter.
    ''' </summary>
    Public Class Counter
        ''' <summary>
        ''' The ID of the block this counter refers to.
        ''' </summary>
        Private _BlockID As String = ""

        Public Property BlockID() As String
            Get
                Return Me._BlockID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._BlockID = Value
            End Set
        End Property

        Public Sub Reset(ByVal ID As String)
            ' Reads through the auto-creating developer list, so an unknown ID adds a default
            ' Developer and leaves BlockID at its default.
            With Store.Environment.DeveloperList(ID).Counter
                Me.BlockID = .BlockID
            End With
        End Sub
        Public Sub Reset(ByVal Counter As Counter)
            With Counter
                Me.BlockID = .BlockID
            End With
        End Sub

    End Class
#End Region

#Region " Developer Class "
    ''' <summary>
    '''   Defines a parameter field linked to the file format.
    ''' </summary>
    Public Class Developer
        Inherits Field

        ''' <summary>
        ''' Developer entries kept ordered by key with the default string comparer, so enumeration
        ''' visits IDs in sorted order and not in insertion order.
        ''' </summary>
        Public Class SortedDictionary
            Inherits SortedDictionary(Of String, Developer)

            Default Public Overloads Property Item(ByVal ID As String) As Developer
                Get
                    ' Reading an unknown ID adds a Developer built from that ID. An empty ID gets
                    ' a generated one inside the constructor, while the entry stays stored under
                    ' the key that was given.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New Developer(ID))
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal Developer As Developer)
                    If Not IsNothing(Developer) Then _
                        MyBase.Item(ID) = Developer
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Block and Counter are owned by this developer field and exposed read-only. The Reset
        ''' methods update them in place and never replace them.
        ''' </summary>
        Private _Block As New Block
        Private _Column As Integer = 0
        Private _Counter As New Counter
        Private _Developer As Boolean = False
        ''' <summary>
        ''' Fixed defaults of 13 and 7. They have no setter, so only an overriding class can supply
        ''' other values.
        ''' </summary>
        Private _DeveloperHeight As Integer = 13
        Private _DeveloperWidth As Integer = 7
        Private _FieldType As [Enum].Field = [Enum].Field.Field
        Private _Hidden As Boolean = False
        ''' <summary>
        ''' Defaults to a single space character.
        ''' </summary>
        Private _LastChar As Char = Convert.ToChar(" ")
        Private _Line As Integer = 0

        Public Overridable ReadOnly Property DeveloperHeight() As Integer
            Get
                Return Me._DeveloperHeight
            End Get
        End Property
        Public Overridable ReadOnly Property DeveloperWidth() As Integer
            Get
                Return Me._DeveloperWidth
            End Get
        End Property
        ''' <summary>
        '''   Defines the <b>Column</b> which starts the <b>Field</b> within the file.
        ''' </summary>
        Public Property Column() As Integer
            Get
                Return Me._Column
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then _
                    Me._Column = Value
            End Set
        End Property
        Public ReadOnly Property Counter() As Counter
            Get
                Return Me._Counter
            End Get
        End Property
        Public Property Developer() As Boolean
            Get
                Return Me._Developer
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Developer = Value
            End Set
        End Property
        Public Property FieldType() As [Enum].Field
            Get
                Return Me._FieldType
            End Get
            Set(ByVal Value As [Enum].Field)
                ' Only the four listed field types are stored; any other value is ignored.
                If Not IsNothing(Value) AndAlso _
                           (Value = [Enum].Field.Block _
                          Or Value = [Enum].Field.Counter _
                          Or Value = [Enum].Field.Field _
                          Or Value = [Enum].Field.Fixed) Then _
                    Me._FieldType = Value
            End Set
        End Property
        Public Property Hidden() As Boolean
            Get
                Return Me._Hidden
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Hidden = Value
            End Set
        End Property
        Public Property LastChar() As Char
            Get
                Return Me._LastChar
            End Get
            Set(ByVal Value As Char)
                ' A Char argument always has a one-character text form, so IsChar accepts it.
                If IsChar(Value) Then _
                    Me._LastChar = Value
            End Set
        End Property
        Public Property Line() As Integer
            Get
                Return Me._Line
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then _
                    Me._Line = Value
            End Set
        End Property
        Public ReadOnly Property Block() As Block
            Get
                Return Me._Block
            End Get
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal ID As String)
            ' An empty ID is replaced by a generated one. ID.Generate already avoids keys in the
            ' current environment's developer list, and this loop also retries while the candidate
            ' is a key of Store.EnvironmentList, so the result is unique in both at the moment of
            ' the call.
            If ID.Length = 0 Then
                Dim NewID As String = Definition.ID.Generate()
                Do Until Not Store.EnvironmentList.ContainsKey(NewID)
                    NewID = Definition.ID.Generate()
                Loop
                ID = NewID
            End If
            Me.ID = ID
        End Sub
        ''' <summary>
        ''' Builds a developer field from literal text. Value and DefaultValue both become that text
        ''' and MaxLength becomes its length; for example "END" gives MaxLength 3. Developer is
        ''' always set True.
        ''' </summary>
        Public Sub New(ByVal FileID As String, ByVal FieldType As [Enum].Field, ByVal Column As Integer, ByVal Line As Integer, ByVal Value As String)
            Me.FileID = FileID
            Me.FieldType = FieldType
            Me.Column = Column
            Me.Line = Line
            Me.Value = Value
            Me.MaxLength = Value.Length
            Me.DefaultValue = Value
            Me.Developer = True
        End Sub
        ''' <summary>
        ''' Builds a developer field tied to a parameter and marked by a last character. MaxLength
        ''' keeps the Parameter default because it is not set here.
        ''' </summary>
        Public Sub New(ByVal FileID As String, ByVal FieldType As [Enum].Field, ByVal Column As Integer, ByVal Line As Integer, ByVal LastChar As Char, ByVal ParameterID As String, ByVal DefaultValue As String)
            Me.FileID = FileID
            Me.FieldType = FieldType
            Me.Column = Column
            Me.Line = Line
            Me.LastChar = LastChar
            Me.ParameterID = ParameterID
            Me.DefaultValue = DefaultValue
            Me.Developer = True
        End Sub
        ''' <summary>
        ''' Same as the LastChar form, except the field gets an explicit MaxLength and LastChar
        ''' keeps its default space.
        ''' </summary>
        Public Sub New(ByVal FileID As String, ByVal FieldType As [Enum].Field, ByVal Column As Integer, ByVal Line As Integer, ByVal MaxLength As Integer, ByVal ParameterID As String, ByVal DefaultValue As String)
            Me.FileID = FileID
            Me.FieldType = FieldType
            Me.Column = Column
            Me.Line = Line
            Me.MaxLength = MaxLength
            Me.ParameterID = ParameterID
            Me.DefaultValue = DefaultValue
            Me.Developer = True
        End Sub

        ''' <summary>
        ''' Resets in layers from the same developer entry. MyBase.Reset runs Field.Reset and then
        ''' Parameter.Reset, after which Block and Counter are copied and finally this class's own
        ''' fields.
        ''' </summary>
        Public Overloads Sub Reset(ByVal ID As String)
            MyBase.Reset(ID)
            Me.Block.Reset(ID)
            Me.Counter.Reset(ID)
            With Store.Environment.DeveloperList(ID)
                Me.Column = .Column
                Me.Developer = .Developer
                Me.FieldType = .FieldType
                Me.Hidden = .Hidden
                Me.LastChar = .LastChar
                Me.Line = .Line
            End With
        End Sub
        ''' <summary>
        ''' Same layering from a given object. Block and Counter are copied member by member into
        ''' this field's own instances, so they are not shared with the source.
        ''' </summary>
        Public Overloads Sub Reset(ByVal Developer As Developer)
            MyBase.Reset(Developer)
            With Developer
                Me.Block.Reset(.Block)
                Me.Counter.Reset(.Counter)
                Me.Column = .Column
                Me.Developer = .Developer
                Me.FieldType = .FieldType
                Me.Hidden = .Hidden
                Me.LastChar = .LastChar
                Me.Line = .Line
            End With
        End Sub

    End Class
#End Region

#Region " Field Class "
    ''' <summary>
    '''   Defines a parameter field linked to the format of the file.
    ''' </summary>
    Public Class Field
        Inherits Parameter

        ''' <summary>
        ''' Defaults for a new field: the context menu, dynamic help, the help lock, warnings and
        ''' verification are on, Modified starts True, Optimize is off and Padding is Right.
        ''' </summary>
        Private _AllowContextMenu As Boolean = True
        ''' <summary>
        ''' BackupValue and Bound are lists of strings that the setters below replace as whole
        ''' references.
        ''' </summary>
        Private _BackupValue As New List(Of String)
        Private _Bound As New List(Of String)
        Private _ControlType As [Enum].Control = [Enum].Control.TextBox
        Private _DynamicHelp As Boolean = True
        Private _DynamicHelpFormPosition As [Enum].DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Automatic
        Private _DynamicHelpLock As Boolean = True
        Private _FileID As String = ""
        Private _ID As String = ""
        Private _Modified As Boolean = True
        Private _Optimize As Boolean = False
        Private _Padding As [Enum].Padding = [Enum].Padding.Right
        Private _ShowWarning As Boolean = True
        Private _Value As String = ""
        Private _Verify As Boolean = True

        Public Property AllowContextMenu() As Boolean
            Get
                Return Me._AllowContextMenu
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._AllowContextMenu = Value
            End Set
        End Property
        ''' <summary>
        ''' Stores the reference that is passed in, so the caller and this field share one list
        ''' afterwards. Nothing is ignored.
        ''' </summary>
        Public Property BackupValue() As List(Of String)
            Get
                Return Me._BackupValue
            End Get
            Set(ByVal Value As List(Of String))
                If Not IsNothing(Value) Then _
                    Me._BackupValue = Value
            End Set
        End Property
        Public Property Bound() As List(Of String)
            Get
                Return Me._Bound
            End Get
            Set(ByVal Value As List(Of String))
                If Not IsNothing(Value) Then _
                    Me._Bound = Value
            End Set
        End Property
        Public Property [ControlType]() As [Enum].Control
            Get
                Return Me._ControlType
            End Get
            Set(ByVal Value As [Enum].Control)
                ' Only the four control kinds that ControlList can create are stored; any other
                ' value is ignored.
                If Not IsNothing(Value) AndAlso _
                          (Value = [Enum].Control.CheckBox _
                          Or Value = [Enum].Control.ComboBox _
                          Or Value = [Enum].Control.RadioButton _
                          Or Value = [Enum].Control.TextBox) Then _
                    Me._ControlType = Value
            End Set
        End Property
        Public Property DynamicHelp() As Boolean
            Get
                Return Me._DynamicHelp
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._DynamicHelp = Value
            End Set
        End Property
        Public Property DynamicHelpFormPosition() As [Enum].DynamicHelpFormPosition
            Get
                Return Me._DynamicHelpFormPosition
            End Get
            Set(ByVal Value As [Enum].DynamicHelpFormPosition)
                ' Only the five listed positions are stored; any other value keeps the previous
                ' position.
                If Not IsNothing(Value) AndAlso _
                              (Value = [Enum].DynamicHelpFormPosition.Automatic _
                              Or Value = [Enum].DynamicHelpFormPosition.Bottom _
                              Or Value = [Enum].DynamicHelpFormPosition.Left _
                              Or Value = [Enum].DynamicHelpFormPosition.Right _
                              Or Value = [Enum].DynamicHelpFormPosition.Top) Then
                    Me._DynamicHelpFormPosition = Value
                End If
            End Set
        End Property
        Public Property DynamicHelpLock() As Boolean
            Get
                Return Me._DynamicHelpLock
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._DynamicHelpLock = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>.ID</b> for the <b>File</b> object in List linked to an <b>Environment</b>.
        ''' </summary>
        Public Property FileID() As String
            Get
                Return Me._FileID
            End Get
            Set(ByVal Value As String)
                ' Links this field to a File entry of the environment by that file's ID. The link
                ' is not checked against the FileList.
                If IsString(Value) Then _
                    Me._FileID = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>.ID</b> for the <b>Field</b> object in List linked to an <b>Environment</b>.
        ''' </summary>
        Public Property [ID]() As String
            Get
                Return Me._ID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ID = Value
            End Set
        End Property
        Public Property Modified() As Boolean
            Get
                Return Me._Modified
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Modified = Value
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return Me._Optimize
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Optimize = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines the <b>Padding</b> for the <b>Value</b> based on a <b>.MaxLength</b>.
        ''' </summary>
        Public Property Padding() As [Enum].Padding
            Get
                Return Me._Padding
            End Get
            Set(ByVal Value As [Enum].Padding)
                If Not IsNothing(Value) AndAlso (Value = [Enum].Padding.Left _
                                                    Or Value = [Enum].Padding.NotSet _
                                                    Or Value = [Enum].Padding.Right) Then _
                    Me._Padding = Value
            End Set
        End Property
        Public Property ShowWarning() As Boolean
            Get
                Return Me._ShowWarning
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._ShowWarning = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines the <b>Value</b>.
        ''' </summary>
        Public Property Value() As String
            Get
                Return Me._Value
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Value = Value
            End Set
        End Property
        Public Property Verify() As Boolean
            Get
                Return Me._Verify
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Verify = Value
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal FileID As String)
            Me.New()
            Me.FileID = FileID
        End Sub
        ''' <summary>
        ''' The base constructor and the lines below both set Name, Description, Units and Type.
        ''' DefaultValue is set before Value, so a new field starts at its default; for example
        ''' DefaultValue "10" gives Value "10".
        ''' </summary>
        Public Sub New(ByVal FileID As String, ByVal ControlType As [Enum].Control, ByVal Name As String, ByVal Description As String, ByVal Units As String, ByVal Type As [Enum].Type, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Padding As [Enum].Padding)
            MyBase.New(Name, Description, Units, Type)
            Me.FileID = FileID
            Me.ControlType = ControlType
            Me.Name = Name
            Me.Description = Description
            Me.Units = Units
            Me.Type = Type
            Me.DefaultValue = DefaultValue
            Me.MaxLength = MaxLength
            Me.Padding = Padding
            Me.Value = Me.DefaultValue
        End Sub
        ''' <summary>
        ''' Range is read-only, so the given range's List reference and Type are copied into this
        ''' field's own Range object instead of replacing it.
        ''' </summary>
        Public Sub New(ByVal FileID As String, ByVal ControlType As [Enum].Control, ByVal Name As String, ByVal Description As String, ByVal Units As String, ByVal Type As [Enum].Type, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Padding As [Enum].Padding, ByVal Verify As Boolean, ByVal Range As Definition.Range)
            Me.New(FileID, ControlType, Name, Description, Units, Type, DefaultValue, MaxLength, Padding)
            Me.Verify = Verify
            With Me.Range
                .List = Range.List
                .Type = Range.Type
            End With
        End Sub
        ''' <summary>
        ''' Bound and BoundName take the caller's lists by reference, so later changes to those
        ''' lists show up in this field.
        ''' </summary>
        Public Sub New(ByVal FileID As String, ByVal ControlType As [Enum].Control, ByVal Name As String, ByVal Description As String, ByVal Units As String, ByVal Type As [Enum].Type, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal Padding As [Enum].Padding, ByVal Verify As Boolean, ByVal Range As Definition.Range, ByVal Bound As List(Of String), ByVal BoundName As List(Of String))
            Me.New(FileID, ControlType, Name, Description, Units, Type, DefaultValue, MaxLength, Padding, Verify, Range)
            Me.Bound = Bound
            Me.BoundName = BoundName
        End Sub

        ''' <summary>
        '''   Resets all properties based on the item in the list.
        ''' </summary>
        Public Overloads Sub Reset(ByVal ID As String)
            ' The base reset runs first. The list properties are assigned by reference, so after a
            ' reset this field and the developer entry share the same BackupValue and Bound lists,
            ' and adding to one shows in the other. ID is not copied.
            MyBase.Reset(ID)
            With Store.Environment.DeveloperList(ID)
                Me.AllowContextMenu = .AllowContextMenu
                Me.BackupValue = .BackupValue
                Me.Bound = .Bound
                Me.ControlType = .ControlType
                Me.DynamicHelp = .DynamicHelp
                Me.DynamicHelpFormPosition = .DynamicHelpFormPosition
                Me.DynamicHelpLock = .DynamicHelpLock
                Me.FileID = .FileID
                Me.Modified = .Modified
                Me.Optimize = .Optimize
                Me.Padding = .Padding
                Me.ShowWarning = .ShowWarning
                Me.Value = .Value
                Me.Verify = .Verify
            End With
        End Sub
        ''' <summary>
        '''   Resets all properties based on the specified item.
        ''' </summary>
        Public Overloads Sub Reset(ByVal Field As Field)
            ' Same rules as Reset(ID): the base runs first, lists are shared with the source
            ' field, and ID stays unchanged.
            MyBase.Reset(Field)
            With Field
                Me.AllowContextMenu = .AllowContextMenu
                Me.BackupValue = .BackupValue
                Me.Bound = .Bound
                Me.ControlType = .ControlType
                Me.DynamicHelp = .DynamicHelp
                Me.DynamicHelpFormPosition = .DynamicHelpFormPosition
                Me.DynamicHelpLock = .DynamicHelpLock
                Me.FileID = .FileID
                Me.Modified = .Modified
                Me.Optimize = .Optimize
                Me.Padding = .Padding
                Me.ShowWarning = .ShowWarning
                Me.Value = .Value
                Me.Verify = .Verify
            End With
        End Sub

    End Class
#End Region

#Region " File Class "
    ''' <summary>
    ''' Describes one file of an environment: its name, format, header, the subroutine it belongs to
    ''' and whether it is read or written, plus a map of string entries.
    ''' </summary>
    Public Class File
        ''' <summary>
        ''' Lists <b>.File</b> objects.
        ''' </summary>
        Public Class Dictionary
            Inherits Dictionary(Of String, File)

            ''' <summary>
            '''   Gets or sets the file associated with <b>ID</b>.
            ''' </summary>
            Default Public Overloads Property Item(ByVal ID As String) As File
                Get
                    ' Reading an unknown ID adds a File built from that ID. For an empty key the
                    ' File constructor generates its own ID, so the stored key and the file's ID
                    ' then differ.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New File(ID))
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal File As File)
                    If Not IsNothing(File) Then MyBase.Item(ID) = File
                End Set
            End Property
        End Class

        Private _FileName As String = ""
        ''' <summary>
        ''' Defaults: Format "XML", Subroutine "Read", Read and Write True, Strict False.
        ''' </summary>
        Private _Format As String = "XML"
        Private _Header As String = ""
        Private _ID As String = ""
        ''' <summary>
        ''' Owned by the file and exposed read-only, so entries are added to it in place.
        ''' </summary>
        Private _Map As New Map.Dictionary
        Private _Read As Boolean = True
        Private _SourceFile As String = ""
        Private _Strict As Boolean = False
        Private _Subroutine As String = "Read"
        Private _Write As Boolean = True

        ''' <summary>
        '''   Defines <b>.FileName</b> for the <b>Subroutine</b>.
        ''' </summary>
        Public Property FileName() As String
            Get
                Return Me._FileName
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._FileName = Value
            End Set
        End Property
        Public Property Format() As String
            Get
                Return Me._Format
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Format = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines the <b>Header</b> for the <b>Subroutine</b>.
        ''' </summary>
        Public Property Header() As String
            Get
                Return Me._Header
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Header = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>.ID</b> for the <b>File</b> object in List linked to an <b>Environment</b>.
        ''' </summary>
        Public Property [ID]() As String
            Get
                Return Me._ID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ID = Value
            End Set
        End Property
        Public ReadOnly Property [Map]() As Map.Dictionary
            Get
                Return Me._Map
            End Get
        End Property
        ''' <summary>
        '''   Defines if <b>Subroutine</b> is used to <b>.Read</b> from the <b>.FileName</b>.
        ''' </summary>
        Public Property Read() As Boolean
            Get
                Return Me._Read
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Read = Value
            End Set
        End Property
        Public Property SourceFile() As String
            Get
                Return Me._SourceFile
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._SourceFile = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines if <b>Subroutine</b> is strictly parsed (Spacing based on 
        '''   <b>.Column</b> and <b>.LastChar</b>) or parsed by the <b>NextChar</b>.
        ''' </summary>
        Public Property Strict() As Boolean
            Get
                Return Me._Strict
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Strict = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines the <b>Subroutine</b> the <b>.FileName</b> belongs to.
        ''' </summary>
        Public Property [Subroutine]() As String
            Get
                Return Me._Subroutine
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Subroutine = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines if <b>Subroutine</b> is used to <b>.Write</b> to the <b>.FileName</b>.
        ''' </summary>
        Public Property Write() As Boolean
            Get
                Return Me._Write
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Write = Value
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal ID As String)
            ' The same generation as in Developer: an empty ID is replaced by a generated ID that
            ' is also not an environment key.
            If ID.Length = 0 Then
                Dim NewID As String = Definition.ID.Generate()
                Do Until Not Store.EnvironmentList.ContainsKey(NewID)
                    NewID = Definition.ID.Generate()
                Loop
                ID = NewID
            End If
            Me.ID = ID
        End Sub
        Public Sub New(ByVal ID As String, ByVal FileName As String)
            Me.New(ID)
            Me.FileName = FileName
        End Sub
        Public Sub New(ByVal ID As String, ByVal FileName As String, ByVal SourceFile As String)
            Me.New(ID, FileName)
            Me.SourceFile = SourceFile
        End Sub

        Public Sub Reset(ByVal ID As String)
            ' Copies only FileName, Format, Header, Read, Strict, Subroutine and Write from the
            ' entry in the current environment's FileList. ID, SourceFile and Map keep their
            ' values. An unknown ID first creates a default File in that list.
            With Store.Environment.FileList(ID)
                Me.FileName = .FileName
                Me.Format = .Format
                Me.Header = .Header
                Me.Read = .Read
                Me.Strict = .Strict
                Me.Subroutine = .Subroutine
                Me.Write = .Write
            End With
        End Sub
        Public Sub Reset(ByVal File As File)
            ' Same fields as Reset(ID), taken from the given file. ID, SourceFile and Map are left
            ' as they are.
            With File
                Me.FileName = .FileName
                Me.Format = .Format
                Me.Header = .Header
                Me.Read = .Read
                Me.Strict = .Strict
                Me.Subroutine = .Subroutine
                Me.Write = .Write
            End With
        End Sub

    End Class
#End Region

#Region " Map Class "
    Public Class Map
        ''' <summary>
        ''' Maps string keys to string values.
        ''' </summary>
        Public Class Dictionary
            Inherits Dictionary(Of String, String)

            Default Public Overloads Property Item(ByVal ID As String) As String
                Get
                    ' Reading an unknown key adds it with Nothing and returns Nothing.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, Nothing)
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal Value As String)
                    ' Unlike the other collections here, the setter has no Nothing check, so a key
                    ' can be set to Nothing.
                    MyBase.Item(ID) = Value
                End Set
            End Property
        End Class
    End Class
#End Region

#Region " ID Class "
    Public Class ID
        ''' <summary>
        ''' One shared Random instance serves every call, so IDs generated in quick succession come
        ''' from one sequence and do not reuse a seed.
        ''' </summary>
        Private Shared _Random As New Random

        Public Shared Function Generate() As String
            ' IDs take the form "&_" followed by a non-negative random integer. The loop retries
            ' until the ID is not a key of the current environment's developer list, so the result
            ' depends on which environment Store points to.
            Dim NewID As String = "&_" & _Random.Next.ToString
            Do Until Not Store.Environment.DeveloperList.ContainsKey(NewID)
                NewID = "&_" & _Random.Next.ToString
            Loop
            Return NewID
        End Function

    End Class
#End Region

#Region " Message Class "
    ''' <summary>
    '''     Creates messages per source.
    ''' </summary>
    Public Class Message
        ''' <summary>
        ''' Messages keyed by source. The indexer is read-only, so an entry is changed through the
        ''' Message it returns and never replaced.
        ''' </summary>
        Public Class Dictionary
            Inherits Dictionary(Of String, Message)

            Default Public Overloads ReadOnly Property Item(ByVal ID As String) As Message
                Get
                    ' An unknown key gets a new Message with the generic default text and an empty
                    ' Preference, so every lookup returns a usable message.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New Message)
                    Return MyBase.Item(ID)
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Used until a non-Nothing message is assigned.
        ''' </summary>
        Private _Message As String = "An error has occurred."
        Private _Preference As String = ""

        Public Property [Message]() As String
            Get
                Return Me._Message
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Message = Value
            End Set
        End Property
        Public Property Preference() As String
            Get
                Return Me._Preference
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Preference = Value
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal Message As String)
            Me.Message = Message
        End Sub
        Public Sub New(ByVal Message As String, ByVal Preference As String)
            Me.Message = Message
            Me.Preference = Preference
        End Sub

    End Class
#End Region

#Region " Optimizer Class "
    Public Class Optimizer
        ''' <summary>
        ''' Optimizers keyed by ID. Setting.OptimizerID and Environment.PreferredOptimizer accept
        ''' only keys that already exist here.
        ''' </summary>
        Public Class Dictionary
            Inherits Dictionary(Of String, Optimizer)

            Default Public Overloads Property Item(ByVal ID As String) As Optimizer
                Get
                    ' Reading an unknown ID adds an Optimizer built with that ID and empty Name
                    ' and SourceFile.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New Optimizer(ID))
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal Optimizer As Optimizer)
                    If Not IsNothing(Optimizer) Then MyBase.Item(ID) = Optimizer
                End Set
            End Property
        End Class

        Private _ID As String = ""
        Private _Name As String = ""
        Private _SourceFile As String = ""

        Public Property [ID]() As String
            Get
                Return Me._ID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ID = Value
            End Set
        End Property
        Public Property Name() As String
            Get
                Return Me._Name
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Name = Value
            End Set
        End Property
        Public Property SourceFile() As String
            Get
                Return Me._SourceFile
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._SourceFile = Value
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal ID As String)
            Me.ID = ID
        End Sub
        Public Sub New(ByVal ID As String, ByVal SourceFile As String)
            Me.New(ID)
            Me.SourceFile = SourceFile
        End Sub
        Public Sub New(ByVal ID As String, ByVal SourceFile As String, ByVal Name As String)
            Me.New(ID, SourceFile)
            Me.Name = Name
        End Sub

    End Class
#End Region

#Region " Parameter Class "
    ''' <summary>
    ''' Base of Field and Developer. It holds the description, type, limits, range and bound names
    ''' of a value.
    ''' </summary>
    Public Class Parameter

        ''' <summary>
        ''' Lists <b>.Parameter</b> objects.
        ''' </summary>
        Public Class Dictionary
            Inherits Dictionary(Of String, Parameter)

            Default Public Overloads Property Item(ByVal ID As String) As Parameter
                Get
                    ' New Parameter(ID) stores the key in ParameterID, since Parameter has no
                    ' separate ID property.
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New Parameter(ID))
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal Parameter As Parameter)
                    If Not IsNothing(Parameter) Then MyBase.Item(ID) = Parameter
                End Set
            End Property
        End Class

        Private _AllowNothing As Boolean = False
        Private _BoundName As New List(Of String)
        Private _DefaultValue As String = ""
        Private _Description As String = ""
        Private _Format As String = ""
        ''' <summary>
        ''' MaxLength starts at 32767 until a constructor or setter gives another value.
        ''' </summary>
        Private _MaxLength As Integer = 32767
        Private _Name As String = ""
        Private _ParameterID As String = ""
        ''' <summary>
        ''' Owned by the parameter and exposed read-only. Constructors and Reset copy values into it
        ''' instead of replacing it.
        ''' </summary>
        Private _Range As New Definition.Range
        Private _Type As [Enum].Type = [Enum].Type.String
        Private _Units As String = ""

        Public Property AllowNothing() As Boolean
            Get
                Return Me._AllowNothing
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._AllowNothing = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines a list of strings used for a combobox or checkboxlist.
        ''' </summary>
        Public Property [BoundName]() As List(Of String)
            Get
                Return Me._BoundName
            End Get
            Set(ByVal Value As List(Of String))
                ' Stores the reference that is passed in, so the caller's list and this parameter
                ' share one list. Nothing is ignored.
                If Not IsNothing(Value) Then _
                    Me._BoundName = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>DefaultValue</b> for <b>Value</b>.
        ''' </summary>
        Public Property [DefaultValue]() As String
            Get
                Return Me._DefaultValue
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._DefaultValue = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>Description</b> for the <b>Field</b>.
        ''' </summary>
        Public Property [Description]() As String
            Get
                Return Me._Description
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Description = Value
            End Set
        End Property
        Public Property Format() As String
            Get
                Return Me._Format
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Format = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines the <b>MaxLength</b> for the <b>.Value</b>.
        ''' </summary>
        Public Property MaxLength() As Integer
            Get
                Return Me._MaxLength
            End Get
            Set(ByVal Value As Integer)
                If IsInteger(Value) Then _
                    Me._MaxLength = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>Name</b> for the <b>Field</b>.
        ''' </summary>
        Public Property [Name]() As String
            Get
                Return Me._Name
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Name = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>ParameterID</b> for the <b>Field</b>.
        ''' </summary>
        Public Property [ParameterID]() As String
            Get
                Return Me._ParameterID
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._ParameterID = Value
            End Set
        End Property
        Public ReadOnly Property Range() As Range
            Get
                Return Me._Range
            End Get
        End Property
        ''' <summary>
        '''   Defines the <b>Type</b> for <b>Value</b>, allowing for conversion.
        ''' </summary>
        Public Property [Type]() As [Enum].Type
            Get
                Return Me._Type
            End Get
            Set(ByVal Value As [Enum].Type)
                ' Only the five listed value types are stored; any other value is ignored.
                If Not IsNothing(Value) AndAlso _
                          (Value = [Enum].Type.Boolean _
                          Or Value = [Enum].Type.Char _
                          Or Value = [Enum].Type.Integer _
                          Or Value = [Enum].Type.Real _
                          Or Value = [Enum].Type.String) Then _
                    Me._Type = Value
            End Set
        End Property
        ''' <summary>
        '''   Defines <b>Units</b> for <b>.Value</b> when <b>.Type</b> equals Real.
        ''' </summary>
        Public Property [Units]() As String
            Get
                Return Me._Units
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Units = Value
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal ParameterID As String)
            Me.ParameterID = ParameterID
        End Sub
        Public Sub New(ByVal Name As String, ByVal Description As String, ByVal Units As String, ByVal Type As [Enum].Type)
            Me.Name = Name
            Me.Description = Description
            Me.Units = Units
            Me.Type = Type
        End Sub
        Public Sub New(ByVal Name As String, ByVal Description As String, ByVal Units As String, ByVal Type As [Enum].Type, ByVal DefaultValue As String, ByVal MaxLength As Integer)
            ' Sets the descriptive values through the shorter constructor first, then the default
            ' value and MaxLength.
            Me.New(Name, Description, Units, Type)
            Me.DefaultValue = DefaultValue
            Me.MaxLength = MaxLength
        End Sub
        Public Sub New(ByVal Name As String, ByVal Description As String, ByVal Units As String, ByVal Type As [Enum].Type, ByVal DefaultValue As String, ByVal MaxLength As Integer, ByVal AllowNothing As Boolean, ByVal BoundName As List(Of String), ByVal Range As Definition.Range)
            ' BoundName takes the caller's list by reference. The range's List reference and Type
            ' are copied into this parameter's own Range.
            Me.New(Name, Description, Units, Type, DefaultValue, MaxLength)
            Me.AllowNothing = AllowNothing
            Me.BoundName = BoundName
            With Me.Range
                .List = Range.List
                .Type = Range.Type
            End With
        End Sub

        Public Sub Reset(ByVal ID As String)
            ' The range is reset before the other values, and all of them come from the developer
            ' entry with this ID. Reading an unknown ID through the auto-creating list adds a
            ' default Developer and yields default values.
            Me.Range.Reset(ID)
            With Store.Environment.DeveloperList(ID)
                Me.AllowNothing = .AllowNothing
                Me.BoundName = .BoundName
                Me.DefaultValue = .DefaultValue
                Me.Description = .Description
                Me.MaxLength = .MaxLength
                Me.Name = .Name
                Me.ParameterID = .ParameterID
                Me.Type = .Type
                Me.Units = .Units
            End With
        End Sub
        Public Sub Reset(ByVal Parameter As Parameter)
            With Parameter
                ' Range values are copied into this parameter's own Range. The List reference and
                ' BoundName end up shared with the source parameter.
                Me.Range.Reset(.Range)
                Me.AllowNothing = .AllowNothing
                Me.BoundName = .BoundName
                Me.DefaultValue = .DefaultValue
                Me.Description = .Description
                Me.MaxLength = .MaxLength
                Me.Name = .Name
                Me.ParameterID = .ParameterID
                Me.Type = .Type
                Me.Units = .Units
            End With
        End Sub

    End Class
#End Region

#Region " Range Class "
    ''' <summary>
    ''' A set of range values with a type telling how the list is read. It starts empty with
    ''' NoRangeSet.
    ''' </summary>
    Public Class Range
        Private _List As New List(Of String)
        Private _Type As [Enum].Range = [Enum].Range.NoRangeSet

        Public Property [List]() As List(Of String)
            Get
                Return Me._List
            End Get
            Set(ByVal Value As List(Of String))
                If Not IsNothing(Value) Then _
                    Me._List = Value
            End Set
        End Property
        Public Property [Type]() As [Enum].Range
            Get
                Return Me._Type
            End Get
            Set(ByVal Value As [Enum].Range)
                ' Only the five listed range types are stored; any other value is ignored.
                If Not IsNothing(Value) AndAlso _
                           (Value = [Enum].Range.Continuous _
                          Or Value = [Enum].Range.Discrete _
                          Or Value = [Enum].Range.GreaterThanOrEqualTo _
                          Or Value = [Enum].Range.LessThanOrEqualTo _
                          Or Value = [Enum].Range.NoRangeSet) Then _
                    Me._Type = Value
            End Set
        End Property

        Public Sub Reset(ByVal ID As String)
            With Store.Environment.DeveloperList(ID).Range
                ' Copies the List reference and Type from the developer entry with this ID, so
                ' both ranges then share one list.
                Me.List = .List
                Me.Type = .Type
            End With
        End Sub
        Public Sub Reset(ByVal Range As Range)
            With Range
                ' Same as Reset(ID), taken from the given range; the list is shared afterwards.
                Me.List = .List
                Me.Type = .Type
            End With
        End Sub

    End Class
#End Region

#Region " Setting Class "
    ''' <summary>
    ''' Application-wide settings held once in Definition.Store: the environment and optimizer
    ''' registries and their current selection, the control registry, messages, history and display
    ''' switches.
    ''' </summary>
    Public Class Setting

        Private _Administrator As String = "administrator@support.example"
        Private _Controls As New ControlList
        Private _Directory As String = ""
        Private _DynamicHelp As Boolean = True
        Private _Environment As New Environment
        Private _EnvironmentID As String = ""
        Private _EnvironmentList As New Environment.Dictionary
        Private _History As New List(Of String)
        Private _Icon As Icon = My.Resources.Icon_ICO
        Private _Lock As String = ""
        Private _LogScript As Boolean = False
        Private _MessageList As New Message.Dictionary
        Private _Name As String = "Marvel 1.1"
        Private _Optimize As Boolean = True
        Private _Optimizer As New Optimizer
        Private _OptimizerID As String = ""
        Private _OptimizerList As New Optimizer.Dictionary
        Private _Save As Boolean = True
        Private _ShowHelp As Boolean = True
        Private _ShowOptimize As Boolean = True
        Private _ShowRunModel As Boolean = True
        Private _Start As Boolean = True
        Private _Update As Boolean = True
        Private _Verify As Boolean = True
        Private _VerifyIcon As Icon = My.Resources.Icon_ICO
        Private _View As [Enum].ViewStyle = [Enum].ViewStyle.None

        Public Property Administrator() As String
            Get
                Return Me._Administrator
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Administrator = Value
            End Set
        End Property
        Public ReadOnly Property Controls() As ControlList
            Get
                Return Me._Controls
            End Get
        End Property
        ''' <summary>
        '''   Defines <b>Directory</b> for the installation of the application.
        ''' </summary>
        Public Property Directory() As String
            Get
                Return Me._Directory
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Directory = Value
            End Set
        End Property
        Public Property DynamicHelp() As Boolean
            Get
                Return Me._DynamicHelp
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._DynamicHelp = Value
            End Set
        End Property
        Public ReadOnly Property [Environment]() As Environment
            Get
                ' Looks up the current environment on every read through the auto-creating
                ' dictionary. If no valid EnvironmentID has been set yet, the entry stored under
                ' the default ID is returned and is created on first read.
                Return Me._EnvironmentList(EnvironmentID)
            End Get
        End Property
        ''' <summary>
        '''   Defines <b>ID</b> for the <b>Environment</b>.
        ''' </summary>
        Public Property [EnvironmentID]() As String
            Get
                Return Me._EnvironmentID
            End Get
            Set(ByVal Value As String)
                ' Accepts only IDs that already exist in EnvironmentList, so an environment must
                ' be added before it can be selected. Unknown IDs are ignored silently.
                If IsString(Value) AndAlso EnvironmentList.ContainsKey(Value) Then _
                    Me._EnvironmentID = Value
            End Set
        End Property
        Public ReadOnly Property [EnvironmentList]() As Environment.Dictionary
            Get
                Return Me._EnvironmentList
            End Get
        End Property
        Public Property History() As List(Of String)
            Get
                Return Me._History
            End Get
            Set(ByVal Value As List(Of String))
                ' Replaces the whole history list by reference; Nothing is ignored.
                If Not IsNothing(Value) Then _
                    Me._History = Value
            End Set
        End Property
        Public Property Icon() As Icon
            Get
                Return Me._Icon
            End Get
            Set(ByVal Value As Icon)
                If Not IsNothing(Value) Then _
                    Me._Icon = Value
            End Set
        End Property
        Public Property Lock() As String
            Get
                Return Me._Lock
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Lock = Value
            End Set
        End Property
        Public Property LogScript() As Boolean
            Get
                Return Me._LogScript
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._LogScript = Value
            End Set
        End Property
        Public ReadOnly Property MessageList() As Message.Dictionary
            Get
                Return Me._MessageList
            End Get
        End Property
        ''' <summary>
        '''   Defines <b>Name</b> for the application.
        ''' </summary>
        Public Property [Name]() As String
            Get
                Return Me._Name
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Name = Value
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return Me._Optimize
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Optimize = Value
            End Set
        End Property
        Public ReadOnly Property Optimizer() As Optimizer
            Get
                ' Resolved from the list by OptimizerID on each read, with the same auto-creating
                ' lookup as Environment.
                Return Me._OptimizerList(Me._OptimizerID)
            End Get
        End Property
        ''' <summary>
        '''   Defines <b>OptimizerID</b> for the <b>Optimizer</b>.
        ''' </summary>
        Public Property [OptimizerID]() As String
            Get
                Return Me._OptimizerID
            End Get
            Set(ByVal Value As String)
                ' Same rule as EnvironmentID: only IDs already registered in OptimizerList are
                ' accepted.
                If IsString(Value) AndAlso OptimizerList.ContainsKey(Value) Then _
                    Me._OptimizerID = Value
            End Set
        End Property
        Public ReadOnly Property [OptimizerList]() As Optimizer.Dictionary
            Get
                Return Me._OptimizerList
            End Get
        End Property
        Public Property Save() As Boolean
            Get
                Return Me._Save
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Save = Value
            End Set
        End Property
        Public Property ShowHelp() As Boolean
            Get
                Return Me._ShowHelp
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._ShowHelp = Value
            End Set
        End Property
        Public Property ShowOptimize() As Boolean
            Get
                Return Me._ShowOptimize
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._ShowOptimize = Value
            End Set
        End Property
        Public Property ShowRunModel() As Boolean
            Get
                Return Me._ShowRunModel
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._ShowRunModel = Value
            End Set
        End Property
        Public Property Start() As Boolean
            Get
                Return Me._Start
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Start = Value
            End Set
        End Property
        Public Property Update() As Boolean
            Get
                Return Me._Update
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Update = Value
            End Set
        End Property
        Public Property Verify() As Boolean
            Get
                Return Me._Verify
            End Get
            Set(ByVal Value As Boolean)
                If IsBoolean(Value) Then _
                    Me._Verify = Value
            End Set
        End Property
        Public Property VerifyIcon() As Icon
            Get
                Return Me._VerifyIcon
            End Get
            Set(ByVal Value As Icon)
                If Not IsNothing(Value) Then _
                    Me._VerifyIcon = Value
            End Set
        End Property
        Public Property View() As [Enum].ViewStyle
            Get
                Return Me._View
            End Get
            Set(ByVal Value As [Enum].ViewStyle)
                ' Only Classic, Developer and None are stored; any other value is ignored.
                If Not IsNothing(Value) AndAlso _
                          (Value = [Enum].ViewStyle.Classic _
                          Or Value = [Enum].ViewStyle.Developer _
                          Or Value = [Enum].ViewStyle.None) Then _
                    Me._View = Value
            End Set
        End Property

    End Class
#End Region

#Region " Verify Class "
    ''' <summary>
    ''' One verification result: the ID and text that were checked plus the errors found.
    ''' Verify.List groups results by key and drops empty ones through Clean.
    ''' </summary>
    Public Class Verify

#Region " Error Class "
        Public Class [Error]

            Public Class List
                Inherits List(Of [Error])

                ''' <summary>
                ''' Filters the list in place. The first pass drops entries with an empty message,
                ''' and also drops warnings when ShowWarning is False; it notes whether any
                ''' surviving entry is something other than a FriendlyMessage. If none is, the
                ''' second pass drops the friendly messages too, so they survive only next to
                ''' another entry.
                ''' </summary>
                Public Sub Clean(ByVal ShowWarning As Boolean)
                    Dim HasError As Boolean = False
                    For Index As Integer = 0 To Me.Count - 1
                        ' The For upper bound is fixed when the loop starts, so after removals
                        ' Index can reach past the current end; this exit stops the loop there.
                        If Index >= Me.Count Then Exit For
                        ' For example, with [Warning "w", FriendlyMessage "f"] and ShowWarning
                        ' False the warning is removed, nothing else remains, and the second pass
                        ' empties the list. With ShowWarning True the warning stays and keeps "f".
                        If Me.Item(Index).Message.Length = 0 OrElse (Not ShowWarning And Me.Item(Index).Type = [Enum].Error.Warning) Then
                            Me.RemoveAt(Index)
                            ' Steps back so that Next returns to the same position, which now
                            ' holds the element shifted down by the removal.
                            Index -= 1
                        ElseIf Not HasError And Not Me.Item(Index).Type = [Enum].Error.FriendlyMessage Then
                            HasError = True
                        End If
                    Next
                    If Not HasError Then
                        For Index As Integer = 0 To Me.Count - 1
                            If Index >= Me.Count Then Exit For
                            If Me.Item(Index).Type = [Enum].Error.FriendlyMessage Then
                                Me.RemoveAt(Index)
                                Index -= 1
                            End If
                        Next
                    End If
                End Sub
            End Class

            Private _Message As String = ""
            Private _Type As [Enum].Error = [Enum].Error.Bad

            Public Property Message() As String
                Get
                    Return Me._Message
                End Get
                Set(ByVal Value As String)
                    If IsString(Value) Then _
                        Me._Message = Value
                End Set
            End Property
            ''' <summary>
            ''' Read-only, so the type is fixed by the constructor and defaults to Bad.
            ''' </summary>
            Public ReadOnly Property [Type]() As [Enum].Error
                Get
                    Return Me._Type
                End Get
            End Property

            Public Sub New(ByVal Message As String)
                Me.Message = Message
            End Sub
            Public Sub New(ByVal Message As String, ByVal Type As [Enum].Error)
                Me.New(Message)
                Me._Type = Type
            End Sub

        End Class
#End Region

#Region " Label Class "
        ''' <summary>
        ''' A label that shows one verification message, styled by its error type. The attribute
        ''' keeps it out of the designer toolbox.
        ''' </summary>
        <System.ComponentModel.ToolboxItem(False)> _
        Public Class Label
            Inherits MarginedLabel

            Private _Type As [Enum].Error = [Enum].Error.Bad

            ''' <summary>
            ''' Styling is applied when the control's layout is first set up inside its container,
            ''' after the constructor has stored the type. The anchor makes the label stretch across
            ''' its parent's width.
            ''' </summary>
            Protected Overrides Sub InitLayout()
                MyBase.InitLayout()

                Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

                ' Severe and Warning messages are shown bold with a hand cursor. Other types keep
                ' the inherited font and cursor until the type switch below changes them.
                If Me.Clickable Then
                    Me.Cursor = Cursors.Hand
                    Me.Font = New Font(MyBase.Font, FontStyle.Bold)
                Else
                    Me.Cursor = MyBase.Cursor
                    Me.Font = MyBase.Font
                End If

                ' Bad and Severe share the same color values.
                Select Case Me._Type
                    Case [Enum].Error.Bad
                        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
                    Case [Enum].Error.FriendlyMessage
                        ' Friendly messages are made bold even though they are not clickable.
                        Me.Font = New Font(MyBase.Font, FontStyle.Bold)
                        Me.ForeColor = Drawing.Color.Teal
                    Case [Enum].Error.Good
                        ' Good gets a hand cursor while Clickable stays False for it.
                        Me.Cursor = Cursors.Hand
                        Me.ForeColor = Drawing.Color.ForestGreen
                    Case [Enum].Error.Severe
                        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
                    Case [Enum].Error.Warning
                        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
                End Select
            End Sub

            ''' <summary>
            ''' Stores the text and type. The visual styling waits for InitLayout.
            ''' </summary>
            Public Sub New(ByVal Text As String, ByVal Type As [Enum].Error)
                Me.Text = Text
                Me._Type = Type
            End Sub

            Public ReadOnly Property Clickable() As Boolean
                Get
                    ' True only for Severe and Warning.
                    Return Me._Type = [Enum].Error.Severe Or Me._Type = [Enum].Error.Warning
                End Get
            End Property


        End Class
#End Region

#Region " List Class "
        ''' <summary>
        ''' Verification results keyed by string. Reading an unknown key adds an empty Verify, and
        ''' Nothing assignments are ignored.
        ''' </summary>
        Public Class List
            Inherits Dictionary(Of String, Verify)

            Default Public Overloads Property Item(ByVal ID As String) As Verify
                Get
                    If Not Me.ContainsKey(ID) Then Me.Add(ID, New Verify)
                    Return MyBase.Item(ID)
                End Get
                Set(ByVal Verify As Verify)
                    If Not IsNothing(Verify) Then _
                        MyBase.Item(ID) = Verify
                End Set
            End Property

            Public Shadows ReadOnly Property Keys() As List(Of String)
                Get
                    ' Returns a new list copy of the keys on every read. This allows access by
                    ' position and stays valid while entries are removed from the dictionary.
                    Return New List(Of String)(MyBase.Keys)
                End Get
            End Property

            ''' <summary>
            ''' Cleans each result's error list, then removes every result left with no errors. For
            ''' example, a result holding only a warning disappears when ShowWarning is False.
            ''' </summary>
            Public Sub Clean(ByVal ShowWarning As Boolean)
                For Index As Integer = 0 To Me.Count - 1
                    ' The loop bound is fixed at the start, so this exits once removals have
                    ' shortened the dictionary.
                    If Index > Me.Count - 1 Then Exit For
                    ' Keys is read again for each access, so the index refers to the current set
                    ' of keys after any earlier removal.
                    Me.Item(Me.Keys(Index)).ErrorList.Clean(ShowWarning)
                    If Me.Item(Me.Keys(Index)).ErrorList.Count = 0 Then
                        Me.Remove(Me.Keys(Index))
                        ' Steps back so the next pass examines the key that now occupies this
                        ' position in the fresh key list.
                        Index -= 1
                    End If
                Next
            End Sub

        End Class
#End Region

        ''' <summary>
        ''' The error list is owned by this result and exposed read-only, so errors are added to it
        ''' in place.
        ''' </summary>
        Private _ErrorList As New [Error].List
        Private _ID As String = ""
        Private _Value As String = ""

        Public ReadOnly Property ErrorList() As [Error].List
            Get
                Return Me._ErrorList
            End Get
        End Property
        ''' <summary>
        ''' Read-only; it is set only by the two-argument constructor and stays "" otherwise.
        ''' </summary>
        Public ReadOnly Property [ID]() As String
            Get
                Return Me._ID
            End Get
        End Property
        Public Property Value() As String
            Get
                Return Me._Value
            End Get
            Set(ByVal Value As String)
                If IsString(Value) Then _
                    Me._Value = Value
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal ID As String, ByVal Text As String)
            ' The ID is written to the field directly because the property has no setter. Text
            ' goes through the Value setter, so Nothing leaves Value at "".
            Me._ID = ID
            Me.Value = Text
        End Sub

    End Class
#End Region

End Class
