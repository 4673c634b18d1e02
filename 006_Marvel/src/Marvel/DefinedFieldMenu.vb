' Shows a hidden pop-up menu under one bound FieldTextBox and acts on that box's stored
' definition. Reset binds the box and places the menu. The first button opens the parameter view
' for the definition found in the file's Map under the box's position. The second button deletes
' that definition and turns the box back into a plain field.
Imports System.ComponentModel

Namespace Marvel
<ToolboxItemAttribute(False)> _
Public Class DefinedFieldMenu

    Private _FieldTextBox As FieldTextBox = Nothing

    Public ReadOnly Property FieldTextBox() As FieldTextBox
        Get
            Return _FieldTextBox
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Starts hidden, and both handlers do nothing until Reset has bound a text box.
        Me.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNothing(_FieldTextBox) Then
            If TypeOf Me.TopLevelControl Is Form Then
                With Definition.Store.Environment.FileList(_FieldTextBox.FileID).Map
                    Dim ID As String = _FieldTextBox.Line.ToString & "." & _FieldTextBox.Column.ToString
                    If .ContainsKey(ID) Then
                        Operation.Show.Parameter.One(.Item(ID), Me.TopLevelControl)
                        _FieldTextBox.HideMenu()
                    Else
                        ' With no map entry there is nothing to show, so the click falls through
                        ' to the removal path, which still resets the box to a plain field.
                        Button2_Click(sender, e)
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not IsNothing(_FieldTextBox) Then
            With Definition.Store.Environment.FileList(_FieldTextBox.FileID).Map
                Dim ID As String = _FieldTextBox.Line.ToString & "." & _FieldTextBox.Column.ToString
                If .ContainsKey(ID) Then
                    ' The developer entry is removed first because its key is read through the map
                    ' entry removed on the next line.
                    If Definition.Store.Environment.DeveloperList.ContainsKey(.Item(ID)) Then _
                    Definition.Store.Environment.DeveloperList.Remove(.Item(ID))
                    .Remove(ID)
                End If
            End With
            With Me._FieldTextBox
                ' StaticValue replaces whatever the field showed.
                .Text = .StaticValue
                .Definition = Marvel.FieldTextBox.DefinitionType.Field
                .HideMenu()
                If TypeOf .Parent Is FieldGrid Then _
                DirectCast(.Parent, FieldGrid).ScrollControlIntoView(_FieldTextBox)
            End With
        End If
    End Sub

    Public Sub Reset(ByVal TextBox As FieldTextBox)
        _FieldTextBox = TextBox
        With TextBox
            Me.Font = .TopLevelControl.Font
            ' Puts the menu at the box's left edge, directly under its bottom.
            Me.Location = New Point(.Location.X, .Location.Y + .Height)
        End With
    End Sub

End Class
End Namespace
