' Builds a two-pane dialog frame. Panel1 holds the caller's content, and a fixed 42-pixel Panel2
' holds a button bar laid out by a table panel with a hint label, a preference checkbox and up to
' three buttons, with Button1 rightmost. Each button click resets the shared _Close flag to True
' and raises the public click event, where handlers may clear the flag by reference; ButtonClick
' then closes the top-level form only if the flag is still True. Property setters, layout passes
' and size changes raise the private AllowPreferenceChanged event, whose handler chooses between
' label and checkbox and moves the buttons to the matching table row. With FormSize set, each
' layout pass also resizes the form so that Panel1 fits a VerticalStackPanel placed first in it.
Imports System.ComponentModel

<DefaultEvent("Button1Click")> _
Public Class StandardSplitContainer
    Inherits SplitContainer

#Region " Events "

#Region " Event Argument Classes "

#Region " Button Events "

    ''' <summary>
    ''' Each handler gets the shared close flag by reference; setting it to False keeps the window
    ''' open after the click.
    ''' </summary>
    Public Delegate Sub Button1ClickEventHandler(ByRef Close As Boolean)
    Public Delegate Sub Button2ClickEventHandler(ByRef Close As Boolean)
    Public Delegate Sub Button3ClickEventHandler(ByRef Close As Boolean)
#End Region

#Region " Events "

    ''' <summary>
    ''' Raised from the button's Click before ButtonClick runs, so handlers see the click while the
    ''' form is still open.
    ''' </summary>
    Public Event Button1Click As Button1ClickEventHandler
    Public Event Button2Click As Button2ClickEventHandler
    Public Event Button3Click As Button3ClickEventHandler

#End Region

#End Region

    ''' <summary>
    ''' Raised by setters, layout passes and resizing so that On_AllowPreferenceChanged re-fits the
    ''' label, the checkbox and the button rows; it is private, so only this class handles it.
    ''' </summary>
    Private Delegate Sub AllowPreferenceChangedEventHandler()
    Private Event AllowPreferenceChanged As AllowPreferenceChangedEventHandler

#End Region

#Region " Fields "

    Private _Button1 As New Button
    Private _Button2 As New Button
    Private _Button3 As New Button
    Private _Checkbox1 As New CheckBox
    ''' <summary>
    ''' Reset to True before each click event is raised, so a False left by an earlier handler does
    ''' not carry over; ButtonClick reads it.
    ''' </summary>
    Private _Close As Boolean = True
    Private _Label1 As New Label
    ''' <summary>
    ''' Panel2's only child: column 0 stretches to hold the label (row 0) or the checkbox (row 1),
    ''' and columns 1 to 3 size to Button3, Button2 and Button1 in that order.
    ''' </summary>
    Private _TableLayoutPanel1 As New TableLayoutPanel

#End Region

#Region " Properties "

    <DefaultValue(False), _
        Description("'True' to show the preference checkbox."), _
        Category("Behavior")> _
        Public Property AllowPreference() As Boolean
        Get
            Return _AllowPreference
        End Get
        Set(ByVal value As Boolean)
            ' The value is stored, and the bar re-fitted, only when Definition.IsBoolean accepts
            ' it.
            If Definition.IsBoolean(value) Then
                _AllowPreference = value
                RaiseEvent AllowPreferenceChanged()
            End If
        End Set
    End Property
    Private _AllowPreference As Boolean = False

    ''' <summary>
    ''' Shadowed together with ResetBackColor and ShouldSerializeBackColor so the designer treats
    ''' InactiveCaption, set in the constructor, as the default and writes the colour out only when
    ''' it differs.
    ''' </summary>
    Public Shadows Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
        End Set
    End Property
    Public Overrides Sub ResetBackColor()
        Me.BackColor = SystemColors.InactiveCaption
    End Sub
    Private Function ShouldSerializeBackColor() As Boolean
        Return Not (Me.BackColor = SystemColors.InactiveCaption)
    End Function

    <DefaultValue(True), _
    Description("'True' to show Button 1."), _
    Category("Buttons")> _
    Public Property Button1_Enabled() As Boolean
        Get
            ' The getter reads the button's Visible, which WinForms reports as False while any
            ' parent is hidden, so this can read False before the form is shown.
            Return _Button1.Visible
        End Get
        Set(ByVal value As Boolean)
            If Definition.IsBoolean(value) Then
                _Button1.Visible = value
                RaiseEvent AllowPreferenceChanged()
            End If
        End Set
    End Property

    <DefaultValue("Continue"), _
    Description("The text on Button 1."), _
    Category("Buttons")> _
    Public Property Button1_Text() As String
        Get
            Return _Button1.Text
        End Get
        Set(ByVal value As String)
            If Definition.IsString(value) Then
                _Button1.Text = value
                ' The hint label quotes this text, so the bar is re-fitted.
                RaiseEvent AllowPreferenceChanged()
            End If
        End Set
    End Property

    <DefaultValue(False), _
    Description("'True' to show Button 2."), _
    Category("Buttons")> _
    Public Property Button2_Enabled() As Boolean
        Get
            Return _Button2.Visible
        End Get
        Set(ByVal value As Boolean)
            If Definition.IsBoolean(value) Then
                _Button2.Visible = value
                RaiseEvent AllowPreferenceChanged()
            End If
        End Set
    End Property

    <DefaultValue(""), _
    Description("The text on Button 2."), _
    Category("Buttons")> _
    Public Property Button2_Text() As String
        Get
            Return _Button2.Text
        End Get
        Set(ByVal value As String)
            If Definition.IsString(value) Then
                _Button2.Text = value
            End If
        End Set
    End Property

    <DefaultValue(False), _
    Description("'True' to show Button 3."), _
    Category("Buttons")> _
    Public Property Button3_Enabled() As Boolean
        Get
            Return _Button3.Visible
        End Get
        Set(ByVal value As Boolean)
            If Definition.IsBoolean(value) Then
                _Button3.Visible = value
                RaiseEvent AllowPreferenceChanged()
            End If
        End Set
    End Property

    <DefaultValue(""), _
    Description("The text on Button 3."), _
    Category("Buttons")> _
    Public Property Button3_Text() As String
        Get
            Return _Button3.Text
        End Get
        Set(ByVal value As String)
            If Definition.IsString(value) Then
                _Button3.Text = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' FixedPanel, IsSplitterFixed, Orientation and SplitterWidth are shadowed only to add
    ''' DefaultValue attributes matching what InitLayout sets, so the designer does not write those
    ''' values out.
    ''' </summary>
    <DefaultValue(GetType(System.Windows.Forms.FixedPanel), "Panel2")> _
    Public Shadows Property FixedPanel() As FixedPanel
        Get
            Return MyBase.FixedPanel
        End Get
        Set(ByVal value As FixedPanel)
            MyBase.FixedPanel = value
        End Set
    End Property

    <DefaultValue(False), _
    Description("'True' to size the form by VerticalStackPanel.  " & _
                "A VerticalStackPanel must be the primary child of Panel1."), _
    Category("Layout")> _
    Public Property FormSize() As Boolean
        Get
            Return _FormSize
        End Get
        Set(ByVal value As Boolean)
            If Definition.IsBoolean(value) Then
                _FormSize = value
            End If
        End Set
    End Property
    Private _FormSize As Boolean = False

    <DefaultValue(True)> _
    Public Shadows Property IsSplitterFixed() As Boolean
        Get
            Return MyBase.IsSplitterFixed
        End Get
        Set(ByVal value As Boolean)
            MyBase.IsSplitterFixed = value
        End Set
    End Property

    <DefaultValue(GetType(System.Windows.Forms.Orientation), "Horizontal")> _
    Public Shadows Property Orientation() As Orientation
        Get
            Return MyBase.Orientation
        End Get
        Set(ByVal value As Orientation)
            MyBase.Orientation = value
        End Set
    End Property

    ''' <summary>
    ''' Reports the checkbox state as it stands, whether or not the box is currently shown.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property Preference() As Boolean
        Get
            Return _Checkbox1.Checked
        End Get
    End Property

    <DefaultValue(1)> _
    Shadows Property SplitterWidth() As Integer
        Get
            Return MyBase.SplitterWidth
        End Get
        Set(ByVal value As Integer)
            MyBase.SplitterWidth = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Only Button1 starts visible, and its text matches the DefaultValue of Button1_Text.
    ''' </summary>
    Sub New()
        '  Assign control properties.
        With _Checkbox1
            ' Sized to its one line of text; under Mono an unsized box makes its row too tall
            ' for Panel2, which pushes the buttons out of sight.
            .AutoSize = True
            .Dock = DockStyle.Fill
        End With
        With _Label1
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.MiddleLeft
        End With
        With _Button1
            .Anchor = AnchorStyles.None
            .Size = New Size(100, 25)
            .Text = "Continue"
            AddHandler .Click, AddressOf On_Button1Click
        End With
        With _Button2
            .Anchor = AnchorStyles.None
            .Size = New Size(100, 25)
            .Visible = False
            AddHandler .Click, AddressOf On_Button2Click
        End With
        With _Button3
            .Anchor = AnchorStyles.None
            .Size = New Size(100, 25)
            .Visible = False
            AddHandler .Click, AddressOf On_Button3Click
        End With

        ' Matches the default that ResetBackColor and ShouldSerializeBackColor assume.
        Me.BackColor = SystemColors.InactiveCaption

        '  Assign SplitContainer properties.
        Me.MinimumSize = New Size(0, 42)
        With Me.Panel1
            .BackColor = SystemColors.Window
            .Padding = New Padding(5)
        End With
        Me.Panel2.BackColor = SystemColors.Control
        With _TableLayoutPanel1
            .AutoSize = True
            .ColumnCount = 5
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
            .ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            .ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            .ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            .Dock = DockStyle.Fill
            .Padding = New Padding(6, 0, 6, 0)
            .RowCount = 2
            .RowStyles.Add(New RowStyle(SizeType.AutoSize))
            .RowStyles.Add(New RowStyle(SizeType.AutoSize))
            ' Label and checkbox share column 0 on rows 0 and 1; the buttons start on row 0, and
            ' On_AllowPreferenceChanged moves them between the rows.
            .Controls.Add(_Label1, 0, 0)
            .Controls.Add(_Checkbox1, 0, 1)
            .Controls.Add(_Button1, 3, 0)
            .Controls.Add(_Button2, 2, 0)
            .Controls.Add(_Button3, 1, 0)
        End With
    End Sub
    ''' <summary>
    ''' Runs when the control joins a parent. It re-imposes a fixed, horizontal split with Panel2 at
    ''' the bottom over any designer setting, and it makes the table panel Panel2's only child.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        Me.FixedPanel = FixedPanel.Panel2
        Me.IsSplitterFixed = True
        Me.Orientation = Orientation.Horizontal
        With Me.Panel2
            With .Controls
                .Clear()
                .Add(_TableLayoutPanel1)
            End With
            .Padding = New Padding(5)
        End With
        Me.Panel2MinSize = 42

        ' Panel1 takes all but 42 pixels; e.g. a height of 300 gives a splitter distance of 258,
        ' and Panel2 gets the rest.
        Me.SplitterDistance = Me.Height - 42
        If Me.Panel2Collapsed = False Then
            Me.SplitterWidth = 1
        End If
        ' A form parent takes its icon from Definition.Store, and its caption too while the
        ' caption still equals the form's Name.
        If TypeOf Me.Parent Is Form Then
            With DirectCast(Me.Parent, Form)
                .Icon = Definition.Store.Icon
                If .Text = .Name Then .Text = Definition.Store.Name
            End With
        End If

        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Closes the top-level form unless the last click handler cleared _Close, and hides the form
    ''' if it is still visible after Close. Because it is public, it can also be called directly,
    ''' and it then uses whatever _Close the last click left.
    ''' </summary>
    Sub ButtonClick()
        If _Close = True And TypeOf Me.TopLevelControl Is Form Then
            With DirectCast(Me.TopLevelControl, Form)
                .Close()
                If .Visible = True Then .Hide()
                ' Under Mono, hiding a modal form leaves its owner disabled.
                If .Modal AndAlso Not IsNothing(.Owner) Then .Owner.Enabled = True
            End With
        End If
    End Sub

#Region " Event Handlers "

    ''' <summary>
    ''' Chooses between two bar layouts. With AllowPreference on and a button shown, the checkbox
    ''' replaces the label and the buttons drop to row 1 beside it. Otherwise the label shows a
    ''' close hint, and the buttons return to row 0, only when Button1 is the sole visible button
    ''' and has text.
    ''' </summary>
    Private Sub On_AllowPreferenceChanged() Handles Me.AllowPreferenceChanged
        If AllowPreference Then
            With _Label1
                If .Visible = True Then .Visible = False
            End With

            If Button1_Enabled = True Or Button2_Enabled = True Or Button3_Enabled = True Then
                With _Checkbox1
                    .Text = "Save this preference."
                    .Visible = True
                    ' Shortens the text when the full caption is wider than its cell, then hides
                    ' the box if even the short text does not fit.
                    If .Width < .PreferredSize.Width Then .Text = "Save"
                    If .Width < .PreferredSize.Width Then .Visible = False
                End With
                With _TableLayoutPanel1
                    ' The GetRow checks leave a button alone when it is already on row 1.
                    If Me._TableLayoutPanel1.GetRow(Me._Button1) = 0 Then .SetCellPosition(Me._Button1, New TableLayoutPanelCellPosition(3, 1))
                    If Me._TableLayoutPanel1.GetRow(Me._Button2) = 0 Then .SetCellPosition(Me._Button2, New TableLayoutPanelCellPosition(2, 1))
                    If Me._TableLayoutPanel1.GetRow(Me._Button3) = 0 Then .SetCellPosition(Me._Button3, New TableLayoutPanelCellPosition(1, 1))
                End With
            Else
                _Checkbox1.Visible = False
            End If
        Else
            With _Checkbox1
                If .Visible = True Then .Visible = False
            End With
            If Me._Button1.Visible = True And Me._Button2.Visible = False And Me._Button3.Visible = False And Me._Button1.Text.Length > 0 Then
                With _Label1
                    .Text = "Click " & Me.Button1_Text & " to close this window."
                    .Visible = True
                    ' Hidden rather than clipped when the label is narrower than its text.
                    If .Width < .PreferredWidth Then .Visible = False
                End With

                With _TableLayoutPanel1
                    If Me._TableLayoutPanel1.GetRow(Me._Button1) = 1 Then .SetCellPosition(Me._Button1, New TableLayoutPanelCellPosition(3, 0))
                    If Me._TableLayoutPanel1.GetRow(Me._Button2) = 1 Then .SetCellPosition(Me._Button2, New TableLayoutPanelCellPosition(2, 0))
                    If Me._TableLayoutPanel1.GetRow(Me._Button3) = 1 Then .SetCellPosition(Me._Button3, New TableLayoutPanelCellPosition(1, 0))
                End With
            Else
                _Label1.Visible = False
            End If

        End If
    End Sub

    Private Sub On_Button1Click(ByVal sender As Object, ByVal e As EventArgs)
        ' With no handler, or with handlers that leave the flag alone, the click closes the form.
        _Close = True
        RaiseEvent Button1Click(_Close)
        Me.ButtonClick()
    End Sub

    Private Sub On_Button2Click(ByVal sender As Object, ByVal e As EventArgs)
        _Close = True
        RaiseEvent Button2Click(_Close)
        Me.ButtonClick()
    End Sub

    Private Sub On_Button3Click(ByVal sender As Object, ByVal e As EventArgs)
        _Close = True
        RaiseEvent Button3Click(_Close)
        Me.ButtonClick()
    End Sub

    ''' <summary>
    ''' Runs at every layout pass. Layout is suspended while it changes the form and this control,
    ''' and ResumeLayout(True) then performs one pass.
    ''' </summary>
    Private Sub On_Layout() Handles Me.Layout
        Me.SuspendLayout()
        ' FormSize gives the form a fixed border and no maximise box, since the content sets its
        ' height.
        If Me.FormSize = True And TypeOf Me.TopLevelControl Is Form Then
            With DirectCast(Me.TopLevelControl, Form)
                .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                .MaximizeBox = False
            End With
        End If
        If Me.FormSize = True And TypeOf Me.TopLevelControl Is Form And Me.Panel1.Controls.Count > 0 Then
            If TypeOf Me.Panel1.Controls(0) Is VerticalStackPanel Then
                With Me.Panel1
                    ' Grows or shrinks the form by the gap between what the stack panel wants and
                    ' what Panel1 has. E.g. preferred 200, padding 10, Panel1 150: the form grows
                    ' by 60. Panel1's height is taken as the form's client height less Panel2's 42,
                    ' what it is once docked: under Mono the docked size lags behind the form's.
                    ' Mono also lets a shown form's height leave its MinimumSize and MaximumSize,
                    ' which Windows holds it to.
                    Dim Form As Form = DirectCast(Me.TopLevelControl, Form)
                    Dim FormHeight As Integer = Form.Height + (DirectCast(.Controls(0), VerticalStackPanel).PreferredSize.Height + .Padding.Vertical - (Form.ClientSize.Height - If(Panel2Collapsed, 0, 42)))
                    ' A MaximumSize height of 0 means no limit, so this clamp applies only when a
                    ' limit is set; the minimum is applied in every case.
                    If Form.MaximumSize.Height > 0 Then FormHeight = Math.Min(FormHeight, Form.MaximumSize.Height)
                    Form.Height = Math.Max(FormHeight, Form.MinimumSize.Height)
                    ' The docked size lags behind too, so this control is fitted to the form.
                    Me.Height = Form.ClientSize.Height
                End With
                With Me.TopLevelControl
                    ' When the form sits at its maximum height, this control's height is taken as
                    ' the form's outer height less its padding, caption and two fixed frame
                    ' borders.
                    If .Height = Me.TopLevelControl.MaximumSize.Height Then
                        Me.Height = .Height - .Padding.Vertical - SystemInformation.CaptionHeight - (2 * SystemInformation.FixedFrameBorderSize.Height)
                    End If
                End With
            End If
        End If
        ' Keeps Panel2 at 42 pixels. The height check avoids a zero or negative distance, so at 42
        ' pixels or less the distance is left as it is.
        If Panel2Collapsed = True Then
            Me.SplitterDistance = Me.Height
        ElseIf Me.Height > 42 Then
            Me.SplitterDistance = Me.Height - 42
        End If
        ' Acts only once shown. The label is made visible first, and the raised event then hides
        ' it again if the hint does not apply or does not fit.
        If Me.Visible = True Then
            If Button1_Enabled = True Then _Label1.Visible = True
            RaiseEvent AllowPreferenceChanged()
        End If

        Me.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Widths change with size, so the fit of the label and checkbox is checked again.
    ''' </summary>
    Private Sub On_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        RaiseEvent AllowPreferenceChanged()
    End Sub

    ''' <summary>
    ''' Forces a layout pass, which reruns On_Layout and with it the form sizing and bar fitting.
    ''' </summary>
    Public Shadows Sub Reset()
        Me.PerformLayout()
    End Sub

#End Region

End Class
