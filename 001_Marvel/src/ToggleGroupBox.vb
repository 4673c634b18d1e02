' Turns a group box into a collapsible section. Clicking it flips Extended, whose Toggle event
' shows or hides every child, and while the pointer is over it the caption carries a click hint.
' The plain caption is kept in _Text, captured at first layout and again on each mouse entry, and
' restored when the pointer leaves. Each layout pass sets the minimum size so the hinted caption
' always fits.
Imports System.ComponentModel

Public Class ToggleGroupBox
    Inherits GroupBox

#Region "Events"

    Private Delegate Sub ToggleEventHandler()
    Private Event Toggle As ToggleEventHandler

#End Region

#Region " Properties "

    Public Overrides Property Cursor() As Cursor
        Get
            ' The hand cursor marks the box as clickable while Collapsible is on; a Nothing value
            ' is ignored.
            If Me.Collapsible = True Then Return Cursors.Hand
            Return MyBase.Cursor
        End Get
        Set(ByVal value As Cursor)
            If Not IsNothing(value) Then MyBase.Cursor = value
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultMargin() As Padding
        Get
            Return New Padding(5)
        End Get
    End Property

    Protected Overrides ReadOnly Property DefaultPadding() As Padding
        Get
            Return New Padding(5)
        End Get
    End Property

    <DefaultValue(True), _
    Category("Behavior"), _
    Description("'True' to extend the groupbox and to make all " & _
                "of its child controls visible.")> _
    Public Property Extended() As Boolean
        Get
            Return _Extended
        End Get
        Set(ByVal value As Boolean)
            If Definition.IsBoolean(value) Then
                _Extended = value
                RaiseEvent Toggle()
            End If
        End Set
    End Property
    Private _Extended As Boolean = True

    <Browsable(False)> _
    Private ReadOnly Property ExtendedText() As String
        Get
            ' Builds the hover caption from the saved plain text and names the action the next
            ' click will take.
            If Extended = True Then
                Return _Text & " (Click to Hide)"
            Else
                Return _Text & " (Click to Show)"
            End If
        End Get
    End Property

    <DefaultValue(True), _
    Category("Behavior"), _
    Description("'True' to enable toggle behaviour " & _
                "(collapsibility).")> _
    Public Property Collapsible() As Boolean
        Get
            Return _Collapsible
        End Get
        Set(ByVal value As Boolean)
            If Definition.IsBoolean(value) Then _Collapsible = value
        End Set
    End Property
    Private _Collapsible As Boolean = True

    Private _Text As String = ""

#End Region

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        _Text = Me.Text
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseClick(e)
        If Me.Collapsible = True Then
            ' Setting Extended raises Toggle, so the children change visibility before the caption
            ' switches to the new hint.
            Me.Extended = Not Me.Extended
            Me.Text = ExtendedText
        End If
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        MyBase.OnMouseEnter(e)
        If Me.Collapsible = True Then
            ' Re-captures the caption so that a Text change made since the last hover is kept.
            _Text = Me.Text
            Me.Text = ExtendedText
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        MyBase.OnMouseLeave(e)
        If Me.Collapsible = True Then
            Me.Text = _Text
        End If
    End Sub
    ''' <summary>
    ''' Mono measures a child that fills the box by its current height, so a box sized to its
    ''' preferred size would grow at every layout; the child's own preferred height is taken.
    ''' </summary>
    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        GetPreferredSize = MyBase.GetPreferredSize(proposedSize)
        For Each Child As Control In Me.Controls
            ' Each visible Fill child sets the height to its top plus its own preferred height
            ' plus the bottom padding; e.g. top 20, preferred 100 and padding 5 give 125. With
            ' several such children, the last one wins.
            If Child.Visible And Child.Dock = DockStyle.Fill Then GetPreferredSize = New Size(GetPreferredSize.Width, Child.Top + Child.PreferredSize.Height + Me.Padding.Bottom)
        Next
    End Function

    Private Sub On_Layout() Handles Me.Layout
        Dim ExtendedTextSize As Size = TextRenderer.MeasureText(ExtendedText, Me.Font)
        ' Keeps the hinted caption visible even when the box is collapsed; e.g. text measuring 150
        ' by 15 with padding 5 on every side gives a minimum of 160 by 25.
        Me.MinimumSize = New Size(ExtendedTextSize.Width + Me.Padding.Horizontal, _
                                  ExtendedTextSize.Height + Me.Padding.Vertical)
    End Sub

    Private Sub On_Toggle() Handles Me.Toggle
        For Each Child As Control In Me.Controls
            ' Every child takes the state of Extended, including any child that other code had
            ' hidden.
            Child.Visible = Extended
        Next
    End Sub

End Class
