' Loads plug-in assemblies from a file path through reflection and runs one member of a plug-in
' class for each public call. Each public shared method in Environment and Optimize maps to a
' CallType and passes it to Invoke. Invoke loads the assembly and looks up a fixed type name,
' ParaMESH.Environment or ParaMESH.Optimize. It checks that the type implements the matching
' interface declared at the end of the file, creates a new instance and runs the selected member.
' Failures are reported through ParaMESH.Calls.Warning with a code rather than thrown, so callers
' get no exception and boolean queries return False. _Assembly and _Type are shared by both nested
' classes and are overwritten on every call.
Option Explicit On 

Imports ParaMESH.Definitions

Public Class PlugIns

  Public Class Calls

    ''' <summary>
    ''' Holds only the most recently loaded assembly, whichever nested class loaded it; nothing here
    ''' reads it back after the call that set it.
    ''' </summary>
    Private Shared _Assembly As System.Reflection.Assembly
    Private Shared _MethodInfo As System.Reflection.MethodInfo
    Private Shared _Type As System.Type

    Public Class Environment
      ''' <summary>
      ''' Replaced by a new instance on every successful Invoke, so no plug-in object is reused from
      ''' one call to the next.
      ''' </summary>
      Private Shared _Interface As PlugIns.Environment

      'Default -----------------------------------------------------------------
      Private Enum CallType As Integer
        ''' <summary>
        ''' Definition and MainForm are numbered explicitly, and Read, RunModel and Write follow as
        ''' 2, 3 and 4; the values are only used to pick a branch in Invoke.
        ''' </summary>
        Definition = 0
        [MainForm] = 1
        Read
        RunModel
        Write
      End Enum

      ''' <summary>
      ''' Checks run in a fixed order: the file must exist, then MainForm calls must name a .DLL,
      ''' and only then is the assembly loaded, so a missing file never reaches LoadFrom.
      ''' </summary>
      Private Shared Sub [Invoke](ByVal [CallType] As PlugIns.Calls.Environment.CallType, ByVal [Environment] As Definitions.[Environment])
        If Not System.IO.File.Exists(CStr([Environment].Source)) Then
          ParaMESH.Calls.Warning("00A47", "File: " & CStr([Environment].Source))
          Exit Sub
        End If

        If [CallType] = PlugIns.Calls.Environment.CallType.MainForm Then
          ' ToUpper makes the check case-insensitive: "Model.dll" passes and "Model.exe" raises
          ' 00A48. The other call types skip this check and try to load any existing file.
          If System.IO.Path.GetExtension(CStr([Environment].Source)).ToUpper <> ".DLL" Then
            ParaMESH.Calls.Warning("00A48", "File: " & CStr([Environment].Source))
            Exit Sub
          End If
        End If

        Try
          _Assembly = System.Reflection.Assembly.LoadFrom(CStr([Environment].Source))
          ' If the assembly has no type with this name, GetType returns Nothing, IsAssignableFrom
          ' returns False, and the case ends in warning 00A46 instead of an exception.
          _Type = _Assembly.GetType("ParaMESH.Environment")
          If GetType(PlugIns.Environment).IsAssignableFrom(_Type) Then
            ' Activator.CreateInstance needs a public parameterless constructor on the plug-in
            ' type; if it has none, the exception is caught below.
            _Interface = DirectCast(Activator.CreateInstance(_Type), PlugIns.Environment)
            Select Case [CallType]
              Case PlugIns.Calls.Environment.CallType.Definition : _Interface.Definition()
              Case PlugIns.Calls.Environment.CallType.MainForm : _Interface.MainForm()
              Case PlugIns.Calls.Environment.CallType.Read : _Interface.Read()
              Case PlugIns.Calls.Environment.CallType.RunModel : _Interface.RunModel()
              Case PlugIns.Calls.Environment.CallType.Write : _Interface.Write()
            End Select
          Else
            ParaMESH.Calls.Warning("00A46", "File: " & CStr([Environment].Source), True)
          End If
        Catch ex As Exception
          ' Also catches exceptions thrown inside the plug-in's own Definition, MainForm, Read,
          ' RunModel or Write, which are reported with their message and not rethrown.
          ParaMESH.Calls.Warning("00A22", "File: " & CStr([Environment].Source) & ", " & ex.Message, True)
        End Try
      End Sub

      Public Shared Sub [Definition](ByVal [Environment] As Definitions.[Environment])
        Invoke(PlugIns.Calls.Environment.CallType.Definition, [Environment])
      End Sub

      ''' <summary>
      ''' The public name differs from its call type: it runs MainForm, the only call type subject
      ''' to the .DLL extension check.
      ''' </summary>
      Public Shared Sub [ClassicForm](ByVal [Environment] As Definitions.[Environment])
        Invoke(PlugIns.Calls.Environment.CallType.MainForm, [Environment])
      End Sub

      Public Shared Sub [Read](ByVal [Environment] As Definitions.[Environment])
        Invoke(PlugIns.Calls.Environment.CallType.Read, [Environment])
      End Sub

      Public Shared Sub RunModel(ByVal [Environment] As Definitions.[Environment])
        Invoke(PlugIns.Calls.Environment.CallType.RunModel, [Environment])
      End Sub

      Public Shared Sub Write(ByVal [Environment] As Definitions.[Environment])
        Invoke(PlugIns.Calls.Environment.CallType.Write, [Environment])
      End Sub
    End Class

    Public Class Optimize
      Private Shared _Interface As PlugIns.Optimize
      ''' <summary>
      ''' Receives the result of the boolean queries. Each query resets it to Nothing first, so a
      ''' failed load leaves Nothing and the query returns False instead of an earlier answer.
      ''' </summary>
      Private Shared _FunctionReturn As Object = New Object

      'Default -----------------------------------------------------------------
      Private Enum CallType As Integer
        IsRunModel
        LoadSession
        OnlyNumeric
        RunModel
        SaveSession
        SetMany
        SetOne
        SupportsMany
        SupportsOne
      End Enum

      ''' <summary>
      ''' The Invoke overloads differ by parameters, and each one handles only the call types whose
      ''' interface member takes those arguments. A call type sent to another overload still loads
      ''' the assembly but runs nothing.
      ''' </summary>
      Private Shared Sub Invoke(ByVal CallType As PlugIns.Calls.Optimize.CallType, ByVal FullPath As String)
        _Interface = InvokeCall(FullPath)
        If Not IsNothing(_Interface) Then
          Select Case CallType
            Case PlugIns.Calls.Optimize.CallType.RunModel : _Interface.RunModel()
            Case PlugIns.Calls.Optimize.CallType.SetMany : _Interface.SetMany()
          End Select
        End If
      End Sub

      ''' <summary>
      ''' FunctionReturn is ByRef, so the value of the plug-in property is written straight into the
      ''' caller's variable, here the shared _FunctionReturn.
      ''' </summary>
      Private Shared Sub Invoke(ByVal CallType As PlugIns.Calls.Optimize.CallType, ByVal FullPath As String, ByRef FunctionReturn As Object)
        _Interface = InvokeCall(FullPath)
        If Not IsNothing(_Interface) Then
          Select Case CallType
            Case PlugIns.Calls.Optimize.CallType.IsRunModel : FunctionReturn = _Interface.IsRunModel
            Case PlugIns.Calls.Optimize.CallType.OnlyNumeric : FunctionReturn = _Interface.OnlyNumeric
            Case PlugIns.Calls.Optimize.CallType.SupportsMany : FunctionReturn = _Interface.SupportsMany
            Case PlugIns.Calls.Optimize.CallType.SupportsOne : FunctionReturn = _Interface.SupportsOne
          End Select
        End If
      End Sub

      ''' <summary>
      ''' The control is passed ByRef through both layers, so the plug-in's SetOne can replace the
      ''' caller's EnhancedComboBox reference and not only change its contents.
      ''' </summary>
      Private Shared Sub Invoke(ByVal CallType As PlugIns.Calls.Optimize.CallType, ByVal FullPath As String, ByVal FileID As String, ByRef ComboBox As EnhancedComboBox)
        _Interface = InvokeCall(FullPath)
        If Not IsNothing(_Interface) Then
          Select Case CallType
            Case PlugIns.Calls.Optimize.CallType.SetOne : _Interface.SetOne(FileID, ComboBox)
          End Select
        End If
      End Sub

      ''' <summary>
      ''' Same path as the combo box overload; overload resolution on the control type picks the
      ''' interface's matching SetOne.
      ''' </summary>
      Private Shared Sub Invoke(ByVal CallType As PlugIns.Calls.Optimize.CallType, ByVal FullPath As String, ByVal FileID As String, ByRef TextBox As EnhancedTextBox)
        _Interface = InvokeCall(FullPath)
        If Not IsNothing(_Interface) Then
          Select Case CallType
            Case PlugIns.Calls.Optimize.CallType.SetOne : _Interface.SetOne(FileID, TextBox)
          End Select
        End If
      End Sub

      ''' <summary>
      ''' Session is ByRef here, but the interface takes it ByVal for LoadSession and ByRef for
      ''' SaveSession, so only SaveSession can hand a different XmlDocument back to the caller.
      ''' </summary>
      Private Shared Sub Invoke(ByVal CallType As PlugIns.Calls.Optimize.CallType, ByVal FullPath As String, ByRef Session As System.Xml.XmlDocument)
        _Interface = InvokeCall(FullPath)
        If Not IsNothing(_Interface) Then
          Select Case CallType
            Case PlugIns.Calls.Optimize.CallType.LoadSession : _Interface.LoadSession(Session)
            Case PlugIns.Calls.Optimize.CallType.SaveSession : _Interface.SaveSession(Session)
          End Select
        End If
      End Sub

      ''' <summary>
      ''' Returns Nothing when the file is missing, when the type is absent or does not implement
      ''' Optimize, or when loading or construction throws. Unlike Environment.Invoke, it makes no
      ''' file extension check.
      ''' </summary>
      Private Shared Function InvokeCall(ByVal FullPath As String) As PlugIns.Optimize
        InvokeCall = Nothing
        If Not System.IO.File.Exists(FullPath) Then
          ParaMESH.Calls.Warning("00A47", "File: " & FullPath)
          Exit Function
        End If

        Try
          _Assembly = System.Reflection.Assembly.LoadFrom(FullPath)
          _Type = _Assembly.GetType("ParaMESH.Optimize")
          If GetType(PlugIns.Optimize).IsAssignableFrom(_Type) Then
            InvokeCall = DirectCast(Activator.CreateInstance(_Type), PlugIns.Optimize)
          Else
            ParaMESH.Calls.Warning("00A46", "File: " & FullPath, True)
          End If
        Catch ex As Exception
          ParaMESH.Calls.Warning("00A22", "File: " & FullPath & ", " & ex.Message, True)
        End Try
      End Function

      Public Shared Function [IsRunModel](ByVal FullPath As String) As Boolean
        _FunctionReturn = Nothing
        Invoke(PlugIns.Calls.Optimize.CallType.IsRunModel, FullPath, _FunctionReturn)
        ' Three guards: Nothing gives False, a non-Boolean value gives False, and otherwise the
        ' plug-in's value is returned. For example, a missing file leaves _FunctionReturn as
        ' Nothing, so the result is False.
        Return Not IsNothing(_FunctionReturn) AndAlso TypeOf (_FunctionReturn) Is Boolean AndAlso Convert.ToBoolean(_FunctionReturn)
      End Function

      Public Shared Sub [LoadSession](ByVal FullPath As String, ByRef Session As System.Xml.XmlDocument)
        Invoke(PlugIns.Calls.Optimize.CallType.LoadSession, FullPath, Session)
      End Sub

      Public Shared Function OnlyNumeric(ByVal FullPath As String) As Boolean
        _FunctionReturn = Nothing
        Invoke(PlugIns.Calls.Optimize.CallType.OnlyNumeric, FullPath, _FunctionReturn)
        ' Same guards as IsRunModel, so a plug-in that fails to load reads as not restricted to
        ' numeric input.
        Return Not IsNothing(_FunctionReturn) AndAlso TypeOf (_FunctionReturn) Is Boolean AndAlso Convert.ToBoolean(_FunctionReturn)
      End Function

      Public Shared Sub RunModel(ByVal FullPath As String)
        Invoke(PlugIns.Calls.Optimize.CallType.RunModel, FullPath)
      End Sub

      Public Shared Sub SaveSession(ByVal FullPath As String, ByRef Session As System.Xml.XmlDocument)
        Invoke(PlugIns.Calls.Optimize.CallType.SaveSession, FullPath, Session)
      End Sub

      Public Shared Sub SetMany(ByVal FullPath As String)
        Invoke(PlugIns.Calls.Optimize.CallType.SetMany, FullPath)
      End Sub

      Public Shared Sub SetOne(ByVal FullPath As String, ByVal FileID As String, ByRef ComboBox As EnhancedComboBox)
        Invoke(PlugIns.Calls.Optimize.CallType.SetOne, FullPath, FileID, ComboBox)
      End Sub

      Public Shared Sub SetOne(ByVal FullPath As String, ByVal FileID As String, ByRef TextBox As EnhancedTextBox)
        Invoke(PlugIns.Calls.Optimize.CallType.SetOne, FullPath, FileID, TextBox)
      End Sub

      Public Shared Function SupportsMany(ByVal FullPath As String) As Boolean
        _FunctionReturn = Nothing
        Invoke(PlugIns.Calls.Optimize.CallType.SupportsMany, FullPath, _FunctionReturn)
        ' Same guards as IsRunModel, so an unloadable plug-in reports that it does not support
        ' SetMany.
        Return Not IsNothing(_FunctionReturn) AndAlso TypeOf (_FunctionReturn) Is Boolean AndAlso Convert.ToBoolean(_FunctionReturn)
      End Function

      Public Shared Function SupportsOne(ByVal FullPath As String) As Boolean
        _FunctionReturn = Nothing
        Invoke(PlugIns.Calls.Optimize.CallType.SupportsOne, FullPath, _FunctionReturn)
        ' Same guards as IsRunModel, so an unloadable plug-in reports that it does not support
        ' SetOne.
        Return Not IsNothing(_FunctionReturn) AndAlso TypeOf (_FunctionReturn) Is Boolean AndAlso Convert.ToBoolean(_FunctionReturn)
      End Function
    End Class

  End Class

  ''' <summary>
  ''' A plug-in must expose a public class named exactly ParaMESH.Environment that implements this
  ''' interface; any other type name is never looked up.
  ''' </summary>
  Public Interface [Environment]
    Sub MainForm()
    Sub [Definition]()
    Sub Read()
    Sub RunModel()
    Sub Write()
  End Interface

  ''' <summary>
  ''' Must be implemented by a class named exactly ParaMESH.Optimize. The Supports and IsRunModel
  ''' properties are read through the boolean query path above, and a fresh instance answers each
  ''' one.
  ''' </summary>
  Public Interface Optimize
    ReadOnly Property [IsRunModel]() As Boolean
    Sub [LoadSession](ByVal Session As System.Xml.XmlDocument)
    ReadOnly Property [OnlyNumeric]() As Boolean
    Sub RunModel()
    Sub SaveSession(ByRef Session As System.Xml.XmlDocument)
    Sub [SetMany]()
    Sub SetOne(ByVal FileID As String, ByRef ComboBox As EnhancedComboBox)
    Sub SetOne(ByVal FileID As String, ByRef TextBox As EnhancedTextBox)
    ReadOnly Property [SupportsMany]() As Boolean
    ReadOnly Property [SupportsOne]() As Boolean
  End Interface

End Class
