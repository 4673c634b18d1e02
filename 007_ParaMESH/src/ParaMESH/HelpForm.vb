' Declares a class in the ParaMESH namespace whose body adds no members.
Namespace ParaMESH
Public Class HelpForm

End Class
End Namespace
