''' <summary>
''' Each of the three buttons ends by closing the form, whichever action was chosen.
''' </summary>
Public Class ParaMESH_Fields
    Public Sub RefreshText()
    End Sub

    'Provide required subroutines
    Private Sub Cmd_Continue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Continue.Click
        'Close the interface
        Me.Close()
    End Sub

    ' Add Button
    Private Sub Cmd_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Add.Click
        With Me
        End With

        'Close the interface
        Me.Close()
    End Sub

    ' Remove Button
    Private Sub Cmd_Remove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Remove.Click
        With Me
        End With

        'Close the interface
        Me.Close()
    End Sub

End Class
