' Holds the settings for an OSTRICH calibration run and moves them between memory and the two text
' files ostIn.txt and OstOutput0.txt in the working directory. The shared Store, a Setting, is the
' one piece of state every part uses. Read.OstInTXT replaces Store with a fresh Setting, fills it
' from the input file, and then calls Read.OstOutputTXT to lay run results from the output file
' over the same entries. Write.OstInTXT renders that Store back into input-file text. The nested
' classes are property bags whose setters ignore Nothing, and the keyed lists create an entry the
' first time a missing key is read. Four separate shared dictionaries keep Enhanced* objects by
' string key.
Imports System.IO


Namespace ParaMESH
''' <summary>
''' Every member is Shared or a nested class, so the state below exists once per process and every
''' caller sees the same copy.
''' </summary>
Public Class OSTRICH
    ''' <summary>
    ''' Read.OstInTXT assigns a new Setting to this field. Anything that kept a reference to the old
    ''' Store, or to one of its sub-objects, keeps pointing at the discarded data after a read.
    ''' Building a Setting reads the current environment's executable from Definitions.Store, so
    ''' that store must be ready before OSTRICH is first touched.
    ''' </summary>
    Public Shared Store As New Setting
    ''' <summary>
    ''' Builds an id by inserting, after the first character of ID, the zero-based position of
    ''' FileID among the keys of the current environment's FileList as they enumerate, followed by a
    ''' dot. Example: keys "a","b","c", FileID "b" and ID "K12" give "K1.12". An unknown FileID has
    ''' position -1, which gives "K-1.12". An empty ID throws, because index 1 lies past its end.
    ''' </summary>
    Public Shared Function GetID(ByVal FileID As String, ByVal ID As String) As String
        Return ID.Insert(1, New List(Of String)(Definitions.Store.EnvironmentList(Definitions.Store.Environment).FileList.Keys).IndexOf(FileID).ToString & ".")
    End Function

    ''' <summary>
    ''' Hands out the live shared dictionary rather than a copy, so callers enumerate and change the
    ''' same registry that the keyed overload fills.
    ''' </summary>
    Public Shared ReadOnly Property CheckBoxList As Dictionary(Of String, EnhancedCheckbox)
        Get
            Return _CheckBoxList
        End Get
    End Property

    ''' <summary>
    ''' Reading a key that is not present stores a new EnhancedCheckbox under that key and returns
    ''' it, so even a read adds an entry. Assigning Nothing is ignored and leaves any existing entry
    ''' in place. The combo box, radio button and text box overloads below follow the same
    ''' get-or-create rule.
    ''' </summary>
    Public Shared Property CheckBoxList(ByVal Key As String) As EnhancedCheckbox
        Get
            If Not _CheckBoxList.ContainsKey(Key) Then _CheckBoxList(Key) = New EnhancedCheckbox
            Return _CheckBoxList(Key)
        End Get
        Set(ByVal value As EnhancedCheckbox)
            If Not IsNothing(value) Then _CheckBoxList(Key) = value
        End Set
    End Property

    Public Shared ReadOnly Property ComboBoxList As Dictionary(Of String, EnhancedComboBox)
        Get
            Return _ComboBoxList
        End Get
    End Property

    ''' <summary>
    ''' This registry is keyed independently of the other three, so the same key can hold one object
    ''' in each of the four dictionaries without clashing.
    ''' </summary>
    Public Shared Property ComboBoxList(ByVal Key As String) As EnhancedComboBox
        Get
            If Not _ComboBoxList.ContainsKey(Key) Then _ComboBoxList(Key) = New EnhancedComboBox
            Return _ComboBoxList(Key)
        End Get
        Set(ByVal value As EnhancedComboBox)
            If Not IsNothing(value) Then _ComboBoxList(Key) = value
        End Set
    End Property

    Public Shared ReadOnly Property RadioButtonList As Dictionary(Of String, EnhancedRadioButton)
        Get
            Return _RadioButtonList
        End Get
    End Property

    Public Shared Property RadioButtonList(ByVal Key As String) As EnhancedRadioButton
        Get
            If Not _RadioButtonList.ContainsKey(Key) Then _RadioButtonList(Key) = New EnhancedRadioButton
            Return _RadioButtonList(Key)
        End Get
        Set(ByVal value As EnhancedRadioButton)
            If Not IsNothing(value) Then _RadioButtonList(Key) = value
        End Set
    End Property

    Public Shared ReadOnly Property TextBoxList As Dictionary(Of String, EnhancedTextBox)
        Get
            Return _TextBoxList
        End Get
    End Property

    Public Shared Property TextBoxList(ByVal Key As String) As EnhancedTextBox
        Get
            If Not _TextBoxList.ContainsKey(Key) Then _TextBoxList(Key) = New EnhancedTextBox
            Return _TextBoxList(Key)
        End Get
        Set(ByVal value As EnhancedTextBox)
            If Not IsNothing(value) Then _TextBoxList(Key) = value
        End Set
    End Property

    ''' <summary>
    ''' The four backing dictionaries are created with the class and no code here reassigns them.
    ''' The references returned by the read-only list properties therefore stay the same objects for
    ''' the life of the process.
    ''' </summary>
    Private Shared _CheckBoxList As New Dictionary(Of String, EnhancedCheckbox)
    Private Shared _ComboBoxList As New Dictionary(Of String, EnhancedComboBox)
    Private Shared _RadioButtonList As New Dictionary(Of String, EnhancedRadioButton)
    Private Shared _TextBoxList As New Dictionary(Of String, EnhancedTextBox)

    ''' <summary>
    ''' Holds one settings object per optimiser, each created with its owner and exposed read-only,
    ''' so callers change values in place rather than swapping objects. Write.OstInTXT emits only
    ''' the object that matches Store.ProgramType, and only for the program types it has a case for.
    ''' </summary>
    Public Class Algorithm
        Public ReadOnly Property BisectionAlgorithm As New BisectionAlgorithm
        Public ReadOnly Property DDS As New DDS
        Public ReadOnly Property FletcherReeves As New FletcherReeves
        Public ReadOnly Property Genetic As New Genetic
        Public ReadOnly Property GRID As New GRID
        Public ReadOnly Property LevenbergMarquardt As New LevenbergMarquardt
        Public ReadOnly Property OdSearch As New OdSearch
        Public ReadOnly Property ParticleSwarm As New ParticleSwarm
        Public ReadOnly Property Powell As New Powell
        Public ReadOnly Property SimulatedAnnealing As New SimulatedAnnealing
        Public ReadOnly Property SteepestDescent As New SteepestDescent
    End Class

    ''' <summary>
    ''' Maps to the BeginBisectionAlg section. Read fills it from the keys ConvergenceVal,
    ''' MaxInnerIterations and MaxOuterIterations, and Write emits the same three keys when
    ''' ProgramType is BisectionAlgorithm.
    ''' </summary>
    Public Class BisectionAlgorithm
        Public Property ConvergenceValue As Double
            Get
                Return _ConvergenceValue
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceValue = value
            End Set
        End Property
        Public Property InnerIterations As Integer
            Get
                Return _InnerIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _InnerIterations = value
            End Set
        End Property
        Public Property OuterIterations As Integer
            Get
                Return _OuterIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _OuterIterations = value
            End Set
        End Property

        ''' <summary>
        ''' These defaults survive whenever the input file omits a key, because Read starts from a
        ''' new Setting: convergence 0.000001, 50 inner iterations and 20 outer iterations.
        ''' </summary>
        Private _ConvergenceValue As Double = 0.000001
        Private _InnerIterations As Integer = 50
        Private _OuterIterations As Integer = 20
    End Class

    ''' <summary>
    ''' Holds one row of the CombinatorialParams section: a type word, a count and a value string,
    ''' keyed by parameter name in Setting.CombinatorialParamList.
    ''' </summary>
    Public Class CombinatorialParam
        Public Property Count As Integer
            Get
                Return _Count
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _Count = value
            End Set
        End Property
        Public Property Optimize As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Optimize = value
            End Set
        End Property
        Public Property Type As Definitions.VariableType
            Get
                Return _Type
            End Get
            Set(ByVal value As Definitions.VariableType)
                ' Only Integer, Real and String are accepted, and any other VariableType is
                ' ignored. Type therefore always holds one of these three, which Write relies on
                ' when it picks the type word for each row.
                If Not IsNothing(value) AndAlso (value = Definitions.VariableType.Integer Or value = Definitions.VariableType.Real Or value = Definitions.VariableType.String) Then _Type = value
            End Set
        End Property
        ''' <summary>
        ''' Holds only the single field that follows the count on a CombinatorialParams row, because
        ''' Read takes field 3 as one token.
        ''' </summary>
        Public Property Val As String
            Get
                Return _Val
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Val = value
            End Set
        End Property

        Private _Count As Integer = 1
        Private _Optimize As Boolean = True
        Private _Type As Definitions.VariableType = Definitions.VariableType.String
        Private _Val As String = ""
    End Class

    ''' <summary>
    ''' Maps to the BeginDDSAlg section. The flag below is written as one of two bare keywords,
    ''' UseInitialParamValues or UseRandomParamValues. On reading, only the random keyword has an
    ''' effect.
    ''' </summary>
    Public Class DDS
        Public Property MaxIterations As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
        Public Property PerturbationValue As Double
            Get
                Return _PerturbationValue
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _PerturbationValue = value
            End Set
        End Property
        Public Property UseInitialParamValues As Boolean
            Get
                Return _UseInitialParamValues
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _UseInitialParamValues = value
            End Set
        End Property

        ''' <summary>
        ''' With the defaults, a DDS run that gives no section uses 100 iterations, a perturbation
        ''' of 0.5 and the initial parameter values.
        ''' </summary>
        Private _MaxIterations As Integer = 100
        Private _PerturbationValue As Double = 0.5
        Private _UseInitialParamValues As Boolean = True
    End Class

    ''' <summary>
    ''' Adds a numeric Value to the two string slots inherited from Field. Param uses this type for
    ''' every numeric quantity, so each one also carries its own backup and default text.
    ''' </summary>
    Public Class DoubleField
        Inherits Field
        Public Property Value As Double
            Get
                Return _Value
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Value = value
            End Set
        End Property

        Private _Value As Double = 0
    End Class

    ''' <summary>
    ''' Base for DoubleField and StringField. Both strings start empty, and the setters drop
    ''' Nothing, so neither can become Nothing through these properties.
    ''' </summary>
    Public Class Field
        Public Property BackupValue As String
            Get
                Return _BackupValue
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _BackupValue = value
            End Set
        End Property
        Public Property DefaultValue As String
            Get
                Return _DefaultValue
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _DefaultValue = value
            End Set
        End Property

        Private _BackupValue As String = ""
        Private _DefaultValue As String = ""
    End Class

    ''' <summary>
    ''' Holds one BeginFilePairs line of the form "template;model". The dictionary key in
    ''' Setting.FilePairList is the model-side file name, and Template is the file in front of the
    ''' semicolon. The Separator property is fixed at a tab.
    ''' </summary>
    Public Class FilePair
        Public ReadOnly Property Separator As String = vbTab
        Public Property Template As String
            Get
                Return _Template
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Template = value
            End Set
        End Property

        Private _Template As String = ""
    End Class

    ''' <summary>
    ''' Supplies the DiffType, DiffIncType and DiffIncrement lines that Write puts in every
    ''' MathAndStats section. By default this means forward differences with a value-relative
    ''' increment of 0.01.
    ''' </summary>
    Public Class FiniteDifference
        Public Property DiffIncrement As Double
            Get
                Return _DiffIncrement
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _DiffIncrement = value
            End Set
        End Property
        Public Property DiffIncType As String
            Get
                Return _DiffIncType
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _DiffIncType = value
            End Set
        End Property
        Public Property DiffType As String
            Get
                Return _DiffType
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _DiffType = value
            End Set
        End Property

        Private _DiffIncrement As Double = 0.01
        Private _DiffIncType As String = "value-relative"
        Private _DiffType As String = "forward"
    End Class

    ''' <summary>
    ''' Maps to the FletchReevesAlg section. Choosing Fletcher-Reeves also makes Write emit the
    ''' 1dSearch section from OdSearch.
    ''' </summary>
    Public Class FletcherReeves
        Public Property ConvergenceVal As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MaxIterations As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property

        Private _ConvergenceVal As Double = 0.000001
        Private _MaxIterations As Integer = 20
    End Class

    ''' <summary>
    ''' Defaults are 50 individuals over 10 generations, with a 0.05 mutation rate and 1 survivor
    ''' per generation.
    ''' </summary>
    Public Class Genetic
        Public Property ConvergenceVal As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MutationRate As Double
            Get
                Return _MutationRate
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _MutationRate = value
            End Set
        End Property
        Public Property NumGenerations As Integer
            Get
                Return _NumGenerations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _NumGenerations = value
            End Set
        End Property
        Public Property PopulationSize As Integer
            Get
                Return _PopulationSize
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _PopulationSize = value
            End Set
        End Property
        Public Property Survivors As Integer
            Get
                Return _Survivors
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _Survivors = value
            End Set
        End Property

        Private _ConvergenceVal As Double = 0.0001
        Private _MutationRate As Double = 0.05
        Private _NumGenerations As Integer = 10
        Private _PopulationSize As Integer = 50
        Private _Survivors As Integer = 1
    End Class

    ''' <summary>
    ''' Has no members, so a grid run carries no settings of its own here.
    ''' </summary>
    Public Class GRID

    End Class

    ''' <summary>
    ''' Holds one BeginIntegerParams row: initial value, lower bound and upper bound, in that column
    ''' order. All three start at 0.
    ''' </summary>
    Public Class IntegerParam
        Public Property InitVal As Integer
            Get
                Return _InitVal
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _InitVal = value
            End Set
        End Property
        Public Property LowBnd As Integer
            Get
                Return _LowBnd
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _LowBnd = value
            End Set
        End Property
        Public Property Optimize As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Optimize = value
            End Set
        End Property
        Public Property UprBnd As Integer
            Get
                Return _UprBnd
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _UprBnd = value
            End Set
        End Property

        Private _InitVal As Integer = 0
        Private _LowBnd As Integer = 0
        Private _Optimize As Boolean = True
        Private _UprBnd As Integer = 0
    End Class

    ''' <summary>
    ''' Maps to the BeginLevMar section. Write emits this section for both the Levenberg-Marquardt
    ''' and the GML-MS program types.
    ''' </summary>
    Public Class LevenbergMarquardt
        Public Property AlgorithmConvergenceValue As Double
            Get
                Return _AlgorithmConvergenceValue
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _AlgorithmConvergenceValue = value
            End Set
        End Property
        Public Property InitialLambda As Double
            Get
                Return _InitialLambda
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _InitialLambda = value
            End Set
        End Property
        Public Property LambdaPhiRatio As Double
            Get
                Return _LambdaPhiRatio
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _LambdaPhiRatio = value
            End Set
        End Property
        Public Property LambdaRelReduction As Double
            Get
                Return _LambdaRelReduction
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _LambdaRelReduction = value
            End Set
        End Property
        Public Property LambdaScaleFactor As Double
            Get
                Return _LambdaScaleFactor
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _LambdaScaleFactor = value
            End Set
        End Property
        Public Property MaxIterations As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property
        ''' <summary>
        ''' Stored as a Double, but Read accepts only integer text for MaxLambdas, so a file value
        ''' such as 10.5 leaves the default of 10 in place.
        ''' </summary>
        Public Property MaxLambdas As Double
            Get
                Return _MaxLambdas
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _MaxLambdas = value
            End Set
        End Property
        Public Property MoveLimit As Double
            Get
                Return _MoveLimit
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _MoveLimit = value
            End Set
        End Property
        Public Property MultiStart As Integer
            Get
                Return _MultiStart
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _MultiStart = value
            End Set
        End Property

        Private _AlgorithmConvergenceValue As Double = 0.0001
        Private _InitialLambda As Double = 10
        Private _LambdaPhiRatio As Double = 0.3
        Private _LambdaRelReduction As Double = 0.01
        Private _LambdaScaleFactor As Double = 1.1
        Private _MaxIterations As Integer = 30
        Private _MaxLambdas As Double = 10
        Private _MoveLimit As Double = 0.1
        Private _MultiStart As Integer = 1
    End Class

    ''' <summary>
    ''' Each Boolean matches one bare keyword in the MathAndStats section: if the keyword is
    ''' present, the flag is True. Six flags default to True here, but Read.OstInTXT clears those
    ''' six before parsing. After a read, only the keywords actually found in the file are on.
    ''' </summary>
    Public Class MathAndStats
        Public Property Beale As Boolean
            Get
                Return _Beale
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Beale = value
            End Set
        End Property
        ''' <summary>
        ''' Fixed at 95 and written on every save as CI_Pct. The output reader looks for the header
        ''' "LINEAR CONFIDENCE INTERVALS (95.00%)", which agrees with this value.
        ''' </summary>
        Public ReadOnly Property CI_Pct As Double = 95
        Public Property Confidence As Boolean
            Get
                Return _Confidence
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Confidence = value
            End Set
        End Property
        Public Property CooksD As Boolean
            Get
                Return _CooksD
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _CooksD = value
            End Set
        End Property
        Public Property CorrCoeff As Boolean
            Get
                Return _CorrCoeff
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _CorrCoeff = value
            End Set
        End Property
        Public Property DFBETAS As Boolean
            Get
                Return _DFBETAS
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _DFBETAS = value
            End Set
        End Property
        Public Property DurbinWatson As Boolean
            Get
                Return _DurbinWatson
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _DurbinWatson = value
            End Set
        End Property
        Public Property ExcludeInsensitiveObservations As Boolean
            Get
                Return _ExcludeInsensitiveObservations
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _ExcludeInsensitiveObservations = value
            End Set
        End Property
        Public Property ExcludeInsensitiveParameters As Boolean
            Get
                Return _ExcludeInsensitiveParameters
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _ExcludeInsensitiveParameters = value
            End Set
        End Property
        Public Property Linssen As Boolean
            Get
                Return _Linssen
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Linssen = value
            End Set
        End Property
        Public Property Matrices As Boolean
            Get
                Return _Matrices
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Matrices = value
            End Set
        End Property
        Public Property MMRI As Boolean
            Get
                Return _MMRI
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _MMRI = value
            End Set
        End Property
        Public Property NormPlot As Boolean
            Get
                Return _NormPlot
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _NormPlot = value
            End Set
        End Property
        Public Property RunsTest As Boolean
            Get
                Return _RunsTest
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _RunsTest = value
            End Set
        End Property
        Public Property Sensitivity As Boolean
            Get
                Return _Sensitivity
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Sensitivity = value
            End Set
        End Property
        Public Property StdDev As Boolean
            Get
                Return _StdDev
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _StdDev = value
            End Set
        End Property
        Public Property StdErr As Boolean
            Get
                Return _StdErr
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _StdErr = value
            End Set
        End Property

        Private _Beale As Boolean = False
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
    End Class

    ''' <summary>
    ''' Combines one BeginObservations row (observed value, weight, file, keyword, line, column,
    ''' token) with the results that Read.OstOutputTXT later copies from the residuals table.
    ''' </summary>
    Public Class Observation
        Public Property Col As Integer
            Get
                Return _Col
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _Col = value
            End Set
        End Property
        Public Property File As String
            Get
                Return _File
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _File = value
            End Set
        End Property
        Public Property Keyword As String
            Get
                Return _Keyword
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Keyword = value
            End Set
        End Property
        Public Property Line As Integer
            Get
                Return _Line
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _Line = value
            End Set
        End Property
        Public Property Observed As Double
            Get
                Return _Observed
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Observed = value
            End Set
        End Property
        Public Property Simulated As Double
            Get
                Return _Simulated
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Simulated = value
            End Set
        End Property
        ''' <summary>
        ''' The token is the single character that separates columns in the model output file. Write
        ''' puts it between single quotes, and Read has special handling so that a whitespace token
        ''' survives the round trip.
        ''' </summary>
        Public Property Tok As Char
            Get
                Return _Tok
            End Get
            Set(ByVal value As Char)
                If Definitions.IsChar(value) Then _Tok = value
            End Set
        End Property
        Public Property Weight As Double
            Get
                Return _Weight
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Weight = value
            End Set
        End Property
        Public Property WeightedResidual As Double
            Get
                Return _WeightedResidual
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _WeightedResidual = value
            End Set
        End Property

        Private _Col As Integer = 1
        Private _File As String = ""
        Private _Keyword As String = ""
        Private _Line As Integer = 0
        Private _Observed As Double = 0
        Private _Simulated As Double = 0
        Private _Tok As Char = Convert.ToChar(vbTab)
        Private _Weight As Double = 1
        Private _WeightedResidual As Double = 0
    End Class

    ''' <summary>
    ''' Maps to the 1dSearch section, which Write emits only for the Powell, Fletcher-Reeves and
    ''' Steepest-Descent program types. The method name is passed through as text and defaults to
    ''' Brent.
    ''' </summary>
    Public Class OdSearch
        Public Property OdSearchConvergeVal As Double
            Get
                Return _OdSearchConvergeVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _OdSearchConvergeVal = value
            End Set
        End Property
        Public Property OdSearchMethod As String
            Get
                Return _OdSearchMethod
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _OdSearchMethod = value
            End Set
        End Property

        Private _OdSearchConvergeVal As Double = 0.0001
        Private _OdSearchMethod As String = "Brent"
    End Class

    ''' <summary>
    ''' Filled only by Read.OstOutputTXT from the correlation, error-variance and optimal-set
    ''' blocks. All five values stay 0 when no output file exists.
    ''' </summary>
    Public Class Output
        'correlation between simulated and observed results
        Public Property Corr As Double
            Get
                Return _Corr
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Corr = value
            End Set
        End Property
        Public Property CorrSquared As Double
            Get
                Return _CorrSquared
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _CorrSquared = value
            End Set
        End Property
        Public Property ObjectiveFunction As Double
            Get
                Return _ObjectiveFunction
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ObjectiveFunction = value
            End Set
        End Property
        Public Property StdErr As Double
            Get
                Return _StdErr
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _StdErr = value
            End Set
        End Property
        Public Property Variance As Double
            Get
                Return _Variance
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Variance = value
            End Set
        End Property

        Private _Corr As Double = 0
        Private _CorrSquared As Double = 0
        Private _ObjectiveFunction As Double = 0
        Private _StdErr As Double = 0
        Private _Variance As Double = 0
    End Class

    ''' <summary>
    ''' One continuous parameter. InitVal, InitRandom, the bounds and the three transformation names
    ''' come from ostIn.txt. CompSensitivity, LowCI, UprCI, OptimalValue and StdErr are copied from
    ''' OstOutput0.txt.
    ''' </summary>
    Public Class Param
        Public ReadOnly Property CompSensitivity As New DoubleField
        Public ReadOnly Property InitVal As New DoubleField
        Public Property InitRandom As Boolean
            Get
                Return _InitRandom
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _InitRandom = value
            End Set
        End Property
        Public ReadOnly Property LowBnd As New DoubleField
        Public ReadOnly Property LowCI As New DoubleField
        Public ReadOnly Property OptimalValue As New DoubleField
        Public Property Optimize As Boolean
            Get
                Return _Optimize
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _Optimize = value
            End Set
        End Property
        Public ReadOnly Property StdErr As New DoubleField
        Public ReadOnly Property TxIn As New StringField
        Public ReadOnly Property TxOst As New StringField
        Public ReadOnly Property TxOut As New StringField
        Public ReadOnly Property UprBnd As New DoubleField
        Public ReadOnly Property UprCI As New DoubleField

        Private _InitRandom As Boolean = False
        Private _Optimize As Boolean = True

        ''' <summary>
        ''' The three transformation slots start as "none". A parameter created only by reading
        ''' results therefore still writes a complete BeginParams row.
        ''' </summary>
        Public Sub New()
            TxIn.Value = "none"
            TxOst.Value = "none"
            TxOut.Value = "none"
        End Sub
    End Class

    ''' <summary>
    ''' Defaults describe a swarm of 20 over 50 generations, with cognitive and social weights of 2
    ''' and an inertia weight of 1.2 that is reduced by 0.1.
    ''' </summary>
    Public Class ParticleSwarm
        Public Property CognitiveParam As Double
            Get
                Return _CognitiveParam
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _CognitiveParam = value
            End Set
        End Property
        Public Property ConstrictionFactor As Double
            Get
                Return _ConstrictionFactor
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConstrictionFactor = value
            End Set
        End Property
        Public Property ConvergenceVal As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property InertiaReductionRate As Double
            Get
                Return _InertiaReductionRate
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _InertiaReductionRate = value
            End Set
        End Property
        Public Property InertiaWeight As Double
            Get
                Return _InertiaWeight
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _InertiaWeight = value
            End Set
        End Property
        Public Property NumGenerations As Integer
            Get
                Return _NumGenerations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _NumGenerations = value
            End Set
        End Property
        Public Property SocialParam As Double
            Get
                Return _SocialParam
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _SocialParam = value
            End Set
        End Property
        Public Property SwarmSize As Integer
            Get
                Return _SwarmSize
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _SwarmSize = value
            End Set
        End Property

        Private _CognitiveParam As Double = 2
        Private _ConstrictionFactor As Double = 1
        Private _ConvergenceVal As Double = 0.001
        Private _InertiaReductionRate As Double = 0.1
        Private _InertiaWeight As Double = 1.2
        Private _NumGenerations As Integer = 50
        Private _SocialParam As Double = 2
        Private _SwarmSize As Integer = 20
    End Class

    ''' <summary>
    ''' Maps to the PowellAlg section. Choosing Powell also makes Write emit the 1dSearch section.
    ''' </summary>
    Public Class Powell
        Public Property ConvergenceVal As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MaxIterations As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property

        Private _ConvergenceVal As Double = 0.000001
        Private _MaxIterations As Integer = 20
    End Class

    ''' <summary>
    ''' Parses the input and output files into OSTRICH.Store. The scratch fields at the end of the
    ''' class are shared by every call, so each parse and each GetField call overwrites the values
    ''' left by the previous one.
    ''' </summary>
    Public Class Read
        ''' <summary>
        ''' Loads ostIn.txt into a new Store. It runs in a fixed order: read all lines, reset Store,
        ''' scan every line for top-level keywords, parse each Begin/End section, and finally call
        ''' OstOutputTXT to add results.
        ''' </summary>
        Public Shared Sub OstInTXT()
            Dim i As Integer

            _File = New List(Of String)
            ' StreamReader throws if the file cannot be opened. That happens before Store is
            ' replaced, so a failed open leaves the previous configuration intact.
            Using Sr As New StreamReader(Definitions.Store.WorkingDirectory & "\" & OSTRICH.Store.OstInTXT)
                With Sr
                    While .Peek > -1
                        _File.Add(.ReadLine)
                    End While
                    .Close()
                End With
            End Using

            ' A fresh Setting returns every list and value to its default, so parameters,
            ' observations and file pairs from an earlier read do not carry over.
            Store = New Setting
            ' These six flags default to True in MathAndStats. They are cleared here so that,
            ' after the MathAndStats section below, only the keywords present in the file are on.
            With Store.MathAndStats
                .Confidence = False
                .CorrCoeff = False
                .NormPlot = False
                .Sensitivity = False
                .StdDev = False
                .StdErr = False
            End With

            ' The top-level pass looks at every line, including lines inside sections. Field 0 is
            ' matched as the keyword without regard to case, and field 1, split on spaces or tabs,
            ' is the value. Section keys such as MaxIterations match none of these cases, so they
            ' are skipped here.
            For i = 0 To _File.Count - 1
                _Value = GetField(_File(i), 1)
                Select Case GetField(_File(i)).ToUpper
                    Case "CHECKSENSITIVITIES" 'No
                        ' Any value other than No, including a bare keyword with no value, turns
                        ' sensitivity checking on. Both "CheckSensitivities yes" and
                        ' "CheckSensitivities" give True.
                        If _Value.ToUpper <> "NO" Then Store.CheckSensitivities = True
                    Case "MODELEXECUTABLE" 'any string value
                        If _Value.Length > 0 Then Store.ModelExecutable = _Value
                    Case "MODELSUBDIR" 'any string value
                        If _Value.Length > 0 Then Store.ModelSubdir = _Value
                    Case "OBJECTIVEFUNCTION" 'RootMeanSquaredError, SumOfAbsoluteErros, SumOfSquaredError, SumOfAbsoluteWeightedError, SumOfSquaredWeightedError
                        If _Value.Length > 0 Then Store.ObjectiveFunction = _Value
                    Case "PARALLELMODELEXEC"
                        ' The keyword alone switches parallel execution on, and its value is not
                        ' inspected. Because a fresh Setting starts with False, a file without the
                        ' keyword leaves it off.
                        Store.ParallelModelExec = True
                    Case "PROGRAMTYPE"
                        If _Value.Length > 0 Then Store.ProgramType = _Value
                    Case "RANDOMSEED"
                        ' A non-numeric seed is skipped, so Seed keeps its default of 0.
                        If IsNumeric(_Value) Then Store.Seed = Convert.ToDouble(_Value)
                End Select
            Next

            ' In the FilePairs section, ";" is added to the separators for each call. With
            ' "model.tpl;model.in", field 1 is "model.in" and becomes the key, and field 0
            ' "model.tpl" becomes its Template. A line with no second field has an empty key and
            ' is skipped.
            _Section = GetSection("FilePairs", _File)
            For i = 0 To _Section.Count - 1
                _Key = GetField(_Section(i), 1, ";")
                If _Key.Length > 0 Then
                    _Value = GetField(_Section(i), 0, ";")
                    If _Value.Length > 0 Then Store.FilePairList(_Key).Template = _Value
                End If
            Next

            ' Each algorithm section below has the same shape: the key is field 0, compared in
            ' upper case; the value is field 1; and a value is stored only when it passes the
            ' numeric or integer check for its property.
            _Section = GetSection("BisectionAlg", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then Store.Algorithm.BisectionAlgorithm.ConvergenceValue = Convert.ToDouble(_Value)
                    Case "MAXINNERITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.BisectionAlgorithm.InnerIterations = Convert.ToInt32(_Value)
                    Case "MAXOUTERITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.BisectionAlgorithm.OuterIterations = Convert.ToInt32(_Value)
                End Select
            Next

            _Section = GetSection("DDSAlg", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "MAXITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.DDS.MaxIterations = Convert.ToInt32(_Value)
                    Case "PERTURBATIONVALUE"
                        If IsNumeric(_Value) Then Store.Algorithm.DDS.PerturbationValue = Convert.ToDouble(_Value)
                    Case "USERANDOMPARAMVALUES"
                        ' Only the random keyword changes this flag. A fresh Setting already holds
                        ' True, so the UseInitialParamValues keyword needs no case of its own.
                        Store.Algorithm.DDS.UseInitialParamValues = False
                End Select
            Next

            _Section = GetSection("FletchReevesAlg", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then Store.Algorithm.FletcherReeves.ConvergenceVal = Convert.ToDouble(_Value)
                    Case "MAXITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.FletcherReeves.MaxIterations = Convert.ToInt32(_Value)
                End Select
            Next

            ' Keys in the LevMar section can appear in any order. A repeated key keeps the last
            ' valid value, because each matching line overwrites the previous one.
            _Section = GetSection("LevMar", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "INITIALLAMBDA"
                        If IsNumeric(_Value) Then Store.Algorithm.LevenbergMarquardt.InitialLambda = Convert.ToDouble(_Value)
                    Case "LAMBDASCALEFACTOR"
                        If IsNumeric(_Value) Then Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor = Convert.ToDouble(_Value)
                    Case "MOVELIMIT"
                        If IsNumeric(_Value) Then Store.Algorithm.LevenbergMarquardt.MoveLimit = Convert.ToDouble(_Value)
                    Case "ALGORITHMCONVERGENCEVALUE"
                        If IsNumeric(_Value) Then Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue = Convert.ToDouble(_Value)
                    Case "LAMBDAPHIRATIO"
                        If IsNumeric(_Value) Then Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio = Convert.ToDouble(_Value)
                    Case "LAMBDARELREDUCTION"
                        If IsNumeric(_Value) Then Store.Algorithm.LevenbergMarquardt.LambdaRelReduction = Convert.ToDouble(_Value)
                    Case "MAXLAMBDAS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.LevenbergMarquardt.MaxLambdas = Convert.ToInt32(_Value)
                    Case "MAXITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.LevenbergMarquardt.MaxIterations = Convert.ToInt32(_Value)
                    Case "NUMMULTISTARTS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.LevenbergMarquardt.MultiStart = Convert.ToInt32(_Value)
                End Select
            Next

            _Section = GetSection("PowellAlg", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then Store.Algorithm.Powell.ConvergenceVal = Convert.ToDouble(_Value)
                    Case "MAXITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.Powell.MaxIterations = Convert.ToInt32(_Value)
                End Select
            Next

            _Section = GetSection("SteepDescAlg", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "CONVERGENCEVAL"
                        If IsNumeric(_Value) Then Store.Algorithm.SteepestDescent.ConvergenceVal = Convert.ToDouble(_Value)
                    Case "MAXITERATIONS"
                        If Definitions.IsInteger(_Value) Then Store.Algorithm.SteepestDescent.MaxIterations = Convert.ToInt32(_Value)
                End Select
            Next

            ' The header begins with a digit. GetSection compares trimmed, upper-cased lines, so
            ' it matches "Begin1dSearch" as BEGIN1DSEARCH.
            _Section = GetSection("1dSearch", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "1DSEARCHCONVERGEVAL"
                        If IsNumeric(_Value) Then Store.Algorithm.OdSearch.OdSearchConvergeVal = Convert.ToDouble(_Value)
                    Case "1DSEARCHMETHOD" 'For Options, see OSTRICH Manual. options are parabolic, parabolic-golden, or brent 
                        If _Value.Length > 0 Then Store.Algorithm.OdSearch.OdSearchMethod = _Value
                End Select
            Next

            _Section = GetSection("Observations", _File)
            For i = 0 To _Section.Count - 1
                _Key = GetField(_Section(i))
                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(i), 1) 'observed
                    _Collection(2) = GetField(_Section(i), 2) 'Weight
                    _Collection(3) = GetField(_Section(i), 3, ";") 'TXTOBS
                    _Collection(4) = GetField(_Section(i), 4, ";") 'KEY
                    _Collection(5) = GetField(_Section(i), 5, ";") 'LINE
                    _Collection(6) = GetField(_Section(i), 6, ";") 'COL
                    ' Passing EndLine keeps the scan going past separators. Together with the
                    ' special case below, this lets the quoted token still be recovered when the
                    ' token itself is a separator.
                    _Collection(7) = GetField(_Section(i), 7, ";", True) 'TOK

                    If Definitions.IsInteger(_Collection(6)) Then Store.ObservationList(_Key).Col = Convert.ToInt32(_Collection(6))
                    If _Collection(3).Length > 0 Then Store.ObservationList(_Key).File = _Collection(3)
                    ' OST_NULL means the observation has no keyword. It is stored as an empty
                    ' string, and Write turns an empty keyword back into OST_NULL.
                    If _Collection(4).ToUpper = "OST_NULL" Then
                        Store.ObservationList(_Key).Keyword = ""
                    ElseIf _Collection(4).Length > 0 Then
                        Store.ObservationList(_Key).Keyword = _Collection(4)
                    End If
                    If Definitions.IsInteger(_Collection(5)) Then Store.ObservationList(_Key).Line = Convert.ToInt32(_Collection(5))
                    If IsNumeric(_Collection(1)) Then Store.ObservationList(_Key).Observed = Convert.ToDouble(_Collection(1))
                    ' Convert.ToChar needs exactly one character left after the quotes are trimmed
                    ' and throws otherwise, for example on "''" or "'ab'".
                    ' A whitespace token such as the default tab splits "'<tab>'" into two fields,
                    ' leaving a lone quote here, so the character is taken from between the quotes.
                    If _Collection(7) = "'" AndAlso _Section(i).LastIndexOf("'"c) >= 2 AndAlso _Section(i)(_Section(i).LastIndexOf("'"c) - 2) = "'"c Then
                        ' Example: for a row ending in 3, tab, quote, tab, quote, the last quote
                        ' is at position p. Position p-2 holds the opening quote, so the tab at
                        ' p-1 is stored as Tok.
                        Store.ObservationList(_Key).Tok = _Section(i)(_Section(i).LastIndexOf("'"c) - 1)
                    ElseIf _Collection(7).Length > 0 Then
                        ' Both single and double quotes are trimmed from the ends, so 'x' and "x"
                        ' both give x.
                        Store.ObservationList(_Key).Tok = Convert.ToChar(_Collection(7).Trim(Convert.ToChar("'"), Convert.ToChar("""")))
                    End If
                    If IsNumeric(_Collection(2)) Then Store.ObservationList(_Key).Weight = Convert.ToDouble(_Collection(2))
                End If
            Next

            ' Params row columns are: name, initial value or the word random, lower bound, upper
            ' bound, and three transformation names. Each column is one whitespace-separated
            ' token, and only columns that parse or are non-empty replace the defaults.
            _Section = GetSection("Params", _File)
            For i = 0 To _Section.Count - 1
                _Key = GetField(_Section(i))
                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(i), 1)
                    _Collection(2) = GetField(_Section(i), 2)
                    _Collection(3) = GetField(_Section(i), 3)
                    _Collection(4) = GetField(_Section(i), 4)
                    _Collection(5) = GetField(_Section(i), 5)
                    _Collection(6) = GetField(_Section(i), 6)

                    ' A numeric first column sets InitVal. The word random, in any case, sets
                    ' InitRandom and leaves InitVal at 0. Any other text changes neither.
                    If IsNumeric(_Collection(1)) Then
                        Store.ParamList(_Key).InitVal.Value = Convert.ToDouble(_Collection(1))
                    ElseIf _Collection(1).ToUpper = "RANDOM" Then
                        Store.ParamList(_Key).InitRandom = True
                    End If
                    If IsNumeric(_Collection(2)) Then Store.ParamList(_Key).LowBnd.Value = Convert.ToDouble(_Collection(2))
                    If _Collection(4).Length > 0 Then Store.ParamList(_Key).TxIn.Value = _Collection(4)
                    If _Collection(5).Length > 0 Then Store.ParamList(_Key).TxOst.Value = _Collection(5)
                    If _Collection(6).Length > 0 Then Store.ParamList(_Key).TxOut.Value = _Collection(6)
                    ' The upper bound is column 3, after the lower bound in column 2, which
                    ' matches the order Write uses.
                    If IsNumeric(_Collection(3)) Then Store.ParamList(_Key).UprBnd.Value = Convert.ToDouble(_Collection(3))

                End If
            Next

            ' Each IntegerParams row is name, initial value, lower bound and upper bound. A row
            ' that names a parameter creates its entry even if none of the three values is an
            ' integer.
            _Section = GetSection("IntegerParams", _File)
            For i = 0 To _Section.Count - 1
                _Key = GetField(_Section(i))
                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(i), 1)
                    _Collection(2) = GetField(_Section(i), 2)
                    _Collection(3) = GetField(_Section(i), 3)

                    If Definitions.IsInteger(_Collection(1)) Then Store.IntegerParamList(_Key).InitVal = Convert.ToInt32(_Collection(1))
                    If Definitions.IsInteger(_Collection(2)) Then Store.IntegerParamList(_Key).LowBnd = Convert.ToInt32(_Collection(2))
                    If Definitions.IsInteger(_Collection(3)) Then Store.IntegerParamList(_Key).UprBnd = Convert.ToInt32(_Collection(3))

                End If
            Next

            _Section = GetSection("CombinatorialParams", _File)
            For i = 0 To _Section.Count - 1
                _Key = GetField(_Section(i))
                If _Key.Length > 0 Then
                    _Collection = New Dictionary(Of Integer, String)
                    _Collection(1) = GetField(_Section(i), 1)
                    _Collection(2) = GetField(_Section(i), 2)
                    _Collection(3) = GetField(_Section(i), 3)

                    ' The count is column 2, after the type word in column 1, which matches the
                    ' order Write emits.
                    If Definitions.IsInteger(_Collection(2)) Then Store.CombinatorialParamList(_Key).Count = Convert.ToInt32(_Collection(2))
                    If _Collection(1).Length > 0 Then
                        ' The type word is tested by substring in the order integer, real, string,
                        ' so any word containing INTEGER becomes Integer. A word matching none of
                        ' the three leaves the String default.
                        If _Collection(1).ToUpper.Contains("INTEGER") Then
                            Store.CombinatorialParamList(_Key).Type = Definitions.VariableType.Integer
                        ElseIf _Collection(1).ToUpper.Contains("REAL") Then
                            Store.CombinatorialParamList(_Key).Type = Definitions.VariableType.Real
                        ElseIf _Collection(1).ToUpper.Contains("STRING") Then
                            Store.CombinatorialParamList(_Key).Type = Definitions.VariableType.String
                        End If
                    End If
                    If _Collection(3).Length > 0 Then Store.CombinatorialParamList(_Key).Val = _Collection(3)
                End If
            Next

            ' Each ExtraFiles line contributes its first token. Removing the name and adding it
            ' again keeps one copy per name and moves a repeated name to the end of the list.
            _Section = GetSection("ExtraFiles", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i))
                If _Value.Length > 0 Then
                    With Store.ExtraFileList
                        If .Contains(_Value) Then .Remove(_Value)
                        .Add(_Value)
                    End With
                End If
            Next

            ' MathAndStats keywords only turn flags on. IncludeInsensitiveParameters and
            ' IncludeInsensitiveObservations match no case, so the Exclude flags stay False, as
            ' the fresh Setting set them.
            _Section = GetSection("MathAndStats", _File)
            For i = 0 To _Section.Count - 1
                _Value = GetField(_Section(i), 1)
                Select Case GetField(_Section(i)).ToUpper
                    Case "DIFFTYPE"
                        If _Value.Length > 0 Then Store.FiniteDifference.DiffType = _Value
                    Case "DIFFINCTYPE"
                        If _Value.Length > 0 Then Store.FiniteDifference.DiffIncType = _Value
                    Case "DIFFINCREMENT"
                        If IsNumeric(_Value) Then Store.FiniteDifference.DiffIncrement = Convert.ToDouble(_Value)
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

            ' Results are read only after the input has rebuilt Store, so output values land on
            ' the parameter and observation entries just parsed rather than on stale ones.
            OstOutputTXT()

        End Sub

        ''' <summary>
        ''' Copies results from OstOutput0.txt into the current Store and sets OutputExists to True
        ''' on completion. It is called by OstInTXT after parsing, and it can also be called on its
        ''' own to refresh results.
        ''' </summary>
        Public Shared Sub OstOutputTXT()
            Dim i As Integer

            ' When no output file exists, the run has no results. Store keeps the values from the
            ' input file, and OutputExists is set to False.
            If Not File.Exists(Definitions.Store.WorkingDirectory & "\" & OSTRICH.Store.OstOutputTXT) Then
                OSTRICH.Store.OutputExists = False
                Exit Sub
            End If

            _File = New List(Of String)
            Using Sr As New StreamReader(Definitions.Store.WorkingDirectory & "\" & OSTRICH.Store.OstOutputTXT)
                With Sr
                    While .Peek > -1
                        _File.Add(.ReadLine)
                    End While
                    .Close()
                End With
            End Using

            ' Headers are matched as whole lines in upper case, with no trimming, so extra spaces
            ' around a header stop it matching. Each block moves i forward by itself, and the
            ' For's Next then steps past the line that ended the block.
            For i = 0 To _File.Count - 1
                If i >= _File.Count Then Exit For
                Select Case _File(i).ToUpper
                    Case "COMPOSITE SCALED SENSITIVITIES"
                        i += 1
                        ' Reads lines of the form "name : value" until the first line without a
                        ' colon. Example: "k1 : 0.52" gives key k1 and value 0.52, because the run
                        ' of space, colon and space counts as one separator.
                        Do While i < _File.Count
                            If Not _File(i).Contains(":") Then Exit Do
                            _Key = GetField(_File(i), , ":")
                            _Value = GetField(_File(i), 1, ":")
                            ' The keyed ParamList getter creates an entry when the name is new. A
                            ' parameter that appears only in the output therefore joins the list
                            ' and is written on the next save.
                            If IsNumeric(_Value) Then Store.ParamList(_Key).CompSensitivity.Value = Convert.ToDouble(_Value)
                            i += 1
                        Loop
                    Case "CORRELATION BETWEEN MEASURED AND SIMULATED OBSERVATIONS"
                        i += 1
                        Do While i < _File.Count
                            If Not _File(i).Contains(":") Then Exit Do
                            _Key = GetField(_File(i), , ":")
                            _Value = GetField(_File(i), 1, ":")
                            Select Case _Key.ToUpper
                                ' Within this block, only the keys Ry and Ry-Squared are used.
                                ' Other colon lines are consumed without effect.
                                Case "RY"
                                    If IsNumeric(_Value) Then Store.Output.Corr = Convert.ToDouble(_Value)
                                Case "RY-SQUARED"
                                    If IsNumeric(_Value) Then Store.Output.CorrSquared = Convert.ToDouble(_Value)
                            End Select
                            i += 1
                        Loop

                    Case "ERROR VARIANCE AND STANDARD ERROR OF THE REGRESSION"
                        i += 1
                        Do While i < _File.Count
                            If Not _File(i).Contains(":") Then Exit Do
                            _Key = GetField(_File(i), , ":")
                            _Value = GetField(_File(i), 1, ":")
                            Select Case _Key.ToUpper
                                Case "S"
                                    If IsNumeric(_Value) Then Store.Output.StdErr = Convert.ToDouble(_Value)
                                ' In this block, "s" fills StdErr and "s^2" fills Variance.
                                Case "S^2"
                                    If IsNumeric(_Value) Then Store.Output.Variance = Convert.ToDouble(_Value)
                            End Select
                            i += 1
                        Loop
                    ' Rows up to the line containing "Volume Ratio" are split on whitespace into
                    ' name, lower limit and upper limit. Column titles and blank lines fail the
                    ' numeric tests, so they create no entries. If there is no Volume Ratio line,
                    ' the loop runs to the end of the file.
                    Case "LINEAR CONFIDENCE INTERVALS (95.00%)"
                        i += 1
                        Do While i < _File.Count
                            If _File(i).Contains("Volume Ratio") Then Exit Do
                            _Key = GetField(_File(i))
                            _Collection = New Dictionary(Of Integer, String)
                            _Collection(1) = GetField(_File(i), 1)
                            _Collection(2) = GetField(_File(i), 2)
                            If IsNumeric(_Collection(1)) Then Store.ParamList(_Key).LowCI.Value = Convert.ToDouble(_Collection(1))
                            If IsNumeric(_Collection(2)) Then Store.ParamList(_Key).UprCI.Value = Convert.ToDouble(_Collection(2))
                            i += 1
                        Loop
                    ' The residual table ends at the first line whose first field is empty, such
                    ' as a blank line. Each row gives observed, simulated and weighted residual in
                    ' fields 1 to 3. A header row is passed over because its fields are not
                    ' numeric.
                    Case "OBSERVATION RESIDUALS"
                        i += 1
                        Do While i < _File.Count
                            If GetField(_File(i)) <> "" Then
                                _Key = GetField(_File(i))
                                _Collection = New Dictionary(Of Integer, String)
                                _Collection(1) = GetField(_File(i), 1)
                                _Collection(2) = GetField(_File(i), 2)
                                _Collection(3) = GetField(_File(i), 3)
                                If IsNumeric(_Collection(1)) Then Store.ObservationList(_Key).Observed = Convert.ToDouble(_Collection(1))
                                If IsNumeric(_Collection(2)) Then Store.ObservationList(_Key).Simulated = Convert.ToDouble(_Collection(2))
                                If IsNumeric(_Collection(3)) Then Store.ObservationList(_Key).WeightedResidual = Convert.ToDouble(_Collection(3))
                                i += 1
                            Else : Exit Do
                            End If
                        Loop
                    Case "OPTIMAL PARAMETER SET"
                        i += 1
                        Do While i < _File.Count
                            If Not _File(i).Contains(":") Then Exit Do
                            _Key = GetField(_File(i), , ":")
                            _Value = GetField(_File(i), 1, ":")
                            ' A line such as "Objective Function : 12.5" splits on spaces and
                            ' colons into "Objective", "Function" and "12.5". That is why the
                            ' value is taken from field 2 in this case.
                            If _Key.ToUpper = "OBJECTIVE" And _Value.ToUpper = "FUNCTION" Then
                                If IsNumeric(GetField(_File(i), 2, ":")) Then Store.Output.ObjectiveFunction = Convert.ToDouble(GetField(_File(i), 2, ":"))
                            ElseIf IsNumeric(_Value) Then
                                ' Unlike the other blocks, this one updates only parameters
                                ' already in ParamList and never creates new entries.
                                If Store.ParamList.ContainsKey(_Key) Then Store.ParamList(_Key).OptimalValue.Value = Convert.ToDouble(_Value)
                            End If
                            i += 1
                        Loop
                    Case "PARAMETER STANDARD ERROR"
                        i += 1
                        Do While i < _File.Count
                            If Not _File(i).Contains(":") Then Exit Do
                            _Key = GetField(_File(i), , ":")
                            _Value = GetField(_File(i), 1, ":")
                            If IsNumeric(_Value) Then Store.ParamList(_Key).StdErr.Value = Convert.ToDouble(_Value)
                            i += 1
                        Loop
                End Select
            Next
            ' Set only after the whole scan ends. If an exception is thrown part-way, the flag
            ' keeps its earlier value.
            OSTRICH.Store.OutputExists = True
        End Sub

        ''' <summary>
        ''' The base separators that GetField always applies: space, tab and line-break strings.
        ''' Callers add one more for a single call.
        ''' </summary>
        Public Class SepList
            Inherits List(Of String)
            Sub New()
                Add(" ")
                Add(vbTab)
                Add(vbCr)
                Add(vbCrLf)
                Add(vbLf)

            End Sub
        End Class

        Private Shared _CharArray() As Char
        ''' <summary>
        ''' Scratch storage for one row's columns, keyed 1 upward. Each row-based block replaces it
        ''' with a new dictionary before filling it.
        ''' </summary>
        Private Shared _Collection As New Dictionary(Of Integer, String)
        Private Shared _Count As Integer = 0
        Private Shared _Field As String = ""
        Private Shared _File As New List(Of String)
        Private Shared _Key As String = ""
        Private Shared _Section As New List(Of String)
        ''' <summary>
        ''' One shared list is used across every GetField call. It is temporarily extended with the
        ''' caller's separator and restored before GetField returns.
        ''' </summary>
        Private Shared _SepList As New SepList
        Private Shared _Value As String = ""

        ''' <summary>
        ''' reads a line at a time; field denoted by the separator. Returns field at index specified by index. 
        ''' </summary>
        Private Shared Function GetField(ByVal Line As String, Optional ByVal Index As Integer = 0, Optional ByVal Sep As String = " ", Optional ByVal EndLine As Boolean = False) As String
            _CharArray = Line.ToCharArray
            _Count = 0 'count increments when a separator is encountered.
            _Field = ""
            ' The caller's separator joins the shared list only for this call, so ";" or ":"
            ' splits fields alongside whitespace.
            If Not _SepList.Contains(Sep) Then _SepList.Add(Sep)

            'Each character in the array is compared to the separator and other sep chars. when another sep char is encountered, index is incremented by 1
            For i = 0 To _CharArray.Length - 1
                If _CharArray(i) = "#" Then Exit For 'encountering a # denotes a comment to the end of the line.
                If _SepList.Contains(_CharArray(i)) And _Field.Length > 0 And Not EndLine Then Exit For 'terminates string at first separator encountered after field recorded
                If Not _SepList.Contains(_CharArray(i)) And _Count = Index Then _Field += _CharArray(i) 'if char is not a sep char and index is the same as the field at interest, the char is saved to the field variable. 
                ' A field is counted only on the change from a non-separator to a separator. A run
                ' such as " : " therefore counts once, and leading separators count zero. Example:
                ' for "RandomSeed" tab "42" with index 1, the tab after "d" raises the count to 1,
                ' and "42" is collected.
                If i > 0 Then
                    If Not _SepList.Contains(_CharArray(i - 1)) And _SepList.Contains(_CharArray(i)) Then _Count += 1 'if the prior char is not a sep char, but the current char is a sep char, then we've exited the first field and into the sep region between this filed and the next. This is enough to count as 1 index. 
                End If
            Next
            ' A space is kept because it belongs to the base list. Any other separator passed in
            ' is taken off again, so it does not affect later calls.
            If _SepList.Contains(Sep) And Sep <> " " Then _SepList.Remove(Sep)
            ' Returns an empty string when the line has fewer fields than Index, or when a "#"
            ' comes before the requested field.
            Return _Field
        End Function

        ''' <summary>
        ''' Reads file for sections; section denoted by BEGIN<section header> and END<section header> tags
        ''' </summary>
        Private Shared Function GetSection(ByVal Header As String, ByVal File As List(Of String)) As List(Of String)
            ' Starts a new list on each call and returns it through the shared _Section field.
            ' Only the first BEGIN header counts. Without a matching END, collection runs to the
            ' end of the file, and with no BEGIN the result is an empty list. Returned lines keep
            ' their spacing, comments and blank lines.
            _Section = New List(Of String)
            For i = 0 To File.Count - 1
                If File(i).Trim.ToUpper = "BEGIN" & Header.ToUpper Then
                    For ii = i + 1 To File.Count - 1
                        If File(ii).Trim.ToUpper = "END" & Header.ToUpper Then Exit For
                        _Section.Add(File(ii))
                    Next
                    Exit For
                End If
            Next

            Return _Section
        End Function
    End Class

    ''' <summary>
    ''' Holds the whole run configuration: general options, per-algorithm settings, the keyed lists,
    ''' and the results read from the output file. One instance lives in OSTRICH.Store.
    ''' </summary>
    Public Class Setting
        Public ReadOnly Property Algorithm As New Algorithm
        Public Property CheckSensitivities As Boolean
            Get
                Return _CheckSensitivities
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _CheckSensitivities = value
            End Set
        End Property
        Public ReadOnly Property CombinatorialParamList As Dictionary(Of String, CombinatorialParam)
            Get
                Return _CombinatorialParamList
            End Get
        End Property
        ''' <summary>
        ''' Unlike the control registries, these keyed getters have no setter. Reading a name
        ''' creates a default entry, so Read can assign fields directly through the getter.
        ''' </summary>
        Public ReadOnly Property CombinatorialParamList(ByVal Key As String) As CombinatorialParam
            Get
                If Not _CombinatorialParamList.ContainsKey(Key) Then _CombinatorialParamList(Key) = New CombinatorialParam
                Return _CombinatorialParamList(Key)
            End Get
        End Property
        ''' <summary>
        ''' The tab that Write places between every key and value and between row columns. Read
        ''' accepts either tabs or spaces.
        ''' </summary>
        Public ReadOnly Property Delimiter As Char = Convert.ToChar(vbTab)
        ''' <summary>
        ''' An ordered list of names with no duplicates after a read. It is written only when
        ''' ParallelModelExec is on.
        ''' </summary>
        Public ReadOnly Property ExtraFileList As New List(Of String)
        Public ReadOnly Property FilePairList As Dictionary(Of String, FilePair)
            Get
                Return _FilePairList
            End Get
        End Property
        Public ReadOnly Property FilePairList(ByVal Key As String) As FilePair
            Get
                If Not _FilePairList.ContainsKey(Key) Then _FilePairList(Key) = New FilePair
                Return _FilePairList(Key)
            End Get
        End Property
        Public ReadOnly Property FiniteDifference As New FiniteDifference
        Public ReadOnly Property IntegerParamList As Dictionary(Of String, IntegerParam)
            Get
                Return _IntegerParamList
            End Get
        End Property
        Public ReadOnly Property IntegerParamList(ByVal Key As String) As IntegerParam
            Get
                If Not _IntegerParamList.ContainsKey(Key) Then _IntegerParamList(Key) = New IntegerParam
                Return _IntegerParamList(Key)
            End Get
        End Property
        Public ReadOnly Property MathAndStats As New MathAndStats
        Public Property ModelExecutable As String
            Get
                Return _ModelExecutable
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ModelExecutable = value
            End Set
        End Property
        Public Property ModelSubdir As String
            Get
                Return _ModelSubdir
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ModelSubdir = value
            End Set
        End Property
        Public Property ObjectiveFunction As String
            Get
                Return _ObjectiveFunction
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ObjectiveFunction = value
            End Set
        End Property
        Public ReadOnly Property ObservationList As Dictionary(Of String, Observation)
            Get
                Return _ObservationList
            End Get
        End Property
        Public ReadOnly Property ObservationList(ByVal Key As String) As Observation
            Get
                If Not _ObservationList.ContainsKey(Key) Then _ObservationList(Key) = New Observation
                Return _ObservationList(Key)
            End Get
        End Property
        ''' <summary>
        ''' Both file names are resolved against Definitions.Store.WorkingDirectory by joining with
        ''' a backslash.
        ''' </summary>
        Public ReadOnly Property OstInTXT As String = "ostIn.txt"
        Public ReadOnly Property OstOutputTXT As String = "OstOutput0.txt"
        Public ReadOnly Property Output As New Output
        Public Property OutputExists As Boolean
            Get
                Return _OutputExists
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _OutputExists = value
            End Set
        End Property
        Public Property ParallelModelExec As Boolean
            Get
                Return _ParallelModelExec
            End Get
            Set(ByVal value As Boolean)
                If Definitions.IsBoolean(value) Then _ParallelModelExec = value
            End Set
        End Property
        Public ReadOnly Property ParamList As Dictionary(Of String, Param)
            Get
                Return _ParamList
            End Get
        End Property
        Public ReadOnly Property ParamList(ByVal Key As String) As Param
            Get
                If Not _ParamList.ContainsKey(Key) Then _ParamList(Key) = New Param
                Return _ParamList(Key)
            End Get
        End Property
        Public Property ProgramType As String
            Get
                Return _ProgramType
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _ProgramType = value
            End Set
        End Property
        Public Property Seed As Double
            Get
                Return _Seed
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _Seed = value
            End Set
        End Property

        Private _CheckSensitivities As Boolean = False
        Private _CombinatorialParamList As New Dictionary(Of String, CombinatorialParam)
        Private _FilePairList As New Dictionary(Of String, FilePair)
        Private _IntegerParamList As New Dictionary(Of String, IntegerParam)
        ''' <summary>
        ''' Taken from the current environment when the Setting is constructed. Every reset in
        ''' Read.OstInTXT reads it again, so the environment must exist at that moment.
        ''' </summary>
        Private _ModelExecutable As String = Definitions.Store.EnvironmentList(Definitions.Store.Environment).Executable
        Private _ModelSubdir As String = "."
        Private _ObjectiveFunction As String = "WSSE"
        Private _ObservationList As New Dictionary(Of String, Observation)
        Private _OutputExists As Boolean = False
        Private _ParallelModelExec As Boolean = False
        Private _ParamList As New Dictionary(Of String, Param)
        ''' <summary>
        ''' The default program type matches Write's LEVENBERG-MARQUARDT case after upper-casing, so
        ''' a new Setting writes a LevMar section.
        ''' </summary>
        Private _ProgramType As String = "Levenberg-Marquardt"
        Private _Seed As Double = 0
    End Class

    ''' <summary>
    ''' Defaults give 20 outer and 10 inner iterations, 100 initial trials and a temperature scale
    ''' of 0.9.
    ''' </summary>
    Public Class SimulatedAnnealing
        Public Property ConvergenceVal As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property InnerIterations As Integer
            Get
                Return _InnerIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _InnerIterations = value
            End Set
        End Property
        Public Property NumInitialTrials As Integer
            Get
                Return _NumInitialTrials
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _NumInitialTrials = value
            End Set
        End Property
        Public Property OuterIterations As Integer
            Get
                Return _OuterIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _OuterIterations = value
            End Set
        End Property
        Public Property TemperatureScaleFactor As Double
            Get
                Return _TemperatureScaleFactor
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _TemperatureScaleFactor = value
            End Set
        End Property

        Private _ConvergenceVal As Double = 0.001
        Private _InnerIterations As Integer = 10
        Private _NumInitialTrials As Integer = 100
        Private _OuterIterations As Integer = 20
        Private _TemperatureScaleFactor As Double = 0.9
    End Class

    ''' <summary>
    ''' Maps to the SteepDescAlg section. Choosing Steepest-Descent also makes Write emit the
    ''' 1dSearch section.
    ''' </summary>
    Public Class SteepestDescent
        Public Property ConvergenceVal As Double
            Get
                Return _ConvergenceVal
            End Get
            Set(ByVal value As Double)
                If IsNumeric(value) Then _ConvergenceVal = value
            End Set
        End Property
        Public Property MaxIterations As Integer
            Get
                Return _MaxIterations
            End Get
            Set(ByVal value As Integer)
                If Definitions.IsInteger(value) Then _MaxIterations = value
            End Set
        End Property

        Private _ConvergenceVal As Double = 0.000001
        Private _MaxIterations As Integer = 20
    End Class

    ''' <summary>
    ''' Adds a text Value to Field. Param uses it for the three transformation names, which start as
    ''' "none".
    ''' </summary>
    Public Class StringField
        Inherits Field
        Public Property Value As String
            Get
                Return _Value
            End Get
            Set(ByVal value As String)
                If Not IsNothing(value) Then _Value = value
            End Set
        End Property

        Private _Value As String = ""
    End Class

    ''' <summary>
    ''' Renders OSTRICH.Store as ostIn.txt text. The lines are built first into a shared list and
    ''' then written out in one pass, in the same section layout that Read.OstInTXT parses.
    ''' </summary>
    Public Class Write
        Public Shared Sub OstInTXT()
            Dim Key, Line As String

            _File = New List(Of String)
            With _File
                ' Lines that begin with "#" are skipped by Read's GetField, so these header lines
                ' do not affect a later read.
                .Add("#Configuration File for OSTRICH Program")
                .Add("#-denotes comment a line")
                .Add("#Configuration Options")

                .Add("ProgramType" & OSTRICH.Store.Delimiter & OSTRICH.Store.ProgramType)
                .Add("ModelExecutable" & OSTRICH.Store.Delimiter & OSTRICH.Store.ModelExecutable)
                .Add("ModelSubdir" & OSTRICH.Store.Delimiter & OSTRICH.Store.ModelSubdir)
                .Add("ObjectiveFunction" & OSTRICH.Store.Delimiter & OSTRICH.Store.ObjectiveFunction)
                ' This writes "ParallelModelExec", a tab, and "True". Read checks only for the
                ' keyword, so the line round-trips.
                If OSTRICH.Store.ParallelModelExec = True Then .Add("ParallelModelExec" & OSTRICH.Store.Delimiter & OSTRICH.Store.ParallelModelExec)
                ' Written as the value Yes. Read switches the option on for any value other than
                ' No.
                If OSTRICH.Store.CheckSensitivities = True Then .Add("CheckSensitivities" & OSTRICH.Store.Delimiter & "Yes")
                If OSTRICH.Store.Seed.ToString.Length > 0 Then .Add("RandomSeed" & OSTRICH.Store.Delimiter & OSTRICH.Store.Seed)

                'File Pair
                If OSTRICH.Store.FilePairList.Count > 0 Then
                    .Add("#File Pairs")
                    .Add("BeginFilePairs")
                    For Each Key In OSTRICH.Store.FilePairList.Keys
                        ' File pairs with an empty template are left out. Example: key model.in
                        ' with template model.tpl gives "model.tpl;model.in", which Read splits
                        ' back the same way.
                        If OSTRICH.Store.FilePairList(Key).Template.Length > 0 Then .Add(OSTRICH.Store.FilePairList(Key).Template & ";" & Key)
                    Next
                    .Add("EndFilePairs")
                End If

                ' ProgramType is compared in upper case, so the stored spelling's case does not
                ' matter. The empty cases and any unlisted type add no algorithm section.
                Select Case OSTRICH.Store.ProgramType.ToUpper
                    Case "SAMPLINGALGORITHM"
                    Case "BISECTIONALGORITHM"
                        .Add("BeginBisectionAlg")
                        .Add("ConvergenceVal" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.BisectionAlgorithm.ConvergenceValue)
                        .Add("MaxInnerIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.BisectionAlgorithm.InnerIterations)
                        .Add("MaxOuterIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.BisectionAlgorithm.OuterIterations)
                        .Add("EndBisectionAlg")
                    Case "DDS"
                        .Add("BeginDDSAlg")
                        .Add("MaxIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.DDS.MaxIterations)
                        .Add("PerturbationValue" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.DDS.PerturbationValue)
                        If OSTRICH.Store.Algorithm.DDS.UseInitialParamValues Then
                            .Add("UseInitialParamValues")
                        Else : .Add("UseRandomParamValues")
                        End If
                        .Add("EndDDSAlg")
                    Case "GRIDALGORITHM"
                    Case "MODELEVALUATION"
                    Case "FLETCHER-REEVES"
                        .Add("BeginFletchReevesAlg")
                        .Add("ConvergenceVal" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.FletcherReeves.ConvergenceVal)
                        .Add("MaxIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.FletcherReeves.MaxIterations)
                        .Add("EndFletchReevesAlg")
                    Case "LEVENBERG-MARQUARDT"
                        .Add("BeginLevMar")
                        .Add("InitialLambda" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.InitialLambda)
                        .Add("LambdaScaleFactor" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor)
                        .Add("MoveLimit" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MoveLimit)
                        .Add("AlgorithmConvergenceValue" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue)
                        .Add("LambdaPhiRatio" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio)
                        .Add("LambdaRelReduction" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaRelReduction)
                        .Add("MaxLambdas" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxLambdas)
                        .Add("MaxIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxIterations)
                        .Add("NumMultiStarts" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MultiStart)
                        .Add("EndLevMar")
                    ' GML-MS reuses the Levenberg-Marquardt settings, so both program types write
                    ' identical LevMar sections.
                    Case "GML-MS"
                        .Add("BeginLevMar")
                        .Add("InitialLambda" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.InitialLambda)
                        .Add("LambdaScaleFactor" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor)
                        .Add("MoveLimit" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MoveLimit)
                        .Add("AlgorithmConvergenceValue" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue)
                        .Add("LambdaPhiRatio" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio)
                        .Add("LambdaRelReduction" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaRelReduction)
                        .Add("MaxLambdas" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxLambdas)
                        .Add("MaxIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxIterations)
                        .Add("NumMultiStarts" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.LevenbergMarquardt.MultiStart)
                        .Add("EndLevMar")
                    Case "BINARYGENETICALGORITHM"
                    Case "GENETICALGORITHM"
                    Case "PARTICLESWARM"
                    Case "PSO-GML"
                    Case "PSODESC"
                    Case "PSODESC-GML"
                    Case "POWELL"
                        .Add("BeginPowellAlg")
                        .Add("ConvergenceVal" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.Powell.ConvergenceVal)
                        .Add("MaxIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.Powell.MaxIterations)
                        .Add("EndPowellAlg")
                    Case "DISCRETESIMULATEDANNEALING"
                    Case "SIMULATEDANNEALING"
                    Case "VANDERBILTSIMULATEDANNEALING"
                    Case "STEEPEST-DESCENT"
                        .Add("BeginSteepDescAlg")
                        .Add("ConvergenceVal" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.SteepestDescent.ConvergenceVal)
                        .Add("MaxIterations" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.SteepestDescent.MaxIterations)
                        .Add("EndSteepDescAlg")
                End Select

                ' The line-search settings apply only to these three gradient-style program types.
                ' Every other type omits the 1dSearch section.
                If OSTRICH.Store.ProgramType.ToUpper = "POWELL" Or OSTRICH.Store.ProgramType.ToUpper = "FLETCHER-REEVES" Or OSTRICH.Store.ProgramType.ToUpper = "STEEPEST-DESCENT" Then
                    .Add("#1D Search")
                    .Add("Begin1dSearch")
                    .Add("1dSearchConvergeVal" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.OdSearch.OdSearchConvergeVal)
                    .Add("1dSearchMethod" & OSTRICH.Store.Delimiter & OSTRICH.Store.Algorithm.OdSearch.OdSearchMethod)
                    .Add("End1dSearch")
                End If

                'Observations
                If OSTRICH.Store.ObservationList.Count > 0 Then
                    .Add("#Observation Configuration")
                    .Add("BeginObservations")
                    For Each Key In OSTRICH.Store.ObservationList.Keys
                        ' Builds a row such as: obs1, 5.2, 1, "out.txt;", keyword, 10, 3, 'x',
                        ' with tabs between columns. The ";" after the file name is what Read's
                        ' ";" separator expects.
                        _Line = Key & OSTRICH.Store.Delimiter & OSTRICH.Store.ObservationList(Key).Observed & OSTRICH.Store.Delimiter & OSTRICH.Store.ObservationList(Key).Weight & OSTRICH.Store.Delimiter & OSTRICH.Store.ObservationList(Key).File & ";" & OSTRICH.Store.Delimiter
                        If OSTRICH.Store.ObservationList(Key).Keyword = "" Then
                            _Line += "OST_NULL"
                        Else : _Line += OSTRICH.Store.ObservationList(Key).Keyword
                        End If
                        ' The token is written between single quotes. With the default tab token,
                        ' the row ends in quote, tab, quote, which Read recovers through its
                        ' special case.
                        _Line = _Line & OSTRICH.Store.Delimiter & OSTRICH.Store.ObservationList(Key).Line & OSTRICH.Store.Delimiter & OSTRICH.Store.ObservationList(Key).Col & OSTRICH.Store.Delimiter & "'" & OSTRICH.Store.ObservationList(Key).Tok & "'"
                        .Add(_Line)
                    Next
                    .Add("EndObservations")
                End If

                'Parameters
                If OSTRICH.Store.ParamList.Count > 0 Then
                    .Add("#Model Parameters")
                    .Add("BeginParams")
                    For Each Key In OSTRICH.Store.ParamList.Keys
                        _Line = Key & OSTRICH.Store.Delimiter
                        ' A random start is written as the word random in place of the initial
                        ' value, and the stored InitVal is not written.
                        If OSTRICH.Store.ParamList(Key).InitRandom Then
                            _Line += "random"
                        Else : _Line += CStr(OSTRICH.Store.ParamList(Key).InitVal.Value)
                        End If
                        ' Columns follow Read's order: lower bound, upper bound, and then the
                        ' three transformation names.
                        _Line = _Line & OSTRICH.Store.Delimiter & OSTRICH.Store.ParamList(Key).LowBnd.Value & OSTRICH.Store.Delimiter & OSTRICH.Store.ParamList(Key).UprBnd.Value & OSTRICH.Store.Delimiter & OSTRICH.Store.ParamList(Key).TxIn.Value & OSTRICH.Store.Delimiter & OSTRICH.Store.ParamList(Key).TxOst.Value & OSTRICH.Store.Delimiter & OSTRICH.Store.ParamList(Key).TxOut.Value
                        .Add(_Line)
                    Next
                    .Add("EndParams")
                End If

                If OSTRICH.Store.IntegerParamList.Count > 0 Then
                    .Add("#Model Integer Parameters")
                    .Add("BeginIntegerParams")
                    For Each Key In OSTRICH.Store.IntegerParamList.Keys
                        .Add(Key & OSTRICH.Store.Delimiter & OSTRICH.Store.IntegerParamList(Key).InitVal & OSTRICH.Store.Delimiter & OSTRICH.Store.IntegerParamList(Key).LowBnd & OSTRICH.Store.Delimiter & OSTRICH.Store.IntegerParamList(Key).UprBnd)
                    Next
                    .Add("EndIntegerParams")
                End If

                If OSTRICH.Store.CombinatorialParamList.Count > 0 Then
                    .Add("#Model Combinatorial Parameters")
                    .Add("BeginCombinatorialParams")
                    For Each Key In OSTRICH.Store.CombinatorialParamList.Keys
                        ' Type can only be Integer, Real or String, so _Line is always set to a
                        ' type word before the row is added.
                        Select Case OSTRICH.Store.CombinatorialParamList(Key).Type
                            Case Definitions.VariableType.Integer : _Line = "integer"
                            Case Definitions.VariableType.Real : _Line = "real"
                            Case Definitions.VariableType.String : _Line = "string"
                        End Select
                        .Add(Key & OSTRICH.Store.Delimiter & _Line & OSTRICH.Store.Delimiter & OSTRICH.Store.CombinatorialParamList(Key).Count & OSTRICH.Store.Delimiter & OSTRICH.Store.CombinatorialParamList(Key).Val)
                    Next
                    .Add("EndCombinatorialParams")
                End If

                'Extra Files
                If OSTRICH.Store.ParallelModelExec = True Then
                    If OSTRICH.Store.ExtraFileList.Count > 0 Then
                        .Add("#Extra Files")
                        .Add("BeginExtraFiles")
                        For Each Key In OSTRICH.Store.ExtraFileList
                            .Add(Key)
                        Next
                        .Add("EndExtraFiles")
                    End If
                End If

                ' The MathAndStats section is always written, including the three
                ' finite-difference settings and CI_Pct, even when every flag is off.
                .Add("#Math and Statistics")
                .Add("BeginMathAndStats")
                .Add("DiffType" & OSTRICH.Store.Delimiter & OSTRICH.Store.FiniteDifference.DiffType)
                .Add("DiffIncType" & OSTRICH.Store.Delimiter & OSTRICH.Store.FiniteDifference.DiffIncType)
                .Add("DiffIncrement" & OSTRICH.Store.Delimiter & OSTRICH.Store.FiniteDifference.DiffIncrement)
                .Add("CI_Pct" & OSTRICH.Store.Delimiter & OSTRICH.Store.MathAndStats.CI_Pct)
                If OSTRICH.Store.MathAndStats.StdDev Then .Add("StdDev")
                If OSTRICH.Store.MathAndStats.StdErr Then .Add("StdErr")
                If OSTRICH.Store.MathAndStats.CorrCoeff Then .Add("CorrCoeff")
                If OSTRICH.Store.MathAndStats.NormPlot Then .Add("NormPlot")
                If OSTRICH.Store.MathAndStats.Beale Then .Add("Beale")
                If OSTRICH.Store.MathAndStats.Linssen Then .Add("Linssen")
                If OSTRICH.Store.MathAndStats.CooksD Then .Add("CooksD")
                If OSTRICH.Store.MathAndStats.DFBETAS Then .Add("DFBETAS")
                If OSTRICH.Store.MathAndStats.Matrices Then .Add("Matrices")
                If OSTRICH.Store.MathAndStats.Confidence Then .Add("Confidence")
                If OSTRICH.Store.MathAndStats.Sensitivity Then .Add("Sensitivity")
                If OSTRICH.Store.MathAndStats.RunsTest Then .Add("RunsTest")
                If OSTRICH.Store.MathAndStats.DurbinWatson Then .Add("Durbin-Watson")
                If OSTRICH.Store.MathAndStats.MMRI Then .Add("MMRI")
                ' When the Exclude flags are off, the Include keywords are written. Read ignores
                ' them, and the flags stay False, so the round trip preserves the setting.
                If OSTRICH.Store.MathAndStats.ExcludeInsensitiveParameters Then
                    .Add("ExcludeInsensitiveParameters")
                Else : .Add("IncludeInsensitiveParameters")
                End If
                If OSTRICH.Store.MathAndStats.ExcludeInsensitiveObservations Then
                    .Add("ExcludeInsensitiveObservations")
                Else : .Add("IncludeInsensitiveObservations")
                End If
                .Add("EndMathAndStats")
            End With

            ' StreamWriter creates or overwrites ostIn.txt. Because every line is built before the
            ' file is opened, an exception while building leaves the existing file unchanged.
            Using Sw As New StreamWriter(Definitions.Store.WorkingDirectory & "\" & OSTRICH.Store.OstInTXT)
                With Sw
                    For Each Line In _File
                        .WriteLine(Line)
                    Next
                    .Close()
                End With
            End Using

        End Sub

        ''' <summary>
        ''' Shared scratch kept separately from Read's fields. Each save starts a new line list, so
        ''' output from earlier saves does not accumulate.
        ''' </summary>
        Private Shared _File As New List(Of String)
        Private Shared _Line As String = ""

    End Class
End Class
End Namespace
