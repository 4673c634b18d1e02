''' <summary>
''' Exposes one public Extract routine that takes a path string as input.
''' </summary>
Module ParaMESH_Package

    Public Sub Extract(ByVal Path As String)

    End Sub

End Module
