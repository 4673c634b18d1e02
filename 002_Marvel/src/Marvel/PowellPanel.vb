Namespace Marvel
Public Class PowellPanel
    Public Sub New()

        ' This call is required by the Windows form designer.
        InitializeComponent()

        ' Saved developer entries, keyed by setting name, are copied into each text box's entry in
        ' the environment list, which is found by the box's ID. A key that has not been saved yet
        ' leaves that entry as it is.
        With OSTRICH.Store.DeveloperList
            If .ContainsKey("Powell.MaxIterations") Then
                Definition.Store.Environment.DeveloperList(EnhancedTextBox1.ID).Reset(.Item("Powell.MaxIterations"))
            End If
            If .ContainsKey("Powell.ConvergenceVal") Then
                Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).Reset(.Item("Powell.ConvergenceVal"))
            End If
        End With

        With OSTRICH.Store.Algorithm.Powell

            ' The boxes show the current algorithm values, not the developer entries restored
            ' above.
            EnhancedTextBox1.Text = .MaxIterations.ToString
            EnhancedTextBox2.Text = .ConvergenceVal.ToString

        End With

    End Sub
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()

        Me.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)

    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated

        With EnhancedTextBox1
            ' Text that Definition.IsInteger rejects is ignored, so the previous MaxIterations
            ' value stays in force.
            If Definition.IsInteger(.Text) Then
                OSTRICH.Store.Algorithm.Powell.MaxIterations = Convert.ToInt32(.Text)
            End If
        End With

    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated

        With EnhancedTextBox2
            ' IsNumeric gates the conversion, so for text such as "abc" the stored ConvergenceVal
            ' is left unchanged.
            If IsNumeric(.Text) Then
                OSTRICH.Store.Algorithm.Powell.ConvergenceVal = Convert.ToDouble(.Text)
            End If
        End With

    End Sub

    Private Sub PowellPanel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        ' On leaving the panel, the entries go back under the same keys the constructor reads, so
        ' a newly built panel restores them.
        With Definition.Store.Environment
            OSTRICH.Store.DeveloperList("Powell.MaxIterations").Reset(.DeveloperList(EnhancedTextBox1.ID))
            OSTRICH.Store.DeveloperList("Powell.ConvergenceVal").Reset(.DeveloperList(EnhancedTextBox2.ID))
        End With

    End Sub

End Class
End Namespace
