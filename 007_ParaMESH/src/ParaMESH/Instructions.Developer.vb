' Names the XML configuration file that Start reads and Close rewrites.
Namespace ParaMESH

Partial Public Class Instructions

    Public Shared ReadOnly Property ConfigFile() As String
        Get
            Return "ParaMESH_IO.xml"
        End Get
    End Property

End Class

End Namespace
