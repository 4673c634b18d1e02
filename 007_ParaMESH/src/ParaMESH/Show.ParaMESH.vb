' Opens modal dialogs for About, Preference and a single Environment. Each form is created in a
' Using block, so it is disposed once ShowDialog returns.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class ParaMESH
            Partial Public Class Show

                Public Shared Sub About()
                    Using DisplayForm As New AboutForm
                        DisplayForm.ShowDialog()
                    End Using
                End Sub

                Public Shared Sub Preference()
                    Using DisplayForm As New PreferenceForm
                        DisplayForm.ShowDialog()
                    End Using
                End Sub

                Public Class Environment

                    Public Overloads Shared Sub One(ByRef Environment As Definitions.Environment)
                        ' The one-argument form opens the environment dialog with Edit set to
                        ' False.
                        One(Environment, False)
                    End Sub

                    Public Overloads Shared Sub One(ByRef Environment As Definitions.Environment, ByVal Edit As Boolean)
                        ' Both the Environment and the Edit flag go to the form's constructor, so
                        ' the dialog decides from Edit how the environment is presented.
                        Using DisplayForm As New EnvironmentOneForm(Environment, Edit)
                            DisplayForm.ShowDialog()
                        End Using
                    End Sub

                End Class

            End Class
        End Class

    End Class
End Namespace
