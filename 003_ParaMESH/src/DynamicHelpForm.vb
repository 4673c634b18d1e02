' Shows a small help window with a parameter's display name, description and units next to a
' control on screen. The parameterized constructor fills in and reveals only the labels whose text
' is non-empty, and it records the control's screen top-left and display area. The Shown handler
' then moves the window away from that point according to the chosen position and pushes it back
' inside the screen working area. Opening tells the caller whether there was anything to show, and
' focus given to the window is handed back to its owner.
Imports ParaMESH.Definitions
Imports System.Windows.Forms.SystemInformation

Public Class DynamicHelpForm

#Region "Fields"
    Private _DisplayArea As New Rectangle
    ''' <summary>
    ''' Stays True unless the constructor finds all three parameter strings empty; callers read it
    ''' through Opening to decide whether to show the form.
    ''' </summary>
    Private _Opening As Boolean = True
    Private _Padding As Integer = 2
    Private _Position As DynamicHelpFormPosition = DynamicHelpFormPosition.Automatic
    Private _TopLeft As New Point
    ''' <summary>
    ''' Captured once when the form is created from the primary screen's working area, and used by
    ''' Shown to keep the window on screen.
    ''' </summary>
    Private _WorkingArea As Rectangle = WorkingArea
#End Region

#Region "Properties"
    Public ReadOnly Property Opening() As Boolean
        Get
            Return _Opening
        End Get
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Parameter As Definitions.Parameter, ByVal Position As DynamicHelpFormPosition, ByVal TopLeft As Point, ByVal DisplayArea As Rectangle, ByVal Owner As Control)
        Me.New()
        _DisplayArea = DisplayArea
        _Position = Position
        _TopLeft = TopLeft
        ' The window starts at the control's top-left, so Left and Top in the Shown handler still
        ' equal TopLeft when the offsets are applied.
        Location = TopLeft
        If Parameter.DisplayName.Length > 0 OrElse Parameter.Description.Length > 0 OrElse Parameter.Units.Length > 0 Then
            With MarginedLabel1
                If Parameter.DisplayName.Length > 0 Then
                    .Text = Parameter.DisplayName : .Visible = True
                End If
            End With
            With MarginedLabel2
                If Parameter.Description.Length > 0 Then
                    .Text = Parameter.Description : .Visible = True
                End If
            End With
            With MarginedLabel3
                If Parameter.Units.Length > 0 Then
                    .Text = "Units: " & Parameter.Units : .Visible = True
                End If
            End With
        Else
            _Opening = False
        End If
    End Sub
#End Region

#Region "Event"
    ''' <summary>
    ''' Hands focus straight back to the owning form so the help window does not keep keyboard
    ''' focus.
    ''' </summary>
    Private Sub DynamicHelp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.GotFocus
        Owner.Focus()
    End Sub

    Private Sub DynamicHelpForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle)
    End Sub

    Private Sub DynamicHelpForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Shown
        ' Example: with Right, Left 100, display width 80 and padding 2, the window moves to x
        ' 182; any other unlisted position, including Automatic, falls to Case Else and sits
        ' above, so Top 200 and Height 50 give y 148.
        Select Case _Position
            Case DynamicHelpFormPosition.Bottom
                Location = New Point(Left, Top + _DisplayArea.Height + _Padding)
            Case DynamicHelpFormPosition.Left
                Location = New Point(Left - Width - _Padding, Top)
            Case DynamicHelpFormPosition.Right
                Location = New Point(Left + _DisplayArea.Width + _Padding, Top)
            Case Else
                Location = New Point(Left, Top - Height - _Padding)
        End Select
        ' The corrections run in order and each one reads the result of the previous one: above
        ' the screen moves it right of the control at the top edge, past the right edge shifts it
        ' left by the overflow and below the control, and past the bottom moves it left of itself
        ' and up by the overflow.
        With _WorkingArea
            If Top < .Top Then
                Location = New Point(Left + _DisplayArea.Width + _Padding, .Top)
            End If
            If Right > .Right Then
                Location = New Point(Left - Right + .Right, Top + _DisplayArea.Height + _Padding)
            End If
            If Bottom > WorkingArea.Bottom Then
                Location = New Point(Left - Width - _Padding, Top - Bottom + .Bottom)
            End If
            ' When clamped to the left edge, the stack panel is narrowed to the gap before the
            ' control so the window does not cover it; for example, TopLeft.X 150 and Left 0 give
            ' width 148.
            If Left < .Left Then
                Location = New Point(.Left, Top)
                With ScrollableVerticalStackPanel1
                    .MaximumSize = New Size(_TopLeft.X - Left - _Padding, .MaximumSize.Height)
                    .MinimumSize = New Size(_TopLeft.X - Left - _Padding, .MinimumSize.Height)
                End With
            End If
        End With
    End Sub
#End Region

End Class
