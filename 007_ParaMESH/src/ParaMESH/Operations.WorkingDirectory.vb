' Working-directory helpers. The GetFileList overloads show FilesForm, optionally seeded with a
' list or dictionary of files, and return the names the user checked. OpenFiles launches each name
' from that list, and RunModel runs Instructions.RunModel between Freeze and Unfreeze.
Imports ParaMESH.Definitions

Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class WorkingDirectory

            Public Overloads Shared Function GetFileList() As List(Of String)
                Using DisplayForm As FilesForm = New FilesForm()
                    With DisplayForm
                        .ShowDialog()

                        ' CheckedFiles is read before the Using block disposes the form on return.
                        Return .CheckedFiles
                    End With
                End Using
            End Function

            Public Overloads Shared Function GetFileList(ByVal ExistingFiles As List(Of String)) As List(Of String)
                Using DisplayForm As FilesForm = New FilesForm(ExistingFiles)
                    With DisplayForm
                        .ShowDialog()

                        Return .CheckedFiles
                    End With
                End Using
            End Function

            Public Overloads Shared Function GetFileList(ByVal ExistingFiles As Dictionary(Of String, Definitions.File)) As List(Of String)
                Using DisplayForm As FilesForm = New FilesForm(ExistingFiles)
                    With DisplayForm
                        .ShowDialog()

                        Return .CheckedFiles
                    End With
                End Using
            End Function

            Public Shared Sub OpenFiles()
                For Each Name As String In GetFileList()
                    With Store
                        ' Names are relative to WorkingDirectory, and names with no file there are
                        ' skipped silently.
                        If IO.File.Exists(.WorkingDirectory & "\" & Name) Then
                            Try
                                ' Process.Start opens the file with the program the shell
                                ' associates with it. A failure only raises a warning, and the
                                ' loop moves on to the next name.
                                Process.Start(.WorkingDirectory & "\" & Name)
                            Catch ex As Exception
                                Warning("00A15", "Path: " & .WorkingDirectory & "\" & Name)
                            End Try
                        End If
                    End With
                Next
            End Sub

            Public Shared Sub RunModel()
                ParaMESH.Freeze()

                Instructions.RunModel()

                ParaMESH.Unfreeze()
            End Sub

        End Class

    End Class
End Namespace
