' Moves the recovery file named by RestoreFile into a directory the user picks, replacing any file
' of that name already there.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class Restore

            Public Shared Sub Move()
                Using DisplayForm As New DirectoryForm
                    With DisplayForm.Ext_BrowseDirectory
                        .Description = "Browse to the directory where ParaMESH will save the recovered session.  Any existing session file will be overwritten."
                        .RootFolder = System.Environment.SpecialFolder.Desktop
                        .ShowDialog()

                        ' If the chosen path is not an existing directory, nothing is moved.
                        If IO.Directory.Exists(.SelectedPath) Then
                            Dim Target As String = .SelectedPath & "\" & RestoreFile
                            ' The full-path comparison skips the delete when the target is the
                            ' source itself, since deleting it would remove the file before the
                            ' move.
                            If IO.File.Exists(Target) AndAlso Not String.Equals(IO.Path.GetFullPath(Target), IO.Path.GetFullPath(RestoreFile), StringComparison.OrdinalIgnoreCase) Then IO.File.Delete(Target)
                            IO.File.Move(RestoreFile, Target)
                        End If
                    End With
                End Using
            End Sub

        End Class

    End Class
End Namespace
