' Edits GRUs from the classic window: the edit handler opens a GRU dialog for the selected summary
' row, then rebuilds the window through Populate once the dialog closes. Populate disables the
' tab, run, save and GRU buttons, clears and disables the summary grid, sets help from the stored
' flag, and calls ParaMESH_Forms.SetClassic last.
Partial Public Class ParaMESH_Classic

    Private Sub Cmd_EditGRU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_EditGRU.Click
        With Grd_GRUSummary
            ' A negative row index opens no dialog.
            If Not .CurrentCell.RowIndex < 0 Then
                Using Form_GRU = New ParaMESH_GRU
                    ' Passes a one-based position: the first row, index 0, passes 1.
                    ParaMESH_Forms.SetGRU(Form_GRU, .CurrentCell.RowIndex + 1)
                    Form_GRU.ShowDialog()
                    ' ShowDialog blocks, so the rebuild runs only after the dialog closes.
                    Populate()
                    Grd_GRUSummary.Focus()
                End Using
            End If
        End With
    End Sub

    Private Sub Cmd_AddGRU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_AddGRU.Click

    End Sub

    Private Sub Cmd_DeleteGRU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_DeleteGRU.Click

    End Sub

    Private Sub Cmd_ControlFlag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_CONTROL.Click

    End Sub

    Private Sub Cmd_OptionFlag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_OPTION.Click

    End Sub

    Private Sub Cmd_GRUIndendent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_INDEP.Click

    End Sub

    Private Sub Cmd_GridOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GRID.Click

    End Sub

    Private Sub Cmd_DependentGRU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_DEPEN.Click

    End Sub

    Public Sub Populate()


        ' Controls are reset to disabled before SetClassic runs.
        Tab_MainControl.Enabled = False
        Cmd_RunMESH.Enabled = False
        Cmd_SaveFiles.Enabled = False

        Cmd_AddGRU.Enabled = False
        Cmd_EditGRU.Enabled = False
        Cmd_DeleteGRU.Enabled = False

        If Definition.Store.ShowHelp = True Then Cmd_Help.Enabled = True Else Cmd_Help.Enabled = False

        With Grd_GRUSummary
            .Rows.Clear() : .Enabled = False
        End With
        ParaMESH_Forms.SetClassic(Me)

    End Sub

End Class
