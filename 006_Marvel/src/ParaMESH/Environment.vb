' Plugs ParaMESH into the shared Store. Definition fills in the display name of the "ParaMESH_NE"
' environment entry and the texts of three messages. MainForm empties the working directory and
' then shows the main form modally until it is closed.
Imports ParaMESH.Definitions
Imports System.Windows.Forms

Namespace ParaMESH
Public Class Environment
    Inherits PlugIns.Environment

    Sub MainForm()
        Store.WorkingDirectory = ""
        Using Dialog As New MainForm
            Dialog.ShowDialog()
        End Using
    End Sub

    Sub Definition()

        With Store.EnvironmentList("ParaMESH_NE")
            .DisplayName = "Define New Environment..."
            .SupportsClassic = True
        End With

        With Store
            .MessageList("NL-01").Message = "The fields may not be displayed or saved properly if the background text is not preserved.  Do you wish to continue?"
            ' The product name is read from the running application, so the message names
            ' whichever program hosts it.
            .MessageList("NL-02").Message = "Users will be allowed to select this environment when " & Application.ProductName & " is started, or when a new working directory is loaded."
            .MessageList("NL-03").Message = "Choosing a new working directory will reset your file selection.  Your changes will be lost.  Do you wish to continue?"
        End With
    End Sub

    Sub Read()

    End Sub

    Sub RunModel()

    End Sub

    Sub Write()

    End Sub
End Class
End Namespace
