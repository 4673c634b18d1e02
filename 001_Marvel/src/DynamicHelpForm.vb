Public Class DynamicHelpForm

    Private _ControlArea As Rectangle = New Rectangle
    Private _ControlLocation As Point = New Point
    Private _DynamicHelpFormPosition As Marvel.Enum.DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Automatic
    Private _Offset As Integer = 2
    Private _Opening As Boolean = False

#Region "Properties"

    ''' <summary>
    ''' Indicates if the assigned control has information to display
    ''' </summary>
    Public ReadOnly Property Opening() As Boolean
        Get
            Return _Opening
        End Get
    End Property

#End Region

#Region "Events"

    ''' <summary>
    ''' Positioning runs each time the form gains focus, then focus goes back to the owner so typing
    ''' continues in the field.
    ''' </summary>
    Private Sub DynamicHelpForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

        'Setting default position
        Me.Location = _ControlLocation

        'Adjusting form location based on developer settings
        Select Case _DynamicHelpFormPosition
            Case Marvel.Enum.DynamicHelpFormPosition.Bottom
                Me.Location = New Point(Me.Left, Me.Top + _ControlArea.Height + _Offset)
            Case Marvel.Enum.DynamicHelpFormPosition.Left
                Me.Location = New Point(Me.Left - Me.Width - _Offset, Me.Top)
            Case Marvel.Enum.DynamicHelpFormPosition.Right
                Me.Location = New Point(Me.Left + _ControlArea.Width + _Offset, Me.Top)
            Case Else
                ' Automatic places the form above the control, e.g. control top 200, preferred
                ' height 60, offset 2 gives top 138.
                Me.Location = New Point(Me.Left, Me.Top - Me.PreferredSize.Height - _Offset)
        End Select

        'Adjust form position to remain within WorkingArea
        With SystemInformation.WorkingArea
            ' These checks run in order on the already moved form, so one fallback can trigger the
            ' next.
            If Me.Top < .Top Then Me.Location = New Point(Me.Left + _ControlArea.Width + _Offset, .Top)
            If Me.Right > .Right Then Me.Location = New Point(.Right - Me.Width, Me.Top + _ControlArea.Height + _Offset)
            If Me.Bottom > SystemInformation.WorkingArea.Bottom Then Me.Location = New Point(Me.Left - Me.Width - _Offset, .Bottom - Me.PreferredSize.Height)
            ' If the form still extends past the left edge, it is hidden rather than shown
            ' clipped.
            If Me.Left < .Left Then Me.Hide()
        End With

        'Giving focus back to Owner
        If Not IsNothing(Me.Owner) Then Me.Owner.Focus()

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Populates DynamicHelpForm relative to calling control
    ''' </summary>
    ''' <param name="Control">Control calling DynamicHelp</param>
    ''' <param name="ID">Developer ID for Control</param>
    Public Sub [Set](ByVal Control As Control, ByVal ID As String)

        'Assigning Control Rectangle
        With Control

            ' Only the width and height of this rectangle are used.
            _ControlArea = .DisplayRectangle

            ' Location is relative to the parent; without a parent the previous screen position is
            ' kept.
            If Not IsNothing(.Parent) Then _ControlLocation = .Parent.PointToScreen(.Location)

            'Comparing the TopLevelControl of Control in order to assign the appropriate form
            'as the Owner of DynamicHelpForm (Actually assigns the first form it encounters)
            If TypeOf .TopLevelControl Is Windows.Forms.Form Then Me.Owner = CType(.TopLevelControl, Form)

        End With

        'Getting developer definitions
        With Definition.Store.Environment.DeveloperList(ID)

            _DynamicHelpFormPosition = .DynamicHelpFormPosition

            'Populating DynamicHelp information
            If .Name.Length > 0 OrElse .Description.Length > 0 OrElse .Units.Length > 0 Then

                If .Name.Length > 0 Then
                    Label1.Text = .Name
                    Label1.Visible = True
                Else
                    Label1.Visible = False
                End If

                If .Description.Length > 0 Then
                    Label2.Text = .Description
                    Label2.Visible = True
                Else
                    Label2.Visible = False
                End If

                If .Units.Length > 0 Then
                    Label3.Text = "Units: " & .Units
                    Label3.Visible = True
                Else
                    Label3.Visible = False
                End If

                ' Callers check Opening to decide whether to show the form; when all fields are
                ' empty, the labels keep their previous text.
                _Opening = True

            Else

                _Opening = False

            End If

        End With

    End Sub

#End Region

#Region "Other User Controls"

    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel1.Paint

        ' Draws the only border, since the form itself has none.
        ControlPaint.DrawBorder3D(e.Graphics, Me.DisplayRectangle)

    End Sub

#End Region

End Class
