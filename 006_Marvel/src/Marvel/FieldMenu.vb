Imports System.Windows.Forms
Imports Marvel.Definition

Namespace Marvel
''' <summary>
''' Pop-up for one FieldTextBox at a time; starts hidden.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class FieldMenu
    Inherits UserControl

    Private _FieldTextBox As FieldTextBox = Nothing
    Public ReadOnly Property FieldTextBox() As FieldTextBox
        Get
            Return _FieldTextBox
        End Get
    End Property

#Region " Constructor "

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Define Component Default Property Values
        Me.Visible = False

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Does nothing until Reset attaches a box, and the dialog is passed the top-level Form.
        If Not IsNothing(_FieldTextBox) Then

            If TypeOf Me.TopLevelControl Is Form Then

                ' Create new field from current textbox
                Dim FieldID As String = ID.Generate

                With _FieldTextBox
                    Store.Environment.DeveloperList(FieldID).Reset(New Definition.Developer(.FileID, [Enum].Field.Field, .Column, .Line, .Text.Length, .ParameterID, .Text))
                End With

                ' Display Parameter Form
                Operation.Show.Parameter.One(FieldID, CType(Me.TopLevelControl, Form))

                With _FieldTextBox
                    ' Map to current textbox location
                    Store.Environment.FileList(.FileID).Map(.Line.ToString & "." & .Column.ToString) = FieldID

                    ' Change .Definition Property before calling .Hide procedure
                    .Definition = FieldTextBox.DefinitionType.DefinedField

                    ' Hide Menu and Reset Textbox
                    .HideMenu()

                    ' Define StaticValue
                    .StaticValue = .Text
                End With

                ' Show New Field with <Name> tags
                With Store.Environment.DeveloperList(FieldID)
                    ' Name is read after the dialog; an empty name shows "<Name>".
                    If .Name.Length > 0 Then
                        _FieldTextBox.Text = "<" & .Name & ">"
                    Else
                        _FieldTextBox.Text = "<Name>"
                    End If
                End With

            End If

        End If

    End Sub

#End Region

#Region " Reset Procedure "

    ''' <summary>
    ''' A box at (40, 100) with height 20 puts the menu at (40, 120).
    ''' </summary>
    Public Sub Reset(ByVal TextBox As FieldTextBox)

        _FieldTextBox = TextBox

        With _FieldTextBox

            ' Set Fonts
            Me.Font = .TopLevelControl.Font

            ' Position menu below textbox
            Me.Location = New Point(.Location.X, .Location.Y + .Height)

        End With

    End Sub

#End Region

End Class
End Namespace
