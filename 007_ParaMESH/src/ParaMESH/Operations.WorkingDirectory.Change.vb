' Shows DirectoryForm modally. The parameterless overload hides EnhancedCheckbox1 first. The other
' leaves it visible and returns whether it was checked, which LoadFiles uses to decide whether to
' copy sample files.
Imports ParaMESH.Definitions

Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class WorkingDirectory

            Public Overloads Shared Sub Change()
                Using DisplayForm As DirectoryForm = New DirectoryForm()
                    With DisplayForm
                        .EnhancedCheckbox1.Visible = False
                        .ShowDialog()
                    End With
                End Using
            End Sub

            Public Overloads Shared Function Change(ByRef Sample As Boolean) As Boolean
                Using DisplayForm As DirectoryForm = New DirectoryForm()
                    With DisplayForm
                        .ShowDialog()

                        ' The checkbox state is read before leaving the Using block disposes the
                        ' form.
                        Return .EnhancedCheckbox1.Checked
                    End With
                End Using
            End Function

        End Class

    End Class
End Namespace
