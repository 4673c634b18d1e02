' Loads model files from the working directory. Unless QuietCall is set, the user first picks a
' directory and may ask for sample files to be copied. A session.txt found there can be loaded
' instead, which skips the file read. Otherwise the READ worker runs behind a WaitForm while other
' forms are disabled.
Imports ParaMESH.Definitions

Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class WorkingDirectory

            Public Shared Sub LoadFiles(Optional ByVal QuietCall As Boolean = False)
                With Store

                    If QuietCall = False Then
                        If Operations.WorkingDirectory.Change(True) Then
                            If IO.Directory.Exists(.WorkingDirectory) Then
                                ' Copy never reuses an existing folder, so this ends in a new
                                ' DefaultSampleFolder-based folder rather than in the chosen
                                ' directory itself.
                                Operations.SampleFiles.Copy(.WorkingDirectory)
                            Else
                                Operations.SampleFiles.Copy()
                            End If
                        End If
                    End If

                    If IO.File.Exists(.WorkingDirectory & "\session.txt") Then
                        If YesNo("00B02", "Path: " & .WorkingDirectory) Then
                            Operations.Session.Load()
                            Exit Sub
                        End If
                    End If

                End With

                ParaMESH.Freeze()

                Using DisplayForm As WaitForm = New WaitForm("00C03")
                    DisplayForm.Show()

                    With DisplayForm.Ext_File
                        .RunWorkerAsync(Argument:="READ")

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
