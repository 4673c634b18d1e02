' Shows a file as a grid of FieldTextBox controls, one per line added by AddLine, and hosts the
' two pop-up menus. AddSelection is driven by successive calls. A call with Down set and no origin
' anchors a selection, calls without Down highlight boxes on the target line between the origin's
' column and the target's, and a further Down call merges the highlighted boxes into one field.
' Break splits one box into single-character cells. Selection state lives in _Origin and
' _Selection and is cleared by passing Nothing.
Namespace ParaMESH
Public Class FieldGrid
    Inherits System.Windows.Forms.Panel

    ''' <summary>
    ''' Running column while a box is being split into cells.
    ''' </summary>
    Private _Column As Integer = -1
    ''' <summary>
    ''' Highlighted boxes ordered by column, so a merge joins their text from left to right.
    ''' </summary>
    Private _ColumnList As New SortedList(Of Integer, FieldTextBox)
    ''' <summary>
    ''' Per-line values behind the Columns property; a line that was never set reads as -1.
    ''' </summary>
    Private _Columns As New Dictionary(Of Integer, Integer)
    Private _ColumnStep As Integer = 1
    Private _DefinedFieldMenu As New DefinedFieldMenu
    Private _Environment As Definitions.Environment = Nothing
    Private _FileName As String = ""
    Private _FieldMenu As New FieldMenu
    Private _Lines As Integer = 0
    Private _LineStep As Integer = 1
    ''' <summary>
    ''' Anchor box of the current selection; Nothing when no selection is in progress.
    ''' </summary>
    Private _Origin As FieldTextBox = Nothing
    Private _Selection As New List(Of FieldTextBox)
    Private _Text As String = ""
    Private _TextBox As New FieldTextBox


    Sub New()

        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Controls.Add(_DefinedFieldMenu)
        Me.Controls.Add(_FieldMenu)
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0!)
        Me.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Margin = System.Windows.Forms.Padding.Empty

    End Sub

    Sub New(ByVal Name As String, ByVal Environment As Definitions.Environment, ByVal FileName As String)
        Me.New()
        _Environment = Environment
        _FileName = FileName
        Me.Name = Name      'Name can not be specified above or terminal shows as a control
    End Sub

    Sub AddLine(ByVal Text As String)

        Lines += 1
        ' Each new line starts as one Field box at column 1, so it sits at x 0 and y (Line - 1) *
        ' DeveloperHeight; the third line with a height of 15 lands at y 30.
        _TextBox = New FieldTextBox(1, Lines, Text, FieldTextBox.DefinitionType.Field, _Environment, _FileName)

        With _TextBox
            .SetBounds((.Column - 1) * .DeveloperWidth,
                       (.Line - 1) * .DeveloperHeight,
                       .DeveloperWidth * .MaxLength,
                       .DeveloperHeight)
        End With

        Controls.Add(_TextBox)
    End Sub

    Sub AddSelection(ByVal TextBox As FieldTextBox,
                     Optional ByVal Down As Boolean = False,
                     Optional ByVal Break As Boolean = False)

        If Break Then
            ' The replacement cells go into the same parent collection as the box being split.
            Dim TextBoxList As ControlCollection = TextBox.Parent.Controls

            _Column = TextBox.Column
            For Each Text As String In CType(TextBox, TextBox).Text
                _TextBox = New FieldTextBox(_Column, TextBox.Line, Text, FieldTextBox.DefinitionType.Cell, _Environment, _FileName)
                With _TextBox
                    ' Each character gets its own Cell box one DeveloperWidth further right: a box
                    ' at column 10 holding "abc" becomes cells at columns 10, 11 and 12, offset 0,
                    ' 1 and 2 widths from the original position.
                    .SetBounds(TextBox.Location.X + (_Column - TextBox.Column) * .DeveloperWidth,
                               TextBox.Location.Y, .DeveloperWidth,
                               .DeveloperHeight)
                End With
                TextBoxList.Add(_TextBox)
                _Column += 1
            Next

            TextBoxList.Remove(TextBox)
            ' Clears the highlighting and the origin so that the next Down call starts a fresh
            ' selection.
            AddSelection(Nothing)

        ElseIf Down And Not IsNothing(_Origin) Then
            _ColumnList = New SortedList(Of Integer, FieldTextBox)
            Dim TextBoxList As ControlCollection = TextBox.Parent.Controls

            ' The parameter is reused as the loop variable; the parent collection was taken from
            ' it beforehand. Each selected box is removed from the grid and indexed by its column.
            For Each TextBox In _Selection
                _ColumnList(TextBox.Column) = TextBox
                TextBoxList.Remove(TextBox)
            Next

            _Text = ""
            For Each TextBox In _ColumnList.Values
                _Text &= CType(TextBox, TextBox).Text
            Next

            ' The merged Field box takes the line, column and position of the leftmost selected
            ' box and holds the concatenated text.
            _TextBox = New FieldTextBox(_ColumnList(_ColumnList.Keys(0)).Column, _ColumnList(_ColumnList.Keys(0)).Line, _Text, FieldTextBox.DefinitionType.Field, _Environment, _FileName)

            With _TextBox
                .SetBounds(_ColumnList(_ColumnList.Keys(0)).Location.X,
                           _ColumnList(_ColumnList.Keys(0)).Location.Y,
                           .DeveloperWidth * .MaxLength,
                           .DeveloperHeight)
            End With
            TextBoxList.Add(_TextBox)
            AddSelection(Nothing)

        Else
            ' Any previous highlighting is undone before the origin is set, cleared or the range
            ' is recomputed.
            ClearGrid()
            If TextBox Is Nothing Then
                _Origin = Nothing
            ElseIf Down Then
                _Origin = TextBox
            ElseIf Not IsNothing(_Origin) Then
                ' A call without Down only re-highlights the range from the origin to this box;
                ' nothing is merged.
                FindGrid(TextBox)
            End If
        End If
    End Sub

    Private Sub ClearGrid()

        For Each TextBox In _Selection
            TextBox.Reset()
        Next
        _Selection.Clear()
    End Sub

    Private Sub FindGrid(ByVal TextBox As FieldTextBox)

        Dim Column As Integer

        _ColumnStep = 1
        _LineStep = 1

        ' A step is set to -1 when the target lies before the origin, so the loop walks backwards.
        If TextBox.Line < _Origin.Line Then _LineStep = _LineStep * -1
        If TextBox.Column < _Origin.Column Then _ColumnStep = _ColumnStep * -1

        ' Only the target box's line is scanned; with origin column 5 and target column 2, the
        ' columns visited are 5, 4, 3 and 2.
        For Column = _Origin.Column To TextBox.Column Step _ColumnStep
            ' Controls are looked up by the name "<line>.<column>"; a column with no such control,
            ' or with a control of another type, is skipped.
            If Controls.ContainsKey(TextBox.Line.ToString & "." & Column) Then
                If TypeOf Controls(TextBox.Line.ToString & "." & Column) Is FieldTextBox Then
                    CType(Controls(TextBox.Line.ToString & "." & Column), FieldTextBox).Selected()
                    _Selection.Add(CType(Controls(TextBox.Line.ToString & "." & Column), FieldTextBox))
                End If
            End If
        Next
    End Sub

    Public Property [Lines]() As Integer
        Get
            Return _Lines
        End Get
        Set(ByVal Value As Integer)
            _Lines = Value
        End Set
    End Property

    Default Public Property [Columns]([Line] As Integer) As Integer
        Get
            If _Columns.ContainsKey([Line]) Then
                Return _Columns([Line])
            Else
                Return -1
            End If
        End Get
        Set(ByVal Value As Integer)
            _Columns([Line]) = Value
        End Set
    End Property

    Public ReadOnly Property DefinedFieldMenu() As DefinedFieldMenu
        Get
            Return _DefinedFieldMenu
        End Get
    End Property

    Public ReadOnly Property Environment() As Definitions.Environment
        Get
            Return _Environment
        End Get
    End Property

    Public ReadOnly Property FieldMenu() As FieldMenu
        Get
            Return _FieldMenu
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            Return _FileName
        End Get
    End Property


End Class
End Namespace
