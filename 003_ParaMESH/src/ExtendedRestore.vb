Option Explicit On
''' <summary>
''' Lists a field's earlier entries, split from its colon-separated BackupValue, so the user can
''' pick one back.
''' </summary>
Public Class ExtendedRestore

    Public Sub New(ByVal EnhancedComboBox As EnhancedComboBox)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With EnhancedComboBox1
            .Items.AddRange(EnhancedComboBox.BackupValue.Split(":".ToCharArray))
        End With

    End Sub

    Public Sub New(ByVal EnhancedTextBox As EnhancedTextBox)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With EnhancedComboBox1
            .Items.AddRange(EnhancedTextBox.BackupValue.Split(":".ToCharArray))
        End With

    End Sub

    Private Sub EnhancedComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The form is hidden, not disposed, so the chosen item can still be read.
        Me.SelectNextControl(EnhancedComboBox1, True, True, True, True)
        Me.Hide()

    End Sub

End Class
