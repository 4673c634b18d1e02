' Decides whether a form close should be cancelled, asking the user to confirm only for a
' user-initiated close in a started, saveable session with a working directory set.
Imports System.Windows.Forms

Namespace ParaMESH

Public Class OldInstructions

    '*************************************************************************
    ' Methods
    '*************************************************************************

    '** Verify closing.
    Public Shared Function StopClosing(ByVal CloseReason As CloseReason) As Boolean
        ' And does not short-circuit, so all four conditions are evaluated; Save is set to True by
        ' Instructions.Close.
        If CloseReason = CloseReason.UserClosing And Not Definitions.Store.WorkingDirectory.Length = 0 And Definitions.Store.Save And Definitions.Store.Start Then
            If Calls.YesNo("00B08", False) Then
                Return False
            Else
                ' True cancels the close; when any condition fails, the function reaches its end
                ' and returns False, the Boolean default, so closing proceeds.
                Return True
            End If
        End If
    End Function

    '*************************************************************************
    ' Sub methods
    '*************************************************************************

    '** Change the view to grid or text.
    Public Sub SwitchView(ByVal Obj_Owner As Control)
    End Sub

    Public Sub LoadDeveloper(ByVal File_ID As String)
    End Sub

    Public Sub LoadFields(ByVal Field_ID As String, ByVal Obj_Field As List(Of String), Optional ByVal Compact As Boolean = False)
    End Sub

End Class

End Namespace
