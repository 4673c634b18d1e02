''' <summary>
''' Lays out its children as a vertical stack each time the panel performs layout: bottom-anchored
''' controls are packed upward from the bottom edge, then every other visible control is packed
''' downward from the top. Each gap between neighbours is the largest of the panel's margin and the
''' two adjacent control margins. Children are ordered by TabIndex at run time and by Top in the
''' designer, and afterwards their TabIndex values are renumbered 0, 1, 2 and so on in that order.
''' Horizontal anchoring chooses left, right or full-width placement, and a control anchored both
''' top and bottom is stretched to meet the bottom stack.
''' </summary>
Public Class VerticalStackPanel
    Inherits System.Windows.Forms.Panel

#Region "Private Variables"
    Private _ControlList As New System.Collections.Generic.SortedDictionary(Of Integer, System.Windows.Forms.Control)
    Private _Graphics As System.Drawing.Graphics = Me.CreateGraphics
    Private _HolderBottom As Integer = Me.DisplayRectangle.Bottom
    Private _HolderTop As Integer = Me.DisplayRectangle.Top
    Private _Key As Integer = -1
    Private _MarginBottom As Integer = Me.Margin.Bottom
    Private _MarginTop As Integer = Me.Margin.Top
    Private _OrderedList As New System.Collections.Generic.List(Of Integer)
#End Region
#Region "Defaults"
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _Graphics IsNot Nothing Then
            _Graphics.Dispose()
            _Graphics = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected Overrides ReadOnly Property DefaultMargin() As System.Windows.Forms.Padding
        Get
            Return New Windows.Forms.Padding(5)
        End Get
    End Property
    Protected Overrides ReadOnly Property DefaultPadding() As System.Windows.Forms.Padding
        Get
            Return New Windows.Forms.Padding(5)
        End Get
    End Property
    ''' <summary>
    ''' Meaningful only after a layout pass, when _HolderTop holds the bottom edge of the lowest
    ''' top-stacked control; this is the height the top stack needs including bottom padding.
    ''' </summary>
    Public ReadOnly Property DisplayHeight() As Integer
        Get
            Return (_HolderTop + Me.Padding.Bottom)
        End Get
    End Property
#End Region
    Private Sub StackPanel_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout

        ' All working state is reset so each pass starts from the current display rectangle and
        ' margins.
        _ControlList = New System.Collections.Generic.SortedDictionary(Of Integer, System.Windows.Forms.Control)
        _HolderBottom = Me.DisplayRectangle.Bottom
        _HolderTop = Me.DisplayRectangle.Top
        _MarginBottom = Me.Margin.Bottom
        _MarginTop = Me.Margin.Top
        _OrderedList = New System.Collections.Generic.List(Of Integer)
        Dim counter As Integer

        'sort controls
        For Each child As System.Windows.Forms.Control In Me.Controls
            With child
                'use Key for sorting
                If Me.DesignMode Then
                    _Key = .Top
                Else
                    _Key = .TabIndex
                End If
            End With
            With _ControlList
                ' Duplicate keys are bumped to the next free value: keys 3, 3, 4 become 3, 4, 5,
                ' keeping the arrival order among ties.
                If .ContainsKey(_Key) Then
                    While .ContainsKey(_Key)
                        _Key += 1
                    End While
                End If
                _OrderedList.Add(_Key)
                _ControlList.Add(_Key, child)
            End With
        Next
        'sort the ordered list
        _OrderedList.Sort()

        Me.SuspendLayout()
        'interate through collection
        For counter = _OrderedList.Count - 1 To 0 Step -1
            With _ControlList(_OrderedList.Item(counter))
                If (.Visible OrElse Me.DesignMode) AndAlso .Anchor.ToString.Contains("Bottom") Then
                    If Not .Anchor.ToString.Contains("Top") Then
                        ' The gap below is the larger of this control's bottom margin and the
                        ' value carried from the control beneath, which starts at the panel's own
                        ' bottom margin.
                        If .Margin.Bottom > _MarginBottom Then _MarginBottom = .Margin.Bottom
                        _HolderBottom -= _MarginBottom + .Height
                        If Not .Anchor.ToString.Contains("Left") And .Anchor.ToString.Contains("Right") Then
                            ' Anchored right but not left: align to the right edge; any other
                            ' horizontal anchoring aligns left, and left plus right also stretches
                            ' the width.
                            .Location = New System.Drawing.Point(Me.DisplayRectangle.Right - .Width - .Margin.Right, _HolderBottom)
                        Else
                            .Location = New System.Drawing.Point(Me.DisplayRectangle.Left + .Margin.Left, _HolderBottom)
                        End If
                        If Me.Margin.Top > .Margin.Top Then
                            _MarginBottom = Me.Margin.Top
                        Else
                            _MarginBottom = .Margin.Top
                        End If
                        If .Top < _HolderBottom Then _HolderBottom = .Top
                        If .Anchor.ToString.Contains("Left") And .Anchor.ToString.Contains("Right") Then .Width = _
                            Me.DisplayRectangle.Width - .Margin.Horizontal
                    End If
                End If
            End With
        Next
        'interate through collection
        For counter = 0 To _OrderedList.Count - 1
            With _ControlList(_OrderedList.Item(counter))
                If .Visible OrElse Me.DesignMode Then
                    ' Controls anchored to Top, or not to Bottom at all, for example None, join
                    ' the top stack.
                    If .Anchor.ToString.Contains("Top") OrElse Not .Anchor.ToString.Contains("Bottom") Then
                        If .Margin.Top > _MarginTop Then _MarginTop = .Margin.Top
                        _HolderTop += _MarginTop
                        If Not .Anchor.ToString.Contains("Left") And .Anchor.ToString.Contains("Right") Then
                            .Location = New System.Drawing.Point(Me.DisplayRectangle.Right - .Width - .Margin.Right, _HolderTop)
                        Else
                            .Location = New System.Drawing.Point(Me.DisplayRectangle.Left + .Margin.Left, _HolderTop)
                        End If
                        ' Gap rule worked: with a panel margin of 5, a control with bottom margin
                        ' 1 followed by one with top margin 30 leaves 30 pixels; followed by one
                        ' with top margin 1 it leaves 5.
                        If Me.Margin.Bottom > .Margin.Bottom Then
                            _MarginTop = Me.Margin.Bottom
                        Else
                            _MarginTop = .Margin.Bottom
                        End If
                        If .Anchor.ToString.Contains("Top") And .Anchor.ToString.Contains("Bottom") Then
                            ' Stretches the control down to the top of the bottom stack, less the
                            ' current gap value.
                            .Size = New System.Drawing.Size(.Width, _HolderBottom - _MarginTop - .Top)
                        End If
                        If .Bottom > _HolderTop Then _HolderTop = .Bottom
                        If .Anchor.ToString.Contains("Left") And .Anchor.ToString.Contains("Right") Then
                            .Width = Me.DisplayRectangle.Width - .Margin.Horizontal
                        End If
                    End If
                End If
                ' Every child, hidden or not, is renumbered to its sorted position, so the next
                ' pass sees unique, contiguous keys.
                .TabIndex = counter
            End With
        Next
        Me.ResumeLayout()
    End Sub
End Class
