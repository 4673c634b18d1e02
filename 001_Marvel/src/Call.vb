''' <summary>
''' Shared dialogs. MessageOrID is first looked up in Definition.Store.MessageList: a known key
''' shows that entry's Message text and can keep a preference, while any other string is shown as
''' the message itself with preferences off.
''' </summary>
Public Class [Call]

	''' <summary>
	''' Calls a form which requires a selection from a List(Of String). A member in this class is then 
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="ChooseList">The list of strings used as reference to identify the item to be selected.</param>
	''' <returns>A string of the selected item.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function Choose(MessageOrID As String, ChooseList As List(Of String)) As String
		Return Choose(MessageOrID, ChooseList, False)
	End Function

	''' <summary>
	''' Calls a form which requires a selection from a List(Of String). A member in this class is then 
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="ChooseList">The list of strings used as reference to identify the item to be selected.</param>
	''' <param name="AllowPreference">See comments in Definition.Message.</param>
	''' <returns>A string of the selected item.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function Choose(MessageOrID As String, ChooseList As List(Of String), AllowPreference As Boolean) As String
		Dim MessageList As Definition.Message.Dictionary = Definition.Store.MessageList
		' A single item is returned without a dialog, before any stored preference is
		' consulted. An empty list is not short-circuited and still opens the form.
		If ChooseList.Count = 1 Then : Return ChooseList(0) : Exit Function
		ElseIf AllowPreference And MessageList.ContainsKey(MessageOrID) Then
			' A stored preference is returned without asking only when AllowPreference is set
			' and the preference is non-empty; it is not checked against ChooseList. An empty
			' choice saved as the preference therefore never skips the dialog later.
			If MessageList(MessageOrID).Preference.Length > 0 Then : Return MessageList(MessageOrID).Preference : Exit Function
			End If
		End If
		If MessageList.ContainsKey(MessageOrID) Then
			With MessageList(MessageOrID)
				Using ChoosForm As New ChooseForm(.Message, ChooseList, AllowPreference)
					' The dialog result is not inspected: the answer is whatever ComboBox1
					' holds when the form closes. The same text becomes the preference when
					' the form's StandardSplitContainer1.Preference is True.
					ChoosForm.ShowDialog()
					If AllowPreference And ChoosForm.StandardSplitContainer1.Preference Then
						.Preference = ChoosForm.ComboBox1.Text
					End If
					Return ChoosForm.ComboBox1.Text
				End Using
			End With
		Else
			Using ChoosForm As New ChooseForm(MessageOrID, ChooseList, False)
				ChoosForm.ShowDialog()
				Return ChoosForm.ComboBox1.Text
			End Using
		End If
	End Function

	''' <summary>
	''' Calls a form who requires OK or Cancel. A member in this class is then 
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <returns>A boolean value.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function OKCancel(MessageOrID As String) As Boolean
		' An empty Details means no second message.
		Return OKCancel(MessageOrID, "")
	End Function

	''' <summary>
	''' Calls a form who requires OK or Cancel. A member in this class is then 
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="Details">Add a second message to MessageOrID.</param>
	''' <returns>A boolean value.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function OKCancel(MessageOrID As String, Details As String) As Boolean
		Dim MessageList As Definition.Message.Dictionary = Definition.Store.MessageList
		' Details must not be Nothing, since its Length is read on every path below. OKCancel
		' never stores a preference.
		If MessageList.ContainsKey(MessageOrID) AndAlso Details.Length > 0 Then
			Using OKCancelForm As New OKCancelForm(MessageList(MessageOrID).Message, Details)
				OKCancelForm.ShowDialog()
				Return OKCancelForm.OK
			End Using
		ElseIf MessageList.ContainsKey(MessageOrID) Then
			Using OKCancelForm As New OKCancelForm(MessageList(MessageOrID).Message)
				OKCancelForm.ShowDialog()
				Return OKCancelForm.OK
			End Using
		Else
			If Details.Length > 0 Then
				Using OKCancelForm As New OKCancelForm(MessageOrID, Details)
					OKCancelForm.ShowDialog()
					Return OKCancelForm.OK
				End Using
			Else
				Using OKCancelForm As New OKCancelForm(MessageOrID)
					OKCancelForm.ShowDialog()
					Return OKCancelForm.OK
				End Using
			End If
		End If
	End Function

	''' <summary>
	''' Offers to the API a member which provides a suggestive message to the current user about
	''' any ocurrence. Following Definition.Store.WarningCellList methodology, create a list to
	''' Marvel.Call.Warning adding warnings and errors. These warnings and errors will be 
	''' reviewed in Marvel.Form.Warning.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <remarks></remarks>
	Public Overloads Shared Sub Warning(MessageOrID As String)
		Dim ValueList As New List(Of WarningCell)
		With ValueList
			' Single messages go through the list overload, so they get the same duplicate
			' removal and empty check.
			.Add(New WarningCell(MessageOrID))
			Marvel.Call.Warning(ValueList)
		End With
	End Sub

	''' <summary>
	''' Offers to the API a member which provides a suggestive message to the current user about
	''' any ocurrence. Following Definition.Store.WarningCellList methodology, create a list to
	''' Marvel.Call.Warning adding warnings and errors. These warnings and errors will be 
	''' reviewed in Marvel.Form.Warning.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="Details">Add a second message to MessageOrID.</param>
	''' <remarks></remarks>
	Public Overloads Shared Sub Warning(MessageOrID As String, Details As String)
		Dim ValueList As New List(Of WarningCell)
		With ValueList
			.Add(New WarningCell(MessageOrID, Details))
			Marvel.Call.Warning(ValueList)
		End With
	End Sub

	''' <summary>
	''' Offers to the API a member which provides a suggestive message to the current user about
	''' any ocurrence. Following Definition.Store.WarningCellList methodology, create a list to
	''' Marvel.Call.Warning adding warnings and errors. These warnings and errors will be 
	''' reviewed in Marvel.Form.Warning.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="Details">Add a second message to MessageOrID.</param>
	''' <param name="Code">Indicates whether the ID of the message in MessageOrID is a warning.</param>
	''' <remarks></remarks>
	Public Overloads Shared Sub Warning(MessageOrID As String, Details As String, Code As Boolean)
		Dim ValueList As New List(Of WarningCell)
		With ValueList
			.Add(New WarningCell(MessageOrID, Details, Code))
			Marvel.Call.Warning(ValueList)
		End With
	End Sub

	''' <summary>
	''' Offers to the API a member which provides a suggestive message to the current user about
	''' any ocurrence. Following Definition.Store.WarningCellList methodology, create a list to
	''' Marvel.Call.Warning adding warnings and errors. These warnings and errors will be 
	''' reviewed in Marvel.Form.Warning. Duplicated items are removed from the list before the
	''' form is shown.
	''' </summary>
	''' <param name="WarningCellList"></param>
	''' <remarks></remarks>
	Public Overloads Shared Sub Warning(WarningCellList As List(Of WarningCell))
		' Duplicates are found with IndexOf and LastIndexOf, so they follow WarningCell's
		' Equals, and they are removed from the caller's list itself. List.Remove deletes the
		' first equal element, so the surviving copy is the later one: [A, B, A] becomes [B,
		' A]. The loop bound is fixed when the loop starts, so the check below stops it once
		' removals have shortened the list.
		Dim I As Integer = 0
		With WarningCellList
			For I = 0 To WarningCellList.Count - 1
				If I >= WarningCellList.Count Then : Exit For
				ElseIf WarningCellList.IndexOf(WarningCellList(I)) <> WarningCellList.LastIndexOf(WarningCellList(I)) Then
					WarningCellList.Remove(WarningCellList(WarningCellList.LastIndexOf(WarningCellList(I))))
					I -= 1
				End If
			Next
		End With
		' An empty list shows no form and returns at once.
		If WarningCellList.Count > 0 Then
			Using WarningForm As New WarningForm(WarningCellList)
				WarningForm.ShowDialog()
			End Using
		End If
	End Sub

	''' <summary>
	''' Calls a form which requires Yes or No. A member in this class is then
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <returns>A boolean value.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function YesNo(MessageOrID As String) As Boolean
		Return YesNo(MessageOrID, "", False)
	End Function

	''' <summary>
	''' Calls a form which requires Yes or No. A member in this class is then
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="AllowPreference">See comments in Definition.Message.</param>
	''' <returns>A boolean value.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function YesNo(MessageOrID As String, AllowPreference As Boolean) As Boolean
		Return YesNo(MessageOrID, "", AllowPreference)
	End Function

	''' <summary>
	''' Calls a form which requires Yes or No. A member in this class is then
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">The unique ID code.</param>
	''' <param name="Details">Add a second message to MessageOrID.</param>
	''' <returns>A boolean value.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function YesNo(MessageOrID As String, Details As String) As Boolean
		Return YesNo(MessageOrID, Details, False)
	End Function

	''' <summary>
	''' Calls a form which requires Yes or No. A member in this class is then
	''' offered to the API by Marvel.dll so that the implemented code identifies impolite frustrations and
	''' has the chance to be informed about them throughout suggestive messages.
	''' </summary>
	''' <param name="MessageOrID">See comments in Definition.Message.</param>
	''' <param name="Details">Add a second message to MessageOrID.</param>
	''' <param name="AllowPreference">See comments in Definition.Message.</param>
	''' <returns>A boolean value.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function YesNo(MessageOrID As String, Details As String, AllowPreference As Boolean) As Boolean
		Dim MessageList As Definition.Message.Dictionary = Definition.Store.MessageList
		' A stored preference answers without a dialog only when AllowPreference is set and
		' Definition.IsBoolean accepts it. Saved answers are YesNo.ToString, "True" or
		' "False", which Convert.ToBoolean reads back: a saved Yes makes the next such call
		' return True at once.
		If AllowPreference And MessageList.ContainsKey(MessageOrID) Then
			If Definition.IsBoolean(MessageList(MessageOrID).Preference) Then : Return Convert.ToBoolean(MessageList(MessageOrID).Preference)
			End If
		End If
		' And evaluates both sides, so Details must not be Nothing even for a known ID.
		If MessageList.ContainsKey(MessageOrID) And Details.Length > 0 Then
			Using YesNoForm As New YesNoForm(MessageList(MessageOrID).Message, Details, AllowPreference)
				YesNoForm.ShowDialog()
				If AllowPreference And YesNoForm.StandardSplitContainer1.Preference Then
					MessageList(MessageOrID).Preference = YesNoForm.YesNo.ToString
				End If
				Return YesNoForm.YesNo
			End Using
		ElseIf MessageList.ContainsKey(MessageOrID) Then
			Using YesNoForm As New YesNoForm(MessageList(MessageOrID).Message, AllowPreference)
				YesNoForm.ShowDialog()
				If AllowPreference And YesNoForm.StandardSplitContainer1.Preference Then
					MessageList(MessageOrID).Preference = YesNoForm.YesNo.ToString
				End If
				Return YesNoForm.YesNo
			End Using
		ElseIf Details.Length > 0 Then
			' An unknown ID is shown as text with preferences off, so nothing is stored even
			' when AllowPreference was requested.
			Using YesNoForm As New YesNoForm(MessageOrID, Details, False)
				YesNoForm.ShowDialog()
				Return YesNoForm.YesNo
			End Using
		Else
			Using YesNoForm As New YesNoForm(MessageOrID, False)
				YesNoForm.ShowDialog()
				Return YesNoForm.YesNo
			End Using
		End If
	End Function

End Class
