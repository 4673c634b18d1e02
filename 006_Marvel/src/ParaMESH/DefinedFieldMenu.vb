' A hidden pop-up for a field text box that already has a definition. Reset binds it to a box and
' an environment and places it under that box. Button1 reopens the parameter dialog on the box's
' stored field entry. Button2 removes that entry and turns the box back into a plain field. Both
' buttons do nothing until Reset has supplied both references.
Option Strict On
Option Explicit On
Option Infer Off
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ParaMESH
Public Class DefinedFieldMenu

    Private _Environment As Definitions.Environment
    Private _FieldTextBox As FieldTextBox

    Public Sub New()
        _Environment = Nothing
        _FieldTextBox = Nothing

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Stays hidden after construction; Reset only binds and moves the menu and never changes
        ' its visibility.
        Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Dialog As ParameterOneForm

        If IsNothing(_Environment) Or (IsNothing(_FieldTextBox)) Then
        Else
            With _FieldTextBox
                If _Environment.FileList(.FileID).FieldList.ContainsKey(.ID) Then
                    Dialog = New ParameterOneForm(_Environment.FileList(.FileID).FieldList(.ID))
                    Dialog.ShowDialog()
                    Dialog.Dispose()
                    .HideMenu()
                End If
            End With
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If IsNothing(_Environment) Or (IsNothing(_FieldTextBox)) Then
        Else
            With _FieldTextBox
                If _Environment.FileList(.FileID).FieldList.ContainsKey(.ID) Then
                    ' The text that FieldMenu saved in StaticValue is put back before the entry is
                    ' removed, so the box shows its original text again.
                    .Value = .StaticValue
                    _Environment.FileList(.FileID).FieldList.Remove(.ID)
                End If

                ' Runs whether or not an entry existed, so the box reverts to a plain field in
                ' either case.
                .Definition = FieldTextBox.DefinitionType.Field
                .HideMenu()
            End With
        End If
    End Sub

    Public Sub Reset(ByVal TextBox As FieldTextBox, ByVal Environment As Definitions.Environment)

        _Environment = Environment
        _FieldTextBox = TextBox

        With TextBox
            Font = .TopLevelControl.Font
            ' Placed directly under the box: a box at (40, 20) with height 15 puts the menu at
            ' (40, 35).
            Location = New Point(.Location.X, .Location.Y + .Height)
        End With
    End Sub

    Public ReadOnly Property FieldTextBox() As FieldTextBox
        Get
            Return _FieldTextBox
        End Get
    End Property
End Class
End Namespace
