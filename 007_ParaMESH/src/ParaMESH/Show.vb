' Opens ParameterOneForm modally for a single parameter control. One overload takes an
' EnhancedComboBox and one an EnhancedTextBox; the control goes to the form's constructor, and the
' form is disposed when the dialog closes.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class Fields

            Partial Public Class Show
                Partial Public Class Parameter

                    Public Overloads Shared Sub One(ByRef ComboBox As EnhancedComboBox)
                        Using DisplayForm As New ParameterOneForm(ComboBox)
                            DisplayForm.ShowDialog()
                        End Using
                    End Sub

                    Public Overloads Shared Sub One(ByRef TextBox As EnhancedTextBox)
                        Using DisplayForm As New ParameterOneForm(TextBox)
                            DisplayForm.ShowDialog()
                        End Using
                    End Sub

                End Class
            End Class

        End Class

    End Class
End Namespace
