Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class Restore

            Public Shared Sub Move()
                Using DisplayForm As New DirectoryForm
                    With DisplayForm.Ext_BrowseDirectory
                        .Description = "Browse to the directory where ParaMESH will save the recovered session.  Any existing session file will be overwritten."
                        .RootFolder = System.Environment.SpecialFolder.Desktop
                        .ShowDialog()

                        ' A file is moved only when the chosen path is an existing folder.
                        If IO.Directory.Exists(.SelectedPath) Then
                            ' RestoreFile is joined to the folder as given, so it must be a bare
                            ' file name resolved against the current directory.
                            IO.File.Move(RestoreFile, .SelectedPath & "\" & RestoreFile)
                        End If
                    End With
                End Using
            End Sub

        End Class

    End Class
End Namespace
