''' <summary>
''' Offers public Read and Write routines, each taking an Environment_ID and a File_ID string.
''' </summary>
Module ParaMESH_IO


    Public Sub Read(ByVal Environment_ID As String, ByVal File_ID As String)

    End Sub

    Public Sub Write(ByVal Environment_ID As String, ByVal File_ID As String)

    End Sub


End Module
