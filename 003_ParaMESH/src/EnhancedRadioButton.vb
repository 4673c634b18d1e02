' A radio button that stores a default checked state and passes field and help settings to a Field
' and a Parameter object. It shows a DynamicHelpForm popup when the mouse enters and hides it when
' the mouse leaves. Inside a VerticalStackPanel it anchors to both sides. Each layout pass then
' sizes it from its text, measured and wrapped to the parent's width. Text changes force a
' relayout, and the Graphics object created once in the constructor serves every measurement until
' the control is disposed.
Imports System.ComponentModel
Imports ParaMESH.Definitions

Public Class EnhancedRadioButton
    Inherits RadioButton
    Private _Field As Field, _DefaultValue As Boolean, _DynamicHelpForm As DynamicHelpForm, _EnhancedMenu As ContextMenu, _Font As Font
    Private _Graphics As Graphics, _Parameter As Parameter

    Public Sub New()
        _Field = New Field
        _DefaultValue = False
        _DynamicHelpForm = New DynamicHelpForm
        _EnhancedMenu = New ContextMenu
        _Font = Me.Font
        ' This Graphics object is kept for MeasureString in the Layout handler and is released in
        ' the Disposed handler.
        _Graphics = Me.CreateGraphics
        _Parameter = New Parameter

        ' A newly constructed control has no parent yet, so this takes the AutoSize branch. The
        ' stack-panel anchoring is applied later in ParentChanged.
        If TypeOf Me.Parent Is VerticalStackPanel Then Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Else Me.AutoSize = True
        Me.AllowContextMenu = False
        Me.CheckAlign = ContentAlignment.TopLeft
        Me.DynamicHelp = False
    End Sub

    <Description("Set to True to allow the context field menu."), DefaultValue(False), Category("Field")> _
    Public Property AllowContextMenu() As Boolean
        Get
            Return _Field.AllowContextMenu
        End Get
        Set(ByVal Value As Boolean)
            _Field.AllowContextMenu = Value
        End Set
    End Property

    Public Overrides Property AutoSize() As Boolean
        Get
            ' This returns False while the control sits in a VerticalStackPanel anchored Left and
            ' Right, so the Layout handler's explicit Size governs. The stored base value is left
            ' untouched.
            If TypeOf Me.Parent Is VerticalStackPanel And Me.Anchor.ToString.Contains("Left") And Me.Anchor.ToString.Contains("Right") Then Return False Else Return MyBase.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            MyBase.AutoSize = Value
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultMargin() As Padding
        Get
            Dim DefaultMarginTemp As New Padding(5)
            Return DefaultMarginTemp
        End Get
    End Property

    <Description("The default value of the checkbox."), DefaultValue(False), Category("Parameter")> _
    Public Property DefaultValue() As Boolean
        Get
            Return _DefaultValue
        End Get
        Set(ByVal Value As Boolean)
            If IsBoolean(Value) Then _DefaultValue = Value
        End Set
    End Property

    <Description("The parameter description displayed by DynamicHelp (field descriptions)."), DefaultValue(""), Category("Parameter")> _
    Public Property Description() As String
        Get
            Return _Parameter.Description
        End Get
        Set(ByVal Value As String)
            _Parameter.Description = Value
        End Set
    End Property

    <Description("The parameter name displayed by DynamicHelp (field descriptions)."), DefaultValue(""), Category("Parameter")> _
    Public Property DisplayName() As String
        Get
            Return _Parameter.DisplayName
        End Get
        Set(ByVal Value As String)
            _Parameter.DisplayName = Value
        End Set
    End Property

    <Description("Set to True if DynamicHelp (field descriptions) is enabled."), DefaultValue(False), Category("Field")> _
    Public Property DynamicHelp() As Boolean
        Get
            Return _Field.DynamicHelp
        End Get
        Set(ByVal Value As Boolean)
            _Field.DynamicHelp = Value
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property DynamicHelpForm() As DynamicHelpForm
        Get
            Return _DynamicHelpForm
        End Get
    End Property

    <Description("The position of the DynamicHelp box, relative to the checkbox."), DefaultValue(GetType(DynamicHelpFormPosition), "Automatic"), Category("Field")> _
    Public Property DynamicHelpFormPosition() As DynamicHelpFormPosition
        Get
            Return _Field.DynamicHelpFormPosition
        End Get
        Set(ByVal Value As DynamicHelpFormPosition)
            _Field.DynamicHelpFormPosition = Value
        End Set
    End Property

    ''' <summary>
    ''' ShowDynamicHelpForm only opens the popup while both this and DynamicHelp are True.
    ''' </summary>
    <Browsable(False), DefaultValue(True)> _
    Public Property DynamicHelpLock() As Boolean
        Get
            Return _Field.DynamicHelpLock
        End Get
        Set(ByVal Value As Boolean)
            _Field.DynamicHelpLock = Value
        End Set
    End Property

    Private Sub EnhancedRadioButton_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _Graphics.Dispose()
    End Sub

    Private Sub EnhancedRadioButton_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        If TypeOf Me.Parent Is VerticalStackPanel Then Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    End Sub

    Private Sub EnhancedRadioButton_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        If TypeOf Me.Parent Is VerticalStackPanel Then
            Dim MonospaceFont As Font = Nothing
            Try
                ' Bold text is measured with a generic monospace font of the same size. The
                ' Finally block restores _Font and disposes this temporary font.
                If Me.Font.Bold Then MonospaceFont = New Font(FontFamily.GenericMonospace, Me.Font.Size) : _Font = MonospaceFont Else _Font = Me.Font

                ' The measuring size doubles the fractional part of the font size, so 8.25 becomes
                ' 8.5 while 9 stays 9. Text wraps at the parent's display width minus this
                ' control's horizontal margin and padding.
                Using MeasureFont As New Font(_Font.FontFamily, _Font.Size + CSng(_Font.Size - Math.Floor(_Font.Size)), _Font.Unit)
                    Me.Size = _Graphics.MeasureString(Me.Text, MeasureFont, Me.Parent.DisplayRectangle.Width - Me.Margin.Horizontal - Me.Padding.Horizontal).ToSize
                End Using

                ' Empty text measures to a height of 0, so the height falls back to DefaultSize.
                ' Otherwise the top margin and the vertical padding are added.
                If Me.Height = 0 Then Me.Height = DefaultSize.Height Else Me.Height += Me.Margin.Top + Me.Padding.Vertical
                ' With the default margin of 5 on every side and no padding, this adds 20 to the
                ' measured width.
                Me.Width += (2 * Me.Margin.Horizontal) + Me.Padding.Horizontal
            Catch ex As Exception

            Finally
                ' A failed measurement is swallowed by the empty Catch, which leaves the previous
                ' size in place.
                If MonospaceFont IsNot Nothing Then _Font = Me.Font : MonospaceFont.Dispose()
            End Try
        End If
    End Sub

    Private Sub EnhancedRadioButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.MouseEnter
        If Me.DynamicHelp Then
            ' Focus is taken before the popup is built, so hovering also selects the control for
            ' keyboard input.
            Me.Focus()
            Me.ShowDynamicHelpForm()
        End If
    End Sub

    Private Sub EnhancedRadioButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.MouseLeave
        With _DynamicHelpForm
            If .Visible Then .Hide()
        End With
    End Sub

    Private Sub EnhancedRadioButton_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' This reruns the Layout handler so the measured size follows the new text.
        Me.PerformLayout()
    End Sub

    Public Sub GetDefault()
        Me.Checked = Me.DefaultValue
    End Sub

    ''' <summary>
    ''' Only the checked state, the default value and the help lock are copied from the other
    ''' button. Description, DisplayName and the help position stay as they are.
    ''' </summary>
    Public Sub Reset(ByVal RadioButton As EnhancedRadioButton)
        With RadioButton
            Me.Checked = .Checked
            Me.DefaultValue = .DefaultValue
            Me.DynamicHelpLock = .DynamicHelpLock
        End With
    End Sub

    ''' <summary>
    ''' This makes the current checked state the value that GetDefault restores later.
    ''' </summary>
    Public Sub SaveDefault()
        Me.DefaultValue = Me.Checked
    End Sub

    Public Sub ShowDynamicHelpForm()
        If Me.DynamicHelp And Me.DynamicHelpLock Then
            If _DynamicHelpForm IsNot Nothing Then _DynamicHelpForm.Dispose()
            ' Each call disposes the previous popup and builds a new one from the Parameter. Its
            ' anchor is the control's top-left corner, converted from parent coordinates to screen
            ' coordinates, so a parent must exist.
            _DynamicHelpForm = New DynamicHelpForm(_Parameter, Me.DynamicHelpFormPosition, Me.Parent.PointToScreen(New Point(Me.Left, Me.Top)), Me.DisplayRectangle, Me.TopLevelControl)

            With _DynamicHelpForm
                ' The fresh form is shown, owned by the top-level window, only when it reports
                ' Opening. Otherwise it is hidden straight away.
                If .Opening AndAlso Not .Visible Then .Show(Me.TopLevelControl) Else .Hide()
            End With
        ElseIf _DynamicHelpForm.Visible Then
            _DynamicHelpForm.Hide()
        End If
    End Sub
End Class
