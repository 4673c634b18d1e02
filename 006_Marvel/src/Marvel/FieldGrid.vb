' Holds a file's lines as FieldTextBox controls in a scrolling monospace panel. It keeps _Map,
' which ties each "line.column" position to a text box ID. The ControlAdded and ControlRemoved
' handlers keep _Map in step, so any box added to or removed from Controls updates it.
' AddSelection selects by range. A Down call on an ID sets the origin, later calls without Down
' select along the target's line, and a further Down call merges the selected cells into one
' field. A Break call instead splits a field into one cell per character. FindGrid and the shared
' Definition.Store controls list resolve IDs to boxes.
Imports System.ComponentModel
Imports Marvel.Definition
Imports Microsoft.VisualBasic

Namespace Marvel
<ToolboxItemAttribute(False)> _
Public Class FieldGrid
    Inherits Panel

#Region "  Shared Structures   "

#End Region

#Region "  Member Variables    "

    Private _ColumnCount As New Dictionary(Of Integer, Integer)
    Private _DefinedFieldMenu As New DefinedFieldMenu
    Private _FileID As String = ""
    Private _FieldMenu As New FieldMenu
    Private _LineCount As Integer = 0
    Private _Map As New Dictionary(Of String, String)
    Private _Origin As String = Nothing
    Private _Selection As New List(Of FieldTextBox)
    Private _Text As String = ""

#End Region

#Region "  Properties    "

    Public Property LineCount() As Integer
        Get
            Return _LineCount
        End Get
        Set(ByVal value As Integer)
            If IsInteger(value) Then _LineCount = value
        End Set
    End Property

    Default Public Property ColumnCount(ByVal Line As Integer) As Integer
        Get
            If _ColumnCount.ContainsKey(Line) Then
                Return _ColumnCount(Line)
            Else
                ' An unknown line reads as -1, not 0.
                Return -1
            End If
        End Get
        Set(ByVal value As Integer)
            If IsInteger(value) Then _ColumnCount(Line) = value
        End Set
    End Property

    Public ReadOnly Property DefinedFieldMenu() As DefinedFieldMenu
        Get
            Return _DefinedFieldMenu
        End Get
    End Property

    Public ReadOnly Property FieldMenu() As FieldMenu
        Get
            Return _FieldMenu
        End Get
    End Property

    Public ReadOnly Property FileID() As String
        Get
            Return _FileID
        End Get
    End Property

    Public ReadOnly Property Map() As Dictionary(Of String, String)
        Get
            Return _Map
        End Get
    End Property

#End Region

#Region "  Constructors    "

    Public Sub New()
        MyBase.New()

        Me.AutoScroll = True
        Me.BackColor = SystemColors.InactiveCaption
        Me.BorderStyle = BorderStyle.None
        With Me.Controls
            ' The two menus are children of the panel, but they are not FieldTextBoxes, so they
            ' never enter _Map.
            .Add(_DefinedFieldMenu)
            .Add(_FieldMenu)
        End With
        Me.Dock = DockStyle.Fill
        Me.Font = New Font(FontFamily.GenericMonospace, 9.0!)
        Me.ForeColor = SystemColors.InactiveCaptionText
        Me.Margin = Padding.Empty
    End Sub

    Public Sub New(ByVal Name As String, ByVal FileID As String)
        ' MyClass makes sure this class's own parameterless constructor runs before the file ID
        ' and name are set.
        MyClass.New()
        _FileID = FileID
        Me.Name = Name
    End Sub

#End Region

#Region "  Methods    "

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' A Nothing ID empties the selection and clears the origin, so each layout starts with no
        ' selection.
        Me.AddSelection(Nothing, False)
    End Sub

    Public Sub AddLine(ByVal Text As String)
        ' The count goes up first, so the first line is 1, and every new line is a single Field
        ' box at column 1.
        LineCount += 1
        Dim TextBox As New FieldTextBox(FieldTextBox.DefinitionType.Field, FileID, 1, LineCount, Text)
        Me.Controls.Add(TextBox)
    End Sub

    Public Sub AddSelection(ByVal ID As String, Optional ByVal Down As Boolean = False, Optional ByVal Break As Boolean = False)
        ' The Break path turns the field into one Cell box per character, starting at the field's
        ' column. For a field at column 4 with text "ab" and DeveloperWidth 7, "a" goes to column
        ' 4 at Left and "b" to column 5 at Left + 7.
        If Break And IsString(ID) Then
            With Definition.Store
                Dim Column As Integer = .Environment.DeveloperList(ID).Column
                Me.Cursor = Cursors.WaitCursor
                ' Removing the field from Controls fires ControlRemoved, which drops its position
                ' from _Map before the new cells claim it.
                Me.Controls.Remove(.Controls([Enum].Control.TextBox, ID))
                Dim Text As String = .Controls([Enum].Control.TextBox, ID).Text
                For Index As Integer = 0 To Text.Length - 1
                    Dim Character As String = Text(Index)
                    Dim TextBox As New FieldTextBox(FieldTextBox.DefinitionType.Cell, FileID, Column, .Environment.DeveloperList(ID).Line, Character)
                    Me.Controls.Add(TextBox)
                    With .Controls([Enum].Control.TextBox, ID)
                        TextBox.Location = New Point(.Left + (Column - Definition.Store.Environment.DeveloperList(ID).Column) * Definition.Store.Environment.DeveloperList(ID).DeveloperWidth, .Top)
                    End With
                    Column += 1
                Next
                Me.Cursor = Cursors.Default
                With .Controls([Enum].Control.TextBox)
                    If .ContainsKey(ID) Then .Remove(ID)
                End With
            End With
            Me.AddSelection(Nothing)
        ElseIf Down And IsString(_Origin) Then
            Dim ColumnList As New SortedList(Of Integer, FieldTextBox)
            For Each TextBox As FieldTextBox In _Selection
                ' Keying by column sorts the cells left to right, so a selection made from right
                ' to left still joins in reading order. Cells at columns 3, 4 and 5 holding "x",
                ' "y" and "z" give "xyz".
                ColumnList(TextBox.Column) = TextBox
                Me.Controls.Remove(TextBox)
                With Definition.Store.Controls([Enum].Control.TextBox)
                    If .ContainsKey(TextBox.ID) Then .Remove(TextBox.ID)
                End With
            Next
            _Text = ""
            For Each TextBox As FieldTextBox In ColumnList.Values
                _Text &= TextBox.Text
            Next
            If ColumnList.Count > 0 Then
                With ColumnList(ColumnList.Keys(0))
                    ' The merged field takes the line, column and location of the leftmost cell.
                    Dim TextBox As New FieldTextBox(FieldTextBox.DefinitionType.Field, FileID, .Column, .Line, _Text)
                    Me.Controls.Add(TextBox)
                    TextBox.Location = .Location
                End With
            End If
            Me.AddSelection(Nothing)
        Else
            ' Any other call first resets the boxes selected so far. A Nothing ID drops the
            ' origin, Down with an ID sets it, and a plain ID after an origin selects the range
            ' between them.
            Me.ClearGrid()
            If Not IsString(ID) Then
                _Origin = Nothing
            ElseIf Down Then
                _Origin = ID
            ElseIf IsString(_Origin) Then
                Me.FindGrid(ID)
            End If
        End If
    End Sub

    Private Sub ClearGrid()
        For Each TextBox As FieldTextBox In _Selection
            TextBox.Reset()
        Next
        _Selection.Clear()
    End Sub

    Private Sub FindGrid(ByVal ID As String)
        Dim IndexColumn As Integer = 1
        Dim IndexLine As Integer = 1
        With Definition.Store.Environment
            If .DeveloperList(ID).Line < .DeveloperList(_Origin).Line Then IndexLine *= -1
            If .DeveloperList(ID).Column < .DeveloperList(_Origin).Column Then IndexColumn *= -1
            ' Only the target's line is walked, from the origin's column toward the target's
            ' column in steps of +1 or -1. With the origin at column 5 and the target at column 2,
            ' it visits columns 5, 4, 3 and 2.
            For Column As Integer = .DeveloperList(_Origin).Column To .DeveloperList(ID).Column Step IndexColumn
                Dim Key As String = .DeveloperList(ID).Line.ToString & "." & Column.ToString
                ' A position is selected only if _Map has it and the shared controls list holds a
                ' FieldTextBox under that ID, so gaps in the line are skipped.
                If _Map.ContainsKey(Key) AndAlso Definition.Store.Controls([Enum].Control.TextBox).ContainsKey(_Map(Key)) AndAlso _
                   TypeOf (Definition.Store.Controls([Enum].Control.TextBox, _Map(Key))) Is FieldTextBox Then
                    DirectCast(Definition.Store.Controls([Enum].Control.TextBox, _Map(Key)), FieldTextBox).Selected()
                    _Selection.Add(Definition.Store.Controls([Enum].Control.TextBox, _Map(Key)))
                End If
            Next
        End With
    End Sub

    Private Sub FieldGrid_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
        If TypeOf e.Control Is FieldTextBox Then
            With CType(e.Control, FieldTextBox)
                ' A box added at a position already in the map overwrites that entry, so the last
                ' one added wins.
                _Map(.Line.ToString & "." & .Column.ToString) = .ID
            End With
        End If
    End Sub

    Private Sub FieldGrid_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlRemoved
        If TypeOf e.Control Is FieldTextBox Then
            With CType(e.Control, FieldTextBox)
                Dim Key As String = .Line.ToString & "." & .Column.ToString
                ' The key is removed by position alone, whichever ID it currently holds.
                If _Map.ContainsKey(Key) Then _Map.Remove(Key)
            End With
        End If
    End Sub
#End Region

End Class
End Namespace
