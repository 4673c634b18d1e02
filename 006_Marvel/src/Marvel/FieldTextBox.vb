' Shows a text box on a FieldGrid, placed by file, line and column. Its file, line, column and
' developer flag live in the Store.Environment.DeveloperList entry for its ID, not in fields.
' Definition (Cell, DefinedField or Field) decides its colours in Reset and what a click does: a
' Cell joins the grid's selection, while a Field or DefinedField opens the grid's FieldMenu or
' DefinedFieldMenu below it. Hover, selection and menu state are all shown through BackColor, so
' the mouse handlers and HideMenu compare or restore colours to switch between these states.
Imports System.Drawing
Imports System.Windows.Forms
Imports Marvel.Definition

Namespace Marvel
<System.ComponentModel.ToolboxItem(False)> _
Partial Public Class FieldTextBox
    Inherits EnhancedTextBox

#Region " New Constructors "

    ''' <summary>
    ''' Each property set here writes to DeveloperList(Me.ID), so the ID must already exist when
    ''' MyBase.New returns. MaxLength is the length of the starting text, so the box can never hold
    ''' more characters than the text it was built from.
    ''' </summary>
    Public Sub New(ByVal Definition As FieldTextBox.DefinitionType, ByVal FileID As String, ByVal Column As Integer, ByVal Line As Integer, ByVal Text As String)

        MyBase.New()

        ' A value the setter rejects leaves Definition at its default, Cell.
        Me.Definition = Definition
        ' A grid box: placed by line and column (Enhanced.TextBox.Loading).
        Me.Developer = True
        Me.FileID = FileID
        Me.Column = Column
        Me.Line = Line
        Me.MaxLength = Text.Length
        Me.DefaultValue = Text

    End Sub

#End Region

#Region " Properties "

    Private _Definition As DefinitionType
    Public Property [Definition]() As DefinitionType
        Get
            Return _Definition
        End Get
        Set(ByVal value As DefinitionType)
            If Not IsNothing(value) Then
                ' Any other integer cast to DefinitionType is ignored and the previous value is
                ' kept. The IsNothing test above cannot fail for an enum value.
                If value = DefinitionType.Cell Or value = DefinitionType.DefinedField Or value = DefinitionType.Field Then
                    _Definition = value
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Cell is 0, so it is the value of a box whose Definition was never set.
    ''' </summary>
    Public Enum DefinitionType As Integer
        Cell
        DefinedField
        Field
    End Enum

    ''' <summary>
    ''' This property and the three that follow keep no local copy. Every read and write goes to the
    ''' shared DeveloperList entry, so any other holder of that entry sees the same values.
    ''' </summary>
    Public Property [Developer]() As Boolean
        Get
            Return Store.Environment.DeveloperList(Me.ID).Developer
        End Get
        Set(ByVal value As Boolean)
            Store.Environment.DeveloperList(Me.ID).Developer = value
        End Set
    End Property

    Public Property [FileID]() As String
        Get
            Return Store.Environment.DeveloperList(Me.ID).FileID
        End Get
        Set(ByVal value As String)
            Store.Environment.DeveloperList(Me.ID).FileID = value
        End Set
    End Property

    Public Property [Column]() As Integer
        Get
            Return Store.Environment.DeveloperList(Me.ID).Column
        End Get
        Set(ByVal value As Integer)
            Store.Environment.DeveloperList(Me.ID).Column = value
        End Set
    End Property

    Public Property Line() As Integer
        Get
            Return Store.Environment.DeveloperList(Me.ID).Line
        End Get
        Set(ByVal value As Integer)
            Store.Environment.DeveloperList(Me.ID).Line = value
        End Set
    End Property

    Private _StaticValue As String
    Public Property StaticValue() As String
        Get
            Return _StaticValue
        End Get
        Set(ByVal value As String)
            ' If IsString rejects the value, the previous StaticValue stays unchanged.
            If IsString(value) Then
                _StaticValue = value
            End If
        End Set
    End Property

    Private _ScrollBarPosition As Point

#End Region

#Region " Protected Methods "

    ''' <summary>
    ''' The base layout logic runs once, here, by calling MyBase.OnLayout directly. The OnLayout
    ''' override below is empty, so normal layout passes never repeat it.
    ''' </summary>
    Protected Overrides Sub InitLayout()

        MyBase.InitLayout()

        ' Define events
        MyBase.OnLayout(Nothing)

        ' A grid box holds the file's own text, or a defined field's <Name>, not a value to verify
        ' on leaving it (the layout above turns Verify on for any non-Fixed field).
        Me.Verify = False

        ' Define ContextMenuStrip
        Me.ContextMenuStrip = New ContextMenuStrip

        ' Reset Textbox
        Reset()

    End Sub

    ''' <summary>
    ''' Being empty, this stops the base class from re-running its layout logic on every layout
    ''' event after InitLayout.
    ''' </summary>
    Protected Overrides Sub OnLayout(ByVal levent As System.Windows.Forms.LayoutEventArgs)
        ' Overridden to allow InitLayout
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Each menu's attached box is Reset before the menu is hidden. This clears the Highlight
    ''' colour that ShowMenu gave it through Selected. The two menus are checked one after the
    ''' other, so both are hidden if both are visible.
    ''' </summary>
    Public Sub HideMenu()

        If TypeOf Parent Is FieldGrid Then

            With CType(Parent, FieldGrid)
                With .DefinedFieldMenu
                    If .Visible Then
                        If Not IsNothing(.FieldTextBox) Then
                            .FieldTextBox.Reset()
                        End If
                        .Hide()
                    End If
                End With
                With .FieldMenu
                    If .Visible Then
                        If Not IsNothing(.FieldTextBox) Then
                            .FieldTextBox.Reset()
                        End If
                        .Hide()
                    End If
                End With
            End With

        End If

    End Sub

#End Region

#Region " Private Methods "

#Region " Event Methods "

    Private Sub On_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        ' `And` does not short-circuit, so Definition is read even when Parent is not a FieldGrid.
        If TypeOf Parent Is FieldGrid And Definition = FieldTextBox.DefinitionType.Cell Then
            CType(Parent, FieldGrid).AddSelection(Me.ID, True, False)
        ElseIf TypeOf Parent Is FieldGrid Then
            ShowMenu()
        End If

    End Sub

    Private Sub On_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

        ' Only a Field reacts to a double click. Menus are hidden first, so the box is not left
        ' attached to an open FieldMenu while it is added to the selection.
        If TypeOf Parent Is FieldGrid And Definition = FieldTextBox.DefinitionType.Field Then
            HideMenu()
            CType(Parent, FieldGrid).AddSelection(Me.ID, True, True)
        End If

    End Sub

    Private Sub On_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        ' A DefinedField keeps its Info colours and bold font. Every other box drops any hover or
        ' selection highlight when it loses focus.
        If Definition <> FieldTextBox.DefinitionType.DefinedField Then
            Reset()
        End If

    End Sub

    Private Sub On_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        ' The code passes this test on a right button press, or on any button when the box is not
        ' a Cell. So a left press on a Cell skips it and leaves the selection for On_Click to
        ' extend. A left press on a Field hides menus and resets the selection here, before Click
        ' opens its menu again.
        If TypeOf Parent Is FieldGrid And _
           Not (e.Button <> MouseButtons.Right And Me.Definition = FieldTextBox.DefinitionType.Cell) Then

            ' Hide & Reset Any Menus
            HideMenu()

            ' Reset All Objects in Selection List Except the Current One
            CType(Parent, FieldGrid).AddSelection(Nothing, False, False)

        End If

    End Sub

    Private Sub On_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter

        ' A selected box keeps its Highlight colour, so hovering does not overwrite it.
        If BackColor = SystemColors.Highlight Then
            ' No Color Change
        Else
            ' Change BackColor
            BackColor = SystemColors.Control

            ' Change Font to Bold
            SetFontStyle(FontStyle.Bold)
        End If

    End Sub

    Private Sub On_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave

        ' Only the hover colour is undone, so a box that became Highlight while under the mouse
        ' stays highlighted.
        If BackColor = SystemColors.Control Then
            ' Reset Back Color & Font Style
            Reset()
        End If

    End Sub

    Private Sub On_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' Is Parent a FieldGrid Container?
        If TypeOf Parent Is FieldGrid Then
            ' Update Selection List
            CType(Parent, FieldGrid).AddSelection(Me.ID, False, False)
        End If

    End Sub

#End Region

    Public Sub Reset()

        Select Case Definition
            Case FieldTextBox.DefinitionType.Cell
                BackColor = SystemColors.InactiveCaption
                ForeColor = SystemColors.InactiveCaptionText

            Case FieldTextBox.DefinitionType.DefinedField
                BackColor = SystemColors.Info
                ForeColor = SystemColors.InfoText

                ' Change Font to Bold
                SetFontStyle(FontStyle.Bold)

            Case FieldTextBox.DefinitionType.Field
                BackColor = SystemColors.Window
                ForeColor = SystemColors.WindowText
        End Select

        ' Covers Cell and Field. Each case above sets only colours, and a DefinedField stays bold.
        If Definition <> FieldTextBox.DefinitionType.DefinedField Then
            ' Change Font to Plain
            SetFontStyle(FontStyle.Regular)
        End If

    End Sub

    Private _OwnedFont As Font

    ''' <summary>
    ''' The early return avoids building a new Font when the style already matches. Only fonts made
    ''' here are kept in _OwnedFont and disposed. The earlier one is disposed after Me.Font points
    ''' at its replacement, and the control's first font is never disposed.
    ''' </summary>
    Private Sub SetFontStyle(ByVal style As FontStyle)

        If Me.Font.Style = style Then Return
        Dim previous As Font = _OwnedFont
        _OwnedFont = New Font(Me.Font, style)
        Me.Font = _OwnedFont
        If Not IsNothing(previous) Then previous.Dispose()

    End Sub

    Public Sub Selected()

        BackColor = SystemColors.Highlight
        ForeColor = SystemColors.HighlightText

    End Sub

    Public Sub ShowMenu()

        If TypeOf Parent Is FieldGrid Then
            ' Hiding first resets the box the menu was last attached to, before Reset(Me) moves
            ' the menu to this box.
            HideMenu()

            With CType(Parent, FieldGrid)
                Select Case Definition
                    Case FieldTextBox.DefinitionType.DefinedField
                        With .DefinedFieldMenu
                            ' Reset Menu Properties
                            .Reset(Me)
                            ' Display Menu
                            If Not .Visible Then .Show()
                            ' Bring Menu to front
                            .BringToFront()
                        End With

                    Case FieldTextBox.DefinitionType.Field
                        With .FieldMenu
                            ' Reset Menu Properties
                            .Reset(Me)
                            ' Display Menu
                            If Not .Visible Then .Show()
                            ' Bring Menu to front
                            .BringToFront()
                        End With

                    ' A Cell has no menu, so it leaves before Selected and is not highlighted.
                    Case Else
                        Exit Sub

                End Select
            End With
            ' This highlight lasts until HideMenu or On_Leave calls Reset on this box.
            Selected()
        End If

    End Sub

#End Region

End Class
End Namespace
