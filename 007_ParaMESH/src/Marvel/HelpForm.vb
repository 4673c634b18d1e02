Namespace Marvel
''' <summary>
''' Has no members; all settings come from the designer file.
''' </summary>
Public Class HelpForm
End Class
End Namespace
