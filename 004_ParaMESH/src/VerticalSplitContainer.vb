''' <summary>
''' Builds a side column of command buttons in the fixed right-hand pane of a split container and
''' turns each click into an event without arguments for the host to handle. InitLayout creates a
''' VerticalStackPanel in Panel2 and adds the buttons in a set order. That panel packs top-anchored
''' controls downward and bottom-anchored ones upward, so the add order decides where each button
''' appears. Seven secondary buttons sit in a hidden table, four of them custom buttons whose label
''' and visibility are properties, and the More Options button shows or hides that table. The custom
''' buttons' text and visibility are kept in fields that InitLayout copies onto the buttons again
''' when it builds the column.
''' </summary>
<System.ComponentModel.DefaultEvent("Button1")> _
Public Class VerticalSplitContainer
    Inherits System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Stacks the Panel2 buttons vertically; VerticalStackPanel decides their order and spacing on
    ''' each layout pass.
    ''' </summary>
    Dim _Panel As New VerticalStackPanel
    Dim _Preferences As New System.Windows.Forms.Button
    Dim _RunModel As New System.Windows.Forms.Button
    Dim _SwitchView As New System.Windows.Forms.Button
    Dim _Button1 As New System.Windows.Forms.Button
    Dim _Button2 As New System.Windows.Forms.Button
    Dim _Button3 As New System.Windows.Forms.Button
    Dim _Button4 As New System.Windows.Forms.Button
    ''' <summary>
    ''' Backing values for the custom buttons; each setter keeps its field and button in step, and
    ''' InitLayout copies them onto the buttons again.
    ''' </summary>
    Dim _Button1Text As String = ""
    Dim _Button2Text As String = ""
    Dim _Button3Text As String = ""
    Dim _Button4Text As String = ""
    Dim _Button1Visible As Boolean = False
    Dim _Button2Visible As Boolean = False
    Dim _Button3Visible As Boolean = False
    Dim _Button4Visible As Boolean = False
    Dim _Continue As New System.Windows.Forms.Button
    Dim _Help As New System.Windows.Forms.Button
    Dim _LoadFiles As New System.Windows.Forms.Button
    Dim _MoreOptions As New System.Windows.Forms.Button
    Dim _SaveFiles As New System.Windows.Forms.Button
    ''' <summary>
    ''' Single-column table holding the seven secondary buttons, one per row; MoreOptions_Click
    ''' toggles whether it is shown.
    ''' </summary>
    Dim _MoreOptionsPanel As New System.Windows.Forms.TableLayoutPanel
    <System.ComponentModel.Category("Custom Buttons"), _
         System.ComponentModel.DefaultValue(""), _
         System.ComponentModel.Description("The name of the custom Button 1 if it is used.")> Public Property Button1_Text() As String
        Get
            Return _Button1Text
        End Get
        Set(ByVal value As String)
            ' A Nothing value leaves the previous text in place, and the stored text is pushed to
            ' the button either way, so the button never receives a null Text.
            If Not IsNothing(value) Then _Button1Text = value
            _Button1.Text = _Button1Text
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
        System.ComponentModel.DefaultValue(False), _
        System.ComponentModel.Description("Set to True if the custom Button 1 is visible.")> Public Property Button1_Visible() As Boolean
        Get
            Return _Button1Visible
        End Get
        Set(ByVal value As Boolean)
            If Not IsNothing(value) Then _Button1Visible = value
            ' Writes straight through to the button, so a change shows at once; the button is
            ' still seen only while the More Options table is shown.
            _Button1.Visible = _Button1Visible
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
            System.ComponentModel.DefaultValue(""), _
            System.ComponentModel.Description("The name of the custom Button 2 if it is used.")> Public Property Button2_Text() As String
        Get
            Return _Button2Text
        End Get
        Set(ByVal value As String)
            If Not IsNothing(value) Then _Button2Text = value
            _Button2.Text = _Button2Text
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
        System.ComponentModel.DefaultValue(False), _
        System.ComponentModel.Description("Set to True if the custom Button 2 is visible.")> Public Property Button2_Visible() As Boolean
        Get
            Return _Button2Visible
        End Get
        Set(ByVal value As Boolean)
            If Not IsNothing(value) Then _Button2Visible = value
            _Button2.Visible = _Button2Visible
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
         System.ComponentModel.DefaultValue(""), _
         System.ComponentModel.Description("The name of the custom Button 3 if it is used.")> Public Property Button3_Text() As String
        Get
            Return _Button3Text
        End Get
        Set(ByVal value As String)
            If Not IsNothing(value) Then _Button3Text = value
            _Button3.Text = _Button3Text
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
        System.ComponentModel.DefaultValue(False), _
        System.ComponentModel.Description("Set to True if the custom Button 3 is visible.")> Public Property Button3_Visible() As Boolean
        Get
            Return _Button3Visible
        End Get
        Set(ByVal value As Boolean)
            If Not IsNothing(value) Then _Button3Visible = value
            _Button3.Visible = _Button3Visible
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
           System.ComponentModel.DefaultValue(""), _
           System.ComponentModel.Description("The name of the custom Button 4 if it is used.")> Public Property Button4_Text() As String
        Get
            Return _Button4Text
        End Get
        Set(ByVal value As String)
            If Not IsNothing(value) Then _Button4Text = value
            _Button4.Text = _Button4Text
        End Set
    End Property
    <System.ComponentModel.Category("Custom Buttons"), _
        System.ComponentModel.DefaultValue(False), _
        System.ComponentModel.Description("Set to True if the custom Button 4 is visible.")> Public Property Button4_Visible() As Boolean
        Get
            Return _Button4Visible
        End Get
        Set(ByVal value As Boolean)
            If Not IsNothing(value) Then _Button4Visible = value
            _Button4.Visible = _Button4Visible
        End Set
    End Property
    ''' <summary>
    ''' Called by WinForms after the control has been added to a container, so Width here is the
    ''' width the host gave it.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' Panel2 keeps its width when the container is resized and the splitter cannot be dragged,
        ' so the button column stays a fixed strip while Panel1 takes any change.
        Me.FixedPanel = Windows.Forms.FixedPanel.Panel2
        Me.IsSplitterFixed = True
        With Me.Panel1
            .BackColor = System.Drawing.SystemColors.Window
            .Padding = New Windows.Forms.Padding(5)
        End With
        With Me.Panel2
            .Padding = New Windows.Forms.Padding(5)
        End With
        Me.Panel2MinSize = 120
        ' Puts the splitter 120 pixels from the right edge, matching Panel2MinSize; for a
        ' 600-pixel-wide container SplitterDistance, which is Panel1's width, becomes 480.
        Me.SplitterDistance = Me.Width - 120
        Me.SplitterWidth = 1
        'SplitterPanel2
        With _Panel
            .Dock = Windows.Forms.DockStyle.Fill
            ' Layout is suspended until every button has been added, so the stack panel's ordering
            ' pass runs over the full set rather than after each Add.
            .SuspendLayout()
        End With
            'Buttons
            With _LoadFiles
                .Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
                ' The stack panel uses the larger of this top margin and the gap carried from
                ' above, so Load Files sits 30 pixels below the panel's display top rather than
                ' the panel's own 5.
                .Margin = New Windows.Forms.Padding(1, 30, 1, 1)
                .Text = "Load Files"
                AddHandler .Click, AddressOf LoadFiles_Click
            End With
            ' Controls added without an explicit TabIndex receive the next free index, and the
            ' stack panel sorts by TabIndex at run time, so this Add order fixes the column: Load
            ' Files, Help, options table, More Options, Save Files, Close.
            _Panel.Controls.Add(_LoadFiles)

            With _Help
                .Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
                ' A top margin of 50 beats Load Files' bottom margin of 1 and the panel's margin
                ' of 5, giving a 50-pixel gap under Load Files.
                .Margin = New Windows.Forms.Padding(1, 50, 1, 1)
                .Text = "Help File"
                AddHandler .Click, AddressOf Help_Click
            End With
            _Panel.Controls.Add(_Help)

            With _Preferences
                ' Buttons in the table fill their cell instead of being anchored, so their width
                ' follows the table's single 100-percent column.
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = "Preferences"
                AddHandler .Click, AddressOf Preferences_Click
            End With

            With _RunModel
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = "Run Model"
                AddHandler .Click, AddressOf RunModel_Click
            End With

            With _SwitchView
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = "Switch View"
                AddHandler .Click, AddressOf SwitchView_Click
            End With

            With _Button1
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = _Button1Text
                ' This sets the button's own Visible state; it is seen only while the options
                ' table is shown.
                .Visible = _Button1Visible
                AddHandler .Click, AddressOf Button1_Click
            End With
            With _Button2
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = _Button2Text
                .Visible = _Button2Visible
                AddHandler .Click, AddressOf Button2_Click
            End With
            With _Button3
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = _Button3Text
                .Visible = _Button3Visible
                AddHandler .Click, AddressOf Button3_Click
            End With
            With _Button4
                .Dock = Windows.Forms.DockStyle.Fill
                .Text = _Button4Text
                .Visible = _Button4Visible
                AddHandler .Click, AddressOf Button4_Click
            End With

            With _MoreOptionsPanel
                .Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
                ' The table sizes itself to its rows and is anchored left and right, so the stack
                ' panel stretches it to the panel width and pushes the controls below it down by
                ' its height.
                .AutoSize = True
                .AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
                .ColumnCount = 1
                .ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100))
                .Margin = New Windows.Forms.Padding(1)
                ' Seven rows, one per button in the order Preferences, Run Model, Switch View,
                ' then custom buttons 1 to 4; another button would need another row and RowStyle.
                .RowCount = 7
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                .RowStyles.Add(New System.Windows.Forms.RowStyle())
                ' While hidden the stack panel skips the table, so More Options follows directly
                ' under Help.
                .Visible = False
                .Controls.Add(Me._Preferences, 0, 0)
                .Controls.Add(Me._RunModel, 0, 1)
                .Controls.Add(Me._SwitchView, 0, 2)
                .Controls.Add(Me._Button1, 0, 3)
                .Controls.Add(Me._Button2, 0, 4)
                .Controls.Add(Me._Button3, 0, 5)
                .Controls.Add(Me._Button4, 0, 6)
            End With
            _Panel.Controls.Add(_MoreOptionsPanel)

            With _MoreOptions
                .Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
                ' With the table hidden the gap under Help is the largest of 5, 1 and 20, so 20
                ' pixels; with the table shown the same 20 separates the table from this button.
                .Margin = New Windows.Forms.Padding(1, 20, 1, 1)
                .Text = "More Options »"
                AddHandler .Click, AddressOf MoreOptions_Click
            End With
            _Panel.Controls.Add(_MoreOptions)

            With _SaveFiles
                ' Anchored to the bottom but not the top, so the stack panel places it in its
                ' upward pass from the bottom edge, apart from the top-anchored buttons.
                .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
                .Margin = New Windows.Forms.Padding(1, 1, 1, 30)
                .Text = "Save Files"
                AddHandler .Click, AddressOf SaveFiles_Click
            End With
            _Panel.Controls.Add(_SaveFiles)

            With _Continue
                .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
                ' Close was added last, so the upward pass places it first: its 70-pixel bottom
                ' margin sets it 70 pixels above the display bottom, then Save Files' 30-pixel
                ' bottom margin puts Save Files 30 pixels above Close.
                .Margin = New Windows.Forms.Padding(1, 1, 1, 70)
                .Text = "Close"
                AddHandler .Click, AddressOf Continue_Click
            End With
            With _Panel
                .Controls.Add(_Continue)
                .ResumeLayout()
            End With
        ' The stack panel goes into Panel2 with its children already added, where its Fill dock
        ' makes it the pane's full size.
        Me.Panel2.Controls.Add(_Panel)
    End Sub
#Region "Events that are exposed by this control"
    ''' <summary>
    ''' Events carry no arguments, so handlers cannot tell which instance raised them; the public
    ''' *_Click methods can also be called directly to raise the matching event.
    ''' </summary>
    Public Event LoadFiles()
    Public Sub LoadFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent LoadFiles()
    End Sub

    Public Event Help()
    Public Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Help()
    End Sub

    ''' <summary>
    ''' Changing the table's Visible state makes the stack panel lay out again, moving More Options
    ''' under the table or back under Help, and the label switches to describe what the next click
    ''' will do.
    ''' </summary>
    Public Sub MoreOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With _MoreOptionsPanel
            If .Visible Then
                .Visible = False
                _MoreOptions.Text = "More Options »"
            Else
                .Visible = True
                _MoreOptions.Text = "« Hide Options"
            End If
        End With
    End Sub

    Public Event Preferences()
    Public Sub Preferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Preferences()
    End Sub

    Public Event RunModel()
    Public Sub RunModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent RunModel()
    End Sub

    Public Event SwitchView()
    Public Sub SwitchView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent SwitchView()
    End Sub

    ''' <summary>
    ''' Button1 is the class's DefaultEvent, so double-clicking the control in the designer creates
    ''' a handler for this event.
    ''' </summary>
    Public Event Button1()
    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Button1()
    End Sub
    ''' <summary>
    ''' Custom buttons 2 to 4 follow the same pattern; a click can happen only while the button's
    ''' Visible property is True and the options table is shown.
    ''' </summary>
    Public Event Button2()
    Public Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Button2()
    End Sub
    Public Event Button3()
    Public Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Button3()
    End Sub
    Public Event Button4()
    Public Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Button4()
    End Sub

    Public Event SaveFiles()
    Public Sub SaveFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent SaveFiles()
    End Sub

    Public Sub Continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hides the form holding this control instead of closing it, so the form and its state
        ' remain for a later Show; the control must sit inside a top-level control or
        ' TopLevelControl is Nothing.
        Me.TopLevelControl.Hide()
    End Sub
#End Region
End Class
