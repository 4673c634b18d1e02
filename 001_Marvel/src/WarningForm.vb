' Builds a dialog that takes its icon and title from Definition.Store and stacks the given warning
' cells vertically.
Imports System.Windows.Forms

Public Class WarningForm

    Public Sub New(ByVal WarningCellList As List(Of WarningCell))

        Me.InitializeComponent()

        With Definition.Store
            Me.Icon = .Icon
            Me.Text = .Name
        End With

        With VerticalStackPanel1

            .SuspendLayout()

            ' The heading shows unless exactly one warning is given.
            MarginedLabel1.Visible = (WarningCellList.Count <> 1)
            .Controls.AddRange(WarningCellList.ToArray())

            .ResumeLayout()

        End With

    End Sub

End Class
