' Application-wide control. Start and the Close overloads run configuration work on the WaitForm's
' Ext_Configuration worker. Freeze and Unfreeze disable and re-enable the other open forms around
' long tasks. Close() asks about saving only once Start, Save and a non-empty WorkingDirectory are
' all set.
Namespace ParaMESH
    Partial Public Class Operations

        Public Class ParaMESH
            Public Overloads Shared Function Close() As Boolean
                With Store
                    ' If any of the three is false, the function returns the default False without
                    ' asking.
                    If .WorkingDirectory.Length > 0 And .Save And .Start Then
                        Return YesNo("00B08")
                    End If
                End With
            End Function

            Public Overloads Shared Sub Close(ByVal Restart As Boolean)
                Using DisplayForm As WaitForm = New WaitForm(Store.MessageList("00C05").Message)
                    DisplayForm.Show()

                    With DisplayForm.Ext_Configuration
                        .RunWorkerAsync(Argument:="CLOSE")

                        While .IsBusy
                            Application.DoEvents()
                        End While
                    End With

                    DisplayForm.Close()
                End Using

                If Restart Then
                    If YesNo("00B17") Then
                        ' With Save cleared, Close() no longer asks the save question, because its
                        ' condition needs Save.
                        Store.Save = False

                        Application.Restart()
                    End If
                End If
            End Sub

            Public Shared Sub CloseForms()
                With Application.OpenForms
                    ' Walking backward keeps the indices valid as closed forms leave OpenForms.
                    ' The bounds check covers a close that removes more than one form at once.
                    For i = .Count - 1 To 0 Step -1
                        If i >= .Count Then
                            Continue For
                        End If

                        .Item(i).Close()
                    Next
                End With
            End Sub

            Public Shared Sub Freeze()
                For Each frm As Form In Application.OpenForms
                    ' Borderless forms and WaitForms stay enabled, so the wait window keeps
                    ' responding while the rest are locked.
                    If frm.FormBorderStyle <> FormBorderStyle.None And TypeOf frm Is WaitForm = False Then
                        frm.Enabled = False
                    End If
                Next
            End Sub

            Public Shared Sub Start()
                ' Set before configuration runs, because Close() offers to save only when Start is
                ' true.
                Store.Start = True

                Using DisplayForm As WaitForm = New WaitForm("Please wait while ParaMESH is configured...")
                    DisplayForm.Show()

                    With DisplayForm.Ext_Configuration
                        .RunWorkerAsync(Argument:="START")

                        While .IsBusy
                            Application.DoEvents()
                        End While
                    End With

                    DisplayForm.Close()
                End Using
            End Sub

            Public Shared Sub Unfreeze()
                For Each frm As Form In Application.OpenForms
                    ' Every disabled form is re-enabled, including any disabled by something other
                    ' than Freeze.
                    If frm.Enabled = False Then
                        frm.Enabled = True
                    End If
                Next
            End Sub
        End Class

    End Class
End Namespace
