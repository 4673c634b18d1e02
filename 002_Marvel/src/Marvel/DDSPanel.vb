' Edits the three DDS settings held in OSTRICH.Store.Algorithm.DDS through a panel of controls.
' The constructor copies any saved DDS developer entries onto each control's entry in
' Definition.Store.Environment.DeveloperList, then fills the controls from the algorithm store.
' Each control's Validated handler writes its value back to the store, and leaving the panel
' copies the control entries back under the DDS keys.
Imports Marvel.Definition
Imports Marvel.OSTRICH

Namespace Marvel
Public Class DDSPanel
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With OSTRICH.Store.DeveloperList
            ' Each key is checked first, so an absent key leaves that control's entry as it was.
            If .ContainsKey("DDS.MaxIterations") Then
                Definition.Store.Environment.DeveloperList(EnhancedTextBox1.ID).Reset(.Item("DDS.MaxIterations"))
            End If
            If .ContainsKey("DDS.PerturbationValue") Then
                Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).Reset(.Item("DDS.PerturbationValue"))
            End If
            If .ContainsKey("DDS.UseInitialParamValues") Then
                Definition.Store.Environment.DeveloperList(EnhancedRadioButton1.ID).Reset(.Item("DDS.UseInitialParamValues"))
            End If
        End With

        With OSTRICH.Store.Algorithm.DDS
            EnhancedTextBox1.Text = .MaxIterations.ToString
            EnhancedTextBox2.Text = .PerturbationValue.ToString
            EnhancedRadioButton1.Checked = .UseInitialParamValues
        End With
    End Sub

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' Anchoring left and right makes the panel stretch horizontally with its container.
        Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            ' Text that fails IsInteger is ignored and the stored value is kept, so "12.5" leaves
            ' MaxIterations unchanged.
            If IsInteger(.Text) Then OSTRICH.Store.Algorithm.DDS.MaxIterations = Convert.ToInt32(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With EnhancedTextBox2
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.DDS.PerturbationValue = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedRadioButton1_Validated() Handles EnhancedRadioButton1.Validated
        OSTRICH.Store.Algorithm.DDS.UseInitialParamValues = EnhancedRadioButton1.Checked
    End Sub

    Private Sub DDSPanel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        With Definition.Store.Environment
            ' Reverses the constructor's copy, using the same three key and control pairs.
            OSTRICH.Store.DeveloperList("DDS.MaxIterations").Reset(.DeveloperList(EnhancedTextBox1.ID))
            OSTRICH.Store.DeveloperList("DDS.PerturbationValue").Reset(.DeveloperList(EnhancedTextBox2.ID))
            OSTRICH.Store.DeveloperList("DDS.UseInitialParamValues").Reset(.DeveloperList(EnhancedRadioButton1.ID))
        End With
    End Sub
End Class
End Namespace
