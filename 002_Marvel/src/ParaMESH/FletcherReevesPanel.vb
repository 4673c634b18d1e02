' Panel that edits the Fletcher-Reeves convergence value and iteration limit held in
' OSTRICH.Store.Algorithm.FletcherReeves. On construction each box is handed to Reset with any box
' previously registered under its key in OSTRICH.TextBoxList, then shown the stored value;
' validation writes parsed text back to the store and registers the box under that key.
Namespace ParaMESH
Public Class FletcherReevesPanel

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With OSTRICH.TextBoxList
            If (.ContainsKey("FletcherReeves.ConvergenceVal") = True) Then
                Me.EnhancedTextBox1.Reset(.Item("FletcherReeves.ConvergenceVal"))
            End If

            If (.ContainsKey("FletcherReeves.MaxIterations") = True) Then
                Me.EnhancedTextBox2.Reset(.Item("FletcherReeves.MaxIterations"))
            End If
        End With

        ' Runs after the Reset calls, so the stored settings overwrite whatever Value those calls
        ' left.
        With OSTRICH.Store.Algorithm.FletcherReeves
            Me.EnhancedTextBox1.Value = .ConvergenceVal.ToString
            Me.EnhancedTextBox2.Value = .MaxIterations.ToString
        End With
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With Me.EnhancedTextBox1
            ' Non-numeric text leaves the stored value unchanged, yet the box is still registered
            ' below.
            If (IsNumeric(.Value) = True) Then
                OSTRICH.Store.Algorithm.FletcherReeves.ConvergenceVal = Convert.ToDouble(.Value)
            End If
            OSTRICH.TextBoxList("FletcherReeves.ConvergenceVal") = Me.EnhancedTextBox1
        End With
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With Me.EnhancedTextBox2
            ' The store is updated only when IsInteger accepts the text.
            If (IsInteger(.Value) = True) Then
                OSTRICH.Store.Algorithm.FletcherReeves.MaxIterations = Convert.ToInt32(.Value)
            End If
            OSTRICH.TextBoxList("FletcherReeves.MaxIterations") = Me.EnhancedTextBox2
        End With
    End Sub


End Class
End Namespace
