' Help entry points; Online passes a web address to Process.Start, so the shell opens it with its
' default handler.
Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class ParaMESH

            Public Class Help

                Public Shared Sub Online()
                    Process.Start("http://help.paramesh.example/")
                End Sub

                Public Shared Sub Show()

                End Sub

            End Class

        End Class

    End Class
End Namespace
