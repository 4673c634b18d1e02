' Extends the standard check box with a hover help window and a choice between two context menu
' strips, keeping its switches in a Field and its help text in a Parameter. When the mouse enters
' with DynamicHelp on, the box takes focus and calls ShowDynamicHelpForm, which replaces the
' previous help form with one built from the Parameter at the box's screen position; leaving hides
' it. Inside a VerticalStackPanel the box anchors left and right, reports AutoSize as False, and
' sizes itself in the Layout handler by measuring its text against the panel width. Text changes
' force that layout, and the Graphics, the monospace font and the help form are released on
' Disposed.
Imports ParaMESH.Definitions
Imports System.ComponentModel

''' <summary>
''' A replacement for the <see cref="CheckBox"/> class, providing enhanced features.
''' </summary>
''' <remarks>The EnhancedCheckbox class provides the following enhanced features:<list type="bullet">
''' <item>Dynamic help (field information description pane)</item>
''' <item>Context field management</item>
''' </list>
''' </remarks>
Public Class EnhancedCheckbox
    Inherits System.Windows.Forms.CheckBox

#Region "Field"
    ''' <summary>
    ''' Holds the menu and help switches that the AllowContextMenu, DynamicHelp,
    ''' DynamicHelpFormPosition and DynamicHelpLock properties read and write.
    ''' </summary>
    Private _Field As New Field
    Private _DefaultValue As Boolean = False
    ''' <summary>
    ''' Replaced on every ShowDynamicHelpForm call that passes the switch check; this first instance
    ''' has no text, so Hide, Visible and Dispose have an object to act on before help is first
    ''' shown.
    ''' </summary>
    Private _DynamicHelpForm As New DynamicHelpForm
    Private _EnhancedMenu As New ContextMenu
    Private _Font As Font = Me.Font
    ''' <summary>
    ''' Created once per control and used by the Layout handler to measure text; it is disposed in
    ''' the Disposed handler.
    ''' </summary>
    Private _Graphics As Graphics = Me.CreateGraphics()
    Private _MonospaceFont As Font
    Private _Parameter As New Parameter
#End Region

#Region "Constructor"
    ''' <summary>Constructor.</summary>
    Public Sub New()
        If TypeOf Me.Parent Is VerticalStackPanel Then
            Me.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Else
            Me.AutoSize = True
        End If
        Me.AllowContextMenu = False
        Me.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.DynamicHelp = False
    End Sub
#End Region

#Region "Method"
    ''' <summary>Sets the value of the field to its default value.</summary>
    Public Sub GetDefault()
        Checked = DefaultValue
    End Sub
    ''' <summary>Updates the field so all of its properties equal those of another field.</summary>
    ''' <param name="Checkbox">The "master" field.</param>
    ''' <remarks>All the properties of the "master" field override the calling field.</remarks>
    Public Sub Reset(ByVal Checkbox As EnhancedCheckbox)
        With Checkbox
            Checked = .Checked
            DefaultValue = .DefaultValue
            DynamicHelpLock = .DynamicHelpLock
        End With
    End Sub
    ''' <summary>For the field, sets the default value equal to the current value.</summary>
    Public Sub SaveDefault()
        DefaultValue = Checked
    End Sub
    ''' <summary>Shows the <see cref="DynamicHelpForm"/> for the (calling) field.</summary>
    Public Sub ShowDynamicHelpForm()
        ' DynamicHelp and DynamicHelpLock must both be True; otherwise a form that is already
        ' visible is hidden.
        If DynamicHelp And DynamicHelpLock Then
            ' The old form is disposed before a new one is built, so each call shows the current
            ' Parameter text and the box's current screen position.
            _DynamicHelpForm.Dispose()
            _DynamicHelpForm = New DynamicHelpForm(_Parameter, DynamicHelpFormPosition, Parent.PointToScreen(New Point(Left, Top)), DisplayRectangle, TopLevelControl)
            With _DynamicHelpForm
                ' A form whose Parameter has no name, description or units reports Opening as
                ' False and is hidden instead of shown.
                If .Opening AndAlso Not .Visible Then
                    .Show(TopLevelControl)
                Else
                    .Hide()
                End If
            End With
        ElseIf _DynamicHelpForm.Visible Then
            _DynamicHelpForm.Hide()
        End If
    End Sub
#End Region

#Region "Properties"
#Region "Design"
    <Description("Set to True to allow the context field menu."), DefaultValue(False), Category("Field")> _
    Public Property AllowContextMenu() As Boolean
        Get
            Return _Field.AllowContextMenu
        End Get
        Set(ByVal value As Boolean)
            _Field.AllowContextMenu = value
        End Set
    End Property

    Public Overrides Property AutoSize() As Boolean
        Get
            ' A box stretched across a VerticalStackPanel reports False, so its size comes from
            ' the Layout handler rather than from automatic sizing.
            If TypeOf Me.Parent Is VerticalStackPanel And Me.Anchor.ToString.Contains("Left") And Me.Anchor.ToString.Contains("Right") Then
                Return False
            Else
                Return MyBase.AutoSize
            End If
        End Get
        Set(ByVal value As Boolean)
            MyBase.AutoSize = value
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultMargin() As System.Windows.Forms.Padding
        Get
            ' Five pixels on every side, so Margin.Horizontal is 10 in the Layout width sum unless
            ' the margin is changed.
            Return New Padding(5)
        End Get
    End Property

    <Category("Parameter"), Description("The default value of the checkbox."), DefaultValue(False)> _
    Public Property DefaultValue() As Boolean
        Get
            Return _DefaultValue
        End Get
        Set(ByVal value As Boolean)
            ' The value is stored only when IsBoolean accepts it; otherwise the old default stays.
            If IsBoolean(value) Then
                _DefaultValue = value
            End If
        End Set
    End Property

    <Category("Parameter"), Description("The parameter description displayed by DynamicHelp (field descriptions)."), DefaultValue("")> _
    Public Property Description() As String
        Get
            Return _Parameter.Description
        End Get
        Set(ByVal value As String)
            _Parameter.Description = value
        End Set
    End Property

    <Category("Parameter"), Description("The parameter name displayed by DynamicHelp (field descriptions)."), DefaultValue("")> _
    Public Property DisplayName() As String
        Get
            Return _Parameter.DisplayName
        End Get
        Set(ByVal value As String)
            _Parameter.DisplayName = value
        End Set
    End Property

    <Category("Field"), Description("Set to True if DynamicHelp (field descriptions) is enabled."), DefaultValue(False)> _
    Public Property DynamicHelp() As Boolean
        Get
            Return _Field.DynamicHelp
        End Get
        Set(ByVal value As Boolean)
            _Field.DynamicHelp = value
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property DynamicHelpForm() As DynamicHelpForm
        Get
            Return _DynamicHelpForm
        End Get
    End Property

    <Category("Field"), Description("The position of the DynamicHelp box, relative to the checkbox."), DefaultValue(GetType(Definitions.DynamicHelpFormPosition), "Automatic")> _
    Public Property DynamicHelpFormPosition() As DynamicHelpFormPosition
        Get
            Return _Field.DynamicHelpFormPosition
        End Get
        Set(ByVal value As DynamicHelpFormPosition)
            _Field.DynamicHelpFormPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the designer; ShowDynamicHelpForm needs it to be True along with DynamicHelp.
    ''' </summary>
    <Browsable(False), DefaultValue(True)> _
    Public Property DynamicHelpLock() As Boolean
        Get
            Return _Field.DynamicHelpLock
        End Get
        Set(ByVal value As Boolean)
            _Field.DynamicHelpLock = value
        End Set
    End Property

#End Region
#End Region

#Region "Event"
    Private Sub EnhancedCheckbox_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        If TypeOf Me.Parent Is VerticalStackPanel Then
            ' Any exception while measuring is caught and ignored, leaving whatever size was
            ' already set.
            Try
                ' Bold text is measured in the generic monospace font of the same size; the
                ' previous monospace font is disposed first, so only one is held at a time.
                If Font.Bold Then
                    If _MonospaceFont IsNot Nothing Then _MonospaceFont.Dispose()
                    _MonospaceFont = New Font(FontFamily.GenericMonospace, Font.Size)
                    _Font = _MonospaceFont
                Else
                    _Font = Font
                End If
                ' The size is raised by its fractional part before measuring, so 8.25 becomes 8.5,
                ' and the text wraps at the panel's display width less this control's horizontal
                ' margin and padding.
                Using MeasureFont As New Font(_Font.FontFamily, _Font.Size + Convert.ToSingle(_Font.Size - Math.Floor(_Font.Size)), _Font.Unit)
                    Size = _Graphics.MeasureString(Text, MeasureFont, Parent.DisplayRectangle.Width - Margin.Horizontal - Padding.Horizontal).ToSize
                End Using
                ' An empty measurement falls back to the default height; otherwise the top margin
                ' and vertical padding are added to the measured height.
                If Height = 0 Then
                    Height = DefaultSize.Height
                Else
                    Height += Margin.Top + Padding.Vertical
                End If
                ' With the default margin of 5 and no padding, the width grows by 20.
                Width += 2 * Margin.Horizontal + Padding.Horizontal
            Catch ex As Exception
            End Try
        End If
        ' The strip is chosen on every layout, so a change to AllowContextMenu takes effect at the
        ' next layout: ContextMenuStrip1 when allowed, ContextMenuStrip2 otherwise.
        If AllowContextMenu Then
            ContextMenuStrip = _EnhancedMenu.ContextMenuStrip1
        Else
            ContextMenuStrip = _EnhancedMenu.ContextMenuStrip2
        End If
    End Sub

    Private Sub EnhancedCheckbox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If DynamicHelp Then
            ' Focus is taken before the help window appears; the help form's GotFocus handler
            ' sends any focus it receives back to its owner.
            Focus()
            ShowDynamicHelpForm()
        End If
    End Sub

    Private Sub EnhancedCheckbox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        With _DynamicHelpForm
            If .Visible Then
                .Hide()
            End If
        End With
    End Sub

    Private Sub EnhancedCheckbox_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        ' Applied whenever the parent changes, so a box moved into a VerticalStackPanel stretches
        ' across its width.
        If TypeOf Me.Parent Is VerticalStackPanel Then Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    End Sub

    Private Sub EnhancedCheckbox_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        _Graphics.Dispose()
        If _MonospaceFont IsNot Nothing Then _MonospaceFont.Dispose()
        _DynamicHelpForm.Dispose()
    End Sub

    Private Sub EnhancedCheckbox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' Forces the Layout handler to measure the new text again.
        PerformLayout()
    End Sub
#End Region

End Class
