' Holds the settings and results of an external optimization run in one shared Setting object, and
' moves them between that object and two tab-delimited text files. Read.OstInTXT parses the input
' file into a fresh Setting that replaces OSTRICH.Store. It then calls Read.OstOutputTXT, which
' copies parameter, observation and fit statistics from the output file into that same Store when
' the file exists. Write.OstInTXT goes the other way and rebuilds the input file line by line from
' whatever Store holds, using the keywords and field layouts that the reader matches. Most of the
' classes are plain holders with defaults whose setters skip Nothing or defer to Definition
' helpers. Keyed lookups on Setting create entries on first use, but the parameter lists do so
' only for names registered in Definition.Store.Environment.DeveloperList.
Namespace Marvel
Public Class OSTRICH
    ''' <summary>
    ''' The single shared settings object that Read and Write work on. Read.OstInTXT assigns a new
    ''' instance, so any code that kept a reference to the previous Store, or to a list or
    ''' sub-object inside it, goes on seeing the old values after a reload.
    ''' </summary>
    Public Shared Store As New Setting
    ''' <summary>
    ''' Resolved with GetFullPath against the process's current working directory, not the
    ''' application folder, so the result changes if the current directory changes. The path is
    ''' built, not checked, so the file may not exist.
    ''' </summary>
    Public Shared ReadOnly Property OstrichPath() As String
        Get
            Return System.IO.Path.GetFullPath(System.IO.Path.Combine("..", "ostrich", "Ostrich.exe"))
        End Get
    End Property
    ''' <summary>
    ''' Resolved the same way as OstrichPath and points at the second executable in the same sibling
    ''' folder, so it shares that property's dependence on the current directory.
    ''' </summary>
    Public Shared ReadOnly Property VisualOstrichPath() As String
        Get
            Return System.IO.Path.GetFullPath(System.IO.Path.Combine("..", "ostrich", "VisualOstrich.exe"))
        End Get
    End Property
    ''' <summary>
    ''' Inserts the position of FileID among the keys of Definition.Store.Environment.FileList,
    ''' followed by a dot, after the first character of ID. For example, ID "P7" and a FileID at
    ''' position 2 give "P2.7". A FileID that is not in the list has position -1, giving "P-1.7". ID
    ''' needs at least one character, otherwise Insert throws.
    ''' </summary>
    Public Shared Function GetID(ByVal FileID As String, ByVal ID As String) As String
        Return ID.Insert(1, Definition.Store.Environment.FileList.Keys.ToList.IndexOf(FileID).ToString + ".")
    End Function

#Region "Classes"
    ''' <summary>
    ''' Root of the settings tree. Each list is exposed twice: a parameterless property returns the
    ''' live dictionary, and a keyed overload returns one entry, creating and storing it when
    ''' missing. An empty key gets a new detached object whose changes are lost. A Nothing key
    ''' throws on Key.Length. Because VB's And evaluates both sides, the registration test in the
    ''' parameter-list overloads runs even for an empty key.
    ''' </summary>
    Class Setting
        Private _Algorithm As New Algorithm
        Private _CheckSensitivities As Boolean = False
        Private _CombinatorialParamList As New Dictionary(Of String, CombinatorialParam)
        Private _Delimiter As Char = vbTab
        Private _DeveloperList As New Dictionary(Of String, Definition.Developer)
        Private _ExtraFileList As New List(Of String)
        Private _FilePairList As New Dictionary(Of String, FilePair)
        Private _FiniteDifference As New FiniteDifference
        Private _IntegerParamList As New Dictionary(Of String, IntegerParam)
        Private _MathAndStats As New MathAndStats
        ''' <summary>
        ''' Evaluated each time a Setting is built, including the fresh one that Read.OstInTXT
        ''' creates. An input file without a ModelExecutable line therefore keeps whatever
        ''' executable the environment names at load time.
        ''' </summary>
        Private _ModelExecutable As String = Definition.Store.Environment.Executable
        Private _ModelSubdir As String = "."
        ''' <summary>
        ''' Copied verbatim into the ObjectiveFunction line of the written file; no check on the
        ''' name is made here.
        ''' </summary>
        Private _ObjectiveFunction As String = "WSSE"
        Private _ObservationList As New Dictionary(Of String, Observation)
        ''' <summary>
        ''' Both file names are read-only and relative to Definition.Store.Directory, so Read and
        ''' Write always use these two names.
        ''' </summary>
        Private _OstInTXT As String = "ostIn.txt"
        Private _OstOutputTXT As String = "OstOutput0.txt"
        Private _Output As New Output
        ''' <summary>
        ''' Set by Read.OstOutputTXT: False when the output file is absent, True only after the file
        ''' has been parsed to the end.
        ''' </summary>
        Private _OutputExists As Boolean = False
        Private _ParallelModelExec As Boolean = False
        Private _ParamList As New Dictionary(Of String, Param)
        ''' <summary>
        ''' Compared upper-cased in Write.OstInTXT to pick which algorithm section to emit; this
        ''' default produces a BeginLevMar block.
        ''' </summary>
        Private _ProgramType As String = "Levenberg-Marquardt"
        ''' <summary>
        ''' Written as the RandomSeed line of every generated file, so the default 0 appears even
        ''' when no seed was ever set.
        ''' </summary>
        Private _Seed As Double = 0

        Public ReadOnly Property Algorithm() As Algorithm
            Get
                Return _Algorithm
            End Get
        End Property
        Public Property CheckSensitivities() As Boolean
            Get
                Return _CheckSensitivities
            End Get
            Set(ByVal value As Boolean)
                ' The Definition.IsBoolean test decides whether the assignment happens; the value
                ' is kept as it was when the test rejects.
                If Definition.IsBoolean(value) Then _CheckSensitivities = value
            End Set
        End Property
        Public ReadOnly Property CombinatorialParamList() As Dictionary(Of String, CombinatorialParam)
            Get
                Return _CombinatorialParamList
            End Get
        End Property
        ''' <summary>
        ''' Creates and stores an entry only when the key is also in
        ''' Definition.Store.Environment.DeveloperList. For example, with "K1" registered, the first
        ''' call stores a new CombinatorialParam and later calls return that same object. With "K1"
        ''' unregistered, every call returns a new detached object.
        ''' </summary>
        Public ReadOnly Property CombinatorialParamList(ByVal Key As String) As CombinatorialParam
            Get
                If Key.Length > 0 And Definition.Store.Environment.DeveloperList.ContainsKey(Key) Then
                    If Not _CombinatorialParamList.ContainsKey(Key) Then _CombinatorialParamList(Key) = New CombinatorialParam
                    Return _CombinatorialParamList(Key)
                Else
                    Return New CombinatorialParam
                End If
            End Get
        End Property
        Public ReadOnly Property Delimiter() As Char
            Get
                Return _Delimiter
            End Get
        End Property 'cannot changed 
        Public ReadOnly Property DeveloperList() As Dictionary(Of String, Definition.Developer)
            Get
                Return _DeveloperList
            End Get
        End Property
        ''' <summary>
        ''' Unlike the parameter lists, this overload accepts and stores any non-empty key. This
        ''' dictionary belongs to the Setting and is separate from
        ''' Definition.Store.Environment.DeveloperList, which gates the parameter lookups.
        ''' </summary>
        Public ReadOnly Property DeveloperList(ByVal Key As String) As Definition.Developer
            Get
                If Key.Length > 0 Then
                    If Not _DeveloperList.ContainsKey(Key) Then _DeveloperList(Key) = New Definition.Developer
                    Return _DeveloperList(Key)
                Else
                    Return New Definition.Developer
                End If
            End Get
        End Property
        Public ReadOnly Property ExtraFileList() As List(Of String)
            Get
                Return _ExtraFileList
            End Get
        End Property
        Public ReadOnly Property FilePairList() As Dictionary(Of String, FilePair)
            Get
                Return _FilePairList
            End Get
        End Property
        ''' <summary>
        ''' Keys are the target names taken from the second field of a FilePairs line. Read creates
        ''' the entry here the first time a target appears and then sets its Template.
        ''' </summary>
        Public ReadOnly Property FilePairList(ByVal Key As String) As FilePair
            Get
                If Key.Length > 0 Then
                    If Not _FilePairList.ContainsKey(Key) Then _FilePairList(Key) = New FilePair
                    Return _FilePairList(Key)
                Else
                    Return New FilePair
                End If
            End Get
        End Property
        Public ReadOnly Property FiniteDifference() As FiniteDifference
            Get
                Return _FiniteDifference
            End Get
        End Property
        Public ReadOnly Property IntegerParamList() As Dictionary(Of String, IntegerParam)
            Get
                Return _IntegerParamList
            End Get
        End Property
        ''' <summary>
        ''' Uses the same registration rule as CombinatorialParamList(Key), so an IntegerParams line
        ''' whose name is not registered in the environment's DeveloperList is dropped on reading.
        ''' </summary>
        Public ReadOnly Property IntegerParamList(ByVal Key As String) As IntegerParam
            Get
                If Key.Length > 0 And Definition.Store.Environment.DeveloperList.ContainsKey(Key) Then
                    If Not _IntegerParamList.ContainsKey(Key) Then _IntegerParamList(Key) = New IntegerParam
                    Return _IntegerParamList(Key)
                Else
                    Return New IntegerParam
                End If
            End Get
        End Property
        Public ReadOnly Property MathAndStats() As MathAndStats
            Get
                Return _MathAndStats
            End Get
        End Property
        Public Property ModelExecutable() As String
            Get
                Return _ModelExecutable
            End Get
            Set(ByVal value As String)
                ' A Nothing assignment leaves the previous path in place. An empty string is
                ' accepted here, although Read only ever assigns non-empty values.
                If Not IsNothing(value) Then _ModelExecutable = value
            End Set
        End Property
        Public Property ModelSubdir() As String
            Get
                Return _ModelSubdir
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ModelSubdir = value
            End Set
        End Property
        Public Property ObjectiveFunction() As String
            Get
                Return _ObjectiveFunction
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ObjectiveFunction = value
            End Set
        End Property
        Public ReadOnly Property ObservationList() As Dictionary(Of String, Observation)
            Get
                Return _ObservationList
            End Get
        End Property
        ''' <summary>
        ''' Creates an entry for any non-empty key. This lets Read.OstOutputTXT add observations
        ''' that appear only in the residual table of the output file.
        ''' </summary>
        Public ReadOnly Property ObservationList(ByVal Key As String) As Observation
            Get
                If Key.Length > 0 Then
                    If Not _ObservationList.ContainsKey(Key) Then _ObservationList(Key) = New Observation
                    Return _ObservationList(Key)
                Else
                    Return New Observation
                End If
            End Get
        End Property
        Public ReadOnly Property OstInTXT() As String
            Get
                Return _OstInTXT
            End Get
        End Property
        Public ReadOnly Property OstOutputTXT() As String
            Get
                Return _OstOutputTXT
            End Get
        End Property
        Public ReadOnly Property Output() As Output
            Get
                Return _Output
            End Get
        End Property
        Public Property OutputExists() As Boolean
            Get
                Return _OutputExists
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _OutputExists = value
            End Set
        End Property
        Public Property ParallelModelExec() As Boolean
            Get
                Return _ParallelModelExec
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _ParallelModelExec = value
            End Set
        End Property
        Public ReadOnly Property ParamList() As Dictionary(Of String, Param)
            Get
                Return _ParamList
            End Get
        End Property
        ''' <summary>
        ''' The registration gate affects both readers: Params lines, and sensitivity,
        ''' confidence-interval and standard-error values for names not registered in the
        ''' environment's DeveloperList, all land on a discarded Param.
        ''' </summary>
        Public ReadOnly Property ParamList(ByVal Key As String) As Param
            Get
                If Key.Length > 0 And Definition.Store.Environment.DeveloperList.ContainsKey(Key) Then
                    If Not _ParamList.ContainsKey(Key) Then _ParamList(Key) = New Param
                    Return _ParamList(Key)
                Else
                    Return New Param
                End If
            End Get
        End Property
        Public Property ProgramType() As String
            Get
                Return _ProgramType
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ProgramType = value
            End Set
        End Property
        Public Property Seed() As Double
            Get
                Return _Seed
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Seed = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Holds one settings object per algorithm, created together with the Setting and never
    ''' replaced. Write.OstInTXT emits only the section that matches ProgramType.
    ''' </summary>
    Class Algorithm
        Private _BisectionAlgorithm As New BisectionAlgorithm
        Private _DDS As New DDS
        Private _FletcherReeves As New FletcherReeves
        Private _Genetic As New Genetic
        Private _GRID As New GRID
        Private _LevenbergMarquardt As New LevenbergMarquardt
        Private _OdSearch As New OdSearch
        Private _ParticleSwarm As New ParticleSwarm
        Private _Powell As New Powell
        Private _SimulatedAnnealing As New SimulatedAnnealing
        Private _SteepestDescent As New SteepestDescent

        Public ReadOnly Property BisectionAlgorithm() As BisectionAlgorithm
            Get
                Return _BisectionAlgorithm
            End Get
        End Property
        Public ReadOnly Property DDS() As DDS
            Get
                Return _DDS
            End Get
        End Property
        Public ReadOnly Property FletcherReeves() As FletcherReeves
            Get
                Return _FletcherReeves
            End Get
        End Property
        Public ReadOnly Property Genetic() As Genetic
            Get
                Return _Genetic
            End Get
        End Property
        Public ReadOnly Property GRID() As GRID
            Get
                Return _GRID
            End Get
        End Property
        Public ReadOnly Property LevenbergMarquardt() As LevenbergMarquardt
            Get
                Return _LevenbergMarquardt
            End Get
        End Property
        Public ReadOnly Property OdSearch() As OdSearch
            Get
                Return _OdSearch
            End Get
        End Property
        Public ReadOnly Property ParticleSwarm() As ParticleSwarm
            Get
                Return _ParticleSwarm
            End Get
        End Property
        Public ReadOnly Property Powell() As Powell
            Get
                Return _Powell
            End Get
        End Property
        Public ReadOnly Property SimulatedAnnealing() As SimulatedAnnealing
            Get
                Return _SimulatedAnnealing
            End Get
        End Property
        Public ReadOnly Property SteepestDescent() As SteepestDescent
            Get
                Return _SteepestDescent
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Read and written as the BisectionAlg section, whose keys are ConvergenceVal,
    ''' MaxInnerIterations and MaxOuterIterations.
    ''' </summary>
    Class BisectionAlgorithm
        Private _ConvergenceValue As Double = 0.000001
        Private _InnerIterations As Integer = 50
        Private _OuterIterations As Integer = 20

        Public Property ConvergenceValue() As Double
            Get
                Return _ConvergenceValue
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceValue = value
            End Set
        End Property
        Public Property InnerIterations() As Integer
            Get
                Return _InnerIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _InnerIterations = value
            End Set
        End Property
        Public Property OuterIterations() As Integer
            Get
                Return _OuterIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _OuterIterations = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Written as "key, type, count, val" separated by tabs, with the type in lower case. Count
    ''' defaults to 1 and Type to String.
    ''' </summary>
    Class CombinatorialParam
        Private _Count As Integer = 1
        Private _Optimize As Boolean = True
        Private _Type As [Enum].Type = [Enum].Type.String
        Private _Val As String = ""

        Public Property Count() As Integer
            Get
                Return _Count
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _Count = value
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Optimize = value
            End Set
        End Property
        Public Property Type() As [Enum].Type
            Get
                Return _Type
            End Get
            Set(ByVal value As [Enum].Type)
                ' Only the three listed members are accepted; any other value is ignored and the
                ' previous type is kept.
                If Not IsNothing(value) AndAlso (value = [Enum].Type.Integer Or value = [Enum].Type.Real Or value = [Enum].Type.String) Then _Type = value
            End Set
        End Property
        Public Property Val() As String
            Get
                Return _Val
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Val = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' UseInitialParamValues maps to either the UseInitialParamValues or the UseRandomParamValues
    ''' keyword. Reading only ever switches it off, which is enough because a fresh Setting starts
    ''' with it True.
    ''' </summary>
    Class DDS
        Private _MaxIterations As Integer = 100
        Private _PerturbationValue As Double = 0.5
        Private _UseInitialParamValues As Boolean = True

        Public Property MaxIterations() As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
        Public Property PerturbationValue() As Double
            Get
                Return _PerturbationValue
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _PerturbationValue = value
            End Set
        End Property
        Public Property UseInitialParamValues() As Boolean
            Get
                Return _UseInitialParamValues
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _UseInitialParamValues = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Carries the numeric value of one Param field, plus the two strings inherited from Field.
    ''' </summary>
    Class DoubleField
        Inherits Field
        Private _Value As Double = 0

        Public Property Value() As Double
            Get
                Return _Value
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Value = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Base class for DoubleField and StringField. Its two strings default to empty, and their
    ''' setters ignore Nothing.
    ''' </summary>
    Class Field
        Private _BackupValue As String = ""
        Private _DefaultValue As String = ""

        Public Property BackupValue() As String
            Get
                Return _BackupValue
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _BackupValue = value
            End Set
        End Property
        Public Property DefaultValue() As String
            Get
                Return _DefaultValue
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _DefaultValue = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' One template and target pair, stored under the target name and written as "template;target".
    ''' </summary>
    Class FilePair
        Private _Separator As String = vbTab
        Private _Template As String = ""
        'the separator should be perserved to tab, otherwise you will get file error
        Public ReadOnly Property Separator() As String
            Get
                Return _Separator
            End Get
        End Property
        Public Property Template() As String
            Get
                Return _Template
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Template = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Read from and written to the DiffType, DiffIncType and DiffIncrement lines of the
    ''' MathAndStats section, even though the values live outside the MathAndStats class.
    ''' </summary>
    Class FiniteDifference
        Private _DiffIncrement As Double = 0.01
        Private _DiffIncType As String = "value-relative"
        Private _DiffType As String = "forward"

        Public Property DiffIncrement() As Double
            Get
                Return _DiffIncrement
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _DiffIncrement = value
            End Set
        End Property
        Public Property DiffIncType() As String
            Get
                Return _DiffIncType
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _DiffIncType = value
            End Set
        End Property
        Public Property DiffType() As String
            Get
                Return _DiffType
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _DiffType = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Written as the FletchReevesAlg section, which is always followed by a 1dSearch section.
    ''' </summary>
    Class FletcherReeves
        Private _ConvergenceVal As Double = 0.000001
        Private _MaxIterations As Integer = 20

        Public Property ConvergenceVal() As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MaxIterations() As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Defaults for a genetic search. Each integer setter keeps the old value when
    ''' Definition.IsInteger rejects the new one.
    ''' </summary>
    Class Genetic
        Private _ConvergenceVal As Double = 0.0001
        Private _MutationRate As Double = 0.05
        Private _NumGenerations As Integer = 10
        Private _PopulationSize As Integer = 50
        Private _Survivors As Integer = 1

        Public Property ConvergenceVal() As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MutationRate() As Double
            Get
                Return _MutationRate
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _MutationRate = value
            End Set
        End Property
        Public Property NumGenerations() As Integer
            Get
                Return _NumGenerations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _NumGenerations = value
            End Set
        End Property
        Public Property PopulationSize() As Integer
            Get
                Return _PopulationSize
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _PopulationSize = value
            End Set
        End Property
        Public Property Survivors() As Integer
            Get
                Return _Survivors
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _Survivors = value
            End Set
        End Property
    End Class
    Class GRID
    End Class
    ''' <summary>
    ''' Written as name, initial value, lower bound and upper bound, all integers that default to 0.
    ''' Optimize is held here but is not part of the written line.
    ''' </summary>
    Class IntegerParam
        Private _InitVal As Integer = 0
        Private _LowBnd As Integer = 0
        Private _Optimize As Boolean = True
        Private _UprBnd As Integer = 0

        Public Property InitVal() As Integer
            Get
                Return _InitVal
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _InitVal = value
            End Set
        End Property
        Public Property LowBnd() As Integer
            Get
                Return _LowBnd
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _LowBnd = value
            End Set
        End Property
        Public Property Optimize() As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Optimize = value
            End Set
        End Property
        Public Property UprBnd() As Integer
            Get
                Return _UprBnd
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _UprBnd = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Shared by the Levenberg-Marquardt and GML-MS program types, which both write it as the
    ''' LevMar section. MaxLambdas is stored as a Double, but the reader validates and converts it
    ''' as an integer.
    ''' </summary>
    Class LevenbergMarquardt
        Private _AlgorithmConvergenceValue As Double = 0.0001
        Private _InitialLambda As Double = 10.0
        Private _LambdaPhiRatio As Double = 0.3
        Private _LambdaRelReduction As Double = 0.01
        Private _LambdaScaleFactor As Double = 1.1
        Private _MaxIterations As Integer = 30
        Private _MaxLambdas As Double = 10.0
        Private _MoveLimit As Double = 0.1
        Private _MultiStart As Integer = 1

        Public Property AlgorithmConvergenceValue() As Double
            Get
                Return _AlgorithmConvergenceValue
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _AlgorithmConvergenceValue = value
            End Set
        End Property
        Public Property InitialLambda() As Double
            Get
                Return _InitialLambda
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _InitialLambda = value
            End Set
        End Property
        Public Property LambdaPhiRatio() As Double
            Get
                Return _LambdaPhiRatio
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _LambdaPhiRatio = value
            End Set
        End Property
        Public Property LambdaRelReduction() As Double
            Get
                Return _LambdaRelReduction
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _LambdaRelReduction = value
            End Set
        End Property
        Public Property LambdaScaleFactor() As Double
            Get
                Return _LambdaScaleFactor
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _LambdaScaleFactor = value
            End Set
        End Property
        Public Property MaxIterations() As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
        Public Property MaxLambdas() As Double
            Get
                Return _MaxLambdas
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _MaxLambdas = value
            End Set
        End Property
        Public Property MoveLimit() As Double
            Get
                Return _MoveLimit
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _MoveLimit = value
            End Set
        End Property
        Public Property MultiStart() As Integer
            Get
                Return _MultiStart
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _MultiStart = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Each flag maps to one keyword line in the MathAndStats section. Six flags default to True
    ''' for a new Setting, but Read.OstInTXT clears those six right after creating its Setting.
    ''' After a load, therefore, exactly the flag keywords present in the file are on.
    ''' </summary>
    Class MathAndStats
        Private _Beale As Boolean = False
        Private _CI_Pct As Double = 95.0
        Private _Confidence As Boolean = True
        Private _CooksD As Boolean = False
        Private _CorrCoeff As Boolean = True
        Private _DFBETAS As Boolean = False
        Private _DurbinWatson As Boolean = False
        Private _ExcludeInsensitiveObservations As Boolean = False
        Private _ExcludeInsensitiveParameters As Boolean = False
        Private _Linssen As Boolean = False
        Private _Matrices As Boolean = False
        Private _MMRI As Boolean = False
        Private _NormPlot As Boolean = True
        Private _RunsTest As Boolean = False
        Private _Sensitivity As Boolean = True
        Private _StdDev As Boolean = True
        Private _StdErr As Boolean = True

        Public Property Beale() As Boolean
            Get
                Return _Beale
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Beale = value
            End Set
        End Property
        ''' <summary>
        ''' Read-only and never taken from the file, so every written file asks for 95 percent
        ''' intervals. This matches the "Linear Confidence Intervals (95.00%)" header that
        ''' Read.OstOutputTXT looks for.
        ''' </summary>
        Public ReadOnly Property CI_Pct() As Double
            Get
                Return _CI_Pct
            End Get
        End Property
        Public Property Confidence() As Boolean
            Get
                Return _Confidence
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Confidence = value
            End Set
        End Property
        Public Property CooksD() As Boolean
            Get
                Return _CooksD
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _CooksD = value
            End Set
        End Property
        Public Property CorrCoeff() As Boolean
            Get
                Return _CorrCoeff
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _CorrCoeff = value
            End Set
        End Property
        Public Property DFBETAS() As Boolean
            Get
                Return _DFBETAS
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _DFBETAS = value
            End Set
        End Property
        Public Property DurbinWatson() As Boolean
            Get
                Return _DurbinWatson
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _DurbinWatson = value
            End Set
        End Property
        Public Property ExcludeInsensitiveObservations() As Boolean
            Get
                Return _ExcludeInsensitiveObservations
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _ExcludeInsensitiveObservations = value
            End Set
        End Property
        Public Property ExcludeInsensitiveParameters() As Boolean
            Get
                Return _ExcludeInsensitiveParameters
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _ExcludeInsensitiveParameters = value
            End Set
        End Property
        Public Property Linssen() As Boolean
            Get
                Return _Linssen
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Linssen = value
            End Set
        End Property
        Public Property Matrices() As Boolean
            Get
                Return _Matrices
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Matrices = value
            End Set
        End Property
        Public Property MMRI() As Boolean
            Get
                Return _MMRI
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _MMRI = value
            End Set
        End Property
        Public Property NormPlot() As Boolean
            Get
                Return _NormPlot
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _NormPlot = value
            End Set
        End Property
        Public Property RunsTest() As Boolean
            Get
                Return _RunsTest
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _RunsTest = value
            End Set
        End Property
        Public Property Sensitivity() As Boolean
            Get
                Return _Sensitivity
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Sensitivity = value
            End Set
        End Property
        Public Property StdDev() As Boolean
            Get
                Return _StdDev
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _StdDev = value
            End Set
        End Property
        Public Property StdErr() As Boolean
            Get
                Return _StdErr
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _StdErr = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Combines the input-file description of one observation (file, keyword, line, column, token)
    ''' with Simulated and WeightedResidual, which are filled from the output file. Tok defaults to
    ''' a tab, Weight to 1, Col to 1 and Line to 0.
    ''' </summary>
    Class Observation
        Private _Col As Integer = 1
        Private _File As String = ""
        Private _Keyword As String = ""
        Private _Line As Integer = 0
        Private _Observed As Double = 0
        Private _Simulated As Double = 0
        Private _Tok As Char = vbTab
        Private _Weight As Double = 1
        Private _WeightedResidual As Double = 0

        Public Property Col() As Integer
            Get
                Return _Col
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _Col = value
            End Set
        End Property
        Public Property File() As String
            Get
                Return _File
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _File = value
            End Set
        End Property
        Public Property Keyword() As String
            Get
                Return _Keyword
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Keyword = value
            End Set
        End Property
        Public Property Line() As Integer
            Get
                Return _Line
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _Line = value
            End Set
        End Property
        Public Property Observed() As Double
            Get
                Return _Observed
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Observed = value
            End Set
        End Property
        Public Property Simulated() As Double
            Get
                Return _Simulated
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Simulated = value
            End Set
        End Property
        Public Property Tok() As Char
            Get
                Return _Tok
            End Get
            Set(ByVal value As Char)
                If Definition.IsChar(value) Then _Tok = value
            End Set
        End Property
        Public Property Weight() As Double
            Get
                Return _Weight
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Weight = value
            End Set
        End Property
        Public Property WeightedResidual() As Double
            Get
                Return _WeightedResidual
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _WeightedResidual = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Written as the 1dSearch section, but only when ProgramType is Powell, Fletcher-Reeves or
    ''' Steepest-Descent.
    ''' </summary>
    Class OdSearch
        Private _OdSearchConvergeVal As Double = 0.0001
        Private _OdSearchMethod As String = "Brent"

        Public Property OdSearchConvergeVal() As Double
            Get
                Return _OdSearchConvergeVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _OdSearchConvergeVal = value
            End Set
        End Property
        Public Property OdSearchMethod() As String
            Get
                Return _OdSearchMethod
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _OdSearchMethod = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Fit statistics parsed by Read.OstOutputTXT. Each starts at 0 and stays 0 when the output
    ''' file lacks the matching block or the value fails IsNumeric.
    ''' </summary>
    Class Output
        Private _Corr As Double = 0
        Private _CorrSquared As Double = 0
        Private _ObjectiveFunction As Double = 0
        Private _StdErr As Double = 0
        Private _Variance As Double = 0
        Private _Weighted As New Weighted

        Public Property Corr() As Double
            Get
                Return _Corr
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Corr = value
            End Set
        End Property
        Public Property CorrSquared() As Double
            Get
                Return _CorrSquared
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _CorrSquared = value
            End Set
        End Property
        Public Property ObjectiveFunction() As Double
            Get
                Return _ObjectiveFunction
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ObjectiveFunction = value
            End Set
        End Property
        Public Property StdErr() As Double
            Get
                Return _StdErr
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _StdErr = value
            End Set
        End Property
        Public Property Variance() As Double
            Get
                Return _Variance
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Variance = value
            End Set
        End Property
        Public ReadOnly Property Weighted() As Weighted
            Get
                Return _Weighted
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The correlation pair from the weighted-correlation block of the output file, kept apart from
    ''' the unweighted pair held directly in Output.
    ''' </summary>
    Class Weighted
        Private _Corr As Double = 0
        Private _CorrSquared As Double = 0

        Public Property Corr() As Double
            Get
                Return _Corr
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Corr = value
            End Set
        End Property
        Public Property CorrSquared() As Double
            Get
                Return _CorrSquared
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _CorrSquared = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' One real-valued parameter. The input-file fields (InitVal, LowBnd, UprBnd, TxIn, TxOst,
    ''' TxOut) sit beside result fields (CompSensitivity, LowCI, UprCI, OptimalValue, StdErr) that
    ''' only the output-file reader fills. Optimize decides whether Write includes the parameter at
    ''' all.
    ''' </summary>
    Class Param
        Private _CompSensitivity As New DoubleField
        Private _InitVal As New DoubleField
        Private _InitRandom As Boolean = False
        Private _LowBnd As New DoubleField
        Private _LowCI As New DoubleField
        Private _OptimalValue As New DoubleField
        Private _Optimize As Boolean = True
        Private _StdErr As New DoubleField
        Private _TxIn As New StringField
        Private _TxOst As New StringField
        Private _TxOut As New StringField
        Private _UprBnd As New DoubleField
        Private _UprCI As New DoubleField

        Public ReadOnly Property CompSensitivity() As DoubleField
            Get
                Return _CompSensitivity
            End Get
        End Property
        Public ReadOnly Property InitVal() As DoubleField
            Get
                Return _InitVal
            End Get
        End Property
        Public Property InitRandom() As Boolean
            Get
                Return _InitRandom
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _InitRandom = value
            End Set
        End Property
        Public ReadOnly Property LowBnd() As DoubleField
            Get
                Return _LowBnd
            End Get
        End Property
        Public ReadOnly Property LowCI() As DoubleField
            Get
                Return _LowCI
            End Get
        End Property
        Public ReadOnly Property OptimalValue() As DoubleField
            Get
                Return _OptimalValue
            End Get
        End Property
        Public Property Optimize() As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal value As Boolean)
                If Definition.IsBoolean(value) Then _Optimize = value
            End Set
        End Property
        Public ReadOnly Property StdErr() As DoubleField
            Get
                Return _StdErr
            End Get
        End Property
        Public ReadOnly Property TxIn() As StringField
            Get
                Return _TxIn
            End Get
        End Property
        Public ReadOnly Property TxOst() As StringField
            Get
                Return _TxOst
            End Get
        End Property
        Public ReadOnly Property TxOut() As StringField
            Get
                Return _TxOut
            End Get
        End Property
        Public ReadOnly Property UprBnd() As DoubleField
            Get
                Return _UprBnd
            End Get
        End Property
        Public ReadOnly Property UprCI() As DoubleField
            Get
                Return _UprCI
            End Get
        End Property
        ''' <summary>
        ''' The three transformation strings start as "none", so a parameter created in code still
        ''' writes a complete seven-field line. Reading overwrites them only when the matching field
        ''' is present.
        ''' </summary>
        Public Sub New()
            TxIn.Value = "none"
            TxOst.Value = "none"
            TxOut.Value = "none"
        End Sub
    End Class
    ''' <summary>
    ''' Defaults for a particle swarm search. Setters keep the previous value whenever their check
    ''' rejects the new one.
    ''' </summary>
    Class ParticleSwarm
        Private _CognitiveParam As Double = 2.0
        Private _ConstrictionFactor As Double = 1.0
        Private _ConvergenceVal As Double = 0.001
        Private _InertiaReductionRate As Double = 0.1
        Private _InertiaWeight As Double = 1.2
        Private _NumGenerations As Integer = 50
        Private _SocialParam As Double = 2.0
        Private _SwarmSize As Integer = 20

        Public Property CognitiveParam() As Double
            Get
                Return _CognitiveParam
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _CognitiveParam = value
            End Set
        End Property
        Public Property ConstrictionFactor() As Double
            Get
                Return _ConstrictionFactor
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConstrictionFactor = value
            End Set
        End Property
        Public Property ConvergenceVal() As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property InertiaReductionRate() As Double
            Get
                Return _InertiaReductionRate
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _InertiaReductionRate = value
            End Set
        End Property
        Public Property InertiaWeight() As Double
            Get
                Return _InertiaWeight
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _InertiaWeight = value
            End Set
        End Property
        Public Property NumGenerations() As Integer
            Get
                Return _NumGenerations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _NumGenerations = value
            End Set
        End Property
        Public Property SocialParam() As Double
            Get
                Return _SocialParam
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _SocialParam = value
            End Set
        End Property
        Public Property SwarmSize() As Integer
            Get
                Return _SwarmSize
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _SwarmSize = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Written as the PowellAlg section, which is always followed by a 1dSearch section.
    ''' </summary>
    Class Powell
        Private _ConvergenceVal As Double = 0.000001
        Private _MaxIterations As Integer = 20

        Public Property ConvergenceVal() As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MaxIterations() As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Parser for the input and output files. All working state lives in Shared fields that every
    ''' call reuses, so GetField, GetSection and the two loaders overwrite each other's buffers. The
    ''' list that GetSection returns is the same object as _Section and must be used before the next
    ''' GetSection call. Calls must not run concurrently.
    ''' </summary>
    Class Read
        Private Shared _Collection As New Dictionary(Of Integer, String)
        Private Shared _Count As Integer = 0
        Private Shared _Field As String = ""
        Private Shared _File As New List(Of String)
        Private Shared _Key As String = ""
        Private Shared _Section As New List(Of String)
        Private Shared _SepList As New SepList
        Private Shared _Value As String = ""
        Private Shared _CharArray As Char()

        ''' <summary>
        ''' Returns field number Index (counting from 0) of Line, where fields are runs of
        ''' characters not in _SepList, and Sep counts as a separator for this call only. The count
        ''' advances only at a separator that follows a non-separator, so leading separators and
        ''' runs of separators create no empty fields. For example, "  a;\tb # c" with Sep ";" gives
        ''' "a" for 0, "b" for 1 and "" for 2.
        ''' </summary>
        Private Shared Function GetField(ByVal Line As String,
                                         Optional ByVal Index As Integer = 0,
                                         Optional ByVal Sep As String = " ",
                                         Optional ByVal EndLine As Boolean = False) As String
            _CharArray = Line.ToCharArray
            _Count = 0
            _Field = ""

            ' The default space is already in the base list, so only ";" or ":" is actually added
            ' by the shown callers.
            If Not _SepList.Contains(Sep) Then _SepList.Add(Sep)
            For Index2 As Integer = 0 To _CharArray.Length - 1
                ' A "#" anywhere ends the scan, so everything after it is treated as comment, even
                ' in the middle of a value. A line starting with "#" yields "" for every index.
                If _CharArray(Index2) = "#" Then
                    Exit For
                ElseIf _SepList.Contains(_CharArray(Index2)) And _Field.Length > 0 And Not EndLine Then
                    Exit For
                ElseIf Not _SepList.Contains(_CharArray(Index2)) And _Count = Index Then
                    _Field += _CharArray(Index2)
                ElseIf Index2 > 0 AndAlso Not _SepList.Contains(_CharArray(Index2 - 1)) And _SepList.Contains(_CharArray(Index2)) Then
                    _Count += 1
                End If
            Next
            ' Removes Sep again so the next call starts from the base list. A space is kept
            ' because it belongs to that list.
            If _SepList.Contains(Sep) And Sep <> " " Then _SepList.Remove(Sep)
            Return _Field
        End Function
        ''' <summary>
        ''' Collects the lines strictly between the first line reading "Begin"+Header and the next
        ''' "End"+Header, comparing trimmed and case-insensitively, so "  beginlevmar  " matches
        ''' "LevMar". A missing section gives an empty list. A missing end marker takes every
        ''' remaining line. Later repeats of the same section are ignored.
        ''' </summary>
        Private Shared Function GetSection(ByVal Header As String, ByVal File As List(Of String)) As List(Of String)
            _Section = New List(Of String)
            For Index As Integer = 0 To File.Count - 1
                If File(Index).Trim.ToUpper = "BEGIN" + Header.ToUpper Then
                    For Index2 As Integer = Index + 1 To File.Count - 1
                        If File(Index2).Trim.ToUpper = "END" + Header.ToUpper Then Exit For
                        _Section.Add(File(Index2))
                    Next
                    Exit For
                End If
            Next
            Return _Section
        End Function

        ''' <summary>
        ''' Loads the input file into _File, then rebuilds Store from scratch. One pass matches
        ''' top-level keywords, then each Begin/End section is parsed with its own field layout. The
        ''' output file is loaded last, so results attach to the freshly read parameters. A missing
        ''' input file makes the StreamReader throw before Store is replaced, leaving the old
        ''' settings intact.
        ''' </summary>
        Public Shared Sub OstInTXT()
            _File = New List(Of String)
            ' Store.OstInTXT is read from the old Store before it is replaced. The name is
            ' read-only with a fixed default, so the old and new Store agree on it.
            Using TextReader As New System.IO.StreamReader(System.IO.Path.Combine(Definition.Store.Directory, Store.OstInTXT))
                With TextReader
                    Do While .Peek > -1
                        _File.Add(.ReadLine)
                    Loop
                    .Close()
                End With
            End Using

            ' Replacing Store discards every list and value from earlier loads or edits. Anything
            ' the file does not mention ends up at the new Setting's default.
            Store = New Setting
            ' These six flags default to True in a new Setting. Clearing them makes the
            ' MathAndStats section the only source of truth for them.
            With Store.MathAndStats
                .Confidence = False
                .CorrCoeff = False
                .NormPlot = False
                .Sensitivity = False
                .StdDev = False
                .StdErr = False
            End With

            ' Scans every line, including lines inside sections. Field 0 is the keyword and field
            ' 1 the value, split on whitespace, so a value containing spaces keeps only its first
            ' word.
            For Index As Integer = 0 To _File.Count - 1
                _Value = GetField(_File(Index), 1)

                Select Case GetField(_File(Index), 0).ToUpper
                    Case "CHECKSENSITIVITIES"
                        ' Any value except "no" (in any case), including an empty one, turns the
                        ' check on.
                        If _Value.ToUpper <> "NO" Then Store.CheckSensitivities = True
                    Case "MODELEXECUTABLE"
                        If _Value.Length > 0 Then Store.ModelExecutable = _Value
                    Case "MODELSUBDIR"
                        If _Value.Length > 0 Then Store.ModelSubdir = _Value
                    Case "OBJECTIVEFUNCTION"
                        If _Value.Length > 0 Then Store.ObjectiveFunction = _Value
                    Case "PARALLELMODELEXEC"
                        ' The keyword alone turns parallel execution on, whatever value follows
                        ' it. Write emits the keyword only when the flag is True.
                        Store.ParallelModelExec = True
                    Case "PROGRAMTYPE"
                        If _Value.Length > 0 Then Store.ProgramType = _Value
                    Case "RANDOMSEED"
                        ' The string goes into the Double property through VB's implicit
                        ' conversion, after IsNumeric has accepted it.
                        If IsNumeric(_Value) Then Store.Seed = _Value
                End Select
            Next

            ' FilePairs lines are "template;target". With ";" added as a separator, field 0 is the
            ' template and field 1 the target. For example, "in.tpl;model.in" stores Template
            ' "in.tpl" under key "model.in". A line with no target is skipped, and a path
            ' containing a space is cut there.
            _Section = GetSection("FilePairs", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Key = GetField(_Section(Index), 1, ";")
                If _Key.Length > 0 Then
                    _Value = GetField(_Section(Index), 0, ";")
                    If _Value.Length > 0 Then Store.FilePairList(_Key).Template = _Value
                End If
            Next

            ' Each algorithm section holds "name value" pairs. Unknown names are ignored, and
            ' values failing the numeric or integer check keep the defaults. Sections for
            ' algorithms other than the current ProgramType are still read if present.
            _Section = GetSection("BisectionAlg", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.BisectionAlgorithm.ConvergenceValue = _Value
                        End If
                    Case "MAXINNERITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.BisectionAlgorithm.InnerIterations = _Value
                        End If
                    Case "MAXOUTERITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.BisectionAlgorithm.OuterIterations = _Value
                        End If
                End Select
            Next

            _Section = GetSection("DDSAlg", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "MAXITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.DDS.MaxIterations = _Value
                        End If
                    Case "PERTURBATIONVALUE"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.DDS.PerturbationValue = _Value
                        End If
                    ' Only the random keyword is tested. A UseInitialParamValues line matches no
                    ' case and leaves the default True.
                    Case "USERANDOMPARAMVALUES"
                        Store.Algorithm.DDS.UseInitialParamValues = False
                End Select
            Next

            _Section = GetSection("FletchReevesAlg", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)
                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.FletcherReeves.ConvergenceVal = _Value
                        End If
                    Case "MAXITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.FletcherReeves.MaxIterations = _Value
                        End If
                End Select
            Next

            ' The LevMar section is read whether ProgramType is Levenberg-Marquardt or GML-MS,
            ' since both write the same section.
            _Section = GetSection("LevMar", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "INITIALLAMBDA"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.InitialLambda = _Value
                        End If
                    Case "LAMBDASCALEFACTOR"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor = _Value
                        End If
                    Case "MOVELIMIT"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.MoveLimit = _Value
                        End If
                    Case "ALGORITHMCONVERGENCEVALUE"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue = _Value
                        End If
                    Case "LAMBDAPHIRATIO"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio = _Value
                        End If
                    Case "LAMBDARELREDUCTION"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.LambdaRelReduction = _Value
                        End If
                    Case "MAXLAMBDAS"
                        ' Validated and converted as an integer, so a value such as "12.5" is
                        ' rejected and the default 10 stays.
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.MaxLambdas = CInt(_Value)
                        End If
                    Case "MAXITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.MaxIterations = _Value
                        End If
                    Case "NUMMULTISTARTS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.LevenbergMarquardt.MultiStart = _Value
                        End If
                End Select
            Next

            _Section = GetSection("PowellAlg", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.Powell.ConvergenceVal = _Value
                        End If
                    Case "MAXITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.Powell.MaxIterations = _Value
                        End If
                End Select
            Next

            _Section = GetSection("SteepDescAlg", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.SteepestDescent.ConvergenceVal = _Value
                        End If
                    Case "MAXITERATIONS"
                        If Definition.IsInteger(_Value) Then
                            Store.Algorithm.SteepestDescent.MaxIterations = _Value
                        End If
                End Select
            Next

            ' The section and key names begin with a digit, which GetField treats as an ordinary
            ' character.
            _Section = GetSection("1dSearch", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "1DSEARCHCONVERGEVAL"
                        If IsNumeric(_Value) Then
                            Store.Algorithm.OdSearch.OdSearchConvergeVal = _Value
                        End If
                    Case "1DSEARCHMETHOD"
                        If _Value.Length > 0 Then
                            Store.Algorithm.OdSearch.OdSearchMethod = _Value
                        End If
                End Select
            Next

            _Section = GetSection("Observations", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Key = GetField(_Section(Index))

                If _Key.Length > 0 Then
                    ' A fresh dictionary per line, so a field missing from this line cannot pick
                    ' up a value from the previous one.
                    _Collection = New Dictionary(Of Integer, String)

                    _Collection(1) = GetField(_Section(Index), 1)
                    _Collection(2) = GetField(_Section(Index), 2)
                    _Collection(3) = GetField(_Section(Index), 3, ";")
                    _Collection(4) = GetField(_Section(Index), 4, ";")
                    _Collection(5) = GetField(_Section(Index), 5, ";")
                    _Collection(6) = GetField(_Section(Index), 6, ";")
                    _Collection(7) = GetField(_Section(Index), 7, ";", True)

                    If Definition.IsInteger(_Collection(6)) Then Store.ObservationList(_Key).Col = _Collection(6)
                    If _Collection(3).Length > 0 Then Store.ObservationList(_Key).File = _Collection(3)
                    ' OST_NULL is the written placeholder for an empty keyword. It is turned back
                    ' into "" here, and Write turns "" into OST_NULL again.
                    If _Collection(4).ToUpper = "OST_NULL" Then
                        Store.ObservationList(_Key).Keyword = ""
                    ElseIf _Collection(4).Length > 0 Then
                        Store.ObservationList(_Key).Keyword = _Collection(4)
                    End If
                    If Definition.IsInteger(_Collection(5)) Then Store.ObservationList(_Key).Line = _Collection(5)
                    If IsNumeric(_Collection(1)) Then Store.ObservationList(_Key).Observed = _Collection(1)
                    ' The quoted token is read only up to its first separator. A quoted space or
                    ' tab therefore yields just "'", one character, and becomes a space. A longer
                    ' result such as "','" loses its quotes, and its first character "," becomes
                    ' Tok.
                    If _Collection(7).Length <= 1 Then
                        Store.ObservationList(_Key).Tok = " "c
                    Else
                        Store.ObservationList(_Key).Tok = _Collection(7).Trim({"'"c, """"c})
                    End If
                    If IsNumeric(_Collection(2)) Then Store.ObservationList(_Key).Weight = _Collection(2)
                End If
            Next

            ' Params lines are "key init low up txin txost txout", split on whitespace. For
            ' example, "K 1.5 0 10 none none none" sets InitVal 1.5, LowBnd 0 and UprBnd 10 for K,
            ' provided K is registered in the environment's DeveloperList.
            _Section = GetSection("Params", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Key = GetField(_Section(Index))

                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(Index), 1)
                    _Collection(2) = GetField(_Section(Index), 2)
                    _Collection(3) = GetField(_Section(Index), 3)
                    _Collection(4) = GetField(_Section(Index), 4)
                    _Collection(5) = GetField(_Section(Index), 5)
                    _Collection(6) = GetField(_Section(Index), 6)

                    ' The word "random" in place of a number sets InitRandom and leaves InitVal at
                    ' 0; Write then writes "random" back in that position.
                    If IsNumeric(_Collection(1)) Then
                        Store.ParamList(_Key).InitVal.Value = _Collection(1)
                    ElseIf _Collection(1).ToUpper = "RANDOM" Then
                        Store.ParamList(_Key).InitRandom = True
                    End If

                    If IsNumeric(_Collection(2)) Then Store.ParamList(_Key).LowBnd.Value = _Collection(2)
                    If _Collection(4).Length > 0 Then Store.ParamList(_Key).TxIn.Value = _Collection(4)
                    If _Collection(5).Length > 0 Then Store.ParamList(_Key).TxOst.Value = _Collection(5)
                    If _Collection(6).Length > 0 Then Store.ParamList(_Key).TxOut.Value = _Collection(6)
                    If IsNumeric(_Collection(3)) Then Store.ParamList(_Key).UprBnd.Value = _Collection(3)
                End If
            Next

            ' IntegerParams lines are "key init low up". Non-integer fields keep the default 0,
            ' and unregistered names are dropped by the keyed lookup.
            _Section = GetSection("IntegerParams", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Key = GetField(_Section(Index))

                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(Index), 1)
                    _Collection(2) = GetField(_Section(Index), 2)
                    _Collection(3) = GetField(_Section(Index), 3)

                    If Definition.IsInteger(_Collection(1)) Then Store.IntegerParamList(_Key).InitVal = _Collection(1)
                    If Definition.IsInteger(_Collection(2)) Then Store.IntegerParamList(_Key).LowBnd = _Collection(2)
                    If Definition.IsInteger(_Collection(3)) Then Store.IntegerParamList(_Key).UprBnd = _Collection(3)
                End If
            Next

            ' CombinatorialParams lines are "key type count val". Only field 3 is kept as Val, so
            ' words after it are not stored.
            _Section = GetSection("CombinatorialParams", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Key = GetField(_Section(Index))

                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(Index), 1)
                    _Collection(2) = GetField(_Section(Index), 2)
                    _Collection(3) = GetField(_Section(Index), 3)

                    If Definition.IsInteger(_Collection(2)) Then Store.CombinatorialParamList(_Key).Count = _Collection(2)

                    If _Collection(1).Length > 0 Then
                        ' The type word is matched by substring in the order integer, real,
                        ' string. A word such as "realnumber" still counts as real, and an
                        ' unrecognised word keeps the default String.
                        If _Collection(1).ToUpper.Contains("INTEGER") Then
                            Store.CombinatorialParamList(_Key).Type = [Enum].Type.Integer
                        ElseIf _Collection(1).ToUpper.Contains("REAL") Then
                            Store.CombinatorialParamList(_Key).Type = [Enum].Type.Real
                        ElseIf _Collection(1).ToUpper.Contains("STRING") Then
                            Store.CombinatorialParamList(_Key).Type = [Enum].Type.String
                        End If
                    End If

                    If _Collection(3).Length > 0 Then Store.CombinatorialParamList(_Key).Val = _Collection(3)
                End If
            Next

            ' Takes the first field of each line. Adding a name already in the list moves it to
            ' the end instead of storing it twice.
            _Section = GetSection("ExtraFiles", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index))
                If _Value.Length > 0 Then
                    With Store.ExtraFileList
                        If .Contains(_Value) Then .Remove(_Value)
                        .Add(_Value)
                    End With
                End If
            Next

            ' Flag keywords switch flags on. Include lines and the CI_Pct line match no case, so
            ' those settings keep the values set up above.
            _Section = GetSection("MathAndStats", _File)
            For Index As Integer = 0 To _Section.Count - 1
                _Value = GetField(_Section(Index), 1)

                Select Case GetField(_Section(Index), 0).ToUpper
                    Case "DIFFTYPE"
                        If _Value.Length > 0 Then
                            Store.FiniteDifference.DiffType = _Value
                        End If
                    Case "DIFFINCTYPE"
                        If _Value.Length > 0 Then Store.FiniteDifference.DiffIncType = _Value
                    Case "DIFFINCREMENT"
                        If IsNumeric(_Value) Then Store.FiniteDifference.DiffIncrement = _Value
                    Case "STDDEV"
                        Store.MathAndStats.StdDev = True
                    Case "STDERR"
                        Store.MathAndStats.StdErr = True
                    Case "CORRCOEFF"
                        Store.MathAndStats.CorrCoeff = True
                    Case "NORMPLOT"
                        Store.MathAndStats.NormPlot = True
                    Case "BEALE"
                        Store.MathAndStats.Beale = True
                    Case "LINSSEN"
                        Store.MathAndStats.Linssen = True
                    Case "COOKSD"
                        Store.MathAndStats.CooksD = True
                    Case "DFBETAS"
                        Store.MathAndStats.DFBETAS = True
                    Case "MATRICES"
                        Store.MathAndStats.Matrices = True
                    Case "CONFIDENCE"
                        Store.MathAndStats.Confidence = True
                    Case "SENSITIVITY"
                        Store.MathAndStats.Sensitivity = True
                    Case "RUNSTEST"
                        Store.MathAndStats.RunsTest = True
                    Case "DURBIN-WATSON"
                        Store.MathAndStats.DurbinWatson = True
                    Case "MMRI"
                        Store.MathAndStats.MMRI = True
                    Case "EXCLUDEINSENSITIVEPARAMETERS"
                        Store.MathAndStats.ExcludeInsensitiveParameters = True
                    Case "EXCLUDEINSENSITIVEOBSERVATIONS"
                        Store.MathAndStats.ExcludeInsensitiveObservations = True
                End Select
            Next
            ' Loading the output here attaches results to the new Store. Calling OstOutputTXT on
            ' its own later re-reads the same file into whatever Store is current then.
            OstOutputTXT()
        End Sub
        ''' <summary>
        ''' Reads the results file into the current Store by walking its lines and looking for block
        ''' headers, compared upper-cased but untrimmed, so a header with surrounding spaces is
        ''' missed. Each block consumes lines until its own stop condition. When the file is absent
        ''' only OutputExists changes, and earlier results stay in Store.
        ''' </summary>
        Public Shared Sub OstOutputTXT()
            If Not System.IO.File.Exists(System.IO.Path.Combine(Definition.Store.Directory, Store.OstOutputTXT)) Then
                Store.OutputExists = False
            Else
                _File = New List(Of String)
                Using TextReader As New System.IO.StreamReader(System.IO.Path.Combine(Definition.Store.Directory, Store.OstOutputTXT))
                    With TextReader
                        Do While .Peek > -1
                            _File.Add(.ReadLine)
                        Loop
                        .Close()
                    End With
                End Using
                ' The inner loops advance Index themselves, and Next then adds one more. The line
                ' that ended a block is therefore stepped over and never tested as a header
                ' itself.
                For Index As Integer = 0 To _File.Count - 1
                    If Index >= _File.Count Then Exit For
                    Select Case _File(Index).ToUpper
                        ' Colon blocks hold "name : value" lines. With ":" added, spaces and
                        ' colons both separate, so "K : 0.42" gives key "K" and value "0.42". The
                        ' block ends at the first line without a colon, which includes a blank
                        ' line.
                        Case "COMPOSITE SCALED SENSITIVITIES"
                            Index += 1
                            Do While Index < _File.Count
                                If Not _File(Index).Contains(":") Then Exit Do

                                _Key = GetField(_File(Index), 0, ":")
                                _Value = GetField(_File(Index), 1, ":")
                                If IsNumeric(_Value) Then Store.ParamList(_Key).CompSensitivity.Value = _Value

                                Index += 1
                            Loop
                        ' Only the labels RY and RY-squared are recognised here; other colon lines
                        ' inside the block are read and ignored.
                        Case "CORRELATION BETWEEN RAW MEASURED AND SIMULATED OBSERVATIONS (NO WEIGHTING)"
                            Index += 1
                            Do While Index < _File.Count
                                If Not _File(Index).Contains(":") Then Exit Do

                                _Key = GetField(_File(Index), 0, ":")
                                _Value = GetField(_File(Index), 1, ":")
                                Select Case _Key.ToUpper
                                    Case "RY"
                                        If IsNumeric(_Value) Then Store.Output.Corr = _Value
                                    Case "RY-SQUARED"
                                        If IsNumeric(_Value) Then Store.Output.CorrSquared = _Value
                                End Select

                                Index += 1
                            Loop
                        Case "CORRELATION BETWEEN WEIGHTED MEASURED AND WEIGHTED SIMULATED OBSERVATIONS"
                            Index += 1
                            Do While Index < _File.Count
                                If Not _File(Index).Contains(":") Then Exit Do

                                _Key = GetField(_File(Index), 0, ":")
                                _Value = GetField(_File(Index), 1, ":")
                                Select Case _Key.ToUpper
                                    Case "RW"
                                        If IsNumeric(_Value) Then Store.Output.Weighted.Corr = _Value
                                    Case "RW-SQUARED"
                                        If IsNumeric(_Value) Then
                                            Store.Output.Weighted.CorrSquared = _Value
                                        End If
                                End Select

                                Index += 1
                            Loop
                        ' The label "S" is stored as StdErr and "S^2" as Variance; both need
                        ' IsNumeric to accept the value.
                        Case "ERROR VARIANCE AND STANDARD ERROR OF THE REGRESSION"
                            Index += 1
                            Do While Index < _File.Count
                                If Not _File(Index).Contains(":") Then Exit Do

                                _Key = GetField(_File(Index), 0, ":")
                                _Value = GetField(_File(Index), 1, ":")
                                Select Case _Key.ToUpper
                                    Case "S"
                                        If IsNumeric(_Value) Then
                                            Store.Output.StdErr = _Value
                                        End If
                                    Case "S^2"
                                        If IsNumeric(_Value) Then
                                            Store.Output.Variance = _Value
                                        End If
                                End Select

                                Index += 1
                            Loop
                        ' The header must contain exactly "(95.00%)", which matches the fixed
                        ' CI_Pct. Lines are "name low up" split on whitespace. Blank or label
                        ' lines give an empty or unregistered key and land on a detached Param. If
                        ' "Volume Ratio" never appears, the block runs to the end of the file.
                        Case "LINEAR CONFIDENCE INTERVALS (95.00%)"
                            Index += 1
                            Do While Index < _File.Count
                                If _File(Index).Contains("Volume Ratio") Then Exit Do

                                _Key = GetField(_File(Index))

                                _Collection = New Dictionary(Of Integer, String)
                                _Collection(1) = GetField(_File(Index), 1)
                                _Collection(2) = GetField(_File(Index), 2)

                                If IsNumeric(_Collection(1)) Then Store.ParamList(_Key).LowCI.Value = _Collection(1)
                                If IsNumeric(_Collection(2)) Then Store.ParamList(_Key).UprCI.Value = _Collection(2)

                                Index += 1
                            Loop
                        ' The block stops at a line whose first field is empty: a blank line, or
                        ' one starting with a separator run followed by "#" or nothing. Every
                        ' other line's first word becomes an observation key and is created if
                        ' new, even when the remaining fields are not numeric.
                        Case "OBSERVATION RESIDUALS"
                            Index += 1
                            Do While Index < _File.Count
                                If GetField(_File(Index)) = "" Then Exit Do

                                _Key = GetField(_File(Index))

                                _Collection = New Dictionary(Of Integer, String)
                                _Collection(1) = GetField(_File(Index), 1)
                                _Collection(2) = GetField(_File(Index), 2)
                                _Collection(3) = GetField(_File(Index), 3)

                                If IsNumeric(_Collection(1)) Then Store.ObservationList(_Key).Observed = _Collection(1)
                                If IsNumeric(_Collection(2)) Then Store.ObservationList(_Key).Simulated = _Collection(2)
                                If IsNumeric(_Collection(3)) Then Store.ObservationList(_Key).WeightedResidual = _Collection(3)

                                Index += 1
                            Loop
                        Case "OPTIMAL PARAMETER SET"
                            Index += 1
                            Do While Index < _File.Count
                                If Not _File(Index).Contains(":") Then Exit Do

                                _Key = GetField(_File(Index), 0, ":")
                                _Value = GetField(_File(Index), 1, ":")
                                ' Because spaces also separate, "Objective Function : 123.4"
                                ' splits into "Objective", "Function" and "123.4", so the
                                ' objective value is field 2. Other lines update only parameters
                                ' already in ParamList; unlike the other blocks, this one creates
                                ' no new entries.
                                If _Key.ToUpper = "OBJECTIVE" And _Value.ToUpper = "FUNCTION" AndAlso IsNumeric(GetField(_File(Index), 2, ":")) Then
                                    Store.Output.ObjectiveFunction = GetField(_File(Index), 2, ":")
                                ElseIf IsNumeric(_Value) AndAlso Store.ParamList.ContainsKey(_Key) Then
                                    Store.ParamList(_Key).OptimalValue.Value = _Value
                                End If
                                Index += 1
                            Loop
                        Case "PARAMETER STANDARD ERROR"
                            Index += 1
                            Do While Index < _File.Count
                                If Not _File(Index).Contains(":") Then Exit Do

                                _Key = GetField(_File(Index), 0, ":")
                                _Value = GetField(_File(Index), 1, ":")
                                ' Standard errors pass through the keyed ParamList lookup, so they
                                ' are stored only for registered parameter names.
                                If IsNumeric(_Value) Then Store.ParamList(_Key).StdErr.Value = _Value

                                Index += 1
                            Loop
                    End Select
                Next
                ' Set only after the whole file has been walked; an exception during parsing
                ' leaves OutputExists as it was.
                Store.OutputExists = True
            End If
        End Sub

        ''' <summary>
        ''' The base separators that every GetField call shares: space, tab and the line-end
        ''' strings. Entries are Strings, and GetField compares single characters against them
        ''' through implicit conversion.
        ''' </summary>
        Public Class SepList
            Inherits System.Collections.Generic.List(Of String)

            Public Sub New()
                Me.Add(" "c)
                Me.Add(vbTab)
                Me.Add(vbCr)
                Me.Add(vbCrLf)
                Me.Add(vbLf)
            End Sub
        End Class
    End Class
    ''' <summary>
    ''' Defaults for a simulated annealing search. Each setter keeps its previous value when its
    ''' check rejects the new one.
    ''' </summary>
    Class SimulatedAnnealing
        Private _ConvergenceVal As Double = 0.001
        Private _InnerIterations As Integer = 10
        Private _NumInitialTrials As Integer = 100
        Private _OuterIterations As Integer = 20
        Private _TemperatureScaleFactor As Double = 0.9

        Public Property ConvergenceVal() As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property InnerIterations() As Integer
            Get
                Return _InnerIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _InnerIterations = value
            End Set
        End Property
        Public Property NumInitialTrials() As Integer
            Get
                Return _NumInitialTrials
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _NumInitialTrials = value
            End Set
        End Property
        Public Property OuterIterations() As Integer
            Get
                Return _OuterIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _OuterIterations = value
            End Set
        End Property
        Public Property TemperatureScaleFactor() As Double
            Get
                Return _TemperatureScaleFactor
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _TemperatureScaleFactor = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Written as the SteepDescAlg section, which is always followed by a 1dSearch section.
    ''' </summary>
    Class SteepestDescent
        Private _ConvergenceVal As Double = 0.000001
        Private _MaxIterations As Integer = 20

        Public Property ConvergenceVal() As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MaxIterations() As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definition.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Holds the text value of a Param transformation field. A Nothing assignment is ignored, so
    ''' the value is never Nothing.
    ''' </summary>
    Class StringField
        Inherits Field
        Private _Value As String = ""

        Public Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Value = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Builds the input file from Store in memory, then writes all lines at once. _File and _Line
    ''' are Shared buffers, so two writes must not overlap.
    ''' </summary>
    Class Write
        Private Shared _File As New List(Of String)
        Private Shared _Line As String = ""

        ''' <summary>
        ''' Writes, in order: top-level options, file pairs, the section for the current
        ''' ProgramType, the 1D search block when relevant, the observation and parameter tables,
        ''' extra files, and finally MathAndStats. Every keyword/value pair is joined by
        ''' Store.Delimiter, a tab, so the reader's whitespace split recovers it.
        ''' </summary>
        Public Shared Sub OstInTXT()
            _File = New List(Of String)
            With _File
                ' Header lines start with "#", so GetField returns "" for them and the reader's
                ' keyword matching skips them.
                .Add("#Configuration File for OSTRICH Program")
                .Add("#-denotes comment a line")
                .Add("#Configuration Options")
                .Add("ProgramType" & Store.Delimiter & Store.ProgramType)
                .Add("ModelExecutable" & Store.Delimiter & Store.ModelExecutable)
                .Add("ModelSubdir" & Store.Delimiter & Store.ModelSubdir)
                .Add("ObjectiveFunction" & Store.Delimiter & Store.ObjectiveFunction)
                If Store.ParallelModelExec Then
                    ' CStr(True) writes "True". The reader only needs the keyword to be present.
                    .Add("ParallelModelExec" & Store.Delimiter & CStr(Store.ParallelModelExec))
                End If

                If Store.CheckSensitivities Then
                    .Add("CheckSensitivities" & Store.Delimiter & "Yes")
                End If
                ' A Double's text is never empty, so this line appears in every file; with the
                ' default seed it reads "RandomSeed", a tab, then "0".
                If Store.Seed.ToString.Length > 0 Then
                    .Add("RandomSeed" & Store.Delimiter & CStr(Store.Seed))
                End If

                ' The Begin/End markers are written whenever the dictionary has entries, even if
                ' every template is empty and no pair line follows.
                If Store.FilePairList.Count > 0 Then
                    .Add("#File Pairs")
                    .Add("BeginFilePairs")
                    For Each Key As String In Store.FilePairList.Keys
                        If Store.FilePairList(Key).Template.Length > 0 Then
                            .Add(Store.FilePairList(Key).Template + ";" + Key)
                        End If
                    Next
                    .Add("EndFilePairs")
                End If


                ' Compared upper-cased. Names with an empty Case, and names not listed at all, add
                ' no algorithm section.
                Select Case Store.ProgramType.ToUpper
                    Case "SAMPLINGALGORITHM"
                    Case "BISECTIONALGORITHM"
                        .Add("BeginBisectionAlg")
                        .Add("ConvergenceVal" & Store.Delimiter & CStr(Store.Algorithm.BisectionAlgorithm.ConvergenceValue))
                        .Add("MaxInnerIterations" & Store.Delimiter & CStr(Store.Algorithm.BisectionAlgorithm.InnerIterations))
                        .Add("MaxOuterIterations" & Store.Delimiter & CStr(Store.Algorithm.BisectionAlgorithm.OuterIterations))
                        .Add("EndBisectionAlg")
                    Case "DDS"
                        .Add("BeginDDSAlg")
                        .Add("MaxIterations" & Store.Delimiter & CStr(Store.Algorithm.DDS.MaxIterations))
                        .Add("PerturbationValue" & Store.Delimiter & CStr(Store.Algorithm.DDS.PerturbationValue))
                        If Store.Algorithm.DDS.UseInitialParamValues Then
                            .Add("UseInitialParamValues")
                        Else
                            .Add("UseRandomParamValues")
                        End If
                        .Add("EndDDSAlg")
                    Case "GRIDALGORITHM"
                    Case "MODELEVALUATION"
                    Case "FLETCHER-REEVES"
                        .Add("BeginFletchReevesAlg")
                        .Add("ConvergenceVal" & Store.Delimiter & CStr(Store.Algorithm.FletcherReeves.ConvergenceVal))
                        .Add("MaxIterations" & Store.Delimiter & CStr(Store.Algorithm.FletcherReeves.MaxIterations))
                        .Add("EndFletchReevesAlg")
                    Case "LEVENBERG-MARQUARDT"
                        .Add("BeginLevMar")
                        .Add("InitialLambda" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.InitialLambda))
                        .Add("LambdaScaleFactor" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor))
                        .Add("MoveLimit" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MoveLimit))
                        .Add("AlgorithmConvergenceValue" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue))
                        .Add("LambdaPhiRatio" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio))
                        .Add("LambdaRelReduction" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.LambdaRelReduction))
                        .Add("MaxLambdas" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MaxLambdas))
                        .Add("MaxIterations" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MaxIterations))
                        .Add("NumMultiStarts" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MultiStart))
                        .Add("EndLevMar")
                    ' GML-MS writes the same LevMar section as Levenberg-Marquardt, from the same
                    ' settings object.
                    Case "GML-MS"
                        .Add("BeginLevMar")
                        .Add("InitialLambda" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.InitialLambda))
                        .Add("LambdaScaleFactor" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor))
                        .Add("MoveLimit" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MoveLimit))
                        .Add("AlgorithmConvergenceValue" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue))
                        .Add("LambdaPhiRatio" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio))
                        .Add("LambdaRelReduction" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.LambdaRelReduction))
                        .Add("MaxLambdas" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MaxLambdas))
                        .Add("MaxIterations" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MaxIterations))
                        .Add("NumMultiStarts" & Store.Delimiter & CStr(Store.Algorithm.LevenbergMarquardt.MultiStart))
                        .Add("EndLevMar")
                    Case "BINARYGENETICALGORITHM"
                    Case "GENETICALGORITHM"
                    Case "PARTICLESWARM"
                    Case "PSO-GML"
                    Case "PSODESC"
                    Case "PSODESC-GML"
                    Case "POWELL"
                        .Add("BeginPowellAlg")
                        .Add("ConvergenceVal" & Store.Delimiter & CStr(Store.Algorithm.Powell.ConvergenceVal))
                        .Add("MaxIterations" & Store.Delimiter & CStr(Store.Algorithm.Powell.MaxIterations))
                        .Add("EndPowellAlg")
                    Case "DISCRETESIMULATEDANNEALING"
                    Case "SIMULATEDANNEALING"
                    Case "VANDERBILTSIMULATEDANNEALING"
                    Case "STEEPEST-DESCENT"
                        .Add("BeginSteepDescAlg")
                        .Add("ConvergenceVal" & Store.Delimiter & CStr(Store.Algorithm.SteepestDescent.ConvergenceVal))
                        .Add("MaxIterations" & Store.Delimiter & CStr(Store.Algorithm.SteepestDescent.MaxIterations))
                        .Add("EndSteepDescAlg")
                End Select
                ' Only these three program types get the 1dSearch block, which Read stores in
                ' Algorithm.OdSearch.
                If Store.ProgramType.ToUpper = "POWELL" OrElse Store.ProgramType.ToUpper = "FLETCHER-REEVES" OrElse Store.ProgramType.ToUpper = "STEEPEST-DESCENT" Then
                    .Add("#1D Search")
                    .Add("Begin1dSearch")
                    .Add("1dSearchConvergeVal" & Store.Delimiter & CStr(Store.Algorithm.OdSearch.OdSearchConvergeVal))
                    .Add("1dSearchMethod" & Store.Delimiter & Store.Algorithm.OdSearch.OdSearchMethod)
                    .Add("End1dSearch")
                End If

                If Store.ObservationList.Count > 0 Then
                    .Add("#Observation Configuration")
                    .Add("BeginObservations")
                    For Each Key As String In Store.ObservationList.Keys
                        _Line = Key & Store.Delimiter & Store.ObservationList(Key).Observed & Store.Delimiter & Store.ObservationList(Key).Weight & Store.Delimiter & Store.ObservationList(Key).File & ";" & Store.Delimiter
                        If Store.ObservationList(Key).Keyword = "" Then
                            _Line += "OST_NULL"
                        Else
                            _Line += Store.ObservationList(Key).Keyword
                        End If
                        ' The token is wrapped in single quotes. The reader strips them, or falls
                        ' back to a space when the quoted character is itself a separator.
                        _Line = _Line & Store.Delimiter & Store.ObservationList(Key).Line & Store.Delimiter & Store.ObservationList(Key).Col & Store.Delimiter & "'" & Store.ObservationList(Key).Tok & "'"
                        .Add(_Line)
                    Next
                    .Add("EndObservations")
                End If

                If Store.ParamList.Count > 0 Then
                    .Add("#Model Parameters")
                    .Add("BeginParams")
                    For Each Key As String In Store.ParamList.Keys
                        ' A removed parameter (Optimize cleared) stays in the list but is not written.
                        If Not Store.ParamList(Key).Optimize Then Continue For
                        ' Field order is name, initial value or "random", lower bound, upper
                        ' bound, then the three transformation strings, matching the reader's
                        ' indices 1 to 6.
                        _Line = Key & Store.Delimiter
                        If Store.ParamList(Key).InitRandom Then
                            _Line += "random"
                        Else
                            _Line &= Store.ParamList(Key).InitVal.Value
                        End If
                        _Line = _Line & Store.Delimiter & Store.ParamList(Key).LowBnd.Value & Store.Delimiter & Store.ParamList(Key).UprBnd.Value & Store.Delimiter & Store.ParamList(Key).TxIn.Value & Store.Delimiter & Store.ParamList(Key).TxOst.Value & Store.Delimiter & Store.ParamList(Key).TxOut.Value
                        .Add(_Line)
                    Next
                    .Add("EndParams")
                End If

                If Store.IntegerParamList.Count > 0 Then
                    .Add("#Model Integer Parameters")
                    .Add("BeginIntegerParams")
                    For Each Key As String In Store.IntegerParamList.Keys
                        ' Written as name, initial value, lower bound and upper bound, matching
                        ' the reader's indices 1 to 3.
                        .Add(Key & Store.Delimiter & Store.IntegerParamList(Key).InitVal & Store.Delimiter & Store.IntegerParamList(Key).LowBnd & Store.Delimiter & Store.IntegerParamList(Key).UprBnd)
                    Next
                    .Add("EndIntegerParams")
                End If

                If Store.CombinatorialParamList.Count > 0 Then
                    .Add("#Model Combinatorial Parameters")
                    .Add("BeginCombinatorialParams")
                    For Each Key As String In Store.CombinatorialParamList.Keys
                        ' The type becomes the lower-case word that the reader later matches by
                        ' substring.
                        Select Case Store.CombinatorialParamList(Key).Type
                            Case [Enum].Type.Integer
                                _Line = "integer"
                            Case [Enum].Type.Real
                                _Line = "real"
                            Case [Enum].Type.String
                                _Line = "string"
                        End Select
                        .Add(Key & Store.Delimiter & _Line & Store.Delimiter & Store.CombinatorialParamList(Key).Count & Store.Delimiter & Store.CombinatorialParamList(Key).Val)
                    Next
                    .Add("EndCombinatorialParams")
                End If

                ' Extra files are saved only when parallel execution is on. Otherwise the list
                ' stays in memory but is absent from the file, so a later load starts without it.
                If Store.ParallelModelExec Then
                    If Store.ExtraFileList.Count > 0 Then
                        .Add("#Extra Files")
                        .Add("BeginExtraFiles")
                        For Each Line As String In Store.ExtraFileList
                            .Add(Line)
                        Next
                        .Add("EndExtraFiles")
                    End If
                End If

                .Add("#Math and Statistics")
                .Add("BeginMathAndStats")
                .Add("DiffType" & Store.Delimiter & Store.FiniteDifference.DiffType)
                .Add("DiffIncType" & Store.Delimiter & Store.FiniteDifference.DiffIncType)
                .Add("DiffIncrement" & Store.Delimiter & CStr(Store.FiniteDifference.DiffIncrement))
                ' Always 95, because CI_Pct is read-only; the reader does not parse this line
                ' back.
                .Add("CI_Pct" & Store.Delimiter & CStr(Store.MathAndStats.CI_Pct))
                If Store.MathAndStats.StdDev Then .Add("StdDev")
                If Store.MathAndStats.StdErr Then .Add("StdErr")
                If Store.MathAndStats.CorrCoeff Then .Add("CorrCoeff")
                If Store.MathAndStats.NormPlot Then .Add("NormPlot")
                If Store.MathAndStats.Beale Then .Add("Beale")
                If Store.MathAndStats.Linssen Then .Add("Linssen")
                If Store.MathAndStats.CooksD Then .Add("CooksD")
                If Store.MathAndStats.DFBETAS Then .Add("DFBETAS")
                If Store.MathAndStats.Matrices Then .Add("Matrices")
                If Store.MathAndStats.Confidence Then .Add("Confidence")
                If Store.MathAndStats.Sensitivity Then .Add("Sensitivity")
                If Store.MathAndStats.RunsTest Then .Add("RunsTest")
                If Store.MathAndStats.DurbinWatson Then .Add("Durbin-Watson")
                If Store.MathAndStats.MMRI Then .Add("MMRI")
                ' One of each Exclude/Include pair is always written. The reader switches the
                ' Exclude flags on and ignores the Include lines, which leaves the flags False.
                If Store.MathAndStats.ExcludeInsensitiveParameters Then
                    .Add("ExcludeInsensitiveParameters")
                Else
                    .Add("IncludeInsensitiveParameters")
                End If
                If Store.MathAndStats.ExcludeInsensitiveObservations Then
                    .Add("ExcludeInsensitiveObservations")
                Else
                    .Add("IncludeInsensitiveObservations")
                End If
                .Add("EndMathAndStats")
            End With

            ' A StreamWriter opened on a path creates or overwrites the file, so the previous
            ' content is fully replaced. Because the lines were built first, an exception while
            ' reading Store happens before the file is touched.
            Using TextWriter As New System.IO.StreamWriter(System.IO.Path.Combine(Definition.Store.Directory, Store.OstInTXT))
                With TextWriter
                    For Each Line As String In _File
                        .WriteLine(Line)
                    Next
                    .Close()
                End With
            End Using
        End Sub
    End Class
#End Region
End Class
End Namespace
