' Creates a fresh sample folder and reads the environment's sample files into the program. It then
' makes the new folder the working directory so later writes land there, and records history.
Imports ParaMESH.Definitions

Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class SampleFiles

            Public Shared Sub Copy(Optional ByVal ToSet As String = "", Optional ByVal Count As Integer = 1)
                If ToSet = "" Then
                    ToSet = DefaultSampleFolder
                End If

                ' An existing folder is never reused. With Count 1 and both the base and "_001"
                ' taken, ToSet becomes DefaultSampleFolder_001, then DefaultSampleFolder_002, and
                ' the loop stops at the first free name. A given ToSet that exists is replaced by
                ' a name built on DefaultSampleFolder.
                Do While IO.Directory.Exists(ToSet)
                    ToSet = DefaultSampleFolder & Count.ToString("_000")
                    Count += 1
                Loop

                If IO.Directory.Exists(ToSet) = False Then
                    Try
                        IO.Directory.CreateDirectory(ToSet)
                    Catch ex As Exception
                        Warning("00A13", "Directory: " & ToSet)

                        Exit Sub
                    End Try
                End If

                ' The READ worker reads from WorkingDirectory, so it points at the sample source
                ' first and switches to the new folder only after reading.
                Store.WorkingDirectory = Store.EnvironmentList(Store.Environment).Sample

                ParaMESH.Freeze()

                Using DisplayForm As WaitForm = New WaitForm("00C06")
                    DisplayForm.Show()

                    With DisplayForm.Ext_File
                        .RunWorkerAsync(Argument:="READ")

                        While .IsBusy
                            Application.DoEvents()
                        End While
                    End With

                    Store.WorkingDirectory = ToSet
                    DisplayForm.Close()
                End Using

                ParaMESH.Unfreeze()

                SetHistory()
            End Sub

        End Class

    End Class
End Namespace
