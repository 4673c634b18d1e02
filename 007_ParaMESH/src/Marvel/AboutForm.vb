Namespace Marvel
Public Class AboutForm

    Private Sub AboutForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A user close of a modeless form is cancelled and the form hidden, so it is kept for reuse.
        ' Shown as a dialog (Show.About) it closes, as Mono does not end a dialog hidden here;
        ' application exit still closes it.
        If (e.CloseReason = CloseReason.UserClosing) AndAlso Not Me.Modal Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub AboutForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim x As Definition.Setting = Definition.Store
        ' Empty configured values keep the designer defaults.
        If (x.Name.Length > 0) Then
            Me.MarginedLabel2.Text = x.Name
        End If
        If (x.Administrator.Length > 0) Then
            Me.MarginedLabel4.Text = x.Administrator
        End If
        x = Nothing
        If (Instruction.ConfigFile.Length > 0) Then
            Me.MarginedLabel6.Text = Instruction.ConfigFile
        End If
    End Sub

End Class
End Namespace
