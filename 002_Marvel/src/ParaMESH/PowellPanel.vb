' Keeps two text boxes in step with the Powell settings in OSTRICH.Store.Algorithm.Powell. The
' constructor first passes any box saved in OSTRICH.TextBoxList to Reset, then shows the store's
' values. On validation, each handler writes parsed input to the store and saves its box under the
' same key so that later panels find it.
Namespace ParaMESH
Public Class PowellPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim objTextBoxList = OSTRICH.TextBoxList()
        If objTextBoxList.ContainsKey("Powell.MaxIterations") Then Me.EnhancedTextBox1.Reset(objTextBoxList("Powell.MaxIterations"))
        If objTextBoxList.ContainsKey("Powell.ConvergenceVal") Then Me.EnhancedTextBox2.Reset(objTextBoxList("Powell.ConvergenceVal"))
        objTextBoxList = Nothing

        With OSTRICH.Store.Algorithm.Powell
            ' The store's values always replace whatever Reset left in Value, so the panel opens
            ' showing the current settings.
            EnhancedTextBox1.Value = .MaxIterations.ToString()
            EnhancedTextBox2.Value = .ConvergenceVal.ToString()
        End With
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            If IsInteger(.Value) Then
                OSTRICH.Store.Algorithm.Powell.MaxIterations = Convert.ToInt32(.Value)
            End If
        End With
        ' The box is saved even when the check fails. In that case the store keeps its earlier
        ' value.
        OSTRICH.TextBoxList("Powell.MaxIterations") = EnhancedTextBox1
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With EnhancedTextBox2
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.Powell.ConvergenceVal = Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("Powell.ConvergenceVal") = EnhancedTextBox2
    End Sub
End Class
End Namespace
