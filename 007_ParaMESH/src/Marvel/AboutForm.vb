Namespace ParaMESH
Public Class AboutForm

    Private Sub AboutForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are cancelled, so the form is kept for reuse; application exit still
        ' closes it.
        If (e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub AboutForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim x As Definitions.Setting = Definitions.Store
        ' Empty configured values keep the designer defaults.
        If (x.DisplayName.Length > 0) Then
            Me.MarginedLabel2.Text = x.DisplayName
        End If
        If (x.Admin.Length > 0) Then
            Me.MarginedLabel4.Text = x.Admin
        End If
        x = Nothing
        If (Instructions.ConfigFile.Length > 0) Then
            Me.MarginedLabel6.Text = Instructions.ConfigFile
        End If
    End Sub

End Class
End Namespace
