' Two One overloads under Fields.Optimize take an EnhancedComboBox or an EnhancedTextBox by
' reference and do nothing with it.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class Fields

            Partial Public Class Optimize

                Public Shared Sub One(ByRef ComboBox As EnhancedComboBox)

                End Sub

                Public Shared Sub One(ByRef TextBox As EnhancedTextBox)

                End Sub

            End Class

        End Class

    End Class
End Namespace
