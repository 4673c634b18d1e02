Namespace Marvel
Public Class SteepestDescentPanel
    Public Sub New()

        ' This call is required by the Windows form designer.
        InitializeComponent()

        ' Here box 1 holds ConvergenceVal and box 2 holds MaxIterations, the reverse of the Powell
        ' panel. The keys, the displayed values and the handlers must stay paired in this order.
        With OSTRICH.Store.DeveloperList
            If .ContainsKey("SteepestDescent.ConvergenceVal") Then
                ' An existing saved entry replaces the environment entry found by the box's ID,
                ' and a missing key leaves that entry untouched.
                Definition.Store.Environment.DeveloperList(EnhancedTextBox1.ID).Reset(.Item("SteepestDescent.ConvergenceVal"))
            End If
            If .ContainsKey("SteepestDescent.MaxIterations") Then
                Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).Reset(.Item("SteepestDescent.MaxIterations"))
            End If
        End With

        With OSTRICH.Store.Algorithm.SteepestDescent
            EnhancedTextBox1.Text = .ConvergenceVal.ToString
            EnhancedTextBox2.Text = .MaxIterations.ToString
        End With

    End Sub
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()

        Me.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)

    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated

        With EnhancedTextBox1
            ' Non-numeric text is ignored, and the stored ConvergenceVal keeps its previous value.
            If IsNumeric(.Text) Then
                OSTRICH.Store.Algorithm.SteepestDescent.ConvergenceVal = Convert.ToDouble(.Text)
            End If
        End With

    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated

        With EnhancedTextBox2
            ' Text that Definition.IsInteger rejects leaves MaxIterations as it was, because the
            ' conversion runs only after this check.
            If Definition.IsInteger(.Text) Then
                OSTRICH.Store.Algorithm.SteepestDescent.MaxIterations = Convert.ToInt32(.Text)
            End If
        End With

    End Sub

    Private Sub SteepestDescentPanel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        ' Copies the entries back under the keys the constructor reads, so the next panel built
        ' restores them.
        With Definition.Store.Environment
            OSTRICH.Store.DeveloperList("SteepestDescent.ConvergenceVal").Reset(.DeveloperList(EnhancedTextBox1.ID))
            OSTRICH.Store.DeveloperList("SteepestDescent.MaxIterations").Reset(.DeveloperList(EnhancedTextBox2.ID))
        End With

    End Sub

End Class
End Namespace
