Namespace ParaMESH
''' <summary>
''' Edits the Levenberg–Marquardt settings held in OSTRICH.Store.Algorithm.LevenbergMarquardt. Each
''' field writes back to the store on Validated and registers its textbox in OSTRICH.TextBoxList, so
''' a later instance of this panel can Reset from it.
''' </summary>
Public Class LevenbergMarquardtPanel

    ''' <summary>
    ''' Constructor that initializes component and sets defaults.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'add any initialization after the InitializeComponent() call.

        'get shortcut to textbox list (for resets)
        Dim _list As Dictionary(Of String, EnhancedTextBox) = OSTRICH.TextBoxList

        'reset defaults (either from textbox list or default text and value)
        If (_list.ContainsKey("LevenbergMarquardt.AlgorithmConvergenceValue")) Then _
            EnhancedTextBox1.Reset(_list("LevenbergMarquardt.AlgorithmConvergenceValue"))
        If (_list.ContainsKey("LevenbergMarquardt.MaxIterations")) Then _
            EnhancedTextBox2.Reset(_list("LevenbergMarquardt.MaxIterations"))
        If (_list.ContainsKey("LevenbergMarquardt.MaxLambdas")) Then _
            EnhancedTextBox3.Reset(_list("LevenbergMarquardt.MaxLambdas"))
        If (_list.ContainsKey("LevenbergMarquardt.InitialLambda")) Then _
            EnhancedTextBox4.Reset(_list("LevenbergMarquardt.InitialLambda"))
        If (_list.ContainsKey("LevenbergMarquardt.MultiStart")) Then _
            EnhancedTextBox5.Reset(_list("LevenbergMarquardt.MultiStart"))
        If (_list.ContainsKey("LevenbergMarquardt.MoveLimit")) Then _
            EnhancedTextBox6.Reset(_list("LevenbergMarquardt.MoveLimit"))
        If (_list.ContainsKey("LevenbergMarquardt.LambdaScaleFactor")) Then _
            EnhancedTextBox7.Reset(_list("LevenbergMarquardt.LambdaScaleFactor"))
        If (_list.ContainsKey("LevenbergMarquardt.LambdaPhiRatio")) Then _
            EnhancedTextBox8.Reset(_list("LevenbergMarquardt.LambdaPhiRatio"))
        If (_list.ContainsKey("LevenbergMarquardt.LambdaRelReduction")) Then _
            EnhancedTextBox9.Reset(_list("LevenbergMarquardt.LambdaRelReduction"))
        _list = Nothing

        'set the values from input file
        Dim _LM As OSTRICH.LevenbergMarquardt = OSTRICH.Store.Algorithm.LevenbergMarquardt
        ' These run after the Reset calls, so the stored setup decides each Value. Moving them
        ' above the resets would let the remembered textbox state win instead.
        EnhancedTextBox1.Value = _LM.AlgorithmConvergenceValue.ToString
        EnhancedTextBox2.Value = _LM.MaxIterations.ToString
        EnhancedTextBox3.Value = _LM.MaxLambdas.ToString
        EnhancedTextBox4.Value = _LM.InitialLambda.ToString
        EnhancedTextBox5.Value = _LM.MultiStart.ToString
        EnhancedTextBox6.Value = _LM.MoveLimit.ToString
        EnhancedTextBox7.Value = _LM.LambdaScaleFactor.ToString
        EnhancedTextBox8.Value = _LM.LambdaPhiRatio.ToString
        EnhancedTextBox9.Value = _LM.LambdaRelReduction.ToString
        _LM = Nothing

    End Sub

    ''' <summary>
    ''' Constructor that initializes component and sets defaults and allows for MultiStart specified by user.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal MultiStart As Boolean)

        ' Me.New must be the first statement here. Layout and stored values are fully loaded
        ' before the multi-start row's visibility is set.
        Me.New() 'call default constructor

        ' The designer hides this row, so the parameterless constructor never shows the
        ' multi-start field.
        TableLayoutPanel4.Visible = MultiStart

    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox1) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With (EnhancedTextBox1)
            If IsNumeric(.Value) Then
                ' Text that fails IsNumeric leaves the stored value unchanged, and nothing is
                ' reported to the user.
                OSTRICH.Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue = System.Convert.ToDouble(.Value)
            End If
        End With
        ' This runs even when the text was rejected, so the textbox is remembered either way. The
        ' key must match the one read in the constructor, or the next panel skips the Reset for
        ' this field.
        OSTRICH.TextBoxList("LevenbergMarquardt.AlgorithmConvergenceValue") = EnhancedTextBox1
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox2) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With (EnhancedTextBox2)
            ' Integer.Parse is reached only when IsInteger passes. Otherwise MaxIterations keeps
            ' its previous value.
            If (IsInteger(.Value)) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxIterations = Integer.Parse(.Value)
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.MaxIterations") = EnhancedTextBox2
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox3) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        With (EnhancedTextBox3)
            If (IsInteger(.Value)) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxLambdas = Integer.Parse(.Value)
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.MaxLambdas") = EnhancedTextBox3
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox4) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        With (EnhancedTextBox4)
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.LevenbergMarquardt.InitialLambda = System.Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.InitialLambda") = EnhancedTextBox4
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox5) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox5_Validated() Handles EnhancedTextBox5.Validated
        With (EnhancedTextBox5)
            ' The store is updated even while the multi-start row is hidden, if the field is
            ' validated.
            If (IsInteger(.Value)) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MultiStart = Integer.Parse(.Value)
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.MultiStart") = EnhancedTextBox5
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox6) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox6_Validated() Handles EnhancedTextBox6.Validated
        With (EnhancedTextBox6)
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.LevenbergMarquardt.MoveLimit = System.Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.MoveLimit") = EnhancedTextBox6
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox7) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox7_Validated() Handles EnhancedTextBox7.Validated
        With (EnhancedTextBox7)
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor = System.Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.LambdaScaleFactor") = EnhancedTextBox7
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox8) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox8_Validated() Handles EnhancedTextBox8.Validated
        With (EnhancedTextBox8)
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio = System.Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.LambdaPhiRatio") = EnhancedTextBox8
    End Sub

    ''' <summary>
    ''' Sets value when Textbox (EnhancedTextBox9) is updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedTextBox9_Validated() Handles EnhancedTextBox9.Validated
        With (EnhancedTextBox9)
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaRelReduction = System.Convert.ToDouble(.Value)
            End If
        End With
        OSTRICH.TextBoxList("LevenbergMarquardt.LambdaRelReduction") = EnhancedTextBox9
    End Sub

    ''' <summary>
    ''' Shows/hides advanced options based on value of CheckBox.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        With (EnhancedCheckbox1)
            ' All three advanced controls start hidden in the designer, and the checkbox starts
            ' unchecked. They must follow the checkbox together so the header never shows without
            ' its fields.
            TableLayoutPanel5.Visible = .Checked
            MarginedLabel10.Visible = .Checked
            TableLayoutPanel6.Visible = .Checked
        End With
    End Sub

End Class
End Namespace
