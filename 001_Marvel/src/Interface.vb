''' <summary>
''' Loads a plug-in library by path and routes calls to its Marvel.Environment or
''' Marvel.Optimizer class. Nothing is cached: each routed call loads the file again and creates
''' a new instance, so values kept in that instance's fields do not carry from one call to the
''' next.
''' </summary>
Public Class [Interface]

	'Will load the file and create an Object instance using a specific type from the file.
	Private Shared Sub Invoke(ByRef Instance As Object, [Interface] As [Enum].Interface, Path As String, WarningList As List(Of WarningCell))
		' Every failure adds exactly one warning and leaves Instance as Nothing, and success
		' adds none. The routing classes tell the two outcomes apart by the warning count.
		Dim MarvelInterface As System.Reflection.Assembly
		Dim Instance_Environment, Instance_Optimizer As System.Type
		' Cleared first so that every early exit hands Nothing back through the ByRef
		' parameter instead of the placeholder the caller passed in.
		Instance = Nothing
		With WarningList
			If IO.File.Exists(Path) Then
				Try
					' LoadFrom takes the path as given, so a relative Path resolves against
					' the current directory. An assembly once loaded stays loaded for the life
					' of the application domain.
					MarvelInterface = System.Reflection.Assembly.LoadFrom(Path)
					Select Case [Interface]
						Case [Enum].Interface.Environment
							' GetType returns Nothing when no type of this exact,
							' case-sensitive name exists, and IsAssignableFrom(Nothing) is
							' False, so a missing type ends at the 00A46 warning rather than
							' an exception.
							Instance_Environment = MarvelInterface.GetType("Marvel.Environment")
							If GetType(Marvel.Interface.Environment).IsAssignableFrom(Instance_Environment) Then
								' Needs a public parameterless constructor; a missing one, or
								' one that throws, is caught below and reported with the
								' exception message.
								Instance = Activator.CreateInstance(Instance_Environment)
							End If
						Case [Enum].Interface.Optimizer
							Instance_Optimizer = MarvelInterface.GetType("Marvel.Optimizer")
							If GetType(Marvel.Interface.Optimizer).IsAssignableFrom(Instance_Optimizer) Then
								Instance = Activator.CreateInstance(Instance_Optimizer)
							End If
					End Select
					' Also reached for a type that exists but does not implement the matching
					' interface.
					If IsNothing(Instance) Then
						.Add(New WarningCell("00A46", String.Concat("File: ", Path), True)) : Exit Sub
					End If
				Catch Ex As Exception
					' Any exception from loading, type lookup or construction becomes a
					' warning, and none reaches the caller.
					.Add(New WarningCell("00A22", String.Concat("File: ", Path, ", ", Ex.Message), True)) : Exit Sub
				End Try
			Else
				.Add(New WarningCell("00A47", String.Concat("File: ", Path))) : Exit Sub
			End If
		End With
	End Sub

	''' <summary>
	''' An implementation of the interface must work with the upper level subs (Marvel).
	''' Enclosing class (Marvel) will treat methods from this class as people from
	''' a same society treat traditions and monuments managed by the governmental. This 
	''' sense of similarity is the highest supported by the actual design of Visual Basic 
	''' specifications.
	''' </summary>
	''' <remarks></remarks>
	Public interface Generic

		''' <summary>
		''' Establish a member with a method which is called on any start up.
		''' </summary>
		''' <remarks></remarks>
		sub Initialize()

		''' <summary>
		''' Establish a member with a method which is called on any installation and only on that.
		''' </summary>
		''' <remarks></remarks>
		sub LoadSession(byref Session As Xml.XmlDocument)

		''' <summary>
		''' Establish a member with a method which gives to the WarningCellList a suggestive message
		''' which notes any occurrences from the implementation of the interface: items
		''' for the solution (WarningCell), warnings (WarningCell) and errors (WarningCellError).
		''' </summary>
		''' <remarks></remarks>
		sub Read(byref WarningList As List(Of WarningCell))

		''' <summary>
		''' Establish a member with a method which is called on any shutdown.
		''' </summary>
		''' <remarks></remarks>
		sub SaveSession(byref Session As Xml.XmlDocument)

		''' <summary>
		''' Establish a member with a method which gives to the WarningCellList a suggestive message
		''' which notes any occurrences from the implementation of the interface: items
		''' for the solution (WarningCell), warnings (WarningCell) and errors (WarningCellError).
		''' </summary>
		''' <remarks></remarks>
		sub Write(byref WarningList As List(Of WarningCell))

	End interface

	''' <summary>
	''' Marvel.dll has a specific class that implements this interface.
	''' </summary>
	''' <remarks></remarks>
	Public interface Environment
		Inherits Generic

		''' <summary>
		''' Establish a member with a method which shows a form for the optimization process. As these argument the
		''' method uses a Definition.Store.Environment.
		''' </summary>
		''' <remarks></remarks>
		sub ShowForm()

		''' <summary>
		''' Establish a member with a method which executes the model. As these argument the
		''' method uses a Definition.Store.Environment.
		''' </summary>
		''' <remarks></remarks>
		sub RunModel()

	End interface

	''' <summary>
	''' Marvel.dll has a specific class that implements this interface.
	''' </summary>
	''' <remarks></remarks>
	Public Interface Optimizer
		Inherits Generic

		''' <summary>
		''' Establish a property that returns True if the optimizer calls the engine and False otherwise.
		''' </summary>
		''' <remarks></remarks>
		ReadOnly Property IsRunModel As Boolean

		''' <summary>
		''' Establish a property that returns True if the optimizer only sequential numbers and False otherwise.
		''' </summary>
		''' <remarks></remarks>
		ReadOnly Property OnlyNumeric As Boolean

		''' <summary>
		''' Establish a property that returns True if the optimizer has many methods and False otherwise.
		''' </summary>
		''' <remarks></remarks>
		ReadOnly Property SupportsMany As Boolean

		''' <summary>
		''' Establish a property that returns True if the optimizer has a few methods and False otherwise.
		''' </summary>
		''' <remarks></remarks>
		ReadOnly Property SupportsOne As Boolean

		''' <summary>
		''' Establish a member with a method which establishes the ID to be optimizer. As these argument the
		''' method uses a Definition.Store.Optimizer.SetID.
		''' </summary>
		''' <remarks></remarks>
		Sub SetOne(ID As String)

		''' <summary>
		''' Establish a member with a method which establishes the ID to be optimizer searching on many methods.
		''' </summary>
		''' <remarks></remarks>
		Sub SetMany()

		''' <summary>
		''' Establish a member with a method which executes the model. As these argument the
		''' method uses a Definition.Store.Optimizer.
		''' </summary>
		''' <remarks></remarks>
		Sub RunModel()

	End Interface

	''' <summary>
	''' Enclosing class (Marvel) which implements upper level subs uses these class to internally call specific officious
	''' classes. In this context, and following the example provided to explain the Interface class 
	''' (Marvel.Interface.Generic), it is similarly as if these classes were officious associations.
	''' They will use implementations always from the same club (Marvel.Interface). These classes always share
	''' the same name of members, thus the debugging facilities provided in Visual Basic seen to them as
	''' equal.
	''' </summary>
	''' <remarks></remarks>
	Public Class [Call]

		''' <summary>
		''' Routes each Environment member to the plug-in named by a Definition.Environment's
		''' SourceFile. Overloads without that argument use Definition.Store.Environment as it
		''' stands at the time of the call.
		''' </summary>
		Public Class Environment
		
			''' <summary>
			''' Enumerates all members of the interface shared in this class. These member will be also shared
			''' directly or indirectly in the enclosing namespace.
			''' </summary>
			''' <remarks></remarks>
			Private Enum [Call] As Integer
				''' <summary>
				''' Each value must have a Case in the Invoke overload it is passed to; an
				''' unmatched value does nothing and reports nothing.
				''' </summary>
				Initialize
				LoadSession
				Read
				SaveSession
				ShowForm
				RunModel
				Write
			End Enum

			Private Shared _MethodInfo As System.Reflection.MethodInfo

			''' <summary>
			''' An interface will acts as a member of this sub-class if a dll is indicated in a
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <param name="WarningList"></param>
			''' <returns></returns>
			''' <remarks></remarks>
			Private Shared Function Invoke(Environment As Definition.Environment, ByRef WarningList As List(Of WarningCell)) As Marvel.Interface.Environment
				' Returns Nothing exactly when loading added a warning, and a new instance
				' otherwise. Warnings are appended and the list is not cleared, so entries the
				' caller already added stay in it.
				Dim [Interface] As Marvel.Interface.Environment = Nothing
				' Placeholder only; the shared Invoke overwrites it through ByRef.
				Dim Instance As New Object
				With WarningList
					'Instance is of type object, however an Interface.Generic will be placed in...
					Marvel.Interface.Invoke(Instance:=Instance, [Interface]:=[Enum].Interface.Environment, Path:=Environment.SourceFile, WarningList:=WarningList)
					'if the SourceFile of a Environment is dully indicated.
					If TypeOf Instance Is Marvel.Interface.Environment Then
						[Interface] = Instance
					End If
				End With
				Return [Interface]
			End Function

			''' <summary>
			''' A sub-routine enclosed in this class checks that there is an actual class instance, before calling
			''' the argument-less members of the class. The list of members is enumerated in the lower level class.
			''' </summary>
			''' <param name="Environment"></param>
			''' <param name="Call"></param>
			''' <remarks></remarks>
			Private Shared Sub Invoke(Environment As Definition.Environment, [Call] As [Call])
				Dim [Interface] As Marvel.Interface.Environment
				Dim WarningList As New List(Of WarningCell)
				With Environment
					' ShowForm alone requires a path ending in .dll, compared without regard
					' to case, so model.Dll passes. A failed check still lets the load run, so
					' load warnings can appear together with 00A48, and the form is not shown.
					If [Call] = Marvel.Interface.Call.Environment.Call.ShowForm Then
						If Not IO.Path.GetExtension(.SourceFile).ToUpper = ".DLL" Then
							WarningList.Add(New WarningCell("00A48", String.Concat("File: ", .SourceFile)))
						End If
					End If
				End With
				[Interface] = Invoke(Environment, WarningList)
				' Any warning, from the extension check or from the load, cancels the call and
				' is shown to the user straight away; nothing is thrown or returned.
				If WarningList.Count > 0 Then
					Marvel.Call.Warning(WarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					' Only the three argument-less members are handled here; LoadSession,
					' SaveSession, Read and Write go through their own overloads.
					Select Case [Call]
						Case Marvel.Interface.Call.Environment.Call.Initialize : [Interface].Initialize() : Exit Sub
						Case Marvel.Interface.Call.Environment.Call.RunModel : [Interface].RunModel() : Exit Sub
						Case Marvel.Interface.Call.Environment.Call.ShowForm : [Interface].ShowForm() : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' The document is passed ByRef all the way to the plug-in, so a plug-in that
			''' assigns a new XmlDocument replaces the caller's variable. When loading fails,
			''' the caller's document is left untouched.
			''' </summary>
			Private Shared Sub Invoke(Environment As Definition.Environment, [Call] As [Call], ByRef Session As Xml.XmlDocument)
				Dim [Interface] As Marvel.Interface.Environment
				Dim WarningList As New List(Of WarningCell)
				[Interface] = Invoke(Environment, WarningList)
				If WarningList.Count > 0 Then
					Marvel.Call.Warning(WarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Environment.Call.LoadSession : [Interface].LoadSession(Session) : Exit Sub
						Case Marvel.Interface.Call.Environment.Call.SaveSession : [Interface].SaveSession(Session) : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' Load warnings go to a separate list and are shown at once. The caller's
			''' WarningList receives only what the plug-in itself adds, and stays unchanged when
			''' the plug-in cannot be loaded.
			''' </summary>
			Private Shared Sub Invoke(Environment As Definition.Environment, [Call] As [Call], ByRef WarningList As List(Of WarningCell))
				Dim [Interface] As Marvel.Interface.Environment
				Dim InnerWarningList As New List(Of WarningCell)
				[Interface] = Invoke(Environment, InnerWarningList)
				If InnerWarningList.Count > 0 Then
					Marvel.Call.Warning(InnerWarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Environment.Call.Read : [Interface].Read(WarningList) : Exit Sub
						Case Marvel.Interface.Call.Environment.Call.Write : [Interface].Write(WarningList) : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' An interface Initialize member will acts as a member of this class if a dll is indicated in
			''' Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <remarks></remarks>
			Public Shared Sub Initialize()
				Initialize(Definition.Store.Environment)
			End Sub

			''' <summary>
			'''  An interface Initialize member will acts as a member of this class if a dll is indicated in
			'''  Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <remarks></remarks>
			Public Shared Sub Initialize(Environment As Definition.Environment)
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.Initialize)
			End Sub

			''' <summary>
			'''  An interface LoadSession member will acts as a member of this class if a dll is indicated in
			'''  Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Session"></param>
			''' <remarks></remarks>
			Public Shared Sub LoadSession(ByRef Session As Xml.XmlDocument)
				LoadSession(Definition.Store.Environment, Session)
			End Sub

			''' <summary>
			''' An interface LoadSession member will acts as a member of this class if a dll is indicated in
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <param name="Session"></param>
			''' <remarks></remarks>
			Public Shared Sub LoadSession(Environment As Definition.Environment, ByRef Session As Xml.XmlDocument)
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.LoadSession, Session)
			End Sub

			''' <summary>
			''' An interface Read member will acts as a member of this class if a dll is indicated in
			''' Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="WarningList"></param>
			''' <remarks></remarks>
			Public Shared Sub Read(ByRef WarningList As List(Of WarningCell))
				Read(Definition.Store.Environment, WarningList)
			End Sub

			''' <summary>
			''' An interface Read member will acts as a member of this class if a dll is indicated in
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <param name="WarningList"></param>
			''' <remarks></remarks>
			Public Shared Sub Read(Environment As Definition.Environment, ByRef WarningList As List(Of WarningCell))
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.Read, WarningList)
			End Sub

			''' <summary>
			''' An interface RunModel member will acts as a member of this class if a dll is indicated in
			''' Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <remarks></remarks>
			Public Shared Sub RunModel()
				RunModel(Definition.Store.Environment)
			End Sub

			''' <summary>
			''' An interface RunModel member will acts as a member of this class if a dll is indicated in
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <remarks></remarks>
			Public Shared Sub RunModel(Environment As Definition.Environment)
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.RunModel)
			End Sub

			''' <summary>
			''' An interface SaveSession member will acts as a member of this class if a dll is indicated in
			''' Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Session"></param>
			''' <remarks></remarks>
			Public Shared Sub SaveSession(ByRef Session As Xml.XmlDocument)
				SaveSession(Definition.Store.Environment, Session)
			End Sub

			''' <summary>
			''' An Interface SaveSession member will acts as a member of this class if a dll is indicated in
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <param name="Session"></param>
			''' <remarks></remarks>
			Public Shared Sub SaveSession(Environment As Definition.Environment, ByRef Session As Xml.XmlDocument)
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.SaveSession, Session)
			End Sub

			''' <summary>
			''' An interface ShowForm member will acts as a member of this class if a dll is indicated in
			''' Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <remarks></remarks>
			Public Shared Sub ShowForm()
				ShowForm(Definition.Store.Environment)
			End Sub

			''' <summary>
			''' An interface ShowForm member will acts as a member of this class if a dll is indicated in
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <remarks></remarks>
			Public Shared Sub ShowForm(Environment As Definition.Environment)
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.ShowForm)
			End Sub

			''' <summary>
			''' An interface Write member will acts as a member of this class if a dll is indicated in
			''' Marvel.Store.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="WarningList"></param>
			''' <remarks></remarks>
			Public Shared Sub Write(ByRef WarningList As List(Of WarningCell))
				Write(Definition.Store.Environment, WarningList)
			End Sub

			''' <summary>
			''' An interface Write member will acts as a member of this class if a dll is indicated in
			''' Marvel.Environment to solving a type of task dully considered in Marvel.Interface.Environment.
			''' </summary>
			''' <param name="Environment"></param>
			''' <param name="WarningList"></param>
			''' <remarks></remarks>
			Public Shared Sub Write(Environment As Definition.Environment, ByRef WarningList As List(Of WarningCell))
				Invoke(Environment, Marvel.Interface.Call.Environment.Call.Write, WarningList)
			End Sub
		End Class

		''' <summary>
		''' Same routing as the Environment class, for the optimizer plug-in. No extension check
		''' applies here, because the only such check is tied to ShowForm, which the optimizer
		''' does not have.
		''' </summary>
		Public Class Optimizer
			''' <summary>
			''' As with Environment, a value reaches the plug-in only if the overload it is
			''' passed to has a Case for it.
			''' </summary>
			Private Enum [Call] As Integer
				Initialize
				IsRunModel
				LoadSession
				OnlyNumeric
				Read
				RunModel
				SaveSession
				SetMany
				SetOne
				SupportsMany
				SupportsOne
				Write
			End Enum

			Private Shared Function Invoke(Optimizer As Definition.Optimizer, ByRef WarningList As List(Of WarningCell)) As Marvel.Interface.Optimizer
				Dim [Interface] As Marvel.Interface.Optimizer = Nothing
				Dim Instance As New Object
				With WarningList
					Marvel.Interface.Invoke(Instance:=Instance, [Interface]:=[Enum].Interface.Optimizer, Path:=Optimizer.SourceFile, WarningList:=WarningList)
					If TypeOf Instance Is Marvel.Interface.Optimizer Then
						[Interface] = Instance
					End If
				End With
				Return [Interface]
			End Function

			Private Shared Sub Invoke(Optimizer As Definition.Optimizer, [Call] As [Call])
				Dim [Interface] As Marvel.Interface.Optimizer
				Dim WarningList As New List(Of WarningCell)
				[Interface] = Invoke(Optimizer, WarningList)
				If WarningList.Count > 0 Then
					Marvel.Call.Warning(WarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Optimizer.Call.Initialize : [Interface].Initialize() : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.RunModel : [Interface].RunModel() : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.SetMany : [Interface].SetMany() : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' ID goes to the plug-in unchanged; Nothing or an empty string is not checked
			''' here.
			''' </summary>
			Private Shared Sub Invoke(Optimizer As Definition.Optimizer, [Call] As [Call], ID As String)
				Dim [Interface] As Marvel.Interface.Optimizer
				Dim WarningList As New List(Of WarningCell)
				[Interface] = Invoke(Optimizer, WarningList)
				If WarningList.Count > 0 Then
					Marvel.Call.Warning(WarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Optimizer.Call.SetOne : [Interface].SetOne(ID) : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' Return is written only after a successful load and a matching Case; otherwise it
			''' keeps the value the caller set.
			''' </summary>
			Private Shared Sub Invoke(Optimizer As Definition.Optimizer, [Call] As [Call], ByRef [Return] As Boolean)
				Dim [Interface] As Marvel.Interface.Optimizer
				Dim WarningList As New List(Of WarningCell)
				[Interface] = Invoke(Optimizer, WarningList)
				If WarningList.Count > 0 Then
					Marvel.Call.Warning(WarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Optimizer.Call.IsRunModel : [Return] = [Interface].IsRunModel : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.OnlyNumeric : [Return] = [Interface].OnlyNumeric : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.SupportsMany : [Return] = [Interface].SupportsMany : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.SupportsOne : [Return] = [Interface].SupportsOne : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' As for Environment, a plug-in that assigns a new document replaces the caller's
			''' variable through the ByRef chain.
			''' </summary>
			Private Shared Sub Invoke(Optimizer As Definition.Optimizer, [Call] As [Call], ByRef Session As Xml.XmlDocument)
				Dim [Interface] As Marvel.Interface.Optimizer
				Dim WarningList As New List(Of WarningCell)
				[Interface] = Invoke(Optimizer, WarningList)
				If WarningList.Count > 0 Then
					Marvel.Call.Warning(WarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Optimizer.Call.LoadSession : [Interface].LoadSession(Session) : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.SaveSession : [Interface].SaveSession(Session) : Exit Sub
					End Select
				End If
			End Sub

			''' <summary>
			''' Load warnings are shown from their own list and are never added to WarningList.
			''' </summary>
			Private Shared Sub Invoke(Optimizer As Definition.Optimizer, [Call] As [Call], ByRef WarningList As List(Of WarningCell))
				Dim [Interface] As Marvel.Interface.Optimizer
				Dim InnerWarningList As New List(Of WarningCell)
				[Interface] = Invoke(Optimizer, InnerWarningList)
				If InnerWarningList.Count > 0 Then
					Marvel.Call.Warning(InnerWarningList) : Exit Sub
				ElseIf Not IsNothing([Interface]) Then
					Select Case [Call]
						Case Marvel.Interface.Call.Optimizer.Call.Read : [Interface].Read(WarningList) : Exit Sub
						Case Marvel.Interface.Call.Optimizer.Call.Write : [Interface].Write(WarningList) : Exit Sub
					End Select
				End If
			End Sub

			Public Shared Sub Initialize()
				Initialize(Definition.Store.Optimizer)
			End Sub

			Public Shared Sub Initialize(Optimizer As Definition.Optimizer)
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.Initialize)
			End Sub

			Public Shared Function IsRunModel() As Boolean
				Return IsRunModel(Definition.Store.Optimizer)
			End Function

			Public Shared Function IsRunModel(Optimizer As Definition.Optimizer) As Boolean
				' False is also the answer when the plug-in cannot be loaded, so it does not
				' prove the optimizer reported False; any load warning has already been shown
				' by then.
				Dim [Return] As Boolean = False
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.IsRunModel, [Return])
				Return [Return]
			End Function

			Public Shared Sub LoadSession(ByRef Session As Xml.XmlDocument)
				LoadSession(Definition.Store.Optimizer, Session)
			End Sub

			Public Shared Sub LoadSession(Optimizer As Definition.Optimizer, ByRef Session As Xml.XmlDocument)
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.LoadSession, Session)
			End Sub

			Public Shared Function OnlyNumeric() As Boolean
				Return OnlyNumeric(Definition.Store.Optimizer)
			End Function

			Public Shared Function OnlyNumeric(Optimizer As Definition.Optimizer) As Boolean
				Dim [Return] As Boolean = False
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.OnlyNumeric, [Return])
				Return [Return]
			End Function

			Public Shared Sub Read(ByRef WarningList As List(Of WarningCell))
				Read(Definition.Store.Optimizer, WarningList)
			End Sub

			Public Shared Sub Read(Optimizer As Definition.Optimizer, ByRef WarningList As List(Of WarningCell))
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.Read, WarningList)
			End Sub

			Public Shared Sub RunModel()
				RunModel(Definition.Store.Optimizer)
			End Sub

			Public Shared Sub RunModel(Optimizer As Definition.Optimizer)
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.RunModel)
			End Sub

			Public Shared Sub SaveSession(ByRef Session As Xml.XmlDocument)
				SaveSession(Definition.Store.Optimizer, Session)
			End Sub

			Public Shared Sub SaveSession(Optimizer As Definition.Optimizer, ByRef Session As Xml.XmlDocument)
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.SaveSession, Session)
			End Sub

			Public Shared Sub SetMany()
				SetMany(Definition.Store.Optimizer)
			End Sub

			Public Shared Sub SetMany(Optimizer As Definition.Optimizer)
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.SetMany)
			End Sub

			Public Shared Sub SetOne(ID As String)
				SetOne(Definition.Store.Optimizer, ID)
			End Sub

			Public Shared Sub SetOne(Optimizer As Definition.Optimizer, ID As String)
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.SetOne, ID)
			End Sub

			Public Shared Function SupportsMany() As Boolean
				Return SupportsMany(Definition.Store.Optimizer)
			End Function

			Public Shared Function SupportsMany(Optimizer As Definition.Optimizer) As Boolean
				Dim [Return] As Boolean = False
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.SupportsMany, [Return])
				Return [Return]
			End Function

			Public Shared Function SupportsOne() As Boolean
				Return SupportsOne(Definition.Store.Optimizer)
			End Function

			Public Shared Function SupportsOne(Optimizer As Definition.Optimizer) As Boolean
				Dim [Return] As Boolean = False
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.SupportsOne, [Return])
				Return [Return]
			End Function

			Public Shared Sub Write(ByRef WarningList As List(Of WarningCell))
				Write(Definition.Store.Optimizer, WarningList)
			End Sub

			Public Shared Sub Write(Optimizer As Definition.Optimizer, ByRef WarningList As List(Of WarningCell))
				Invoke(Optimizer, Marvel.Interface.Call.Optimizer.Call.Write, WarningList)
			End Sub
		End Class
	End Class

End Class
