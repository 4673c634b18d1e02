' Edits the bisection algorithm's convergence value and inner and outer iteration counts. The
' constructor fills three text boxes from OSTRICH.Store. Each Validated handler writes a parsed
' value back and records its text box in OSTRICH.TextBoxList under a fixed key, which later
' constructions read back through Reset.
Namespace ParaMESH
Public Class BisectionAlgorithmPanel

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Assign custom fields for the text box controls
        With OSTRICH.TextBoxList
            ' A missing key leaves the designer's settings untouched. Reset runs before Value is
            ' assigned below, so the store's number is set last.
            If (.ContainsKey("BisectionAlgorithm.ConvergenceValue")) Then
                EnhancedTextBox1.Reset(.Item("BisectionAlgorithm.ConvergenceValue"))
            End If
            If (.ContainsKey("BisectionAlgorithm.InnerIterations")) Then
                EnhancedTextBox2.Reset(.Item("BisectionAlgorithm.InnerIterations"))
            End If
            If (.ContainsKey("BisectionAlgorithm.OuterIterations")) Then
                EnhancedTextBox3.Reset(.Item("BisectionAlgorithm.OuterIterations"))
            End If
        End With

        'Set the values of the text box controls
        With OSTRICH.Store.Algorithm.BisectionAlgorithm
            EnhancedTextBox1.Value = .ConvergenceValue.ToString
            EnhancedTextBox2.Value = .InnerIterations.ToString
            EnhancedTextBox3.Value = .OuterIterations.ToString
        End With

    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            ' Non-numeric text leaves the stored value unchanged, yet the text box is still
            ' recorded in TextBoxList below.
            If (IsNumeric(.Value)) Then OSTRICH.Store.Algorithm.BisectionAlgorithm.ConvergenceValue = Convert.ToDouble(.Value)
        End With
        OSTRICH.TextBoxList("BisectionAlgorithm.ConvergenceValue") = EnhancedTextBox1
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With EnhancedTextBox2
            ' Text that fails Definitions.IsInteger leaves InnerIterations unchanged.
            If (Definitions.IsInteger(.Value)) Then OSTRICH.Store.Algorithm.BisectionAlgorithm.InnerIterations = Convert.ToInt32(.Value)
        End With
        OSTRICH.TextBoxList("BisectionAlgorithm.InnerIterations") = EnhancedTextBox2
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        With EnhancedTextBox3
            If (Definitions.IsInteger(.Value)) Then OSTRICH.Store.Algorithm.BisectionAlgorithm.OuterIterations = Convert.ToInt32(.Value)
        End With
        OSTRICH.TextBoxList("BisectionAlgorithm.OuterIterations") = EnhancedTextBox3
    End Sub

End Class
End Namespace
