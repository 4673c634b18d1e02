' Extends Label with two stored sets of fore color and margin, one for header use and one for
' ordinary use. A Header flag picks which set is live. ForeColor and Margin read the live slot,
' and writing them stores into that slot and passes the value to the base Label. Toggling Header
' calls PerformLayout, and the Layout handler then reassigns both properties to themselves, which
' pushes the chosen slot into the base control. GetPreferredSize also grows the height to fit
' wrapped text when the label stretches horizontally.
Imports System.Drawing
Imports System.Windows.Forms

Public Class MarginedLabel : Inherits Label
    Public Sub New()
        MyBase.New()
        ' The fields are set directly, so the base Label keeps its own ForeColor until the first
        ' layout pass copies the live slot across.
        MyClass._Header = False
        MyClass._HeaderForeColor = MyClass.DefaultHeaderForeColor
        MyClass._HeaderMargin = MyClass.DefaultHeaderMargin
        MyClass._PrivateForeColor = Control.DefaultForeColor
        MyClass._PrivateMargin = MyClass.DefaultMargin
    End Sub
#Region " Methods  Overriden "

    Protected Overridable Overloads ReadOnly Property DefaultHeaderForeColor() As Color
        Get
            Return SystemColors.InactiveCaption
        End Get
    End Property

    Protected Overridable Overloads ReadOnly Property DefaultHeaderMargin() As Padding
        Get
            With MyClass.DefaultMargin
                ' Derived from DefaultMargin, so Padding(2) gives Left 8, Top 4, Right 2 and
                ' Bottom 8.
                Return New Padding(.Left * 4, .Top * 2, .Right, .Bottom * 4)
            End With
        End Get
    End Property

    Protected Overrides ReadOnly Property DefaultMargin() As Padding
        Get
            ' Overriding this also sets the Label's starting Margin, so non-header labels begin
            ' with 2 pixels on every side.
            Return New Padding(2)
        End Get
    End Property

    ''' <summary>
    ''' This is hidden from serialization because its value is rebuilt from Header and the two color
    ''' slots.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property ForeColor() As Color
        Get
            If MyClass.Header = True Then
                Return MyClass.HeaderForeColor
            Else
                Return MyClass.PrivateForeColor
            End If
        End Get
        Set(ByVal value As Color)
            If MyClass.Header = True Then
                MyClass.HeaderForeColor = value
            Else
                MyClass.PrivateForeColor = value
            End If
            MyBase.ForeColor = value
        End Set
    End Property

    Public Overloads Overrides Sub ResetForeColor()
        If MyClass.Header = True Then
            ' Assigning through ForeColor resets both the live slot and the base Label, and leaves
            ' the other slot untouched.
            MyClass.ForeColor = MyClass.DefaultHeaderForeColor
        Else
            MyClass.ForeColor = Control.DefaultForeColor
        End If
    End Sub

    ''' <summary>
    ''' The comparison uses the current mode's default, so a header label with InactiveCaption text
    ''' counts as unchanged.
    ''' </summary>
    Private Function ShouldSerializeForeColor() As Boolean
        If MyClass.Header = True Then
            Return (MyClass.ForeColor <> MyClass.DefaultHeaderForeColor)
        Else
            Return (MyClass.ForeColor <> Control.DefaultForeColor)
        End If
    End Function
#End Region
#Region " Properties "
    ' Header
    Private _Header As Boolean
    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.Description("'True' if the label is a header.")> _
    <System.ComponentModel.DefaultValue(False)> _
    Public Property Header() As Boolean
        Get
            Return MyClass._Header
        End Get
        Set(ByVal value As Boolean)
            ' The field changes only when Definition.IsBoolean accepts the value. PerformLayout
            ' then raises Layout, so On_Layout moves the newly live slot into the base ForeColor
            ' and Margin.
            If Definition.IsBoolean(value) = True Then
                MyClass._Header = value
                MyClass.PerformLayout()
            End If
        End Set
    End Property
    ' Fore Color
    ' Header
    Private _HeaderForeColor As Color
    <System.ComponentModel.Browsable(False)> _
    Public Property HeaderForeColor() As Color
        Get
            Return MyClass._HeaderForeColor
        End Get
        Set(ByVal value As Color)
            If Not IsNothing(value) Then
                MyClass._HeaderForeColor = value
            End If
        End Set
    End Property
    Private Function ShouldSerializeHeaderForeColor() As Boolean
        Return (MyClass.HeaderForeColor <> MyClass.DefaultHeaderForeColor)
    End Function
    ' Header
    Private _HeaderMargin As Padding
    <System.ComponentModel.Browsable(False)> _
    Public Property HeaderMargin() As Padding
        Get
            Return MyClass._HeaderMargin
        End Get
        Set(ByVal value As Padding)
            If Not IsNothing(value) Then
                MyClass._HeaderMargin = value
            End If
        End Set
    End Property
    Private Function ShouldSerializeHeaderMargin() As Boolean
        Return (MyClass.HeaderMargin <> MyClass.DefaultHeaderMargin)
    End Function
    ' Margin
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Margin() As Padding
        Get
            If MyClass.Header = True Then
                Return MyClass.HeaderMargin
            Else
                Return MyClass.PrivateMargin
            End If
        End Get
        Set(ByVal value As Padding)
            If MyClass.Header = True Then
                MyClass.HeaderMargin = value
            Else
                MyClass.PrivateMargin = value
            End If
            MyBase.Margin = value
        End Set
    End Property

    ''' <summary>
    ''' A header label returns to DefaultHeaderMargin (8, 4, 2, 8 by default), and any other label
    ''' returns to Padding(2).
    ''' </summary>
    Public Sub ResetMargin()
        If MyClass.Header = True Then
            MyClass.Margin = MyClass.DefaultHeaderMargin
        Else
            MyClass.Margin = MyClass.DefaultMargin
        End If
    End Sub

    Private Function ShouldSerializeMargin() As Boolean
        If MyClass.Header = True Then
            Return (MyClass.Margin <> MyClass.DefaultHeaderMargin)
        Else
            Return (MyClass.Margin <> MyClass.DefaultMargin)
        End If
    End Function
    ' Private
    ' Fore Color
    Private _PrivateForeColor As Color
    <System.ComponentModel.Browsable(False)> _
    Public Property PrivateForeColor() As Color
        Get
            Return MyClass._PrivateForeColor
        End Get
        Set(ByVal value As Color)
            If Not IsNothing(value) Then
                MyClass._PrivateForeColor = value
            End If
        End Set
    End Property
    Private Function ShouldSerializePrivateForeColor() As Boolean
        Return (MyClass.PrivateForeColor <> Control.DefaultForeColor)
    End Function
    ' Margin
    Private _PrivateMargin As Padding
    <System.ComponentModel.Browsable(False)> _
    Public Property PrivateMargin() As Padding
        Get
            Return MyClass._PrivateMargin
        End Get
        Set(ByVal value As Padding)
            If Not IsNothing(value) Then
                MyClass._PrivateMargin = value
            End If
        End Set
    End Property
    Private Function ShouldSerializePrivateMargin() As Boolean
        Return (MyClass.PrivateMargin <> MyClass.DefaultMargin)
    End Function
#End Region
#Region " Methods "
    Public Overrides Function GetPreferredSize(ByVal ProposedSize As System.Drawing.Size) As System.Drawing.Size
        If MyClass.Text.Length > 0 Then
            ' Anchor.ToString lists flags by name, such as "Top, Left, Right". The label therefore
            ' counts as stretched when it is anchored to both sides or docked to fill.
            If MyClass.Anchor.ToString.Contains("Left") And MyClass.Anchor.ToString.Contains("Right") = True OrElse MyClass.Dock = DockStyle.Fill = True Then
                ' A zero proposed width is unconstrained, so the parent's inner width minus this
                ' label's margins is used. A parent 300 wide with padding 3 per side and margin 2
                ' per side gives 290.
                If ProposedSize.Width = 0 And IsNothing(MyClass.Parent) = False Then
                    If MyClass.Parent.Width - MyClass.Margin.Horizontal > 0 Then
                        ProposedSize.Width = MyClass.Parent.Width - MyClass.Parent.Padding.Horizontal - MyClass.Margin.Horizontal
                    End If
                End If
                ' With no usable width left, the label falls back to its single-line text width
                ' plus margins.
                If ProposedSize.Width - MyClass.Margin.Horizontal <= 0 Then
                    ProposedSize.Width = TextRenderer.MeasureText(MyClass.Text, MyClass.Font).Width + MyClass.Margin.Horizontal
                End If
                ' Lines are the wrapped height divided by the one-line height (measured with
                ' wrapping off), rounded up, then multiplied by the TextRenderer line height. For
                ' example, 39 over 13 gives 3 lines, and a line height of 15 makes 45.
                Using TextGraphics As Graphics = MyClass.CreateGraphics(), NoWrapFormat As New StringFormat(StringFormatFlags.NoWrap)
                    Return New Size( _
                    ProposedSize.Width, _
                    Convert.ToInt32( _
                    Math.Ceiling( _
                    TextGraphics.MeasureString(MyClass.Text, MyClass.Font, ProposedSize.Width).Height _
                    / TextGraphics.MeasureString( _
                    MyClass.Text, MyClass.Font, 1, NoWrapFormat).Height)) _
                    * TextRenderer.MeasureText(MyClass.Text, MyClass.Font).Height)
                End Using
            End If
        End If
        Return MyBase.GetPreferredSize(ProposedSize)
    End Function

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' Forcing a layout once the label is placed runs On_Layout, which copies the live slot
        ' values into the base Label for the first time.
        MyClass.PerformLayout()
    End Sub

    Public Sub On_Layout() Handles MyClass.Layout
        ' The self-assignment has an effect: the getter reads the slot chosen by Header, and the
        ' setter writes it back to that slot and to the base Label. The visible color and margin
        ' therefore follow the current Header value.
        MyClass.ForeColor = MyClass.ForeColor
        MyClass.Margin = MyClass.Margin
    End Sub
#End Region
End Class
