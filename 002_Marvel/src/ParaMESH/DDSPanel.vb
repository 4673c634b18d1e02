' Panel for the DDS algorithm settings: the constructor restores each control from the shared
' OSTRICH control dictionaries, then loads its values from OSTRICH.Store.Algorithm.DDS. Each
' Validated handler writes the parsed value back to the store and records the control under its
' key, so a later panel can restore it.
Namespace ParaMESH
<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class DDSPanel

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Initialize control values
        Dim TextBoxes As Dictionary(Of String, EnhancedTextBox) = OSTRICH.TextBoxList
        ' Reset is skipped when no control has been recorded under this key.
        If TextBoxes.ContainsKey("DDS.MaxIterations") Then
            EnhancedTextBox1.Reset(TextBoxes("DDS.MaxIterations"))
        End If
        If TextBoxes.ContainsKey("DDS.PerturbationValue") Then
            EnhancedTextBox2.Reset(TextBoxes("DDS.PerturbationValue"))
        End If

        Dim RadioButtons As Dictionary(Of String, EnhancedRadioButton) = OSTRICH.RadioButtonList
        If RadioButtons.ContainsKey("DDS.UseInitialParamValues") Then
            EnhancedRadioButton1.Reset(RadioButtons("DDS.UseInitialParamValues"))
        End If

        ' Fill in the textbox values based on the current datastore values
        With OSTRICH.Store.Algorithm.DDS
            ' These assignments run after the Resets, so the stored values replace any restored
            ' text.
            EnhancedTextBox1.Value = .MaxIterations.ToString()
            EnhancedTextBox2.Value = .PerturbationValue.ToString()
            EnhancedRadioButton1.Checked = .UseInitialParamValues
        End With

    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With Me.EnhancedTextBox1
            ' Input that fails IsInteger leaves MaxIterations unchanged, but the control is still
            ' recorded below with its text.
            If IsInteger(.Value) Then
                OSTRICH.Store.Algorithm.DDS.MaxIterations = CInt(.Value)
            End If
        End With

        OSTRICH.TextBoxList("DDS.MaxIterations") = Me.EnhancedTextBox1
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With Me.EnhancedTextBox2
            ' IsNumeric accepts decimals such as "0.2", which CDbl then converts.
            If IsNumeric(.Value) Then
                OSTRICH.Store.Algorithm.DDS.PerturbationValue = CDbl(.Value)
            End If
        End With

        OSTRICH.TextBoxList("DDS.PerturbationValue") = Me.EnhancedTextBox2
    End Sub

    Private Sub EnhancedRadioButton1_Validated() Handles EnhancedRadioButton1.Validated
        OSTRICH.Store.Algorithm.DDS.UseInitialParamValues = EnhancedRadioButton1.Checked

        OSTRICH.RadioButtonList("DDS.UseInitialParamValues") = Me.EnhancedRadioButton1
    End Sub

End Class
End Namespace
