Imports ParaMESH.Definitions

''' <summary>
''' Shows the warning dialog for multiple cells. Do not create directly.
''' </summary>
Public Class WarnManyForm

    ''' <summary>
    ''' Create a new instance of ParaMESH.WarnManyForm. Do not create directly.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Give Icon and Title
    ''' </summary>
    Private Sub WarnManyForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Set on Shown, so the settings replace the designer's icon and title and reflect their
        ' values when the dialog appears.
        With Store
            Me.Icon = .Icon
            Me.Text = .DisplayName
        End With
    End Sub

End Class
