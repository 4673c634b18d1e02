' Writes the model files to the working directory through the WRITE worker while other forms are
' disabled.
Imports ParaMESH.Definitions

Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class WorkingDirectory

            Public Shared Sub SaveFiles(Optional ByVal QuietCall As Boolean = False)
                ParaMESH.Freeze()

                Using DisplayForm As WaitForm = New WaitForm("00C04")
                    DisplayForm.Show()

                    With DisplayForm.Ext_File
                        .RunWorkerAsync(Argument:="WRITE")

                        ' The worker runs on another thread, and DoEvents keeps the WaitForm
                        ' painting while this loop waits.
                        While .IsBusy
                            Application.DoEvents()
                        End While
                    End With

                    DisplayForm.Hide()
                End Using

                ParaMESH.Unfreeze()

                ' QuietCall suppresses both the completion notice naming the directory and the
                ' offer to open the written files through OpenFiles.
                If QuietCall = False Then
                    Warning("00A14", "Directory: " & Store.WorkingDirectory)
                End If

                If QuietCall = False Then
                    If YesNo("00P12") Then
                        Operations.WorkingDirectory.OpenFiles()
                    End If
                End If
            End Sub

        End Class

    End Class
End Namespace
