' Builds the right-click menu shared by EnhancedComboBox and EnhancedTextBox controls. Two menus
' work together. When ContextMenuStrip1 opens, its value items (optimize, restore, defaults,
' dynamic help) are enabled or shown from the clicked control's state, and the items of
' ContextMenuStrip2 are merged into it. ContextMenuStrip2's own opening handler enables the
' clipboard items. Both opening handlers store the clicked control in _SourceControl, and every
' click handler later reads that field, casts it to one of the two control types and calls the
' matching member, doing nothing for any other control.
Imports ParaMESH.Definitions
Imports ParaMESH.PlugIns
Imports System.ComponentModel

<ToolboxItem(False)> Public Class ContextMenu

    ''' <summary>
    ''' Holds the control the menu was last opened on, so click handlers rely on an opening handler
    ''' having set it first. Before any opening it is a plain Control, which neither type test
    ''' matches, so clicks then do nothing.
    ''' </summary>
    Dim _SourceControl As New Control

    '============================================================================
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' SourceControl is read at opening time, so the stored control is whichever one was
        ' right-clicked for this menu.
        With Me.ContextMenuStrip1
            _SourceControl = .SourceControl

            ' The combo box and text box branches are kept identical, so a change to one state
            ' rule must be made in both.
            If TypeOf _SourceControl Is EnhancedComboBox Then
                With DirectCast(_SourceControl, EnhancedComboBox)
                    ' CanOptimize is evaluated three times, so the optimizer file is checked once
                    ' per call. The item's enabled state, its visibility and its separator all
                    ' follow the same answer.
                    OptimizeToolStripMenuItem1.Enabled() = CanOptimize(.VariableType)
                    OptimizeToolStripMenuItem1.Visible() = CanOptimize(.VariableType)
                    ToolStripSeparator2.Visible = CanOptimize(.VariableType)
                    ' A backup string of one character or fewer disables Restore: "5" (length 1)
                    ' disables it, while "12" (length 2) enables it.
                    If .BackupValue.Length > 1 Then
                        RestoreToolStripMenuItem1.Enabled = True
                    Else
                        RestoreToolStripMenuItem1.Enabled = False
                    End If
                    ' List restore is offered only when the backup string contains at least one
                    ' colon: "1:2" enables it and "12" does not.
                    RestoreFromListToolStripMenuItem1.Enabled = .BackupValue.Contains(":")
                    ' When the current value already equals the default, resetting to default and
                    ' saving as default would both change nothing, so the two items are disabled
                    ' together.
                    If .Value <> .DefaultValue Then
                        RestoreToDefaultToolStripMenuItem1.Enabled = True
                        SaveAsDefaultToolStripMenuItem1.Enabled = True
                    Else
                        RestoreToDefaultToolStripMenuItem1.Enabled = False
                        SaveAsDefaultToolStripMenuItem1.Enabled = False
                    End If
                    ' Checked mirrors the control's lock flag; when this assignment changes the
                    ' value, the CheckedChanged handler below updates the caption to match.
                    ShowDynamicHelpToolStripMenuItem1.Checked = .DynamicHelpLock
                    ' Enabled follows the help form's Opening state on every opening.
                    ShowDynamicHelpToolStripMenuItem1.Enabled = .DynamicHelpForm.Opening
                End With

            ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
                With DirectCast(_SourceControl, EnhancedTextBox)
                    OptimizeToolStripMenuItem1.Enabled() = CanOptimize(.VariableType)
                    OptimizeToolStripMenuItem1.Visible() = CanOptimize(.VariableType)
                    ToolStripSeparator2.Visible = CanOptimize(.VariableType)
                    If .BackupValue.Length > 1 Then
                        RestoreToolStripMenuItem1.Enabled = True
                    Else
                        RestoreToolStripMenuItem1.Enabled = False
                    End If
                    RestoreFromListToolStripMenuItem1.Enabled = .BackupValue.Contains(":")
                    If .Value <> .DefaultValue Then
                        RestoreToDefaultToolStripMenuItem1.Enabled = True
                        SaveAsDefaultToolStripMenuItem1.Enabled = True
                    Else
                        RestoreToDefaultToolStripMenuItem1.Enabled = False
                        SaveAsDefaultToolStripMenuItem1.Enabled = False
                    End If
                    ShowDynamicHelpToolStripMenuItem1.Checked = .DynamicHelpLock
                    ShowDynamicHelpToolStripMenuItem1.Enabled = .DynamicHelpForm.Opening
                End With
            End If
        End With

        'merge both menus
        ToolStripManager.Merge(Me.ContextMenuStrip2, Me.ContextMenuStrip1)
    End Sub
    '============================================================================
    Private Sub ContextMenuStrip2_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        ' This handler reacts only when the menu is opened on one of the two supported control
        ' types. For any other control, the clipboard items and _SourceControl keep whatever state
        ' they had from the previous opening.
        With Me.ContextMenuStrip2
            If TypeOf Me.ContextMenuStrip2.SourceControl Is EnhancedComboBox _
            Or TypeOf Me.ContextMenuStrip2.SourceControl Is EnhancedTextBox Then

                _SourceControl = .SourceControl
                With _SourceControl
                    'special part; IF control has text and is readonly then disable cut
                    If .Text.Length > 0 Then
                        ' Copy, Cut and Select All depend only on whether the control has any
                        ' text, not on a current selection. The click handlers select everything
                        ' when nothing is selected.
                        Me.CopyToolStripMenuItem1.Enabled = True
                        If TypeOf _SourceControl Is EnhancedTextBox Then
                            If DirectCast(_SourceControl, EnhancedTextBox).ReadOnly = True Then
                                Me.CutToolStripMenuItem1.Enabled = False
                            Else
                                Me.CutToolStripMenuItem1.Enabled = True
                            End If
                        Else
                            Me.CutToolStripMenuItem1.Enabled = True
                        End If
                        Me.SelectAllToolStripMenuItem1.Enabled = True
                    Else
                        Me.CopyToolStripMenuItem1.Enabled = False
                        Me.CutToolStripMenuItem1.Enabled = False
                        Me.SelectAllToolStripMenuItem1.Enabled = False
                    End If
                    ' Paste depends on the clipboard holding text at opening time. Even then a
                    ' read-only text box disables it, while a combo box always allows it.
                    If Clipboard.ContainsText Then

                        'special part; IF control is readonly then disable paste
                        If TypeOf _SourceControl Is EnhancedTextBox Then
                            If DirectCast(_SourceControl, EnhancedTextBox).ReadOnly = True Then
                                Me.PasteToolStripMenuItem1.Enabled = False
                            Else
                                Me.PasteToolStripMenuItem1.Enabled = True
                            End If
                        Else
                            Me.PasteToolStripMenuItem1.Enabled = True
                        End If

                    Else
                        Me.PasteToolStripMenuItem1.Enabled = False
                    End If
                End With
            End If
        End With
    End Sub
    '============================================================================
    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        ' With no selection the whole text is selected first, so Copy on an unselected control
        ' copies everything. The selection made here remains on the control afterwards.
        If TypeOf _SourceControl Is EnhancedComboBox Then
            With DirectCast(_SourceControl, EnhancedComboBox)
                If .SelectedText = "" Then
                    .SelectAll()
                End If
                Clipboard.SetText(.SelectedText)
            End With
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            With DirectCast(_SourceControl, EnhancedTextBox)
                If .SelectedText = "" Then
                    .SelectAll()
                End If
                Clipboard.SetText(.SelectedText)
            End With
        End If
    End Sub
    '============================================================================
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        ' Cut follows the same selection rule as Copy: with nothing selected, it copies the full
        ' text and then clears the control.
        If TypeOf _SourceControl Is EnhancedComboBox Then
            With DirectCast(_SourceControl, EnhancedComboBox)
                If .SelectedText = "" Then
                    .SelectAll()
                End If
                Clipboard.SetText(.SelectedText)
                ' Only the selected part is removed. The text box branch does the same.
                .SelectedText = ""
            End With
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            With DirectCast(_SourceControl, EnhancedTextBox)
                If .SelectedText = "" Then
                    .SelectAll()
                End If
                Clipboard.SetText(.SelectedText)
                .SelectedText = ""
            End With
        End If
    End Sub
    '============================================================================
    Private Sub OptimizeToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptimizeToolStripMenuItem1.Click
        ' Passes the store's selected optimizer path, the control's FileID and the control itself
        ' to the plugin call. The control passed decides which value the call works on.
        With Store
            If TypeOf _SourceControl Is EnhancedComboBox Then
                Calls.Optimize.SetOne(.SelectedOptimize, DirectCast(_SourceControl, EnhancedComboBox).FileID, DirectCast(_SourceControl, EnhancedComboBox))
            ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
                Calls.Optimize.SetOne(.SelectedOptimize, DirectCast(_SourceControl, EnhancedTextBox).FileID, DirectCast(_SourceControl, EnhancedTextBox))
            End If
        End With
    End Sub
    '============================================================================
    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        ' When nothing is selected, everything is selected first, so pasting replaces the whole
        ' content: text "abc" with no selection and clipboard "x" becomes "x". With a selection,
        ' only that part is replaced.
        If TypeOf _SourceControl Is EnhancedComboBox Then
            With DirectCast(_SourceControl, EnhancedComboBox)
                If .SelectedText = "" Then
                    .SelectAll()
                End If
                .SelectedText = Clipboard.GetText
            End With
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            With DirectCast(_SourceControl, EnhancedTextBox)
                If .SelectedText = "" Then
                    .SelectAll()
                End If
                .SelectedText = Clipboard.GetText
            End With
        End If
    End Sub
    '============================================================================
    Private Sub RestoreToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreToolStripMenuItem1.Click
        ' Restore, list restore, reset to default and save as default all delegate entirely to the
        ' control. This class only picks the method by control type.
        If TypeOf _SourceControl Is EnhancedComboBox Then
            DirectCast(_SourceControl, EnhancedComboBox).Restore()
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            DirectCast(_SourceControl, EnhancedTextBox).Restore()
        End If
    End Sub
    '============================================================================
    Private Sub RestoreFromListToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreFromListToolStripMenuItem1.Click
        If TypeOf _SourceControl Is EnhancedComboBox Then
            DirectCast(_SourceControl, EnhancedComboBox).ExtendedRestore()
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            DirectCast(_SourceControl, EnhancedTextBox).ExtendedRestore()
        End If
    End Sub
    '============================================================================
    Private Sub RestoreToDefaultToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreToDefaultToolStripMenuItem1.Click
        If TypeOf _SourceControl Is EnhancedComboBox Then
            DirectCast(_SourceControl, EnhancedComboBox).GetDefault()
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            DirectCast(_SourceControl, EnhancedTextBox).GetDefault()
        End If
    End Sub
    '============================================================================
    Private Sub SaveAsDefaultToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsDefaultToolStripMenuItem1.Click
        ' This item is reachable only when the value differs from the default, as set in the
        ' opening handler.
        If TypeOf _SourceControl Is EnhancedComboBox Then
            DirectCast(_SourceControl, EnhancedComboBox).SaveDefault()
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            DirectCast(_SourceControl, EnhancedTextBox).SaveDefault()
        End If
    End Sub
    '============================================================================
    Private Sub SelectAllToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem1.Click
        If TypeOf _SourceControl Is EnhancedComboBox Then
            DirectCast(_SourceControl, EnhancedComboBox).SelectAll()
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            DirectCast(_SourceControl, EnhancedTextBox).SelectAll()
        End If
    End Sub
    '============================================================================
    Private Sub ShowDynamicHelpToolStripMenuItem1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowDynamicHelpToolStripMenuItem1.CheckedChanged
        ' Only the caption changes here. The lock on the control is set by the Click handler,
        ' which reads Checked.
        With ShowDynamicHelpToolStripMenuItem1
            If .Checked Then
                .Text = "Hide DynamicHelp"
            Else
                .Text = "Show DynamicHelp"
            End If
        End With
    End Sub
    '============================================================================
    Private Sub ShowDynamicHelpToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowDynamicHelpToolStripMenuItem1.Click
        ' The control's DynamicHelpLock is set from the item's Checked state as it stands when
        ' Click runs, before the help form is shown, so the form sees that lock value.
        If TypeOf _SourceControl Is EnhancedComboBox Then
            With DirectCast(_SourceControl, EnhancedComboBox)
                .DynamicHelpLock = ShowDynamicHelpToolStripMenuItem1.Checked
                .ShowDynamicHelpForm()
            End With
        ElseIf TypeOf _SourceControl Is EnhancedTextBox Then
            With DirectCast(_SourceControl, EnhancedTextBox)
                .DynamicHelpLock = ShowDynamicHelpToolStripMenuItem1.Checked
                .ShowDynamicHelpForm()
            End With
        End If
    End Sub
    '============================================================================
    Public Function CanOptimize(ByVal VariableType As VariableType) As Boolean
        ' Returns True only when optimizing is switched on in the store, the selected optimizer
        ' file exists, and the plugin reports it supports a single value. String variables are
        ' also refused when the plugin is numeric-only. If the first test fails, the function
        ' reaches End Function and returns the Boolean default, False.
        With Store
            ' And does not short-circuit, so File.Exists runs even when Optimize is False; the
            ' result is False either way.
            If .Optimize = True And IO.File.Exists(.SelectedOptimize) Then
                ' A TypeString variable with a numeric-only plugin gives False before SupportsOne
                ' is ever asked. Any other variable type skips this check entirely.
                If VariableType = VariableType.TypeString Then
                    If PlugIns.Calls.Optimize.OnlyNumeric(.SelectedOptimize) = True Then
                        Return False
                    End If
                End If
                ' This is the final answer for non-string variables, and for string variables when
                ' the plugin is not numeric-only.
                Return PlugIns.Calls.Optimize.SupportsOne(.SelectedOptimize)
            End If
        End With
    End Function
End Class
