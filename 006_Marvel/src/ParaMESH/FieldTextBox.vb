' Shows one cell, defined field or field of a block grid as a clickable text box inside a
' FieldGrid. The Definition value decides both its resting colors (Reset) and what mouse actions
' do. Cells pass themselves to the grid's AddSelection, and fields open the grid's shared
' DefinedFieldMenu or FieldMenu. Both menus live on the parent grid, so ShowMenu and HideMenu
' coordinate across all boxes: opening a menu first hides any open one and resets the box it was
' bound to. Outside a FieldGrid, the click, double-click, mouse-move, right-click and menu code
' does nothing.
Option Explicit On
Option Strict On

Imports System.Drawing

Namespace ParaMESH
Public Class FieldTextBox
   Inherits EnhancedTextBox

   Public Enum DefinitionType
      Cell = 0
      DefinedField = 1
      Field = 2
   End Enum

    Private _Definition As DefinitionType = DefinitionType.Cell
    Private _Environment As Definitions.Environment = Nothing
    Private _StaticValue As String = ""


   '-- Constructors

   Public Sub New()
      MyBase.New()
   End Sub

   ''' <summary>
   ''' Erzeugt ein FieldTextBox-Objekt für die Blockverwaltung.
   ''' </summary>
   Public Sub New(ByVal Column As Integer, _
                   ByVal Line As Integer, _
                   ByVal Text As String, _
                   ByVal Definition As DefinitionType, _
                   ByVal Environment As Definitions.Environment, _
                   ByVal FileName As String)
      MyBase.New()

      _Environment = Environment

      AllowContextMenu = False
      Me.Definition = Definition
      Developer = True
      DynamicHelp = False
      Me.Column = Column
      Me.ContextMenuStrip = New ContextMenuStrip
      Cursor = Cursors.Hand
      FileID = FileName
      ID = "&" & Line.ToString & "." & Column.ToString
      Me.Line = Line
      ' The initial text sets the length limit, so the box never accepts more characters than it
      ' started with.
      MaxLength = Text.Length
      Value = Text
      Verify = False
   End Sub


   '-- Properties
   ''' <summary>
   ''' Definiert die Art des TextBox-Objekts.
   ''' </summary>
   ''' <value>DefinitionType. Eine Feldtextbox kann eine Blockfeldbegrenzung anzeigen, die nur in Ausnahmefällen gelöscht werden darf. Eine freie Definition des Inhalts ist nur für Blockfelder möglich.</value>
   ''' <returns>DefinitionType.</returns>
   Public Property Definition() As DefinitionType
      Get
         Return _Definition
      End Get
      Set(ByVal value As DefinitionType)
         ' AndAlso binds tighter than OrElse, and IsNothing is never true for an enum value, so
         ' any of the three declared values is stored. Any other integer cast to the enum leaves
         ' the current definition unchanged.
         If (Not IsNothing(value)) AndAlso (value = DefinitionType.Cell) _
         OrElse (value = DefinitionType.DefinedField) OrElse (value = DefinitionType.Field) Then
            _Definition = value
         End If
      End Set
   End Property

   ''' <summary>
   ''' Legt einen statischen Wert für eine Definition fest.
   ''' </summary>
   ''' <value>String. Der statische, eindeutige Wert ist eine ID.</value>
   ''' <returns>String.</returns>
   Public Property StaticValue() As String
      Get
         Return _StaticValue
      End Get
      Set(ByVal value As String)
         ' Nothing is ignored and keeps the previous value.
         If Not IsNothing(value) Then _StaticValue = value
      End Set
   End Property


   '-- Event Handlers
   Private Sub FieldTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
      ' Cells join the grid selection on a single click, while defined fields and fields open
      ' their menu instead.
      If TypeOf Me.Parent Is FieldGrid AndAlso CType(Definition, DefinitionType) = DefinitionType.Cell Then
            CType(Me.Parent, FieldGrid).AddSelection(Me, True, False)
      ElseIf TypeOf Me.Parent Is FieldGrid Then
         ShowMenu()
      End If
   End Sub

   Private Sub FieldTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
      ' Only plain fields react to a double-click; open menus are hidden before the box is handed
      ' to the grid.
      If TypeOf Me.Parent Is FieldGrid AndAlso CType(Definition, DefinitionType) = DefinitionType.Field Then
         HideMenu()
            CType(Me.Parent, FieldGrid).AddSelection(Me, True, True)
      End If
   End Sub

   Private Sub FieldTextBox_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
      Reset()
   End Sub

   Private Sub FieldTextBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
      ' Only non-cell boxes restore their colors on Leave, so a cell keeps whatever coloring the
      ' grid gave it.
      If CType(Definition, DefinitionType) <> DefinitionType.Cell Then Reset()
   End Sub

   Private Sub FieldTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
      If TypeOf Me.Parent Is FieldGrid AndAlso e.Button = MouseButtons.Right Then
         HideMenu()
            ' A right-click calls AddSelection with Nothing instead of this box.
            CType(Me.Parent, FieldGrid).AddSelection(Nothing, False, False)
      End If
   End Sub

   Private Sub FieldTextBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
      ' A box in the selection color keeps it; otherwise the hover state uses Control color and
      ' bold text.
      If Me.BackColor <> SystemColors.Highlight Then
         BackColor = SystemColors.Control
         Font = New Font(Font, FontStyle.Bold)
      End If
   End Sub

   Private Sub FieldTextBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
      ' Only the hover color is undone, so a selected box stays highlighted after the mouse
      ' leaves.
      If BackColor = SystemColors.Control Then
         Reset()
      End If
   End Sub

   Private Sub FieldTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
      If TypeOf Me.Parent Is FieldGrid Then
            CType(Me.Parent, FieldGrid).AddSelection(Me, False, False)
      End If
   End Sub


   '-- Methods
   Public Sub HideMenu()
      If TypeOf Me.Parent Is FieldGrid Then
         With CType(Me.Parent, FieldGrid)
            With .DefinedFieldMenu
               ' The box bound to the menu is reset before hiding, which removes the highlight
               ' that ShowMenu gave it.
               If .Visible Then
                  If Not IsNothing(.FieldTextBox) Then .FieldTextBox.Reset()
                  .Hide()
               End If
            End With
            With .FieldMenu
               If .Visible Then
                  If Not IsNothing(.FieldTextBox) Then .FieldTextBox.Reset()
                  .Hide()
               End If
            End With
         End With
      End If
   End Sub

   ''' <summary>
   ''' A defined field becomes Info on InfoText and bold; a cell and a field use their own colors
   ''' with regular text.
   ''' </summary>
   Public Sub Reset()
      Select Case CType(Definition, DefinitionType)
         Case DefinitionType.Cell
            BackColor = SystemColors.InactiveCaption
            ForeColor = SystemColors.InactiveCaptionText
         Case DefinitionType.DefinedField
            BackColor = SystemColors.Info
            ForeColor = SystemColors.InfoText
            Font = New Font(Font, FontStyle.Bold)
         Case DefinitionType.Field
            BackColor = SystemColors.Window
            ForeColor = SystemColors.WindowText
      End Select

      ' This also removes the bold text left over from hovering.
      If Definition <> DefinitionType.DefinedField Then Font = New Font(Font, FontStyle.Regular)
   End Sub

   Public Sub Selected()
      BackColor = SystemColors.Highlight
      ForeColor = SystemColors.HighlightText
   End Sub

   Public Sub ShowMenu()
      If TypeOf Me.Parent Is FieldGrid Then
         ' Hiding first keeps at most one menu open and restores the box that owned it.
         HideMenu()

         With CType(Me.Parent, FieldGrid)
            Select Case CType(Definition, DefinitionType)
               Case DefinitionType.DefinedField
                  With .DefinedFieldMenu
                     ' This binds the shared menu to this box and its environment, which stays
                     ' Nothing when the parameterless constructor was used.
                     .Reset(Me, _Environment)
                     If Not .Visible Then .Show()
                     .BringToFront()
                  End With
               Case DefinitionType.Field
                  With .FieldMenu
                     .Reset(Me, _Environment)
                     If Not .Visible Then .Show()
                     .BringToFront()
                  End With
               Case Else
                  ' Cells leave here without being highlighted.
                  Exit Sub
            End Select
         End With

         ' The highlight stays until HideMenu, Leave or Layout calls Reset on this box.
         Selected()
      End If
   End Sub

End Class

End Namespace
