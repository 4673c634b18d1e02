' Stand-in for the ParaMESH update installer (ParaMESH_Update.<ver>.exe, served from this folder).
' The launcher (008) runs it in the install folder and waits; like an update, it leaves the new
' version in the install folder's ParaMESH_Start.txt.
Module Update
    Sub Main()
        IO.File.WriteAllText("ParaMESH_Start.txt", "1.4" & vbCrLf)
    End Sub
End Module
