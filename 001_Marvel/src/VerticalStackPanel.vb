' A WinForms panel that stacks its child controls vertically and resizes them to fit. On each
' layout, children are sorted by TabIndex, or by Top in design mode. Bottom-anchored children
' without Top are placed upward from the bottom edge. The others go downward from the top, and a
' child anchored both Top and Bottom fills the gap between. Children anchored Left and Right are
' stretched to the panel's width, and their height is recomputed for wrapped text. Each child's
' Layout event is hooked to resize it again.
Imports System.Drawing
Imports System.Windows.Forms
Public Class VerticalStackPanel
    Inherits Panel
    ''' <summary>
    ''' Keyed by child Name and filled only in design mode, it keeps each child's AutoSize as it was
    ''' when added, because layout may switch AutoSize off; removal restores it.
    ''' </summary>
    Private _ChildControlList As Dictionary(Of String, ChildControl)
    ''' <summary>
    ''' Set when CreateGraphics in On_Size makes this panel's window before its parent has one.
    ''' Mono keeps such a window out of sight if the panel was hidden, so it is made again when
    ''' the panel is set visible.
    ''' </summary>
    Private _Orphaned As Boolean = False
    Public Sub New()
        MyBase.New
        Me._ChildControlList = New Dictionary(Of String, ChildControl)
    End Sub
#Region "Overrides"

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
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        ' The flag is cleared before RecreateHandle, so the handle is rebuilt once, and only after
        ' the parent has a handle of its own.
        If value AndAlso _Orphaned AndAlso Not IsNothing(Me.Parent) AndAlso Me.Parent.IsHandleCreated Then _Orphaned = False : Me.RecreateHandle()
    End Sub
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' A stack nested in another stack drops the default 5-pixel margin and padding, so it sits
        ' flush with its parent.
        If TypeOf MyBase.Parent Is VerticalStackPanel Then
            MyBase.Margin = New Padding(0)
            MyBase.Padding = New Padding(0)
        End If
    End Sub
    Private Sub On_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles MyBase.ControlAdded
        Dim xControl As Control = e.Control
        If MyBase.DesignMode Then
            ' Indexer assignment, so a second child with the same Name overwrites the entry rather
            ' than throwing.
            Me._ChildControlList(xControl.Name) = New ChildControl(xControl.AutoSize)
        End If
        ' When the child lays itself out, On_Size runs again and keeps its width in step with this
        ' panel.
        AddHandler xControl.Layout, AddressOf Me.On_Size
        xControl = Nothing
    End Sub
    Private Sub On_ControlRemoved(ByVal sender As Object, ByVal e As ControlEventArgs) Handles MyBase.ControlRemoved
        Dim xControl As Control = e.Control
        RemoveHandler xControl.Layout, AddressOf Me.On_Size
        If MyBase.DesignMode And Me._ChildControlList.ContainsKey(xControl.Name) Then
            xControl.AutoSize = Me._ChildControlList(xControl.Name).AutoSize
            Me._ChildControlList.Remove(xControl.Name)
        End If
        xControl = Nothing
    End Sub
    Private Sub On_Layout() Handles MyBase.Layout
        ' xKey later serves as the running top marker, and xLoopPos as the bottom marker.
        Dim xKey, xValue, xOffset, xLoopPos As Integer
        Dim xLocationTable As New Dictionary(Of Integer, Control)
        Dim xIndexTable As New List(Of Integer)
        For Each xControl As Control In Me.Controls
            xKey = -1
            With xControl
                If Me.DesignMode Then
                    xKey = .Top
                Else
                    xKey = .TabIndex
                End If
            End With
            With xLocationTable
                ' Equal keys are bumped to the next free one. E.g. two children with TabIndex 3
                ' give keys 3 and 4, in Controls order.
                If .ContainsKey(xKey) Then
                    Do While .ContainsKey(xKey) : xKey += 1 : Loop
                End If
                xLocationTable.Add(xKey, xControl)
                xIndexTable.Add(xKey)
            End With
        Next
        Me.SuspendLayout()
        With xIndexTable
            .Sort()
            ' Descending order, so the bottom pass starts from the last child.
            .Reverse()
        End With
        ' xOffset is the gap before the next child, the larger of the two facing margins. E.g. a
        ' previous Margin.Top of 5 and a current Margin.Bottom of 8 give a gap of 8.
        xOffset = Me.Padding.Bottom
        xLoopPos = -1
        With Me.DisplayRectangle
            xLoopPos = .Y + .Height
        End With
        For Each xValue In xIndexTable
            With xLocationTable(xValue)
                ' AndAlso binds tighter than OrElse. A child is skipped when it is hidden outside
                ' design mode, or when it is not bottom-anchored. Children anchored Top and Bottom
                ' also pass through here unplaced.
                If Not .Visible AndAlso Not Me.DesignMode OrElse Not .Anchor.ToString.Contains("Bottom") Then
                    Continue For
                ElseIf Not .Anchor.ToString.Contains("Top") AndAlso .Anchor.ToString.Contains("Bottom") Then
                    If .Margin.Bottom > xOffset Then xOffset = .Margin.Bottom
                    xLoopPos -= xOffset
                    Me.On_Set(xLocationTable(xValue), xLoopPos, True)
                    xOffset = .Margin.Top
                End If
            End With
        Next
        ' xLoopPos becomes the lowest line a fill child may reach, allowing for the last bottom
        ' child's top margin.
        xLoopPos -= xOffset
        xIndexTable.Reverse()
        xOffset = Me.Padding.Top
        xKey = Me.DisplayRectangle.Y
        For Each xValue In xIndexTable
            With xLocationTable(xValue)
                If Not .Visible AndAlso Not Me.DesignMode Then
                    Continue For
                ' Children anchored Top, or with neither Top nor Bottom (such as None), are placed
                ' downward.
                ElseIf .Anchor.ToString.Contains("Top") OrElse Not .Anchor.ToString.Contains("Bottom") Then
                    If .Margin.Top > xOffset Then xOffset = .Margin.Top
                    ' For a fill child, On_Set advances xKey by the child's old height, so that
                    ' height is taken off again. The child then spans down to xLoopPos. E.g. a top
                    ' of 50 and an xLoopPos of 300 give a height of 250. With no room left, it
                    ' takes its preferred height.
                    If .Anchor.ToString.Contains("Top") And .Anchor.ToString.Contains("Bottom") Then
                        If .AutoSize Then .AutoSize = False
                        xKey += xOffset
                        Me.On_Set(xLocationTable(xValue), xKey)
                        xKey -= .Height
                        If xLoopPos > xKey Then
                            .Height = xLoopPos - xKey
                        Else
                            .Height = .PreferredSize.Height
                        End If
                        xKey += .Height
                    Else
                        xKey += xOffset
                        Me.On_Set(xLocationTable(xValue), xKey)
                        xOffset = .Margin.Bottom
                    End If
                End If
            End With
            ' In design mode the sorted position becomes the TabIndex, so the order set by Top
            ' carries over to run time.
            If Me.DesignMode Then xLocationTable(xValue).TabIndex = xIndexTable.IndexOf(xValue)
        Next
        ' Reset is called only when this panel is in a SplitterPanel, the form's first control is
        ' a StandardSplitContainer, and its FormSize is true.
        If TypeOf Me.Parent Is SplitterPanel And _
            TypeOf Me.TopLevelControl Is Form AndAlso _
            DirectCast(Me.TopLevelControl, Form).Controls.Count > 0 AndAlso _
            TypeOf DirectCast(Me.TopLevelControl, Form).Controls(0) Is StandardSplitContainer AndAlso _
            DirectCast(DirectCast(Me.TopLevelControl, Form).Controls(0), StandardSplitContainer).FormSize Then
            DirectCast(DirectCast(Me.TopLevelControl, Form).Controls(0), StandardSplitContainer).Reset()
        End If
        Me.ResumeLayout()

    End Sub
    Private Sub On_Set(ByRef Control As Control, ByRef Marker As Integer)
        Me.On_Set(Control, Marker, False)
    End Sub
    ''' <summary>
    ''' Marker is ByRef. Placing downward, it ends below the child. Placing upward, it is first
    ''' moved up by the child's height, so it marks the child's top. Stretching comes first, so the
    ''' height is final before positioning.
    ''' </summary>
    Private Sub On_Set(ByRef Control As Control, ByRef Marker As Integer, Reverse As Boolean)
        With Control
            If .Anchor.ToString.Contains("Left") And .Anchor.ToString.Contains("Right") Then
                ' Non-panels lose AutoSize so the set width holds. Panels keep AutoSize and are
                ' held by their Minimum and Maximum sizes instead.
                If .AutoSize And Not TypeOf Control Is Panel Then .AutoSize = False
                Me.On_Size(Control)
            End If
            If Reverse Then Marker -= .Height
            If .Anchor.ToString.Contains("Left") Then
                .Location = New Point(Me.DisplayRectangle.Left + .Margin.Left, Marker)
            Else
                .Location = New Point(Me.DisplayRectangle.Right - .Width - .Margin.Right, Marker)
            End If
            If Not Reverse Then Marker += .Height
        End With

    End Sub
    Private Sub On_Size(ByVal sender As Object, ByVal e As LayoutEventArgs)
        If TypeOf sender Is Control Then
            Me.On_Size(DirectCast(sender, Control))
        End If
    End Sub
    Private Sub On_Size(ByVal Control As Control)
        Dim xValue As Integer
        With Control
            If .Anchor.ToString.Contains("Left") _
                And .Anchor.ToString.Contains("Right") _
                And TypeOf Control Is Panel Then

                ' E.g. width 200, padding 5 and 5, margin 3 and 3 gives 184. The width is held
                ' there, so that an auto-sized panel cannot take another width under Mono and
                ' set off this layout again.
                xValue = Me.DisplayRectangle.Width - Me.Padding.Horizontal - .Margin.Horizontal
                ' MaximumSize is cleared first, so an older, smaller maximum cannot clamp the new
                ' MinimumSize. A height of 0 leaves the height unbounded.
                .MaximumSize = Size.Empty
                .MinimumSize = New Size(xValue, 0)
                .MaximumSize = New Size(xValue, 0)
                .Width = xValue
                If Not TypeOf Control Is TableLayoutPanel Then
                    ' A TableLayoutPanel keeps its own height.
                    .Height = .PreferredSize.Height
                End If
            ElseIf .Anchor.ToString.Contains("Left") _
                And .Anchor.ToString.Contains("Right") Then

                .Width = Me.DisplayRectangle.Width - Me.Padding.Horizontal - .Margin.Horizontal
                xValue = .PreferredSize.Height
                If .Text.Length > 0 Then
                    ' Read by SetVisibleCore, which rebuilds the handle later.
                    If Not Me.IsHandleCreated AndAlso (IsNothing(Me.Parent) OrElse Not Me.Parent.IsHandleCreated) Then _Orphaned = True
                    Using xGraphics As Graphics = Me.CreateGraphics(), xFormat As New StringFormat(StringFormatFlags.NoWrap)
                        ' Line count is the wrapped height divided by the height of one unwrapped
                        ' line, rounded up, times the line height from TextRenderer. E.g. 45
                        ' divided by 15 gives 3 lines, and 3 times 16 gives 48.
                        xValue = Convert.ToInt32(System.Math.Ceiling(xGraphics.MeasureString(.Text, .Font, .Width).Height / xGraphics.MeasureString(.Text, .Font, 1, xFormat).Height)) * TextRenderer.MeasureText(.Text, .Font).Height
                    End Using
                    ' The height never falls below PreferredSize. E.g. 48 against a preferred 60
                    ' becomes 60.
                    If xValue < .PreferredSize.Height Then
                        xValue += .PreferredSize.Height - xValue
                    End If
                End If
                .Height = xValue 'recalculate because of word wrap
            Else
                ' Other children take their preferred size, with each dimension set only when it
                ' is positive.
                If .PreferredSize.Width > 0 Then .Width = .PreferredSize.Width
                If .PreferredSize.Height > 0 Then .Height = .PreferredSize.Height
            End If
        End With
    End Sub
    ''' <summary>
    ''' Holds the AutoSize value to restore when a child leaves the panel in design mode.
    ''' </summary>
    Private Class ChildControl
        Public AutoSize As Boolean = False
        Public Sub New(ByVal AutoSize As Boolean)
            Me.AutoSize = AutoSize
        End Sub
    End Class
#End Region
End Class
