' Keeps two text boxes in step with the steepest-descent settings in
' OSTRICH.Store.Algorithm.SteepestDescent. The constructor restores any box saved under a
' "SteepestDescent." key in OSTRICH.TextBoxList and then shows the store's values. Each Validated
' handler writes accepted input back to the store and saves its box for the next panel instance.
Namespace ParaMESH
Public Class SteepestDescentPanel
    Public Sub New()

        ' This call is required by the Windows Design Form.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim objTextBoxList = OSTRICH.TextBoxList()
        ' Box 1 holds ConvergenceVal and box 2 holds MaxIterations here, the opposite of the order
        ' on the Powell panel.
        If objTextBoxList.ContainsKey("SteepestDescent.ConvergenceVal") Then Me.EnhancedTextBox1.Reset(objTextBoxList("SteepestDescent.ConvergenceVal"))
        If objTextBoxList.ContainsKey("SteepestDescent.MaxIterations") Then Me.EnhancedTextBox2.Reset(objTextBoxList("SteepestDescent.MaxIterations"))
        objTextBoxList = Nothing

        With OSTRICH.Store.Algorithm.SteepestDescent
            EnhancedTextBox1.Value = .ConvergenceVal.ToString()
            EnhancedTextBox2.Value = .MaxIterations.ToString()
        End With
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            ' IsNumeric accepts any text that converts to a number, for example "1E-6". Text that
            ' fails leaves the stored ConvergenceVal unchanged.
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.SteepestDescent.ConvergenceVal = Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("SteepestDescent.ConvergenceVal") = EnhancedTextBox1
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With EnhancedTextBox2
            If IsInteger(.Value) Then
                OSTRICH.Store.Algorithm.SteepestDescent.MaxIterations = Convert.ToInt32(.Value)
            End If
        End With
        ' This runs whether or not the input passed IsInteger, so the saved box may hold text that
        ' the store rejected.
        OSTRICH.TextBoxList("SteepestDescent.MaxIterations") = EnhancedTextBox2
    End Sub
End Class
End Namespace
