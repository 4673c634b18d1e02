' Boolean checks for whether a file the current setup depends on is present, with every setting
' read from Store. Help and RunModel look the current Environment up in EnvironmentList. Optimize
' and RunModel test the SelectedOptimize file.
Imports ParaMESH.PlugIns

Namespace ParaMESH
    Partial Public Class Operations

        Partial Public Class ParaMESH
            Partial Public Class Exists

                Public Shared Function Help() As Boolean
                    With Store
                        If .EnvironmentList.ContainsKey(.Environment) Then
                            Return IO.File.Exists(.EnvironmentList(.Environment).Help)
                        Else
                            ' When the environment is unknown, the warning is shown and the
                            ' function ends without a Return, so it yields False.
                            Warning("00B06")
                        End If
                    End With
                End Function

                Public Shared Function Optimize() As Boolean
                    With Store
                        ' With Optimize set but the file missing, control falls out of the If and
                        ' the function returns the default False.
                        If .Optimize Then
                            If IO.File.Exists(.SelectedOptimize) Then
                                Return True
                            End If
                        Else
                            Return False
                        End If
                    End With
                End Function

                Public Shared Function RunModel() As Boolean
                    With Store
                        ' A selected optimize file with a listed extension, present on disk and
                        ' reported by its plug-in as IsRunModel, is enough; otherwise the
                        ' environment's executable must exist in the working directory.
                        If .ExtensionList(Definitions.ExtensionType.Optimize).Contains(Store.SelectedOptimize) And IO.File.Exists(.SelectedOptimize) Then
                            If PlugIns.Calls.Optimize.IsRunModel(.SelectedOptimize) Then
                                Return True
                            End If
                        End If

                        If Not .EnvironmentList.ContainsKey(.Environment) Then
                            Return False
                        End If

                        Return IO.File.Exists(.WorkingDirectory & "\" & .EnvironmentList(.Environment).Executable)
                    End With
                End Function

            End Class

        End Class

    End Class
End Namespace
