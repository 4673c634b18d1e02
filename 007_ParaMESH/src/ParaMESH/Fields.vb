' Runs a full verification pass: other forms are disabled, the WaitForm's Ext_Verify worker runs
' with "ALL", and the UI thread pumps messages until it finishes before the forms are re-enabled.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class Fields

            Public Shared Sub VerifyAll()
                ParaMESH.Freeze()

                Using DisplayForm As WaitForm = New WaitForm("00C07")
                    DisplayForm.Show()

                    With DisplayForm.Ext_Verify
                        .RunWorkerAsync(Argument:="ALL")

                        While .IsBusy
                            Application.DoEvents()
                        End While
                    End With

                    DisplayForm.Hide()
                End Using

                ParaMESH.Unfreeze()
            End Sub

        End Class

    End Class
End Namespace
