' A hidden pop-up that turns a plain field text box into a defined field. Reset binds it to a box
' and an environment and places it under that box. Button1 records a Variable entry for the box in
' its file's field list and lets the user edit it in the parameter dialog. It then switches the
' box to DefinedField and shows the entry's ID in place of its text.
Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ParaMESH
Public Class FieldMenu

    Private _Environment As Definitions.Environment
    Private _FieldTextBox As FieldTextBox

    Public Sub New()
        _Environment = Nothing
        _FieldTextBox = Nothing

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Dialog As ParameterOneForm


        ' Nothing happens until Reset has supplied both the environment and the text box.
        If IsNothing(_Environment) Or (IsNothing(_FieldTextBox)) Then
        Else
            With _FieldTextBox
                ' Assigning through the indexer replaces any entry already stored under this ID;
                ' the length is that of the box's current text.
                _Environment.FileList(.FileID).FieldList(.ID) = New EnhancedTextBox(.FileID, .Column, .Line, Definitions.FieldType.Variable, .Value.Length, .ParameterID, .Value)
                Dialog = New ParameterOneForm(_Environment.FileList(.FileID).FieldList(.ID))
                Dialog.ShowDialog()
                Dialog.Dispose()
                .Definition = FieldTextBox.DefinitionType.DefinedField
                .HideMenu()
                ' The original text has to go to StaticValue before Value is overwritten with the
                ' entry's ID, because the defined-field menu restores it from there.
                .StaticValue = .Value
                .Value = _Environment.FileList(.FileID).FieldList(.ID).ID
            End With
        End If
    End Sub

    Public Sub Reset(ByVal TextBox As FieldTextBox, ByVal Environment As Definitions.Environment)

        _Environment = Environment
        _FieldTextBox = TextBox

        With TextBox
            Font = .TopLevelControl.Font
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
