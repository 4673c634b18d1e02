' Shows a help page with print and continue buttons, and flips the shared
' Definition.Store.ShowHelp flag. The flag is False from when the form is first shown until it
' closes. Continue closes the form, and closing sets the flag back to True.
Partial Public Class ParaMESH_Help


    Private Sub ParaMESH_Help_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Definition.Store.ShowHelp = True

    End Sub

    Private Sub ParaMESH_Help_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Definition.Store.ShowHelp = False

    End Sub

    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click

        Box_Browser.ShowPrintDialog()

    End Sub

    Private Sub Cmd_Continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Continue.Click

        Me.Close()

    End Sub



End Class
