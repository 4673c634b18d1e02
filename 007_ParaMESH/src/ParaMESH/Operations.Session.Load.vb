' Loads a saved session: other forms are disabled, the Ext_Configuration worker runs with
' "LOADSESSION", and DoEvents keeps the UI alive until it is done, then the forms are re-enabled.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class Session

            Public Shared Sub Load()
                ParaMESH.Freeze()

                Using DisplayForm As WaitForm = New WaitForm("00C09")
                    DisplayForm.Show()

                    With DisplayForm.Ext_Configuration
                        .RunWorkerAsync(Argument:="LOADSESSION")

                        While .IsBusy
                            Application.DoEvents()
                        End While
                    End With

                    DisplayForm.Close()
                End Using

                ParaMESH.Unfreeze()
            End Sub

        End Class

    End Class
End Namespace
