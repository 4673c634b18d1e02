''' <summary>
''' A status line of a form: a label naming the work under way and a bar showing its progress.
''' Set shows it, Progress moves the bar, and Reset hides it again.
''' </summary>
<System.ComponentModel.ToolboxItem(True)> _
Public Class ProgressCell
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label1 As New MarginedLabel
    Friend WithEvents ProgressBar1 As New ProgressBar

    Public Sub New()
        With Label1
            .AutoSize = True
            .Dock = DockStyle.Left
        End With
        With ProgressBar1
            .Dock = DockStyle.Fill
            .MarqueeAnimationSpeed = 50
        End With
        Me.Controls.Add(ProgressBar1)
        Me.Controls.Add(Label1)
    End Sub

    ''' <summary>
    ''' Percent done, from 0 to 100; values outside are clipped.
    ''' </summary>
    Public Property Progress() As Integer
        Get
            Return ProgressBar1.Value
        End Get
        Set(ByVal value As Integer)
            ProgressBar1.Value = Math.Max(0, Math.Min(100, value))
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Without a style the bar runs as a marquee, for work whose length is unknown.
    ''' </summary>
    Public Overloads Sub [Set](ByVal Text As String)
        [Set](Text, ProgressBarStyle.Marquee)
    End Sub
    Public Overloads Sub [Set](ByVal Text As String, ByVal Style As ProgressBarStyle)
        Label1.Text = Text
        With ProgressBar1
            .Style = Style
            .Value = 0
        End With
        Me.Visible = True
        Me.Refresh()
    End Sub

    Public Sub Reset()
        Label1.Text = ""
        ProgressBar1.Value = 0
        Me.Visible = False
    End Sub
End Class
